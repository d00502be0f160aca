<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUnitsConvert
    Inherits System.Windows.Forms.Form

    'NOTE: Η ακόλουθη διαδικασία απαιτείται από το Windows Form Designer
    'Μπορεί να τροποποιηθεί χρησιμοποιώντας το Windows Form Designer.  
    'Μην την τροποποιήσετε χρησιμοποιώντας τον επεξεργαστή κώδικα.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Fenvira_TabControl1 = New LanbeTec.Fenvira_TabControl
        Me.tabWeight = New System.Windows.Forms.TabPage
        Me.btnMassCalculate = New LanbeTec.JalvoNia
        Me.txtMassValue = New LanbeTec.Fenvira_TextBox
        Me.lsvMassReport = New LanbeTec.Fenvira_ListView
        Me.cboMassUnit = New LanbeTec.Fenvira_ComboBox
        Me.tabLength = New System.Windows.Forms.TabPage
        Me.btnLengthCalculate = New LanbeTec.JalvoNia
        Me.txtLengthValue = New LanbeTec.Fenvira_TextBox
        Me.lsvLengthReport = New LanbeTec.Fenvira_ListView
        Me.cboLengthUnit = New LanbeTec.Fenvira_ComboBox
        Me.tabTemperature = New System.Windows.Forms.TabPage
        Me.btnTemperatureCalculate = New LanbeTec.JalvoNia
        Me.txtTemperatureValue = New LanbeTec.Fenvira_TextBox
        Me.lsvTemperatureReport = New LanbeTec.Fenvira_ListView
        Me.cboTemperatureUnit = New LanbeTec.Fenvira_ComboBox
        Me.tabComputerCapacity = New System.Windows.Forms.TabPage
        Me.btnComputerCapacityCalculate = New LanbeTec.JalvoNia
        Me.txtComputerCapacityValue = New LanbeTec.Fenvira_TextBox
        Me.lsvComputerCapacityReport = New LanbeTec.Fenvira_ListView
        Me.cboComputerCapacityUnit = New LanbeTec.Fenvira_ComboBox
        Me.tabAcceleration = New System.Windows.Forms.TabPage
        Me.btnAccelerationCalculate = New LanbeTec.JalvoNia
        Me.txtAccelerationValue = New LanbeTec.Fenvira_TextBox
        Me.lsvAccelerationReport = New LanbeTec.Fenvira_ListView
        Me.cboAccelerationUnit = New LanbeTec.Fenvira_ComboBox
        Me.tabForcePerArea = New System.Windows.Forms.TabPage
        Me.btnForcePerAreaCalculate = New LanbeTec.JalvoNia
        Me.txtForcePerAreaValue = New LanbeTec.Fenvira_TextBox
        Me.lsvForcePerAreaReport = New LanbeTec.Fenvira_ListView
        Me.cboForcePerAreaUnit = New LanbeTec.Fenvira_ComboBox
        Me.tabVolume = New System.Windows.Forms.TabPage
        Me.btnVolumeCalculate = New LanbeTec.JalvoNia
        Me.txtVolumeValue = New LanbeTec.Fenvira_TextBox
        Me.lsvVolumeReport = New LanbeTec.Fenvira_ListView
        Me.cboVolumeUnit = New LanbeTec.Fenvira_ComboBox
        Me.tabPower = New System.Windows.Forms.TabPage
        Me.btnPowerCalculate = New LanbeTec.JalvoNia
        Me.txtPowerValue = New LanbeTec.Fenvira_TextBox
        Me.lsvPowerReport = New LanbeTec.Fenvira_ListView
        Me.cboPowerUnit = New LanbeTec.Fenvira_ComboBox
        Me.tabAngle = New System.Windows.Forms.TabPage
        Me.btnAngleCalculate = New LanbeTec.JalvoNia
        Me.txtAngleValue = New LanbeTec.Fenvira_TextBox
        Me.lsvAngleReport = New LanbeTec.Fenvira_ListView
        Me.cboAngleUnit = New LanbeTec.Fenvira_ComboBox
        Me.tabArea = New System.Windows.Forms.TabPage
        Me.btnAreaCalculate = New LanbeTec.JalvoNia
        Me.txtAreaValue = New LanbeTec.Fenvira_TextBox
        Me.lsvAreaReport = New LanbeTec.Fenvira_ListView
        Me.cboAreaUnit = New LanbeTec.Fenvira_ComboBox
        Me.tabTime = New System.Windows.Forms.TabPage
        Me.btnTimeCalculate = New LanbeTec.JalvoNia
        Me.txtTimeValue = New LanbeTec.Fenvira_TextBox
        Me.lsvTimeReport = New LanbeTec.Fenvira_ListView
        Me.cboTimeUnit = New LanbeTec.Fenvira_ComboBox
        Me.tabFrequency = New System.Windows.Forms.TabPage
        Me.btnFrequencyCalculate = New LanbeTec.JalvoNia
        Me.txtFrequencyValue = New LanbeTec.Fenvira_TextBox
        Me.lsvFrequencyReport = New LanbeTec.Fenvira_ListView
        Me.cboFrequencyUnit = New LanbeTec.Fenvira_ComboBox
        Me.tabSpeed = New System.Windows.Forms.TabPage
        Me.btnSpeedCalculate = New LanbeTec.JalvoNia
        Me.txtSpeedValue = New LanbeTec.Fenvira_TextBox
        Me.lsvSpeedReport = New LanbeTec.Fenvira_ListView
        Me.cboSpeedUnit = New LanbeTec.Fenvira_ComboBox
        Me.tabDensity = New System.Windows.Forms.TabPage
        Me.btnDensityCalculate = New LanbeTec.JalvoNia
        Me.txtDensityValue = New LanbeTec.Fenvira_TextBox
        Me.lsvDensityReport = New LanbeTec.Fenvira_ListView
        Me.cboDensityUnit = New LanbeTec.Fenvira_ComboBox
        Me.tabForce = New System.Windows.Forms.TabPage
        Me.btnForceCalculate = New LanbeTec.JalvoNia
        Me.txtForceValue = New LanbeTec.Fenvira_TextBox
        Me.lsvForceReport = New LanbeTec.Fenvira_ListView
        Me.cboForceUnit = New LanbeTec.Fenvira_ComboBox
        Me.tabMoment = New System.Windows.Forms.TabPage
        Me.btnMomentCalculate = New LanbeTec.JalvoNia
        Me.txtMomentValue = New LanbeTec.Fenvira_TextBox
        Me.lsvMomentReport = New LanbeTec.Fenvira_ListView
        Me.cboMomentUnit = New LanbeTec.Fenvira_ComboBox
        Me.tabForcePerLength = New System.Windows.Forms.TabPage
        Me.btnForcePerLengthCalculate = New LanbeTec.JalvoNia
        Me.txtForcePerLengthValue = New LanbeTec.Fenvira_TextBox
        Me.lsvForcePerLengthReport = New LanbeTec.Fenvira_ListView
        Me.cboForcePerLengthUnit = New LanbeTec.Fenvira_ComboBox
        Me.tabEnergy = New System.Windows.Forms.TabPage
        Me.btnEnergyCalculate = New LanbeTec.JalvoNia
        Me.txtEnergyValue = New LanbeTec.Fenvira_TextBox
        Me.lsvEnergyReport = New LanbeTec.Fenvira_ListView
        Me.cboEnergyUnit = New LanbeTec.Fenvira_ComboBox
        Me.tabMassFlowRate = New System.Windows.Forms.TabPage
        Me.btnMassFlowRateCalculate = New LanbeTec.JalvoNia
        Me.txtMassFlowRateValue = New LanbeTec.Fenvira_TextBox
        Me.lsvMassFlowRateReport = New LanbeTec.Fenvira_ListView
        Me.cboMassFlowRateUnit = New LanbeTec.Fenvira_ComboBox
        Me.tabVolumeFlux = New System.Windows.Forms.TabPage
        Me.btnVolumeFluxCalculate = New LanbeTec.JalvoNia
        Me.txtVolumeFluxValue = New LanbeTec.Fenvira_TextBox
        Me.lsvVolumeFluxReport = New LanbeTec.Fenvira_ListView
        Me.cboVolumeFluxUnit = New LanbeTec.Fenvira_ComboBox
        Me.tabNumberSystem = New System.Windows.Forms.TabPage
        Me.btnNumberSystemCalculate = New LanbeTec.JalvoNia
        Me.txtNumberSystemValue = New LanbeTec.Fenvira_TextBox
        Me.lsvNumberSystemReport = New LanbeTec.Fenvira_ListView
        Me.cboNumberSystemUnit = New LanbeTec.Fenvira_ComboBox
        Me.Fenvira_TabControl1.SuspendLayout()
        Me.tabWeight.SuspendLayout()
        Me.tabLength.SuspendLayout()
        Me.tabTemperature.SuspendLayout()
        Me.tabComputerCapacity.SuspendLayout()
        Me.tabAcceleration.SuspendLayout()
        Me.tabForcePerArea.SuspendLayout()
        Me.tabVolume.SuspendLayout()
        Me.tabPower.SuspendLayout()
        Me.tabAngle.SuspendLayout()
        Me.tabArea.SuspendLayout()
        Me.tabTime.SuspendLayout()
        Me.tabFrequency.SuspendLayout()
        Me.tabSpeed.SuspendLayout()
        Me.tabDensity.SuspendLayout()
        Me.tabForce.SuspendLayout()
        Me.tabMoment.SuspendLayout()
        Me.tabForcePerLength.SuspendLayout()
        Me.tabEnergy.SuspendLayout()
        Me.tabMassFlowRate.SuspendLayout()
        Me.tabVolumeFlux.SuspendLayout()
        Me.tabNumberSystem.SuspendLayout()
        Me.SuspendLayout()
        '
        'Fenvira_TabControl1
        '
        Me.Fenvira_TabControl1.Controls.Add(Me.tabWeight)
        Me.Fenvira_TabControl1.Controls.Add(Me.tabLength)
        Me.Fenvira_TabControl1.Controls.Add(Me.tabTemperature)
        Me.Fenvira_TabControl1.Controls.Add(Me.tabComputerCapacity)
        Me.Fenvira_TabControl1.Controls.Add(Me.tabAcceleration)
        Me.Fenvira_TabControl1.Controls.Add(Me.tabForcePerArea)
        Me.Fenvira_TabControl1.Controls.Add(Me.tabVolume)
        Me.Fenvira_TabControl1.Controls.Add(Me.tabPower)
        Me.Fenvira_TabControl1.Controls.Add(Me.tabAngle)
        Me.Fenvira_TabControl1.Controls.Add(Me.tabArea)
        Me.Fenvira_TabControl1.Controls.Add(Me.tabTime)
        Me.Fenvira_TabControl1.Controls.Add(Me.tabFrequency)
        Me.Fenvira_TabControl1.Controls.Add(Me.tabSpeed)
        Me.Fenvira_TabControl1.Controls.Add(Me.tabDensity)
        Me.Fenvira_TabControl1.Controls.Add(Me.tabForce)
        Me.Fenvira_TabControl1.Controls.Add(Me.tabMoment)
        Me.Fenvira_TabControl1.Controls.Add(Me.tabForcePerLength)
        Me.Fenvira_TabControl1.Controls.Add(Me.tabEnergy)
        Me.Fenvira_TabControl1.Controls.Add(Me.tabMassFlowRate)
        Me.Fenvira_TabControl1.Controls.Add(Me.tabVolumeFlux)
        Me.Fenvira_TabControl1.Controls.Add(Me.tabNumberSystem)
        Me.Fenvira_TabControl1.Location = New System.Drawing.Point(13, 13)
        Me.Fenvira_TabControl1.Multiline = True
        Me.Fenvira_TabControl1.Name = "Fenvira_TabControl1"
        Me.Fenvira_TabControl1.SelectedIndex = 0
        Me.Fenvira_TabControl1.Size = New System.Drawing.Size(629, 366)
        Me.Fenvira_TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.Fenvira_TabControl1.TabIndex = 0
        '
        'tabWeight
        '
        Me.tabWeight.Controls.Add(Me.btnMassCalculate)
        Me.tabWeight.Controls.Add(Me.txtMassValue)
        Me.tabWeight.Controls.Add(Me.lsvMassReport)
        Me.tabWeight.Controls.Add(Me.cboMassUnit)
        Me.tabWeight.Location = New System.Drawing.Point(4, 58)
        Me.tabWeight.Name = "tabWeight"
        Me.tabWeight.Padding = New System.Windows.Forms.Padding(3)
        Me.tabWeight.Size = New System.Drawing.Size(621, 304)
        Me.tabWeight.TabIndex = 0
        Me.tabWeight.Text = "Βάρος"
        Me.tabWeight.UseVisualStyleBackColor = True
        '
        'btnMassCalculate
        '
        Me.btnMassCalculate.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnMassCalculate.Fenvira_ActiveControlColorEnable = True
        Me.btnMassCalculate.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnMassCalculate.Location = New System.Drawing.Point(514, 7)
        Me.btnMassCalculate.Name = "btnMassCalculate"
        Me.btnMassCalculate.Size = New System.Drawing.Size(99, 23)
        Me.btnMassCalculate.TabIndex = 83
        Me.btnMassCalculate.Text = "Calculate"
        Me.btnMassCalculate.UseVisualStyleBackColor = True
        '
        'txtMassValue
        '
        Me.txtMassValue.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.txtMassValue.Fenvira_ActiveControlColorEnable = True
        Me.txtMassValue.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.txtMassValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtMassValue.Location = New System.Drawing.Point(225, 7)
        Me.txtMassValue.Name = "txtMassValue"
        Me.txtMassValue.Size = New System.Drawing.Size(283, 20)
        Me.txtMassValue.TabIndex = 82
        '
        'lsvMassReport
        '
        Me.lsvMassReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvMassReport.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.lsvMassReport.Fenvira_ActiveControlColorEnable = True
        Me.lsvMassReport.Fenvira_LoadFiles_FilesList_ModifiedColumnText = "Modified"
        Me.lsvMassReport.Fenvira_LoadFiles_FilesList_ModifiedColumnWidth = 100
        Me.lsvMassReport.Fenvira_LoadFiles_FilesList_NameColumnText = "Name"
        Me.lsvMassReport.Fenvira_LoadFiles_FilesList_NameColumnWidth = 200
        Me.lsvMassReport.Fenvira_LoadFiles_FilesList_SizeColumnText = "Size"
        Me.lsvMassReport.Fenvira_LoadFiles_FilesList_SizeColumnWidth = 60
        Me.lsvMassReport.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.lsvMassReport.Location = New System.Drawing.Point(6, 33)
        Me.lsvMassReport.Name = "lsvMassReport"
        Me.lsvMassReport.Size = New System.Drawing.Size(607, 265)
        Me.lsvMassReport.TabIndex = 81
        Me.lsvMassReport.UseCompatibleStateImageBehavior = False
        '
        'cboMassUnit
        '
        Me.cboMassUnit.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.cboMassUnit.Fenvira_ActiveControlColorEnable = True
        Me.cboMassUnit.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.cboMassUnit.BackColor = System.Drawing.Color.LightYellow
        Me.cboMassUnit.FormattingEnabled = True
        Me.cboMassUnit.Location = New System.Drawing.Point(6, 6)
        Me.cboMassUnit.Name = "cboMassUnit"
        Me.cboMassUnit.Size = New System.Drawing.Size(213, 21)
        Me.cboMassUnit.TabIndex = 80
        '
        'tabLength
        '
        Me.tabLength.Controls.Add(Me.btnLengthCalculate)
        Me.tabLength.Controls.Add(Me.txtLengthValue)
        Me.tabLength.Controls.Add(Me.lsvLengthReport)
        Me.tabLength.Controls.Add(Me.cboLengthUnit)
        Me.tabLength.Location = New System.Drawing.Point(4, 58)
        Me.tabLength.Name = "tabLength"
        Me.tabLength.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLength.Size = New System.Drawing.Size(621, 304)
        Me.tabLength.TabIndex = 1
        Me.tabLength.Text = "Μήκος"
        Me.tabLength.UseVisualStyleBackColor = True
        '
        'btnLengthCalculate
        '
        Me.btnLengthCalculate.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnLengthCalculate.Fenvira_ActiveControlColorEnable = True
        Me.btnLengthCalculate.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnLengthCalculate.Location = New System.Drawing.Point(514, 7)
        Me.btnLengthCalculate.Name = "btnLengthCalculate"
        Me.btnLengthCalculate.Size = New System.Drawing.Size(99, 23)
        Me.btnLengthCalculate.TabIndex = 79
        Me.btnLengthCalculate.Text = "Calculate"
        Me.btnLengthCalculate.UseVisualStyleBackColor = True
        '
        'txtLengthValue
        '
        Me.txtLengthValue.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.txtLengthValue.Fenvira_ActiveControlColorEnable = True
        Me.txtLengthValue.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.txtLengthValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtLengthValue.Location = New System.Drawing.Point(225, 7)
        Me.txtLengthValue.Name = "txtLengthValue"
        Me.txtLengthValue.Size = New System.Drawing.Size(283, 20)
        Me.txtLengthValue.TabIndex = 78
        '
        'lsvLengthReport
        '
        Me.lsvLengthReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvLengthReport.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.lsvLengthReport.Fenvira_ActiveControlColorEnable = True
        Me.lsvLengthReport.Fenvira_LoadFiles_FilesList_ModifiedColumnText = "Modified"
        Me.lsvLengthReport.Fenvira_LoadFiles_FilesList_ModifiedColumnWidth = 100
        Me.lsvLengthReport.Fenvira_LoadFiles_FilesList_NameColumnText = "Name"
        Me.lsvLengthReport.Fenvira_LoadFiles_FilesList_NameColumnWidth = 200
        Me.lsvLengthReport.Fenvira_LoadFiles_FilesList_SizeColumnText = "Size"
        Me.lsvLengthReport.Fenvira_LoadFiles_FilesList_SizeColumnWidth = 60
        Me.lsvLengthReport.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.lsvLengthReport.Location = New System.Drawing.Point(6, 33)
        Me.lsvLengthReport.Name = "lsvLengthReport"
        Me.lsvLengthReport.Size = New System.Drawing.Size(607, 265)
        Me.lsvLengthReport.TabIndex = 77
        Me.lsvLengthReport.UseCompatibleStateImageBehavior = False
        '
        'cboLengthUnit
        '
        Me.cboLengthUnit.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.cboLengthUnit.Fenvira_ActiveControlColorEnable = True
        Me.cboLengthUnit.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.cboLengthUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cboLengthUnit.FormattingEnabled = True
        Me.cboLengthUnit.Location = New System.Drawing.Point(6, 6)
        Me.cboLengthUnit.Name = "cboLengthUnit"
        Me.cboLengthUnit.Size = New System.Drawing.Size(213, 21)
        Me.cboLengthUnit.TabIndex = 76
        '
        'tabTemperature
        '
        Me.tabTemperature.Controls.Add(Me.btnTemperatureCalculate)
        Me.tabTemperature.Controls.Add(Me.txtTemperatureValue)
        Me.tabTemperature.Controls.Add(Me.lsvTemperatureReport)
        Me.tabTemperature.Controls.Add(Me.cboTemperatureUnit)
        Me.tabTemperature.Location = New System.Drawing.Point(4, 58)
        Me.tabTemperature.Name = "tabTemperature"
        Me.tabTemperature.Size = New System.Drawing.Size(621, 304)
        Me.tabTemperature.TabIndex = 2
        Me.tabTemperature.Text = "Θερμότητα"
        Me.tabTemperature.UseVisualStyleBackColor = True
        '
        'btnTemperatureCalculate
        '
        Me.btnTemperatureCalculate.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnTemperatureCalculate.Fenvira_ActiveControlColorEnable = True
        Me.btnTemperatureCalculate.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnTemperatureCalculate.Location = New System.Drawing.Point(514, 7)
        Me.btnTemperatureCalculate.Name = "btnTemperatureCalculate"
        Me.btnTemperatureCalculate.Size = New System.Drawing.Size(99, 23)
        Me.btnTemperatureCalculate.TabIndex = 83
        Me.btnTemperatureCalculate.Text = "Calculate"
        Me.btnTemperatureCalculate.UseVisualStyleBackColor = True
        '
        'txtTemperatureValue
        '
        Me.txtTemperatureValue.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.txtTemperatureValue.Fenvira_ActiveControlColorEnable = True
        Me.txtTemperatureValue.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.txtTemperatureValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtTemperatureValue.Location = New System.Drawing.Point(225, 7)
        Me.txtTemperatureValue.Name = "txtTemperatureValue"
        Me.txtTemperatureValue.Size = New System.Drawing.Size(283, 20)
        Me.txtTemperatureValue.TabIndex = 82
        '
        'lsvTemperatureReport
        '
        Me.lsvTemperatureReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvTemperatureReport.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.lsvTemperatureReport.Fenvira_ActiveControlColorEnable = True
        Me.lsvTemperatureReport.Fenvira_LoadFiles_FilesList_ModifiedColumnText = "Modified"
        Me.lsvTemperatureReport.Fenvira_LoadFiles_FilesList_ModifiedColumnWidth = 100
        Me.lsvTemperatureReport.Fenvira_LoadFiles_FilesList_NameColumnText = "Name"
        Me.lsvTemperatureReport.Fenvira_LoadFiles_FilesList_NameColumnWidth = 200
        Me.lsvTemperatureReport.Fenvira_LoadFiles_FilesList_SizeColumnText = "Size"
        Me.lsvTemperatureReport.Fenvira_LoadFiles_FilesList_SizeColumnWidth = 60
        Me.lsvTemperatureReport.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.lsvTemperatureReport.Location = New System.Drawing.Point(6, 33)
        Me.lsvTemperatureReport.Name = "lsvTemperatureReport"
        Me.lsvTemperatureReport.Size = New System.Drawing.Size(607, 265)
        Me.lsvTemperatureReport.TabIndex = 81
        Me.lsvTemperatureReport.UseCompatibleStateImageBehavior = False
        '
        'cboTemperatureUnit
        '
        Me.cboTemperatureUnit.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.cboTemperatureUnit.Fenvira_ActiveControlColorEnable = True
        Me.cboTemperatureUnit.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.cboTemperatureUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cboTemperatureUnit.FormattingEnabled = True
        Me.cboTemperatureUnit.Location = New System.Drawing.Point(6, 6)
        Me.cboTemperatureUnit.Name = "cboTemperatureUnit"
        Me.cboTemperatureUnit.Size = New System.Drawing.Size(213, 21)
        Me.cboTemperatureUnit.TabIndex = 80
        '
        'tabComputerCapacity
        '
        Me.tabComputerCapacity.Controls.Add(Me.btnComputerCapacityCalculate)
        Me.tabComputerCapacity.Controls.Add(Me.txtComputerCapacityValue)
        Me.tabComputerCapacity.Controls.Add(Me.lsvComputerCapacityReport)
        Me.tabComputerCapacity.Controls.Add(Me.cboComputerCapacityUnit)
        Me.tabComputerCapacity.Location = New System.Drawing.Point(4, 58)
        Me.tabComputerCapacity.Name = "tabComputerCapacity"
        Me.tabComputerCapacity.Size = New System.Drawing.Size(621, 304)
        Me.tabComputerCapacity.TabIndex = 3
        Me.tabComputerCapacity.Text = "Χωρητικότητα Η/Υ"
        Me.tabComputerCapacity.UseVisualStyleBackColor = True
        '
        'btnComputerCapacityCalculate
        '
        Me.btnComputerCapacityCalculate.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnComputerCapacityCalculate.Fenvira_ActiveControlColorEnable = True
        Me.btnComputerCapacityCalculate.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnComputerCapacityCalculate.Location = New System.Drawing.Point(514, 7)
        Me.btnComputerCapacityCalculate.Name = "btnComputerCapacityCalculate"
        Me.btnComputerCapacityCalculate.Size = New System.Drawing.Size(99, 23)
        Me.btnComputerCapacityCalculate.TabIndex = 87
        Me.btnComputerCapacityCalculate.Text = "Calculate"
        Me.btnComputerCapacityCalculate.UseVisualStyleBackColor = True
        '
        'txtComputerCapacityValue
        '
        Me.txtComputerCapacityValue.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.txtComputerCapacityValue.Fenvira_ActiveControlColorEnable = True
        Me.txtComputerCapacityValue.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.txtComputerCapacityValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtComputerCapacityValue.Location = New System.Drawing.Point(225, 7)
        Me.txtComputerCapacityValue.Name = "txtComputerCapacityValue"
        Me.txtComputerCapacityValue.Size = New System.Drawing.Size(283, 20)
        Me.txtComputerCapacityValue.TabIndex = 86
        '
        'lsvComputerCapacityReport
        '
        Me.lsvComputerCapacityReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvComputerCapacityReport.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.lsvComputerCapacityReport.Fenvira_ActiveControlColorEnable = True
        Me.lsvComputerCapacityReport.Fenvira_LoadFiles_FilesList_ModifiedColumnText = "Modified"
        Me.lsvComputerCapacityReport.Fenvira_LoadFiles_FilesList_ModifiedColumnWidth = 100
        Me.lsvComputerCapacityReport.Fenvira_LoadFiles_FilesList_NameColumnText = "Name"
        Me.lsvComputerCapacityReport.Fenvira_LoadFiles_FilesList_NameColumnWidth = 200
        Me.lsvComputerCapacityReport.Fenvira_LoadFiles_FilesList_SizeColumnText = "Size"
        Me.lsvComputerCapacityReport.Fenvira_LoadFiles_FilesList_SizeColumnWidth = 60
        Me.lsvComputerCapacityReport.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.lsvComputerCapacityReport.Location = New System.Drawing.Point(6, 33)
        Me.lsvComputerCapacityReport.Name = "lsvComputerCapacityReport"
        Me.lsvComputerCapacityReport.Size = New System.Drawing.Size(607, 265)
        Me.lsvComputerCapacityReport.TabIndex = 85
        Me.lsvComputerCapacityReport.UseCompatibleStateImageBehavior = False
        '
        'cboComputerCapacityUnit
        '
        Me.cboComputerCapacityUnit.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.cboComputerCapacityUnit.Fenvira_ActiveControlColorEnable = True
        Me.cboComputerCapacityUnit.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.cboComputerCapacityUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cboComputerCapacityUnit.FormattingEnabled = True
        Me.cboComputerCapacityUnit.Location = New System.Drawing.Point(6, 6)
        Me.cboComputerCapacityUnit.Name = "cboComputerCapacityUnit"
        Me.cboComputerCapacityUnit.Size = New System.Drawing.Size(213, 21)
        Me.cboComputerCapacityUnit.TabIndex = 84
        '
        'tabAcceleration
        '
        Me.tabAcceleration.Controls.Add(Me.btnAccelerationCalculate)
        Me.tabAcceleration.Controls.Add(Me.txtAccelerationValue)
        Me.tabAcceleration.Controls.Add(Me.lsvAccelerationReport)
        Me.tabAcceleration.Controls.Add(Me.cboAccelerationUnit)
        Me.tabAcceleration.Location = New System.Drawing.Point(4, 58)
        Me.tabAcceleration.Name = "tabAcceleration"
        Me.tabAcceleration.Size = New System.Drawing.Size(621, 304)
        Me.tabAcceleration.TabIndex = 4
        Me.tabAcceleration.Text = "Επιτάχυνση"
        Me.tabAcceleration.UseVisualStyleBackColor = True
        '
        'btnAccelerationCalculate
        '
        Me.btnAccelerationCalculate.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnAccelerationCalculate.Fenvira_ActiveControlColorEnable = True
        Me.btnAccelerationCalculate.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnAccelerationCalculate.Location = New System.Drawing.Point(514, 7)
        Me.btnAccelerationCalculate.Name = "btnAccelerationCalculate"
        Me.btnAccelerationCalculate.Size = New System.Drawing.Size(99, 23)
        Me.btnAccelerationCalculate.TabIndex = 87
        Me.btnAccelerationCalculate.Text = "Calculate"
        Me.btnAccelerationCalculate.UseVisualStyleBackColor = True
        '
        'txtAccelerationValue
        '
        Me.txtAccelerationValue.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.txtAccelerationValue.Fenvira_ActiveControlColorEnable = True
        Me.txtAccelerationValue.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.txtAccelerationValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtAccelerationValue.Location = New System.Drawing.Point(225, 7)
        Me.txtAccelerationValue.Name = "txtAccelerationValue"
        Me.txtAccelerationValue.Size = New System.Drawing.Size(283, 20)
        Me.txtAccelerationValue.TabIndex = 86
        '
        'lsvAccelerationReport
        '
        Me.lsvAccelerationReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvAccelerationReport.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.lsvAccelerationReport.Fenvira_ActiveControlColorEnable = True
        Me.lsvAccelerationReport.Fenvira_LoadFiles_FilesList_ModifiedColumnText = "Modified"
        Me.lsvAccelerationReport.Fenvira_LoadFiles_FilesList_ModifiedColumnWidth = 100
        Me.lsvAccelerationReport.Fenvira_LoadFiles_FilesList_NameColumnText = "Name"
        Me.lsvAccelerationReport.Fenvira_LoadFiles_FilesList_NameColumnWidth = 200
        Me.lsvAccelerationReport.Fenvira_LoadFiles_FilesList_SizeColumnText = "Size"
        Me.lsvAccelerationReport.Fenvira_LoadFiles_FilesList_SizeColumnWidth = 60
        Me.lsvAccelerationReport.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.lsvAccelerationReport.Location = New System.Drawing.Point(6, 33)
        Me.lsvAccelerationReport.Name = "lsvAccelerationReport"
        Me.lsvAccelerationReport.Size = New System.Drawing.Size(607, 265)
        Me.lsvAccelerationReport.TabIndex = 85
        Me.lsvAccelerationReport.UseCompatibleStateImageBehavior = False
        '
        'cboAccelerationUnit
        '
        Me.cboAccelerationUnit.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.cboAccelerationUnit.Fenvira_ActiveControlColorEnable = True
        Me.cboAccelerationUnit.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.cboAccelerationUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cboAccelerationUnit.FormattingEnabled = True
        Me.cboAccelerationUnit.Location = New System.Drawing.Point(6, 6)
        Me.cboAccelerationUnit.Name = "cboAccelerationUnit"
        Me.cboAccelerationUnit.Size = New System.Drawing.Size(213, 21)
        Me.cboAccelerationUnit.TabIndex = 84
        '
        'tabForcePerArea
        '
        Me.tabForcePerArea.Controls.Add(Me.btnForcePerAreaCalculate)
        Me.tabForcePerArea.Controls.Add(Me.txtForcePerAreaValue)
        Me.tabForcePerArea.Controls.Add(Me.lsvForcePerAreaReport)
        Me.tabForcePerArea.Controls.Add(Me.cboForcePerAreaUnit)
        Me.tabForcePerArea.Location = New System.Drawing.Point(4, 58)
        Me.tabForcePerArea.Name = "tabForcePerArea"
        Me.tabForcePerArea.Size = New System.Drawing.Size(621, 304)
        Me.tabForcePerArea.TabIndex = 5
        Me.tabForcePerArea.Text = "Force Per Area"
        Me.tabForcePerArea.UseVisualStyleBackColor = True
        '
        'btnForcePerAreaCalculate
        '
        Me.btnForcePerAreaCalculate.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnForcePerAreaCalculate.Fenvira_ActiveControlColorEnable = True
        Me.btnForcePerAreaCalculate.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnForcePerAreaCalculate.Location = New System.Drawing.Point(514, 7)
        Me.btnForcePerAreaCalculate.Name = "btnForcePerAreaCalculate"
        Me.btnForcePerAreaCalculate.Size = New System.Drawing.Size(99, 23)
        Me.btnForcePerAreaCalculate.TabIndex = 91
        Me.btnForcePerAreaCalculate.Text = "Calculate"
        Me.btnForcePerAreaCalculate.UseVisualStyleBackColor = True
        '
        'txtForcePerAreaValue
        '
        Me.txtForcePerAreaValue.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.txtForcePerAreaValue.Fenvira_ActiveControlColorEnable = True
        Me.txtForcePerAreaValue.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.txtForcePerAreaValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtForcePerAreaValue.Location = New System.Drawing.Point(225, 7)
        Me.txtForcePerAreaValue.Name = "txtForcePerAreaValue"
        Me.txtForcePerAreaValue.Size = New System.Drawing.Size(283, 20)
        Me.txtForcePerAreaValue.TabIndex = 90
        '
        'lsvForcePerAreaReport
        '
        Me.lsvForcePerAreaReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvForcePerAreaReport.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.lsvForcePerAreaReport.Fenvira_ActiveControlColorEnable = True
        Me.lsvForcePerAreaReport.Fenvira_LoadFiles_FilesList_ModifiedColumnText = "Modified"
        Me.lsvForcePerAreaReport.Fenvira_LoadFiles_FilesList_ModifiedColumnWidth = 100
        Me.lsvForcePerAreaReport.Fenvira_LoadFiles_FilesList_NameColumnText = "Name"
        Me.lsvForcePerAreaReport.Fenvira_LoadFiles_FilesList_NameColumnWidth = 200
        Me.lsvForcePerAreaReport.Fenvira_LoadFiles_FilesList_SizeColumnText = "Size"
        Me.lsvForcePerAreaReport.Fenvira_LoadFiles_FilesList_SizeColumnWidth = 60
        Me.lsvForcePerAreaReport.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.lsvForcePerAreaReport.Location = New System.Drawing.Point(6, 33)
        Me.lsvForcePerAreaReport.Name = "lsvForcePerAreaReport"
        Me.lsvForcePerAreaReport.Size = New System.Drawing.Size(607, 265)
        Me.lsvForcePerAreaReport.TabIndex = 89
        Me.lsvForcePerAreaReport.UseCompatibleStateImageBehavior = False
        '
        'cboForcePerAreaUnit
        '
        Me.cboForcePerAreaUnit.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.cboForcePerAreaUnit.Fenvira_ActiveControlColorEnable = True
        Me.cboForcePerAreaUnit.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.cboForcePerAreaUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cboForcePerAreaUnit.FormattingEnabled = True
        Me.cboForcePerAreaUnit.Location = New System.Drawing.Point(6, 6)
        Me.cboForcePerAreaUnit.Name = "cboForcePerAreaUnit"
        Me.cboForcePerAreaUnit.Size = New System.Drawing.Size(213, 21)
        Me.cboForcePerAreaUnit.TabIndex = 88
        '
        'tabVolume
        '
        Me.tabVolume.Controls.Add(Me.btnVolumeCalculate)
        Me.tabVolume.Controls.Add(Me.txtVolumeValue)
        Me.tabVolume.Controls.Add(Me.lsvVolumeReport)
        Me.tabVolume.Controls.Add(Me.cboVolumeUnit)
        Me.tabVolume.Location = New System.Drawing.Point(4, 58)
        Me.tabVolume.Name = "tabVolume"
        Me.tabVolume.Size = New System.Drawing.Size(621, 304)
        Me.tabVolume.TabIndex = 6
        Me.tabVolume.Text = "Όγκος"
        Me.tabVolume.UseVisualStyleBackColor = True
        '
        'btnVolumeCalculate
        '
        Me.btnVolumeCalculate.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnVolumeCalculate.Fenvira_ActiveControlColorEnable = True
        Me.btnVolumeCalculate.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnVolumeCalculate.Location = New System.Drawing.Point(514, 7)
        Me.btnVolumeCalculate.Name = "btnVolumeCalculate"
        Me.btnVolumeCalculate.Size = New System.Drawing.Size(99, 23)
        Me.btnVolumeCalculate.TabIndex = 95
        Me.btnVolumeCalculate.Text = "Calculate"
        Me.btnVolumeCalculate.UseVisualStyleBackColor = True
        '
        'txtVolumeValue
        '
        Me.txtVolumeValue.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.txtVolumeValue.Fenvira_ActiveControlColorEnable = True
        Me.txtVolumeValue.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.txtVolumeValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtVolumeValue.Location = New System.Drawing.Point(225, 7)
        Me.txtVolumeValue.Name = "txtVolumeValue"
        Me.txtVolumeValue.Size = New System.Drawing.Size(283, 20)
        Me.txtVolumeValue.TabIndex = 94
        '
        'lsvVolumeReport
        '
        Me.lsvVolumeReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvVolumeReport.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.lsvVolumeReport.Fenvira_ActiveControlColorEnable = True
        Me.lsvVolumeReport.Fenvira_LoadFiles_FilesList_ModifiedColumnText = "Modified"
        Me.lsvVolumeReport.Fenvira_LoadFiles_FilesList_ModifiedColumnWidth = 100
        Me.lsvVolumeReport.Fenvira_LoadFiles_FilesList_NameColumnText = "Name"
        Me.lsvVolumeReport.Fenvira_LoadFiles_FilesList_NameColumnWidth = 200
        Me.lsvVolumeReport.Fenvira_LoadFiles_FilesList_SizeColumnText = "Size"
        Me.lsvVolumeReport.Fenvira_LoadFiles_FilesList_SizeColumnWidth = 60
        Me.lsvVolumeReport.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.lsvVolumeReport.Location = New System.Drawing.Point(6, 33)
        Me.lsvVolumeReport.Name = "lsvVolumeReport"
        Me.lsvVolumeReport.Size = New System.Drawing.Size(607, 265)
        Me.lsvVolumeReport.TabIndex = 93
        Me.lsvVolumeReport.UseCompatibleStateImageBehavior = False
        '
        'cboVolumeUnit
        '
        Me.cboVolumeUnit.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.cboVolumeUnit.Fenvira_ActiveControlColorEnable = True
        Me.cboVolumeUnit.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.cboVolumeUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cboVolumeUnit.FormattingEnabled = True
        Me.cboVolumeUnit.Location = New System.Drawing.Point(6, 6)
        Me.cboVolumeUnit.Name = "cboVolumeUnit"
        Me.cboVolumeUnit.Size = New System.Drawing.Size(213, 21)
        Me.cboVolumeUnit.TabIndex = 92
        '
        'tabPower
        '
        Me.tabPower.Controls.Add(Me.btnPowerCalculate)
        Me.tabPower.Controls.Add(Me.txtPowerValue)
        Me.tabPower.Controls.Add(Me.lsvPowerReport)
        Me.tabPower.Controls.Add(Me.cboPowerUnit)
        Me.tabPower.Location = New System.Drawing.Point(4, 58)
        Me.tabPower.Name = "tabPower"
        Me.tabPower.Size = New System.Drawing.Size(621, 304)
        Me.tabPower.TabIndex = 7
        Me.tabPower.Text = "Power"
        Me.tabPower.UseVisualStyleBackColor = True
        '
        'btnPowerCalculate
        '
        Me.btnPowerCalculate.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnPowerCalculate.Fenvira_ActiveControlColorEnable = True
        Me.btnPowerCalculate.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnPowerCalculate.Location = New System.Drawing.Point(514, 7)
        Me.btnPowerCalculate.Name = "btnPowerCalculate"
        Me.btnPowerCalculate.Size = New System.Drawing.Size(99, 23)
        Me.btnPowerCalculate.TabIndex = 99
        Me.btnPowerCalculate.Text = "Calculate"
        Me.btnPowerCalculate.UseVisualStyleBackColor = True
        '
        'txtPowerValue
        '
        Me.txtPowerValue.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.txtPowerValue.Fenvira_ActiveControlColorEnable = True
        Me.txtPowerValue.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.txtPowerValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtPowerValue.Location = New System.Drawing.Point(225, 7)
        Me.txtPowerValue.Name = "txtPowerValue"
        Me.txtPowerValue.Size = New System.Drawing.Size(283, 20)
        Me.txtPowerValue.TabIndex = 98
        '
        'lsvPowerReport
        '
        Me.lsvPowerReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvPowerReport.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.lsvPowerReport.Fenvira_ActiveControlColorEnable = True
        Me.lsvPowerReport.Fenvira_LoadFiles_FilesList_ModifiedColumnText = "Modified"
        Me.lsvPowerReport.Fenvira_LoadFiles_FilesList_ModifiedColumnWidth = 100
        Me.lsvPowerReport.Fenvira_LoadFiles_FilesList_NameColumnText = "Name"
        Me.lsvPowerReport.Fenvira_LoadFiles_FilesList_NameColumnWidth = 200
        Me.lsvPowerReport.Fenvira_LoadFiles_FilesList_SizeColumnText = "Size"
        Me.lsvPowerReport.Fenvira_LoadFiles_FilesList_SizeColumnWidth = 60
        Me.lsvPowerReport.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.lsvPowerReport.Location = New System.Drawing.Point(6, 33)
        Me.lsvPowerReport.Name = "lsvPowerReport"
        Me.lsvPowerReport.Size = New System.Drawing.Size(607, 265)
        Me.lsvPowerReport.TabIndex = 97
        Me.lsvPowerReport.UseCompatibleStateImageBehavior = False
        '
        'cboPowerUnit
        '
        Me.cboPowerUnit.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.cboPowerUnit.Fenvira_ActiveControlColorEnable = True
        Me.cboPowerUnit.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.cboPowerUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cboPowerUnit.FormattingEnabled = True
        Me.cboPowerUnit.Location = New System.Drawing.Point(6, 6)
        Me.cboPowerUnit.Name = "cboPowerUnit"
        Me.cboPowerUnit.Size = New System.Drawing.Size(213, 21)
        Me.cboPowerUnit.TabIndex = 96
        '
        'tabAngle
        '
        Me.tabAngle.Controls.Add(Me.btnAngleCalculate)
        Me.tabAngle.Controls.Add(Me.txtAngleValue)
        Me.tabAngle.Controls.Add(Me.lsvAngleReport)
        Me.tabAngle.Controls.Add(Me.cboAngleUnit)
        Me.tabAngle.Location = New System.Drawing.Point(4, 58)
        Me.tabAngle.Name = "tabAngle"
        Me.tabAngle.Size = New System.Drawing.Size(621, 304)
        Me.tabAngle.TabIndex = 8
        Me.tabAngle.Text = "Angle"
        Me.tabAngle.UseVisualStyleBackColor = True
        '
        'btnAngleCalculate
        '
        Me.btnAngleCalculate.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnAngleCalculate.Fenvira_ActiveControlColorEnable = True
        Me.btnAngleCalculate.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnAngleCalculate.Location = New System.Drawing.Point(514, 7)
        Me.btnAngleCalculate.Name = "btnAngleCalculate"
        Me.btnAngleCalculate.Size = New System.Drawing.Size(99, 23)
        Me.btnAngleCalculate.TabIndex = 103
        Me.btnAngleCalculate.Text = "Calculate"
        Me.btnAngleCalculate.UseVisualStyleBackColor = True
        '
        'txtAngleValue
        '
        Me.txtAngleValue.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.txtAngleValue.Fenvira_ActiveControlColorEnable = True
        Me.txtAngleValue.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.txtAngleValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtAngleValue.Location = New System.Drawing.Point(225, 7)
        Me.txtAngleValue.Name = "txtAngleValue"
        Me.txtAngleValue.Size = New System.Drawing.Size(283, 20)
        Me.txtAngleValue.TabIndex = 102
        '
        'lsvAngleReport
        '
        Me.lsvAngleReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvAngleReport.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.lsvAngleReport.Fenvira_ActiveControlColorEnable = True
        Me.lsvAngleReport.Fenvira_LoadFiles_FilesList_ModifiedColumnText = "Modified"
        Me.lsvAngleReport.Fenvira_LoadFiles_FilesList_ModifiedColumnWidth = 100
        Me.lsvAngleReport.Fenvira_LoadFiles_FilesList_NameColumnText = "Name"
        Me.lsvAngleReport.Fenvira_LoadFiles_FilesList_NameColumnWidth = 200
        Me.lsvAngleReport.Fenvira_LoadFiles_FilesList_SizeColumnText = "Size"
        Me.lsvAngleReport.Fenvira_LoadFiles_FilesList_SizeColumnWidth = 60
        Me.lsvAngleReport.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.lsvAngleReport.Location = New System.Drawing.Point(6, 33)
        Me.lsvAngleReport.Name = "lsvAngleReport"
        Me.lsvAngleReport.Size = New System.Drawing.Size(607, 265)
        Me.lsvAngleReport.TabIndex = 101
        Me.lsvAngleReport.UseCompatibleStateImageBehavior = False
        '
        'cboAngleUnit
        '
        Me.cboAngleUnit.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.cboAngleUnit.Fenvira_ActiveControlColorEnable = True
        Me.cboAngleUnit.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.cboAngleUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cboAngleUnit.FormattingEnabled = True
        Me.cboAngleUnit.Location = New System.Drawing.Point(6, 6)
        Me.cboAngleUnit.Name = "cboAngleUnit"
        Me.cboAngleUnit.Size = New System.Drawing.Size(213, 21)
        Me.cboAngleUnit.TabIndex = 100
        '
        'tabArea
        '
        Me.tabArea.Controls.Add(Me.btnAreaCalculate)
        Me.tabArea.Controls.Add(Me.txtAreaValue)
        Me.tabArea.Controls.Add(Me.lsvAreaReport)
        Me.tabArea.Controls.Add(Me.cboAreaUnit)
        Me.tabArea.Location = New System.Drawing.Point(4, 58)
        Me.tabArea.Name = "tabArea"
        Me.tabArea.Size = New System.Drawing.Size(621, 304)
        Me.tabArea.TabIndex = 9
        Me.tabArea.Text = "Area"
        Me.tabArea.UseVisualStyleBackColor = True
        '
        'btnAreaCalculate
        '
        Me.btnAreaCalculate.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnAreaCalculate.Fenvira_ActiveControlColorEnable = True
        Me.btnAreaCalculate.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnAreaCalculate.Location = New System.Drawing.Point(514, 7)
        Me.btnAreaCalculate.Name = "btnAreaCalculate"
        Me.btnAreaCalculate.Size = New System.Drawing.Size(99, 23)
        Me.btnAreaCalculate.TabIndex = 107
        Me.btnAreaCalculate.Text = "Calculate"
        Me.btnAreaCalculate.UseVisualStyleBackColor = True
        '
        'txtAreaValue
        '
        Me.txtAreaValue.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.txtAreaValue.Fenvira_ActiveControlColorEnable = True
        Me.txtAreaValue.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.txtAreaValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtAreaValue.Location = New System.Drawing.Point(225, 7)
        Me.txtAreaValue.Name = "txtAreaValue"
        Me.txtAreaValue.Size = New System.Drawing.Size(283, 20)
        Me.txtAreaValue.TabIndex = 106
        '
        'lsvAreaReport
        '
        Me.lsvAreaReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvAreaReport.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.lsvAreaReport.Fenvira_ActiveControlColorEnable = True
        Me.lsvAreaReport.Fenvira_LoadFiles_FilesList_ModifiedColumnText = "Modified"
        Me.lsvAreaReport.Fenvira_LoadFiles_FilesList_ModifiedColumnWidth = 100
        Me.lsvAreaReport.Fenvira_LoadFiles_FilesList_NameColumnText = "Name"
        Me.lsvAreaReport.Fenvira_LoadFiles_FilesList_NameColumnWidth = 200
        Me.lsvAreaReport.Fenvira_LoadFiles_FilesList_SizeColumnText = "Size"
        Me.lsvAreaReport.Fenvira_LoadFiles_FilesList_SizeColumnWidth = 60
        Me.lsvAreaReport.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.lsvAreaReport.Location = New System.Drawing.Point(6, 33)
        Me.lsvAreaReport.Name = "lsvAreaReport"
        Me.lsvAreaReport.Size = New System.Drawing.Size(607, 265)
        Me.lsvAreaReport.TabIndex = 105
        Me.lsvAreaReport.UseCompatibleStateImageBehavior = False
        '
        'cboAreaUnit
        '
        Me.cboAreaUnit.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.cboAreaUnit.Fenvira_ActiveControlColorEnable = True
        Me.cboAreaUnit.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.cboAreaUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cboAreaUnit.FormattingEnabled = True
        Me.cboAreaUnit.Location = New System.Drawing.Point(6, 6)
        Me.cboAreaUnit.Name = "cboAreaUnit"
        Me.cboAreaUnit.Size = New System.Drawing.Size(213, 21)
        Me.cboAreaUnit.TabIndex = 104
        '
        'tabTime
        '
        Me.tabTime.Controls.Add(Me.btnTimeCalculate)
        Me.tabTime.Controls.Add(Me.txtTimeValue)
        Me.tabTime.Controls.Add(Me.lsvTimeReport)
        Me.tabTime.Controls.Add(Me.cboTimeUnit)
        Me.tabTime.Location = New System.Drawing.Point(4, 58)
        Me.tabTime.Name = "tabTime"
        Me.tabTime.Size = New System.Drawing.Size(621, 304)
        Me.tabTime.TabIndex = 10
        Me.tabTime.Text = "Time"
        Me.tabTime.UseVisualStyleBackColor = True
        '
        'btnTimeCalculate
        '
        Me.btnTimeCalculate.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnTimeCalculate.Fenvira_ActiveControlColorEnable = True
        Me.btnTimeCalculate.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnTimeCalculate.Location = New System.Drawing.Point(514, 7)
        Me.btnTimeCalculate.Name = "btnTimeCalculate"
        Me.btnTimeCalculate.Size = New System.Drawing.Size(99, 23)
        Me.btnTimeCalculate.TabIndex = 111
        Me.btnTimeCalculate.Text = "Calculate"
        Me.btnTimeCalculate.UseVisualStyleBackColor = True
        '
        'txtTimeValue
        '
        Me.txtTimeValue.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.txtTimeValue.Fenvira_ActiveControlColorEnable = True
        Me.txtTimeValue.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.txtTimeValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtTimeValue.Location = New System.Drawing.Point(225, 7)
        Me.txtTimeValue.Name = "txtTimeValue"
        Me.txtTimeValue.Size = New System.Drawing.Size(283, 20)
        Me.txtTimeValue.TabIndex = 110
        '
        'lsvTimeReport
        '
        Me.lsvTimeReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvTimeReport.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.lsvTimeReport.Fenvira_ActiveControlColorEnable = True
        Me.lsvTimeReport.Fenvira_LoadFiles_FilesList_ModifiedColumnText = "Modified"
        Me.lsvTimeReport.Fenvira_LoadFiles_FilesList_ModifiedColumnWidth = 100
        Me.lsvTimeReport.Fenvira_LoadFiles_FilesList_NameColumnText = "Name"
        Me.lsvTimeReport.Fenvira_LoadFiles_FilesList_NameColumnWidth = 200
        Me.lsvTimeReport.Fenvira_LoadFiles_FilesList_SizeColumnText = "Size"
        Me.lsvTimeReport.Fenvira_LoadFiles_FilesList_SizeColumnWidth = 60
        Me.lsvTimeReport.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.lsvTimeReport.Location = New System.Drawing.Point(6, 33)
        Me.lsvTimeReport.Name = "lsvTimeReport"
        Me.lsvTimeReport.Size = New System.Drawing.Size(607, 265)
        Me.lsvTimeReport.TabIndex = 109
        Me.lsvTimeReport.UseCompatibleStateImageBehavior = False
        '
        'cboTimeUnit
        '
        Me.cboTimeUnit.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.cboTimeUnit.Fenvira_ActiveControlColorEnable = True
        Me.cboTimeUnit.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.cboTimeUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cboTimeUnit.FormattingEnabled = True
        Me.cboTimeUnit.Location = New System.Drawing.Point(6, 6)
        Me.cboTimeUnit.Name = "cboTimeUnit"
        Me.cboTimeUnit.Size = New System.Drawing.Size(213, 21)
        Me.cboTimeUnit.TabIndex = 108
        '
        'tabFrequency
        '
        Me.tabFrequency.Controls.Add(Me.btnFrequencyCalculate)
        Me.tabFrequency.Controls.Add(Me.txtFrequencyValue)
        Me.tabFrequency.Controls.Add(Me.lsvFrequencyReport)
        Me.tabFrequency.Controls.Add(Me.cboFrequencyUnit)
        Me.tabFrequency.Location = New System.Drawing.Point(4, 58)
        Me.tabFrequency.Name = "tabFrequency"
        Me.tabFrequency.Size = New System.Drawing.Size(621, 304)
        Me.tabFrequency.TabIndex = 11
        Me.tabFrequency.Text = "Frequency"
        Me.tabFrequency.UseVisualStyleBackColor = True
        '
        'btnFrequencyCalculate
        '
        Me.btnFrequencyCalculate.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnFrequencyCalculate.Fenvira_ActiveControlColorEnable = True
        Me.btnFrequencyCalculate.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnFrequencyCalculate.Location = New System.Drawing.Point(514, 7)
        Me.btnFrequencyCalculate.Name = "btnFrequencyCalculate"
        Me.btnFrequencyCalculate.Size = New System.Drawing.Size(99, 23)
        Me.btnFrequencyCalculate.TabIndex = 115
        Me.btnFrequencyCalculate.Text = "Calculate"
        Me.btnFrequencyCalculate.UseVisualStyleBackColor = True
        '
        'txtFrequencyValue
        '
        Me.txtFrequencyValue.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.txtFrequencyValue.Fenvira_ActiveControlColorEnable = True
        Me.txtFrequencyValue.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.txtFrequencyValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtFrequencyValue.Location = New System.Drawing.Point(225, 7)
        Me.txtFrequencyValue.Name = "txtFrequencyValue"
        Me.txtFrequencyValue.Size = New System.Drawing.Size(283, 20)
        Me.txtFrequencyValue.TabIndex = 114
        '
        'lsvFrequencyReport
        '
        Me.lsvFrequencyReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvFrequencyReport.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.lsvFrequencyReport.Fenvira_ActiveControlColorEnable = True
        Me.lsvFrequencyReport.Fenvira_LoadFiles_FilesList_ModifiedColumnText = "Modified"
        Me.lsvFrequencyReport.Fenvira_LoadFiles_FilesList_ModifiedColumnWidth = 100
        Me.lsvFrequencyReport.Fenvira_LoadFiles_FilesList_NameColumnText = "Name"
        Me.lsvFrequencyReport.Fenvira_LoadFiles_FilesList_NameColumnWidth = 200
        Me.lsvFrequencyReport.Fenvira_LoadFiles_FilesList_SizeColumnText = "Size"
        Me.lsvFrequencyReport.Fenvira_LoadFiles_FilesList_SizeColumnWidth = 60
        Me.lsvFrequencyReport.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.lsvFrequencyReport.Location = New System.Drawing.Point(6, 33)
        Me.lsvFrequencyReport.Name = "lsvFrequencyReport"
        Me.lsvFrequencyReport.Size = New System.Drawing.Size(607, 265)
        Me.lsvFrequencyReport.TabIndex = 113
        Me.lsvFrequencyReport.UseCompatibleStateImageBehavior = False
        '
        'cboFrequencyUnit
        '
        Me.cboFrequencyUnit.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.cboFrequencyUnit.Fenvira_ActiveControlColorEnable = True
        Me.cboFrequencyUnit.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.cboFrequencyUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cboFrequencyUnit.FormattingEnabled = True
        Me.cboFrequencyUnit.Location = New System.Drawing.Point(6, 6)
        Me.cboFrequencyUnit.Name = "cboFrequencyUnit"
        Me.cboFrequencyUnit.Size = New System.Drawing.Size(213, 21)
        Me.cboFrequencyUnit.TabIndex = 112
        '
        'tabSpeed
        '
        Me.tabSpeed.Controls.Add(Me.btnSpeedCalculate)
        Me.tabSpeed.Controls.Add(Me.txtSpeedValue)
        Me.tabSpeed.Controls.Add(Me.lsvSpeedReport)
        Me.tabSpeed.Controls.Add(Me.cboSpeedUnit)
        Me.tabSpeed.Location = New System.Drawing.Point(4, 58)
        Me.tabSpeed.Name = "tabSpeed"
        Me.tabSpeed.Size = New System.Drawing.Size(621, 304)
        Me.tabSpeed.TabIndex = 12
        Me.tabSpeed.Text = "Speed"
        Me.tabSpeed.UseVisualStyleBackColor = True
        '
        'btnSpeedCalculate
        '
        Me.btnSpeedCalculate.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnSpeedCalculate.Fenvira_ActiveControlColorEnable = True
        Me.btnSpeedCalculate.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnSpeedCalculate.Location = New System.Drawing.Point(514, 7)
        Me.btnSpeedCalculate.Name = "btnSpeedCalculate"
        Me.btnSpeedCalculate.Size = New System.Drawing.Size(99, 23)
        Me.btnSpeedCalculate.TabIndex = 119
        Me.btnSpeedCalculate.Text = "Calculate"
        Me.btnSpeedCalculate.UseVisualStyleBackColor = True
        '
        'txtSpeedValue
        '
        Me.txtSpeedValue.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.txtSpeedValue.Fenvira_ActiveControlColorEnable = True
        Me.txtSpeedValue.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.txtSpeedValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtSpeedValue.Location = New System.Drawing.Point(225, 7)
        Me.txtSpeedValue.Name = "txtSpeedValue"
        Me.txtSpeedValue.Size = New System.Drawing.Size(283, 20)
        Me.txtSpeedValue.TabIndex = 118
        '
        'lsvSpeedReport
        '
        Me.lsvSpeedReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvSpeedReport.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.lsvSpeedReport.Fenvira_ActiveControlColorEnable = True
        Me.lsvSpeedReport.Fenvira_LoadFiles_FilesList_ModifiedColumnText = "Modified"
        Me.lsvSpeedReport.Fenvira_LoadFiles_FilesList_ModifiedColumnWidth = 100
        Me.lsvSpeedReport.Fenvira_LoadFiles_FilesList_NameColumnText = "Name"
        Me.lsvSpeedReport.Fenvira_LoadFiles_FilesList_NameColumnWidth = 200
        Me.lsvSpeedReport.Fenvira_LoadFiles_FilesList_SizeColumnText = "Size"
        Me.lsvSpeedReport.Fenvira_LoadFiles_FilesList_SizeColumnWidth = 60
        Me.lsvSpeedReport.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.lsvSpeedReport.Location = New System.Drawing.Point(6, 33)
        Me.lsvSpeedReport.Name = "lsvSpeedReport"
        Me.lsvSpeedReport.Size = New System.Drawing.Size(607, 265)
        Me.lsvSpeedReport.TabIndex = 117
        Me.lsvSpeedReport.UseCompatibleStateImageBehavior = False
        '
        'cboSpeedUnit
        '
        Me.cboSpeedUnit.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.cboSpeedUnit.Fenvira_ActiveControlColorEnable = True
        Me.cboSpeedUnit.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.cboSpeedUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cboSpeedUnit.FormattingEnabled = True
        Me.cboSpeedUnit.Location = New System.Drawing.Point(6, 6)
        Me.cboSpeedUnit.Name = "cboSpeedUnit"
        Me.cboSpeedUnit.Size = New System.Drawing.Size(213, 21)
        Me.cboSpeedUnit.TabIndex = 116
        '
        'tabDensity
        '
        Me.tabDensity.Controls.Add(Me.btnDensityCalculate)
        Me.tabDensity.Controls.Add(Me.txtDensityValue)
        Me.tabDensity.Controls.Add(Me.lsvDensityReport)
        Me.tabDensity.Controls.Add(Me.cboDensityUnit)
        Me.tabDensity.Location = New System.Drawing.Point(4, 58)
        Me.tabDensity.Name = "tabDensity"
        Me.tabDensity.Size = New System.Drawing.Size(621, 304)
        Me.tabDensity.TabIndex = 13
        Me.tabDensity.Text = "Density"
        Me.tabDensity.UseVisualStyleBackColor = True
        '
        'btnDensityCalculate
        '
        Me.btnDensityCalculate.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnDensityCalculate.Fenvira_ActiveControlColorEnable = True
        Me.btnDensityCalculate.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnDensityCalculate.Location = New System.Drawing.Point(514, 7)
        Me.btnDensityCalculate.Name = "btnDensityCalculate"
        Me.btnDensityCalculate.Size = New System.Drawing.Size(99, 23)
        Me.btnDensityCalculate.TabIndex = 123
        Me.btnDensityCalculate.Text = "Calculate"
        Me.btnDensityCalculate.UseVisualStyleBackColor = True
        '
        'txtDensityValue
        '
        Me.txtDensityValue.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.txtDensityValue.Fenvira_ActiveControlColorEnable = True
        Me.txtDensityValue.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.txtDensityValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtDensityValue.Location = New System.Drawing.Point(225, 7)
        Me.txtDensityValue.Name = "txtDensityValue"
        Me.txtDensityValue.Size = New System.Drawing.Size(283, 20)
        Me.txtDensityValue.TabIndex = 122
        '
        'lsvDensityReport
        '
        Me.lsvDensityReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvDensityReport.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.lsvDensityReport.Fenvira_ActiveControlColorEnable = True
        Me.lsvDensityReport.Fenvira_LoadFiles_FilesList_ModifiedColumnText = "Modified"
        Me.lsvDensityReport.Fenvira_LoadFiles_FilesList_ModifiedColumnWidth = 100
        Me.lsvDensityReport.Fenvira_LoadFiles_FilesList_NameColumnText = "Name"
        Me.lsvDensityReport.Fenvira_LoadFiles_FilesList_NameColumnWidth = 200
        Me.lsvDensityReport.Fenvira_LoadFiles_FilesList_SizeColumnText = "Size"
        Me.lsvDensityReport.Fenvira_LoadFiles_FilesList_SizeColumnWidth = 60
        Me.lsvDensityReport.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.lsvDensityReport.Location = New System.Drawing.Point(6, 33)
        Me.lsvDensityReport.Name = "lsvDensityReport"
        Me.lsvDensityReport.Size = New System.Drawing.Size(607, 265)
        Me.lsvDensityReport.TabIndex = 121
        Me.lsvDensityReport.UseCompatibleStateImageBehavior = False
        '
        'cboDensityUnit
        '
        Me.cboDensityUnit.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.cboDensityUnit.Fenvira_ActiveControlColorEnable = True
        Me.cboDensityUnit.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.cboDensityUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cboDensityUnit.FormattingEnabled = True
        Me.cboDensityUnit.Location = New System.Drawing.Point(6, 6)
        Me.cboDensityUnit.Name = "cboDensityUnit"
        Me.cboDensityUnit.Size = New System.Drawing.Size(213, 21)
        Me.cboDensityUnit.TabIndex = 120
        '
        'tabForce
        '
        Me.tabForce.Controls.Add(Me.btnForceCalculate)
        Me.tabForce.Controls.Add(Me.txtForceValue)
        Me.tabForce.Controls.Add(Me.lsvForceReport)
        Me.tabForce.Controls.Add(Me.cboForceUnit)
        Me.tabForce.Location = New System.Drawing.Point(4, 58)
        Me.tabForce.Name = "tabForce"
        Me.tabForce.Size = New System.Drawing.Size(621, 304)
        Me.tabForce.TabIndex = 14
        Me.tabForce.Text = "Force"
        Me.tabForce.UseVisualStyleBackColor = True
        '
        'btnForceCalculate
        '
        Me.btnForceCalculate.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnForceCalculate.Fenvira_ActiveControlColorEnable = True
        Me.btnForceCalculate.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnForceCalculate.Location = New System.Drawing.Point(514, 7)
        Me.btnForceCalculate.Name = "btnForceCalculate"
        Me.btnForceCalculate.Size = New System.Drawing.Size(99, 23)
        Me.btnForceCalculate.TabIndex = 127
        Me.btnForceCalculate.Text = "Calculate"
        Me.btnForceCalculate.UseVisualStyleBackColor = True
        '
        'txtForceValue
        '
        Me.txtForceValue.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.txtForceValue.Fenvira_ActiveControlColorEnable = True
        Me.txtForceValue.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.txtForceValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtForceValue.Location = New System.Drawing.Point(225, 7)
        Me.txtForceValue.Name = "txtForceValue"
        Me.txtForceValue.Size = New System.Drawing.Size(283, 20)
        Me.txtForceValue.TabIndex = 126
        '
        'lsvForceReport
        '
        Me.lsvForceReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvForceReport.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.lsvForceReport.Fenvira_ActiveControlColorEnable = True
        Me.lsvForceReport.Fenvira_LoadFiles_FilesList_ModifiedColumnText = "Modified"
        Me.lsvForceReport.Fenvira_LoadFiles_FilesList_ModifiedColumnWidth = 100
        Me.lsvForceReport.Fenvira_LoadFiles_FilesList_NameColumnText = "Name"
        Me.lsvForceReport.Fenvira_LoadFiles_FilesList_NameColumnWidth = 200
        Me.lsvForceReport.Fenvira_LoadFiles_FilesList_SizeColumnText = "Size"
        Me.lsvForceReport.Fenvira_LoadFiles_FilesList_SizeColumnWidth = 60
        Me.lsvForceReport.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.lsvForceReport.Location = New System.Drawing.Point(6, 33)
        Me.lsvForceReport.Name = "lsvForceReport"
        Me.lsvForceReport.Size = New System.Drawing.Size(607, 265)
        Me.lsvForceReport.TabIndex = 125
        Me.lsvForceReport.UseCompatibleStateImageBehavior = False
        '
        'cboForceUnit
        '
        Me.cboForceUnit.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.cboForceUnit.Fenvira_ActiveControlColorEnable = True
        Me.cboForceUnit.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.cboForceUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cboForceUnit.FormattingEnabled = True
        Me.cboForceUnit.Location = New System.Drawing.Point(6, 6)
        Me.cboForceUnit.Name = "cboForceUnit"
        Me.cboForceUnit.Size = New System.Drawing.Size(213, 21)
        Me.cboForceUnit.TabIndex = 124
        '
        'tabMoment
        '
        Me.tabMoment.Controls.Add(Me.btnMomentCalculate)
        Me.tabMoment.Controls.Add(Me.txtMomentValue)
        Me.tabMoment.Controls.Add(Me.lsvMomentReport)
        Me.tabMoment.Controls.Add(Me.cboMomentUnit)
        Me.tabMoment.Location = New System.Drawing.Point(4, 58)
        Me.tabMoment.Name = "tabMoment"
        Me.tabMoment.Size = New System.Drawing.Size(621, 304)
        Me.tabMoment.TabIndex = 15
        Me.tabMoment.Text = "Moment"
        Me.tabMoment.UseVisualStyleBackColor = True
        '
        'btnMomentCalculate
        '
        Me.btnMomentCalculate.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnMomentCalculate.Fenvira_ActiveControlColorEnable = True
        Me.btnMomentCalculate.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnMomentCalculate.Location = New System.Drawing.Point(514, 7)
        Me.btnMomentCalculate.Name = "btnMomentCalculate"
        Me.btnMomentCalculate.Size = New System.Drawing.Size(99, 23)
        Me.btnMomentCalculate.TabIndex = 131
        Me.btnMomentCalculate.Text = "Calculate"
        Me.btnMomentCalculate.UseVisualStyleBackColor = True
        '
        'txtMomentValue
        '
        Me.txtMomentValue.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.txtMomentValue.Fenvira_ActiveControlColorEnable = True
        Me.txtMomentValue.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.txtMomentValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtMomentValue.Location = New System.Drawing.Point(225, 7)
        Me.txtMomentValue.Name = "txtMomentValue"
        Me.txtMomentValue.Size = New System.Drawing.Size(283, 20)
        Me.txtMomentValue.TabIndex = 130
        '
        'lsvMomentReport
        '
        Me.lsvMomentReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvMomentReport.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.lsvMomentReport.Fenvira_ActiveControlColorEnable = True
        Me.lsvMomentReport.Fenvira_LoadFiles_FilesList_ModifiedColumnText = "Modified"
        Me.lsvMomentReport.Fenvira_LoadFiles_FilesList_ModifiedColumnWidth = 100
        Me.lsvMomentReport.Fenvira_LoadFiles_FilesList_NameColumnText = "Name"
        Me.lsvMomentReport.Fenvira_LoadFiles_FilesList_NameColumnWidth = 200
        Me.lsvMomentReport.Fenvira_LoadFiles_FilesList_SizeColumnText = "Size"
        Me.lsvMomentReport.Fenvira_LoadFiles_FilesList_SizeColumnWidth = 60
        Me.lsvMomentReport.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.lsvMomentReport.Location = New System.Drawing.Point(6, 33)
        Me.lsvMomentReport.Name = "lsvMomentReport"
        Me.lsvMomentReport.Size = New System.Drawing.Size(607, 265)
        Me.lsvMomentReport.TabIndex = 129
        Me.lsvMomentReport.UseCompatibleStateImageBehavior = False
        '
        'cboMomentUnit
        '
        Me.cboMomentUnit.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.cboMomentUnit.Fenvira_ActiveControlColorEnable = True
        Me.cboMomentUnit.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.cboMomentUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cboMomentUnit.FormattingEnabled = True
        Me.cboMomentUnit.Location = New System.Drawing.Point(6, 6)
        Me.cboMomentUnit.Name = "cboMomentUnit"
        Me.cboMomentUnit.Size = New System.Drawing.Size(213, 21)
        Me.cboMomentUnit.TabIndex = 128
        '
        'tabForcePerLength
        '
        Me.tabForcePerLength.Controls.Add(Me.btnForcePerLengthCalculate)
        Me.tabForcePerLength.Controls.Add(Me.txtForcePerLengthValue)
        Me.tabForcePerLength.Controls.Add(Me.lsvForcePerLengthReport)
        Me.tabForcePerLength.Controls.Add(Me.cboForcePerLengthUnit)
        Me.tabForcePerLength.Location = New System.Drawing.Point(4, 58)
        Me.tabForcePerLength.Name = "tabForcePerLength"
        Me.tabForcePerLength.Size = New System.Drawing.Size(621, 304)
        Me.tabForcePerLength.TabIndex = 16
        Me.tabForcePerLength.Text = "Force Per Length"
        Me.tabForcePerLength.UseVisualStyleBackColor = True
        '
        'btnForcePerLengthCalculate
        '
        Me.btnForcePerLengthCalculate.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnForcePerLengthCalculate.Fenvira_ActiveControlColorEnable = True
        Me.btnForcePerLengthCalculate.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnForcePerLengthCalculate.Location = New System.Drawing.Point(514, 7)
        Me.btnForcePerLengthCalculate.Name = "btnForcePerLengthCalculate"
        Me.btnForcePerLengthCalculate.Size = New System.Drawing.Size(99, 23)
        Me.btnForcePerLengthCalculate.TabIndex = 135
        Me.btnForcePerLengthCalculate.Text = "Calculate"
        Me.btnForcePerLengthCalculate.UseVisualStyleBackColor = True
        '
        'txtForcePerLengthValue
        '
        Me.txtForcePerLengthValue.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.txtForcePerLengthValue.Fenvira_ActiveControlColorEnable = True
        Me.txtForcePerLengthValue.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.txtForcePerLengthValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtForcePerLengthValue.Location = New System.Drawing.Point(225, 7)
        Me.txtForcePerLengthValue.Name = "txtForcePerLengthValue"
        Me.txtForcePerLengthValue.Size = New System.Drawing.Size(283, 20)
        Me.txtForcePerLengthValue.TabIndex = 134
        '
        'lsvForcePerLengthReport
        '
        Me.lsvForcePerLengthReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvForcePerLengthReport.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.lsvForcePerLengthReport.Fenvira_ActiveControlColorEnable = True
        Me.lsvForcePerLengthReport.Fenvira_LoadFiles_FilesList_ModifiedColumnText = "Modified"
        Me.lsvForcePerLengthReport.Fenvira_LoadFiles_FilesList_ModifiedColumnWidth = 100
        Me.lsvForcePerLengthReport.Fenvira_LoadFiles_FilesList_NameColumnText = "Name"
        Me.lsvForcePerLengthReport.Fenvira_LoadFiles_FilesList_NameColumnWidth = 200
        Me.lsvForcePerLengthReport.Fenvira_LoadFiles_FilesList_SizeColumnText = "Size"
        Me.lsvForcePerLengthReport.Fenvira_LoadFiles_FilesList_SizeColumnWidth = 60
        Me.lsvForcePerLengthReport.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.lsvForcePerLengthReport.Location = New System.Drawing.Point(6, 33)
        Me.lsvForcePerLengthReport.Name = "lsvForcePerLengthReport"
        Me.lsvForcePerLengthReport.Size = New System.Drawing.Size(607, 265)
        Me.lsvForcePerLengthReport.TabIndex = 133
        Me.lsvForcePerLengthReport.UseCompatibleStateImageBehavior = False
        '
        'cboForcePerLengthUnit
        '
        Me.cboForcePerLengthUnit.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.cboForcePerLengthUnit.Fenvira_ActiveControlColorEnable = True
        Me.cboForcePerLengthUnit.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.cboForcePerLengthUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cboForcePerLengthUnit.FormattingEnabled = True
        Me.cboForcePerLengthUnit.Location = New System.Drawing.Point(6, 6)
        Me.cboForcePerLengthUnit.Name = "cboForcePerLengthUnit"
        Me.cboForcePerLengthUnit.Size = New System.Drawing.Size(213, 21)
        Me.cboForcePerLengthUnit.TabIndex = 132
        '
        'tabEnergy
        '
        Me.tabEnergy.Controls.Add(Me.btnEnergyCalculate)
        Me.tabEnergy.Controls.Add(Me.txtEnergyValue)
        Me.tabEnergy.Controls.Add(Me.lsvEnergyReport)
        Me.tabEnergy.Controls.Add(Me.cboEnergyUnit)
        Me.tabEnergy.Location = New System.Drawing.Point(4, 58)
        Me.tabEnergy.Name = "tabEnergy"
        Me.tabEnergy.Size = New System.Drawing.Size(621, 304)
        Me.tabEnergy.TabIndex = 17
        Me.tabEnergy.Text = "Energy"
        Me.tabEnergy.UseVisualStyleBackColor = True
        '
        'btnEnergyCalculate
        '
        Me.btnEnergyCalculate.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnEnergyCalculate.Fenvira_ActiveControlColorEnable = True
        Me.btnEnergyCalculate.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnEnergyCalculate.Location = New System.Drawing.Point(514, 7)
        Me.btnEnergyCalculate.Name = "btnEnergyCalculate"
        Me.btnEnergyCalculate.Size = New System.Drawing.Size(99, 23)
        Me.btnEnergyCalculate.TabIndex = 139
        Me.btnEnergyCalculate.Text = "Calculate"
        Me.btnEnergyCalculate.UseVisualStyleBackColor = True
        '
        'txtEnergyValue
        '
        Me.txtEnergyValue.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.txtEnergyValue.Fenvira_ActiveControlColorEnable = True
        Me.txtEnergyValue.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.txtEnergyValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnergyValue.Location = New System.Drawing.Point(225, 7)
        Me.txtEnergyValue.Name = "txtEnergyValue"
        Me.txtEnergyValue.Size = New System.Drawing.Size(283, 20)
        Me.txtEnergyValue.TabIndex = 138
        '
        'lsvEnergyReport
        '
        Me.lsvEnergyReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvEnergyReport.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.lsvEnergyReport.Fenvira_ActiveControlColorEnable = True
        Me.lsvEnergyReport.Fenvira_LoadFiles_FilesList_ModifiedColumnText = "Modified"
        Me.lsvEnergyReport.Fenvira_LoadFiles_FilesList_ModifiedColumnWidth = 100
        Me.lsvEnergyReport.Fenvira_LoadFiles_FilesList_NameColumnText = "Name"
        Me.lsvEnergyReport.Fenvira_LoadFiles_FilesList_NameColumnWidth = 200
        Me.lsvEnergyReport.Fenvira_LoadFiles_FilesList_SizeColumnText = "Size"
        Me.lsvEnergyReport.Fenvira_LoadFiles_FilesList_SizeColumnWidth = 60
        Me.lsvEnergyReport.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.lsvEnergyReport.Location = New System.Drawing.Point(6, 33)
        Me.lsvEnergyReport.Name = "lsvEnergyReport"
        Me.lsvEnergyReport.Size = New System.Drawing.Size(607, 265)
        Me.lsvEnergyReport.TabIndex = 137
        Me.lsvEnergyReport.UseCompatibleStateImageBehavior = False
        '
        'cboEnergyUnit
        '
        Me.cboEnergyUnit.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.cboEnergyUnit.Fenvira_ActiveControlColorEnable = True
        Me.cboEnergyUnit.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.cboEnergyUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cboEnergyUnit.FormattingEnabled = True
        Me.cboEnergyUnit.Location = New System.Drawing.Point(6, 6)
        Me.cboEnergyUnit.Name = "cboEnergyUnit"
        Me.cboEnergyUnit.Size = New System.Drawing.Size(213, 21)
        Me.cboEnergyUnit.TabIndex = 136
        '
        'tabMassFlowRate
        '
        Me.tabMassFlowRate.Controls.Add(Me.btnMassFlowRateCalculate)
        Me.tabMassFlowRate.Controls.Add(Me.txtMassFlowRateValue)
        Me.tabMassFlowRate.Controls.Add(Me.lsvMassFlowRateReport)
        Me.tabMassFlowRate.Controls.Add(Me.cboMassFlowRateUnit)
        Me.tabMassFlowRate.Location = New System.Drawing.Point(4, 58)
        Me.tabMassFlowRate.Name = "tabMassFlowRate"
        Me.tabMassFlowRate.Size = New System.Drawing.Size(621, 304)
        Me.tabMassFlowRate.TabIndex = 18
        Me.tabMassFlowRate.Text = "Mass Flow Rate"
        Me.tabMassFlowRate.UseVisualStyleBackColor = True
        '
        'btnMassFlowRateCalculate
        '
        Me.btnMassFlowRateCalculate.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnMassFlowRateCalculate.Fenvira_ActiveControlColorEnable = True
        Me.btnMassFlowRateCalculate.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnMassFlowRateCalculate.Location = New System.Drawing.Point(514, 7)
        Me.btnMassFlowRateCalculate.Name = "btnMassFlowRateCalculate"
        Me.btnMassFlowRateCalculate.Size = New System.Drawing.Size(99, 23)
        Me.btnMassFlowRateCalculate.TabIndex = 143
        Me.btnMassFlowRateCalculate.Text = "Calculate"
        Me.btnMassFlowRateCalculate.UseVisualStyleBackColor = True
        '
        'txtMassFlowRateValue
        '
        Me.txtMassFlowRateValue.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.txtMassFlowRateValue.Fenvira_ActiveControlColorEnable = True
        Me.txtMassFlowRateValue.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.txtMassFlowRateValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtMassFlowRateValue.Location = New System.Drawing.Point(225, 7)
        Me.txtMassFlowRateValue.Name = "txtMassFlowRateValue"
        Me.txtMassFlowRateValue.Size = New System.Drawing.Size(283, 20)
        Me.txtMassFlowRateValue.TabIndex = 142
        '
        'lsvMassFlowRateReport
        '
        Me.lsvMassFlowRateReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvMassFlowRateReport.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.lsvMassFlowRateReport.Fenvira_ActiveControlColorEnable = True
        Me.lsvMassFlowRateReport.Fenvira_LoadFiles_FilesList_ModifiedColumnText = "Modified"
        Me.lsvMassFlowRateReport.Fenvira_LoadFiles_FilesList_ModifiedColumnWidth = 100
        Me.lsvMassFlowRateReport.Fenvira_LoadFiles_FilesList_NameColumnText = "Name"
        Me.lsvMassFlowRateReport.Fenvira_LoadFiles_FilesList_NameColumnWidth = 200
        Me.lsvMassFlowRateReport.Fenvira_LoadFiles_FilesList_SizeColumnText = "Size"
        Me.lsvMassFlowRateReport.Fenvira_LoadFiles_FilesList_SizeColumnWidth = 60
        Me.lsvMassFlowRateReport.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.lsvMassFlowRateReport.Location = New System.Drawing.Point(6, 33)
        Me.lsvMassFlowRateReport.Name = "lsvMassFlowRateReport"
        Me.lsvMassFlowRateReport.Size = New System.Drawing.Size(607, 265)
        Me.lsvMassFlowRateReport.TabIndex = 141
        Me.lsvMassFlowRateReport.UseCompatibleStateImageBehavior = False
        '
        'cboMassFlowRateUnit
        '
        Me.cboMassFlowRateUnit.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.cboMassFlowRateUnit.Fenvira_ActiveControlColorEnable = True
        Me.cboMassFlowRateUnit.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.cboMassFlowRateUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cboMassFlowRateUnit.FormattingEnabled = True
        Me.cboMassFlowRateUnit.Location = New System.Drawing.Point(6, 6)
        Me.cboMassFlowRateUnit.Name = "cboMassFlowRateUnit"
        Me.cboMassFlowRateUnit.Size = New System.Drawing.Size(213, 21)
        Me.cboMassFlowRateUnit.TabIndex = 140
        '
        'tabVolumeFlux
        '
        Me.tabVolumeFlux.Controls.Add(Me.btnVolumeFluxCalculate)
        Me.tabVolumeFlux.Controls.Add(Me.txtVolumeFluxValue)
        Me.tabVolumeFlux.Controls.Add(Me.lsvVolumeFluxReport)
        Me.tabVolumeFlux.Controls.Add(Me.cboVolumeFluxUnit)
        Me.tabVolumeFlux.Location = New System.Drawing.Point(4, 58)
        Me.tabVolumeFlux.Name = "tabVolumeFlux"
        Me.tabVolumeFlux.Size = New System.Drawing.Size(621, 304)
        Me.tabVolumeFlux.TabIndex = 19
        Me.tabVolumeFlux.Text = "Volume flux"
        Me.tabVolumeFlux.UseVisualStyleBackColor = True
        '
        'btnVolumeFluxCalculate
        '
        Me.btnVolumeFluxCalculate.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnVolumeFluxCalculate.Fenvira_ActiveControlColorEnable = True
        Me.btnVolumeFluxCalculate.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnVolumeFluxCalculate.Location = New System.Drawing.Point(514, 7)
        Me.btnVolumeFluxCalculate.Name = "btnVolumeFluxCalculate"
        Me.btnVolumeFluxCalculate.Size = New System.Drawing.Size(99, 23)
        Me.btnVolumeFluxCalculate.TabIndex = 135
        Me.btnVolumeFluxCalculate.Text = "Calculate"
        Me.btnVolumeFluxCalculate.UseVisualStyleBackColor = True
        '
        'txtVolumeFluxValue
        '
        Me.txtVolumeFluxValue.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.txtVolumeFluxValue.Fenvira_ActiveControlColorEnable = True
        Me.txtVolumeFluxValue.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.txtVolumeFluxValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtVolumeFluxValue.Location = New System.Drawing.Point(225, 7)
        Me.txtVolumeFluxValue.Name = "txtVolumeFluxValue"
        Me.txtVolumeFluxValue.Size = New System.Drawing.Size(283, 20)
        Me.txtVolumeFluxValue.TabIndex = 134
        '
        'lsvVolumeFluxReport
        '
        Me.lsvVolumeFluxReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvVolumeFluxReport.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.lsvVolumeFluxReport.Fenvira_ActiveControlColorEnable = True
        Me.lsvVolumeFluxReport.Fenvira_LoadFiles_FilesList_ModifiedColumnText = "Modified"
        Me.lsvVolumeFluxReport.Fenvira_LoadFiles_FilesList_ModifiedColumnWidth = 100
        Me.lsvVolumeFluxReport.Fenvira_LoadFiles_FilesList_NameColumnText = "Name"
        Me.lsvVolumeFluxReport.Fenvira_LoadFiles_FilesList_NameColumnWidth = 200
        Me.lsvVolumeFluxReport.Fenvira_LoadFiles_FilesList_SizeColumnText = "Size"
        Me.lsvVolumeFluxReport.Fenvira_LoadFiles_FilesList_SizeColumnWidth = 60
        Me.lsvVolumeFluxReport.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.lsvVolumeFluxReport.Location = New System.Drawing.Point(6, 33)
        Me.lsvVolumeFluxReport.Name = "lsvVolumeFluxReport"
        Me.lsvVolumeFluxReport.Size = New System.Drawing.Size(607, 265)
        Me.lsvVolumeFluxReport.TabIndex = 133
        Me.lsvVolumeFluxReport.UseCompatibleStateImageBehavior = False
        '
        'cboVolumeFluxUnit
        '
        Me.cboVolumeFluxUnit.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.cboVolumeFluxUnit.Fenvira_ActiveControlColorEnable = True
        Me.cboVolumeFluxUnit.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.cboVolumeFluxUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cboVolumeFluxUnit.FormattingEnabled = True
        Me.cboVolumeFluxUnit.Location = New System.Drawing.Point(6, 6)
        Me.cboVolumeFluxUnit.Name = "cboVolumeFluxUnit"
        Me.cboVolumeFluxUnit.Size = New System.Drawing.Size(213, 21)
        Me.cboVolumeFluxUnit.TabIndex = 132
        '
        'tabNumberSystem
        '
        Me.tabNumberSystem.Controls.Add(Me.btnNumberSystemCalculate)
        Me.tabNumberSystem.Controls.Add(Me.txtNumberSystemValue)
        Me.tabNumberSystem.Controls.Add(Me.lsvNumberSystemReport)
        Me.tabNumberSystem.Controls.Add(Me.cboNumberSystemUnit)
        Me.tabNumberSystem.Location = New System.Drawing.Point(4, 58)
        Me.tabNumberSystem.Name = "tabNumberSystem"
        Me.tabNumberSystem.Size = New System.Drawing.Size(621, 304)
        Me.tabNumberSystem.TabIndex = 20
        Me.tabNumberSystem.Text = "Number system"
        Me.tabNumberSystem.UseVisualStyleBackColor = True
        '
        'btnNumberSystemCalculate
        '
        Me.btnNumberSystemCalculate.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnNumberSystemCalculate.Fenvira_ActiveControlColorEnable = True
        Me.btnNumberSystemCalculate.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnNumberSystemCalculate.Location = New System.Drawing.Point(514, 7)
        Me.btnNumberSystemCalculate.Name = "btnNumberSystemCalculate"
        Me.btnNumberSystemCalculate.Size = New System.Drawing.Size(99, 23)
        Me.btnNumberSystemCalculate.TabIndex = 139
        Me.btnNumberSystemCalculate.Text = "Calculate"
        Me.btnNumberSystemCalculate.UseVisualStyleBackColor = True
        '
        'txtNumberSystemValue
        '
        Me.txtNumberSystemValue.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.txtNumberSystemValue.Fenvira_ActiveControlColorEnable = True
        Me.txtNumberSystemValue.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.txtNumberSystemValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtNumberSystemValue.Location = New System.Drawing.Point(225, 7)
        Me.txtNumberSystemValue.Name = "txtNumberSystemValue"
        Me.txtNumberSystemValue.Size = New System.Drawing.Size(283, 20)
        Me.txtNumberSystemValue.TabIndex = 138
        '
        'lsvNumberSystemReport
        '
        Me.lsvNumberSystemReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvNumberSystemReport.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.lsvNumberSystemReport.Fenvira_ActiveControlColorEnable = True
        Me.lsvNumberSystemReport.Fenvira_LoadFiles_FilesList_ModifiedColumnText = "Modified"
        Me.lsvNumberSystemReport.Fenvira_LoadFiles_FilesList_ModifiedColumnWidth = 100
        Me.lsvNumberSystemReport.Fenvira_LoadFiles_FilesList_NameColumnText = "Name"
        Me.lsvNumberSystemReport.Fenvira_LoadFiles_FilesList_NameColumnWidth = 200
        Me.lsvNumberSystemReport.Fenvira_LoadFiles_FilesList_SizeColumnText = "Size"
        Me.lsvNumberSystemReport.Fenvira_LoadFiles_FilesList_SizeColumnWidth = 60
        Me.lsvNumberSystemReport.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.lsvNumberSystemReport.Location = New System.Drawing.Point(6, 33)
        Me.lsvNumberSystemReport.Name = "lsvNumberSystemReport"
        Me.lsvNumberSystemReport.Size = New System.Drawing.Size(607, 265)
        Me.lsvNumberSystemReport.TabIndex = 137
        Me.lsvNumberSystemReport.UseCompatibleStateImageBehavior = False
        '
        'cboNumberSystemUnit
        '
        Me.cboNumberSystemUnit.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.cboNumberSystemUnit.Fenvira_ActiveControlColorEnable = True
        Me.cboNumberSystemUnit.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.cboNumberSystemUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cboNumberSystemUnit.FormattingEnabled = True
        Me.cboNumberSystemUnit.Location = New System.Drawing.Point(6, 6)
        Me.cboNumberSystemUnit.Name = "cboNumberSystemUnit"
        Me.cboNumberSystemUnit.Size = New System.Drawing.Size(213, 21)
        Me.cboNumberSystemUnit.TabIndex = 136
        '
        'frmUnitsConvert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(655, 391)
        Me.Controls.Add(Me.Fenvira_TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUnitsConvert"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Μετατροπέας μονάδων μέτρησης"
        Me.Fenvira_TabControl1.ResumeLayout(False)
        Me.tabWeight.ResumeLayout(False)
        Me.tabWeight.PerformLayout()
        Me.tabLength.ResumeLayout(False)
        Me.tabLength.PerformLayout()
        Me.tabTemperature.ResumeLayout(False)
        Me.tabTemperature.PerformLayout()
        Me.tabComputerCapacity.ResumeLayout(False)
        Me.tabComputerCapacity.PerformLayout()
        Me.tabAcceleration.ResumeLayout(False)
        Me.tabAcceleration.PerformLayout()
        Me.tabForcePerArea.ResumeLayout(False)
        Me.tabForcePerArea.PerformLayout()
        Me.tabVolume.ResumeLayout(False)
        Me.tabVolume.PerformLayout()
        Me.tabPower.ResumeLayout(False)
        Me.tabPower.PerformLayout()
        Me.tabAngle.ResumeLayout(False)
        Me.tabAngle.PerformLayout()
        Me.tabArea.ResumeLayout(False)
        Me.tabArea.PerformLayout()
        Me.tabTime.ResumeLayout(False)
        Me.tabTime.PerformLayout()
        Me.tabFrequency.ResumeLayout(False)
        Me.tabFrequency.PerformLayout()
        Me.tabSpeed.ResumeLayout(False)
        Me.tabSpeed.PerformLayout()
        Me.tabDensity.ResumeLayout(False)
        Me.tabDensity.PerformLayout()
        Me.tabForce.ResumeLayout(False)
        Me.tabForce.PerformLayout()
        Me.tabMoment.ResumeLayout(False)
        Me.tabMoment.PerformLayout()
        Me.tabForcePerLength.ResumeLayout(False)
        Me.tabForcePerLength.PerformLayout()
        Me.tabEnergy.ResumeLayout(False)
        Me.tabEnergy.PerformLayout()
        Me.tabMassFlowRate.ResumeLayout(False)
        Me.tabMassFlowRate.PerformLayout()
        Me.tabVolumeFlux.ResumeLayout(False)
        Me.tabVolumeFlux.PerformLayout()
        Me.tabNumberSystem.ResumeLayout(False)
        Me.tabNumberSystem.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
