''' <summary>
''' A Panel subclass that adds no members or behaviour of its own.
''' </summary>
Public Class Fenvira_Panel
    Inherits Panel
End Class
