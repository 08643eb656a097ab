' Editing: grid size and offset, selecting, colour, painting, brightness and pages.
Public Module EditTests
    ''' <summary>
    ''' The grid starts at the 4 by 4 size that StartProgram sets, so the button count is width
    ''' times height: 6 by 4 gives 24, and 6 by 2 gives 12 and removes row 3. Bad text is replaced
    ''' in the box itself. A non-number width becomes 1, and a height is held to 1 through 200, so 1
    ''' by 200 leaves 200 buttons. A non-number offset becomes 0, but a negative offset reaches
    ''' ScreenPosY unchanged.
    ''' </summary>
    Public Sub SizeAndOffsetBoxesBuildAndClampTheGrid()
        Dim Form = StartProgram()
        Form.SizeW.Text = "6"
        Expect(Form.UserLayout.Controls.Count, 24, "buttons at 6 by 4")
        Form.SizeH.Text = "2"
        Expect(Form.UserLayout.Controls.Count, 12, "buttons at 6 by 2")
        Expect(Pixel(Form, 3, 1) Is Nothing, True, "row 3 removed")
        Form.SizeW.Text = "abc"
        Expect(Form.SizeW.Text, "1", "non-number width")
        Form.SizeH.Text = "0"
        Expect(Form.SizeH.Text, "1", "height below 1")
        Form.SizeH.Text = "250"
        Expect(Form.SizeH.Text, "200", "height above 200")
        Expect(Form.UserLayout.Controls.Count, 200, "buttons at 1 by 200")
        Form.OffsetX.Text = "x"
        Expect(Form.OffsetX.Text, "0", "non-number offset")
        Form.OffsetY.Text = "-5"
        Expect(Design_Frm.ScreenPosY, -5, "negative offset kept")
    End Sub

    Public Sub PixelClicksAndSelectionButtons()
        Dim Form = StartProgram()
        ' Tags joins the Tag of every grid button in control order, using an empty string for
        ' none, so "1" marks a selected pixel.
        Dim Tags = Function() String.Join(",", Form.UserLayout.Controls.Cast(Of Control)().Select(Function(c) If(c.Tag, "")))
        Pixel(Form, 2, 3).PerformClick()
        Expect(Pixel(Form, 2, 3).Tag, "1", "clicked pixel selected")
        ' A click toggles the selection, so a second click on the same pixel clears it.
        Pixel(Form, 2, 3).PerformClick()
        Expect(Pixel(Form, 2, 3).Tag, "", "clicked again")
        Form.Btn_SelAll.PerformClick()
        Expect(Tags(), String.Join(",", Enumerable.Repeat("1", 16)), "select all")
        ' After select all, this click clears pixel 1,1, and inverting then leaves only that pixel
        ' selected. It comes first in the joined tags because the first control is row 1, column
        ' 1.
        Pixel(Form, 1, 1).PerformClick()
        Form.Btn_Selinvrt.PerformClick()
        Expect(Tags(), "1," & String.Join(",", Enumerable.Repeat("", 15)), "inverted")
        Form.Btn_DeselAll.PerformClick()
        Expect(Tags(), String.Join(",", Enumerable.Repeat("", 16)), "deselect all")
    End Sub

    Public Sub ColourBoxesClampAndSwatchOpensColourDialog()
        Dim Form = StartProgram()
        ' Colour boxes are held to 0 through 255: 300 becomes 255, and an empty, negative or
        ' non-number value becomes 0.
        Form.R_Value.Text = "300"
        Form.G_Value.Text = ""
        Form.B_Value.Text = "-3"
        Expect(Form.R_Value.Text & "," & Form.G_Value.Text & "," & Form.B_Value.Text, "255,0,0", "clamped boxes")
        Form.G_Value.Text = "x"
        Expect(Form.G_Value.Text, "0", "non-number colour")
        Form.B_Value.Text = "7"
        Expect(Form.ColorExample.BackColor, Color.FromArgb(255, 0, 7), "swatch")
        ' The Dialogs timer presses OK on the colour dialog, which then returns this preset
        ' colour; both the boxes and the swatch must take it.
        Form.ColorDialog1.Color = Color.FromArgb(10, 20, 30)
        Form.ColorExample.PerformClick()
        Expect(Said("Color"), True, "colour dialog opened")
        Expect(Form.R_Value.Text & "," & Form.G_Value.Text & "," & Form.B_Value.Text, "10,20,30", "boxes from the dialog")
        Expect(Form.ColorExample.BackColor, Color.FromArgb(10, 20, 30), "swatch from the dialog")
    End Sub

    Public Sub PaintColoursSelectedPixelsOfTheShownPage()
        Dim Form = StartProgram()
        Form.Btn_Paint.PerformClick()
        ' Painting with nothing selected only reports this message. After pixel 1,2 is selected,
        ' only that pixel takes the colour 0,200,0 from the boxes.
        Expect(Form.Info_bar.Text, "No pixels selected! Nothing to paint...", "nothing selected")
        Pixel(Form, 1, 2).PerformClick()
        Form.G_Value.Text = "200"
        Form.Btn_Paint.PerformClick()
        Expect(Pixel(Form, 1, 2).BackColor, Color.FromArgb(0, 200, 0), "painted pixel")
        Expect(Pixel(Form, 1, 1).BackColor, Color.Black, "pixel not selected")
        ' Pixels is read as page, row, column and holds the colour as its ARGB integer.
        Expect(Design_Frm.Pixels(1, 1, 2), Color.FromArgb(0, 200, 0).ToArgb(), "stored for page 1")
        ' The new page comes after page 1 and starts black; PgDn returns to page 1 with its
        ' painting.
        Form.Btn_NewPage.PerformClick()
        Expect(Pixel(Form, 1, 2).BackColor, Color.Black, "new page is blank")
        Form.Btn_PgDn.PerformClick()
        Expect(Pixel(Form, 1, 2).BackColor, Color.FromArgb(0, 200, 0), "page 1 again")
    End Sub

    Public Sub BrightnessBarAndBoxMirrorAndRedraw()
        Dim Form = StartProgram()
        ' The bar runs opposite to the box, bar = 100 - brightness, so 150 clamped to 100 gives 0
        ' and 30 gives 70. The output uses brightness as alpha: 30 * 2.55 = 76.5, read back as 76.
        Form.Brightness_value.Text = "150"
        Expect(Form.Brightness_value.Text & "/" & Form.Brightnessbar.Value, "100/0", "box above 100")
        Form.Brightness_value.Text = "-"
        Expect(Form.Brightness_value.Text, "0", "non-number brightness")
        Form.Brightness_value.Text = "30"
        Expect(Form.Brightnessbar.Value, 70, "bar from the box")
        Expect(CType(Output().OutputBox.Image, Bitmap).GetPixel(0, 0).A, 76, "output redrawn")
        ' Setting Value raises no Scroll event, so OnScroll is raised the way dragging the thumb
        ' would. A bar at 20 gives a box of 80 and an alpha of 80 * 2.55 = 204.
        Form.Brightnessbar.Value = 20
        Raise(Form.Brightnessbar, "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, 20))
        Expect(Form.Brightness_value.Text, "80", "box from the bar")
        Expect(CType(Output().OutputBox.Image, Bitmap).GetPixel(0, 0).A, 204, "output redrawn")
    End Sub

    Public Sub PagesInsertDeleteMoveAndKeepTheirTimes()
        Dim Form = StartProgram()
        ' SetPage types a hold time, raises OnLeave so the form takes it as a user leaving the box
        ' would, and picks an effect.
        Dim SetPage = Sub(Hold As String, Effect As Integer)
                          Form.Hold_Timer.Text = Hold
                          Raise(Form.Hold_Timer, "OnLeave")
                          Form.EffectType.SelectedIndex = Effect
                      End Sub
        SetPage("00:07", 2)
        ' Page 1 keeps 00:07 and effect 2, and the new page 2 starts at 01:00 and effect 0.
        Form.Btn_NewPage.PerformClick()
        Expect(Form.Paginanr.Text & "/" & Form.TotaalPaginas.Text, "2/2", "new page after page 1")
        Expect(Form.Hold_Timer.Text & " " & Form.EffectType.SelectedIndex, "01:00 0", "new page's times")
        SetPage("00:03", 1)
        Form.Btn_PgDn.PerformClick()
        Expect(Form.Hold_Timer.Text & " " & Form.EffectType.SelectedIndex, "00:07 2", "page 1's times")
        Expect(Form.Btn_PgDn.Enabled, False, "no page below 1")
        ' A new page made on page 1 is inserted as page 2, so the former page 2 becomes page 3 and
        ' keeps its 00:03.
        Form.Btn_NewPage.PerformClick()
        SetPage("00:09", 3)
        Expect(Form.Paginanr.Text & "/" & Form.TotaalPaginas.Text, "2/3", "inserted between")
        Form.Btn_PgUp.PerformClick()
        Expect(Form.Hold_Timer.Text, "00:03", "old page 2 moved to 3")
        ' A typed page number past the last one is set back to the last page.
        Form.Paginanr.Text = "9"
        Expect(Form.Paginanr.Text, "3", "typed page number past the last")
        Form.Paginanr.Text = "2"
        ' Deleting page 2 shows the next page in its place, the former page 3 with 00:03. Deleting
        ' page 1 then leaves that same page as 1/1.
        Form.Btn_DelPage.PerformClick()
        Expect(Form.Paginanr.Text & "/" & Form.TotaalPaginas.Text & " " & Form.Hold_Timer.Text, "2/2 00:03", "page 2 deleted")
        Form.Paginanr.Text = "1"
        Form.Btn_DelPage.PerformClick()
        Expect(Form.Paginanr.Text & "/" & Form.TotaalPaginas.Text & " " & Form.Hold_Timer.Text, "1/1 00:03", "page 1 deleted")
        ' This 1 by 1 playlist holds 100 page blocks of one pixel line each, which is the page
        ' limit. Inserting another page is refused and the count stays at 100.
        File.WriteAllText(Path.Combine(Work, "Full.SPlst"), "X=1" & vbCrLf & "Y=1" & vbCrLf & "OX=0" & vbCrLf & "OY=0" & vbCrLf & "Pages=100" & vbCrLf & "----" & vbCrLf & String.Concat(Enumerable.Repeat("0," & vbCrLf & "----" & vbCrLf, 100)))
        ClickWithFile(Form.Btn_LoadList, Path.Combine(Work, "Full.SPlst"))
        Form.Btn_NewPage.PerformClick()
        Expect(Form.Paginanr.Text & "/" & Form.TotaalPaginas.Text & " " & Form.Info_bar.Text, "1/100 Maximum pages reached!", "insert at 100 pages")
    End Sub
End Module
