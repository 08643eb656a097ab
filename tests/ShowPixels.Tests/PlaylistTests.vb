' Playlists: saving and loading .SPlst files, refusing corrupt ones, and playing the pages.
Public Module PlaylistTests
    ''' <summary>
    ''' Saves a 3 by 2 grid at offset 5 named Hall, with one painted pixel and a second page held 4
    ''' seconds. It then changes size, offset and page count, so the load has to restore each value.
    ''' </summary>
    Public Sub SaveWritesPlaylistAndLoadReadsItBack()
        Dim Form = StartProgram()
        Form.SizeW.Text = "3"
        Form.SizeH.Text = "2"
        Form.OffsetX.Text = "5"
        Form.ScreenName.Text = "Hall"
        Pixel(Form, 2, 3).PerformClick()
        Form.R_Value.Text = "1" : Form.G_Value.Text = "2" : Form.B_Value.Text = "3"
        Form.Btn_Paint.PerformClick()
        Form.Btn_NewPage.PerformClick()
        Form.Hold_Timer.Text = "00:04"
        Raise(Form.Hold_Timer, "OnLeave")
        ClickWithFile(Form.Btn_SaveLst, Path.Combine(Work, "Round.SPlst"))
        Expect(Form.ListName.Text, "Round", "list name")
        ' The ninth line of the file is page 1's hold time, still at its 01:00 default.
        Expect(File.ReadAllLines(Path.Combine(Work, "Round.SPlst")).Take(9).Last(), "Hold=01:00", "first page block")
        Form.SizeW.Text = "4"
        Form.OffsetX.Text = "0"
        Form.Btn_NewPage.PerformClick()
        ClickWithFile(Form.Btn_LoadList, Path.Combine(Work, "Round.SPlst"))
        Expect(Form.Info_bar.Text, "Playlist succesfully loaded", "info bar")
        ' Pages reads 2, the saved count, not the 3 pages the grid had before the load.
        Expect(Form.SizeW.Text & "x" & Form.SizeH.Text & "+" & Form.OffsetX.Text & " " & Form.TotaalPaginas.Text & " " & Form.ScreenName.Text, "3x2+5 2 Hall", "size, offset, pages, screen")
        Expect(Pixel(Form, 2, 3).BackColor, Color.FromArgb(1, 2, 3), "painted pixel")
        Form.Btn_PgUp.PerformClick()
        Expect(Form.Hold_Timer.Text, "00:04", "page 2's hold time")
        Expect(File.ReadAllText(ConfigFile).Contains("X=3"), True, "config saved after the load")
    End Sub

    ''' <summary>
    ''' One file has no X size line, and the other has a pixel value ZZ that is not a number. After
    ''' each refusal the list name, the two pages and the 16 buttons of the 4 by 4 grid must remain.
    ''' </summary>
    Public Sub CorruptPlaylistIsRefusedAndCurrentStays()
        Dim Form = StartProgram()
        Form.ListName.Text = "Current"
        Form.Btn_NewPage.PerformClick()
        File.WriteAllText(Path.Combine(Work, "NoSize.SPlst"), "ShowPixel Playlist" & vbCrLf & "Y=2" & vbCrLf & "----" & vbCrLf)
        File.WriteAllText(Path.Combine(Work, "BadPixel.SPlst"), "X=1" & vbCrLf & "Y=1" & vbCrLf & "OX=0" & vbCrLf & "OY=0" & vbCrLf & "Pages=1" & vbCrLf & "----" & vbCrLf & "Hold=00:01" & vbCrLf & "ZZ," & vbCrLf & "----" & vbCrLf)
        ClickWithFile(Form.Btn_LoadList, Path.Combine(Work, "NoSize.SPlst"))
        Expect(Form.Info_bar.Text, "Playlistfile is corrupt", "file without a size")
        ClickWithFile(Form.Btn_LoadList, Path.Combine(Work, "BadPixel.SPlst"))
        Expect(Form.Info_bar.Text, "Playlistfile is corrupt", "file with a bad pixel")
        Expect(Form.ListName.Text & " " & Form.TotaalPaginas.Text & " " & Form.UserLayout.Controls.Count, "Current 2 16", "current playlist")
    End Sub

    ''' <summary>
    ''' Both pages hold 5 seconds, so within WaitFor's 10 seconds play reaches page 2 and then loops
    ''' back to page 1. While playing, painting is disabled and the width box is read-only.
    ''' </summary>
    Public Sub PlayLocksEditingLoopsThroughPagesAndStops()
        Dim Form = StartProgram()
        Form.Hold_Timer.Text = "00:05"
        Raise(Form.Hold_Timer, "OnLeave")
        Form.Btn_NewPage.PerformClick()
        Form.Hold_Timer.Text = "00:05"
        Raise(Form.Hold_Timer, "OnLeave")
        Form.Play_Btn.PerformClick()
        Expect(Form.Btn_Paint.Enabled Or Not Form.SizeW.ReadOnly, False, "editing locked")
        Expect(WaitFor(Function() Form.Paginanr.Text = "2"), True, "moved to page 2")
        Expect(WaitFor(Function() Form.Paginanr.Text = "1"), True, "looped to page 1")
        ' A second press of the same button stops play.
        Form.Play_Btn.PerformClick()
        Expect(Form.PlayTimer.Enabled, False, "stopped")
        Expect(Form.Btn_Paint.Enabled And Not Form.SizeW.ReadOnly, True, "editing unlocked")
        Expect(Form.Info_bar.Text, "Playlist stopped playing", "info bar")
    End Sub
End Module
