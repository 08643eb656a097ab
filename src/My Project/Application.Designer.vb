Namespace My

    Partial Friend Class MyApplication

        ' The program starts with the designer form as its main window.
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ShowPixels.Design_Frm
        End Sub
    End Class
End Namespace
