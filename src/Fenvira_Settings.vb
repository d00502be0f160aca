''' <summary>
''' The application's settings object, held in MainModule.ApplicationSettings.
''' </summary>
Public Class Fenvira_Settings

End Class
