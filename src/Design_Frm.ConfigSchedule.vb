' Reads key=value settings from a config file, applies the screen size, screen offset, playlist
' folder and registration state to the form, and can then start a schedule or a playlist. The
' weekly schedule lives in the DataMatrix grid, one row per entry with seven day flags, a start
' time, a playlist name and a brightness, and SetEditValues copies the selected row into the edit
' controls. Schedules are saved and loaded as comma-separated text files with one header line.
' While a schedule runs, Schedule_Timer asks CheckScheduleToRun on each tick which playlist is due
' and reloads from Ppath only when that name differs from RunPlaylist. The folder picker, the
' startup-schedule picker and the startup checkboxes all write their changes back through
' Opslaan_Config.
Partial Public Class Design_Frm
    Inherits System.Windows.Forms.Form

#Region "Start-Up,Exit,Apply Config,Reg-name and Reg-code"
    ''' <summary>
    ''' Returns True only when X, Y, OX, OY and Path are all present. The registration controls are
    ''' set on every outcome, including a missing or unreadable file. With AllreadyRunning True the
    ''' settings are applied again but no startup action runs.
    ''' </summary>
    Public Function Inladen_Config(ByVal FullFileName As String, Optional ByVal AllreadyRunning As Boolean = False)
        Dim Line = ""
        Dim XSizeIn As String = ""
        Dim YSizeIn As String = ""
        Dim PositionXIn As String = ""
        Dim PositionYIn As String = ""
        Dim PathMapIn As String = ""
        Dim RunSch = ""
        Dim RunPlayList = ""
        Dim StartScreenOn = ""
        Dim FileScreenStartUp As String = ""
        Dim RegInCode As String = ""
        Dim RegName As String = ""

        Try
            ' The reader is closed only when the loop ends normally; if an exception is thrown,
            ' control goes straight to Catch.
            Dim SR As New System.IO.StreamReader(FullFileName)
            Line = SR.ReadLine

            Do While Not Line Is Nothing
                ' Every line is tested against every prefix, so unknown lines are ignored and a
                ' repeated key keeps its last value. For example, "OX=120" gives Right(6 - 3) =
                ' "120". "OX=" never matches the "X=" test, because Left(Line, 2) of it is "OX".
                If Microsoft.VisualBasic.Left(Line, 4) = "key=" Then RegInCode = Microsoft.VisualBasic.Right(Line, Microsoft.VisualBasic.Len(Line) - 4)
                If Microsoft.VisualBasic.Left(Line, 5) = "name=" Then RegName = Microsoft.VisualBasic.Right(Line, Microsoft.VisualBasic.Len(Line) - 5)
                If Microsoft.VisualBasic.Left(Line, 2) = "X=" Then XSizeIn = Microsoft.VisualBasic.Right(Line, Microsoft.VisualBasic.Len(Line) - 2)
                If Microsoft.VisualBasic.Left(Line, 2) = "Y=" Then YSizeIn = Microsoft.VisualBasic.Right(Line, Microsoft.VisualBasic.Len(Line) - 2)
                If Microsoft.VisualBasic.Left(Line, 3) = "OX=" Then PositionXIn = Microsoft.VisualBasic.Right(Line, Microsoft.VisualBasic.Len(Line) - 3)
                If Microsoft.VisualBasic.Left(Line, 3) = "OY=" Then PositionYIn = Microsoft.VisualBasic.Right(Line, Microsoft.VisualBasic.Len(Line) - 3)
                If Microsoft.VisualBasic.Left(Line, 5) = "Path=" Then PathMapIn = Microsoft.VisualBasic.Right(Line, Microsoft.VisualBasic.Len(Line) - 5)
                If Microsoft.VisualBasic.Left(Line, 4) = "Run=" Then RunSch = Microsoft.VisualBasic.Right(Line, Microsoft.VisualBasic.Len(Line) - 4)
                If Microsoft.VisualBasic.Left(Line, 3) = "Go=" Then RunPlayList = Microsoft.VisualBasic.Right(Line, Microsoft.VisualBasic.Len(Line) - 3)
                If Microsoft.VisualBasic.Left(Line, 5) = "Show=" Then StartScreenOn = Microsoft.VisualBasic.Right(Line, Microsoft.VisualBasic.Len(Line) - 5)
                If Microsoft.VisualBasic.Left(Line, 6) = "Start=" Then FileScreenStartUp = Microsoft.VisualBasic.Right(Line, Microsoft.VisualBasic.Len(Line) - 6)
                Line = SR.ReadLine
            Loop
            SR.Close()

            ' Only these five keys are required. A missing key, name, Run, Go, Show or Start
            ' simply leaves an empty string.
            If XSizeIn <> "" And YSizeIn <> "" And PositionXIn <> "" And PositionYIn <> "" And PathMapIn <> "" Then  'check for corrupt ini. file
                ScreenSizeX = XSizeIn
                ScreenSizeY = YSizeIn
                ScreenPosX = PositionXIn
                ScreenPosY = PositionYIn
                SizeW.Text = ScreenSizeX
                SizeH.Text = ScreenSizeY
                OffsetX.Text = ScreenPosX
                OffsetY.Text = ScreenPosY
                Ppath = PathMapIn
                PageMap.Text = PathMapIn
                KeyReg.RegistratieCode = RegInCode
                KeyReg.RegTo = RegName
                ' The Boolean from Check_Key decides whether the code-entry controls are hidden
                ' and IsTrail is cleared. The same block is repeated in the corrupt-file and
                ' exception paths.
                If KeyReg.Check_Key(KeyReg.RegistratieCode) Then
                    Reg_Till.Text = KeyReg.expiredate
                    Reg_Name.Text = KeyReg.RegTo
                    Reg_Name.ReadOnly = True
                    RegCode.Hide()
                    LB_RegCode.Hide()
                    Btn_StartRegister.Hide()
                    LB_RegEnterCode.Hide()
                    RegEnterCode.Hide()
                    IsTrail = False
                Else
                    Reg_Name.ReadOnly = False
                    RegCode.Show()
                    LB_RegCode.Show()
                    Btn_StartRegister.Show()
                    LB_RegEnterCode.Show()
                    RegEnterCode.Show()
                    IsTrail = True
                End If
                ' The startup actions below run only on a first load, not when settings are
                ' reapplied to a running form.
                If Not AllreadyRunning Then                         'just load config file
                    ' In "Start" mode the Start value is used as a full path, as stored by the
                    ' schedule picker. The order matters: the grid is filled first, then the edit
                    ' controls are synced, then the output is switched on, and then the run toggle
                    ' is clicked.
                    If RunSch = "Start" Then                 'Directly run this schedule and load release this configured page and Playlist
                        RunSchedulteAtStart.Checked = True
                        StartSchedule.Text = FileScreenStartUp
                        LoadSchedule(FileScreenStartUp)
                        SetEditValues()
                        BtnOutput.PerformClick()
                        ' Btn_RunSchedule_Click toggles on its BackColor, so this click starts the
                        ' schedule only if the button is still Green.
                        Btn_RunSchedule.PerformClick()
                    End If
                    If RunSch = "Open" Then                 'load release this configured page and Playlist
                        OpenAtStart.Checked = True
                        ' In "Open" mode the Start value is a file name relative to Ppath, unlike
                        ' "Start" mode.
                        If Not Inladen_Playlist(Ppath & FileScreenStartUp) Then
                            Info_bar.Text = "Last Playlist load failed"
                        Else
                            ' The Go and Show flags are honoured only after the playlist has
                            ' loaded successfully.
                            If RunPlayList = "1" Then
                                RunAtStart.Checked = True    'Run Playlist 1
                                Play_Btn.PerformClick()
                            End If

                            If StartScreenOn = "1" Then               'Turn on Output screen
                                ScreenOnAtStart.Checked = True
                                BtnOutput.PerformClick()
                            End If
                        End If
                    End If
                End If
                Return (True)
            Else
                ' This path reads no key from the file, so the check uses whatever code KeyReg
                ' already holds.
                If KeyReg.Check_Key(KeyReg.RegistratieCode) Then
                    Reg_Till.Text = KeyReg.expiredate
                    Reg_Name.Text = KeyReg.RegTo
                    Reg_Name.ReadOnly = True
                    RegCode.Hide()
                    LB_RegCode.Hide()
                    Btn_StartRegister.Hide()
                    LB_RegEnterCode.Hide()
                    RegEnterCode.Hide()
                    IsTrail = False
                Else
                    Reg_Name.ReadOnly = False
                    RegCode.Show()
                    LB_RegCode.Show()
                    Btn_StartRegister.Show()
                    LB_RegEnterCode.Show()
                    RegEnterCode.Show()
                    IsTrail = True
                End If
                Info_bar.Text = "Failed: Config file corrupt"
                Return (False)
            End If
        Catch ex As Exception
            ' This path is reached when the file cannot be opened or read, or when an applied
            ' value throws. Registration falls back to the code KeyReg already has.
            If KeyReg.Check_Key(KeyReg.RegistratieCode) Then
                Reg_Till.Text = KeyReg.expiredate
                Reg_Name.Text = KeyReg.RegTo
                Reg_Name.ReadOnly = True
                RegCode.Hide()
                LB_RegCode.Hide()
                Btn_StartRegister.Hide()
                LB_RegEnterCode.Hide()
                RegEnterCode.Hide()
                IsTrail = False
            Else
                Reg_Name.ReadOnly = False
                RegCode.Show()
                LB_RegCode.Show()
                Btn_StartRegister.Show()
                LB_RegEnterCode.Show()
                RegEnterCode.Show()
                IsTrail = True
            End If
            Info_bar.Text = "Failed: Config NOT loaded!"
            Return (False)
        End Try
    End Function
    ''' <summary>
    ''' A trailing backslash is appended because every later path is built as Ppath &amp; file name.
    ''' The config is saved even when the dialog is cancelled.
    ''' </summary>
    Private Sub Btn_MapSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_MapSearch.Click
        Dim DirDialog1 As New FolderBrowserDialog
        DirDialog1.RootFolder = Environment.SpecialFolder.Desktop
        DirDialog1.SelectedPath = Ppath
        DirDialog1.Description = "Select Application LIST Files Path"
        If DirDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PageMap.Text = DirDialog1.SelectedPath + "\"
            Ppath = PageMap.Text
        End If
        Opslaan_Config(Programpath & "\" & Confignm)
    End Sub
    ''' <summary>
    ''' The config is saved only on OK. Clearing FileName makes the dialog open without a
    ''' preselected file.
    ''' </summary>
    Private Sub Btn_SearchSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_SearchSchedule.Click
        OpenSch_AtStart.Title = "Please select ShowPixel Schedule to run at startup"
        OpenSch_AtStart.InitialDirectory = Ppath
        OpenSch_AtStart.Filter = "ShowPixel Schedules|*.SPsc"
        OpenSch_AtStart.FileName = ""
        If (OpenSch_AtStart.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            StartSchedule.Text = OpenSch_AtStart.FileName
            Opslaan_Config(Programpath & "\" & Confignm)
        End If

    End Sub
    ''' <summary>
    ''' Keeps the schedule mode and the playlist mode exclusive. For example, clicking
    ''' RunSchedulteAtStart while OpenAtStart is checked clears Open, Run and ScreenOn. Every click,
    ''' whether or not it changes anything, ends in a config save.
    ''' </summary>
    Private Sub StartOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScreenOnAtStart.Click, RunAtStart.Click, OpenAtStart.Click, RunSchedulteAtStart.Click 'change schedule launch modus
        If sender.name = "RunSchedulteAtStart" And OpenAtStart.Checked = True Then
            RunSchedulteAtStart.Checked = True
            OpenAtStart.Checked = False
            RunAtStart.Checked = False
            ScreenOnAtStart.Checked = False
        End If
        If sender.name = "OpenAtStart" And RunSchedulteAtStart.Checked = True Then
            OpenAtStart.Checked = True
            RunSchedulteAtStart.Checked = False
        End If
        Opslaan_Config(Programpath & "\" & Confignm)
    End Sub
#End Region

#Region "Schedule Tab buttons Routines"
    ''' <summary>
    ''' The Tag holds "1" while the schedule panel is shown, and "" or "0" while it is hidden. Each
    ''' click flips the panel and restores the button colours.
    ''' </summary>
    Private Sub Btn_Schedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Schedule.Click
        If Btn_Schedule.Tag = "" Or Btn_Schedule.Tag = "0" Then
            Btn_SetupScrn.Tag = "0"
            ConfigPanel.Hide()
            Btn_SetupScrn.ForeColor = Color.Black
            Btn_SetupScrn.BackColor = Color.Silver
            ' Editing is turned off while the schedule panel is open and back on when it closes.
            EditModus(False)
            Btn_Schedule.Enabled = True
            Btn_SetupScrn.Enabled = True
            Btn_Schedule.Tag = "1"
            Btn_Schedule.BackColor = Color.OrangeRed
            Btn_Schedule.ForeColor = Color.White
            SetEditValues()
            Schedular.Show()
        Else
            Schedular.Hide()
            EditModus(True)
            Btn_Schedule.Tag = "0"
            Btn_Schedule.ForeColor = Color.Black
            Btn_Schedule.BackColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' The loop keeps the last selected row, so with several rows selected the bottom one wins.
    ''' With no selection the controls keep their values. Column layout: 0 to 6 are Monday to
    ''' Sunday, 7 is the start time, 8 the playlist and 9 the brightness; save, load and
    ''' CheckScheduleToRun rely on the same layout.
    ''' </summary>
    Function SetEditValues()
        Dim iRow As Integer = -1
        Dim Thisrow As DataGridViewRow
        For i = 0 To DataMatrix.RowCount - 1
            If DataMatrix.Rows(i).Selected = True Then iRow = i
        Next
        If iRow >= 0 Then
            Thisrow = DataMatrix.Rows(iRow)
            Ch_Monday.Checked = Thisrow.Cells(0).Value
            Ch_Teusday.Checked = Thisrow.Cells(1).Value
            Ch_Wedness.Checked = Thisrow.Cells(2).Value
            Ch_Thursday.Checked = Thisrow.Cells(3).Value
            Ch_Friday.Checked = Thisrow.Cells(4).Value
            Ch_Saturday.Checked = Thisrow.Cells(5).Value
            Ch_Sunday.Checked = Thisrow.Cells(6).Value
            TimeIn.Text = Thisrow.Cells(7).Value
            PlaylistName.Text = Thisrow.Cells(8).Value
            Sch_Brightness.Text = Thisrow.Cells(9).Value
        End If
        Return True
    End Function
    Private Sub DataMatrix_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataMatrix.CellClick
        SetEditValues()
    End Sub
    Private Sub Btn_Save_Sch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Save_Sch.Click
        Dim Thisrow As DataGridViewRow
        ' With no row selected, as on an empty grid, Save acts as Add, because there is no shown
        ' row to overwrite.
        If DataMatrix.SelectedRows.Count = 0 Then
            Btn_Add_Sch.PerformClick()
        Else
            ' Writes into the selected row, the one that SetEditValues shows.
            Thisrow = DataMatrix.SelectedRows(0)
            Thisrow.Cells(0).Value = Ch_Monday.Checked
            Thisrow.Cells(1).Value = Ch_Teusday.Checked
            Thisrow.Cells(2).Value = Ch_Wedness.Checked
            Thisrow.Cells(3).Value = Ch_Thursday.Checked
            Thisrow.Cells(4).Value = Ch_Friday.Checked
            Thisrow.Cells(5).Value = Ch_Saturday.Checked
            Thisrow.Cells(6).Value = Ch_Sunday.Checked
            Thisrow.Cells(7).Value = TimeIn.Text
            Thisrow.Cells(8).Value = PlaylistName.Text
            Thisrow.Cells(9).Value = Sch_Brightness.Text
        End If
        SetEditValues()
    End Sub

    Private Sub Btn_Del_Sch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Del_Sch.Click
        ' Removes the selected row, the one the edit controls show, if there is one, then refreshes
        ' the edit controls from whatever selection remains.
        If DataMatrix.SelectedRows.Count > 0 Then DataMatrix.Rows.Remove(DataMatrix.SelectedRows(0))
        SetEditValues()
    End Sub

    Private Sub Btn_Add_Sch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Add_Sch.Click
        DataMatrix.Rows.Add(Ch_Monday.Checked, Ch_Teusday.Checked, Ch_Wedness.Checked, Ch_Thursday.Checked, Ch_Friday.Checked, Ch_Saturday.Checked, Ch_Sunday.Checked, TimeIn.Text, PlaylistName.Text, Sch_Brightness.Text)
        ' The new row is appended at the end; selecting it lets SetEditValues read it back.
        DataMatrix.Rows(DataMatrix.RowCount - 1).Selected = True
        SetEditValues()
    End Sub
    Private Sub Sch_Brightness_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sch_Brightness.TextChanged
        ' Setting Text here raises TextChanged again, so the clamp settles in a second pass. For
        ' example, "150" becomes "100", and an emptied or non-numeric box becomes "100".
        Dim number As Integer
        If Not Int32.TryParse(Sch_Brightness.Text, number) Then Sch_Brightness.Text = "100"
        If CInt(Sch_Brightness.Text) > 100 Then Sch_Brightness.Text = "100"
        If CInt(Sch_Brightness.Text) < 0 Then Sch_Brightness.Text = "0"
    End Sub
    ''' <summary>
    ''' Fills a blank hour or minute part (empty, one space or two spaces) with "00". For example, "
    ''' :30" becomes "00:30" and "12: " becomes "12:00". Only the first two parts are used.
    ''' </summary>
    Public Function CheckSpacesInTime(ByVal CheckString As String) As String
        Dim temp(2) As String
        Dim FormatedTime(2) As String
        temp = Split(CheckString, ":")
        If temp(0) = "" Or temp(0) = " " Or temp(0) = "  " Then FormatedTime(0) = "00" Else FormatedTime(0) = temp(0)
        If temp(1) = "" Or temp(1) = " " Or temp(1) = "  " Then FormatedTime(1) = "00" Else FormatedTime(1) = temp(1)
        Return FormatedTime(0) & ":" & FormatedTime(1)
    End Function
    Private Sub TimeIn_CheckTime(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeIn.Leave
        ' Blanks are padded first so the parse has both parts. The result is then rewritten in
        ' 24-hour HH:mm form, for example "9:05" becomes "09:05", and a time that does not parse,
        ' such as "25:00", becomes "00:00". Zero-padded text keeps the string sort on column 7 in
        ' time order.
        TimeIn.Text = CheckSpacesInTime(TimeIn.Text)
        Dim Time As DateTime
        DateTime.TryParse(TimeIn.Text, Time)
        TimeIn.Text = Time.ToString("HH:mm")
    End Sub
    Private Sub Btn_SearchPlst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_SearchPlst.Click
        Dim temp As String = ""
        OpenPlstForSch.Title = "Please select ShowPixel Playlist to add to this Schedule"
        OpenPlstForSch.InitialDirectory = Ppath
        OpenPlstForSch.Filter = "ShowPixel PlayList files | *.SPlst"
        OpenPlstForSch.FileName = ""
        If (OpenPlstForSch.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' Strips the folder and the six-character ".SPlst" extension, so
            ' "C:\Lists\Morning.SPlst" is stored as "Morning". The run code rebuilds Ppath & name
            ' & ".SPlst".
            temp = IO.Path.GetFileName(OpenPlstForSch.FileName)
            PlaylistName.Text = Microsoft.VisualBasic.Left(temp, Microsoft.VisualBasic.Len(temp) - 6)
        End If
    End Sub
#End Region

#Region "Schedule Load,Save and ShowSchedule Buttons Routines"
    ''' <summary>
    ''' Empties the grid, skips the header line, and splits each later line on commas into ten
    ''' cells; extra fields are ignored. The rows are then sorted by start time. Returns True on
    ''' success and False after any exception.
    ''' </summary>
    Function LoadSchedule(ByVal FullFileName As String)
        Dim Line = ""
        Dim SchName As String = ""
        Dim SchVal(11) As String
        Dim SR As System.IO.StreamReader = Nothing
        ' Removes rows from the end until the grid is empty, so a failed read still leaves an
        ' empty grid.
        While Not DataMatrix.RowCount = 0
            DataMatrix.Rows(DataMatrix.RowCount - 1).Selected = True
            DataMatrix.Rows.Remove(DataMatrix.CurrentRow)
        End While
        Try
            SR = New System.IO.StreamReader(FullFileName)
            Line = SR.ReadLine
            ' The second read discards the header line that Btn_SaveSchedule_Click writes first.
            Line = SR.ReadLine
            While Not Line Is Nothing
                SchVal = Split(Line, ",")
                DataMatrix.Rows.Add(SchVal(0), SchVal(1), SchVal(2), SchVal(3), SchVal(4), SchVal(5), SchVal(6), SchVal(7), SchVal(8), SchVal(9))
                Line = SR.ReadLine
            End While
            SR.Close()
            ' A file holding only the header leaves the grid empty, so this index throws and the
            ' load is reported as failed.
            DataMatrix.Rows(DataMatrix.RowCount - 1).Selected = True
            SchName = IO.Path.GetFileName(FullFileName)
            ' Strips the five-character ".SPsc" extension for display.
            ScheduleName.Text = Microsoft.VisualBasic.Left(SchName, Microsoft.VisualBasic.Len(SchName) - 5)
            Info_bar.Text = "Schedule succesfully loaded"
            ' Column 7 holds strings, so the sort is textual; this matches time order only for
            ' zero-padded HH:mm values.
            DataMatrix.Sort(DataMatrix.Columns.Item(7), System.ComponentModel.ListSortDirection.Ascending)
            Return True
        Catch ex As Exception
            If SR IsNot Nothing Then SR.Close()
            Info_bar.Text = "Schedule load FAILED!"
            Return False
        End Try
    End Function
    Private Sub Btn_LoadSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_LoadSchedule.Click
        OpenSchedule.FileName = ""
        OpenSchedule.Filter = "ShowPixel Schedule files | *.SPsc"
        OpenSchedule.InitialDirectory = Ppath
        OpenSchedule.Title = "Open Schedule file"
        If OpenSchedule.ShowDialog() = Windows.Forms.DialogResult.OK Then
            LoadSchedule(OpenSchedule.FileName)
            SetEditValues()
        End If
    End Sub

    ''' <summary>
    ''' Writes one header line, then one line per row in column order; the day flags go out as their
    ''' string form. An empty grid is refused, so a saved file always has at least one data row.
    ''' </summary>
    Private Sub Btn_SaveSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_SaveSchedule.Click
        Dim FullFileName = ""
        Dim SchName As String = ""

        If DataMatrix.RowCount > 0 Then
            SaveSchedule.FileName = ""
            SaveSchedule.Filter = "ShowPixel Schedule files | *.SPsc"
            SaveSchedule.InitialDirectory = Ppath
            SaveSchedule.Title = "Save Schedule file"
            If SaveSchedule.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Try
                    FullFileName = SaveSchedule.FileName
                    Dim Thisrow As DataGridViewRow
                    Dim SW As New System.IO.StreamWriter(FullFileName)
                    ' This text must stay on the first line, because LoadSchedule throws the first
                    ' line away unread.
                    SW.Write("ShowPixel Schedule - do not change manually" & vbNewLine)
                    For i = 0 To DataMatrix.RowCount - 1
                        Thisrow = DataMatrix.Rows(i)
                        ' Values must not contain commas, since LoadSchedule splits each line on
                        ' them to rebuild the ten cells.
                        SW.Write(Thisrow.Cells(0).Value & "," & Thisrow.Cells(1).Value & "," & Thisrow.Cells(2).Value & "," & Thisrow.Cells(3).Value & "," & Thisrow.Cells(4).Value & "," & Thisrow.Cells(5).Value & "," & Thisrow.Cells(6).Value & "," & Thisrow.Cells(7).Value & "," & Thisrow.Cells(8).Value & "," & Thisrow.Cells(9).Value & vbNewLine)
                    Next
                    SW.Close()
                    Info_bar.Text = "Schedule is saved"
                    SchName = IO.Path.GetFileName(FullFileName)
                    ScheduleName.Text = Microsoft.VisualBasic.Left(SchName, Microsoft.VisualBasic.Len(SchName) - 5)
                Catch ex As Exception
                    Info_bar.Text = "Failed: Schedule NOT saved!"
                End Try
            End If
        Else
            Info_bar.Text = "Empty Schedule can not be saved!"
        End If
    End Sub
#End Region

#Region "Run Schedule Button Routines"
    ''' <summary>
    ''' Returns the playlist name of the row that started most recently, or "" when the grid is
    ''' empty or no row matches. It also sets Brightness_value from that row. RowDay maps DayOfWeek
    ''' (Sunday = 0) onto the Monday-first columns: Sunday gives (0 + 6) Mod 7 = 6, and Monday gives
    ''' 0.
    ''' </summary>
    Function CheckScheduleToRun() As String
        Dim FoundedSchedule As String = ""
        Dim row As Integer
        Dim Thisrow As DataGridViewRow
        Dim StartTime As DateTime = DateTime.MinValue
        Dim Found As Boolean = False
        Dim FoundOnProperDay As Boolean = False
        Dim RowDay As Integer = (Now.DayOfWeek + 6) Mod 7
        Dim DaysSearched As Integer = 0
        If DataMatrix.RowCount > 0 Then
            ' Up to eight passes: today, then seven earlier days wrapping from 0 to 6. The eighth
            ' pass lands on today's column again without the time limit, so a later entry today is
            ' taken as last week's.
            While Found = False And DaysSearched < 8
                For row = 0 To DataMatrix.RowCount - 1
                    Thisrow = DataMatrix.Rows(row)
                    If Thisrow.Cells(RowDay).Value = True Then
                        If FoundOnProperDay Then
                            ' On earlier days there is no limit against Now, so the latest start
                            ' time of that day wins. The seed lies before 00:00, so a row at
                            ' exactly 00:00 qualifies too.
                            If StartTime < Convert.ToDateTime(Thisrow.Cells(7).Value) Then
                                StartTime = Thisrow.Cells(7).Value
                                FoundedSchedule = Thisrow.Cells(8).Value
                                Brightness_value.Text = Thisrow.Cells(9).Value
                                DataMatrix.Rows(row).Selected = True
                                Found = True
                            End If
                        Else
                            ' On today's pass a row must start before Now. For example, at
                            ' Wednesday 10:00 with rows Mon 08:00 A and Wed 12:00 B, B is skipped,
                            ' Tuesday has nothing, and A is returned.
                            If (StartTime < Convert.ToDateTime(Thisrow.Cells(7).Value)) And (Convert.ToDateTime(Thisrow.Cells(7).Value) < Now) Then
                                StartTime = Thisrow.Cells(7).Value
                                FoundedSchedule = Thisrow.Cells(8).Value
                                Brightness_value.Text = Thisrow.Cells(9).Value
                                DataMatrix.Rows(row).Selected = True
                                Found = True
                            End If
                        End If
                    End If
                Next
                ' Found ends the While; otherwise the search steps back one day and drops the
                ' limit against Now.
                If Not Found Then
                    RowDay -= 1
                    FoundOnProperDay = True
                    If RowDay = -1 Then RowDay = 6
                End If
                DaysSearched += 1
            End While
        Else
            FoundedSchedule = ""
        End If
        Return FoundedSchedule
    End Function
    Private Sub Btn_RunSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_RunSchedule.Click
        Dim SchedulePlaylist As String
        ' Both timers and the play counters are reset before either branch, so starting and
        ' stopping both begin from a halted state.
        Schedule_Timer.Stop()
        PlayTimer.Stop()
        MilSec = 0
        Sec = 0
        ' Green means stopped: this branch starts the schedule and the Else branch stops it.
        If Btn_RunSchedule.BackColor = Color.Green Then
            Btn_RunSchedule.BackColor = Color.OrangeRed
            EditModus(False)
            GB_EditSchedule.Hide()
            Btn_LoadSchedule.Hide()
            Btn_SaveSchedule.Hide()
            Play_Btn.Enabled = False
            Play_Btn.BackColor = Color.Silver
            PlayTimer.Stop()
            MilSec = 0
            Sec = 0
            Schedular.Show()
            Schedular.Enabled = False
            Info_bar.Text = "Schedule started"
            ShowTimeNow.Text = Now.ToString("ddd HH:mm:ss")
            ShowTimeNow.Show()
            Schedule_Timer.Start()
            ' The first check runs at once instead of waiting for the first tick.
            SchedulePlaylist = CheckScheduleToRun()
            If SchedulePlaylist <> "" Then
                If Not PlaySchedulePlaylist(SchedulePlaylist) Then Info_bar.Text = "Playlistfile is corrupt"
            End If
        Else
            ' PlayTimer was stopped at the top, so stopping the schedule also halts playback.
            Btn_RunSchedule.BackColor = Color.Green
            EditModus(True)
            GB_EditSchedule.Show()
            Btn_LoadSchedule.Show()
            Btn_SaveSchedule.Show()
            Play_Btn.Enabled = True
            Play_Btn.BackColor = Color.Green
            ShowTimeNow.Hide()
            Schedular.Enabled = True
            Schedular.Hide()
            Info_bar.Text = "Schedule stopped"
        End If
    End Sub
    ''' <summary>
    ''' Loads the due playlist from Ppath and plays it on the shown output, for the start and for
    ''' each tick; False when the load fails. RunPlaylist records the loaded name, so
    ''' Schedule_Timer_Tick reloads only when the due playlist changes.
    ''' </summary>
    Function PlaySchedulePlaylist(ByVal SchedulePlaylist As String) As Boolean
        If Not Inladen_Playlist(Ppath & SchedulePlaylist & ".SPlst") Then Return False
        RunPlaylist = SchedulePlaylist
        LoadPage(RunPage)
        PlayTimer.Start()
        RefreshOutputScreen(1)
        DoDraw()
        BtnOutput.BackColor = Color.OrangeRed
        Info_bar.Text = "Schedule - " & SchedulePlaylist & " running"
        Return True
    End Function
    ''' <summary>
    ''' If nothing is due, or the due name equals RunPlaylist, the current playlist keeps running. A
    ''' failed load leaves RunPlaylist unchanged, so the next tick tries again. A playlist that
    ''' falls due after a start with nothing due starts playing here.
    ''' </summary>
    Private Sub Schedule_Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Schedule_Timer.Tick
        Dim SchedulePlaylist As String = ""
        SchedulePlaylist = CheckScheduleToRun()
        ShowTimeNow.Show()
        ShowTimeNow.Text = Now.ToString("ddd HH:mm:ss")
        If RunPlaylist <> SchedulePlaylist Then
            If SchedulePlaylist <> "" Then PlaySchedulePlaylist(SchedulePlaylist)
        End If
    End Sub
#End Region

#Region "Registration AtStart-up"
    ''' <summary>
    ''' Shows fixed registration instructions and changes no state.
    ''' </summary>
    Private Sub Btn_RegInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_RegInfo.Click
        MsgBox("SOFTWARE REGISTATION" & vbNewLine & vbNewLine & "To register your software, send us the shown Registration-code by email to 'registration@vendor.example'." & vbNewLine & "A provided return-code must be entered once to validate the registration." & vbNewLine & vbNewLine & "Check our website www.vendor.example for available updates." & vbNewLine & vbNewLine & "Beware:" & vbNewLine & "Registationcodes are machine related. Installation can not be registered with the same code on other machines.")
    End Sub
#End Region

End Class
