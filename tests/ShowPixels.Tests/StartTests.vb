' The start: the main window opens with its defaults, this machine's code and the trial warning.
Public Module StartTests
    Public Sub StartWithoutConfigOpensDefaultGridAndTrialWarning()
        Dim Form = StartProgram()
        Expect(Form.UserLayout.Controls.Count, 16, "pixel buttons")
        Expect(Pixel(Form, 4, 4) IsNot Nothing, True, "PX4_4")
        Expect(Form.Info_bar.Text, "Config file not found. Defaults loaded.", "info bar")
        Expect(Said("This software is not registered!"), True, "licence warning shown")
        Expect(Form.RegCode.Text <> "", True, "registration code shown")
        Expect(Design_Frm.IsTrail, True, "trial")
        Dim Code = Form.RegCode.Text
        Expect(StartProgram().RegCode.Text, Code, "registration code on the next start")
    End Sub
End Module
