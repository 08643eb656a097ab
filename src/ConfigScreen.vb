' Writes and reads the startup config as one "key=value" line per setting, taking screen size,
' offset and playlist folder from Design_Frm and the startup choices from this form's checkboxes.
' Every browse button and checkbox click saves the file again at once, always to
' Design_Frm.Programpath & "\" & Design_Frm.Confignm. Loading applies values only when the five
' core keys are all present. With Run=Open it loads the playlist and may press Play and Output on
' Design_Frm, so that form's controls must exist before Inladen_Config is called.
Public Class ConfigScreen
    '-----Save config to file-----
    Public Function Opslaan_Config(FullFileName As String) As Object
        Dim DatFile As System.IO.StreamWriter
        Try

            DatFile = New System.IO.StreamWriter(FullFileName)

            'SHOWPIXELS configuration file info is stored here.
            DatFile.Write("ShowPixel Screen config - do not change manually" & vbCrLf)
            DatFile.Write("X=" & Design_Frm.ScreenSizeX & vbCrLf)
            DatFile.Write("Y=" & Design_Frm.ScreenSizeY & vbCrLf)
            DatFile.Write("OX=" & Design_Frm.ScreenPosX & vbCrLf)
            DatFile.Write("OY=" & Design_Frm.ScreenPosY & vbCrLf)
            DatFile.Write("Path=" & Design_Frm.Ppath & vbCrLf)
            ' If both startup boxes were checked, two Run/Start pairs would be written, and the
            ' reader keeps the last, so Open would win; StartOptions_Click keeps the two boxes
            ' exclusive.
            If RunSchedulteAtStart.Checked Then
                DatFile.Write("Run=" & "Start" & vbCrLf)
                DatFile.Write("Start=" & StartSchedule.Text & vbCrLf)
            End If
            If OpenAtStart.Checked Then
                DatFile.Write("Run=" & "Open" & vbCrLf)
                ' Only the file name is stored, not the folder; Inladen_Config prepends Ppath,
                ' which relies on Ppath ending in "\" as Btn_MapSearch sets it.
                DatFile.Write("Start=" & Design_Frm.ListName.Text & ".SPlst" & vbCrLf)
                If RunAtStart.Checked Then
                    DatFile.Write("Go=" & "1" & vbCrLf)
                End If
                If ScreenOnAtStart.Checked Then
                    DatFile.Write("Show=" & "1" & vbCrLf)
                End If
            End If

            ' Inladen_Config does not look for the SN key.
            DatFile.Write("SN=" & "TRAIL" & vbCrLf)

            DatFile.Close()
            Return True
        Catch ex As Exception
            Design_Frm.Info_bar.Text = "Failed: Config NOT saved!"
            Return False
        End Try
    End Function

    '-----Read config from file-----
    Public Function Inladen_Config(FullFileName As String) As Object
        Dim Tmp As String = ""
        Dim XSizeIn As String = ""
        Dim YSizeIn As String = ""
        Dim OffX As String = ""
        Dim OffY As String = ""
        Dim Path As String = ""
        Dim RunType As String = ""
        Dim StartSelect As String = ""

        Dim TmpGO As String = ""
        Dim TmpShow As String = ""

        Try

            Dim DatFile = New System.IO.StreamReader(FullFileName)
            'SHOWPIXELS configuration file info is stored here.
            Tmp = DatFile.ReadLine() 'Read until null value returned by ReadLine() 

            ' Each line is matched by its prefix and a repeated key overwrites the earlier value.
            ' For "OX=120", Left(Tmp, 2) is "OX", so the X= test fails, and OffX becomes "120"
            ' from the 3-character prefix.
            Do Until Tmp Is Nothing

                If Strings.Left(Tmp, 2) = "X=" Then XSizeIn = Strings.Right(Tmp, Len(Tmp) - 2)
                If Strings.Left(Tmp, 2) = "Y=" Then YSizeIn = Strings.Right(Tmp, Len(Tmp) - 2)
                If Strings.Left(Tmp, 3) = "OX=" Then OffX = Strings.Right(Tmp, Len(Tmp) - 3)
                If Strings.Left(Tmp, 3) = "OY=" Then OffY = Strings.Right(Tmp, Len(Tmp) - 3)
                If Strings.Left(Tmp, 5) = "Path=" Then Path = Strings.Right(Tmp, Len(Tmp) - 5)
                If Strings.Left(Tmp, 4) = "Run=" Then RunType = Strings.Right(Tmp, Len(Tmp) - 4)
                If Strings.Left(Tmp, 3) = "Go=" Then TmpGO = Strings.Right(Tmp, Len(Tmp) - 3)
                If Strings.Left(Tmp, 5) = "Show=" Then TmpShow = Strings.Right(Tmp, Len(Tmp) - 5)
                ' With Run=Start this holds the full schedule path from the file dialog; with
                ' Run=Open it holds just the playlist file name.
                If Strings.Left(Tmp, 6) = "Start=" Then StartSelect = Strings.Right(Tmp, Len(Tmp) - 6)

                Tmp = DatFile.ReadLine()
            Loop

            DatFile.Close()

            ' If any core key is missing or empty, nothing is applied and the function returns
            ' False.
            If Not XSizeIn = "" And Not YSizeIn = "" And Not OffX = "" And Not OffY = "" And Not Path = "" Then
                Design_Frm.ScreenSizeX = XSizeIn
                Design_Frm.ScreenSizeY = YSizeIn
                Design_Frm.ScreenPosX = OffX
                Design_Frm.ScreenPosY = OffY
                Design_Frm.SizeW.Text = Design_Frm.ScreenSizeX
                Design_Frm.SizeH.Text = Design_Frm.ScreenSizeY
                Design_Frm.OffsetX.Text = Design_Frm.ScreenPosX
                Design_Frm.OffsetY.Text = Design_Frm.ScreenPosY
                Design_Frm.Ppath = Path
                If RunType = "Start" Then
                    RunSchedulteAtStart.Checked = True   'run schedule at startup
                    StartSchedule.Text = StartSelect

                End If
                ' The Else below pairs with this test, so "Default values loaded." also appears
                ' when Run=Start or no Run key exists.
                If RunType = "Open" Then
                    OpenAtStart.Checked = True   'open last playlist
                    ' Play and Output are pressed only after the playlist loads, and Play is
                    ' pressed before Output.
                    If Not Design_Frm.Inladen_Playlist(Design_Frm.Ppath & StartSelect) Then
                        Design_Frm.Info_bar.Text = "Last Playlist load failed"
                    Else
                        If TmpGO = "1" Then             'Play List
                            RunAtStart.Checked = True
                            Design_Frm.Play_Btn.PerformClick()
                        End If
                        If TmpShow = "1" Then             'Screen on
                            ScreenOnAtStart.Checked = True
                            Design_Frm.BtnOutput.PerformClick()
                        End If
                    End If
                Else
                    Design_Frm.Info_bar.Text = "Default values loaded."
                End If
                Return True
            Else
                Design_Frm.Info_bar.Text = "Failed: Config file corrupt"
                Return False
            End If
        Catch ex As Exception
            Design_Frm.Info_bar.Text = "Failed: Config NOT loaded!"
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Hiding keeps the instance and its checkbox states, which later saves read.
    ''' </summary>
    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Hide()
    End Sub


    Private Sub Btn_MapSearch_Click(sender As System.Object, e As System.EventArgs) Handles Btn_MapSearch.Click
        Dim fol As New FolderBrowserDialog
        fol.RootFolder = Environment.SpecialFolder.Desktop
        fol.SelectedPath = Design_Frm.Ppath 'I don't want the user to go into the same folder as the application.
        fol.Description = "Select Application LIST Files Path"

        ' The config is saved even if the dialog is cancelled, rewriting the current values
        ' unchanged.
        If fol.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The trailing backslash lets Ppath be joined directly with file names when the config
            ' is loaded.
            PageMap.Text = fol.SelectedPath & "\"
            Design_Frm.Ppath = PageMap.Text    'Update the path.
        End If
        Opslaan_Config(Design_Frm.Programpath & "\" & Design_Frm.Confignm)
    End Sub

    Private Sub Btn_SearchSchedule_Click(sender As System.Object, e As System.EventArgs) Handles Btn_SearchSchedule.Click

        'Sets the text of the titlebar.
        OpenFileDialog1.Title = "Please select ShowPixel Schedule to run at startup"

        'This dialog box initially opens in the playlist folder.
        OpenFileDialog1.InitialDirectory = Design_Frm.Ppath

        'Only display files with this file extension.
        OpenFileDialog1.Filter = "ShowPixel Schedules|*.SPsc"

        'Clear any previous filename.
        OpenFileDialog1.FileName = ""

        If (OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            StartSchedule.Text = OpenFileDialog1.FileName
            Opslaan_Config(Design_Frm.Programpath & "\" & Design_Frm.Confignm)
        End If

    End Sub

    ''' <summary>
    ''' Handling Click rather than CheckedChanged means the Checked assignments in Inladen_Config
    ''' and below do not trigger a save. By the time Click fires, the clicked box has already
    ''' toggled its own state.
    ''' </summary>
    Private Sub StartOptions_Click(sender As Object, e As System.EventArgs) Handles RunSchedulteAtStart.Click, OpenAtStart.Click, ScreenOnAtStart.Click, RunAtStart.Click
        ' Choosing the schedule clears "Open last Playlist" and its Run and Screen On options;
        ' those two are written only while OpenAtStart is checked.
        If sender.name = "RunSchedulteAtStart" And OpenAtStart.Checked Then
            RunSchedulteAtStart.Checked = True
            OpenAtStart.Checked = False
            RunAtStart.Checked = False
            ScreenOnAtStart.Checked = False
        End If
        ' Choosing "Open last Playlist" clears the schedule option but leaves Run and Screen On as
        ' they are.
        If sender.name = "OpenAtStart" And RunSchedulteAtStart.Checked Then
            OpenAtStart.Checked = True
            RunSchedulteAtStart.Checked = False
        End If
        Opslaan_Config(Design_Frm.Programpath & "\" & Design_Frm.Confignm)
    End Sub
End Class
