''' <summary>
''' A Splitter subclass that adds no members or behaviour of its own.
''' </summary>
Public Class Fenvira_Splitter
    Inherits Splitter

End Class
