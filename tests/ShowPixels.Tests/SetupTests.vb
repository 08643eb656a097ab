' The setup panel and ShowPixels.cfg: saving the start-up settings and starting with them.
Public Module SetupTests
    ''' <summary>
    ''' Reads ShowPixels.cfg as it stands at that moment, so each check sees the latest save.
    ''' </summary>
    Private Function Config() As String
        Return File.ReadAllText(ConfigFile)
    End Function

    Public Sub SetupPanelSavesFolderScheduleAndExclusiveStartBoxes()
        Dim Form = StartProgram()
        Form.Btn_SetupScrn.PerformClick()
        Expect(Form.ConfigPanel.Visible And Not Form.Btn_Paint.Enabled, True, "setup panel open, editing locked")
        ' The Dialogs timer confirms the folder dialog, so afterwards Ppath, the folder box and
        ' the config's Path= line must agree.
        Form.Btn_MapSearch.PerformClick()
        Expect(Said("Select Application LIST Files Path") Or Said("Browse"), True, "folder dialog")
        Expect(Config().Contains("Path=" & Design_Frm.Ppath & vbCrLf) And Design_Frm.Ppath = Form.PageMap.Text, True, "folder saved")
        File.WriteAllText(Path.Combine(Work, "Start.SPsc"), "")
        ClickWithFile(Form.Btn_SearchSchedule, Path.Combine(Work, "Start.SPsc"))
        Expect(Form.StartSchedule.Text, Path.Combine(Work, "Start.SPsc"), "start-up schedule")
        ' The start boxes exclude each other. Open and run write Run=Open and Go=1, and the
        ' schedule box clears both and writes Run=Start with the schedule's full path. Ticking
        ' open again clears the schedule box.
        Raise(Form.OpenAtStart, "OnClick")
        Raise(Form.RunAtStart, "OnClick")
        Expect(Config().Contains("Run=Open") And Config().Contains("Go=1"), True, "open and run saved")
        Raise(Form.RunSchedulteAtStart, "OnClick")
        Expect(Form.OpenAtStart.Checked Or Form.RunAtStart.Checked, False, "open and run cleared")
        Expect(Config().Contains("Run=Start" & vbCrLf & "Start=" & Form.StartSchedule.Text) And Not Config().Contains("Run=Open"), True, "schedule saved")
        Raise(Form.OpenAtStart, "OnClick")
        Expect(Form.RunSchedulteAtStart.Checked, False, "schedule cleared")
        Form.Btn_SetupScrn.PerformClick()
        Expect(Form.ConfigPanel.Visible Or Not Form.Btn_Paint.Enabled, False, "setup panel closed, editing unlocked")
    End Sub

    Public Sub StartWithConfigAppliesSizeOffsetAndFolder()
        ' A complete config gives a 3 by 2 grid, offset 7,8 and the list folder. A config that
        ' lacks the offsets and folder is set aside for the defaults, which keeps the 4 by 4 grid
        ' of 16 buttons.
        Dim Form = StartProgram("X=3" & vbCrLf & "Y=2" & vbCrLf & "OX=7" & vbCrLf & "OY=8" & vbCrLf & "Path=" & Work & "\" & vbCrLf)
        Expect(Form.UserLayout.Controls.Count & " " & Form.OffsetX.Text & "," & Form.OffsetY.Text & " " & Form.PageMap.Text, "6 7,8 " & Work & "\", "size, offset and folder")
        Expect(Design_Frm.Ppath, Work & "\", "list folder")
        Form = StartProgram("X=3" & vbCrLf & "Y=2" & vbCrLf)
        Expect(Form.Info_bar.Text & " " & Form.UserLayout.Controls.Count, "Config file not found. Defaults loaded. 16", "config without offset and folder")
    End Sub

    Public Sub StartWithRunStartLoadsAndRunsSchedule()
        Dim Form = StartProgram()
        Design_Frm.Ppath = Work & "\"
        ' The Night list and a schedule file due every day from 00:01 are written first. A config
        ' with Run=Start and that file makes the next start load and run it, naming the schedule
        ' after the file.
        ClickWithFile(Form.Btn_SaveLst, Path.Combine(Work, "Night.SPlst"))
        File.WriteAllText(Path.Combine(Work, "Run.SPsc"), "ShowPixel Schedule" & vbCrLf & "True,True,True,True,True,True,True,00:01,Night,60" & vbCrLf)
        Form = StartProgram("X=4" & vbCrLf & "Y=4" & vbCrLf & "OX=0" & vbCrLf & "OY=0" & vbCrLf & "Path=" & Work & "\" & vbCrLf & "Run=Start" & vbCrLf & "Start=" & Path.Combine(Work, "Run.SPsc") & vbCrLf)
        Expect(Form.ScheduleName.Text & " " & Form.Btn_RunSchedule.BackColor.Name & " " & Design_Frm.RunPlaylist & " " & Form.PlayTimer.Enabled, "Run OrangeRed Night True", "schedule running")
        Form.Btn_RunSchedule.PerformClick()
    End Sub

    Public Sub StartWithOpenConfigLoadsPlaysAndShowsLastPlaylist()
        Dim Form = StartProgram()
        Directory.CreateDirectory(Path.Combine(Design_Frm.Programpath, "lists"))
        ClickWithFile(Form.Btn_SaveLst, Path.Combine(Design_Frm.Programpath, "lists", "Demo.SPlst"))
        Expect(Form.ListName.Text, "Demo", "list name")
        Form.Btn_SetupScrn.PerformClick()
        ' Ticking the three start boxes writes Run=Open, the list's file name, Go=1 and Show=1.
        ' StartProgram(Nothing) keeps that config, so the new start must load Demo, play it and
        ' show the output.
        For Each Box In {Form.OpenAtStart, Form.RunAtStart, Form.ScreenOnAtStart}
            Raise(Box, "OnClick")
        Next
        Expect(Config().Contains("Run=Open" & vbCrLf & "Start=Demo.SPlst" & vbCrLf & "Go=1" & vbCrLf & "Show=1"), True, "config")
        Form = StartProgram(Nothing)
        Expect(Form.ListName.Text & " " & Form.Info_bar.Text.StartsWith("Running") & " " & Form.PlayTimer.Enabled & " " & Output().Visible, "Demo True True True", "loaded, playing and shown")
        Form.Play_Btn.PerformClick()
    End Sub
End Module
