''' <summary>
''' A RadioButton subclass that adds no members or behaviour of its own.
''' </summary>
Public Class Fenvira_RadioButton
    Inherits RadioButton

End Class
