Option Explicit On
Option Strict On

Imports System.ComponentModel


' ********************************************************************************************************************************************************************************
' The Fenvira_ComboBox_FontsList object is created: December, 2nd 2001
' ********************************************************************************************************************************************************************************
''' <summary>
''' Drop-down of installed font families, each entry drawn in its own font. Picking an entry changes
''' this control's own Font, and the background colour switches on Enter and Leave.
''' </summary>
Public Class Fenvira_ComboBox_FontsList
    Inherits System.Windows.Forms.ComboBox

    ''' <summary>
    ''' True from construction until the first mouse-up or mouse-leave. While it is set, selection
    ''' changes do not touch Font, so a selection made by code or keyboard before any mouse use
    ''' keeps the original font.
    ''' </summary>
    Private Loading As Boolean
    Private m_ActiveControlColor As Color = Color.LightYellow
    Private m_NotActiveControlColor As Color = SystemColors.Window
    Private m_ActiveControlColorEnable As Boolean = True

    Public Sub New()
        MyBase.New()
        ' OwnerDrawFixed is what routes painting through OnDrawItem. DropDownList keeps Text equal
        ' to an item name, which OnSelectedIndexChanged turns into a Font.
        DrawMode = DrawMode.OwnerDrawFixed
        Text = ""
        DropDownStyle = ComboBoxStyle.DropDownList
        LoadFonts()
    End Sub

    ''' <summary>
    ''' Adds one item per family that offers a Regular style; other families are skipped. Items are
    ''' never cleared here, so calling it again would list every family twice.
    ''' </summary>
    Private Sub LoadFonts()
        Loading = True

        Dim conv As New FontConverter()

        Try
            ' Get the installed fonts from the FontFamily class
            Dim ff As FontFamily
            ' On an exception the loop stops, the items added so far stay, and a message box is
            ' shown during construction.
            For Each ff In FontFamily.Families

                ' Create a new ComboBox item
                Dim item As New ComboBoxFontItem()

                ' Determine if the Font Family uses the regular style
                If ff.IsStyleAvailable(FontStyle.Regular) Then
                    ' Text is what ToString returns, so it becomes the combo's Text and the name
                    ' parsed on selection.
                    item.Text = ff.Name
                    ' Set the Font of the combo box item to the font family it displays 
                    item.Font = CType(conv.ConvertFromString(ff.Name), Font)

                    ' Add the item to the combo box
                    Items.Add(item)
                End If
            Next ff

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Paints each entry in its own font at the top-left of its bounds, before the base call.
    ''' </summary>
    Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
        e.DrawBackground()
        e.DrawFocusRectangle()

        Dim ComboItem As New ComboBoxFontItem
        ' Declare a Rectangle structure to set it to the bounds of the item being painted
        Dim NewRec As New Rectangle

        ' Set Rectangle structure bounds to size of the current item being painted 
        NewRec = e.Bounds
        Dim TextBrush As New SolidBrush(e.ForeColor)

        ' An index of -1 makes Items(e.Index) throw, and an item that is not a ComboBoxFontItem
        ' fails the CType. Both cases fall to the Catch.
        Try
            ' Obtain a reference to the item being painted
            ComboItem = CType(Items(e.Index), ComboBoxFontItem)

            ' Paint the text for the item in the combobox using the font of the item
            e.Graphics.DrawString(ComboItem.Text, ComboItem.Font, TextBrush, NewRec.Left, NewRec.Top)

        Catch ex As Exception
            ' Paint the item at index position of the control in the control's font, or if
            ' there are no items in the combobox, then paint the Text property of the control 
            ' with the control's font

            If e.Index <> -1 Then
                ' Items of another type land here and show their index number, not their text.
                e.Graphics.DrawString(e.Index.ToString, e.Font, TextBrush, NewRec.Left, NewRec.Top)
            Else
                ' Index -1 is the edit portion with no item, so the control's Text is drawn in the
                ' control's font.
                e.Graphics.DrawString(Text, e.Font, TextBrush, NewRec.Left, NewRec.Top)
            End If
        End Try
        TextBrush.Dispose()

        ' Called after custom painting, so DrawItem handlers draw on top of it.
        MyBase.OnDrawItem(e)
    End Sub

    ''' <summary>
    ''' Either mouse event ends the loading phase; after that, selection changes apply the font.
    ''' </summary>
    Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)
        Loading = False
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        Loading = False
        MyBase.OnMouseUp(e)
    End Sub

    ''' <summary>
    ''' The base method is not called, so SelectedIndexChanged is not raised to handlers by this
    ''' override.
    ''' </summary>
    Protected Overrides Sub OnSelectedIndexChanged(ByVal e As System.EventArgs)
        Try
            If Not Loading Then
                Dim conv As New FontConverter()
                ' FontConverter parses the family name, for example "Arial", into a Font. If
                ' parsing fails, a message box appears and Font stays as it was.
                MyBase.Font = CType(conv.ConvertFromString(Text), Font)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pairs a display name with the font it is drawn in. ToString returns the name.
    ''' </summary>
    Private Class ComboBoxFontItem
        Private _text As String
        Private _SelFont As Font

        Public Property Text() As String
            Get
                Return _text
            End Get
            Set(ByVal Value As String)
                _text = Value
            End Set
        End Property

        Public Property Font() As Font
            Get
                Return _SelFont
            End Get
            Set(ByVal Value As Font)
                _SelFont = Value
            End Set
        End Property

        Public Sub New()
            _text = ""
        End Sub

        Public Sub New(ByVal text As String)
            _text = text
        End Sub

        Public Sub New(ByVal text As String, ByVal imageIndex As Integer, ByVal AltValue As String)
            _text = text
        End Sub

        Public Overrides Function ToString() As String
            Return _text
        End Function
    End Class

    ''' <summary>
    ''' Only stored here; the new colour shows at the next Enter or Leave.
    ''' </summary>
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
    ''' When false, Enter and Leave leave BackColor as it is. Turning it off while focused keeps the
    ''' active colour.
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
    ''' Enter paints the active colour and Leave paints the inactive one, through MyBase.BackColor.
    ''' </summary>
    Private Sub Fenvira_ComboBox_FontsList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Fenvira_ActiveControlColor_Paint()
    End Sub

    Private Sub Fenvira_ComboBox_FontsList_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        Fenvira_NotActiveControlColor_Paint()
    End Sub

End Class
