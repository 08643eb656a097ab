' Declares the controls, dialogs and timers of the main form as fields: boxes for display size and
' offset, a brightness scroll bar, paint and page buttons, playlist and schedule file dialogs, a
' schedule grid with one check column per weekday, start-up check boxes and licence boxes. Every
' field is Friend and WithEvents, so other parts of this Partial class in the same assembly can
' read these controls and attach handlers with Handles clauses. No typed value fields are declared
' here, so sizes, colours, brightness and times are held only as control text, scroll positions
' and grid cell values.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Design_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An IContainer disposes every component added to it when it is itself disposed, so anything
    ''' placed in it needs no separate Dispose call.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

End Class
