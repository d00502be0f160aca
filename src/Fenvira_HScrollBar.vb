''' <summary>
''' Subclasses the standard horizontal scroll bar with no members or behaviour added.
''' </summary>
Public Class Fenvira_HScrollBar
    Inherits System.Windows.Forms.HScrollBar

End Class
