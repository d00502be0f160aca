''' <summary>
''' Adds no members; behaves exactly as WebBrowser.
''' </summary>
Public Class Fenvira_WebBrowser
    Inherits System.Windows.Forms.WebBrowser

End Class
