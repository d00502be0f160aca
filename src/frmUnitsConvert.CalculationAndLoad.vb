' Fills a tabbed unit-conversion form and recalculates its result lists. On load, each tab caption
' is set through GetText from an English and a Greek text, and loader methods fill each tab's
' combo box and list view. Every unit goes into both controls under the same name, which is how
' the calculation methods later find the chosen unit. MakeCalculation converts measurement values
' through each row's Factor and writes the third column. NumberSystemMakeCalculation turns the
' entry into a Long and writes every radix into the second column. Errors go to HandleException or
' show an overflow text.
Partial Public Class frmUnitsConvert
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' For measurement tabs Factor is the unit's factor to the tab's base unit; on the
	''' number-system tab it holds the radix instead.
	''' </summary>
	Private Class MyListViewItem
		Inherits ListViewItem
		''' <summary>
		''' Decimal is used for both meanings; the number-system loader converts its Double radix
		''' with CDec, and the calculation converts it back to an integer.
		''' </summary>
		Property Factor As Decimal
	End Class

	''' <summary>
	''' Recomputes every row of the number-system list from the entry text: the text is read in the
	''' chosen radix into a Long, then written out in each row's radix.
	''' </summary>
	Private Sub NumberSystemMakeCalculation( _
	 ByVal MyLVW As Fenvira_ListView, _
	 ByVal MyComboBox As Fenvira_ComboBox, _
	 ByVal MyTextBox As Fenvira_TextBox)

		Try
			Dim intSourceRadix As Integer = 0
			'Determine the selected item in the combobox
			'Get the base from the listview item
			Try
				' Rows are matched to the combo text by name, so names must be unique; the first
				' match wins. If nothing matches, intSourceRadix stays 0 and is still passed on as the
				' source base.
				For Each FoundUnit As MyListViewItem In MyLVW.Items
					If FoundUnit.Text = MyComboBox.Text Then
						' The loaded radixes are the whole numbers 2 to 36, so this conversion
						' never has to round; for example, 16D becomes 16.
						intSourceRadix = Convert.ToInt32(FoundUnit.Factor)
						Exit For
					Else
						Continue For
					End If
				Next
				For Each foundUnit As MyListViewItem In MyLVW.Items

					Try
						' The entry is parsed again for each row, inside the per-row Try. A
						' failure there writes the overflow text into that row only, and the loop
						' goes on to the next row.
						Dim Maths As New Fenvira_Maths
						Dim lngValue As Long = Maths.Fenvira_NumericSystems_Any2Dec(MyTextBox.Text, intSourceRadix)
						' The target radix comes from this row's Factor, narrowed to Int16.
						Dim strResult As String = Maths.Fenvira_NumericSystems_Dec2Any(lngValue, Convert.ToInt16(foundUnit.Factor))

						' Number-system rows have only a name and a result, so the result is in
						' SubItems(1), not SubItems(2) as on the measurement tabs.
						foundUnit.SubItems(1).Text = strResult


					Catch ex As Exception
						foundUnit.SubItems(1).Text = GetText("Overflow", "Υπερχείλιση")
					End Try
				Next

			Catch ex As Exception
				' Any exception here, including an entry that does not parse, replaces the text of
				' the entry box.
				MyTextBox.Text = GetText("Overflow", "Υπερχείλιση")
			End Try
		Catch ex As Exception
			HandleException(ex)
		End Try

	End Sub

	''' <summary>
	''' Adds one radix: the name goes into the combo box and into the row text, so the calculation
	''' can match them. The result column starts with the "Not available" text.
	''' </summary>
	Private Sub LoadNumberSystemUnits( _
	 ByVal TheListviewControl As Fenvira_ListView, _
	 ByVal TheComboBoxControl As Fenvira_ComboBox, _
	 ByVal Name As String, _
	 ByVal Radix As Double)

		Try

			TheComboBoxControl.Items.Add(Name)
			Dim litem As New MyListViewItem
			litem.Text = Name
			litem.SubItems.Add(GetText("Not available", "Μη διαθέσιμο"))
			litem.Factor = CDec(Radix)
			TheListviewControl.Items.Add(litem)
		Catch ex As Exception
			HandleException(ex)
		End Try

	End Sub
	''' <summary>
	''' Builds the two columns, then registers 35 radixes, from 2 to 36, in ascending order.
	''' DropDownList stops free typing, so the combo text is either empty or one of these names.
	''' </summary>
	Private Sub LoadNumberSystemUnits()
		Try
			'Number systems
			cboNumberSystemUnit.DropDownStyle = ComboBoxStyle.DropDownList
			lsvNumberSystemReport.FullRowSelect = True
			lsvNumberSystemReport.View = View.Details
			lsvNumberSystemReport.Columns.Add(GetText("Unit Name", "Όνομα μονάδας"), 200, HorizontalAlignment.Left)
			lsvNumberSystemReport.Columns.Add(GetText("Result", "Αποτέλεσμα"), 300, HorizontalAlignment.Left)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Binary", 2)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 3", 3)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 4", 4)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 5", 5)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 6", 6)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 7", 7)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Octal", 8)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 9", 9)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Decimal", 10)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 11", 11)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 12", 12)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 13", 13)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 14", 14)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 15", 15)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Hexadecimal", 16)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 17", 17)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 18", 18)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 19", 19)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 20", 20)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 21", 21)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 22", 22)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 23", 23)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 24", 24)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 25", 25)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 26", 26)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 27", 27)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 28", 28)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 29", 29)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 30", 30)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 31", 31)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 32", 32)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 33", 33)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 34", 34)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 35", 35)
			LoadNumberSystemUnits(lsvNumberSystemReport, cboNumberSystemUnit, "Base 36", 36)
		Catch ex As Exception
			HandleException(ex)
		End Try

	End Sub

	''' <summary>
	''' Formats with up to 43 decimals, then trims trailing zeros. The trim stops at the separator,
	''' so zeros in the integer part survive. For example, 100 gives "100.000…", then "100.", then
	''' "100", and 2.5 gives "2.5".
	''' </summary>
	Private Function FormatNumber(ByVal Number As Double) As String

		Try
			Dim Temp As String = Format(Number, "#0.0000000000000000000000000000000000000000000")
			While Temp.EndsWith("0")
				Temp = Temp.Substring(0, Temp.Length - 1)
			End While
			' A comma separator from the current culture becomes a point, so results always show a
			' point.
			Temp = Temp.Replace(",", ".")
			If Temp.EndsWith(".") Then Temp = Temp.Substring(0, Temp.Length - 1)
			Return Temp
		Catch ex As Exception
			HandleException(ex)
			Return ""
		End Try

	End Function

	''' <summary>
	''' Adds a measurement unit with a symbol column; its Factor converts one of this unit into the
	''' tab's base unit.
	''' </summary>
	Private Sub LoadUnits( _
	 ByVal TheListviewControl As Fenvira_ListView, _
	 ByVal TheComboBoxControl As Fenvira_ComboBox, _
	 ByVal Name As String, _
	 ByVal Symbol As String, _
	 ByVal Factor As Decimal)

		Try
			TheComboBoxControl.Items.Add(Name)
			Dim litem As New MyListViewItem
			litem.Text = Name
			litem.SubItems.Add(Symbol)
			litem.SubItems.Add(GetText("Not available", "Μη διαθέσιμο"))
			litem.Factor = Factor
			TheListviewControl.Items.Add(litem)
		Catch ex As Exception
			HandleException(ex)
		End Try

	End Sub


	''' <summary>
	''' Converts through the base unit: dSize is the entry times the chosen unit's factor, and each
	''' row shows dSize divided by that row's factor. Example: entering 2 for a unit with factor
	''' 1000 gives dSize 2000. A row with factor 1 then shows 2000, and a row with factor 1000 shows
	''' 2.
	''' </summary>
	Private Sub MakeCalculation( _
	 ByVal MyLVW As Fenvira_ListView, _
	 ByVal MyComboBox As Fenvira_ComboBox, _
	 ByVal MyTextBox As Fenvira_TextBox)

		Try
			' If no row matches the combo text, dSize stays 0 and every row shows 0.
			Dim dSize As Decimal = 0
			'Determine the selected item in the combobox
			'Get the base from the listview item
			Try

				For Each FoundUnit As MyListViewItem In MyLVW.Items
					If FoundUnit.Text = MyComboBox.Text Then
						' CDec parses with the current culture; if the entry is not numeric, the
						' outer Catch replaces the entry with the overflow text and the rows are
						' left unchanged.
						dSize = CDec(MyTextBox.Text) * FoundUnit.Factor
						Exit For
					Else
						Continue For
					End If
				Next

				For Each foundUnit As MyListViewItem In MyLVW.Items
					Try
						' The division is done in Decimal and only then converted to Double for
						' FormatNumber. A zero factor or a too-large quotient throws here and
						' marks only this row.
						foundUnit.SubItems(2).Text = FormatNumber(Convert.ToDouble(dSize / foundUnit.Factor))
					Catch ex As Exception
						foundUnit.SubItems(2).Text = GetText("Overflow", "Υπερχείλιση")
					End Try
				Next

			Catch ex As Exception
				MyTextBox.Text = GetText("Overflow", "Υπερχείλιση")
			End Try
		Catch ex As Exception
			HandleException(ex)
		End Try

	End Sub

	''' <summary>
	''' Sets all tab captions first, then fills each tab's unit lists.
	''' </summary>
	Private Sub frmUnitsConvert_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

		Try
			tabWeight.Text = GetText("Weight", "Βάρος")
			tabLength.Text = GetText("Length", "Μήκος")
			tabTemperature.Text = GetText("Temperature", "Θερμοκρασία")
			tabComputerCapacity.Text = GetText("Computer capacity", "Χωρητικότητα Η/Υ")
			tabAcceleration.Text = GetText("Acceleration", "Επιτάχυνση")
			tabForcePerArea.Text = GetText("Force per area", "Ισχύς ανά Επιφάνεια")
			tabVolume.Text = GetText("Volume", "Όγκος")
			tabPower.Text = GetText("Power", "Ενέργεια")
			tabAngle.Text = GetText("Angle", "Γωνία")
			tabArea.Text = GetText("Area", "Επιφάνεια")
			tabTime.Text = GetText("Time", "Χρόνος")
			tabFrequency.Text = GetText("Frequency", "Συχνότητα")
			tabSpeed.Text = GetText("Speed", "Ταχύτητα")
			tabDensity.Text = GetText("Density", "Πυκνότητα")
			tabForce.Text = GetText("Force", "Ισχύς")
			tabMoment.Text = GetText("Moment", "Ροπή")
			tabForcePerLength.Text = GetText("Force per length", "Ισχύς ανά μήκος")
			tabEnergy.Text = GetText("Energy", "Ενέργεια")
			tabMassFlowRate.Text = GetText("Mass flow rate", "Ρυθμός ροής της μάζας")
			tabVolumeFlux.Text = GetText("Volume flux", "Ροή όγκου")
			tabNumberSystem.Text = GetText("Number systems", "Συστήματα αρίθμησης")

			LoadMassUnits()
			LoadLengthUnits()
			LoadTemperatureUnits()
			LoadAccelerationUnits()
			LoadForcePerAreaUnits()
			LoadVolumeUnits()
			LoadPowerUnits()
			LoadAngleUnits()
			LoadAreaUnits()
			LoadTimeUnits()
			LoadFrequencyUnits()
			LoadSpeedUnits()
			LoadDensityUnits()
			LoadForceUnits()
			LoadMomentUnits()
			LoadForcePerLengthUnits()
			LoadEnergyUnits()
			LoadMassFlowRateUnits()
			LoadVolumeFluxUnits()

			' This is the parameterless overload, which adds the list columns before it adds the
			' rows.
			LoadNumberSystemUnits()
			LoadComputerCapacityUnits()
		Catch ex As Exception
			HandleException(ex)
		End Try

	End Sub

End Class
