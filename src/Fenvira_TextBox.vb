Imports System.ComponentModel

''' <summary>
''' Text box that changes its background colour on Enter and Leave when the colour feature is on.
''' </summary>
Public Class Fenvira_TextBox
    Inherits System.Windows.Forms.TextBox

    ''' <summary>
    ''' Applied on Enter only while Fenvira_ActiveControlColorEnable is true; changing it while the
    ''' box has focus shows nothing until the next Enter.
    ''' </summary>
    <Description("The color to display the control when the user activate it")> _
    <Category("Fenvira Extensions")> _
    Public Property Fenvira_ActiveControlColor() As Color
        Get
            Return m_ActiveControlColor
        End Get
        Set(ByVal Value As Color)
            m_ActiveControlColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Applied on Leave; its default of SystemColors.Window gives back the usual text box
    ''' background.
    ''' </summary>
    <Description("The color to display the control when the user deactivate it")> _
    <Category("Fenvira Extensions")> _
    Public Property Fenvira_NotActiveControlColor() As Color
        Get
            Return m_NotActiveControlColor
        End Get
        Set(ByVal Value As Color)
            m_NotActiveControlColor = Value
        End Set
    End Property

    ''' <summary>
    ''' DefaultValue(True) matches the initial value of m_ActiveControlColorEnable, so the designer
    ''' writes this property only when it is set to False.
    ''' </summary>
    <Description("If true, the properties Fenvira_ActiveControlColor and Fenvira_NotActiveControlColor are active")> _
    <Category("Fenvira Extensions")> _
    <DefaultValue(True)> _
    Public Property Fenvira_ActiveControlColorEnable() As Boolean
        Get
            Return m_ActiveControlColorEnable
        End Get
        Set(ByVal Value As Boolean)
            m_ActiveControlColorEnable = Value
        End Set
    End Property

    Dim m_ActiveControlColor As Color = Color.LightYellow
    Dim m_NotActiveControlColor As Color = SystemColors.Window
    Dim m_ActiveControlColorEnable As Boolean = True

    Private Sub Fenvira_TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        If m_ActiveControlColorEnable = True Then
            Me.BackColor = Fenvira_ActiveControlColor
        End If
    End Sub

    Private Sub Fenvira_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        ' The flag is checked again here, so turning it off between Enter and Leave leaves the
        ' active colour on the box after focus moves away.
        If m_ActiveControlColorEnable = True Then
            Me.BackColor = Fenvira_NotActiveControlColor
        End If
    End Sub

End Class
