' Partial form code for the pixel designer: it keeps per-page pixel colours, hold times, effect
' indexes and effect times in shared arrays indexed by page number, and shows one page at a time
' through the Paginanr text box. Paging, inserting and deleting all change Paginanr or
' TotaalPaginas and then call Checkpagenr, which clamps the number, sets the paging buttons and
' calls LoadPage to paint the PX controls. Playlists are written and read as a line-based text
' file with a header, one block per page and "----" separators, and a successful load or save is
' followed by rewriting the config file. Playback is driven by PlayTimer, which counts ticks
' against the current page's hold time and advances through the pages in a loop while
' EditModus(False) locks the editing controls.
Imports System.IO
Imports System.IO.File
Imports System.Runtime.CompilerServices
Imports System.Management

Partial Public Class Design_Frm
    Inherits Form

    ' First Loading of bitmap in Panel
    Function LoadPage(ByVal WantedPaginaNr As Integer)
        ' Pixel cells are found by name, "PX" plus row, underscore and column (for example
        ' PX3_12), searched through all nested controls, so the designer must have created
        ' controls with exactly that pattern for the current ScreenSizeX by ScreenSizeY.
        Dim ControlnmString As String = ""
        Dim PixBut As Object = Nothing

        Dim Uy As Integer
        Dim knoppen As Object()

        For Uy = 1 To ScreenSizeY
            For Ux = 1 To ScreenSizeX
                ControlnmString = "PX" & Uy & "_" & Ux
                knoppen = Me.Controls.Find(ControlnmString, True)

                ' Only do if the current object is not nothing
                If knoppen.Count() = 1 And Not knoppen Is Nothing Then
                    PixBut = knoppen(0)
                    ' A stored value of 0 is painted black directly; any other value goes through
                    ' IntegerToColor.
                    If Pixels(WantedPaginaNr, Uy, Ux) = 0 Then
                        PixBut.BackColor = Color.Black
                    Else
                        PixBut.BackColor = IntegerToColor(Pixels(WantedPaginaNr, Uy, Ux))

                    End If
                End If

            Next
        Next


        ' Empty or out-of-range page attributes are replaced in the shared arrays themselves, so
        ' simply viewing a page also repairs its stored defaults before the boxes below show them.
        If PHoldTime(WantedPaginaNr) = "" Or PHoldTime(WantedPaginaNr) Is Nothing Then PHoldTime(WantedPaginaNr) = "01:00"
        If PEffect(WantedPaginaNr) < 0 Or PEffect(WantedPaginaNr) >= EffectType.Items.Count Then PEffect(WantedPaginaNr) = 0
        If PEffectTime(WantedPaginaNr) = "" Or PEffectTime(WantedPaginaNr) Is Nothing Then PEffectTime(WantedPaginaNr) = "01:00"

        Hold_Timer.Text = PHoldTime(WantedPaginaNr)
        Effect_Timer.Text = PEffectTime(WantedPaginaNr)
        ' Setting SelectedIndex raises EffectType_SelectedIndexChanged, which writes the same
        ' index back into PEffect for the page shown in Paginanr.
        If EffectType.Items.Count() <> 0 Then EffectType.SelectedIndex = PEffect(WantedPaginaNr)

        ' Assigning a different number here raises Paginanr_TextChanged, which runs Checkpagenr
        ' and so LoadPage again for that page.
        Paginanr.Text = WantedPaginaNr

        ' The output screen is redrawn only while BtnOutput shows its active OrangeRed colour.
        If BtnOutput.BackColor = Color.OrangeRed Then
            RefreshOutputScreen(0)
            DoDraw()
        End If


        ' The result is always True and callers ignore it.
        Return True
    End Function

    ''' <summary>
    ''' Clamps the shown page number into 1..TotaalPaginas, empty boxes counting as 1, enables PgUp
    ''' only below the last page and PgDn only above page 1, then repaints through LoadPage.
    ''' Example: Paginanr "7" with TotaalPaginas "5" becomes 5, PgUp off, PgDn on, page 5 loaded.
    ''' </summary>
    Function Checkpagenr()
        Dim myPaginanr As Integer
        Dim myTotaalpaginas As Integer
        If Paginanr.Text = "" Then
            myPaginanr = 1
        Else
            ' Implicit string-to-integer conversion; the text is assumed to be numeric.
            myPaginanr = Paginanr.Text
        End If

        If TotaalPaginas.Text = "" Then
            myTotaalpaginas = 1
        Else
            myTotaalpaginas = TotaalPaginas.Text
        End If

        If myPaginanr < 1 Then
            Paginanr.Text = "1"
            myPaginanr = 1
        End If

        If myPaginanr > myTotaalpaginas Then
            myPaginanr = myTotaalpaginas
            ' Writing Paginanr.Text here re-enters this function through Paginanr_TextChanged
            ' before the outer call continues.
            Paginanr.Text = TotaalPaginas.Text
            Btn_PgUp.Enabled = False
        End If

        If myPaginanr = myTotaalpaginas Then
            Btn_PgUp.Enabled = False
        Else
            Btn_PgUp.Enabled = True
        End If

        If myPaginanr = 1 Then
            Btn_PgDn.Enabled = False
        Else
            Btn_PgDn.Enabled = True
        End If

        ' While EditModus(False) locks editing, as during playback, the paging buttons stay off.
        If Paginanr.ReadOnly Then
            Btn_PgUp.Enabled = False
            Btn_PgDn.Enabled = False
        End If

        LoadPage(myPaginanr)
        Return True
    End Function

    ''' <summary>
    ''' Handles Leave, so the hold time is stored only when focus leaves the box; the PlayTimer
    ''' check keeps playback, which rewrites this box through LoadPage, from storing into the
    ''' edited page.
    ''' </summary>
    Private Sub Hold_Timer_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Hold_Timer.Leave
        If Paginanr.Text <> "" And PlayTimer.Enabled = False Then PHoldTime(Paginanr.Text) = Hold_Timer.Text
    End Sub

    Private Sub EffectType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EffectType.SelectedIndexChanged
        ' Stores the chosen effect for the shown page only while playback is stopped, because
        ' LoadPage also sets SelectedIndex during playback.
        If Paginanr.Text <> "" And PlayTimer.Enabled = False Then PEffect(Paginanr.Text) = EffectType.SelectedIndex
    End Sub

    Private Sub Effect_Timer_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Effect_Timer.Leave
        If Paginanr.Text <> "" And PlayTimer.Enabled = False Then PEffectTime(Paginanr.Text) = Effect_Timer.Text
    End Sub

    Private Sub Btn_PgUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_PgUp.Click
        Dim myPaginanr As Integer
        Dim myTotaalPaginas As Integer
        'Used to decide wich page to show
        myPaginanr = Paginanr.Text
        myTotaalPaginas = TotaalPaginas.Text
        If myPaginanr < myTotaalPaginas Then
            myPaginanr += 1
            ' This assignment already triggers Checkpagenr through TextChanged; the explicit call
            ' below still runs when the page is already the last one and the text does not change.
            Paginanr.Text = myPaginanr
        End If

        Checkpagenr()
    End Sub

    Private Sub Btn_PgDn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_PgDn.Click
        Dim myPaginanr As Integer
        'Used to decide wich page to show
        myPaginanr = Paginanr.Text
        ' Page 1 is the lower bound, so clicking on page 1 only re-runs Checkpagenr.
        If myPaginanr > 1 Then
            myPaginanr -= 1
            Paginanr.Text = myPaginanr
        End If
        Checkpagenr()
    End Sub
    Private Sub Paginanr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Paginanr.TextChanged
        ' Every change of the page number, typed or set from code, repaints the page through
        ' Checkpagenr.
        Checkpagenr()
    End Sub

    ' Paginanr is selected page nr
    ' totaalpaginas is total pages in use


    Private Sub NewPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_NewPage.Click
        ' Inserts a blank page directly after the selected one. Example: selected 2 of 4 copies
        ' page 4 to 5 and 3 to 4, blanks page 3, sets the total to 5 and selects page 3.
        Dim myPaginanr As Integer
        Dim myTotaalPaginas As Integer
        Dim Uy As Integer
        Dim Ux As Integer

        ' Used to insert a new page in playlist after the current selected page

        ' Get data from screen
        myPaginanr = Paginanr.Text
        myTotaalPaginas = TotaalPaginas.Text
        ' Insertion is refused once the selected page reaches 99 or the total reaches 100, which
        ' keeps writes to myTotaalPaginas + 1 inside the page arrays.
        If myPaginanr < 99 And myTotaalPaginas < 100 Then

            ' if not last page then
            ' Shift every page forward with 1
            ' copy 'selected' page to next page


            While myTotaalPaginas > myPaginanr
                ' Pages are moved from the last one downwards so each page is copied into its new
                ' slot before that slot's old content is itself moved.
                For Uy = 1 To ScreenSizeY
                    For Ux = 1 To ScreenSizeX
                        Pixels(myTotaalPaginas + 1, Uy, Ux) = Pixels(myTotaalPaginas, Uy, Ux)
                    Next
                Next
                PHoldTime(myTotaalPaginas + 1) = PHoldTime(myTotaalPaginas)
                PEffect(myTotaalPaginas + 1) = PEffect(myTotaalPaginas)
                PEffectTime(myTotaalPaginas + 1) = PEffectTime(myTotaalPaginas)
                myTotaalPaginas = myTotaalPaginas - 1

            End While

            ' At current, or next available page, empty all pixels(but not color values. 
            ' just set brightness on 0

            For Uy = 1 To ScreenSizeY
                For Ux = 1 To ScreenSizeX
                    ' After the loop myTotaalPaginas equals the selected page, so this slot is the
                    ' one just after it; a pixel value of 0 shows as black in LoadPage.
                    Pixels(myTotaalPaginas + 1, Uy, Ux) = 0
                Next
                ' These defaults sit inside the row loop and are simply rewritten on each row; the
                ' new page gets a "01:00" hold and a "00:00" effect time.
                PHoldTime(myTotaalPaginas + 1) = "01:00"
                PEffect(myTotaalPaginas + 1) = 0
                PEffectTime(myTotaalPaginas + 1) = "00:00"
            Next

            TotaalPaginas.Text = CInt(TotaalPaginas.Text) + 1
            ' Raising Paginanr selects the inserted page; the TextChanged event loads it before
            ' the explicit Checkpagenr call.
            Paginanr.Text = CInt(Paginanr.Text) + 1

            Checkpagenr()
            Info_bar.Text = "New page inserted"

        Else
            Info_bar.Text = "Maximum pages reached!"

        End If

    End Sub

    ''' <summary>
    ''' Removes the selected page by moving every later page back one slot, then blanks the slot
    ''' that was the last page and lowers the total by one, never below 1. Example: selected 2 of 4
    ''' copies 3 to 2 and 4 to 3, blanks page 4, total becomes 3.
    ''' </summary>
    Private Sub DelPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_DelPage.Click
        Dim myPaginanr As Integer
        Dim Uy As Integer
        Dim Ux As Integer


        ' Used to delete the current selected page from the playlist

        ' Get data from screen
        myPaginanr = Paginanr.Text


        ' Every later page moves back one slot, page 1 included.
        If myPaginanr >= 1 Then
            Do While myPaginanr < CInt(TotaalPaginas.Text)
                ' if not last page then
                ' Shift every page back with 1
                For Uy = 1 To ScreenSizeY
                    For Ux = 1 To ScreenSizeX
                        Pixels(myPaginanr, Uy, Ux) = Pixels(myPaginanr + 1, Uy, Ux)
                    Next
                Next
                PHoldTime(myPaginanr) = PHoldTime(myPaginanr + 1)
                PEffect(myPaginanr) = PEffect(myPaginanr + 1)
                PEffectTime(myPaginanr) = PEffectTime(myPaginanr + 1)
                myPaginanr += 1
            Loop

        End If

        ' myPaginanr now points at the old last page (or the selected page when nothing was
        ' shifted), which is cleared to 0 pixels and default attributes.
        For Uy = 1 To ScreenSizeY
            For Ux = 1 To ScreenSizeX
                Pixels(myPaginanr, Uy, Ux) = 0
            Next
        Next
        PHoldTime(myPaginanr) = "01:00"
        PEffect(myPaginanr) = 0
        PEffectTime(myPaginanr) = "00:00"

        If CInt(TotaalPaginas.Text) > 1 Then
            TotaalPaginas.Text = CInt(TotaalPaginas.Text) - 1
        End If


        ' Checkpagenr clamps the selection when the deleted page was the last one, and then DoDraw
        ' is called.
        Checkpagenr()

        DoDraw()

        Info_bar.Text = "Page deleted"

    End Sub
    ''' <summary>
    ''' Toggles the screen setup panel using the button Tag, "1" for open and "" or "0" for closed.
    ''' </summary>
    Private Sub Btn_SetupScrn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_SetupScrn.Click
        If Btn_SetupScrn.Tag = "" Or Btn_SetupScrn.Tag = "0" Then
            Schedular.Hide()
            ' EditModus(False) disables this button and resets its Tag to "0", so the lines below
            ' must run after it to re-enable the button and mark the panel as open.
            EditModus(False)
            Btn_Schedule.Enabled = True
            Btn_SetupScrn.Enabled = True
            Btn_Schedule.Tag = "0"
            Btn_Schedule.ForeColor = Color.Black
            Btn_Schedule.BackColor = Color.Silver
            ConfigPanel.Show()
            Btn_SetupScrn.Tag = "1"
            Btn_SetupScrn.BackColor = Color.OrangeRed
            Btn_SetupScrn.ForeColor = Color.White
        Else
            Btn_SetupScrn.Tag = "0"
            ConfigPanel.Hide()
            ' Closing the panel returns the form to edit mode, re-enabling the controls that
            ' opening it had disabled.
            EditModus(True)
            Btn_SetupScrn.ForeColor = Color.Black
            Btn_SetupScrn.BackColor = Color.Silver
        End If

    End Sub

    ''' <summary>
    ''' Writes the playlist text file: a header with screen size, offset, page count and screen
    ''' name, then for each page its hold, effect and effect time followed by one comma-separated
    ''' line of hex colours per pixel row, each page ending in "----". Returns False and reports on
    ''' the info bar if any step throws.
    ''' </summary>
    Function Opslaan_Playlist(ByVal FullFileName As String)
        Dim ColorVal As String
        Dim PlayNS As String


        Try
            Dim Sw As New StreamWriter(FullFileName)
            Sw.Write("ShowPixel Playlist - do not change manually" & vbCrLf)
            Sw.Write("X=" & CStr(ScreenSizeX) & vbCrLf)
            Sw.Write("Y=" & CStr(ScreenSizeY) & vbCrLf)
            Sw.Write("OX=" & CStr(ScreenPosX) & vbCrLf)
            Sw.Write("OY=" & CStr(ScreenPosY) & vbCrLf)
            ' The page count is taken from the TotaalPaginas box, so that box controls how many
            ' page blocks follow.
            Sw.Write("Pages=" & TotaalPaginas.Text & vbCrLf)
            Sw.Write("Screen=" & ScreenName.Text & vbCrLf)
            Sw.Write("----" & vbCrLf)
            For x = 1 To CInt(TotaalPaginas.Text)
                Sw.Write("Hold=" & PHoldTime(x) & vbCrLf)
                Sw.Write("Eff=" & CStr(PEffect(x)) & vbCrLf)
                Sw.Write("EffT=" & PEffectTime(x) & vbCrLf)
                For Uy = 1 To ScreenSizeY
                    For Ux = 1 To ScreenSizeX
                        ' Hex does not pad, so values are written with as many digits as they need
                        ' up to the lowest six; for example 255 is written as "FF" and &HFF8000 as
                        ' "FF8000". Inladen_Playlist parses either form back with base 16.
                        ColorVal = Microsoft.VisualBasic.Right(Hex(Pixels(x, Uy, Ux)), 6)
                        ' Every value, including the last in a row, is followed by a comma, which
                        ' the loader tolerates because it reads only the first ScreenSizeX fields.
                        Sw.Write(ColorVal & ",")
                    Next
                    Sw.Write(vbCrLf)
                Next
                Sw.Write("----" & vbCrLf)
            Next

            Sw.Close()
            Info_bar.Text = "New playlist saved"
            ' settext with Playlist
            PlayNS = IO.Path.GetFileName(FullFileName)
            ' Removes the six characters of ".SPlst" from the file name, so "Demo.SPlst" shows as
            ' "Demo"; Opslaan_Config later appends the extension again.
            ListName.Text = Microsoft.VisualBasic.Left(PlayNS, Len(PlayNS) - 6)

            Return True
        Catch ex As Exception
            Info_bar.Text = "Failed: Playlist NOT saved!"
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Reads a playlist file written by Opslaan_Playlist into temporary arrays first and copies
    ''' them into the live page arrays only after the whole file was read and all four size and
    ''' offset values were found, so a failed or thrown read leaves the current playlist unchanged.
    ''' </summary>
    Function Inladen_Playlist(ByVal FullFileName As String)
        Dim StReadLine As String = ""
        Dim TempX As String = ""
        Dim TempY As String = ""
        Dim TempOX As String = ""
        Dim TempOY As String = ""
        Dim Counter As Integer = 0
        Dim TempPage As Integer = 0
        Dim TempName As String = ""

        ' The temporary arrays allow page indexes up to 100 and row and column indexes up to 500,
        ' which bounds the page count and screen size a file can hold.
        Dim TempRow(100) As String
        Dim TempPixel(100, 500, 500) As Integer
        Dim TempPHT(100) As Integer
        Dim TempHT(100) As String
        Dim TempET(100) As String

        Dim TempPixelValue As Integer = 0
        Dim FileOk As Boolean
        Dim FileEffT As Boolean
        Dim FileHold As Boolean
        Dim Sr As StreamReader = Nothing
        Try

            Sr = New StreamReader(FullFileName)
            StReadLine = Sr.ReadLine()

            ' Sample header

            '   ShowPixel Playlist - do not change manually
            '   X=154
            '   Y=11
            '   OX=0
            '   OY=0
            '   Pages=9
            '   Screen=Trail
            '   ----

            Do While Not StReadLine Is Nothing And StReadLine <> "----"
                If Microsoft.VisualBasic.Left(StReadLine, 2) = "X=" Then
                    TempX = Microsoft.VisualBasic.Right(StReadLine, Len(StReadLine) - 2)
                End If
                If Microsoft.VisualBasic.Left(StReadLine, 2) = "Y=" Then
                    TempY = Microsoft.VisualBasic.Right(StReadLine, Len(StReadLine) - 2)
                End If
                If Microsoft.VisualBasic.Left(StReadLine, 3) = "OX=" Then
                    TempOX = Microsoft.VisualBasic.Right(StReadLine, Len(StReadLine) - 3)
                End If
                If Microsoft.VisualBasic.Left(StReadLine, 3) = "OY=" Then
                    TempOY = Microsoft.VisualBasic.Right(StReadLine, Len(StReadLine) - 3)
                End If
                If Microsoft.VisualBasic.Left(StReadLine, 6) = "Pages=" Then
                    ' Implicit string-to-integer conversion; a non-numeric Pages value throws and
                    ' ends up in the Catch below.
                    TempPage = Microsoft.VisualBasic.Right(StReadLine, Len(StReadLine) - 6)
                End If
                If Microsoft.VisualBasic.Left(StReadLine, 7) = "Screen=" Then
                    TempName = Microsoft.VisualBasic.Right(StReadLine, Len(StReadLine) - 7)
                End If
                StReadLine = Sr.ReadLine()
            Loop
            ' Skips the "----" line that ends the header; the page loop stops when the file ends
            ' or after TempPage pages.
            StReadLine = Sr.ReadLine()
            Counter = 1


            Do While Not StReadLine Is Nothing And Counter <= TempPage
                ' each Page  is :

                '   Hold=00:00
                '   Eff=0
                '   EffT=00:00
                '   000000,000000,000000,000000,000000,000000, ... till TempX (TempRow)
                '   000000,000000,000000,000000,000000,000000, ... 
                '   000000,000000,000000,000000,000000,000000, ... till TempY
                '   ----

                FileOk = False
                FileEffT = False
                FileHold = False

                ' Read attributes
                For Ux = 1 To 3
                    ' Three passes with all three prefixes checked in each pass accept the Hold,
                    ' Eff and EffT lines in any order, and each match reads the next line so the
                    ' pass continues from there.
                    If Microsoft.VisualBasic.Left(StReadLine, 5) = "Hold=" Then
                        TempHT(Counter) = Microsoft.VisualBasic.Right(StReadLine, Len(StReadLine) - 5)
                        FileHold = True
                        StReadLine = Sr.ReadLine()
                    End If

                    If Microsoft.VisualBasic.Left(StReadLine, 4) = "Eff=" Then
                        TempPHT(Counter) = Microsoft.VisualBasic.Right(StReadLine, Len(StReadLine) - 4)
                        FileOk = True
                        StReadLine = Sr.ReadLine()
                    End If

                    If Microsoft.VisualBasic.Left(StReadLine, 5) = "EffT=" Then
                        TempET(Counter) = Microsoft.VisualBasic.Right(StReadLine, Len(StReadLine) - 5)
                        FileEffT = True
                        StReadLine = Sr.ReadLine()
                    End If

                Next

                ' Set standart if not in file
                If Not FileHold Then TempHT(Counter) = "00:00"
                If Not FileOk Then
                    TempPHT(Counter) = 0
                End If

                If Not FileEffT Then TempET(Counter) = "00:00"


                ' start adding rows

                For x = 1 To CInt(TempY)
                    TempRow = Split(StReadLine, ",")
                    For Uy = 1 To CInt(TempX)
                        TempPixelValue = Convert.ToInt32(TempRow(Uy - 1), 16)
                        ' TempPixelValue contains the value
                        TempPixel(Counter, x, Uy) = TempPixelValue
                    Next
                    StReadLine = Sr.ReadLine()
                Next
                ' A page block must end in "----"; otherwise reading stops, Counter stays at or
                ' below TempPage and the load is refused below.
                If StReadLine = "----" Then
                    StReadLine = Sr.ReadLine()
                    Counter = Counter + 1
                Else
                    ' End of the file reached
                    StReadLine = Nothing
                    Info_bar.Text = "Playlistfile is corrupt"
                End If


            Loop
            Sr.Close()

            ' The load is accepted when the header's X, Y, OX and OY values were found and all
            ' Pages page blocks were read; Pages and Screen may be absent.
            If TempX <> "" And TempY <> "" And TempOX <> "" And TempOY <> "" And Counter > TempPage Then
                ScreenName.Text = TempName
                Paginanr.Text = 1
                TotaalPaginas.Text = CStr(TempPage)
                ' ADD DATA INTO PLAYLIST
                ' The arrays are replaced by the temporary ones, so the playlist arrays keep the
                ' 100 by 500 by 500 bounds used while reading.
                Pixels = TempPixel
                PHoldTime = TempHT
                PEffect = TempPHT
                PEffectTime = TempET

                ScreenSizeX = CInt(TempX)
                ScreenSizeY = CInt(TempY)
                ScreenPosX = CInt(TempOX)
                ScreenPosY = CInt(TempOY)
                SizeW.Text = CStr(ScreenSizeX)
                SizeH.Text = CStr(ScreenSizeY)
                OffsetX.Text = CStr(ScreenPosX)
                OffsetY.Text = CStr(ScreenPosY)

                ' Always settext with Playlist
                Dim PlayNS As String
                PlayNS = IO.Path.GetFileName(FullFileName)
                ListName.Text = Microsoft.VisualBasic.Left(PlayNS, Len(PlayNS) - 6)
                ' Proces now done result

                Checkpagenr()
                Info_bar.Text = "Playlist succesfully loaded"
                Return True
            Else
                ' Abort proces
                Info_bar.Text = "Playlistfile is corrupt"
                Return False
            End If

        Catch ex As Exception
            If Sr IsNot Nothing Then Sr.Close()
            Info_bar.Text = "Failed: Playlist NOT loaded!"
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Asks for a .SPlst file in Ppath, loads it and on success rewrites the config file so it
    ''' records the newly loaded list name.
    ''' </summary>
    Private Sub Btn_LoadList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_LoadList.Click
        Dim FullFileName As String = ""

        OpenPlaylist.Filter = "ShowPixel PlayList files | *.SPlst"
        OpenPlaylist.InitialDirectory = Ppath
        OpenPlaylist.Title = "Open Playlist file"
        OpenPlaylist.FileName = ""
        If OpenPlaylist.ShowDialog() = DialogResult.OK Then
            FullFileName = OpenPlaylist.FileName


            If Inladen_Playlist(FullFileName) Then
                ' The config is written to Programpath joined with Confignm.
                Opslaan_Config(Programpath & "\" & Confignm)
            Else
                Info_bar.Text = "Playlistfile is corrupt"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Asks for a target file in Ppath, saves the playlist and on success rewrites the config so
    ''' the saved list name is recorded.
    ''' </summary>
    Private Sub Btn_SaveLst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_SaveLst.Click
        Dim FullFileName As String = ""

        SavePlaylist.FileName = ""
        SavePlaylist.Filter = "ShowPixel Playlist files | *.SPlst"
        SavePlaylist.InitialDirectory = Ppath
        SavePlaylist.Title = "Save Playlist file"
        If SavePlaylist.ShowDialog() = DialogResult.OK Then
            FullFileName = SavePlaylist.FileName
            If Opslaan_Playlist(FullFileName) Then
                Opslaan_Config(Programpath & "\" & Confignm)
            Else
                Info_bar.Text = "Playlist NOT SAVED! No access?"
            End If
        End If
    End Sub


    ''' <summary>
    ''' Locks (False) or unlocks (True) the editing controls; playback and the setup panel both call
    ''' it with False. Locking also closes the schedule and setup panels and resets both toggle
    ''' buttons to their off Tag and colours.
    ''' </summary>
    Function EditModus(ByVal Status As Boolean)
        If Status = False Then
            ' Make some menu's inactive
            Btn_DelPage.Enabled = False
            Btn_DeselAll.Enabled = False
            Btn_SelAll.Enabled = False
            Btn_Selinvrt.Enabled = False
            Btn_Paint.Enabled = False
            Btn_PgDn.Enabled = False
            Btn_PgUp.Enabled = False
            EffectType.Enabled = False
            ColorExample.Enabled = False
            Btn_Schedule.Enabled = False
            Btn_SetupScrn.Enabled = False

            Btn_LoadList.Enabled = False
            Btn_SaveLst.Enabled = False
            Btn_NewPage.Enabled = False
            UserLayout.Enabled = False

            ' Make some textfields ReadOnly
            R_Value.ReadOnly = True
            G_Value.ReadOnly = True
            B_Value.ReadOnly = True
            Paginanr.ReadOnly = True
            Effect_Timer.ReadOnly = True
            Hold_Timer.ReadOnly = True
            SizeW.ReadOnly = True
            SizeH.ReadOnly = True
            OffsetX.ReadOnly = True
            OffsetY.ReadOnly = True
            ScreenName.ReadOnly = True


            ' Make some buttons careless of nowbeing active

            Btn_SetupScrn.Tag = "0"
            Btn_SetupScrn.ForeColor = Color.Black
            Btn_SetupScrn.BackColor = Color.Silver
            Btn_Schedule.Tag = "0"
            Btn_Schedule.ForeColor = Color.Black
            Btn_Schedule.BackColor = Color.Silver
            Schedular.Hide()
            ConfigPanel.Hide()


        Else
            ' Make some menu's  active

            Btn_DelPage.Enabled = True
            Btn_DeselAll.Enabled = True
            Btn_SelAll.Enabled = True
            Btn_Selinvrt.Enabled = True
            Btn_Paint.Enabled = True

            ' When unlocking, PgDn is enabled only above page 1, and Paginanr must hold a number
            ' here.
            If CInt(Paginanr.Text) > 1 Then
                Btn_PgDn.Enabled = True
            End If

            Btn_PgUp.Enabled = True
            EffectType.Enabled = True
            ColorExample.Enabled = True
            Btn_Schedule.Enabled = True
            Btn_SetupScrn.Enabled = True
            Btn_LoadList.Enabled = True
            Btn_SaveLst.Enabled = True
            Btn_NewPage.Enabled = True
            UserLayout.Enabled = True

            ' Make some textfields not ReadOnly
            R_Value.ReadOnly = False
            G_Value.ReadOnly = False
            B_Value.ReadOnly = False
            Paginanr.ReadOnly = False
            Effect_Timer.ReadOnly = False
            Hold_Timer.ReadOnly = False
            SizeW.ReadOnly = False
            SizeH.ReadOnly = False
            OffsetX.ReadOnly = False
            OffsetY.ReadOnly = False
            ScreenName.ReadOnly = False
        End If


        Return True


    End Function

    ''' <summary>
    ''' Each tick adds one to MilSec, and once MilSec passes 100 it wraps to 0 and Sec goes up, so
    ''' one second here is 101 ticks. The page advances when Sec equals the minutes-style first part
    ''' of Hold_Timer and MilSec reaches its second part; for "01:00" that is after 101 ticks.
    ''' </summary>
    Private Sub PlayTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayTimer.Tick
        Dim SpRS() As String

        MilSec = MilSec + 1
        If MilSec > 100 Then
            MilSec = 0
            Sec = Sec + 1
        End If
        ' Hold_Timer holds the playing page's hold time because LoadPage fills it for each page,
        ' and it must contain a colon with numbers on both sides.
        SpRS = Split(Hold_Timer.Text, ":")

        If Sec = CInt(SpRS(0)) And MilSec >= CInt(SpRS(1)) Then
            RunPage = RunPage + 1
            ' After the last page playback wraps back to page 1, giving the endless loop.
            If RunPage > CInt(TotaalPaginas.Text) Then RunPage = 1
            MilSec = 0
            Sec = 0
            LoadPage(RunPage)
        End If
        If Schedule_Timer.Enabled = True Then
            Info_bar.Text = "Running schedule"
        Else
            Info_bar.Text = "Running " & CStr(RunPage) & " at " & CStr(Sec) & ":" & CStr(MilSec) & " till " & Hold_Timer.Text
        End If


    End Sub

    ''' <summary>
    ''' The button colour holds the play state: green means stopped, and clicking it then turns it
    ''' OrangeRed, locks editing and starts playback from the current RunPage value, which is kept
    ''' between runs.
    ''' </summary>
    Private Sub Play_Btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Play_Btn.Click
        Dim WasPage As Integer
        If Play_Btn.BackColor = Color.Green Then
            Play_Btn.BackColor = Color.OrangeRed
            EditModus(False)
            LoadPage(RunPage)
            PlayTimer.Start()
        Else
            Play_Btn.BackColor = Color.Green
            PlayTimer.Stop()
            MilSec = 0
            Sec = 0
            ' During playback LoadPage wrote each played page number into Paginanr, so stopping
            ' leaves the editor on the last page that was shown.
            WasPage = Paginanr.Text
            EditModus(True)
            LoadPage(WasPage)
            Info_bar.Text = "Playlist stopped playing"
        End If
    End Sub

    ''' <summary>
    ''' Writes the screen config file with the KeyReg values, screen size, offset, Ppath and startup
    ''' options. With both start options checked two Run= and Start= pairs are written, and the Go
    ''' and Show lines are written only under the OpenAtStart option.
    ''' </summary>
    Function Opslaan_Config(ByVal FullFileName As String)

        Try
            Dim Sw As New StreamWriter(FullFileName)
            Sw.Write("ShowPixel Screen config - do not change manually" & vbCrLf)
            Sw.Write("key=" & KeyReg.RegistratieCode & vbCrLf)
            Sw.Write("name=" & KeyReg.RegTo & vbCrLf)
            Sw.Write("X=" & CStr(ScreenSizeX) & vbCrLf)
            Sw.Write("Y=" & CStr(ScreenSizeY) & vbCrLf)
            Sw.Write("OX=" & CStr(ScreenPosX) & vbCrLf)
            Sw.Write("OY=" & CStr(ScreenPosY) & vbCrLf)
            Sw.Write("Path=" & Ppath & vbCrLf)
            If RunSchedulteAtStart.Checked Then
                Sw.Write("Run=Start" & vbCrLf)
                Sw.Write("Start=" & StartSchedule.Text & vbCrLf)
            End If
            If OpenAtStart.Checked Then
                Sw.Write("Run=Open" & vbCrLf)
                ' ListName holds the name without its extension, so ".SPlst" is added back to give
                ' the file name.
                Sw.Write("Start=" & ListName.Text & ".SPlst" & vbCrLf)
                If RunAtStart.Checked Then
                    Sw.Write("Go=1" & vbCrLf)
                End If
                If ScreenOnAtStart.Checked Then
                    Sw.Write("Show=1" & vbCrLf)
                End If

            End If
            ' The SN line is always written with the same fixed value.
            Sw.Write("SN=" & "TRAIL" & vbCrLf)
            Sw.Close()
            Return True
        Catch ex As Exception
            Info_bar.Text = "Failed: Config NOT saved!"
            Return False
        End Try

    End Function


End Class
