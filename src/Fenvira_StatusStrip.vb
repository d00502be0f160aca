''' <summary>
''' A StatusStrip subclass that adds no members or behaviour of its own.
''' </summary>
Public Class Fenvira_StatusStrip
    Inherits StatusStrip

End Class
