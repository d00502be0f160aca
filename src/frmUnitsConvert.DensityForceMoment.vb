' Sets up unit-conversion tabs for density, force and moment, and wires the force, moment and
' force-per-length Calculate buttons. Each loader styles one tab's drop-down and report list, adds
' three labelled columns, then calls LoadUnits once per unit with its name, symbol and conversion
' factor. Each button handler passes that tab's report list, unit drop-down and value text box
' together to MakeCalculation, so the three controls always travel as a matched set per tab. In
' this file, only the loaders add columns and units to those controls. Every method catches its
' own exceptions and passes them to HandleException instead of letting them escape.
Partial Public Class frmUnitsConvert
    Inherits System.Windows.Forms.Form

#Region " Density Part "

    ''' <summary>
    ''' Builds the density tab. It styles the controls, adds the report columns and then registers
    ''' every density unit. Its factors are scaled so that kilogram per cubic meter is 1, and each
    ''' other factor is how many kg/m^3 one of that unit equals.
    ''' </summary>
    Private Sub LoadDensityUnits()

        Try
            ' DropDownList lets the user pick only a listed unit; no free text can be typed into
            ' the box.
            cboDensityUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            lsvDensityReport.FullRowSelect = True
            ' Column headers only show in Details view, and FullRowSelect highlights a whole
            ' result row rather than just its first cell.
            lsvDensityReport.View = View.Details
            ' GetText receives both the English and the Greek label. The widths of 200, 120 and
            ' 200 pixels apply to the name, symbol and result columns in that order.
            lsvDensityReport.Columns.Add(GetText("Unit Name", "Όνομα μονάδας"), 200, HorizontalAlignment.Left)
            lsvDensityReport.Columns.Add(GetText("Unit Symbol", "Σύμβολο μονάδας"), 120, HorizontalAlignment.Left)
            lsvDensityReport.Columns.Add(GetText("Result", "Αποτέλεσμα"), 200, HorizontalAlignment.Left)
            ' This is the reference unit, so its factor is 1.
            LoadUnits(lsvDensityReport, cboDensityUnit, "Kilogram per cubic meter", "kg/m^3", 1)
            ' One kilogram in a liter is 1 kg in 0.001 m^3, which gives 1000 kg/m^3.
            LoadUnits(lsvDensityReport, cboDensityUnit, "Kilogram per liter", "kg/dm^3", 1000)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Kilogram per milliliter", "kg/cm^3", 1000000)
            ' The D suffix makes this a Decimal literal, while unsuffixed ones such as 0.001 are
            ' Double. One cubic foot is about 0.0283168 m^3, so 1 kg/ft^3 is about 35.3146667
            ' kg/m^3.
            LoadUnits(lsvDensityReport, cboDensityUnit, "Kilogram per cubic feet", "kg/ft^3", 35.3146667214886D)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Kilogram per cubic inch", "kg/in^3", 61023.7440947323D)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Kilogram per cubic yard", "kg/yd^3", 1.30795061931439D)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Gram per cubic meter", "g/m^3", 0.001)
            ' One gram per liter is 0.001 kg in 0.001 m^3, so it equals the reference unit and its
            ' factor is also 1.
            LoadUnits(lsvDensityReport, cboDensityUnit, "Gram per liter", "g/dm^3", 1)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Gram per milliliter", "g/cm^3", 1000)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Gram per cubic feet", "g/ft^3", 0.0353146667214886D)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Gram per cubic inch", "g/in^3", 61.0237440947323D)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Gram per cubic yard", "g/yd^3", 0.00130795061931439D)
            ' The ton is treated as 1000 kg here, so t/m^3 matches kg/dm^3 at 1000.
            LoadUnits(lsvDensityReport, cboDensityUnit, "Ton per cubic meter", "t/m^3", 1000)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Ton per liter", "t/dm^3", 1000000)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Ton per milliliter", "t/cm^3", 1000000000)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Ton per cubic feet", "t/ft^3", 35314.6667214886D)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Ton per cubic inch", "t/in^3", 61023744.0947323D)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Ton per cubic yard", "t/yd^3", 1307.95061931439D)
            ' A pound is taken as 0.45359237 kg. The other pound rows scale this by volume, for
            ' example 0.45359237 × 35.3146667 ≈ 16.0185 for lb/ft^3.
            LoadUnits(lsvDensityReport, cboDensityUnit, "Pounds per cubic meter", "lb/m^3", 0.45359237D)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Pounds per liter", "lb/dm^3", 453.59237D)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Pounds per milliliter", "lb/cm^3", 453592.37D)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Pounds per cubic feet", "lb/ft^3", 16.0184633739601D)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Pounds per cubic inch", "lb/in^3", 27679.9047102031D)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Pounds per cubic yard", "lb/yd^3", 0.593276421257783D)
            ' A slug is taken as 14.593903 kg, and the volume variants scale that figure the same
            ' way the kilogram rows do.
            LoadUnits(lsvDensityReport, cboDensityUnit, "Slug per cubic meter", "sl/m^3", 14.593903D)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Slug per liter", "sl/dm^3", 14593.903D)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Slug per milliliter", "sl/cm^3", 14593903)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Slug per cubic feet", "sl/ft^3", 515.378820610732D)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Slug per cubic inch", "sl/in^3", 890574.602015346D)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Slug per cubic yard", "sl/yd^3", 19.0881044670642D)
            ' A grain is 64.79891 mg, or 0.00006479891 kg. Multiplied by 1,000,000 for cubic
            ' centimeters, this gives the 64.79891 used for gr/cm^3.
            LoadUnits(lsvDensityReport, cboDensityUnit, "Grain per cubic meter", "gr/m^3", 0.00006479891D)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Grain per liter", "gr/dm^3", 0.06479891D)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Grain per milliliter", "gr/cm^3", 64.79891D)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Grain per cubic feet", "gr/ft^3", 0.00228835191056573D)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Grain per cubic inch", "gr/in^3", 3.95427210145759D)
            LoadUnits(lsvDensityReport, cboDensityUnit, "Grain per cubic yard", "gr/yd^3", 0.0000847537744653976D)


        Catch ex As Exception
            ' If a call fails partway through, the columns and units already added stay in place,
            ' because nothing here removes them.
            HandleException(ex)
        End Try


    End Sub

#End Region

#Region " Force Part "
    ''' <summary>
    ''' Converts the entered force value using the force tab's list, unit box and text box.
    ''' </summary>
    Private Sub btnForceCalculate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnForceCalculate.Click

        Try
            ' The three controls must belong to the same tab, or the result would be computed
            ' against another tab's units.
            MakeCalculation(lsvForceReport, cboForceUnit, txtForceValue)
        Catch ex As Exception
            HandleException(ex)
        End Try


    End Sub

    ''' <summary>
    ''' This method builds the force unit box and the report columns. Like the density loader, it
    ''' appends its columns on every call.
    ''' </summary>
    Private Sub LoadForceUnits()

        Try
            cboForceUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            lsvForceReport.FullRowSelect = True
            lsvForceReport.View = View.Details
            lsvForceReport.Columns.Add(GetText("Unit Name", "Όνομα μονάδας"), 200, HorizontalAlignment.Left)
            lsvForceReport.Columns.Add(GetText("Unit Symbol", "Σύμβολο μονάδας"), 120, HorizontalAlignment.Left)
            lsvForceReport.Columns.Add(GetText("Result", "Αποτέλεσμα"), 200, HorizontalAlignment.Left)
            ' Newton is the reference unit for force, so every other factor is that unit's size in
            ' newtons.
            LoadUnits(lsvForceReport, cboForceUnit, "Newton", "N", 1)
            LoadUnits(lsvForceReport, cboForceUnit, "Kilonewton", "kN", 1000)
            LoadUnits(lsvForceReport, cboForceUnit, "Meganewton", "MN", 1000000)
            ' One kilogram-force is 9.80665 N, which is one kilogram under standard gravity. This
            ' literal is a Double because it has no D suffix.
            LoadUnits(lsvForceReport, cboForceUnit, "Kilogram-force", "kgf, kp", 9.80665)
            LoadUnits(lsvForceReport, cboForceUnit, "Ton-force", "MP", 9806.65)
            LoadUnits(lsvForceReport, cboForceUnit, "Pound force", "lbf", 4.4482216152605D)
            ' A kip is 1000 pound-force, so its factor is 1000 × 4.4482216152605.
            LoadUnits(lsvForceReport, cboForceUnit, "Kilopound force", "kip, klb", 4448.2216152605D)
            ' A poundal is one pound accelerated at one foot per second squared, about 0.138255 N.
            LoadUnits(lsvForceReport, cboForceUnit, "Poundal", "pdl", 0.138254954376D)
            ' One dyne is 1e-5 N, so small values in dynes give even smaller results in newtons.
            LoadUnits(lsvForceReport, cboForceUnit, "Dyne", "dyn", 0.00001)
            ' A joule per meter has the same dimensions as a newton, so its factor is 1, the same
            ' as the reference.
            LoadUnits(lsvForceReport, cboForceUnit, "Joule per meter", "jpm", 1)
        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

#End Region

#Region " Moment Part "
    ''' <summary>
    ''' Runs the shared calculation for the moment tab with its own report list, unit box and value
    ''' box.
    ''' </summary>
    Private Sub btnMomentCalculate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMomentCalculate.Click

        Try
            MakeCalculation(lsvMomentReport, cboMomentUnit, txtMomentValue)
        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This method fills the moment units.
    ''' </summary>
    Private Sub LoadMomentUnits()
        Try
            cboMomentUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            lsvMomentReport.FullRowSelect = True
            lsvMomentReport.View = View.Details
            lsvMomentReport.Columns.Add(GetText("Unit Name", "Όνομα μονάδας"), 200, HorizontalAlignment.Left)
            lsvMomentReport.Columns.Add(GetText("Unit Symbol", "Σύμβολο μονάδας"), 120, HorizontalAlignment.Left)
            lsvMomentReport.Columns.Add(GetText("Result", "Αποτέλεσμα"), 200, HorizontalAlignment.Left)
            ' Newton meter is the reference unit, so its factor is 1.
            LoadUnits(lsvMomentReport, cboMomentUnit, "Newton meter", "Nm", 1)
            ' A decimeter is 0.1 m, so one newton decimeter is 0.1 N·m. The centimeter and
            ' millimeter rows follow with 0.01 and 0.001.
            LoadUnits(lsvMomentReport, cboMomentUnit, "Newton decimeter", "Ndm", 0.1)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Newton centimeter", "Ncm", 0.01)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Newton millimeter", "Nmm", 0.001)
            ' The imperial lengths are taken as 0.3048 m for a foot, 0.0254 m for an inch and
            ' 0.9144 m for a yard.
            LoadUnits(lsvMomentReport, cboMomentUnit, "Newton feet", "Nft", 0.3048)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Newton inch", "Nin", 0.0254)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Newton yard", "Nyd", 0.9144)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Kilonewton meter", "kNm", 1000)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Kilonewton decimeter", "kNdm", 100)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Kilonewton centimeter", "kNcm", 10)
            ' 1000 N × 0.001 m gives exactly 1, so a kilonewton millimeter equals a newton meter.
            LoadUnits(lsvMomentReport, cboMomentUnit, "Kilonewton millimeter", "kNmm", 1)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Kilonewton feet", "kNft", 304.8)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Kilonewton inch", "kNin", 25.4)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Kilonewton yard", "kNyd", 914.4)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Meganewton meter", "MNm", 1000000)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Meganewton decimeter", "MNdm", 100000)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Meganewton centimeter", "MNcm", 10000)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Meganewton millimeter", "MNmm", 1000)
            ' 1,000,000 N × 0.3048 m gives 304,800 N·m per meganewton foot.
            LoadUnits(lsvMomentReport, cboMomentUnit, "Meganewton feet", "MNft", 304800)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Meganewton inch", "MNin", 25400)

            LoadUnits(lsvMomentReport, cboMomentUnit, "Meganewton yard", "MNyd", 914400)
            ' A kilopond is the same as a kilogram-force, 9.80665 N. So one kilopond foot is
            ' 9.80665 × 0.3048 = 2.98906692 N·m.
            LoadUnits(lsvMomentReport, cboMomentUnit, "Kilopond meter", "kpm", 9.80665D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Kilopond decimeter", "kpdm", 0.980665D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Kilopond centimeter", "kpcm", 0.0980665D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Kilopond millimeter", "kpmm", 0.00980665D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Kilopond feet", "kpft", 2.98906692D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Kilopond inch", "kpin", 0.24908891D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Kilopond yard", "kpyd", 8.96720076D)
            ' A megapond is 1000 kilopond, so each of these rows is the matching kilopond row
            ' times 1000.
            LoadUnits(lsvMomentReport, cboMomentUnit, "Megapond meter", "MPm", 9806.65D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Megapond decimeter", "MPdm", 980.665D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Megapond centimeter", "MPcm", 98.0665D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Megapond millimeter", "MPmm", 9.80665D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Megapond feet", "MPft", 2989.06692D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Megapond inch", "MPin", 249.08891D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Megapond yard", "MPyd", 8967.20076D)
            ' These reuse the pound-force factor from the force tab. For example, the foot row is
            ' 4.4482216152605 × 0.3048 ≈ 1.35581795 N·m.
            LoadUnits(lsvMomentReport, cboMomentUnit, "Pound force meter", "lbf*m", 4.4482216152605D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Pound force decimeter", "lbf*dm", 0.44482216152605D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Pound force centimeter", "lbf*cm", 0.044482216152605D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Pound force millimeter", "lbf*mm", 0.0044482216152605D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Pound force feet", "lbf*ft", 1.3558179483314D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Pound force inch", "lbf*in", 0.112984829027617D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Pound force yard", "lbf*yd", 4.0674538449942D)
            ' The kip rows are the matching pound-force rows times 1000.
            LoadUnits(lsvMomentReport, cboMomentUnit, "Kilopound force meter", "kip*m", 4448.2216152605D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Kilopound force decimeter", "kip*dm", 444.82216152605D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Kilopound force centimeter", "kip*cm", 44.482216152605D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Kilopound force millimeter", "kip*mm", 4.4482216152605D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Kilopound force feet", "kip*ft", 1355.8179483314D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Kilopound force inch", "kip*in", 112.984829027617D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Kilopound force yard", "kip*yd", 4067.4538449942D)
            ' These reuse the poundal factor of about 0.138255 N, scaled by each length in meters.
            LoadUnits(lsvMomentReport, cboMomentUnit, "Poundal meter", "pdl*m", 0.138254954376D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Poundal decimeter", "pdl*dm", 0.0138254954376D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Poundal centimeter", "pdl*cm", 0.00138254954376D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Poundal millimeter", "pdl*mm", 0.000138254954376D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Poundal feet", "pdl*ft", 0.0421401100938048D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Poundal inch", "pdl*in", 0.0035116758411504D)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Poundal yard", "pdl*yd", 0.126420330281414D)
            ' These reuse the dyne factor of 1e-5 N. So one dyne foot is 1e-5 × 0.3048 =
            ' 0.000003048 N·m.
            LoadUnits(lsvMomentReport, cboMomentUnit, "Dyne meter", "dyn*m", 0.00001)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Dyne decimeter", "dyn*dm", 0.000001)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Dyne centimeter", "dyn*cm", 0.0000001)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Dyne millimeter", "dyn*mm", 0.00000001)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Dyne feet", "dyn*ft", 0.000003048)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Dyne inch", "dyn*in", 0.000000254)
            LoadUnits(lsvMomentReport, cboMomentUnit, "Dyne yard", "dyn*yd", 0.000009144)

        Catch ex As Exception
            ' Moment units added before a failure remain in the box and the list.
            HandleException(ex)
        End Try
    End Sub

#End Region

#Region " ForcePerLength Part "

    ''' <summary>
    ''' Converts the force-per-length entry by passing that tab's report list, unit box and value
    ''' box to the shared MakeCalculation.
    ''' </summary>
    Private Sub btnForcePerLengthCalculate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnForcePerLengthCalculate.Click

        Try
            MakeCalculation(lsvForcePerLengthReport, cboForcePerLengthUnit, txtForcePerLengthValue)
        Catch ex As Exception
            ' Any error from parsing or conversion is reported through HandleException rather than
            ' escaping the click event.
            HandleException(ex)
        End Try

    End Sub

#End Region

End Class
