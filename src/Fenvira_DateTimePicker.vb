' Gives the date picker a focus highlight: entering the control sets its background to one colour,
' and leaving sets it to another. Both happen only while the enable flag is true. The three
' properties only store values in the fields below. Nothing repaints until the next Enter or Leave
' event reads them.
Imports System.ComponentModel

Public Class Fenvira_DateTimePicker
    Inherits System.Windows.Forms.DateTimePicker

#Region " FOCUS COLOUR FEATURES "
    '    > Handling of the control's colour when the control gets the focus
    'Colour of the control while it is active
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

    'Colour of the control while it is not active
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

    'Changes the control's colour when the control gets the focus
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

    ''' <summary>
    ''' The defaults are light yellow while focused and the standard window colour otherwise, so a
    ''' new control looks ordinary until it is entered.
    ''' </summary>
    Dim m_ActiveControlColor As Color = Color.LightYellow
    Dim m_NotActiveControlColor As Color = SystemColors.Window
    ''' <summary>
    ''' Read on each Enter and Leave. Turning it off while the control has focus leaves the active
    ''' colour in place, because the Leave handler then changes nothing.
    ''' </summary>
    Dim m_ActiveControlColorEnable As Boolean = True

    Private Sub Fenvira_ActiveControlColor_Paint()
        If m_ActiveControlColorEnable = True Then
            Me.BackColor = Fenvira_ActiveControlColor
        End If
    End Sub
    Private Sub Fenvira_NotActiveControlColor_Paint()
        If m_ActiveControlColorEnable = True Then
            Me.BackColor = Fenvira_NotActiveControlColor
        End If
    End Sub
#End Region

#Region " EVENT HANDLERS "
    ''' <summary>
    ''' Enter fires when focus arrives by mouse or keyboard, so both paths give the highlight.
    ''' </summary>
    Private Sub Fenvira_DateTimePicker_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Fenvira_ActiveControlColor_Paint()
    End Sub
    Private Sub Fenvira_DateTimePicker_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        Fenvira_NotActiveControlColor_Paint()
    End Sub
#End Region

   
End Class
