' Handles software registration and timed licence checks for the main window. The registration
' button validates the entered code with KeyReg. On success it records the code and name, hides
' the entry controls and saves the configuration at Programpath joined to Confignm. A timer counts
' ticks in the shared ProgramTime. In trial mode every 12th tick stops outputs shown as running
' and warns the user; otherwise the configuration is reloaded after 8640 ticks.
Partial Public Class Design_Frm
    Inherits System.Windows.Forms.Form

    'Vereist door de Windows Form-ontwerper

    Private Sub Btn_StartRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_StartRegister.Click
        'registreer programma
        If KeyReg.Check_Key(RegEnterCode.Text) Then
            Reg_Till.Text = KeyReg.expiredate
            ' Stored upper-cased, so the saved code does not depend on how it was typed.
            KeyReg.RegistratieCode = UCase(RegEnterCode.Text)
            KeyReg.RegTo = Reg_Name.Text
            Reg_Name.ReadOnly = True
            RegCode.Hide()
            LB_RegCode.Hide()
            Btn_StartRegister.Hide()
            LB_RegEnterCode.Hide()
            RegEnterCode.Hide()
            ' Runs after the KeyReg values are set, so they are current when the configuration is
            ' written.
            Opslaan_Config(Design_Frm.Programpath & "\" & Design_Frm.Confignm)
        Else
            MsgBox("SOFTWARE REGISTATION" & vbNewLine & vbNewLine & _
                   "THE ENTERED CODE IS WRONG!" & vbNewLine & vbNewLine & _
                   "To register your software, send us the shown Registration-code by email to 'registration@vendor.example'." & vbNewLine & _
                   "A provided return-code must be entered once to validate the registration." & vbNewLine & vbNewLine & _
                   "Check our website www.vendor.example for available updates." & vbNewLine & vbNewLine & _
                   "Beware:" & vbNewLine & _
                   "Registationcodes are machine related. Installation can not be registered with the same code on other machines.")
        End If

    End Sub

    Private Sub ProgramTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgramTimer.Tick
        Design_Frm.ProgramTime += 1
        'marker voor stoppen als verlopen
        If Design_Frm.IsTrail Then
            ' An equality test, so the warning fires once per cycle when the count reaches exactly
            ' 12.
            If Design_Frm.ProgramTime = 12 Then
                ' An OrangeRed button marks a running output, and clicking it goes through that
                ' button's own handler.
                If BtnOutput.BackColor = Color.OrangeRed Then BtnOutput.PerformClick()
                If Btn_RunSchedule.BackColor = Color.OrangeRed Then Btn_RunSchedule.PerformClick()
                Dim dlg As DialogResult
                dlg = MessageBox.Show("This is not a registered version!" & vbNewLine & _
                                       "Register your software in the setup or contact your supplier.", _
                                      "TRAIL VERSION", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                If dlg = DialogResult.OK Then
                    Design_Frm.ProgramTime = 0
                End If
                Info_bar.Text = "All running timers stopped"
            End If
        Else
            ' Registered installs reload from disk every 8640 ticks, then restart the count.
            If Design_Frm.ProgramTime = 8640 Then
                Inladen_Config(Programpath & "\" & Confignm, True)
                Design_Frm.ProgramTime = 0
            End If
        End If

    End Sub

    'Vorm overschrijft de methode Dispose om de lijst met onderdelen op te schonen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base form is disposed even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
