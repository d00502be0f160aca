''' <summary>
''' The units converter (jobs P2, P3, P4), through the window as the main menu opens it.
''' </summary>
Public Class UnitsConvertTests

    <Fact>
    Public Sub P2_MeasurementTabsScaleByTheUnitFactors()
        RunProgram(Sub(main)
                       Dim f = OpenFromMenu(Of frmUnitsConvert)(main.mnuUnitsConvert)
                       Assert.Equal(21, f.Fenvira_TabControl1.TabPages.Count)
                       Assert.Equal("Weight", f.tabWeight.Text)
                       Calculate(f, f.tabWeight, f.cboMassUnit, "Kilogram", f.txtMassValue, "2", f.btnMassCalculate)
                       ' Mass results sit in column 2 of the report; the pound value is 2 /
                       ' 0.45359237.
                       Assert.Equal("2000", Result(f.lsvMassReport, "Gram", 2))
                       Assert.Equal("4.40924524369755", Result(f.lsvMassReport, "Pound (Britain)", 2))
                       Calculate(f, f.tabComputerCapacity, f.cboComputerCapacityUnit, "Kilobyte", f.txtComputerCapacityValue, "1", f.btnComputerCapacityCalculate)
                       ' One kilobyte is reported as 1024 bytes, a binary factor, not 1000.
                       Assert.Equal("1024", Result(f.lsvComputerCapacityReport, "Byte", 2))
                       Calculate(f, f.tabForcePerLength, f.cboForcePerLengthUnit, "Kilonewton per inch", f.txtForcePerLengthValue, "1", f.btnForcePerLengthCalculate)
                       ' 1000 N / 0.0254 m = 39370.0787401575 N/m.
                       Assert.Equal("39370.0787401575", Result(f.lsvForcePerLengthReport, "Newton per meter", 2))
                       f.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub P3_TemperatureTabUsesItsOwnFormulas()
        RunProgram(Sub(main)
                       Dim f = OpenFromMenu(Of frmUnitsConvert)(main.mnuUnitsConvert)
                       Calculate(f, f.tabTemperature, f.cboTemperatureUnit, "Celsius", f.txtTemperatureValue, "100", f.btnTemperatureCalculate)
                       ' 100 °C gives 100 × 9/5 + 32 = 212 °F and 100 + 273.15 = 373.15 K, which a
                       ' single scale factor could not produce.
                       Assert.Equal("212", Result(f.lsvTemperatureReport, "Fahrenheit", 2))
                       Assert.Equal("373.15", Result(f.lsvTemperatureReport, "Kelvin", 2))
                       ' Text that is no number is marked in the box it was typed in, not on the button.
                       f.btnTemperatureCalculate.Select()
                       Calculate(f, f.tabTemperature, f.cboTemperatureUnit, "Celsius", f.txtTemperatureValue, "warm", f.btnTemperatureCalculate)
                       Assert.Equal({"Overflow", "Calculate"}, {f.txtTemperatureValue.Text, f.btnTemperatureCalculate.Text})
                       f.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub P4_NumberSystemsTabRewritesTheNumberInEveryRadix()
        RunProgram(Sub(main)
                       Dim f = OpenFromMenu(Of frmUnitsConvert)(main.mnuUnitsConvert)
                       Dim boxes As New List(Of String)
                       ' The timer answers any message box with OK and records its text, so a box
                       ' raised for bad input would not block the test; the empty list checked
                       ' later shows that none opened.
                       Dim answer = AnswerMessageBoxes(DialogResult.OK, boxes)
                       Calculate(f, f.tabNumberSystem, f.cboNumberSystemUnit, "Decimal", f.txtNumberSystemValue, "255", f.btnNumberSystemCalculate)
                       ' Number-system results sit in column 1; 255 is 11111111 in binary and FF
                       ' in hexadecimal.
                       Assert.Equal("11111111", Result(f.lsvNumberSystemReport, "Binary", 1))
                       Assert.Equal("FF", Result(f.lsvNumberSystemReport, "Hexadecimal", 1))
                       Calculate(f, f.tabNumberSystem, f.cboNumberSystemUnit, "Hexadecimal", f.txtNumberSystemValue, "FF", f.btnNumberSystemCalculate)
                       Assert.Equal("255", Result(f.lsvNumberSystemReport, "Decimal", 1))
                       Assert.Equal("11111111", Result(f.lsvNumberSystemReport, "Binary", 1))
                       ' G is no hexadecimal digit, so even the Hexadecimal row becomes Overflow
                       ' along with Binary.
                       Calculate(f, f.tabNumberSystem, f.cboNumberSystemUnit, "Hexadecimal", f.txtNumberSystemValue, "1G", f.btnNumberSystemCalculate)
                       ' The timer is disposed before the assertions so it has stopped before the
                       ' list is read.
                       answer.Dispose()
                       Assert.Empty(boxes)
                       Assert.Equal("Overflow", Result(f.lsvNumberSystemReport, "Binary", 1))
                       Assert.Equal("Overflow", Result(f.lsvNumberSystemReport, "Hexadecimal", 1))
                       f.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub EmptyValueGivesOverflowAndNoErrorWindow()
        RunProgram(Sub(main)
                       Dim before As Integer = ErrorCount()
                       Dim f = OpenFromMenu(Of frmUnitsConvert)(main.mnuUnitsConvert)
                       f.txtMassValue.Select()
                       Calculate(f, f.tabWeight, f.cboMassUnit, "Kilogram", f.txtMassValue, "", f.btnMassCalculate)
                       ' An empty value marks the box Overflow, fills the report with Not
                       ' available, and raises nothing through the error window.
                       Assert.Equal("Overflow", f.txtMassValue.Text)
                       Assert.Equal("Not available", Result(f.lsvMassReport, "Gram", 2))
                       Assert.Equal(before, ErrorCount())
                       f.Close()
                   End Sub)
    End Sub

    ''' <summary>
    ''' Shows the tab, chooses the unit, types the value and clicks Calculate.
    ''' </summary>
    Private Shared Sub Calculate(ByVal f As frmUnitsConvert, ByVal tab As TabPage, ByVal unit As ComboBox, ByVal unitName As String, ByVal value As TextBox, ByVal text As String, ByVal button As Button)
        ' Steps run in a user's order: page shown, unit chosen, value typed, then the click that
        ' reads them.
        f.Fenvira_TabControl1.SelectedTab = tab
        ' SelectedItem is found by equality, so unitName must match an item's text exactly.
        unit.SelectedItem = unitName
        value.Text = text
        button.PerformClick()
    End Sub

    ''' <summary>
    ''' The text in that column of the report row with that unit name.
    ''' </summary>
    Private Shared Function Result(ByVal report As ListView, ByVal unitName As String, ByVal column As Integer) As String
        ' First throws when no row has the unit name, so a missing unit fails the test with an
        ' exception rather than a wrong value.
        Return report.Items.Cast(Of ListViewItem)().First(Function(row) row.Text = unitName).SubItems(column).Text
    End Function

End Class
