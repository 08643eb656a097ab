' Lets the user lay out a grid of pixel buttons, select cells, paint them and render the result
' into a separate output window sized one screen pixel per cell. Each cell is a button named "PX"
' & row & "_" & column inside UserLayout, and every routine finds cells again by rebuilding that
' name and searching the controls. The button's Tag holds the selection ("1" selected, "" not),
' and its BackColor holds the cell colour. Width, height, offset and brightness inputs are clamped
' in their TextChanged handlers, stored in shared fields, and then CheckPixelButtons, DoDraw and
' RefreshOutputScreen are called in that order.
Partial Public Class Design_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid size in cells; RefreshOutputScreen also uses these as the output window's size in
    ''' screen pixels.
    ''' </summary>
    Public Shared ScreenSizeX As Integer = 4
    Public Shared ScreenSizeY As Integer = 4
    Public Shared ScreenPosX As Integer = 0
    Public Shared ScreenPosY As Integer = 0
    ''' <summary>
    ''' Dimensions for which pixel buttons currently exist; CheckPixelButtons reads them to know
    ''' which buttons to remove when the grid shrinks, then overwrites them with the new size.
    ''' </summary>
    Public Shared OudearraylengteX As Integer = 4
    Public Shared OudearraylengteY As Integer = 4
    Public Shared ProgramTime As Integer = 0
    Public Shared IsTrail As Boolean = True
    Public Shared MilSec As Integer = 0
    Public Shared Sec As Integer = 0
    Public Shared RunPage As Integer = 1
    Public Shared RunPlaylist As String = ""
    Public Shared Programpath As String = My.Application.Info.DirectoryPath
    Public Shared Filespath As String = My.Application.Info.DirectoryPath
    Public Shared Confignm As String = "ShowPixels.cfg"
    Public Shared Listfilenm As String = "Default.SPlst"
    ''' <summary>
    ''' Built once when the type is initialised, from Filespath's starting value.
    ''' </summary>
    Public Shared Ppath As String = Filespath & "\lists\"

    ''' <summary>
    ''' Cell colours as ARGB integers, indexed by page, row and column; Btn_Paint_Click writes the
    ''' page given in Paginanr.
    ''' </summary>
    Public Shared Pixels(100, 500, 500) As Integer
    Public Shared PHoldTime(100) As String
    Public Shared PEffect(100) As Integer
    Public Shared PEffectTime(100) As String

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' When the config load returns False, the size and offset boxes get the shared defaults.
    ''' Writing those boxes raises their TextChanged handlers (when the text changes), which is what
    ''' builds the pixel buttons and redraws.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        Schedular.Hide()
        ConfigPanel.Hide()
        ShowTimeNow.Hide()
        PageMap.Text = Ppath
        If Not Inladen_Config(Programpath & "\" & Confignm, False) Then
            SizeW.Text = ScreenSizeX
            SizeH.Text = ScreenSizeX
            OffsetX.Text = ScreenPosX
            OffsetY.Text = ScreenPosY
            ' Drops the six-character ".SPlst" extension, so "Default.SPlst" (13 characters)
            ' becomes "Default".
            ListName.Text = Microsoft.VisualBasic.Left(Listfilenm, Len(Listfilenm) - 6)
            Info_bar.Text = "Config file not found. Defaults loaded."
        End If
        EffectType.SelectedIndex = 0
        ' Show code 0 only sizes and positions the output window, leaving it hidden until
        ' BtnOutput is pressed.
        RefreshOutputScreen(0)
        Checkpagenr()
        Version.Text = "ShowPixel v1.0"

        RegCode.Text = KeyReg.Give_RegistrationCode()
        ProgramTimer.Start()
    End Sub

    ''' <summary>
    ''' Rejects any key that is neither a digit nor a control key such as Backspace, so these boxes
    ''' only receive typed digits.
    ''' </summary>
    Private Sub InvoerIsNummer(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        Paginanr.KeyPress, G_Value.KeyPress, B_Value.KeyPress, Brightness_value.KeyPress, Sch_Brightness.KeyPress, R_Value.KeyPress
        If Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Renders every existing cell into a fresh bitmap whose size matches OutputBox. Because
    ''' RefreshOutputScreen sets that size to the grid size, cell (row i, column y) lands on bitmap
    ''' pixel (y-1, i-1). Each colour is drawn by setting a reusable 1x1 bitmap and drawing it at
    ''' that point.
    ''' </summary>
    Private Function DoDraw()
        Dim ControlnmString As String = ""
        Dim PixBut As Object = Nothing
        Dim knoppen() As Object
        Dim Rgbcolor As Color

        Dim bmpX As Bitmap
        bmpX = New Bitmap(OutputScreen.OutputBox.Size.Width, OutputScreen.OutputBox.Size.Height)
        If OutputScreen.OutputBox.Image IsNot Nothing Then OutputScreen.OutputBox.Image.Dispose()
        OutputScreen.OutputBox.Image = bmpX
        Dim g As Graphics = Graphics.FromImage(bmpX)
        Dim BmpP As Bitmap
        BmpP = New Bitmap(1, 1)

        Me.Cursor = Cursors.WaitCursor
        Dim R_Val As Byte
        Dim G_Val As Byte
        Dim B_Val As Byte
        Dim Maketransparent As Integer
        ' Rows are the outer loop and columns the inner loop, matching the "PX" & row & "_" &
        ' column naming used by CheckPixelButtons.
        For i As Integer = 1 To ScreenSizeY
            For y As Integer = 1 To ScreenSizeX
                ControlnmString = "PX" & i & "_" & y
                ' The True argument searches child containers too, so buttons inside UserLayout
                ' are found from the form; a cell is skipped unless exactly one match exists.
                knoppen = Me.Controls.Find(ControlnmString, True)
                If knoppen.Count = 1 Then
                    PixBut = knoppen(0)
                    Rgbcolor = PixBut.BackColor
                    R_Val = Rgbcolor.R
                    G_Val = Rgbcolor.G
                    B_Val = Rgbcolor.B
                    ' Brightness 0-100 becomes alpha 0-255: for example, 40 gives CInt(102.0) =
                    ' 102. A lower brightness therefore draws the cell more transparently, without
                    ' changing its RGB values.
                    Maketransparent = CInt(CInt(Brightness_value.Text) * 2.55)
                    Rgbcolor = Color.FromArgb(Maketransparent, R_Val, G_Val, B_Val)
                    BmpP.SetPixel(0, 0, Rgbcolor)
                    g.DrawImage(BmpP, New Point(y - 1, i - 1))
                End If
            Next
        Next
        Me.Cursor = Cursors.Default
        OutputScreen.OutputBox.Image = bmpX
        g.Dispose()
        BmpP.Dispose()
        Return True
    End Function
    ''' <summary>
    ''' Show is 1 to show the window, 2 to hide it; any other value, as with 0, only updates size,
    ''' position and the input boxes.
    ''' </summary>
    Private Function RefreshOutputScreen(ByVal Show As Integer)
        OutputScreen.Width = ScreenSizeX
        OutputScreen.Height = ScreenSizeY
        OutputScreen.OutputBox.Width = ScreenSizeX
        OutputScreen.OutputBox.Height = ScreenSizeY
        SizeW.Text = ScreenSizeX
        SizeH.Text = ScreenSizeY
        OffsetX.Text = ScreenPosX
        OffsetY.Text = ScreenPosY
        OutputScreen.Location = New Point(ScreenPosX, ScreenPosY)

        If Show = 1 Then
            OutputScreen.Show()
        End If
        If Show = 2 Then
            OutputScreen.Hide()
        End If
        Return True
    End Function

    Private Sub BtnOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOutput.Click
        ' The button colour doubles as the on/off state: green means output is currently off, so a
        ' click shows the window, draws and turns the button orange-red.
        If BtnOutput.BackColor = Color.Green Then
            RefreshOutputScreen(1)
            DoDraw()
            BtnOutput.BackColor = Color.OrangeRed
            Info_bar.Text = "Output on"
        Else
            RefreshOutputScreen(2)
            BtnOutput.BackColor = Color.Green
            Info_bar.Text = "Output off"
        End If
    End Sub
    ''' <summary>
    ''' True only when exactly one control with that name exists somewhere under UserLayout.
    ''' </summary>
    Public Function CheckExists(ByVal ControlName As String) As Boolean
        Dim Knoppen() As Control = UserLayout.Controls.Find(ControlName, True)
        If Knoppen.Count = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Brings the set of pixel buttons in line with the SizeW and SizeH boxes, treating an empty
    ''' box as 4. It first adds any missing buttons up to the new size, then removes buttons beyond
    ''' it using the previously recorded dimensions.
    ''' </summary>
    Private Function CheckPixelButtons()
        Dim Knop As Button
        Dim KnopHor As Integer = 3
        Dim KnopVer As Integer = 3
        Dim tmpSizeH As Integer
        Dim tmpSizeW As Integer
        Dim ControlnmString As String = ""
        Dim PixBut As Control = Nothing

        If SizeH.Text = "" Then
            tmpSizeH = 4
        Else
            tmpSizeH = CInt(SizeH.Text)
        End If

        If SizeW.Text = "" Then
            tmpSizeW = 4
        Else
            tmpSizeW = CInt(SizeW.Text)
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim knoppen() As Control
        Dim iB, iC As Integer
        For i As Integer = 1 To tmpSizeH
            For y As Integer = 1 To tmpSizeW
                ControlnmString = "PX" & i & "_" & y
                If Not CheckExists(ControlnmString) Then
                    Knop = New Button
                    Knop.Text = ""
                    Knop.BackColor = Color.Black
                    Knop.BackgroundImageLayout = ImageLayout.None
                    Knop.FlatStyle = FlatStyle.Flat
                    ' Cell n sits at 21*n-18, so column 1 is at x=3 and column 2 at x=24. With a
                    ' 15-pixel button, this leaves a 6-pixel gap between cells.
                    KnopHor = (y * 21) - 18
                    KnopVer = (i * 21) - 18

                    Knop.Name = ControlnmString
                    Knop.Size = New Size(15, 15)
                    Knop.Location = New Point(KnopHor, KnopVer)
                    Knop.UseVisualStyleBackColor = False
                    ' Each new button toggles its own selection on click via Pixel_Click.
                    AddHandler Knop.Click, AddressOf Pixel_Click
                    UserLayout.Controls.Add(Knop)
                End If
            Next
        Next

        iB = OudearraylengteX
        iC = OudearraylengteY
        ' Removes whole columns from the old width down to the new width plus one, across all old
        ' rows. For example, going from 4 wide to 2 removes columns 4 and then 3.
        Do While iB > tmpSizeW
            For yB As Integer = 1 To OudearraylengteY
                ControlnmString = "PX" & yB & "_" & iB
                knoppen = Me.Controls.Find(ControlnmString, True)
                If knoppen.Count = 1 Then
                    PixBut = knoppen(0)
                    UserLayout.Controls.Remove(PixBut)
                    PixBut.Dispose()
                End If
            Next
            iB -= 1
        Loop

        ' Then removes whole rows beyond the new height, across all old columns. Buttons already
        ' removed by the column pass are simply not found here.
        Do While iC > tmpSizeH
            For yC As Integer = 1 To OudearraylengteX
                ControlnmString = "PX" & iC & "_" & yC
                knoppen = Me.Controls.Find(ControlnmString, True)
                If knoppen.Count = 1 Then
                    PixBut = knoppen(0)
                    UserLayout.Controls.Remove(PixBut)
                    PixBut.Dispose()
                End If
            Next
            iC -= 1
        Loop
        Me.Cursor = Cursors.Default
        ' Recording the new size here is what lets the next shrink know how far to search.
        OudearraylengteX = tmpSizeW
        OudearraylengteY = tmpSizeH
        Return True
    End Function

    Private Sub SizeW_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SizeW.TextChanged
        Dim number As Integer
        ' Non-numeric text becomes 1, values below 1 become 1, and values above 200 become 200.
        ' Each rewrite of SizeW.Text raises this handler again, which then runs the full update
        ' with the corrected value.
        If Int32.TryParse(SizeW.Text, number) Then
            If Int(SizeW.Text) < 1 Then SizeW.Text = 1
        Else : SizeW.Text = 1
        End If
        If SizeW.Text > 200 Then SizeW.Text = 200
        ScreenSizeX = Int(SizeW.Text)
        ' Buttons must exist at the new size before DoDraw looks them up, and the output window is
        ' resized before DoDraw sizes its bitmap from it.
        CheckPixelButtons()
        RefreshOutputScreen(0)
        Me.DoDraw()
        Info_bar.Text = "Output width changed"
    End Sub

    Private Sub SizeH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SizeH.TextChanged
        Dim number As Integer
        If Int32.TryParse(SizeH.Text, number) Then
            If Int(SizeH.Text) < 1 Then SizeH.Text = 1
        Else : SizeH.Text = 1
        End If
        If SizeH.Text > 200 Then SizeH.Text = 200
        ScreenSizeY = Int(SizeH.Text)
        CheckPixelButtons()
        RefreshOutputScreen(0)
        Me.DoDraw()
        Info_bar.Text = "Output height changed"
    End Sub

    Private Sub OffsetX_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OffsetX.TextChanged
        Dim number As Integer
        ' Only non-numeric text is reset to 0; negative offsets are kept and place the window
        ' partly off the left or top edge.
        If Not Int32.TryParse(OffsetX.Text, number) Then OffsetX.Text = 0
        ScreenPosX = Int(OffsetX.Text)
        RefreshOutputScreen(0)
        Info_bar.Text = "Offset X changed"
    End Sub
    Private Sub OffsetY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OffsetY.TextChanged
        Dim number As Integer
        If Not Int32.TryParse(OffsetY.Text, number) Then OffsetY.Text = 0
        ScreenPosY = Int(OffsetY.Text)
        RefreshOutputScreen(0)
        Info_bar.Text = "Offset Y changed"
    End Sub
    ''' <summary>
    ''' Marks a button as selected, with Tag "1" and a red 2-pixel border; UnTagBtn reverses this.
    ''' The parameter is late-bound, so any object with Tag and FlatAppearance members works.
    ''' </summary>
    Public Function TagBtn(ByVal BtnName)
        BtnName.Tag = "1"
        BtnName.FlatAppearance.BorderColor = Color.Red
        BtnName.FlatAppearance.BorderSize = 2
        Return True
    End Function
    Public Function UnTagBtn(ByVal BtnName)
        BtnName.Tag = ""
        BtnName.FlatAppearance.BorderColor = Color.Black
        BtnName.FlatAppearance.BorderSize = 1
        Return True
    End Function

    Private Sub Pixel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Toggles only the clicked cell; any other selected cells stay selected.
        If sender.Tag = "1" Then
            UnTagBtn(sender)
            Info_bar.Text = "Untaged " & sender.name
        Else
            TagBtn(sender)
            Info_bar.Text = "Taged " & sender.name
        End If
    End Sub

    ''' <summary>
    ''' Gives every selected cell the colour from the R, G and B boxes at full alpha, and records
    ''' its ARGB value in Pixels for the page typed in Paginanr. Selection is left in place
    ''' afterwards, and the output is redrawn only if at least one cell was painted.
    ''' </summary>
    Private Sub Btn_Paint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Paint.Click
        Dim ControlnmString As String = ""
        Dim PixBut As Control = Nothing
        Dim knoppen() As Control
        Dim CheckNoneselec As Boolean = True
        Dim Maketransparent As Integer = 255

        Me.Cursor = Cursors.WaitCursor

        For i As Integer = 1 To ScreenSizeY
            For y As Integer = 1 To ScreenSizeX
                ControlnmString = "PX" & i & "_" & y
                knoppen = Me.Controls.Find(ControlnmString, True)
                If knoppen.Count = 1 Then
                    PixBut = knoppen(0)
                    If PixBut.Tag = "1" Then
                        CheckNoneselec = False
                        PixBut.BackColor = Color.FromArgb(Maketransparent, CInt(R_Value.Text), CInt(G_Value.Text), CInt(B_Value.Text))
                        Pixels(Paginanr.Text, i, y) = PixBut.BackColor.ToArgb
                    End If
                End If
            Next
        Next
        Me.Cursor = Cursors.Default

        If CheckNoneselec = True Then
            Info_bar.Text = "No pixels selected! Nothing to paint..."
        Else
            Me.DoDraw()
            Info_bar.Text = "Changed colors of selected pixels"
        End If
    End Sub

    ''' <summary>
    ''' Clears the selection on every cell within the current grid size, with the same Tag and
    ''' border changes as UnTagBtn.
    ''' </summary>
    Private Sub Btn_DeselAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_DeselAll.Click

        Dim ControlnmString As String = ""
        Dim PixBut As Object = Nothing
        Dim knoppen() As Object

        For i As Integer = 1 To ScreenSizeY
            For y As Integer = 1 To ScreenSizeX
                ControlnmString = "PX" & i & "_" & y
                knoppen = Me.Controls.Find(ControlnmString, True)
                If knoppen.Count = 1 Then
                    PixBut = knoppen(0)
                    PixBut.Tag = ""
                    PixBut.FlatAppearance.BorderColor = Color.Black
                    PixBut.FlatAppearance.BorderSize = 1
                End If
            Next
        Next
        Info_bar.Text = "Untaged ALL"
    End Sub
    ''' <summary>
    ''' Selects every cell within the current grid size, matching TagBtn's Tag and border.
    ''' </summary>
    Private Sub Btn_SelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_SelAll.Click

        Dim ControlnmString As String = ""
        Dim PixBut As Object = Nothing
        Dim knoppen() As Object

        For i As Integer = 1 To ScreenSizeY
            For y As Integer = 1 To ScreenSizeX
                ControlnmString = "PX" & i & "_" & y
                knoppen = Me.Controls.Find(ControlnmString, True)
                If knoppen.Count = 1 Then
                    PixBut = knoppen(0)
                    PixBut.Tag = "1"
                    PixBut.FlatAppearance.BorderColor = Color.Red
                    PixBut.FlatAppearance.BorderSize = 2
                End If
            Next
        Next
        Info_bar.Text = "Taged ALL"
    End Sub

    ''' <summary>
    ''' Flips each cell: a Tag of "" becomes selected, and any other Tag becomes unselected.
    ''' </summary>
    Private Sub Btn_Selinvrt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Selinvrt.Click

        Dim ControlnmString As String = ""
        Dim PixBut As Object = Nothing
        Dim knoppen() As Object

        For i As Integer = 1 To ScreenSizeY
            For y As Integer = 1 To ScreenSizeX
                ControlnmString = "PX" & i & "_" & y
                knoppen = Me.Controls.Find(ControlnmString, True)
                If knoppen.Count = 1 And knoppen IsNot Nothing Then
                    PixBut = knoppen(0)
                    If PixBut.Tag = "" Then
                        PixBut.Tag = "1"
                        PixBut.FlatAppearance.BorderColor = Color.Red
                        PixBut.FlatAppearance.BorderSize = 2
                    Else
                        PixBut.Tag = ""
                        PixBut.FlatAppearance.BorderColor = Color.Black
                        PixBut.FlatAppearance.BorderSize = 1
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Shared by all three colour boxes: empty or non-numeric text becomes "0" and values are
    ''' clamped to 0-255.
    ''' Each rewrite re-raises this handler before the swatch colour is set from the three values.
    ''' </summary>
    Private Sub ColorValue_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Value.TextChanged, G_Value.TextChanged, R_Value.TextChanged

        Dim Maketransparent As Integer = 255
        Dim number As Integer

        If Not Int32.TryParse(R_Value.Text, number) Then R_Value.Text = "0"
        If Not Int32.TryParse(G_Value.Text, number) Then G_Value.Text = "0"
        If Not Int32.TryParse(B_Value.Text, number) Then B_Value.Text = "0"

        If CInt(R_Value.Text) > 255 Then R_Value.Text = "255"
        If CInt(G_Value.Text) > 255 Then G_Value.Text = "255"
        If CInt(B_Value.Text) > 255 Then B_Value.Text = "255"

        If CInt(R_Value.Text) < 0 Then R_Value.Text = "0"
        If CInt(G_Value.Text) < 0 Then G_Value.Text = "0"
        If CInt(B_Value.Text) < 0 Then B_Value.Text = "0"

        ColorExample.BackColor = Color.FromArgb(Maketransparent, CInt(R_Value.Text), CInt(G_Value.Text), CInt(B_Value.Text))
        Info_bar.Text = ""
    End Sub
    Private Sub Brightnessbar_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Brightnessbar.Scroll
        ' The bar is mirrored so that a bar value v from 0 to 100 gives brightness 100-v; for
        ' example, 30 gives 70. Setting the text also runs Brightness_value_TextChanged, which
        ' redraws before this handler draws again.
        Dim BrightnessDiff As Integer = Brightnessbar.Value - 100
        Brightness_value.Text = Math.Abs(BrightnessDiff)
        Me.DoDraw()
    End Sub
    ''' <summary>
    ''' Also runs on Leave. Clamps to 0-100 and sets the bar to 100 minus the value, so 70 puts the
    ''' bar back at 30, the same mapping as the scroll handler.
    ''' </summary>
    Private Sub Brightness_value_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Brightness_value.TextChanged, Brightness_value.Leave
        Dim number As Integer
        If Not Int32.TryParse(Brightness_value.Text, number) Then Brightness_value.Text = "0"
        If CInt(Brightness_value.Text) > 100 Then Brightness_value.Text = 100
        If CInt(Brightness_value.Text) < 0 Then Brightness_value.Text = 0
        Dim BrightnessDiff As Integer = CInt(Brightness_value.Text) - 100
        Brightnessbar.Value = (Math.Abs(BrightnessDiff))
        Me.DoDraw()
    End Sub
    Private Sub ColorExample_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorExample.Click
        Dim MyDialogResult As DialogResult
        MyDialogResult = ColorDialog1.ShowDialog()
        If MyDialogResult = Windows.Forms.DialogResult.OK Then
            ColorExample.BackColor = ColorDialog1.Color
            ' Writing each component box raises ColorValue_Changed, which sets the swatch again
            ' from the three boxes.
            R_Value.Text = ColorDialog1.Color.R
            G_Value.Text = ColorDialog1.Color.G
            B_Value.Text = ColorDialog1.Color.B
        End If
        Info_bar.Text = ""
    End Sub
    ''' <summary>
    ''' Turns an integer such as one stored by Btn_Paint_Click back into an opaque colour, ignoring
    ''' its alpha byte. On a little-endian machine, &amp;HFF336699 gives bytes 99, 66, 33, FF, so
    ''' R=&amp;H33, G=&amp;H66 and B=&amp;H99.
    ''' </summary>
    Public Function IntegerToColor(ByRef RGB As Integer) As Color
        Dim bRGB() As Byte
        Dim A, R, G, B As Byte
        bRGB = BitConverter.GetBytes(RGB)
        A = 255
        R = bRGB(2)
        G = bRGB(1)
        B = bRGB(0)

        Return Color.FromArgb(A, R, G, B)
    End Function

End Class
