Partial Class Design_Frm
    Inherits System.Windows.Forms.Form

    Friend WithEvents StartTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Playlist As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Brightness As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
