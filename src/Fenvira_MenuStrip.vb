''' <summary>
''' A MenuStrip subclass that adds no members or behaviour of its own.
''' </summary>
Public Class Fenvira_MenuStrip
    Inherits MenuStrip
End Class
