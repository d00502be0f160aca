Partial Public Class frmUnitsConvert
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The fields are grouped four per quantity: a calculate button, a value text box, a report
    ''' list view and a unit combo box. Declaring them WithEvents lets a handler attach to their
    ''' events through a Handles clause, as the click handlers below do.
    ''' </summary>
    Friend WithEvents btnDensityCalculate As JalvoNia
    Friend WithEvents txtDensityValue As Fenvira_TextBox
    Friend WithEvents lsvDensityReport As Fenvira_ListView
    Friend WithEvents cboDensityUnit As Fenvira_ComboBox
    Friend WithEvents btnForceCalculate As JalvoNia
    Friend WithEvents txtForceValue As Fenvira_TextBox
    Friend WithEvents lsvForceReport As Fenvira_ListView
    Friend WithEvents cboForceUnit As Fenvira_ComboBox
    Friend WithEvents btnMomentCalculate As JalvoNia
    Friend WithEvents txtMomentValue As Fenvira_TextBox
    Friend WithEvents lsvMomentReport As Fenvira_ListView
    Friend WithEvents cboMomentUnit As Fenvira_ComboBox
    Friend WithEvents btnForcePerLengthCalculate As JalvoNia
    Friend WithEvents txtForcePerLengthValue As Fenvira_TextBox
    Friend WithEvents lsvForcePerLengthReport As Fenvira_ListView
    Friend WithEvents cboForcePerLengthUnit As Fenvira_ComboBox
    Friend WithEvents btnEnergyCalculate As JalvoNia
    Friend WithEvents txtEnergyValue As Fenvira_TextBox
    Friend WithEvents lsvEnergyReport As Fenvira_ListView
    Friend WithEvents cboEnergyUnit As Fenvira_ComboBox
    Friend WithEvents btnMassFlowRateCalculate As JalvoNia
    Friend WithEvents txtMassFlowRateValue As Fenvira_TextBox
    Friend WithEvents lsvMassFlowRateReport As Fenvira_ListView
    Friend WithEvents cboMassFlowRateUnit As Fenvira_ComboBox
    ''' <summary>
    ''' Unlike the controls around it, this field is a plain TabPage, the page that holds the volume
    ''' flux group below it.
    ''' </summary>
    Friend WithEvents tabVolumeFlux As System.Windows.Forms.TabPage
    Friend WithEvents btnVolumeFluxCalculate As JalvoNia
    Friend WithEvents txtVolumeFluxValue As Fenvira_TextBox
    Friend WithEvents lsvVolumeFluxReport As Fenvira_ListView
    Friend WithEvents cboVolumeFluxUnit As Fenvira_ComboBox
    ''' <summary>
    ''' This TabPage holds the number system group, which has the same four-control layout as the
    ''' unit groups.
    ''' </summary>
    Friend WithEvents tabNumberSystem As System.Windows.Forms.TabPage
    Friend WithEvents btnNumberSystemCalculate As JalvoNia
    Friend WithEvents txtNumberSystemValue As Fenvira_TextBox
    Friend WithEvents lsvNumberSystemReport As Fenvira_ListView
    Friend WithEvents cboNumberSystemUnit As Fenvira_ComboBox
    Friend WithEvents btnComputerCapacityCalculate As JalvoNia
    Friend WithEvents txtComputerCapacityValue As Fenvira_TextBox
    Friend WithEvents lsvComputerCapacityReport As Fenvira_ListView
    Friend WithEvents cboComputerCapacityUnit As Fenvira_ComboBox

#End Region

    ''' <summary>
    ''' The Handles clause ties this method to the mass button's Click event, so no manual
    ''' AddHandler call is needed.
    ''' </summary>
    Private Sub btnMassCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMassCalculate.Click

        ' Any exception from the conversion goes to HandleException instead of leaving the click
        ' handler.
        Try
            ' The list view, combo box and text box are passed in that order; the length handler
            ' uses the same order with its own tab's controls.
            MakeCalculation(lsvMassReport, cboMassUnit, txtMassValue)

        Catch ex As Exception
            HandleException(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Sets up the mass tab: the report columns first, then one LoadUnits call per unit.
    ''' </summary>
    Private Sub LoadMassUnits()

        ' A single Try wraps the whole setup, so if any step throws, the columns and units added
        ' before it stay in place and every later unit is skipped.
        Try
            ' cbo
            Me.cboMassUnit.DropDownStyle = ComboBoxStyle.DropDownList

            ' lsv
            Me.lsvMassReport.FullRowSelect = True
            ' Details view is needed for the three columns added below to show. They hold name,
            ' symbol and result, each header in English or Greek through GetText.
            Me.lsvMassReport.View = View.Details
            ' Column widths are in pixels: 200 for the name, 120 for the symbol and 200 for the
            ' result.
            Me.lsvMassReport.Columns.Add(GetText("Unit Name", "Όνομα μονάδας"), 200, HorizontalAlignment.Left)
            Me.lsvMassReport.Columns.Add(GetText("Unit Symbol", "Σύμβολο μονάδας"), 120, HorizontalAlignment.Left)
            Me.lsvMassReport.Columns.Add(GetText("Result", "Αποτέλεσμα"), 200, HorizontalAlignment.Left)

            ' SI
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Kilogram", "Κιλό"), "kg", 1D)
            ' Each factor is the mass of one unit in kilograms, with the kilogram at 1. A pound in
            ' grams is therefore 0.45359237 / 0.001 = 453.59237.
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Gram", "Γραμμάριο"), "g", 0.001D)
            ' This is the metric ton, 1000 kg, kept apart from the British and American tons
            ' listed under Other.
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Ton", "Τόνος"), "t", 1000D)
            ' Other
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Τon (Britain)", "Τόνος (Βρετανία)"), "tn", 1016.0469088D)
            ' Short ton is 2000 pounds: 2000 × 0.45359237 = 907.18474. The British ton above is
            ' 2240 pounds, giving 1016.0469088.
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Τon (America)", "Τόνος (Αμερική)"), "sh tn", 907.18474D)
            ' Ounce is a sixteenth of the pound: 0.45359237 / 16 = 0.028349523125. The D suffix
            ' makes every factor a Decimal literal, so these long fractions are kept digit for
            ' digit.
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Ounce", "Ουγγία"), "oz", 0.028349523125D)
            ' The troy ounce is 31.1034768 g, slightly heavier than the ordinary ounce above at
            ' about 28.35 g.
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Ounce (troy)", "Ουγγία (Σύστημα μέτρησης βάρους troy)"), "oz t", 0.0311034768D)
            ' Both pound factors above and the short ton are built from this value, 0.45359237 kg.
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Pound (Britain)", "Λίβρα (Βρετανία)"), "lb", 0.45359237D)
            ' Troy pound is 12 troy ounces: 12 × 0.0311034768 = 0.3732417216.
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Pound (troy)", "Λίβρα (Σύστημα μέτρησης βάρους troy)"), "lb-t", 0.3732417216D)
            ' The metric pound is exactly half a kilogram, the same factor as the Chinese jin
            ' further down.
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Pound (Μetric system)", "Λίβρα (Μετρικό σύστημα)"), "lb-m", 0.5D)
            ' Stone is 14 pounds (14 × 0.45359237 = 6.35029318), and the quarter below is 2 stone.
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Stone", "Stone"), "st", 6.35029318D)
            ' The quarter is 2 × 6.35029318 = 12.70058636, two stone.
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Quarter", "Κουόρτερ"), "qt", 12.70058636D)
            ' Grain is a 7000th of the pound: 0.45359237 / 7000 = 0.00006479891.
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Grain (Britain)", "Grain (Βρετανία)"), "gr", 0.00006479891D)
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Slug, geepound", "Slug, geepound"), "sl", 14.593903D)
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Quintal (metric)", "Quintal (Μετρικό σύστημα)"), "q", 100D)
            ' The metric carat is 0.2 g, so 1 kg converts to 5000 carats.
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Carat (metric)", "Carat (Μετρικό σύστημα)"), "kt", 0.0002D)
            ' The jin is 10 liang: 10 × 0.05 = 0.5.
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Jin (China)", "Jin (Κίνα)"), "jn", 0.5D)
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Liang (China)", "Liang (Κίνα)"), "li", 0.05D)
            ' Japanese
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Kan (Japan)", "Kan (Ιαπωνία)"), "ka", 3.75D)
            ' The kan is 1000 monme (1000 × 0.00375 = 3.75), and 3.75 / 0.6 gives 6.25 kin to the
            ' kan.
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Kin, kinn (Japan)", "Kin, kinn (Ιαπωνία)"), "ki", 0.6D)
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Monme (Japan)", "Monme (Ιαπωνία)"), "mo", 0.00375D)
            ' Korean
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Gwan (Korea)", "Gwan (Κορέα)"), "gw", 3.75D)
            ' The Korean gwan, geun and don use the same three factors as the Japanese kan, kin
            ' and monme.
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Geun (Korea)", "Geun (Κορέα)"), "ge", 0.6D)
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Don (Korea)", "Don (Κορέα)"), "do", 0.00375D)
            ' Thailand
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Harb (Thailand)", "Harb (Ταϊλάνδη)"), "ha", 60D)
            ' The Thai units form a chain: 1 harb = 50 chung (50 × 1.2 = 60), 1 chung = 20
            ' tamlung, 1 tamlung = 4 baht, and 1 baht = 4 saloung (4 × 0.00375 = 0.015).
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Chung (Thailand)", "Chung (Ταϊλάνδη)"), "ch", 1.2D)
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Tamlung (Thailand)", "Tamlung (Ταϊλάνδη)"), "ta", 0.06D)
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Baht (Thailand)", "Baht (Ταϊλάνδη)"), "ba", 0.015D)
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Saloung (Thailand)", "Saloung (Ταϊλάνδη)"), "sa", 0.00375D)
            ' Taiwan
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Jin (Taiwan)", "Jin (Ταϊβάν)"), "Jn", 0.6D)
            ' The Taiwanese jin is 16 liang: 16 × 0.0375 = 0.6. These symbols, "Jn" and "Li",
            ' differ from the Chinese "jn" and "li" only in the case of the first letter.
            LoadUnits(Me.lsvMassReport, Me.cboMassUnit, GetText("Liang (Taiwan)", "Liang (Ταϊβάν)"), "Li", 0.0375D)

        Catch ex As Exception
            ' Exceptions raised while the columns or units are being added end up here, the same
            ' handler the click events use.
            HandleException(ex)

        End Try

    End Sub

    Private Sub btnLengthCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLengthCalculate.Click

        ' Same handling as the mass button, applied to the length controls.
        Try
            ' The length tab's own list view, combo box and text box go through the same
            ' MakeCalculation call as the mass tab's.
            MakeCalculation(lsvLengthReport, cboLengthUnit, txtLengthValue)

        Catch ex As Exception
            ' A conversion error is passed to HandleException, so the click event never lets an
            ' exception escape.
            HandleException(ex)

        End Try

    End Sub

End Class
