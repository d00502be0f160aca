' Fills the force-per-area and volume unit pickers and their three-column report lists, and wires
' the volume and power Calculate buttons to MakeCalculation. Each unit is registered through
' LoadUnits with the report list, the combo box, a display name, a symbol and a factor. The factor
' is the size of one of that unit in the quantity's base unit: pascals (N/m²) for force per area
' and cubic meters for volume. The volume Calculate handler passes MakeCalculation the same list
' and combo that LoadVolumeUnits fills, plus the value text box. Every routine wraps its whole
' body in Try and routes any exception to HandleException.
Partial Public Class frmUnitsConvert
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets up the force-per-area picker and report list, then registers each unit with its size in
    ''' pascals, so every factor below is derived from the newton and the metre.
    ''' </summary>
    Private Sub LoadForcePerAreaUnits()
        Try
            ' DropDownList lets the user only pick one of the registered units, never type a unit
            ' name that LoadUnits did not add.
            cboForcePerAreaUnit.DropDownStyle = ComboBoxStyle.DropDownList
            lsvForcePerAreaReport.FullRowSelect = True
            ' Details view is what makes the three columns below visible, and FullRowSelect
            ' highlights a whole unit row rather than just its first cell.
            lsvForcePerAreaReport.View = View.Details
            ' Columns.Add appends, so calling this routine a second time would add a second set of
            ' three columns; widths are in pixels.
            lsvForcePerAreaReport.Columns.Add(GetText("Unit Name", "Όνομα μονάδας"), 200, HorizontalAlignment.Left)
            lsvForcePerAreaReport.Columns.Add(GetText("Unit Symbol", "Σύμβολο μονάδας"), 120, HorizontalAlignment.Left)
            lsvForcePerAreaReport.Columns.Add(GetText("Result", "Αποτέλεσμα"), 200, HorizontalAlignment.Left)
            ' The base unit, factor 1; the Pascal row further down has the same factor and so
            ' always reports the same value.
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Newton per meter²", " Νιούτον ανά μέτρο²"), "N/m²", 1)
            ' Smaller metric areas scale by the inverse of their size in m²: 1 dm² = 0.01 m², so 1
            ' N/dm² = 100 Pa; cm² gives 10,000 and mm² gives 1,000,000.
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Newton per decimeter²", "Νιούτον ανά Υποδεκάμετρο²"), "N/dm²", 100)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Newton per centimeter²", "Νιούτον ανά εκατοστό²"), "N/cm²", 10000)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Newton per millimeter²", "Νιούτον ανά χιλιοστό²"), "N/mm²", 1000000)
            ' Imperial areas use exact lengths: 1/0.3048² = 1/0.09290304 ≈ 10.7639104 for ft²,
            ' 1/0.0254² ≈ 1550.0031 for in², 1/0.9144² ≈ 1.19599 for yd².
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Newton per feet²", "Νιούτον ανά πόδι²"), "N/ft²", 10.7639104167097D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Newton per inch²", "Νιούτον ανά ίντσα²"), "N/in²", 1550.0031000062D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Newton per yard²", "Νιούτον ανά year²"), "N/yd²", 1.19599004630108D)
            ' 1000 N spread over 1,000,000 m² gives 0.001 Pa; the meganewton-per-km² row gives
            ' exactly 1 the same way.
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Kilonewton per kilometer²", "Χιλιόνιουτον ανά χιλιόμετρο²"), "kN/km²", 0.001D)
            ' Each kilonewton row is its newton row times 1000, e.g. kN/ft² 10763.9104167097 =
            ' 1000 × 10.7639104167097.
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Kilonewton per meter²", "Χιλιόνιουτον ανά μέτρο²"), "kN/m²", 1000)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Kilonewton per decimeter²", "Χιλιόνιουτον ανά Υποδεκάμετρο²"), "kN/dm²", 100000)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Kilonewton per centimeter²", "Χιλιόνιουτον ανά εκατοστό²"), "kN/cm²", 10000000)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Kilonewton per millimeter²", "Χιλιόνιουτον ανά χιλιοστό²"), "kN/mm²", 1000000000)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Kilonewton per feet²", "Χιλιόνιουτον ανά πόδι²"), "kN/ft²", 10763.9104167097D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Kilonewton per inch²", "Χιλιόνιουτον ανά ίντσα²"), "kN/in²", 1550003.1000062D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Kilonewton per yard²", "Χιλιόνιουτον ανά year²"), "kN/yd²", 1195.99004630108D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Meganewton per kilometer²", "Μεγάνιουτον ανά χιλιόμετρο²"), "MN/km²", 1)
            ' Meganewton rows are the newton rows times 1,000,000, e.g. MN/in² 1550003100.0062 =
            ' 1,000,000 × 1550.0031000062.
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Meganewton per meter²", "Μεγάνιουτον ανά μέτρο²"), "MN/m²", 1000000)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Meganewton per decimeter²", "Μεγάνιουτον ανά Υποδεκάμετρο²"), "MN/dm²", 100000000)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Meganewton per centimeter²", "Μεγάνιουτον ανά εκατοστό²"), "MN/cm²", 10000000000D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Meganewton per millimeter²", "Μεγάνιουτον ανά χιλιοστό²"), "MN/mm²", 1000000000000D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Meganewton per feet²", "Μεγάνιουτον ανά πόδι²"), "MN/ft²", 10763910.4167097D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Meganewton per inch²", "Μεγάνιουτον ανά ίντσα²"), "MN/in²", 1550003100.0062D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, GetText("Meganewton per yard²", "Μεγάνιουτον ανά year²"), "MN/yd²", 1195990.04630108D)
            ' From here on the names are passed as plain English text, not through GetText. A
            ' kilopond is 9.80665 N, which gives this factor directly.
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Kilopond per meter²", "kp/m²", 9.80665D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Kilopond per decimeter²", "kp/dm²", 980.665D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Kilopond per centimeter²", "kp/cm²", 98066.5D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Kilopond per millimeter²", "kp/mm²", 9806650)
            ' kp/ft² = 9.80665 × 10.7639104167097 ≈ 105.5579; the in² and yd² rows multiply by
            ' their area factors the same way.
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Kilopond per feet²", "kp/ft²", 105.557902088026D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Kilopond per inch²", "kp/in²", 15200.3379006758D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Kilopond per yard²", "kp/yd²", 11.7286557875585D)
            ' A megapond is 1000 kiloponds, so each megapond row is its kilopond row times 1000.
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Megapond per meter²", "MP/m²", 9806.65D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Megapond per decimeter²", "MP/dm²", 980665)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Megapond per centimeter²", "MP/cm²", 98066500)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Megapond per millimeter²", "MP/mm²", 9806650000D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Megapond per feet²", "MP/ft²", 105557.902088026D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Megapond per inch²", "MP/in²", 15200337.9006758D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Megapond per yard²", "MP/yd²", 11728.6557875585D)
            ' A pound force is 4.4482216152605 N; lbf/ft² = 4.4482216152605 × 10.7639104167097 ≈
            ' 47.8803.
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Pound force per meter²", "lbf/m²", 4.4482216152605D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Pound force per decimeter²", "lbf/dm²", 444.82216152605D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Pound force per centimeter²", "lbf/cm²", 44482.216152605D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Pound force per millimeter²", "lbf/mm²", 4448221.6152605D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Pound force per feet²", "lbf/ft²", 47.8802589803358D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Pound force per inch²", "lbf/in²", 6894.75729316836D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Pound force per yard²", "lbf/yd²", 5.32002877559287D)
            ' A kip is 1000 lbf, so each row here is its pound-force row times 1000.
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Kilopound force per meter²", "kip/m²", 4448.2216152605D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Kilopound force per dm²", "kip/dm²", 444822.16152605D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Kilopound force per cm²", "kip/cm²", 44482216.152605D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Kilopound force per mm²", "kip/mm²", 4448221615.2605D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Kilopound force per feet²", "kip/ft²", 47880.2589803358D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Kilopound force per inch²", "kip/in²", 6894757.29316836D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Kilopound force per yard²", "kip/yd²", 5320.02877559287D)
            ' A poundal is 0.138254954376 N; pdl/ft² = 0.138254954376 × 10.7639104167097 ≈
            ' 1.48816.
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Poundal per meter²", "pdl/m²", 0.138254954376D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Poundal per decimeter²", "pdl/dm²", 13.8254954376D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Poundal per centimeter²", "pdl/cm²", 1382.54954376D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Poundal per millimeter²", "pdl/mm²", 138254.954376D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Poundal per feet²", "pdl/ft²", 1.48816394356955D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Poundal per inch²", "pdl/in²", 214.295607874016D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Poundal per yard²", "pdl/yd²", 0.165351549285506D)
            ' A dyne is 0.00001 N; per cm² that becomes 0.00001 × 10,000 = 0.1 Pa.
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Dyne per meter²", "dyn/m²", 0.00001D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Dyne per decimeter²", "dyn/dm²", 0.001D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Dyne per centimeter²", "dyn/cm²", 0.1D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Dyne per millimeter²", "dyn/mm²", 10)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Dyne per feet²", "dyn/ft²", 0.000107639104167097D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Dyne per inch²", "dyn/in²", 0.015500031000062D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Dyne per yard²", "dyn/yd²", 0.0000119599004630108D)
            ' Named pressure units repeat several factors already registered: Pa matches N/m², psi
            ' matches lbf/in², mmWC matches kp/m², at matches kp/cm², so each pair reports equal
            ' results.
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Pascal", "Pa", 1)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Hectopascal", "hPa", 100)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Pound (force) per square inch", "psi", 6894.75729316836D)
            ' The inch-of-mercury factor is this one times 25.4: 133.322387415 × 25.4 ≈
            ' 3386.38864034.
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "mm quicksilver, Torr", "mmHg", 133.322387415D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Inch quicksilver", "inch Hg", 3386.38864034D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Millimeter water column", "mmWC", 9.80665D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Meter water column", "mWC", 9806.65D)
            ' Bar is 100,000 Pa; millibar is a thousandth of that, 100, the same as hPa.
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Bar", "bar", 100000)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Millibar", "mbar", 100)
            ' This factor is exactly 760 mmHg: 133.322387415 × 760 = 101325.0144354.
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Standard atmosphere", "atm", 101325.0144354D)
            LoadUnits(lsvForcePerAreaReport, cboForcePerAreaUnit, "Technical atmosphere", "at", 98066.5D)
        Catch ex As Exception
            ' Units registered before a failing call are left in place; nothing here removes them.
            HandleException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Hands MakeCalculation the report list and unit combo that LoadVolumeUnits fills, together
    ''' with the text box holding the value to convert.
    ''' </summary>
    Private Sub btnVolumeCalculate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolumeCalculate.Click
        Try
            MakeCalculation(lsvVolumeReport, cboVolumeUnit, txtVolumeValue)
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same setup as the force-per-area routine, but every factor is the unit's size in cubic
    ''' meters.
    ''' </summary>
    Private Sub LoadVolumeUnits()
        Try
            cboVolumeUnit.DropDownStyle = ComboBoxStyle.DropDownList
            lsvVolumeReport.FullRowSelect = True
            lsvVolumeReport.View = View.Details
            lsvVolumeReport.Columns.Add(GetText("Unit Name", "Όνομα μονάδας"), 200, HorizontalAlignment.Left)
            lsvVolumeReport.Columns.Add(GetText("Unit Symbol", "Σύμβολο μονάδας"), 120, HorizontalAlignment.Left)
            lsvVolumeReport.Columns.Add(GetText("Result", "Αποτέλεσμα"), 200, HorizontalAlignment.Left)

            ' Base unit, factor 1; a cubic kilometre is 1000³ = 1,000,000,000 m³.
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Cubic meter", "m^3", 1)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Cubic kilometer", "km^3", 1000000000)
            ' A liter is a cubic decimetre, 0.001 m³; milliliter (cm³) and microliter (mm³) step
            ' down by 1000 each.
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Liter", "dm^3", 0.001D)

            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Milliliter", "cm^3", 0.000001D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Microliter", "mm^3", 0.000000001D)

            ' Cubes of the exact lengths: 0.0254³ = 0.000016387064, 0.3048³ = 0.028316846592,
            ' 0.9144³ = 0.764554857984.
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Cubic inch", "in^3", 0.000016387064D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Cubic foot", "ft^3", 0.028316846592D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Cubic yard", "yd^3", 0.764554857984D)
            ' The British gallon is 4.54609 L. The American gallon is 231 in³: 231 ×
            ' 0.000016387064 = 0.003785411784.
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Gallons (Britain)", "gal-b", 0.00454609D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Gallons (America)", "gal-u", 0.003785411784D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Gallons (beer)", "gal-r", 0.004621152048D)
            ' The heaped-bushel factor below, 0.0440488377086, is exactly ten times this one.
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "US dry gallons", "gal-d", 0.00440488377086D)
            ' This is 36 British gallons: 36 × 0.00454609 = 0.16365924.
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Barrel (Britain)", "bl-br", 0.16365924D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Barrel (Britain, petrol)", "bl-fl", 0.159113D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Barrel (American petrol)", "bl-us", 0.158987294928D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Barrel (American fluid)", "fl-bl", 0.119240471196D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Barrel (American dry)", "dr-bl", 0.115628198985075D)
            ' Eight British gallons, 0.03636872; the British sack is three of these (0.10910616)
            ' and the strike two (0.07273744).
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Bushel (Britain)", "bu-br", 0.03636872D)
            ' The American sack and strike rows are three and two of this bushel: 3 ×
            ' 0.03523907016688 = 0.10571721050064.
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Bushel (American dry level)", "bu-us", 0.03523907016688D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Bushel (American dry heaped)", "bu-he", 0.0440488377086D)
            ' The American cup is a sixteenth of the American gallon: 0.003785411784 / 16 =
            ' 0.0002365882365; the American tablespoon is a sixteenth cup and the teaspoon a third
            ' of that.
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Cup (America)", "c-us", 0.0002365882365D)
            ' A twentieth of the British gallon: 0.00454609 / 20 = 0.0002273045, which also equals
            ' the British pottle divided by 10.
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Cup (Canada)", "c-ca", 0.0002273045D)
            ' Only the metric rows go through GetText; the cup is 0.25 L, and the tablespoon and
            ' teaspoon further down are 15 mL and 5 mL.
            LoadUnits(lsvVolumeReport, cboVolumeUnit, GetText("Cup (metric)", "Cup (Μετρικό σύστημα)"), "c-me", 0.00025D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Breakfast cup (Britain)", "c-br", 0.000284130625D)
            ' Each dash is a sixteenth of the teaspoon of the same system, e.g. 0.000004928921595
            ' / 16 = 0.000000308057599609375; each pinch below is two dashes.
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Dash (Britain)", "da-br", 0.00000036996175130208D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Dash (America)", "da-us", 0.000000308057599609375D)
            ' Each drop is a sixtieth of the same system's teaspoon: 0.00000591938802083 / 60 ≈
            ' 0.000000098656467.
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Drop (Britain)", "gtt-br", 0.000000098656467014D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Drop (America)", "gtt-us", 0.0000000821486932292D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Drop (medical)", "gtt-me", 0.0000000833333333333D)
            ' The British gill is five British fluid ounces: 5 × 0.0000284130625 =
            ' 0.0001420653125; that ounce is the British gallon divided by 160.
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Gill (British wet)", "gi-br", 0.0001420653125D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Gill (American fluid)", "gi-us", 0.00011829411825D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Ounce (British fluid)", "fl.oz-br", 0.0000284130625D)
            ' The American fluid ounce is the American gallon divided by 128: 0.003785411784 / 128
            ' = 0.0000295735295625.
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Ounce (American fluid)", "fl.oz-us", 0.0000295735295625D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Pinch (Britain)", "pi-br", 0.0000007399235026042D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Pinch (America)", "pi-us", 0.00000061611519921875D)
            ' Twenty British fluid ounces, 0.00056826125; the British quart below is two of these,
            ' 0.0011365225.
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Pint (British wet)", "pt-br", 0.00056826125D)
            ' An eighth of the American gallon; the American fluid quart row is double this,
            ' 0.000946352946.
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Pint (American fluid)", "pt-us", 0.000473176473D)
            ' An eighth of the US dry gallon: 0.00440488377086 / 8 = 0.0005506104713575; the dry
            ' quart is two of these.
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Pint (American dry)", "pt-dr", 0.0005506104713575D)
            ' Half a British gallon: 0.00454609 / 2 = 0.002273045.
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Pottle, quartern (Britain)", "po-br", 0.002273045D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Pottle, quartern (America)", "po-us", 0.0018925D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Quart (Britain)", "qt-br", 0.0011365225D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Quart (American dry)", "qt-dr", 0.001101220942715D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Quart (American fluid)", "qt-us", 0.000946352946D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Sack, bag (Britain)", "sa-br", 0.10910616D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Sack (America)", "sa-us", 0.10571721050064D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Strike (Britain)", "st-br", 0.07273744D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Strike (America)", "st-us", 0.07047814033376D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Table spoon (Britain)", "tbsp-br", 0.0000177581640625D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Table spoon (America)", "tbsp-us", 0.0000147867647825D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Table spoon (Canada)", "tbsp-ca", 0.00001420653125D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, GetText("Table spoon (metric)", "Επιτραπέζιο κουταλάκι (Μετρικό σύστημα)"), "tbsp-me", 0.000015D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Dessert spoon (Britain)", "dsp-br", 0.000011838776041D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Tea spoon (Britain)", "tsp-br", 0.00000591938802083D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Tea spoon (America)", "tsp-us", 0.000004928921595D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, GetText("Tea spoon (metric)", "Κουταλάκι για τσάι (Μετρικό σύστημα)"), "tsp-me", 0.000005D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Icce (Hungary)", "ic", 0.000848399998921175D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Bun, ban (Thailand)", "bun", 1)
            ' The Chinese rows form a tenfold ladder: dan 0.1, dou 0.01, sheng 0.001, ge 0.0001,
            ' shao 0.00001, cuo 0.000001.
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Cuo (China)", "cu", 0.000001D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Dan (China)", "dan", 0.1D)
            ' The Korean rows step by ten: mal 0.01803, doe 0.001803, hop 0.0001803.
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Doe (Korea)", "doe", 0.001803D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Dou (China)", "dou", 0.01D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Ge (China)", "ge", 0.0001D)
            ' Japanese to, sho and gou step by ten from 0.018039: 0.0018039, then 0.00018039.
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Gou, go (Japan)", "gou", 0.00018039D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Hop (Korea)", "hop", 0.0001803D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Koku (Japan)", "kok", 0.1803899D)
            ' The kwian factor, 2, is 100 times the tang and sat factor of 0.02.
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Kwian, kwien (Thailand)", "kw", 2)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Mal (Korea)", "ma", 0.01803D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Sat (Thailand)", "sa", 0.02D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Seki (Japan)", "se", 0.18039D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Shao (China)", "sh", 0.00001D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Sheng (China)", "she", 0.001D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Syou, sho (Japan)", "sy", 0.0018039D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Tanan, tananloung (Thailand)", "ta", 0.001D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "Tang (Thailand)", "tg", 0.02D)
            LoadUnits(lsvVolumeReport, cboVolumeUnit, "To (Japan)", "to", 0.018039D)
        Catch ex As Exception
            ' As in the force-per-area routine, units added before a failure stay in the list and
            ' combo.
            HandleException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Hands MakeCalculation the power report list, unit combo and value text box; it follows the
    ''' same pattern as the volume handler.
    ''' </summary>
    Private Sub btnPowerCalculate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPowerCalculate.Click
        Try
            MakeCalculation(lsvPowerReport, cboPowerUnit, txtPowerValue)
        Catch ex As Exception
            ' Routes the exception to HandleException so the click handler does not pass it on to
            ' the form.
            HandleException(ex)
        End Try
    End Sub
End Class
