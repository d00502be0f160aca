' Draws one string rotated about the control's centre on a plain user control, with an optional
' one-pixel border. Every property setter stores its field and invalidates, and so does a size
' change. All drawing therefore happens in the Paint handler, which reads the current field values
' on each run. The border is drawn before the coordinate system is moved and turned, so only the
' text rotates.
Imports System.ComponentModel

Public Class Fenvira_Label_Rotated
    Inherits System.Windows.Forms.UserControl

#Region " PROPERTIES AND THEIR VARIABLES "
    ' Angle of rotation of the text
    <Category("Fenvira_Appearance"), Description("Gets or sets the angle of rotation for the label. Use negative numbers for clockwise rotation."), DefaultValue(0)> Private m_Angle As Single = 0
    Public Property Fenvira_Angle() As Single
        Get
            Return m_Angle
        End Get
        Set(ByVal Value As Single)
            m_Angle = Value
            ' Invalidate only queues a repaint. The new angle is applied when the Paint handler
            ' next runs.
            Me.Invalidate()
        End Set
    End Property

    'Text to display
    <Category("Fenvira_Appearance"), Description("Gets or sets the string of data to be displayed in the label.")> Private m_Text As String = ""
    Public Property Fenvira_Text() As String
        Get
            Return m_Text
        End Get
        Set(ByVal Value As String)
            m_Text = Value
            Me.Invalidate()
        End Set
    End Property

    'Horizontal alignment of the text of the Fenvira_Label_Rotated
    <Category("Fenvira_Appearance"), Description("Gets or sets the Alignment of the text in the FenviraRotatedLabel."), DefaultValue(StringAlignment.Center)> Private m_Align As StringAlignment = StringAlignment.Center
    Public Property Fenvira_Alignment() As StringAlignment
        Get
            Return m_Align
        End Get
        Set(ByVal Value As StringAlignment)
            m_Align = Value
            Me.Invalidate()
        End Set
    End Property

    'Shows a border or not
    <Category("Fenvira_Appearance"), Description("Gets or sets the visibility of the label's border."), DefaultValue(False)> Private m_Border As Boolean = False
    Public Property Fenvira_Border() As Boolean
        Get
            Return m_Border
        End Get
        Set(ByVal Value As Boolean)
            m_Border = Value
            Me.Invalidate()
        End Set
    End Property

    'Colour of the border
    <Category("Fenvira_Appearance"), Description("Gets or sets the color of the FenviraRotatedLabel's border.")> Private m_BorderColor As Color = SystemColors.ControlText
    Public Property Fenvira_BorderColor() As Color
        Get
            Return Me.m_BorderColor
        End Get
        Set(ByVal Value As Color)
            Me.m_BorderColor = Value
            Me.Invalidate()
        End Set
    End Property

    'Colour of the text
    <Category("Fenvira_Appearance"), Description("Gets or sets the color of the FenviraRotatedLabel's text.")> Private m_TextColor As Color = SystemColors.ControlText
    Public Property Fenvira_TextColor() As Color
        Get
            Return Me.m_TextColor
        End Get
        Set(ByVal Value As Color)
            Me.m_TextColor = Value
            Me.Invalidate()
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The text is anchored at the control's centre, so a resize moves that point and the whole
    ''' control must be repainted.
    ''' </summary>
    Private Sub FenviraRotatedLabel_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        Me.Invalidate()
    End Sub

    Private Sub FenviraRotatedLabel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' NoClip lets text that overruns its layout area still be drawn. Vertical centring puts
        ' the middle of the text's line on the rotation point.
        Dim sFormat As New StringFormat(StringFormatFlags.NoClip)
        sFormat.Alignment = m_Align
        sFormat.LineAlignment = StringAlignment.Center

        Dim g As Graphics = e.Graphics
        Dim BackBrush As New SolidBrush(Me.BackColor)
        ' Only the area Windows asked to repaint is cleared, using the current BackColor.
        g.FillRectangle(BackBrush, e.ClipRectangle)
        BackBrush.Dispose()

        If (m_Border = True) Then
            ' All four sides use the same colour, a width of 1 and the solid style.
            ControlPaint.DrawBorder(g, Me.DisplayRectangle, m_BorderColor, 1, ButtonBorderStyle.Solid, m_BorderColor, 1, ButtonBorderStyle.Solid, m_BorderColor, 1, ButtonBorderStyle.Solid, m_BorderColor, 1, ButtonBorderStyle.Solid)
        End If

        ' Moves the origin to the centre. With Alignment Center the string is centred on that
        ' point, Near makes it start there, and Far makes it end there.
        g.TranslateTransform(Me.Size.Width / 2, Me.Size.Height / 2)
        ' With the downward y axis, GDI+ turns positive angles clockwise on screen. Negating the
        ' angle makes a positive Fenvira_Angle turn counter-clockwise, so 90 makes the text read
        ' bottom to top.
        g.RotateTransform(-m_Angle)
        Dim TextBrush As New SolidBrush(Me.m_TextColor)
        ' The text is drawn at the translated origin (0, 0), which is also the point the rotation
        ' turns about.
        g.DrawString(m_Text, Me.Font, TextBrush, 0, 0, sFormat)
        TextBrush.Dispose()
        sFormat.Dispose()
    End Sub

End Class
