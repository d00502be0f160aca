''' <summary>
''' Subclasses the standard label unchanged, adding no members and overriding nothing.
''' </summary>
Public Class Fenvira_Label
    Inherits System.Windows.Forms.Label

End Class
