' Colours the element buttons of a periodic table and sets up the legend and threshold controls
' for the colouring mode picked in cbo_Colors. PT_ScrollBarEdit clears the legend and the
' threshold text. It then gives the scroll bar, unit label and legend the range, texts and
' swatches of mode 1, 2 or 3, and ends by calling PT_ColorTable. PT_ColorTable turns the selected
' index into a mode text and passes it, with the whole-number threshold, to
' PTable.GetList_EColors. It then paints buttons bPT1 to bPT118 from the returned slots.
' PTable.GetList_EData loads Elements.txt into a per-instance table on first demand and copies one
' element's texts and values out to the caller. NumCheck reports whether a value converts to
' Double.
Partial Public Class frmPeriodicTableOfTheElements
    Inherits System.Windows.Forms.Form

#Region " PeriodicTable "
    ''' <summary>
    ''' Colours the element buttons for the chosen mode and threshold.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PT_ColorTable()
        ' A non-numeric threshold text, or any other failure, goes to HandleException; buttons not
        ' yet reached keep their earlier colours.
        Try
            ' CDbl reads the text in the current culture, and empty or non-numeric text throws
            ' before any button changes.
            Dim nValue As Double = CDbl(PT_txtScroll.Text)
            ' The upper bound is 118, so there are 119 untyped slots; slot 0 is never read, and
            ' slot n belongs to button bPTn.
            Dim DataStore(118) '0 to 118
            ' A fresh PTable on each pass, so its per-instance table starts empty every time this
            ' runs.
            Dim nTable As New PTable
            Dim nColor As String

            ' The mode is passed as the GetText result for each pair rather than as the index, so
            ' the receiving code sees whatever that call returns.
            If cbo_Colors.SelectedIndex = 0 Then
                nColor = GetText("None", "Κανένα")
            ElseIf cbo_Colors.SelectedIndex = 1 Then
                nColor = GetText("Group", "Ομάδα")
            ElseIf cbo_Colors.SelectedIndex = 2 Then
                nColor = GetText("Phase", "Φάση")
            ElseIf cbo_Colors.SelectedIndex = 3 Then
                nColor = GetText("Density", "Πυκνότητα")
            Else
                ' No selection (index -1) or an unknown index leaves every button as it was.
                Exit Sub
            End If

            ' CInt rounds to the nearest whole number, with halves going to the even neighbour:
            ' 24.5 becomes 24 and 25.5 becomes 26.
            nTable.GetList_EColors(DataStore, nColor, CInt(nValue))

            ' FromOle reads each slot as an OLE colour, which holds blue, green and red bytes from
            ' high to low. A slot left Nothing converts to 0 and paints black.
            bPT1.BackColor = ColorTranslator.FromOle(DataStore(1))
            bPT2.BackColor = ColorTranslator.FromOle(DataStore(2))
            bPT3.BackColor = ColorTranslator.FromOle(DataStore(3))
            bPT4.BackColor = ColorTranslator.FromOle(DataStore(4))
            bPT5.BackColor = ColorTranslator.FromOle(DataStore(5))
            bPT6.BackColor = ColorTranslator.FromOle(DataStore(6))
            bPT7.BackColor = ColorTranslator.FromOle(DataStore(7))
            bPT8.BackColor = ColorTranslator.FromOle(DataStore(8))
            bPT9.BackColor = ColorTranslator.FromOle(DataStore(9))
            bPT10.BackColor = ColorTranslator.FromOle(DataStore(10))
            bPT11.BackColor = ColorTranslator.FromOle(DataStore(11))
            bPT12.BackColor = ColorTranslator.FromOle(DataStore(12))
            bPT13.BackColor = ColorTranslator.FromOle(DataStore(13))
            bPT14.BackColor = ColorTranslator.FromOle(DataStore(14))
            bPT15.BackColor = ColorTranslator.FromOle(DataStore(15))
            bPT16.BackColor = ColorTranslator.FromOle(DataStore(16))
            bPT17.BackColor = ColorTranslator.FromOle(DataStore(17))
            bPT18.BackColor = ColorTranslator.FromOle(DataStore(18))
            bPT19.BackColor = ColorTranslator.FromOle(DataStore(19))
            bPT20.BackColor = ColorTranslator.FromOle(DataStore(20))
            bPT21.BackColor = ColorTranslator.FromOle(DataStore(21))
            bPT22.BackColor = ColorTranslator.FromOle(DataStore(22))
            bPT23.BackColor = ColorTranslator.FromOle(DataStore(23))
            bPT24.BackColor = ColorTranslator.FromOle(DataStore(24))
            bPT25.BackColor = ColorTranslator.FromOle(DataStore(25))
            bPT26.BackColor = ColorTranslator.FromOle(DataStore(26))
            bPT27.BackColor = ColorTranslator.FromOle(DataStore(27))
            bPT28.BackColor = ColorTranslator.FromOle(DataStore(28))
            bPT29.BackColor = ColorTranslator.FromOle(DataStore(29))
            bPT30.BackColor = ColorTranslator.FromOle(DataStore(30))
            bPT31.BackColor = ColorTranslator.FromOle(DataStore(31))
            bPT32.BackColor = ColorTranslator.FromOle(DataStore(32))
            bPT33.BackColor = ColorTranslator.FromOle(DataStore(33))
            bPT34.BackColor = ColorTranslator.FromOle(DataStore(34))
            bPT35.BackColor = ColorTranslator.FromOle(DataStore(35))
            bPT36.BackColor = ColorTranslator.FromOle(DataStore(36))
            bPT37.BackColor = ColorTranslator.FromOle(DataStore(37))
            bPT38.BackColor = ColorTranslator.FromOle(DataStore(38))
            bPT39.BackColor = ColorTranslator.FromOle(DataStore(39))
            bPT40.BackColor = ColorTranslator.FromOle(DataStore(40))
            bPT41.BackColor = ColorTranslator.FromOle(DataStore(41))
            bPT42.BackColor = ColorTranslator.FromOle(DataStore(42))
            bPT43.BackColor = ColorTranslator.FromOle(DataStore(43))
            bPT44.BackColor = ColorTranslator.FromOle(DataStore(44))
            bPT45.BackColor = ColorTranslator.FromOle(DataStore(45))
            bPT46.BackColor = ColorTranslator.FromOle(DataStore(46))
            bPT47.BackColor = ColorTranslator.FromOle(DataStore(47))
            bPT48.BackColor = ColorTranslator.FromOle(DataStore(48))
            bPT49.BackColor = ColorTranslator.FromOle(DataStore(49))
            bPT50.BackColor = ColorTranslator.FromOle(DataStore(50))
            bPT51.BackColor = ColorTranslator.FromOle(DataStore(51))
            bPT52.BackColor = ColorTranslator.FromOle(DataStore(52))
            bPT53.BackColor = ColorTranslator.FromOle(DataStore(53))
            bPT54.BackColor = ColorTranslator.FromOle(DataStore(54))
            bPT55.BackColor = ColorTranslator.FromOle(DataStore(55))
            bPT56.BackColor = ColorTranslator.FromOle(DataStore(56))
            bPT57.BackColor = ColorTranslator.FromOle(DataStore(57))
            bPT58.BackColor = ColorTranslator.FromOle(DataStore(58))
            bPT59.BackColor = ColorTranslator.FromOle(DataStore(59))
            bPT60.BackColor = ColorTranslator.FromOle(DataStore(60))
            bPT61.BackColor = ColorTranslator.FromOle(DataStore(61))
            bPT62.BackColor = ColorTranslator.FromOle(DataStore(62))
            bPT63.BackColor = ColorTranslator.FromOle(DataStore(63))
            bPT64.BackColor = ColorTranslator.FromOle(DataStore(64))
            bPT65.BackColor = ColorTranslator.FromOle(DataStore(65))
            bPT66.BackColor = ColorTranslator.FromOle(DataStore(66))
            bPT67.BackColor = ColorTranslator.FromOle(DataStore(67))
            bPT68.BackColor = ColorTranslator.FromOle(DataStore(68))
            bPT69.BackColor = ColorTranslator.FromOle(DataStore(69))
            bPT70.BackColor = ColorTranslator.FromOle(DataStore(70))
            bPT71.BackColor = ColorTranslator.FromOle(DataStore(71))
            bPT72.BackColor = ColorTranslator.FromOle(DataStore(72))
            bPT73.BackColor = ColorTranslator.FromOle(DataStore(73))
            bPT74.BackColor = ColorTranslator.FromOle(DataStore(74))
            bPT75.BackColor = ColorTranslator.FromOle(DataStore(75))
            bPT76.BackColor = ColorTranslator.FromOle(DataStore(76))
            bPT77.BackColor = ColorTranslator.FromOle(DataStore(77))
            bPT78.BackColor = ColorTranslator.FromOle(DataStore(78))
            bPT79.BackColor = ColorTranslator.FromOle(DataStore(79))
            bPT80.BackColor = ColorTranslator.FromOle(DataStore(80))
            bPT81.BackColor = ColorTranslator.FromOle(DataStore(81))
            bPT82.BackColor = ColorTranslator.FromOle(DataStore(82))
            bPT83.BackColor = ColorTranslator.FromOle(DataStore(83))
            bPT84.BackColor = ColorTranslator.FromOle(DataStore(84))
            bPT85.BackColor = ColorTranslator.FromOle(DataStore(85))
            bPT86.BackColor = ColorTranslator.FromOle(DataStore(86))
            bPT87.BackColor = ColorTranslator.FromOle(DataStore(87))
            bPT88.BackColor = ColorTranslator.FromOle(DataStore(88))
            bPT89.BackColor = ColorTranslator.FromOle(DataStore(89))
            bPT90.BackColor = ColorTranslator.FromOle(DataStore(90))
            bPT91.BackColor = ColorTranslator.FromOle(DataStore(91))
            bPT92.BackColor = ColorTranslator.FromOle(DataStore(92))
            bPT93.BackColor = ColorTranslator.FromOle(DataStore(93))
            bPT94.BackColor = ColorTranslator.FromOle(DataStore(94))
            bPT95.BackColor = ColorTranslator.FromOle(DataStore(95))
            bPT96.BackColor = ColorTranslator.FromOle(DataStore(96))
            bPT97.BackColor = ColorTranslator.FromOle(DataStore(97))
            bPT98.BackColor = ColorTranslator.FromOle(DataStore(98))
            bPT99.BackColor = ColorTranslator.FromOle(DataStore(99))
            bPT100.BackColor = ColorTranslator.FromOle(DataStore(100))
            bPT101.BackColor = ColorTranslator.FromOle(DataStore(101))
            bPT102.BackColor = ColorTranslator.FromOle(DataStore(102))
            bPT103.BackColor = ColorTranslator.FromOle(DataStore(103))
            bPT104.BackColor = ColorTranslator.FromOle(DataStore(104))
            bPT105.BackColor = ColorTranslator.FromOle(DataStore(105))
            bPT106.BackColor = ColorTranslator.FromOle(DataStore(106))
            bPT107.BackColor = ColorTranslator.FromOle(DataStore(107))
            bPT108.BackColor = ColorTranslator.FromOle(DataStore(108))
            bPT109.BackColor = ColorTranslator.FromOle(DataStore(109))
            bPT110.BackColor = ColorTranslator.FromOle(DataStore(110))
            bPT111.BackColor = ColorTranslator.FromOle(DataStore(111))
            bPT112.BackColor = ColorTranslator.FromOle(DataStore(112))
            bPT113.BackColor = ColorTranslator.FromOle(DataStore(113))
            bPT114.BackColor = ColorTranslator.FromOle(DataStore(114))
            bPT115.BackColor = ColorTranslator.FromOle(DataStore(115))
            bPT116.BackColor = ColorTranslator.FromOle(DataStore(116))
            bPT117.BackColor = ColorTranslator.FromOle(DataStore(117))
            bPT118.BackColor = ColorTranslator.FromOle(DataStore(118))

        Catch ex As Exception
            ' Reports the failure and leaves the remaining buttons untouched.
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the threshold controls and legend for the selected mode, then recolours the table
    ''' so the buttons match the new threshold.
    ''' </summary>
    Private Sub PT_ScrollBarEdit()
        Try
            ' The number 0 is converted to the text "0", so modes that do not set a threshold pass
            ' 0 to PT_ColorTable.
            PT_txtScroll.Text = 0
            PT_lbl.Text = ""
            lbl_Color1.Text = ""
            lbl_Color2.Text = ""
            lbl_Color3.Text = ""
            lbl_Color4.Text = ""
            lbl_Color5.Text = ""
            lbl_Color6.Text = ""
            lbl_Color7.Text = ""
            lbl_Color8.Text = ""
            lbl_Color9.Text = ""
            lbl_Color10.Text = ""
            ' Unused legend labels return to the system Control colour, so a mode with fewer
            ' entries shows no leftover swatches.
            lbl_Color1.BackColor = Color.FromKnownColor(KnownColor.Control)
            lbl_Color2.BackColor = Color.FromKnownColor(KnownColor.Control)
            lbl_Color3.BackColor = Color.FromKnownColor(KnownColor.Control)
            lbl_Color4.BackColor = Color.FromKnownColor(KnownColor.Control)
            lbl_Color5.BackColor = Color.FromKnownColor(KnownColor.Control)
            lbl_Color6.BackColor = Color.FromKnownColor(KnownColor.Control)
            lbl_Color7.BackColor = Color.FromKnownColor(KnownColor.Control)
            lbl_Color8.BackColor = Color.FromKnownColor(KnownColor.Control)
            lbl_Color9.BackColor = Color.FromKnownColor(KnownColor.Control)
            lbl_Color10.BackColor = Color.FromKnownColor(KnownColor.Control)

            ' Mode 1 has no threshold, so the scroll bar and text box are disabled and the
            ' threshold stays at "0".
            If cbo_Colors.SelectedIndex = 1 Then
                '***** Category *****
                PT_ScrollBar.Enabled = False
                PT_txtScroll.Enabled = False
                lbl_Color1.Text = GetText("Non-Metal", "Αμέταλλα")
                lbl_Color2.Text = GetText("Noble Gas", "Ευγενή Αέρια")
                lbl_Color3.Text = GetText("Halogen", "Αλογόνα")
                lbl_Color4.Text = GetText("Alkali Metal", "Αλκάλια")
                lbl_Color5.Text = GetText("Alkaline Earth Metal", "Αλκαλικές γαίες")
                lbl_Color6.Text = GetText("Metalloid", "Μεταλλοειδή")
                lbl_Color7.Text = GetText("Other Metal", "Άλλα μέταλλα")
                lbl_Color8.Text = GetText("Transition Metal", "Στοιχεία μετάπτωσης")
                lbl_Color9.Text = GetText("Lanthanide Series", "Λανθανίδες")
                lbl_Color10.Text = GetText("Actinide Series", "Ακτινίδες")

                ' These swatches only label the legend; nothing here ties them to the button
                ' colours chosen by GetList_EColors, so both must be kept matching by hand.
                lbl_Color1.BackColor = Color.FromArgb(255, 0, 192, 0)
                lbl_Color2.BackColor = Color.FromArgb(255, 192, 64, 0)
                lbl_Color3.BackColor = Color.FromArgb(255, 255, 0, 255)
                lbl_Color4.BackColor = Color.FromArgb(255, 124, 128, 255)
                lbl_Color5.BackColor = Color.FromArgb(255, 255, 0, 0)
                lbl_Color6.BackColor = Color.FromArgb(255, 128, 64, 0)
                lbl_Color7.BackColor = Color.FromArgb(255, 128, 128, 0)
                lbl_Color8.BackColor = Color.FromArgb(255, 255, 255, 0)
                lbl_Color9.BackColor = Color.FromArgb(255, 255, 128, 0)
                lbl_Color10.BackColor = Color.FromArgb(255, 255, 128, 0)

            ElseIf cbo_Colors.SelectedIndex = 2 Then
                '***** Phase *****
                PT_lbl.Text = GetText("kelvin", "Κέλβιν")
                ' Enabled again here because mode 1 disables both controls.
                PT_ScrollBar.Enabled = True
                PT_txtScroll.Enabled = True
                ' Maximum is set before Value, because a Value outside Minimum to Maximum throws.
                ' After the density mode the old Maximum of 25 would reject 5700.
                PT_ScrollBar.Maximum = 6000
                PT_ScrollBar.Minimum = 0
                ' With LargeChange 2, the largest Value a user can reach by scrolling is 6000 - 2
                ' + 1 = 5999.
                PT_ScrollBar.LargeChange = 2
                PT_ScrollBar.SmallChange = 1
                ' The text shows Maximum minus Value, so the threshold falls as Value rises.
                ' Starting at 5700 gives 6000 - 5700 = 300 kelvin; Value 0 gives 6000 and Value
                ' 5999 gives 1.
                PT_ScrollBar.Value = PT_ScrollBar.Maximum - 300
                ' Uses the same formula as the density branch, so the text always reads as Maximum
                ' minus Value.
                PT_txtScroll.Text = PT_ScrollBar.Maximum - (PT_ScrollBar.Value)
                lbl_Color1.Text = GetText("Solid", "Στερεό")
                lbl_Color2.Text = GetText("Liquid", "Υγρό")
                lbl_Color3.Text = GetText("Gas", "Αέριο")

                ' Legend swatches for the three phases, at full opacity like the others.
                lbl_Color1.BackColor = Color.FromArgb(255, 0, 53, 98)
                lbl_Color2.BackColor = Color.FromArgb(255, 27, 80, 180)
                lbl_Color3.BackColor = Color.FromArgb(255, 192, 192, 255)

            ElseIf cbo_Colors.SelectedIndex = 3 Then
                '***** Density *****
                PT_lbl.Text = GetText("grams/centimeter³", "γραμμάρια/εκατοστόμετρα³")
                ' Enabled again here because mode 1 disables both controls.
                PT_ScrollBar.Enabled = True
                PT_txtScroll.Enabled = True
                ' Maximum first again, so that the Value set below lies within the new range.
                PT_ScrollBar.Maximum = 25
                PT_ScrollBar.Minimum = 0
                ' LargeChange 1 lets a user reach Value 25, which gives a threshold of 0.
                PT_ScrollBar.LargeChange = 1
                PT_ScrollBar.SmallChange = 1
                ' Value 24 gives a starting threshold of 25 - 24 = 1 grams per cubic centimetre.
                PT_ScrollBar.Value = 24
                ' Same inversion as the phase branch: the text reads Maximum minus Value.
                PT_txtScroll.Text = PT_ScrollBar.Maximum - (PT_ScrollBar.Value)
                lbl_Color1.Text = GetText("Floating", "Επιπλέει")
                lbl_Color2.Text = GetText("Sunk", "Βυθίζεται")

                ' Two swatches, one for each side of the density threshold.
                lbl_Color1.BackColor = Color.FromArgb(255, 192, 192, 255)
                lbl_Color2.BackColor = Color.FromArgb(255, 128, 128, 255)
            End If

            ' Recolours in every mode, including mode 0, where the threshold is 0 and the mode
            ' text is the one for "None".
            PT_ColorTable()
        Catch ex As Exception
            ' Reports the failure; controls set before it keep their new state.
            HandleException(ex)
        End Try
    End Sub

    Partial Public Class PTable
        ''' <summary>
        ''' Rows 0 to 118 are indexed by atomic number. Column 0 holds a row's split text fields and
        ''' column 1 its parsed values. The table is empty until GetList_EData loads it.
        ''' </summary>
        Private DataStore(,) As Object = New Object(118, 1) {}

        ''' <summary>
        ''' Fills EInfo(0 to 3) with the element's atomic number, name, symbol and electron
        ''' configuration, and EColor(1 to 3) with its density (g/cm³), melting and boiling points
        ''' (kelvin), or the text "N/A" where a value is not known. On the first call the rows of
        ''' Elements.txt are read into DataStore: column 0 holds a row's texts, column 1 its values.
        ''' </summary>
        Public Sub GetList_EData(ByVal EInfo() As Object, ByVal EColor() As Object, ByVal Number As Integer)
            ' Only the requested row is tested. Number must be the first field of some line in
            ' Elements.txt; otherwise the file is read again on each call and reading the empty
            ' row below throws.
            If DataStore(Number, 0) Is Nothing Then
                ' Every line, the last one included, needs at least seven tab-separated fields and
                ' a whole atomic number first, or the load throws part way through.
                For Each Row As String In System.IO.File.ReadAllLines(System.IO.Path.Combine(ApplicationPath, "Elements.txt"))
                    Dim Fields() As String = Row.Split(ControlChars.Tab)
                    ' Slot 0 stays empty, so the indexes line up with EColor 1 to 3.
                    Dim Values(3) As Object
                    For I As Integer = 1 To 3
                        Dim Value As Double
                        ' The invariant culture makes "7.874" parse as 7.874 under any user
                        ' locale. Float allows a sign, an exponent and surrounding spaces but no
                        ' thousands separators. Text such as "N/A" fails and is kept as a string
                        ' instead.
                        If Double.TryParse(Fields(3 + I), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, Value) Then
                            Values(I) = Value
                        Else
                            ' A field that does not parse is kept as its raw text, so callers must
                            ' handle either a Double or a string in these slots.
                            Values(I) = Fields(3 + I)
                        End If
                    Next
                    ' A duplicate atomic number overwrites the earlier row, and a number above 118
                    ' throws. The whole field array is stored, although only fields 0 to 3 are
                    ' read back.
                    DataStore(CInt(Fields(0)), 0) = Fields
                    DataStore(CInt(Fields(0)), 1) = Values
                Next
            End If
            ' The arrays are passed ByVal, but the caller still sees these writes because an array
            ' is a reference type. EInfo must allow indexes 0 to 3.
            For I As Integer = 0 To 3
                EInfo(I) = DataStore(Number, 0)(I)
            Next
            ' EColor(0) is never written; EColor must allow indexes 1 to 3.
            For I As Integer = 1 To 3
                EColor(I) = DataStore(Number, 1)(I)
            Next
        End Sub

    End Class

    ''' <summary>
    ''' Returns True when theVar converts to Double by late-bound conversion, and False on any
    ''' exception. For example "3.5" in the current culture gives True, "abc" gives False, and
    ''' Nothing converts to 0 and gives True.
    ''' </summary>
    Private Function NumCheck(ByVal theVar As Object) As Boolean
        Try
            Dim test As Double = theVar
        Catch
            Return False
        End Try
        Return True
    End Function

#End Region

End Class
