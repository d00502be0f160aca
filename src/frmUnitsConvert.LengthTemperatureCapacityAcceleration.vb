' Builds the length, temperature, computer capacity and acceleration tabs of the converter form.
' Each Load method gives its list view three report columns and passes every unit to LoadUnits
' with a display name, a symbol and a conversion factor. The capacity, acceleration and force per
' area buttons hand their tab's list view, unit combo box and value box to the shared
' MakeCalculation. Temperature cannot be scaled by one factor, so its button has its own handler:
' it converts the entered value to Celsius using the chosen row's symbol, then fills every row's
' result from that Celsius value. A tab's Load method must run before its button is used, because
' the handlers read the rows and columns that method creates.
Partial Public Class frmUnitsConvert
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Sets up the length tab. Factors are given against the meter, which is 1; for example the
	''' kilometer is 1000 and the millimeter is 0.001.
	''' </summary>
	Private Sub LoadLengthUnits()
		Try
			' DropDownList lets the user pick only listed entries, so the combo box text is always
			' one of the unit names added below or empty.
			cboLengthUnit.DropDownStyle = ComboBoxStyle.DropDownList

			lsvLengthReport.FullRowSelect = True
			lsvLengthReport.View = View.Details

			' Columns are name, symbol and result at 200, 120 and 200 pixels. Rows carry their
			' symbol and result under these columns, so the order must stay the same on every tab.
			lsvLengthReport.Columns.Add(GetText("Unit Name", "Όνομα μονάδας"), 200, HorizontalAlignment.Left)
			lsvLengthReport.Columns.Add(GetText("Unit Symbol", "Σύμβολο μονάδας"), 120, HorizontalAlignment.Left)
			lsvLengthReport.Columns.Add(GetText("Result", "Αποτέλεσμα"), 200, HorizontalAlignment.Left)

			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Kilometer", "Χιλιόμετρο"), "km", 1000)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Meter", "Μέτρο"), "m", 1)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Decimeter", "Υποδεκάμετρο"), "dm", 0.1D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Centimeter", "Εκατοστό του μέτρου"), "cm", 0.01D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Millimeter", "Χιλιοστό του μέτρου"), "mm", 0.001D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Micron", "Εκατομμυριοστόμετρο"), "um", 0.000001D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Nanometer", "Νάνο μέτρο"), "nm", 0.000000001D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Angstrom", "Άνγκστρομ"), "A", 0.0000000001D)
			' Some names, like this one, are passed as literal English text rather than through
			' GetText, so they get no Greek alternative.
			LoadUnits(lsvLengthReport, cboLengthUnit, "Picometer", "pm", 0.000000000001D)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Fermi", "fm", 0.000000000000001D)
			' The imperial factors build on the inch at 0.0254 m: the foot is 12 × 0.0254 = 0.3048
			' and the yard is 3 × 0.3048 = 0.9144.
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Inch", "ίντσα"), "in", 0.0254D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Milli-Inch", "Χιλιοστό της ίντσας"), "Mi", 0.0000254D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Feet", "Πόδι"), "ft", 0.3048D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Yard", "Υάρδα"), "yd", 0.9144D)
			' This row and the next have the same display name and differ only in symbol and
			' factor.
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Nautical mile", "Ναυτικό μίλι"), "NM, n mi", 1852)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Nautical mile", "Ναυτικό μίλι"), "NM-a", 1853.184D)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Rod, pole, perch", "rd", 5.0292D)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Pica", "pi", 0.004217D)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Point ATA", "pt-a", 0.0003514598D)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Point postscript", "pt-p", 0.000352778D)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Point (Didot, European)", "pt-e", 0.000376065D)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Point metric", "pt-m", 0.000375D)
			' Astronomical factors reach about 3.09e16 for the parsec, which is well inside
			' Decimal's range of about 7.9e28.
			LoadUnits(lsvLengthReport, cboLengthUnit, "Astronomical unit", "AU", 149597870691D)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Parsec", "pc", 30856775813057300D)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Light year", "LY", 9460730472580800D)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Mile (U.S. Survey)", "mi-u", 1609.347219D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Mile (Britain)", "Μίλι (Βρετανία)"), "mi", 1609.344D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Furlong (Britain)", "Furlong (Βρετανία)"), "fun", 201.168D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Chain (Britain)", "Chain (Βρετανία)"), "ch", 20.1168D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Fathom (Britain)", "Fathom (Βρετανία)"), "fth", 1.8288D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Span (Britain)", "Span (Βρετανία)"), "sp", 0.2286D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Links (Britain)", "Links (Βρετανία)"), "li", 0.201168D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Hands (Britain)", "Hands (Βρετανία)"), "ha", 0.1016D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Barleycorn (Britain)", "Barleycorn (Βρετανία)"), "BC", 0.008467D)
			' The Chinese factors are rounded thirds of a meter. The Chi is 0.3333333, the Zhang
			' is ten Chi and the Bu is five Chi. Results for these units therefore carry rounding
			' in the seventh place.
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Li (China)", "Li (Κίνα)"), "Li", 500)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Yin (China)", "Yin (Κίνα)"), "Yi", 33.33333D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Zhang (China)", "Zhang (Κίνα)"), "Zh", 3.33333D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Bu (China)", "Bu (Κίνα)"), "Bu", 1.666667D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Chi (China)", "Chi (Κίνα)"), "Ch", 0.3333333D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Cun (China)", "Cun (Κίνα)"), "Cun", 0.03333333D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Fen (China)", "Fen (Κίνα)"), "fe", 0.003333333D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Li-small (China)", "Li-small (Κίνα)"), "Li-sm", 0.0003333333D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Hao (China)", "Hao (Κίνα)"), "Ha", 0.00003333333D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Hu (China)", "Hu (Κίνα)"), "hu", 0.0000003333333D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Si (China)", "Si (Κίνα)"), "si", 0.000003333333D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Fathom (Hungary)", "Fathom (Ουγγαρία)"), "ftu", 1.8964838D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Ri (Japan)", "Ri (Ιαπωνία)"), "Ri", 3927.27D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Kairi (Japan)", "Kairi (Ιαπωνία)"), "Ka", 1852)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Chou, cho (Japan)", "Chou, cho (Ιαπωνία)"), "Cho", 109.09D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Jyo (Japan)", "Jyo (Ιαπωνία)"), "jy", 3.030324D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Ken (Japan)", "Ken (Ιαπωνία)"), "Ke", 1.81818D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Shaku, shyaku (Japan)", "Shaku, shyaku (Ιαπωνία)"), "Sh", 0.30303D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Sun (Japan)", "Sun (Ιαπωνία)"), "Su", 0.030303D)
			LoadUnits(lsvLengthReport, cboLengthUnit, GetText("Mon (Japan)", "Mon (Ιαπωνία)"), "mo", 0.024D)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Ri (Korea)", "Rk", 392.727D)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Jeong (Korea)", "Je", 109.091D)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Gan (Korea)", "Gan", 1.818D)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Ja (Korea)", "Ja", 0.303D)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Chr (Taiwan)", "Chr", 0.30303D)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Tsuen (Taiwan)", "Ts", 0.030303D)
			' The Thai chain starts at the Keub of 0.25 m. The Sawk is 2 Keub and the Va is 4 Sawk
			' = 2 m. The Nieu is 1/48 m ≈ 0.0208333, the Kabiet is a quarter Nieu and the Hunh is
			' half a Kabiet.
			LoadUnits(lsvLengthReport, cboLengthUnit, "Yote (Thailand)", "Yo", 16000)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Sen (Thailand)", "Se", 40)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Va (Thailand)", "Va", 2)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Lar (Thailand)", "La", 0.91432D)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Sawk (Thailand)", "Sa", 0.5D)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Keub (Thailand)", "Kb", 0.25D)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Nieu (Thailand)", "Ni", 0.0208333D)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Kabiet (Thailand)", "ka", 0.005208333D)
			LoadUnits(lsvLengthReport, cboLengthUnit, "Hunh (Thailand)", "Hu", 0.002604167D)

		Catch ex As Exception
			' If any LoadUnits call throws, the rest of the list is skipped and the units already
			' added stay in place.
			HandleException(ex)
		End Try
	End Sub

	''' <summary>
	''' Converts in two passes. The first pass turns the input into Celsius using the selected row's
	''' symbol, and the second fills each row's Result column from that Celsius value.
	''' </summary>
	Private Sub btnTemperatureCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTemperatureCalculate.Click
		Try
			' Stays 0 when no row name matches the combo box text, such as when nothing is
			' selected. In that case every row shows the equivalents of 0 °C: 32 °F, 273.15 K and
			' 491.67 °R.
			Dim decCelsius As Decimal = 0


			Try
				' Matches on the row's display name, which the DropDownList combo box guarantees
				' is one of the names loaded in LoadTemperatureUnits.
				For Each oItem As MyListViewItem In lsvTemperatureReport.Items
					If oItem.Text = cboTemperatureUnit.Text Then

						' The symbol in column 1 picks the formula. These Case strings must equal
						' the symbols passed in LoadTemperatureUnits character for character, or
						' the value stays 0. Example: 212 °F gives (212 − 32) × 5 / 9 = 100 °C.
						Select Case oItem.SubItems(1).Text
							Case "°C"
								decCelsius = CDec(txtTemperatureValue.Text)
							Case "°F"
								decCelsius = ((CDec(txtTemperatureValue.Text) - 32) * 5) / 9
							Case "K"
								decCelsius = CDec(txtTemperatureValue.Text) - 273.15D
							Case "°R"
								' Multiplying by 5/9 turns Rankine into Kelvin, and subtracting
								' 273.15 then gives Celsius. For example, 491.67 °R gives 273.15
								' K, which is 0 °C.
								decCelsius = ((CDec(txtTemperatureValue.Text) * 5) / 9) - 273.15D

						End Select
						' Stops at the first row whose name matches.
						Exit For
					End If
				Next

				' The second pass also rewrites the selected unit's own row, so that row shows the
				' entered value back in its own unit.
				For Each oItem As MyListViewItem In lsvTemperatureReport.Items
					Try
						Select Case oItem.SubItems(1).Text
							Case "°C"
								' The Decimal result is converted to text implicitly when it is
								' assigned to the sub-item.
								oItem.SubItems(2).Text = decCelsius
							Case "°F"
								' Continuing the example, 100 °C gives 100 × 9 / 5 + 32 = 212 °F,
								' then 373.15 K and (100 + 273.15) × 9 / 5 = 671.67 °R.
								oItem.SubItems(2).Text = (decCelsius * 9 / 5) + 32
							Case "K"
								oItem.SubItems(2).Text = decCelsius + 273.15D
							Case "°R"
								oItem.SubItems(2).Text = ((decCelsius + 273.15D) * 9 / 5)
						End Select

					Catch ex As Exception
						' A Decimal overflow in one row marks only that row and lets the loop
						' carry on with the others.
						oItem.SubItems(2).Text = GetText("Overflow", "Υπερχείλιση")
					End Try
				Next
			Catch ex As Exception
				' Any failure in the first pass lands here, including text that CDec cannot parse.
				' The input box itself is then replaced by the overflow wording, and no row
				' results are updated.
				txtTemperatureValue.Text = GetText("Overflow", "Υπερχείλιση")
			End Try

		Catch ex As Exception
			HandleException(ex)
		End Try
	End Sub

	''' <summary>
	''' Sets up the temperature tab with the same three columns as the other tabs, so the handler
	''' above can read column 1 and write column 2.
	''' </summary>
	Private Sub LoadTemperatureUnits()
		Try
			cboTemperatureUnit.DropDownStyle = ComboBoxStyle.DropDownList

			lsvTemperatureReport.FullRowSelect = True
			lsvTemperatureReport.View = View.Details


			lsvTemperatureReport.Columns.Add(GetText("Unit Name", "Όνομα μονάδας"), 200, HorizontalAlignment.Left)
			lsvTemperatureReport.Columns.Add(GetText("Unit Symbol", "Σύμβολο μονάδας"), 120, HorizontalAlignment.Left)
			lsvTemperatureReport.Columns.Add(GetText("Result", "Αποτέλεσμα"), 200, HorizontalAlignment.Left)

			' Each temperature unit gets a factor of -1. btnTemperatureCalculate_Click never reads
			' the factor and converts by symbol instead.
			LoadUnits(lsvTemperatureReport, cboTemperatureUnit, GetText("Celsius", "Κελσίου"), "°C", -1)
			LoadUnits(lsvTemperatureReport, cboTemperatureUnit, GetText("Fahrenheit", "Φαρενάιτ"), "°F", -1)
			LoadUnits(lsvTemperatureReport, cboTemperatureUnit, "Kelvin", "K", -1)
			LoadUnits(lsvTemperatureReport, cboTemperatureUnit, "Rankin", "°R", -1)


		Catch ex As Exception
			HandleException(ex)
		End Try
	End Sub

	''' <summary>
	''' Capacity values scale linearly, so this button uses the shared MakeCalculation with the
	''' capacity tab's controls.
	''' </summary>
	Private Sub btnComputerCapacityCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComputerCapacityCalculate.Click
		Try
			MakeCalculation(lsvComputerCapacityReport, cboComputerCapacityUnit, txtComputerCapacityValue)
		Catch ex As Exception
			HandleException(ex)
		End Try
	End Sub

	''' <summary>
	''' Sets up the capacity tab with factors counted in bytes.
	''' </summary>
	Private Sub LoadComputerCapacityUnits()
		Try
			cboComputerCapacityUnit.DropDownStyle = ComboBoxStyle.DropDownList

			lsvComputerCapacityReport.FullRowSelect = True
			lsvComputerCapacityReport.View = View.Details

			lsvComputerCapacityReport.Columns.Add(GetText("Unit Name", "Όνομα μονάδας"), 200, HorizontalAlignment.Left)
			lsvComputerCapacityReport.Columns.Add(GetText("Unit Symbol", "Σύμβολο μονάδας"), 120, HorizontalAlignment.Left)
			lsvComputerCapacityReport.Columns.Add(GetText("Result", "Αποτέλεσμα"), 200, HorizontalAlignment.Left)
			' A bit is 1/8 byte = 0.125. A kilobit is 1000 bits = 1000 / 8 = 125 bytes, so it uses
			' decimal thousands, unlike the byte multiples below.
			LoadUnits(lsvComputerCapacityReport, cboComputerCapacityUnit, "bit", "", 0.125D)
			LoadUnits(lsvComputerCapacityReport, cboComputerCapacityUnit, "Kilo bit", "Kb", 125)
			LoadUnits(lsvComputerCapacityReport, cboComputerCapacityUnit, "Byte", "", 1)
			' The byte multiples are powers of 1024: KB is 1024, MB is 1024² = 1048576, GB is
			' 1024³ and TB is 1024⁴.
			LoadUnits(lsvComputerCapacityReport, cboComputerCapacityUnit, "Kilobyte", "KB", 1024D)
			LoadUnits(lsvComputerCapacityReport, cboComputerCapacityUnit, "Megabyte", "MB", 1048576D)
			LoadUnits(lsvComputerCapacityReport, cboComputerCapacityUnit, "Gigabyte", "GB", 1073741824D)
			LoadUnits(lsvComputerCapacityReport, cboComputerCapacityUnit, "Terrabyte", "TB", 1099511627776D)
		Catch ex As Exception
			HandleException(ex)
		End Try
	End Sub

	''' <summary>
	''' Acceleration scales linearly, so this button reuses MakeCalculation with the acceleration
	''' tab's controls.
	''' </summary>
	Private Sub btnAccelerationCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccelerationCalculate.Click
		Try
			MakeCalculation(lsvAccelerationReport, cboAccelerationUnit, txtAccelerationValue)
		Catch ex As Exception
			HandleException(ex)
		End Try
	End Sub

	''' <summary>
	''' Sets up the acceleration tab with factors given against m/s², which is 1.
	''' </summary>
	Private Sub LoadAccelerationUnits()
		Try
			cboAccelerationUnit.DropDownStyle = ComboBoxStyle.DropDownList

			lsvAccelerationReport.FullRowSelect = True
			lsvAccelerationReport.View = View.Details

			lsvAccelerationReport.Columns.Add(GetText("Unit Name", "Όνομα μονάδας"), 200, HorizontalAlignment.Left)
			lsvAccelerationReport.Columns.Add(GetText("Unit Symbol", "Σύμβολο μονάδας"), 120, HorizontalAlignment.Left)
			lsvAccelerationReport.Columns.Add(GetText("Result", "Αποτέλεσμα"), 200, HorizontalAlignment.Left)
			LoadUnits(lsvAccelerationReport, cboAccelerationUnit, GetText("Meter/second per second", "Μέτρο/δευτερόλεπτο ανά δευτερόλεπτο"), "m/s²", 1)
			' Per-minute and per-hour factors divide the per-second factor by 60 and by 3600. For
			' example, 1/60 ≈ 0.0166666666666667, km/h/s = 1000 / 3600 ≈ 0.2778 and mph/s =
			' 1609.344 / 3600 = 0.44704.
			LoadUnits(lsvAccelerationReport, cboAccelerationUnit, GetText("Meter/minute per second", "Μέτρο/λεπτό ανά δευτερόλεπτο"), "m/m/s", 0.0166666666666667D)
			LoadUnits(lsvAccelerationReport, cboAccelerationUnit, GetText("Meter/hour per second", "Μέτρο/ώρα ανά δευτερόλεπτο"), "m/h/s", 0.000277777777777778D)
			LoadUnits(lsvAccelerationReport, cboAccelerationUnit, GetText("Kilometer/second per second", " Χιλιόμετρο/δευτερόλεπτο ανά δευτερόλεπτο"), "km/s²", 1000)
			LoadUnits(lsvAccelerationReport, cboAccelerationUnit, GetText("Kilometer/minute per second", "Χιλιόμετρο /λεπτό ανά δευτερόλεπτο"), "km/m/s", 16.6666666666667D)
			LoadUnits(lsvAccelerationReport, cboAccelerationUnit, GetText("Kilometer/hour per second", "Χιλιόμετρο/ώρα ανά δευτερόλεπτο"), "km/h/s", 0.277777777777778D)
			LoadUnits(lsvAccelerationReport, cboAccelerationUnit, GetText("Miles/second per second", "Μίλι/δευτερόλεπτο ανά δευτερόλεπτο"), "mps²", 1609.344D)
			LoadUnits(lsvAccelerationReport, cboAccelerationUnit, GetText("Miles/minute per second", "Μίλι/λεπτό ανά δευτερόλεπτο"), "mpm/s", 26.8224D)
			LoadUnits(lsvAccelerationReport, cboAccelerationUnit, GetText("Miles/hour per second", "Μίλι/ώρα ανά δευτερόλεπτο"), "mph/s", 0.44704D)
			LoadUnits(lsvAccelerationReport, cboAccelerationUnit, GetText("Feet/second per second", "Πόδι/δευτερόλεπτο ανά δευτερόλεπτο"), "fps²", 0.3048D)
			LoadUnits(lsvAccelerationReport, cboAccelerationUnit, GetText("Feet/minute per second", "Πόδι/λεπτό ανά δευτερόλεπτο"), "fpm/s", 0.00508D)
			LoadUnits(lsvAccelerationReport, cboAccelerationUnit, GetText("Feet/hour per second", "Πόδι/ώρα ανά δευτερόλεπτο"), "fph/s", 0.0000846666666666666D)
			LoadUnits(lsvAccelerationReport, cboAccelerationUnit, GetText("Inch/second per second", "Ίντσα/δευτερόλεπτο ανά δευτερόλεπτο"), "ips²", 0.0254D)
			LoadUnits(lsvAccelerationReport, cboAccelerationUnit, GetText("Inch/minute per second", "Ίντσα /λεπτό ανά δευτερόλεπτο"), "ipm/s", 0.000423333333333333D)
			LoadUnits(lsvAccelerationReport, cboAccelerationUnit, GetText("Inch/hour per second", "Ίντσα /ώρα ανά δευτερόλεπτο"), "iph/s", 0.00000705555555555556D)
			LoadUnits(lsvAccelerationReport, cboAccelerationUnit, "Knot/second", "kn/s", 0.514444444444444D)
			LoadUnits(lsvAccelerationReport, cboAccelerationUnit, "Galileo", "Gal", 0.01D)
			' One standard gravity is 9.80665 m/s². The Gal on the line above is 1 cm/s², which is
			' 0.01.
			LoadUnits(lsvAccelerationReport, cboAccelerationUnit, GetText("Gravity", "Βαρύτητα"), "g", 9.80665D)
		Catch ex As Exception
			HandleException(ex)
		End Try
	End Sub

	''' <summary>
	''' Passes the force per area tab's list view, unit combo box and value box to the same
	''' MakeCalculation used by the capacity and acceleration buttons.
	''' </summary>
	Private Sub btnForcePerAreaCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForcePerAreaCalculate.Click
		Try
			MakeCalculation(lsvForcePerAreaReport, cboForcePerAreaUnit, txtForcePerAreaValue)
		Catch ex As Exception
			HandleException(ex)
		End Try
	End Sub

End Class
