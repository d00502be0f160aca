' Button whose background changes with focus: Enter paints Fenvira_ActiveControlColor and Leave
' paints Fenvira_NotActiveControlColor, both only while Fenvira_ActiveControlColorEnable is true.
' The properties only store values, so a new color shows at the next Enter or Leave.
Option Explicit On
Option Strict On

Imports System.ComponentModel

Public Class JalvoNia
    Inherits System.Windows.Forms.Button


    ''' <summary>
    ''' Defaults are light yellow while focused and the window color otherwise.
    ''' </summary>
    Private m_ActiveControlColor As Color = Color.LightYellow
    Private m_NotActiveControlColor As Color = SystemColors.Window
    Private m_ActiveControlColorEnable As Boolean = True

    <Category("Fenvira Extensions"), Description("The color to display the control when the user activate it")> Public Property Fenvira_ActiveControlColor() As Color
        Get
            Return m_ActiveControlColor
        End Get
        Set(ByVal Value As Color)
            m_ActiveControlColor = Value
        End Set
    End Property

    <Category("Fenvira Extensions"), Description("The color to display the control when the user deactivate it")> Public Property Fenvira_NotActiveControlColor() As Color
        Get
            Return m_NotActiveControlColor
        End Get
        Set(ByVal Value As Color)
            m_NotActiveControlColor = Value
        End Set
    End Property

    ''' <summary>
    ''' DefaultValue(True) matches the field initializer, so the designer treats True as the
    ''' unchanged value.
    ''' </summary>
    <Category("Fenvira Extensions"), DefaultValue(True), Description("If true, the properties Fenvira_ActiveControlColor and Fenvira_NotActiveControlColor are active")> Public Property Fenvira_ActiveControlColorEnable() As Boolean
        Get
            Return m_ActiveControlColorEnable
        End Get
        Set(ByVal Value As Boolean)
            m_ActiveControlColorEnable = Value
        End Set
    End Property

    Private Sub Fenvira_ActiveControlColor_Paint()
        ' Turning the flag off while focused leaves the active color in place until it is turned
        ' back on and focus moves.
        If m_ActiveControlColorEnable = True Then
            MyBase.BackColor = Me.Fenvira_ActiveControlColor
        End If
    End Sub

    Private Sub Fenvira_NotActiveControlColor_Paint()
        If m_ActiveControlColorEnable = True Then
            MyBase.BackColor = Me.Fenvira_NotActiveControlColor
        End If
    End Sub

    ''' <summary>
    ''' Focus entering the button triggers the active color, and Leave below restores the inactive
    ''' one.
    ''' </summary>
    Private Sub JalvoNia_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Fenvira_ActiveControlColor_Paint()
    End Sub

    Private Sub JalvoNia_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        Fenvira_NotActiveControlColor_Paint()
    End Sub

End Class
