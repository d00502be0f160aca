''' <summary>
''' A TabControl subclass that adds no members or behaviour of its own.
''' </summary>
Public Class Fenvira_TabControl
    Inherits TabControl

End Class
