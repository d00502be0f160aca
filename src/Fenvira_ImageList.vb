''' <summary>
''' Declares an empty class that inherits only from Object and has no members.
''' </summary>
Public Class Fenvira_ImageList
End Class
