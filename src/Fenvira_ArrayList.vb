''' <summary>
''' ArrayList subclass that adds no members and behaves exactly as its base.
''' </summary>
Public Class Fenvira_ArrayList
    Inherits System.Collections.ArrayList

End Class
