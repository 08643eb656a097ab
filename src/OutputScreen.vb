' The borderless output window: Design_Frm sizes it to the grid, one screen pixel per cell, places
' it at the offset and draws the cells into OutputBox.
Public Class OutputScreen
End Class
