' Owner-drawn drop-down list of color names, each drawn with a swatch of that color beside its
' name. LoadColors fills the list from the KnownColor values, taking either named non-system
' colors or system colors according to Fenvira_NormalColors; it runs when the control is created
' and again each time that property is set. OnDrawItem paints every entry and records the color of
' whichever entry it draws as selected, which Fenvira_CurrentColor then returns. Enter and Leave
' swap the background color while Fenvira_ActiveControlColorEnable is true.
Option Explicit On
Option Strict On

Imports System.ComponentModel

Public Class Fenvira_ComboBox_ColorsList
    Inherits System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Chooses the list: True (the default) loads named colors that are not system colors, False
    ''' loads only system colors.
    ''' </summary>
    Private varKnown As Boolean = True
    ''' <summary>
    ''' Written only by OnDrawItem, for the entry drawn in the selected state; until then it is the
    ''' default empty Color.
    ''' </summary>
    Private curCollor As Color

    Public Property Fenvira_NormalColors() As Boolean
        Get
            Return varKnown
        End Get
        Set(ByVal Value As Boolean)
            varKnown = Value
            ' LoadColors clears Items first, so setting this property drops the current list and
            ' selection.
            LoadColors()
        End Set
    End Property

    Public ReadOnly Property Fenvira_CurrentColor() As Color
        Get
            Return curCollor
        End Get
    End Property

    Private m_Flat2 As Boolean = False
    Private BorderColor As Color = SystemColors.Window
    Private BoxColor As Color = SystemColors.Control

    Private Sub LoadColors()
        Dim loopvar As Integer = 0
        Me.Items.Clear()

        Dim thiscolor As Color
        Dim loopcolor As KnownColor
        ' GetValues yields every KnownColor value; the loop reads them as Integer and casts each
        ' back to KnownColor.
        Dim arrayKList As Array = [Enum].GetValues(GetType(System.Drawing.KnownColor))
        Dim colorname As String
        For Each val As Integer In arrayKList
            loopcolor = CType(val, KnownColor)
            thiscolor = Color.FromKnownColor(loopcolor)
            colorname = [Enum].GetName(GetType(KnownColor), loopcolor)
            ' Transparent is excluded by comparing enum names, so it never appears in either list.
            If Not loopcolor.GetType().ToString = "" And Not [Enum].GetName(GetType(KnownColor), loopcolor) = [Enum].GetName(GetType(KnownColor), KnownColor.Transparent) Then
                ' Only names without a period are added.
                If InStr(colorname, ".") <= 0 Then
                    If varKnown = True Then
                        ' For example, Red is named and not a system color, so it is listed when
                        ' varKnown is True; Window is a system color, so it is listed only when
                        ' varKnown is False.
                        If thiscolor.IsSystemColor = False And thiscolor.IsNamedColor = True Then Me.Items.Add(colorname)
                    Else
                        If thiscolor.IsSystemColor = True Then Me.Items.Add(colorname)
                    End If
                End If
            End If
        Next
    End Sub

    Protected Overrides Sub OnDrawItem(ByVal e As System.Windows.Forms.DrawItemEventArgs)
        MyBase.OnDrawItem(e)
        ' Index is -1 when there is no item to draw, and the range check keeps Items(e.Index) from
        ' failing.
        If e.Index > -1 And e.Index < Me.Items.Count Then
            Dim myBrush As New SolidBrush(Color.Black)
            Dim myPen As New Pen(Color.Black)

            Dim thisName As String = Me.Items(e.Index).ToString()
            Dim thisRect As Rectangle = e.Bounds
            ' Example: bounds at (0,0) with height 16 give a swatch of (2,2,20,12), so aRect.Right
            ' is 22 and the text begins at x 27.
            Dim aRect As New Rectangle(thisRect.Left + 2, thisRect.Top + 2, 20, thisRect.Height - 4)

            Dim tRect As New Rectangle(aRect.Right + 5, thisRect.Top, thisRect.Right - 3 - (aRect.Right + 5), thisRect.Height - 2)

            ' State is a flags value, so its text contains "selected" whenever the Selected flag
            ' is set together with any other flags.
            If InStr(e.State.ToString().ToLower(), "selected") > 0 Then
                e.Graphics.FillRectangle(SystemBrushes.Highlight, e.Bounds)
                ' The color is rebuilt from the displayed name, and this is the only place
                ' curCollor changes.
                curCollor = Color.FromName(thisName)
            Else
                e.Graphics.FillRectangle(SystemBrushes.Window, e.Bounds)
            End If
            Dim swatchBrush As New SolidBrush(Color.FromName(thisName))
            e.Graphics.FillRectangle(swatchBrush, aRect)
            e.Graphics.DrawRectangle(myPen, aRect)
            e.Graphics.DrawString(thisName, Me.Font, myBrush, tRect.Left, tRect.Top)
            ' The brushes and pen are created on every draw and released here.
            swatchBrush.Dispose()
            myBrush.Dispose()
            myPen.Dispose()
        End If
    End Sub

    Protected Overrides Sub OnCreateControl()
        ' Fills the list once the control is created; later refills come from the
        ' Fenvira_NormalColors setter.
        LoadColors()
    End Sub

    Public Sub New()
        MyBase.New()
        DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ' OwnerDrawFixed routes all item painting through OnDrawItem, and the fixed height of 16
        ' is the height the swatch inset math above assumes.
        DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        ItemHeight = 16
    End Sub

    ''' <summary>
    ''' Background used while the control has focus; the next field holds the background used after
    ''' focus leaves.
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

    <Category("Fenvira Extensions"), DefaultValue(True), Description("If true, the properties Fenvira_ActiveControlColor and Fenvira_NotActiveControlColor are active")> Public Property Fenvira_ActiveControlColorEnable() As Boolean
        Get
            Return m_ActiveControlColorEnable
        End Get
        Set(ByVal Value As Boolean)
            m_ActiveControlColorEnable = Value
        End Set
    End Property

    Private Sub Fenvira_ActiveControlColor_Paint()
        ' When the feature is off, BackColor is left as it is.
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
    ''' Enter and Leave fire as focus moves into and out of the control, which toggles between the
    ''' two colors.
    ''' </summary>
    Private Sub Fenvira_ComboBox_ColorsList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Fenvira_ActiveControlColor_Paint()
    End Sub

    Private Sub Fenvira_ComboBox_ColorsList_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        Fenvira_NotActiveControlColor_Paint()
    End Sub

End Class
