' The weekly schedule: editing rows, .SPsc files, choosing the due row and running it.
Public Module ScheduleTests
    ''' <summary>
    ''' DayOfWeek counts from Sunday = 0, and adding 6 mod 7 counts from Monday instead, so Monday
    ''' gives 0 and Sunday 6, matching the day columns.
    ''' </summary>
    Private Function Today() As Integer
        Return (Now.DayOfWeek + 6) Mod 7
    End Function

    ''' <summary>
    ''' Adds a row of seven day flags starting with Monday, then the time, playlist and brightness
    ''' 60. Day 7 ticks every day, and a Day outside 0 through 7 ticks none.
    ''' </summary>
    Private Sub AddRow(Form As Design_Frm, Day As Integer, Time As String, Playlist As String)
        Form.DataMatrix.Rows.Add(Day = 0 Or Day = 7, Day = 1 Or Day = 7, Day = 2 Or Day = 7, Day = 3 Or Day = 7, Day = 4 Or Day = 7, Day = 5 Or Day = 7, Day = 6 Or Day = 7, Time, Playlist, "60")
    End Sub

    Public Sub EditorAddsSavesAndDeletesRows()
        Dim Form = StartProgram()
        Form.Btn_Schedule.PerformClick()
        Expect(Form.Schedular.Visible, True, "schedule panel")
        Form.Ch_Monday.Checked = True
        ' The time box is corrected on leaving: an hour of 25 becomes 00:00 and a bare 7 becomes
        ' 07:00. The schedule brightness box is held to 100 and, unlike the colour boxes, falls
        ' back to 100 for a non-number.
        Form.TimeIn.Text = "2500"
        Raise(Form.TimeIn, "OnLeave")
        Expect(Form.TimeIn.Text, "00:00", "hour above 23")
        Form.TimeIn.Text = "7"
        Raise(Form.TimeIn, "OnLeave")
        Expect(Form.TimeIn.Text, "07:00", "padded time")
        Form.Sch_Brightness.Text = "150"
        Expect(Form.Sch_Brightness.Text, "100", "brightness above 100")
        Form.Sch_Brightness.Text = "-"
        Expect(Form.Sch_Brightness.Text, "100", "non-number brightness")
        File.WriteAllText(Path.Combine(Work, "Demo.SPlst"), "")
        ClickWithFile(Form.Btn_SearchPlst, Path.Combine(Work, "Demo.SPlst"))
        Expect(Form.PlaylistName.Text, "Demo", "playlist from the search")
        ' The added row takes Monday, the time, the playlist name without its extension and
        ' brightness 100.
        Form.Btn_Add_Sch.PerformClick()
        Dim Row = Function(i As Integer) String.Join(",", Form.DataMatrix.Rows(i).Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value))
        Expect(Row(0), "True,False,False,False,False,False,False,07:00,Demo,100", "added row")
        Form.TimeIn.Text = "1030"
        Raise(Form.TimeIn, "OnLeave")
        ' Save overwrites the shown row instead of adding one, so the count stays 1. After the
        ' second Add, the shown row is the new row 1, and only that row takes 11:00.
        Form.Btn_Save_Sch.PerformClick()
        Expect(Form.DataMatrix.RowCount & " " & Row(0), "1 True,False,False,False,False,False,False,10:30,Demo,100", "saved row")
        Form.Btn_Add_Sch.PerformClick()
        Form.TimeIn.Text = "1100"
        Raise(Form.TimeIn, "OnLeave")
        Form.Btn_Save_Sch.PerformClick()
        Expect(Row(0) & " " & Form.DataMatrix.Rows(1).Cells(7).Value, "True,False,False,False,False,False,False,10:30,Demo,100 11:00", "saved into the shown row")
        Form.Btn_Del_Sch.PerformClick()
        Expect(Form.DataMatrix.RowCount & " " & Row(0), "1 True,False,False,False,False,False,False,10:30,Demo,100", "shown row deleted")
        ' With row 0 shown, the first delete empties the grid and the second must do nothing.
        Form.DataMatrix.CurrentCell = Form.DataMatrix.Rows(0).Cells(7)
        Form.Btn_Del_Sch.PerformClick()
        Form.Btn_Del_Sch.PerformClick()
        Expect(Form.DataMatrix.RowCount, 0, "delete on an empty grid")
    End Sub

    Public Sub ScheduleFilesSaveLoadSortedAndRefuseEmptyOrHeaderOnly()
        Dim Form = StartProgram()
        Form.Btn_Schedule.PerformClick()
        Form.Btn_SaveSchedule.PerformClick()
        Expect(Form.Info_bar.Text, "Empty Schedule can not be saved!", "empty schedule")
        ' An every-day 12:00 Noon row is added before a Monday 08:00 Morning row. The file holds a
        ' header line plus one line per row, and loading puts Morning first, sorted by time.
        AddRow(Form, 7, "12:00", "Noon")
        AddRow(Form, 1, "08:00", "Morning")
        ClickWithFile(Form.Btn_SaveSchedule, Path.Combine(Work, "Week.SPsc"))
        Expect(Form.ScheduleName.Text, "Week", "schedule name")
        Expect(File.ReadAllLines(Path.Combine(Work, "Week.SPsc")).Length, 3, "header and two rows")
        Form.DataMatrix.Rows.Clear()
        ClickWithFile(Form.Btn_LoadSchedule, Path.Combine(Work, "Week.SPsc"))
        Expect(Form.DataMatrix.RowCount & " " & Form.DataMatrix.Rows(0).Cells(8).Value & " " & Form.PlaylistName.Text, "2 Morning Noon", "loaded sorted by time")
        File.WriteAllText(Path.Combine(Work, "Header.SPsc"), "ShowPixel Schedule - do not change manually" & vbCrLf)
        Expect(Form.LoadSchedule(Path.Combine(Work, "Header.SPsc")), False, "header only")
        Expect(Form.Info_bar.Text, "Schedule load FAILED!", "info bar")
    End Sub

    Public Sub CheckScheduleToRunPicksDueOrLatestEarlierRow()
        Dim Form = StartProgram()
        ' Rows are Early today at 00:01, Late today at 23:59 and Yesterday at 23:00, so these
        ' expectations need a clock between 00:01 and 23:59. The latest row already started wins:
        ' first Early; without Early, Yesterday, since Late is still ahead; with Late alone, Late,
        ' counted as last week's.
        Expect(Form.CheckScheduleToRun(), "", "empty schedule")
        AddRow(Form, Today, "00:01", "Early")
        AddRow(Form, Today, "23:59", "Late")
        AddRow(Form, (Today + 6) Mod 7, "23:00", "Yesterday")
        Expect(Form.CheckScheduleToRun(), "Early", "today's row already started")
        Form.DataMatrix.Rows.RemoveAt(0)
        Expect(Form.CheckScheduleToRun(), "Yesterday", "latest row of an earlier day")
        Form.DataMatrix.Rows.RemoveAt(1)
        Expect(Form.CheckScheduleToRun(), "Late", "today's later row, as last week's")
        ' Choosing a row also sets the brightness box from that row's 60.
        Expect(Form.Brightness_value.Text, "60", "brightness from the row")
        Form.DataMatrix.Rows.Clear()
        AddRow(Form, Today, "00:00", "Midnight")
        Expect(Form.CheckScheduleToRun(), "Midnight", "today's row at 00:00")
    End Sub

    Public Sub RunScheduleLoadsPlaysShowsSwitchesAndStops()
        Dim Form = StartProgram()
        ' Ppath points at the work folder, so the schedule finds Demo and Other by name there;
        ' both lists are saved from the default grid.
        Design_Frm.Ppath = Work & "\"
        ClickWithFile(Form.Btn_SaveLst, Path.Combine(Work, "Demo.SPlst"))
        ClickWithFile(Form.Btn_SaveLst, Path.Combine(Work, "Other.SPlst"))
        AddRow(Form, 7, "00:01", "Demo")
        Form.Btn_RunSchedule.PerformClick()
        Expect(Design_Frm.RunPlaylist & " " & Form.ListName.Text & " " & Form.PlayTimer.Enabled & " " & Output().Visible, "Demo Demo True True", "running, playing and shown")
        Expect(Form.Btn_Paint.Enabled, False, "editing locked")
        ' Renaming the playlist in the running row makes the schedule timer switch to Other within
        ' 3 seconds.
        Form.DataMatrix.Rows(0).Cells(8).Value = "Other"
        Expect(WaitFor(Function() Design_Frm.RunPlaylist = "Other", 3), True, "switched by the timer")
        Expect(Form.ListName.Text, "Other", "loaded playlist")
        Form.Btn_RunSchedule.PerformClick()
        Expect(Form.Schedule_Timer.Enabled Or Form.PlayTimer.Enabled, False, "stopped")
        Expect(Form.Btn_Paint.Enabled, True, "editing unlocked")
    End Sub

    Public Sub RunScheduleWithNothingDueStartsPlayingWhenARowComesDue()
        Dim Form = StartProgram()
        Design_Frm.Ppath = Work & "\"
        ClickWithFile(Form.Btn_SaveLst, Path.Combine(Work, "Demo.SPlst"))
        ' Day -1 ticks no day, so nothing is due. Ticking today's column lets the schedule timer
        ' start playing within 3 seconds and turn the output on.
        AddRow(Form, -1, "00:01", "Demo")
        Form.Btn_RunSchedule.PerformClick()
        Expect(Form.PlayTimer.Enabled, False, "nothing due")
        Form.DataMatrix.Rows(0).Cells(Today).Value = True
        Expect(WaitFor(Function() Form.PlayTimer.Enabled, 3), True, "playing once due")
        Expect(Form.BtnOutput.BackColor, Color.OrangeRed, "output on")
        Form.Btn_RunSchedule.PerformClick()
    End Sub
End Module
