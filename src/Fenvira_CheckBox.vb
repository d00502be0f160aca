''' <summary>
''' CheckBox subclass that adds no members and behaves exactly as its base control.
''' </summary>
Public Class Fenvira_CheckBox
    Inherits System.Windows.Forms.CheckBox

End Class
