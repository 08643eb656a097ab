' The output window: one screen pixel per cell at the offset, drawn with brightness as alpha.
Public Module OutputTests
    ''' <summary>
    ''' The grid is 4 by 3 at offset 10,20, with cells 1,2 and 3,4 painted red. Each cell is one
    ''' image pixel at column - 1, row - 1, so cell 3,4 is pixel (3,2), and the window covers
    ''' exactly 4 by 3 screen pixels at the offset.
    ''' </summary>
    Public Sub OutputShowsPaintedGridAtOffsetAndHidesAgain()
        Dim Form = StartProgram()
        Form.SizeH.Text = "3"
        Form.OffsetX.Text = "10"
        Form.OffsetY.Text = "20"
        Pixel(Form, 1, 2).PerformClick()
        Pixel(Form, 3, 4).PerformClick()
        Form.R_Value.Text = "255"
        Form.Btn_Paint.PerformClick()
        Form.BtnOutput.PerformClick()
        ' WaitFor with a condition that never holds just lets the window's events run for half a
        ' second.
        WaitFor(Function() False, 0.5)
        Expect(Output().Visible, True, "output shown")
        Expect(Output().Bounds, New Rectangle(10, 20, 4, 3), "output window")
        Dim Image As Bitmap = Output().OutputBox.Image
        Expect(Image.Size, New Size(4, 3), "image size")
        Expect(Image.GetPixel(1, 0), Color.FromArgb(255, 255, 0, 0), "painted cell 1,2")
        Expect(Image.GetPixel(3, 2), Color.FromArgb(255, 255, 0, 0), "painted cell 3,4")
        Expect(Image.GetPixel(0, 0), Color.FromArgb(255, 0, 0, 0), "other cell")
        Form.Brightness_value.Text = "50"
        Expect(CType(Output().OutputBox.Image, Bitmap).GetPixel(1, 0).A, 127, "alpha at brightness 50, 50 * 2.55 rounded down")
        Form.SizeW.Text = "6"
        Expect(Output().OutputBox.Image.Size, New Size(6, 3), "image after widening")
        Form.BtnOutput.PerformClick()
        Expect(Output().Visible, False, "output hidden")
    End Sub
End Module
