' Displays a grid of element buttons along with a colouring-mode list, a vertical scroll bar and a
' numeric label. On load it sets the localized captions, puts the buttons in letter mode and fills
' the mode list. Choosing a mode calls PT_ScrollBarEdit. Moving the scroll bar writes a number
' into PT_txtScroll, and both the scroll handler and that label's text change lead to
' PT_ColorTable. Clicking any element button reads the button's Tag as the element number and
' passes it to PTable.GetList_EData and PT_Info, while the label toggle keeps its current mode
' only in the caption of bPT1.
Partial Public Class frmPeriodicTableOfTheElements
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each element button is declared WithEvents so that the long Handles clause on
    ''' PT_Buttons_Click can attach one shared handler to all of them.
    ''' </summary>
    Friend WithEvents bPT2 As LanbeTec.JalvoNia
    Friend WithEvents bPT3 As LanbeTec.JalvoNia
    Friend WithEvents bPT4 As LanbeTec.JalvoNia
    Friend WithEvents bPT5 As LanbeTec.JalvoNia
    Friend WithEvents bPT6 As LanbeTec.JalvoNia
    Friend WithEvents bPT7 As LanbeTec.JalvoNia
    Friend WithEvents bPT8 As LanbeTec.JalvoNia
    Friend WithEvents bPT9 As LanbeTec.JalvoNia
    Friend WithEvents bPT10 As LanbeTec.JalvoNia
    Friend WithEvents bPT11 As LanbeTec.JalvoNia
    Friend WithEvents bPT12 As LanbeTec.JalvoNia
    Friend WithEvents bPT13 As LanbeTec.JalvoNia
    Friend WithEvents bPT14 As LanbeTec.JalvoNia
    Friend WithEvents bPT15 As LanbeTec.JalvoNia
    Friend WithEvents bPT16 As LanbeTec.JalvoNia
    Friend WithEvents bPT17 As LanbeTec.JalvoNia
    Friend WithEvents bPT18 As LanbeTec.JalvoNia
    Friend WithEvents bPT19 As LanbeTec.JalvoNia
    Friend WithEvents bPT20 As LanbeTec.JalvoNia
    Friend WithEvents bPT21 As LanbeTec.JalvoNia
    Friend WithEvents bPT22 As LanbeTec.JalvoNia
    Friend WithEvents bPT23 As LanbeTec.JalvoNia
    Friend WithEvents bPT24 As LanbeTec.JalvoNia
    Friend WithEvents bPT25 As LanbeTec.JalvoNia
    Friend WithEvents bPT26 As LanbeTec.JalvoNia
    Friend WithEvents bPT27 As LanbeTec.JalvoNia
    Friend WithEvents bPT28 As LanbeTec.JalvoNia
    Friend WithEvents bPT29 As LanbeTec.JalvoNia
    Friend WithEvents bPT30 As LanbeTec.JalvoNia
    Friend WithEvents bPT31 As LanbeTec.JalvoNia
    Friend WithEvents bPT32 As LanbeTec.JalvoNia
    Friend WithEvents bPT33 As LanbeTec.JalvoNia
    Friend WithEvents bPT34 As LanbeTec.JalvoNia
    Friend WithEvents bPT35 As LanbeTec.JalvoNia
    Friend WithEvents bPT36 As LanbeTec.JalvoNia
    Friend WithEvents bPT37 As LanbeTec.JalvoNia
    Friend WithEvents bPT38 As LanbeTec.JalvoNia
    Friend WithEvents bPT39 As LanbeTec.JalvoNia
    Friend WithEvents bPT40 As LanbeTec.JalvoNia
    Friend WithEvents bPT41 As LanbeTec.JalvoNia
    Friend WithEvents bPT42 As LanbeTec.JalvoNia
    Friend WithEvents bPT43 As LanbeTec.JalvoNia
    ''' <summary>
    ''' Holds the number derived from PT_ScrollBar; its text is the output of the scroll handler and
    ''' also the input that triggers recolouring.
    ''' </summary>
    Friend WithEvents PT_txtScroll As LanbeTec.Fenvira_Label
    Friend WithEvents cbo_Colors As LanbeTec.Fenvira_ComboBox
    Friend WithEvents PT_ScrollBar As LanbeTec.Fenvira_VScrollBar
    Friend WithEvents TextBox1 As LanbeTec.Fenvira_TextBox

#Region "Periodic Table Of The Elements"

    ''' <summary>
    ''' Every step sits inside Try, so a failing caption or list setup goes to HandleException
    ''' instead of stopping the form from loading.
    ''' </summary>
    Private Sub frmPeriodicTable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Me.Text = GetText("Periodic Table Of The Elements", "Περιοδικός Πίνακας Χημικών Στοιχείων")

            ' Starts in letter mode, which PT_btnLabels_Click later detects by bPT1 reading "H".
            PT_LabelTable("Letter")

            ' Items are added in a fixed order, so index 0 is None, 1 Group, 2 Phase and 3
            ' Density, whichever language GetText returns.
            cbo_Colors.Items.Add(GetText("None", "Κανένα"))
            cbo_Colors.Items.Add(GetText("Group", "Ομάδα"))
            cbo_Colors.Items.Add(GetText("Phase", "Φάση"))
            cbo_Colors.Items.Add(GetText("Density", "Πυκνότητα"))
            ' Selecting index 0 starts the form in the None mode.
            cbo_Colors.SelectedIndex = 0

        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' One handler serves all element buttons, and the only way it knows which element was clicked
    ''' is the sender's Tag.
    ''' </summary>
    Private Sub PT_Buttons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPT1.Click, bPT2.Click, bPT3.Click, _
    bPT4.Click, bPT5.Click, bPT6.Click, bPT7.Click, bPT8.Click, bPT9.Click, bPT10.Click, bPT11.Click, bPT12.Click, bPT13.Click, bPT14.Click, _
    bPT15.Click, bPT16.Click, bPT17.Click, bPT18.Click, bPT19.Click, bPT20.Click, bPT21.Click, bPT22.Click, bPT23.Click, bPT24.Click,
    bPT25.Click, bPT26.Click, bPT27.Click, bPT28.Click, bPT29.Click, bPT30.Click, bPT31.Click, bPT32.Click, bPT33.Click, bPT34.Click,
    bPT35.Click, bPT36.Click, bPT37.Click, bPT38.Click, bPT39.Click, bPT40.Click, bPT41.Click, bPT42.Click, bPT43.Click, bPT44.Click,
    bPT45.Click, bPT46.Click, bPT47.Click, bPT48.Click, bPT49.Click, bPT50.Click, bPT51.Click, bPT52.Click, bPT53.Click, bPT54.Click,
    bPT55.Click, bPT56.Click, bPT57.Click, bPT58.Click, bPT59.Click, bPT60.Click, bPT61.Click, bPT62.Click, bPT63.Click, bPT64.Click,
    bPT65.Click, bPT66.Click, bPT67.Click, bPT68.Click, bPT69.Click, bPT70.Click, bPT71.Click, bPT72.Click, bPT73.Click, bPT74.Click,
    bPT75.Click, bPT76.Click, bPT77.Click, bPT78.Click, bPT79.Click, bPT80.Click, bPT81.Click, bPT82.Click, bPT83.Click, bPT84.Click,
    bPT85.Click, bPT86.Click, bPT87.Click, bPT88.Click, bPT89.Click, bPT90.Click, bPT91.Click, bPT92.Click, bPT93.Click, bPT94.Click,
    bPT95.Click, bPT96.Click, bPT97.Click, bPT98.Click, bPT99.Click, bPT100.Click, bPT101.Click, bPT102.Click, bPT103.Click, bPT104.Click,
    bPT105.Click, bPT106.Click, bPT107.Click, bPT108.Click, bPT109.Click, bPT110.Click, bPT111.Click, bPT112.Click, bPT113.Click, bPT114.Click,
    bPT115.Click, bPT116.Click, bPT117.Click, bPT118.Click

        Try

            Dim btn As Control
            btn = sender
            Dim n As Byte
            ' Tag is converted implicitly to Byte, so it must hold a value from 0 to 255; anything
            ' else throws and is passed to HandleException.
            n = btn.Tag

            ' With VB upper bounds these arrays hold 11 and 21 slots; arrays are reference types,
            ' so GetList_EData can fill their slots in place.
            Dim EInfoArr(10) As Object
            Dim EColorArr(20) As Object

            Dim p As New PTable
            p.GetList_EData(EInfoArr, EColorArr, btn.Tag)

            PT_Info(n)

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Private Sub PT_ScrollBar_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles PT_ScrollBar.Scroll

        Dim tmp As Double
        tmp = PT_txtScroll.Text

        ' Inverts the bar so the top gives the largest number: with Maximum 100 and Value 0 the
        ' label shows 100, and with Value 30 it shows 70.
        PT_txtScroll.Text = PT_ScrollBar.Maximum - PT_ScrollBar.Value
        PT_ColorTable()

    End Sub

    Private Sub PT_btnLabels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT_btnLabels.Click

        Try

            ' The first button's caption is the only mode flag: "H" means letters are showing, so
            ' the table switches to numbers and the toggle reads N; any other caption switches
            ' back to letters and the toggle reads L.
            If bPT1.Text = "H" Then
                PT_btnLabels.Text = "N"
                PT_LabelTable("Number")
            Else
                PT_btnLabels.Text = "L"
                PT_LabelTable("Letter")
            End If


        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

    Private Sub PT_txtScroll_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT_txtScroll.TextChanged

        Try

            ' Empty and non-numeric text are ignored, so clearing or partly typing a value does
            ' not recolour the table.
            If PT_txtScroll.Text = "" Then Exit Sub

            If IsNumeric(PT_txtScroll.Text) Then
                PT_ColorTable()
            End If

        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Changing the colouring mode reconfigures the scroll bar through PT_ScrollBarEdit; any error
    ''' raised there goes to HandleException.
    ''' </summary>
    Private Sub cbo_Colors_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_Colors.SelectedIndexChanged
        Try
            PT_ScrollBarEdit()

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

#End Region

End Class
