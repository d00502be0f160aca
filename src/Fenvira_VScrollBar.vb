''' <summary>
''' Adds no members; it is the base vertical scroll bar under this namespace.
''' </summary>
Public Class Fenvira_VScrollBar
    Inherits System.Windows.Forms.VScrollBar

End Class
