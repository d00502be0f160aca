' Fills the report lists and unit combo boxes of the form for power, angle, area, time, frequency
' and speed, and connects several Calculate buttons to one shared calculation. Each Load method
' sets its combo to pick-only mode, gives its list view three headers, and then registers each
' unit through LoadUnits with a name, a symbol and a factor. Within a category, every factor uses
' the scale of the entries whose factor is 1: watt, degree, square meter, second, hertz and meter
' per second. Each click handler passes its tab's list view, combo and value text box to
' MakeCalculation. Every method sends any exception to HandleException instead of letting it leave
' the method.
Partial Public Class frmUnitsConvert
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets up the power tab. The combo becomes DropDownList, so the user can only pick a listed
    ''' unit and cannot type free text. The factors are in watts, so each one states how many watts
    ''' one of that unit equals; for example, 1 kW gives 1000.
    ''' </summary>
    Private Sub LoadPowerUnits()
        ' If a step fails, the remaining headers and units are skipped and the exception goes to
        ' HandleException, so a partly filled list and combo can remain.
        Try

            ' Make combo box to DropDownList
            cboPowerUnit.DropDownStyle = ComboBoxStyle.DropDownList

            ' The column widths are 200, 120 and 200 pixels, the same on every tab in this class.
            With lsvPowerReport

                ' Select All Row when an item is selected
                .FullRowSelect = True

                ' Make listview to details report
                .View = View.Details

                ' Add Columns Headers
                .Columns.Add(GetText("Unit Name", "Όνομα μονάδας"), 200, HorizontalAlignment.Left)
                ' GetText receives an English and a Greek caption for each header.
                .Columns.Add(GetText("Unit Symbol", "Σύμβολο μονάδας"), 120, HorizontalAlignment.Left)
                .Columns.Add(GetText("Result", "Αποτέλεσμα"), 200, HorizontalAlignment.Left)

            End With

            ' Newtonmeter per second, joule per second and watt all carry factor 1, because 1
            ' N·m/s = 1 J/s = 1 W.
            LoadUnits(lsvPowerReport, cboPowerUnit, "Newtonmeter per second", "Nm/s", 1)
            LoadUnits(lsvPowerReport, cboPowerUnit, "Joule per second", "J/s", 1)
            ' One kJ per hour is 1000 J spread over 3600 s, about 0.2778 W. The / operator in VB
            ' always gives a Double, so this does not truncate to 0.
            LoadUnits(lsvPowerReport, cboPowerUnit, "Kilojoule per hour", "kJ/h", 1000 / 3600)
            LoadUnits(lsvPowerReport, cboPowerUnit, "Watt", "W", 1)
            LoadUnits(lsvPowerReport, cboPowerUnit, "Kilowatt", "kW", 1000)
            LoadUnits(lsvPowerReport, cboPowerUnit, "Megawatt", "MW", 1000000)
            LoadUnits(lsvPowerReport, cboPowerUnit, "Kilocalorie per hour", "kcal/h", 1.163)
            LoadUnits(lsvPowerReport, cboPowerUnit, "Pferdestarke", "PS", 735.4987)
            ' The manpower factor on the next line is exactly one tenth of this one:
            ' 745.69987158227 / 10 = 74.569987158227.
            LoadUnits(lsvPowerReport, cboPowerUnit, "Hoursepower (Britain)", "HP", 745.69987158227)
            LoadUnits(lsvPowerReport, cboPowerUnit, "Manpower", "MP", 74.569987158227)
            LoadUnits(lsvPowerReport, cboPowerUnit, "British thermal unit per second", "BTU/s", 1055.05585262)
            ' The per-minute and per-hour BTU entries reuse the per-second factor: 1055.05585262 /
            ' 60 ≈ 17.584 W and 1055.05585262 / 3600 ≈ 0.29307 W.
            LoadUnits(lsvPowerReport, cboPowerUnit, "British thermal unit per minute", "BTU/m", 1055.05585262 / 60)
            LoadUnits(lsvPowerReport, cboPowerUnit, "British thermal unit per hour", "BTU/h", 1055.05585262 / 3600)

        Catch ex As Exception
            ' Receives any exception raised by the setup above, including one thrown inside
            ' LoadUnits.
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a click of the angle Calculate button. It hands the angle list, the unit combo and
    ''' the input box to MakeCalculation, the same routine every Calculate handler in this class
    ''' uses.
    ''' </summary>
    Private Sub btnAngleCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAngleCalculate.Click
        Try

            MakeCalculation(lsvAngleReport, cboAngleUnit, txtAngleValue)

        Catch ex As Exception
            ' Catching here keeps an exception from the calculation from escaping the Click event;
            ' it is passed to HandleException.
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets up the angle tab in the same way as power, with factors in degrees.
    ''' </summary>
    Private Sub LoadAngleUnits()
        Try

            ' Make combo box to DropDownList
            cboAngleUnit.DropDownStyle = ComboBoxStyle.DropDownList

            ' Columns.Add appends, so running this method a second time on the same list would add
            ' another three headers.
            With lsvAngleReport

                ' Select All Row when an item is selected
                .FullRowSelect = True

                ' Make listview to details report
                .View = View.Details

                ' Add Columns Headers
                .Columns.Add(GetText("Unit Name", "Όνομα μονάδας"), 200, HorizontalAlignment.Left)
                .Columns.Add(GetText("Unit Symbol", "Σύμβολο μονάδας"), 120, HorizontalAlignment.Left)
                .Columns.Add(GetText("Result", "Αποτέλεσμα"), 200, HorizontalAlignment.Left)

            End With

            LoadUnits(lsvAngleReport, cboAngleUnit, "Degrees", "deg", 1)
            ' A radian is 180/π ≈ 57.2958 degrees.
            LoadUnits(lsvAngleReport, cboAngleUnit, "Radians", "rad", 57.2957795130823)
            ' A gon is 360/400 = 0.9 degrees.
            LoadUnits(lsvAngleReport, cboAngleUnit, "Grade", "gon", 0.9)

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Forwards the area tab's list, combo and value box to MakeCalculation.
    ''' </summary>
    Private Sub btnAreaCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAreaCalculate.Click
        Try

            MakeCalculation(lsvAreaReport, cboAreaUnit, txtAreaValue)

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets up the area tab. The factors are in square meters.
    ''' </summary>
    Private Sub LoadAreaUnits()
        Try

            ' Make combo box to DropDownList
            cboAreaUnit.DropDownStyle = ComboBoxStyle.DropDownList

            ' Same three headers as the other tabs, added before any unit is loaded.
            With lsvAreaReport

                ' Select All Row when an item is selected
                .FullRowSelect = True

                ' Make listview to details report
                .View = View.Details

                ' Add Columns Headers
                .Columns.Add((GetText("Unit Name", "Όνομα μονάδας")), 200, HorizontalAlignment.Left)
                .Columns.Add((GetText("Unit Symbol", "Σύμβολο μονάδας")), 120, HorizontalAlignment.Left)
                .Columns.Add((GetText("Result", "Αποτέλεσμα")), 200, HorizontalAlignment.Left)

            End With

            LoadUnits(lsvAreaReport, cboAreaUnit, "Square meter", "m^2", 1)
            ' One square kilometer is 1000 × 1000 = 1,000,000 m².
            LoadUnits(lsvAreaReport, cboAreaUnit, "Square kilometer", "km^2", 1000000)
            ' Fractions are written as divisions that VB evaluates in Double: dm² = 0.01, cm² =
            ' 0.0001 and mm² = 0.000001 m².
            LoadUnits(lsvAreaReport, cboAreaUnit, "Square decimeter", "dm^2", 1 / 100)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Square centimeter", "cm^2", 1 / 10000)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Square millimeter", "mm^2", 1 / 1000000)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Are", "a", 100)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Hectare", "ha", 10000)
            ' The acre value 4046.8564224 m² is reused below for Morgen (Brasil), for the rood
            ' (divided by 4, giving 1011.7141056) and for the square chain (divided by 10, giving
            ' 404.68564224).
            LoadUnits(lsvAreaReport, cboAreaUnit, "Acre (Britain)", "acre", 4046.8564224)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Wurttemberg)", "Mg-Wu", 3152)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Preussen)", "Mg-Pr", 2553.22)
            ' Several Morgen factors are written as products; each product comes out in m², for
            ' example 36 * 100 = 3600.
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Baden)", "Mg-Ba", 36 * 100)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Hannover)", "Mg-Ha", 2621)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Hessen)", "Mg-He", 2500)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Franken)", "Mg-Fr", 2000)
            ' 56.4 * 40 = 2256 m².
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Oldenburg)", "Mg-Ol", 56.4 * 40)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Oldenburg-Juck)", "Mg-OJ", 4538)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Kassel)", "Mg-Ka", 23.86 * 100)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Bremen)", "Mg-Ka", 2572)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Koln)", "Mg-Kn", 31.76 * 100)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Bayern)", "Mg-By", 34.07 * 100)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Hamburg)", "Mg-HH", 96.58 * 100)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (HH: Geest-Scheffel)", "Mg-HH", 4205)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Kehdinger Marschmorgen)", "Mg-KM", 104.77 * 100)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Hadeln)", "Mg-Hd", 117.8 * 100)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Holstein)", "Mg-Ho", 50.46 * 100)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Schleswig-Holstein)", "Mg-SH", 54.66 * 100)
            ' 560117 / 100 = 5601.17 m².
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Kulmischer Morgen)", "Mg-Ku", 560117 / 100)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Ostfriesland)", "Mg-Of", 56.74 * 100)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Mecklenburg)", "Mg-Me", 65 * 100)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Harburg & Stade)", "Mg-Me", 81.85 * 100)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Brasil)", "Mg-Br", 4046.8564224)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (France)", "Mg-Fr", 52 * 100)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Morgen (Hungary)", "Mg-Un", 5754.6412858599)
            ' In VB, ^ always returns a Double, so one square inch is 0.0254² = 0.00064516 m².
            ' Feet and yards follow the same pattern with 0.3048 m and 0.9144 m.
            LoadUnits(lsvAreaReport, cboAreaUnit, "Square Inch", "in^2", 2.54E-02 ^ 2)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Square feet", "ft^2", 3.048E-01 ^ 2)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Square yard", "yd^2", 9.144000E-01 ^ 2)
            ' 1609.344² = 2,589,988.110336 m². The Section entry below uses the same expression.
            LoadUnits(lsvAreaReport, cboAreaUnit, "Square mile (Britain)", "mi^2", 1609.344 ^ 2)
            ' 1852 * 1852 = 3,429,904 is an Integer product that still fits in 32 bits.
            LoadUnits(lsvAreaReport, cboAreaUnit, "Square naut. mile", "NM^2", 1852 * 1852)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Square rod (Britain & America)", "sq rd", 5.0292 ^ 2)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Rood (Britain & America)", "ro", 4046.8564224 / 4)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Section", "se", 1609.344 ^ 2)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Square chain (Britain)", "sq-ch", 4046.8564224 / 10)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Township", "ts", 93239944.9669092)
            ' 10.0E-29 is the same value as 1E-28 m².
            LoadUnits(lsvAreaReport, cboAreaUnit, "Barn (nuclear physics)", "b", 10.0E-29)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Square Fathom (Hungary)", "sFtu", 1.8964838 ^ 2)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Square chi (China)", "sch", 0.1111111)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Square Chr (Taiwan)", "sChr", 0.091827)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Square cun (China)", "scu", 0.001111111)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Square Lar (Thailand)", "sLa", 0.8359810624)
            ' 0.030303² ≈ 0.000918272 m².
            LoadUnits(lsvAreaReport, cboAreaUnit, "Square Tsuen (Taiwan)", "sTs", 0.030303 ^ 2)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Square Va (Thailand)", "sVa", 4)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Square zhang (China)", "szh", 11.11111)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Chou, cho (Japan)", "Ch", 9917.355)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Danbo (Korea)", "Da", 991.74)
            ' The Chinese entries divide 6666667 by powers of ten: fen 66.66667, li 6.666667, mu
            ' 666.6667 and qing 66666.67 m².
            LoadUnits(lsvAreaReport, cboAreaUnit, "Fen (China)", "fe", 6666667 / 100000)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Heilhou Shaku (Japan)", "HS", 0.091827)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Jeongbo (Korea)", "Je", 9917.4)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Li (China)", "li", 6666667 / 1000000)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Mu (China)", "Mu", 6666667 / 10000)
            ' 20² = 400 m²; the Talang Wah entry below uses 2² = 4 m².
            LoadUnits(lsvAreaReport, cboAreaUnit, "Ngan (Thailand)", "ng", 20 ^ 2)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Ping (Taiwan)", "Pi", 3.3058)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Pyeong (Korea)", "Py", 3.3058)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Pyeongbangja (Korea)", "Pb", 0.09182)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Qing (China)", "qi", 6666667 / 100)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Rai (Thailand)", "Rai", 1600)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Se (Japan)", "Se", 99.17355)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Talang Wah (Thailand)", "tw", 2 ^ 2)
            LoadUnits(lsvAreaReport, cboAreaUnit, "Tan, tann (Japan)", "Tan", 991.7355)
            ' 330578 / 100000 = 3.30578 m².
            LoadUnits(lsvAreaReport, cboAreaUnit, "Tsubo (Japan)", "Tsu", 330578 / 100000)

        Catch ex As Exception
            ' Any failure among the many area entries stops loading at that entry, and the
            ' exception is passed on here.
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Forwards the time tab's list, combo and value box to MakeCalculation.
    ''' </summary>
    Private Sub btnTimeCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimeCalculate.Click
        Try

            MakeCalculation(lsvTimeReport, cboTimeUnit, txtTimeValue)

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets up the time tab. The factors are in seconds.
    ''' </summary>
    Private Sub LoadTimeUnits()
        Try

            ' Make combo box to DropDownList
            cboTimeUnit.DropDownStyle = ComboBoxStyle.DropDownList

            With lsvTimeReport

                ' Select All Row when an item is selected
                .FullRowSelect = True

                ' Make listview to details report
                .View = View.Details

                ' Add Columns Headers
                .Columns.Add((GetText("Unit Name", "Όνομα μονάδας")), 200, HorizontalAlignment.Left)
                .Columns.Add((GetText("Unit Symbol", "Σύμβολο μονάδας")), 120, HorizontalAlignment.Left)
                .Columns.Add((GetText("Result", "Αποτέλεσμα")), 200, HorizontalAlignment.Left)

            End With

            LoadUnits(lsvTimeReport, cboTimeUnit, "Second", "s", 1)
            LoadUnits(lsvTimeReport, cboTimeUnit, "Minute", "min", 60)
            ' An hour is 3600 s and a day (next line) is 86,400 s. The following entries multiply
            ' on: week 604,800, fortnight 1,209,600, 29-day month 2,505,600 and 30-day month
            ' 2,592,000.
            LoadUnits(lsvTimeReport, cboTimeUnit, "Hour", "h", 60 * 60)
            LoadUnits(lsvTimeReport, cboTimeUnit, "Day", "d", 60 * 60 * 24)
            LoadUnits(lsvTimeReport, cboTimeUnit, "Week", "wk", 60 * 60 * 24 * 7)
            LoadUnits(lsvTimeReport, cboTimeUnit, "Fortnight", "fn", 60 * 60 * 24 * 7 * 2)
            LoadUnits(lsvTimeReport, cboTimeUnit, "Month hollow", "mo-h", 60 * 60 * 24 * 29)
            LoadUnits(lsvTimeReport, cboTimeUnit, "Month full", "mo-f", 60 * 60 * 24 * 30)
            ' A 365-day year of 31,536,000 s divided by 4 gives 7,884,000 s.
            LoadUnits(lsvTimeReport, cboTimeUnit, "Quarter", "qt", 60 * 60 * 24 * 365 / 4)
            LoadUnits(lsvTimeReport, cboTimeUnit, "Year calender", "a-c", 60 * 60 * 24 * 365)
            ' 97 / 400 = 0.2425, so the year is 365.2425 days, or 31,556,952 s.
            LoadUnits(lsvTimeReport, cboTimeUnit, "Year gregorian", "a-g", 60 * 60 * 24 * (365 + 97 / 400))
            ' 365.25 days gives 31,557,600 s.
            LoadUnits(lsvTimeReport, cboTimeUnit, "Year julian", "a-j", 60 * 60 * 24 * 365.25)
            ' 315,360,000 s still fits in a 32-bit Integer, so no suffix is needed.
            LoadUnits(lsvTimeReport, cboTimeUnit, "Decade", "dec", 60 * 60 * 24 * 365 * 10)
            ' The L suffix makes the product Long. 60*60*24*365*100 = 3,153,600,000, which is
            ' above Integer's maximum of 2,147,483,647.
            LoadUnits(lsvTimeReport, cboTimeUnit, "Century calendar", "c-c", 60L * 60 * 24 * 365 * 10 * 10)
            ' No L is needed here: 97 / 400 is a Double, which makes the whole product a Double,
            ' giving 3,155,695,200 s.
            LoadUnits(lsvTimeReport, cboTimeUnit, "Century greg.", "c-g", 60 * 60 * 24 * (365 + 97 / 400) * 100)
            LoadUnits(lsvTimeReport, cboTimeUnit, "Century julian", "c-j", 60 * 60 * 24 * 365.25 * 100)
            ' Long again, because 31,536,000,000 s is far beyond the Integer range.
            LoadUnits(lsvTimeReport, cboTimeUnit, "Millenium calendar", "m-c", 60L * 60 * 24 * 365 * 10 * 10 * 10)
            LoadUnits(lsvTimeReport, cboTimeUnit, "Millenium greg.", "m-g", 60 * 60 * 24 * (365 + 97 / 400) * 1000)
            LoadUnits(lsvTimeReport, cboTimeUnit, "Millenium julian", "m-j", 60 * 60 * 24 * 365.25 * 1000)

        Catch ex As Exception
            ' Receives any exception raised while loading the time units.
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Forwards the frequency tab's list, combo and value box to MakeCalculation.
    ''' </summary>
    Private Sub btnFrequencyCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFrequencyCalculate.Click
        Try

            MakeCalculation(lsvFrequencyReport, cboFrequencyUnit, txtFrequencyValue)

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets up the frequency tab. The factors are in hertz, and 1/s, Hz and cycles per second all
    ''' carry factor 1.
    ''' </summary>
    Private Sub LoadFrequencyUnits()
        Try

            ' Make combo box to DropDownList
            cboFrequencyUnit.DropDownStyle = ComboBoxStyle.DropDownList

            With lsvFrequencyReport

                ' Select All Row when an item is selected
                .FullRowSelect = True

                ' Make listview to details report
                .View = View.Details

                ' Add Columns Headers
                .Columns.Add((GetText("Unit Name", "Όνομα μονάδας")), 200, HorizontalAlignment.Left)
                .Columns.Add((GetText("Unit Symbol", "Σύμβολο μονάδας")), 120, HorizontalAlignment.Left)
                .Columns.Add((GetText("Result", "Αποτέλεσμα")), 200, HorizontalAlignment.Left)

            End With

            LoadUnits(lsvFrequencyReport, cboFrequencyUnit, "1/Second", "1/s", 1)
            LoadUnits(lsvFrequencyReport, cboFrequencyUnit, "Hertz", "Hz", 1)
            LoadUnits(lsvFrequencyReport, cboFrequencyUnit, "Kilohertz", "kHz", 1000)
            LoadUnits(lsvFrequencyReport, cboFrequencyUnit, "Megahertz", "MHz", 1000000)
            LoadUnits(lsvFrequencyReport, cboFrequencyUnit, "Gigahertz", "GHz", 1000000000)
            ' This literal and the next two are too large for Integer, so VB types them as Long.
            ' 1E18 is still below Long's limit of about 9.22E18.
            LoadUnits(lsvFrequencyReport, cboFrequencyUnit, "Terahertz", "THz", 1000000000000)
            LoadUnits(lsvFrequencyReport, cboFrequencyUnit, "Petahertz", "PHz", 1000000000000000)
            LoadUnits(lsvFrequencyReport, cboFrequencyUnit, "Exahertz", "EHz", 1000000000000000000)
            LoadUnits(lsvFrequencyReport, cboFrequencyUnit, "Rotations (cycles) per second", "cyc/s", 1)
            ' One cycle per minute is 1/60 ≈ 0.016667 Hz, and one per hour is 1/3600 ≈ 0.00027778
            ' Hz.
            LoadUnits(lsvFrequencyReport, cboFrequencyUnit, "Rotations (cycles) per minute", "RPM", 1 / 60)
            LoadUnits(lsvFrequencyReport, cboFrequencyUnit, "Rotations (cycles) per hour", "r/h", 1 / 3600)
            ' One cycle is 2π radians, so 1 rad/s = 1/(2π) ≈ 0.159155 Hz. The per-minute and
            ' per-hour lines also divide by 60 or 3600.
            LoadUnits(lsvFrequencyReport, cboFrequencyUnit, "Radians per second", "rad/s", 1 / (2 * Math.PI))
            LoadUnits(lsvFrequencyReport, cboFrequencyUnit, "Radians per minute", "rad/m", 1 / (60 * 2 * Math.PI))
            LoadUnits(lsvFrequencyReport, cboFrequencyUnit, "Radians per hour", "rad/h", 1 / (3600 * 2 * Math.PI))
            ' One cycle is 360 degrees, so 1 deg/s = 1/360 ≈ 0.0027778 Hz.
            LoadUnits(lsvFrequencyReport, cboFrequencyUnit, "Degrees per second", "deg/s", 1 / 360)
            LoadUnits(lsvFrequencyReport, cboFrequencyUnit, "Degrees per minute", "deg/m", 1 / (60 * 360))
            LoadUnits(lsvFrequencyReport, cboFrequencyUnit, "Degrees per hour", "deg/h", 1 / (3600 * 360))
            ' One cycle is 400 gon, so 1 gon/s = 1/400 = 0.0025 Hz.
            LoadUnits(lsvFrequencyReport, cboFrequencyUnit, "Grade (Neugrad) per second", "gon/s", 1 / 400)
            LoadUnits(lsvFrequencyReport, cboFrequencyUnit, "Grade (Neugrad) per minute", "gon/m", 1 / (60 * 400))
            LoadUnits(lsvFrequencyReport, cboFrequencyUnit, "Grade (Neugrad) per hour", "gon/h", 1 / (3600 * 400))

        Catch ex As Exception
            ' Receives any exception raised while loading the frequency units.
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Forwards the speed tab's list, combo and value box to MakeCalculation.
    ''' </summary>
    Private Sub btnSpeedCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeedCalculate.Click
        Try

            MakeCalculation(lsvSpeedReport, cboSpeedUnit, txtSpeedValue)

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets up the speed tab. The factors are in meters per second.
    ''' </summary>
    Private Sub LoadSpeedUnits()
        Try

            ' Make combo box to DropDownList
            cboSpeedUnit.DropDownStyle = ComboBoxStyle.DropDownList

            With lsvSpeedReport

                ' Select All Row when an item is selected
                .FullRowSelect = True

                ' Make listview to details report
                .View = View.Details

                ' Add Columns Headers
                .Columns.Add((GetText("Unit Name", "Όνομα μονάδας")), 200, HorizontalAlignment.Left)
                .Columns.Add((GetText("Unit Symbol", "Σύμβολο μονάδας")), 120, HorizontalAlignment.Left)
                .Columns.Add((GetText("Result", "Αποτέλεσμα")), 200, HorizontalAlignment.Left)

            End With

            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Meter per second", "m/s", 1)
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Meter per minute", "m/min", 1 / 60)
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Meter per hour", "m/h", 1 / 3600)
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Kilometer per second", "km/s", 1000)
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Kilometer per minute", "km/min", 1000 / 60)
            ' 1000 / 3600 ≈ 0.27778 m/s per km/h.
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Kilometer per hour", "km/h", 1000 / 3600)
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Miles per second", "mps", 1609.344)
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Miles per minute", "mpm", 1609.344 / 60)
            ' 1609.344 / 3600 = 0.44704 m/s per mile per hour.
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Miles per hour", "mph", 1609.344 / 3600)
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Feet per second", "fps", 0.3048)
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Feet per minute", "fpm", 0.3048 / 60)
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Feet per hour", "fph", 0.3048 / 3600)
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Inch per second", "ips", 0.0254)
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Inch per minute", "ipm", 0.0254 / 60)
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Inch per hour", "iph", 0.0254 / 3600)
            ' One nautical mile per hour is 1852 / 3600 ≈ 0.51444 m/s.
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Sea miles per hour", "kn", 1852 / 3600)
            ' The sound speed entries are fixed speeds in m/s used as units, so a value of 1 in
            ' c-air means 340.2933 m/s.
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Sound speed in the air", "c-air", 340.2933)
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Sound speed in water", "c-h2o", 1484)
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Sound speed in ice", "c-ice", 3250)
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Sound speed in oil", "c-oil", 1740)
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Sound speed in glass", "c-gla", 5300)
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Sound speed in concrete", "c-ccr", 3100)
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Sound speed in timber (beech)", "c-tim", 3300)
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Sound speed in aluminium", "c-alu", 6300)
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Sound speed in copper", "c-cop", 4660)
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Sound speed in steel", "c-ste", 5920)
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Sound speed in titanium", "c-tit", 6100)
            ' 299,792,458 still fits in a 32-bit Integer.
            LoadUnits(lsvSpeedReport, cboSpeedUnit, "Light speed", "c", 299792458)

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the other Calculate handlers, using the density tab's list, combo and value
    ''' box.
    ''' </summary>
    Private Sub btnDensityCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDensityCalculate.Click
        Try

            MakeCalculation(lsvDensityReport, cboDensityUnit, txtDensityValue)

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

End Class
