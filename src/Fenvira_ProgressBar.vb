''' <summary>
''' A ProgressBar subclass that adds no members or behaviour of its own.
''' </summary>
Public Class Fenvira_ProgressBar
    Inherits ProgressBar

End Class
