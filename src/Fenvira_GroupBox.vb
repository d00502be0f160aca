''' <summary>
''' Subclasses the standard group box, adding no members or behaviour of its own.
''' </summary>
Public Class Fenvira_GroupBox
    Inherits System.Windows.Forms.GroupBox

End Class
