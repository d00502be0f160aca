' A NumericUpDown that switches its BackColor between two configurable colors as it gains and
' loses focus. The Enter and Leave handlers call two private helpers, which assign BackColor only
' while the enable flag is True. The three properties just store values in the shared fields and
' apply nothing by themselves.
Imports System.ComponentModel

''' <summary>
''' Switches BackColor on focus changes while Fenvira_ActiveControlColorEnable is True.
''' </summary>
Public Class Fenvira_NumericUpDown
    Inherits NumericUpDown

    ''' <summary>
    ''' Shown while the control has focus; LightYellow until changed.
    ''' </summary>
    Private m_ActiveControlColor As Color = Color.LightYellow
    Private m_NotActiveControlColor As Color = SystemColors.Window
    ''' <summary>
    ''' When False, both helpers leave BackColor untouched, so the last color applied stays in
    ''' place.
    ''' </summary>
    Private m_ActiveControlColorEnable As Boolean = True

    <Category("Fenvira Extensions")> _
    <Description("The color to display the control when the user activate it")> _
    Public Property Fenvira_ActiveControlColor() As Color
        Get
            Return m_ActiveControlColor
        End Get
        Set(ByVal Value As Color)
            m_ActiveControlColor = Value
        End Set
    End Property

    <Category("Fenvira Extensions")> _
    <Description("The color to display the control when the user deactivate it")> _
    Public Property Fenvira_NotActiveControlColor() As Color
        Get
            Return m_NotActiveControlColor
        End Get
        Set(ByVal Value As Color)
            ' A new inactive color appears only at the next Leave.
            m_NotActiveControlColor = Value
        End Set
    End Property

    <Category("Fenvira Extensions")> _
    <Description("If true, the properties Fenvira_ActiveControlColor and Fenvira_NotActiveControlColor are active")> _
    <DefaultValueAttribute(True)> _
    Public Property Fenvira_ActiveControlColorEnable() As Boolean
        Get
            Return m_ActiveControlColorEnable
        End Get
        Set(ByVal Value As Boolean)
            ' Turning this off while the control has focus keeps the active color, because nothing
            ' repaints the control afterwards.
            m_ActiveControlColorEnable = Value
        End Set
    End Property

    Private Sub Fenvira_ActiveControlColor_Paint()
        If m_ActiveControlColorEnable Then Me.BackColor = Fenvira_ActiveControlColor
    End Sub

    Private Sub Fenvira_NotActiveControlColor_Paint()
        If m_ActiveControlColorEnable Then Me.BackColor = Fenvira_NotActiveControlColor
    End Sub

    ''' <summary>
    ''' A changed Fenvira_ActiveControlColor shows only from the next Enter; setting the property
    ''' does not repaint.
    ''' </summary>
    Private Sub Fenvira_NumericUpDown_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Fenvira_ActiveControlColor_Paint()
    End Sub

    ''' <summary>
    ''' Leave restores the inactive color, which pairs with the Enter handler above.
    ''' </summary>
    Private Sub Fenvira_NumericUpDown_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        Fenvira_NotActiveControlColor_Paint()
    End Sub

End Class
