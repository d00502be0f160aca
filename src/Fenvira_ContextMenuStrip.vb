''' <summary>
''' Subclasses the standard context menu strip without adding or changing any behaviour.
''' </summary>
Public Class Fenvira_ContextMenuStrip
    Inherits System.Windows.Forms.ContextMenuStrip

End Class
