' Registration: a wrong or empty code leaves the program in trial; the code rules it rests on.
Public Module RegistrationTests
    Public Sub RegisterWithWrongOrEmptyCodeStaysTrial()
        Dim Form = StartProgram()
        Form.Btn_SetupScrn.PerformClick()
        ' A short code, an empty code and 38 letters each draw the wrong-code message and leave
        ' the program in trial. The 38-letter code, being of full length, is also expected to draw
        ' the licence message checked after the loop.
        For Each Code In {"ABC123", "", New String("A"c, 38)}
            Seen.Clear()
            Form.RegEnterCode.Text = Code
            Form.Btn_StartRegister.PerformClick()
            Expect(Said("THE ENTERED CODE IS WRONG!"), True, "wrong code message for '" & Code & "'")
            Expect(Design_Frm.IsTrail, True, "trial")
            Expect(Form.RegEnterCode.Visible, True, "entry box shown")
        Next
        Expect(Said("Invalid license code!"), True, "a code of full length for another machine")
        Expect(File.Exists(ConfigFile), False, "no config saved")
    End Sub

    Public Sub MaakCodeAndDeCodeerUndoEachOther()
        Dim Keys As New KeyReg
        For Each Plain In {"Q9Z0A5M3", "AAAA", "ZZ09"}
            Expect(Keys.DeCodeer(Keys.MaakCode(Plain)), Plain, "decoded code")
        Next
    End Sub

    Public Sub SetExpireDateReadsTheDateOutOfACode()
        Dim Keys As New KeyReg
        ' The returned code is the input without 07EB, M and X, and the date lands in the shared
        ' expiredate. A two-character code returns X.
        Expect(Keys.SetExpireDate("1234" & "07EB" & "5678" & "M" & "9ABC" & "X" & "DEF"), "123456789ABCDEF", "code without its date")
        Expect(KeyReg.expiredate, "2027-12-23", "date read from the code")
        Expect(Keys.SetExpireDate("12"), "X", "code too short")
    End Sub
End Module

' The trial timer: unregistered, the twelfth tick of ProgramTimer stops running outputs and warns.
Public Module TrialTests
    Public Sub TrialTimerStopsRunningOutputsAndWarns()
        Dim Form = StartProgram()
        Form.BtnOutput.PerformClick()
        Seen.Clear()
        ' A 10 ms interval brings the twelfth tick quickly. The test waits for the warning and for
        ' ProgramTime to return to 0 before checking that the output was stopped.
        Form.ProgramTimer.Interval = 10
        Form.ProgramTimer.Start()
        Expect(WaitFor(Function() Said("This is not a registered version!")), True, "trial warning")
        WaitFor(Function() Design_Frm.ProgramTime = 0)
        Form.ProgramTimer.Stop()
        Expect(Form.BtnOutput.BackColor, Color.Green, "output button")
        Expect(Output().Visible, False, "output stopped")
        Expect(Form.Info_bar.Text, "All running timers stopped", "info bar")
    End Sub
End Module
