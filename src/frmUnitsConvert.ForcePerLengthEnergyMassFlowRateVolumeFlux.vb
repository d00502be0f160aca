' Fills conversion tables for force per length, energy, mass flow rate and volume flux, and
' handles the calculate buttons for energy, mass flow rate, volume flux and number systems. Each
' Load method sets its unit combo to a pick-only list and its report list view to a three-column
' details grid. It then registers every unit through LoadUnits with a name, a symbol and a Decimal
' factor expressed in that section's base unit. Each click handler passes the same list view,
' combo and value text box to MakeCalculation or NumberSystemMakeCalculation. That shared trio of
' controls per quantity links loading to calculating, and every method sends its exceptions to
' HandleException.
Partial Public Class frmUnitsConvert
    Inherits System.Windows.Forms.Form

#Region " Force Per Length "

    ''' <summary>
    ''' Each factor is the number of newtons per meter in one of the listed unit. For example, one
    ''' newton spread over a foot of 0.3048 m gives 1 / 0.3048 = 3.28083989501312 N/m. The other
    ''' length divisors work the same way: decimeter ×10, centimeter ×100, millimeter ×1000, inch
    ''' ×39.37…, yard ×1.0936….
    ''' </summary>
    Private Sub LoadForcePerLengthUnits()

        ' One Try covers the whole setup, so an exception from any LoadUnits call skips all the
        ' units after it. Units already registered are not removed here.
        Try

            'Load The Force Per Length Combo
            cboForcePerLengthUnit.DropDownStyle = ComboBoxStyle.DropDownList
            ' Full-row selection highlights the unit name, symbol and result together when a row
            ' is picked.
            lsvForcePerLengthReport.FullRowSelect = True
            ' Details view is what makes the three columns added below visible, since the other
            ' ListView views do not show column headers.
            lsvForcePerLengthReport.View = View.Details

            ' Columns.Add appends, so calling this method a second time on the same list view
            ' would produce six columns. Each caption is handed to GetText in English and Greek,
            ' and the widths are in pixels.
            lsvForcePerLengthReport.Columns.Add(GetText("Unit Name", "Όνομα μονάδας"), 200, HorizontalAlignment.Left)
            lsvForcePerLengthReport.Columns.Add(GetText("Unit Symbol", "Σύμβολο μονάδας"), 120, HorizontalAlignment.Left)
            lsvForcePerLengthReport.Columns.Add(GetText("Result", "Αποτέλεσμα"), 200, HorizontalAlignment.Left)

            '-------------------------------------------------------------
            'Fill Force Per Length items list and code the conversion factors
            'The base unit is "Newton per meter"
            'Sources:
            '"Standard for metric practice"
            '"United States. National Bureau of Standards"
            '-------------------------------------------------------------
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Newton per meter", "N/m", 1D)
            ' A metric prefix on the length divides by a smaller length, so per decimeter is 10
            ' N/m and per millimeter is 1000 N/m.
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Newton per decimeter", "N/dm", 10D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Newton per centimeter", "N/cm", 100D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Newton per millimeter", "N/mm", 1000D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Newton per feet", "N/ft", 3.28083989501312D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Newton per inch", "N/in", 39.3700787401575D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Newton per yard", "N/yd", 1.09361329833771D)

            ' A kilonewton per kilometer is 1000 N over 1000 m, so it shares factor 1 with the
            ' base unit.
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Kilonewton per kilometer", "kN/km", 1D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Kilonewton per meter", "kN/m", 1000D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Kilonewton per decimeter", "kN/dm", 10000D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Kilonewton per centimeter", "kN/cm", 100000D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Kilonewton per millimeter", "kN/mm", 1000000D)
            ' The kilonewton rows are the newton rows times 1000, e.g. kN/ft = 1000 ×
            ' 3.28083989501312 = 3280.83989501312.
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Kilonewton per feet", "kN/ft", 3280.83989501312D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Kilonewton per inch", "kN/in", 39370.0787401575D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Kilonewton per yard", "kN/yd", 1093.61329833771D)

            ' The meganewton rows are the newton rows times 1,000,000, e.g. MN/km = 1,000,000 /
            ' 1000 = 1000.
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Meganewton per kilometer", "MN/km", 1000D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Meganewton per meter", "MN/m", 1000000D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Meganewton per decimeter", "MN/dm", 10000000D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Meganewton per centimeter", "MN/cm", 100000000D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Meganewton per millimeter", "MN/mm", 1000000000D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Meganewton per feet", "MN/ft", 3280839.89501312D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Meganewton per inch", "MN/in", 39370078.7401575D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Meganewton per yard", "MN/yd", 1093613.29833771D)

            ' One kilopond is taken as 9.80665 N, and the length divisors are then applied. For
            ' example, kp/ft = 9.80665 × 3.28083989501312 = 32.1740485564304.
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Kilopond per meter", "kp/m", 9.80665D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Kilopond per decimeter", "kp/dm", 98.0665D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Kilopond per centimeter", "kp/cm", 980.665D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Kilopond per millimeter", "kp/mm", 9806.65D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Kilopond per feet", "kp/ft", 32.1740485564304D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Kilopond per inch", "kp/in", 386.088582677165D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Kilopond per yard", "kp/yd", 10.7246828521435D)

            ' A megapond is 1000 kiloponds, so each row is the matching kilopond row times 1000,
            ' e.g. MP/m = 9806.65.
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Megapond per meter", "MP/m", 9806.65D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Megapond per decimeter", "MP/dm", 98066.5D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Megapond per centimeter", "MP/cm", 980665D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Megapond per millimeter", "MP/mm", 9806650D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Megapond per feet", "MP/ft", 32174.0485564304D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Megapond per inch", "MP/in", 386088.582677165D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Megapond per yard", "MP/yd", 10724.6828521435D)

            ' One pound-force is taken as 4.4482216152605 N. For example, lbf/in = 4.4482216152605
            ' / 0.0254 = 175.126835246476.
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Pound force per meter", "lbf/m", 4.4482216152605D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Pound force per decimeter", "lbf/dm", 44.482216152605D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Pound force per centimeter", "lbf/cm", 444.82216152605D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Pound force per millimeter", "lbf/mm", 4448.2216152605D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Pound force per feet", "lbf/ft", 14.5939029372064D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Pound force per inch", "lbf/in", 175.126835246476D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Pound force per yard", "lbf/yd", 4.86463431240212D)

            ' A kip is 1000 pound-force, so each kip row is the matching lbf row times 1000.
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Kilopound force per meter", "kip/m", 4448.2216152605D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Kilopound force per decimeter", "kip/dm", 44482.216152605D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Kilopound force per centimeter", "kip/cm", 444822.16152605D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Kilopound force per millimeter", "kip/mm", 4448221.6152605D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Kilopound force per feet", "kip/ft", 14593.9029372064D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Kilopound force per inch", "kip/in", 175126.835246476D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Kilopound force per yard", "kip/yd", 4864.63431240212D)

            ' One poundal is taken as 0.138254954376 N. Per foot gives 0.138254954376 / 0.3048 =
            ' 0.45359237, and per yard gives / 0.9144 = 0.151197456666667, rounded to 15
            ' significant digits.
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Poundal per meter", "pdl/m", 0.138254954376D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Poundal per decimeter", "pdl/dm", 1.38254954376D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Poundal per centimeter", "pdl/cm", 13.8254954376D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Poundal per millimeter", "pdl/mm", 138.254954376D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Poundal per feet", "pdl/ft", 0.45359237D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Poundal per inch", "pdl/in", 5.44310844D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Poundal per yard", "pdl/yd", 0.151197456666667D)

            ' One dyne is 0.00001 N, so per centimeter the factor becomes 0.00001 × 100 = 0.001.
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Dyne per meter", "dyn/m", 0.00001D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Dyne per decimeter", "dyn/dm", 0.0001D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Dyne per centimeter", "dyn/cm", 0.001D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Dyne per millimeter", "dyn/mm", 0.01D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Dyne per feet", "dyn/ft", 0.0000328083989501312D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Dyne per inch", "dyn/in", 0.000393700787401575D)
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Dyne per yard", "dyn/yd", 0.0000109361329833771D)

            ' A joule is a newton meter, so J/m² reduces to N/m and takes factor 1. It therefore
            ' sits in the list beside N/m and kN/km with the same factor.
            LoadUnits(lsvForcePerLengthReport, cboForcePerLengthUnit, _
            "Joule per square meter", "J/m^2", 1D)

        Catch myException As Exception ' Handle any exceptions here.
            HandleException(myException)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Hands the energy report, unit combo and value box to MakeCalculation. These are the controls
    ''' that LoadEnergyUnits configures and fills. Any exception goes to HandleException instead of
    ''' leaving the click event.
    ''' </summary>
    Private Sub btnEnergyCalculate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnergyCalculate.Click

        Try
            MakeCalculation(lsvEnergyReport, cboEnergyUnit, txtEnergyValue)
        Catch myException As Exception ' Handle any exceptions here.
            HandleException(myException)
        End Try

    End Sub

#Region " Energy "

    ''' <summary>
    ''' Factors are joules per unit. Newtonmeter, Joule and Watt second each have factor 1 because 1
    ''' N·m = 1 W·s = 1 J.
    ''' </summary>
    Private Sub LoadEnergyUnits()

        Try

            'Load The Energy Combo
            cboEnergyUnit.DropDownStyle = ComboBoxStyle.DropDownList
            lsvEnergyReport.FullRowSelect = True
            lsvEnergyReport.View = View.Details

            lsvEnergyReport.Columns.Add(GetText("Unit Name", "Όνομα μονάδας"), 200, HorizontalAlignment.Left)
            lsvEnergyReport.Columns.Add(GetText("Unit Symbol", "Σύμβολο μονάδας"), 120, HorizontalAlignment.Left)
            lsvEnergyReport.Columns.Add(GetText("Result", "Αποτέλεσμα"), 200, HorizontalAlignment.Left)

            '---------------------------------------------------------------
            'Fill Energy items list and code the conversion factors
            'The base unit is "Joule"
            'Sources:
            '"Standard for metric practice"
            '"United States. National Bureau of Standards"
            '"The International System of Units (SI)"
            '"CRC handbook of chemistry and physics"
            '"Chemical engineering"
            '---------------------------------------------------------------
            LoadUnits(lsvEnergyReport, cboEnergyUnit, _
            "Newtonmeter", "Nm", 1D)
            LoadUnits(lsvEnergyReport, cboEnergyUnit, _
            "Joule", "J", 1D)
            LoadUnits(lsvEnergyReport, cboEnergyUnit, _
            "Kilojoule", "kJ", 1000D)
            LoadUnits(lsvEnergyReport, cboEnergyUnit, _
            "Watt second", "Ws", 1D)
            ' A watt hour is 1 W for 3600 s, so its factor is 3600; the kilowatt hour is 1000
            ' times that, 3,600,000.
            LoadUnits(lsvEnergyReport, cboEnergyUnit, _
            "Watt hour", "Wh", 3600D)
            LoadUnits(lsvEnergyReport, cboEnergyUnit, _
            "Kilowatt hour", "kWh", 3600000D)
            ' The lowercase calorie is 4.1868 J. The capitalised Calorie below is 1000 of them
            ' (4186.8 J), so the two entries differ only by capital letter and symbol.
            LoadUnits(lsvEnergyReport, cboEnergyUnit, _
            "calorie", "cal", 4.1868D)
            LoadUnits(lsvEnergyReport, cboEnergyUnit, _
            "Calorie", "C, kcal", 4186.8D)
            ' Pferdestarke-hour and horsepower-hour are hourly energies of two different
            ' horsepower definitions, hence the different factors.
            LoadUnits(lsvEnergyReport, cboEnergyUnit, _
            "Pferdestarke-hour", "PSh", 2647795.32D)
            LoadUnits(lsvEnergyReport, cboEnergyUnit, _
            "Hoursepower-hour", "HPh", 2684519.53769617D)
            ' The manpower-hour factor is exactly one tenth of the horsepower-hour factor.
            LoadUnits(lsvEnergyReport, cboEnergyUnit, _
            "Manpower-hour", "MPh", 268451.953769617D)
            LoadUnits(lsvEnergyReport, cboEnergyUnit, _
            "Kilopond meter", "kpm", 9.80665D)
            ' A torque-style unit is force times length: lbf·ft = 4.4482216152605 × 0.3048 =
            ' 1.3558179483314, and pdl·ft = 0.138254954376 × 0.3048 = 0.0421401100938048.
            LoadUnits(lsvEnergyReport, cboEnergyUnit, _
            "Pound-force feet", "lbf.ft", 1.3558179483314D)
            LoadUnits(lsvEnergyReport, cboEnergyUnit, _
            "Poundal-force feet", "pdl.ft", 0.0421401100938048D)
            ' The therm is 100,000 BTU and the quad is 10^15 BTU, which gives 105505585.262 and
            ' 1055055852620000000 J.
            LoadUnits(lsvEnergyReport, cboEnergyUnit, _
            "British thermal unit", "BTU", 1055.05585262D)
            LoadUnits(lsvEnergyReport, cboEnergyUnit, _
            "Therm", "th", 105505585.262D)
            ' The quad literal, about 1.06 × 10^18, fits comfortably within Decimal's range of
            ' about 7.9 × 10^28.
            LoadUnits(lsvEnergyReport, cboEnergyUnit, _
            "Quad", "qd", 1055055852620000000D)
            ' 1.602176 × 10^-19 J is written with 25 decimal places, inside Decimal's limit of 28,
            ' so the literal keeps all its digits.
            LoadUnits(lsvEnergyReport, cboEnergyUnit, _
            "Electronvolt", "eV", 0.0000000000000000001602176D)

        Catch myException As Exception ' Handle any exceptions here.
            HandleException(myException)
        End Try

    End Sub

#End Region

#Region " Mass Flow Rate "

    ''' <summary>
    ''' Passes the mass flow rate report, combo and value box to MakeCalculation, using the controls
    ''' prepared by LoadMassFlowRateUnits. Exceptions are routed to HandleException.
    ''' </summary>
    Private Sub btnMassFlowRateCalculate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMassFlowRateCalculate.Click

        Try
            MakeCalculation(lsvMassFlowRateReport, cboMassFlowRateUnit, txtMassFlowRateValue)
        Catch myException As Exception ' Handle any exceptions here.
            HandleException(myException)
        End Try

    End Sub

    ''' <summary>
    ''' Factors are kilograms per second per unit. Per minute, hour and day divide by 60, 3600 and
    ''' 86400; for example, kg/d = 1 / 86400 = 0.0000115740740740741.
    ''' </summary>
    Private Sub LoadMassFlowRateUnits()

        Try

            'Load The Mass Flow Rate Combo
            cboMassFlowRateUnit.DropDownStyle = ComboBoxStyle.DropDownList
            lsvMassFlowRateReport.FullRowSelect = True
            lsvMassFlowRateReport.View = View.Details

            lsvMassFlowRateReport.Columns.Add(GetText("Unit Name", "Όνομα μονάδας"), 200, HorizontalAlignment.Left)
            lsvMassFlowRateReport.Columns.Add(GetText("Unit Symbol", "Σύμβολο μονάδας"), 120, HorizontalAlignment.Left)
            lsvMassFlowRateReport.Columns.Add(GetText("Result", "Αποτέλεσμα"), 200, HorizontalAlignment.Left)

            '-------------------------------------------------------------
            'Fill Mass Flow Rate items list and code the conversion factors
            'The base unit is "Kilogram per Second"
            'Sources:
            '"Standard for metric practice"
            '"United States. National Bureau of Standards"
            '"The International System of Units (SI)"
            '"CRC handbook of chemistry and physics"
            '"Metric: a measure for progress in Europe"
            '-------------------------------------------------------------
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Kilogram per second", "kg/s", 1D)
            ' Repeating fractions such as 1/60 are rounded to 15 significant digits, so results
            ' for these units carry that precision rather than Decimal's full 28 digits.
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Kilogram per minute", "kg/m", 0.0166666666666667D)
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Kilogram per hour", "kg/h", 0.000277777777777778D)
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Kilogram per day", "kg/d", 0.0000115740740740741D)
            ' Gram rows are the kilogram rows divided by 1000.
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Gram per second", "g/s", 0.001D)
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Gram per minute", "g/m", 0.0000166666666666667D)
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Gram per hour", "g/h", 0.000000277777777777778D)
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Gram per day", "g/d", 0.0000000115740740740741D)
            ' One pound is 0.45359237 kg, so lb/min = 0.45359237 / 60 = 0.00755987283333333.
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Pound per second", "lb/s", 0.45359237D)
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Pound per minute", "lb/m", 0.00755987283333333D)
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Pound per hour", "lb/h", 0.000125997880555556D)
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Pound per day", "lb/d", 0.00000524991168981482D)
            ' Here t is the metric ton of 1000 kg, giving 1000 kg/s for one ton per second.
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Ton per second", "t/s", 1000D)
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Ton per minute", "t/m", 16.6666666666667D)
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Ton per hour", "t/h", 0.277777777777778D)
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Ton per day", "t/d", 0.0115740740740741D)
            ' A long ton is 2240 lb: 2240 × 0.45359237 = 1016.0469088 kg.
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Long ton (Britain) per second", "tn/s", 1016.0469088D)
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Long ton (Britain) per minute", "tn/m", 16.9341151466667D)
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Long ton (Britain) per hour", "tn/h", 0.282235252444444D)
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Long ton (Britain) per day", "tn/d", 0.0117598021851852D)
            ' A short ton is 2000 lb: 2000 × 0.45359237 = 907.18474 kg.
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Short ton (America) per second", "sh tn/s", 907.18474D)
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Short ton (America) per minute", "sh tn/m", 15.1197456666667D)
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Short ton (America) per hour", "sh tn/h", 0.251995761111111D)
            LoadUnits(lsvMassFlowRateReport, cboMassFlowRateUnit, _
            "Short ton (America) per day", "sh tn/d", 0.0104998233796296D)

        Catch myException As Exception ' Handle any exceptions here.
            HandleException(myException)
        End Try

    End Sub

#End Region

#Region " Volume Flux "

    ''' <summary>
    ''' Passes the volume flux report, combo and value box to MakeCalculation, using the controls
    ''' prepared by LoadVolumeFluxUnits. Exceptions are routed to HandleException.
    ''' </summary>
    Private Sub btnVolumeFluxCalculate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolumeFluxCalculate.Click

        Try
            MakeCalculation(lsvVolumeFluxReport, cboVolumeFluxUnit, txtVolumeFluxValue)
        Catch myException As Exception ' Handle any exceptions here.
            HandleException(myException)
        End Try

    End Sub

    ''' <summary>
    ''' Factors are cubic meters per second per unit. A liter is one dm³ (0.001 m³) and a milliliter
    ''' one cm³ (0.000001 m³). Time divisors of 60, 3600 and 86400 turn per-second rows into
    ''' per-minute, per-hour and per-day rows.
    ''' </summary>
    Private Sub LoadVolumeFluxUnits()

        Try

            'Load The Volume Flux Combo
            cboVolumeFluxUnit.DropDownStyle = ComboBoxStyle.DropDownList
            lsvVolumeFluxReport.FullRowSelect = True
            lsvVolumeFluxReport.View = View.Details

            lsvVolumeFluxReport.Columns.Add(GetText("Unit Name", "Όνομα μονάδας"), 200, HorizontalAlignment.Left)
            lsvVolumeFluxReport.Columns.Add(GetText("Unit Symbol", "Σύμβολο μονάδας"), 120, HorizontalAlignment.Left)
            lsvVolumeFluxReport.Columns.Add(GetText("Result", "Αποτέλεσμα"), 200, HorizontalAlignment.Left)

            '--------------------------------------------------------------
            'Fill Volume Flux items list and code the conversion factors
            'The base volume flux is "Cubic meter per Second"
            'Sources:
            '"Standard for metric practice"
            '"United States. National Bureau of Standards"
            '"Metric: a measure for progress in Europe"
            '--------------------------------------------------------------
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Cubic meter per second", "m^3/s", 1D)
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Cubic meter per minute", "m^3/m", 0.0166666666666667D)
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Cubic meter per hour", "m^3/h", 0.000277777777777778D)
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Cubic meter per day", "m^3/d", 0.0000115740740740741D)
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Liter per second", "dm^3/s", 0.001D)
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Liter per minute", "dm^3/m", 0.0000166666666666667D)
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Liter per hour", "dm^3/h", 0.000000277777777777778D)
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Liter per day", "dm^3/d", 0.0000000115740740740741D)
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Milliliter per second", "cm^3/s", 0.000001D)
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Milliliter per minute", "cm^3/m", 0.0000000166666666666667D)
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Milliliter per hour", "cm^3/h", 0.000000000277777777777778D)
            ' 0.000001 / 86400 = 0.0000000000115740740740741 uses 25 decimal places, close to
            ' Decimal's 28-place limit.
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Milliliter per day", "cm^3/d", 0.0000000000115740740740741D)
            ' A cubic mile is 1609.344³ m³ = 4168181825.44058 after rounding, and the per-day row
            ' divides that by 86400.
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Cubic mile per second", "mi^3/s", 4168181825.44058D)
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Cubic mile per minute", "mi^3/m", 69469697.0906763D)
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Cubic mile per hour", "mi^3/h", 1157828.28484461D)
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Cubic mile per day", "mi^3/d", 48242.8452018586D)
            ' A cubic foot is 0.3048³ = 0.028316846592 m³, exact in Decimal, and per minute gives
            ' 0.028316846592 / 60 = 0.0004719474432.
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Cubic feet per second", "ft^3/s", 0.028316846592D)
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Cubic feet per minute", "ft^3/m", 0.0004719474432D)
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Cubic feet per hour", "ft^3/h", 0.00000786579072D)
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Cubic feet per day", "ft^3/d", 0.00000032774128D)
            ' A cubic inch is 0.0254³ = 0.000016387064 m³.
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Cubic inch per second", "in^3/s", 0.000016387064D)
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Cubic inch per minute", "in^3/m", 0.000000273117733333333D)
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Cubic inch per hour", "in^3/h", 0.00000000455196222222222D)
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Cubic inch per day", "in^3/d", 0.000000000189665092592593D)
            ' A cubic yard is 0.9144³ = 0.764554857984 m³.
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Cubic yard per second", "yd^3/s", 0.764554857984D)
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Cubic yard per minute", "yd^3/m", 0.0127425809664D)
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Cubic yard per hour", "yd^3/h", 0.00021237634944D)
            LoadUnits(lsvVolumeFluxReport, cboVolumeFluxUnit, _
            "Cubic yard per day", "yd^3/d", 0.00000884901456D)

        Catch myException As Exception ' Handle any exceptions here.
            HandleException(myException)
        End Try

    End Sub

#End Region

#Region " Number System "

    ''' <summary>
    ''' Number systems use NumberSystemMakeCalculation rather than MakeCalculation, but with the
    ''' same report, combo and value box trio. Exceptions are routed to HandleException in the same
    ''' way.
    ''' </summary>
    Private Sub btnNumberSystemCalculate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNumberSystemCalculate.Click

        Try
            NumberSystemMakeCalculation(lsvNumberSystemReport, cboNumberSystemUnit, txtNumberSystemValue)
        Catch myException As Exception ' Handle any exceptions here.
            HandleException(myException)
        End Try

    End Sub

#End Region

End Class
