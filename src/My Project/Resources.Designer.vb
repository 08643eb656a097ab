Namespace My.Resources

    ''' <summary>
    ''' The images of Resources.resx, read through one shared ResourceManager.
    ''' </summary>
    Friend Module Resources
        Private ReadOnly resourceMan As New Global.System.Resources.ResourceManager("ShowPixels.Resources", GetType(Resources).Assembly)

        Friend ReadOnly Property Welratec_logo_merkregistratie() As Global.System.Drawing.Bitmap
            Get
                Return CType(resourceMan.GetObject("Welratec_logo_merkregistratie"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property up() As Global.System.Drawing.Bitmap
            Get
                Return CType(resourceMan.GetObject("up"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property down() As Global.System.Drawing.Bitmap
            Get
                Return CType(resourceMan.GetObject("down"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
