' Fills the grid of element buttons with labels and a text box with element information, and
' filters keystrokes typed into the scroll text box. Each fill creates a new PTable instance and
' asks it for data. PT_LabelTable has PTable fill a 119-slot array, then copies slots 1 to 118
' onto buttons bPT1 to bPT118, leaving slot 0 unused. PT_Info asks PTable for the text of one
' entry chosen by a Byte. Every method sends exceptions to HandleException instead of letting them
' escape the event handler.
Partial Public Class frmPeriodicTableOfTheElements
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only backspace (8), period (46), caret (94) and the digits (48 to 57) get through; for
    ''' example "5" (53) matches the digit range, while "a" (97) falls to Case Else and is dropped.
    ''' </summary>
    Private Sub PT_txtScroll_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PT_txtScroll.KeyPress 'for any such entry, like amounts and weights
        Try
            Select Case Asc(e.KeyChar)
                ' An empty Case accepts the key, because matching it ends the Select without
                ' setting e.Handled.
                Case 8
                Case 46
                Case 94
                Case 48 To 57     '0 to 9; the exact range depends on the case
                Case Else
                    ' Setting Handled to True stops the character from reaching the text box.
                    e.Handled = True        'eat the keys that are not wanted
            End Select
        Catch ex As Exception
            Call HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Type has no declared type, so it is passed on as an Object, and GetList_ELabels decides
    ''' which label set it stands for.
    ''' </summary>
    Private Sub PT_LabelTable(ByVal Type)
        Try
            ' The upper bound of 118 gives indices 0 to 118, so atomic number n can index slot n
            ' directly.
            Dim PLabel(118) As Object
            Dim X As New PTable
            ' The array is a reference type, so values GetList_ELabels writes into its elements
            ' are visible here.
            X.GetList_ELabels(PLabel, Type)

            ' Each button takes the slot with its own number, so any button added or renumbered
            ' needs a matching line here.
            bPT1.Text = PLabel(1)
            bPT2.Text = PLabel(2)
            bPT3.Text = PLabel(3)
            bPT4.Text = PLabel(4)
            bPT5.Text = PLabel(5)
            bPT6.Text = PLabel(6)
            bPT7.Text = PLabel(7)
            bPT8.Text = PLabel(8)
            bPT9.Text = PLabel(9)
            bPT10.Text = PLabel(10)

            bPT11.Text = PLabel(11)
            bPT12.Text = PLabel(12)
            bPT13.Text = PLabel(13)
            bPT14.Text = PLabel(14)
            bPT15.Text = PLabel(15)
            bPT16.Text = PLabel(16)
            bPT17.Text = PLabel(17)
            bPT18.Text = PLabel(18)
            bPT19.Text = PLabel(19)
            bPT20.Text = PLabel(20)

            bPT21.Text = PLabel(21)
            bPT22.Text = PLabel(22)
            bPT23.Text = PLabel(23)
            bPT24.Text = PLabel(24)
            bPT25.Text = PLabel(25)
            bPT26.Text = PLabel(26)
            bPT27.Text = PLabel(27)
            bPT28.Text = PLabel(28)
            bPT29.Text = PLabel(29)
            bPT30.Text = PLabel(30)

            bPT31.Text = PLabel(31)
            bPT32.Text = PLabel(32)
            bPT33.Text = PLabel(33)
            bPT34.Text = PLabel(34)
            bPT35.Text = PLabel(35)
            bPT36.Text = PLabel(36)
            bPT37.Text = PLabel(37)
            bPT38.Text = PLabel(38)
            bPT39.Text = PLabel(39)
            bPT40.Text = PLabel(40)

            bPT41.Text = PLabel(41)
            bPT42.Text = PLabel(42)
            bPT43.Text = PLabel(43)
            bPT44.Text = PLabel(44)
            bPT45.Text = PLabel(45)
            bPT46.Text = PLabel(46)
            bPT47.Text = PLabel(47)
            bPT48.Text = PLabel(48)
            bPT49.Text = PLabel(49)
            bPT50.Text = PLabel(50)

            bPT51.Text = PLabel(51)
            bPT52.Text = PLabel(52)
            bPT53.Text = PLabel(53)
            bPT54.Text = PLabel(54)
            bPT55.Text = PLabel(55)
            bPT56.Text = PLabel(56)
            bPT57.Text = PLabel(57)
            bPT58.Text = PLabel(58)
            bPT59.Text = PLabel(59)
            bPT60.Text = PLabel(60)

            bPT61.Text = PLabel(61)
            bPT62.Text = PLabel(62)
            bPT63.Text = PLabel(63)
            bPT64.Text = PLabel(64)
            bPT65.Text = PLabel(65)
            bPT66.Text = PLabel(66)
            bPT67.Text = PLabel(67)
            bPT68.Text = PLabel(68)
            bPT69.Text = PLabel(69)
            bPT70.Text = PLabel(70)

            bPT71.Text = PLabel(71)
            bPT72.Text = PLabel(72)
            bPT73.Text = PLabel(73)
            bPT74.Text = PLabel(74)
            bPT75.Text = PLabel(75)
            bPT76.Text = PLabel(76)
            bPT77.Text = PLabel(77)
            bPT78.Text = PLabel(78)
            bPT79.Text = PLabel(79)
            bPT80.Text = PLabel(80)

            bPT81.Text = PLabel(81)
            bPT82.Text = PLabel(82)
            bPT83.Text = PLabel(83)
            bPT84.Text = PLabel(84)
            bPT85.Text = PLabel(85)
            bPT86.Text = PLabel(86)
            bPT87.Text = PLabel(87)
            bPT88.Text = PLabel(88)
            bPT89.Text = PLabel(89)
            bPT90.Text = PLabel(90)

            bPT91.Text = PLabel(91)
            bPT92.Text = PLabel(92)
            bPT93.Text = PLabel(93)
            bPT94.Text = PLabel(94)
            bPT95.Text = PLabel(95)
            bPT96.Text = PLabel(96)
            bPT97.Text = PLabel(97)
            bPT98.Text = PLabel(98)
            bPT99.Text = PLabel(99)
            bPT100.Text = PLabel(100)

            bPT101.Text = PLabel(101)
            bPT102.Text = PLabel(102)
            bPT103.Text = PLabel(103)
            bPT104.Text = PLabel(104)
            bPT105.Text = PLabel(105)
            bPT106.Text = PLabel(106)
            bPT107.Text = PLabel(107)
            bPT108.Text = PLabel(108)
            bPT109.Text = PLabel(109)
            bPT110.Text = PLabel(110)

            bPT111.Text = PLabel(111)
            bPT112.Text = PLabel(112)
            bPT113.Text = PLabel(113)
            bPT114.Text = PLabel(114)
            bPT115.Text = PLabel(115)
            bPT116.Text = PLabel(116)
            bPT117.Text = PLabel(117)
            bPT118.Text = PLabel(118)

        Catch ex As Exception
            ' An exception in any assignment skips the ones after it, so buttons already set keep
            ' their new labels while the rest keep their old ones.
            Call HandleException(ex)
        End Try
    End Sub

    Private Sub PT_Info(ByVal T As Byte)
        Try
            Dim X As New PTable
            ' The returned text replaces the whole contents of TextBox1; T is a Byte, so only
            ' entries 0 to 255 can be requested.
            TextBox1.Text = X.GetList_Info(T)
        Catch ex As Exception
            Call HandleException(ex)
        End Try
    End Sub

End Class
