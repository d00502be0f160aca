<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSoftwareRemover
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Fenvira_StatusStrip1 = New LanbeTec.Fenvira_StatusStrip
        Me.lblCount = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblPath = New LanbeTec.Fenvira_Label
        Me.lblPublisher = New LanbeTec.Fenvira_Label
        Me.lblVersion = New LanbeTec.Fenvira_Label
        Me.txtPath = New LanbeTec.Fenvira_Label
        Me.txtPublisher = New LanbeTec.Fenvira_Label
        Me.txtVersion = New LanbeTec.Fenvira_Label
        Me.txtApplicationName = New LanbeTec.Fenvira_Label
        Me.lblApplicationName = New LanbeTec.Fenvira_Label
        Me.btnRefreshList = New LanbeTec.JalvoNia
        Me.btnUninstall = New LanbeTec.JalvoNia
        Me.lblPrograms = New LanbeTec.Fenvira_Label
        Me.Lstbox_App = New LanbeTec.Fenvira_ListBox
        Me.Fenvira_StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Fenvira_StatusStrip1
        '
        Me.Fenvira_StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblCount})
        Me.Fenvira_StatusStrip1.Location = New System.Drawing.Point(0, 346)
        Me.Fenvira_StatusStrip1.Name = "Fenvira_StatusStrip1"
        Me.Fenvira_StatusStrip1.Size = New System.Drawing.Size(407, 22)
        Me.Fenvira_StatusStrip1.TabIndex = 10
        Me.Fenvira_StatusStrip1.Text = "Fenvira_StatusStrip1"
        '
        'lblCount
        '
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(0, 17)
        '
        'lblPath
        '
        Me.lblPath.AutoSize = True
        Me.lblPath.Location = New System.Drawing.Point(12, 290)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(29, 13)
        Me.lblPath.TabIndex = 9
        Me.lblPath.Text = "Path"
        '
        'lblPublisher
        '
        Me.lblPublisher.AutoSize = True
        Me.lblPublisher.Location = New System.Drawing.Point(12, 266)
        Me.lblPublisher.Name = "lblPublisher"
        Me.lblPublisher.Size = New System.Drawing.Size(50, 13)
        Me.lblPublisher.TabIndex = 8
        Me.lblPublisher.Text = "Publisher"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Location = New System.Drawing.Point(12, 242)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(42, 13)
        Me.lblVersion.TabIndex = 7
        Me.lblVersion.Text = "Version"
        '
        'txtPath
        '
        Me.txtPath.BackColor = System.Drawing.Color.White
        Me.txtPath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtPath.Location = New System.Drawing.Point(123, 286)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(272, 20)
        Me.txtPath.TabIndex = 6
        Me.txtPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPublisher
        '
        Me.txtPublisher.BackColor = System.Drawing.Color.White
        Me.txtPublisher.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtPublisher.Location = New System.Drawing.Point(123, 262)
        Me.txtPublisher.Name = "txtPublisher"
        Me.txtPublisher.Size = New System.Drawing.Size(272, 20)
        Me.txtPublisher.TabIndex = 6
        Me.txtPublisher.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVersion
        '
        Me.txtVersion.BackColor = System.Drawing.Color.White
        Me.txtVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtVersion.Location = New System.Drawing.Point(123, 238)
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.Size = New System.Drawing.Size(272, 20)
        Me.txtVersion.TabIndex = 6
        Me.txtVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtApplicationName
        '
        Me.txtApplicationName.BackColor = System.Drawing.Color.White
        Me.txtApplicationName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtApplicationName.Location = New System.Drawing.Point(123, 214)
        Me.txtApplicationName.Name = "txtApplicationName"
        Me.txtApplicationName.Size = New System.Drawing.Size(272, 20)
        Me.txtApplicationName.TabIndex = 6
        Me.txtApplicationName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblApplicationName
        '
        Me.lblApplicationName.AutoSize = True
        Me.lblApplicationName.Location = New System.Drawing.Point(12, 218)
        Me.lblApplicationName.Name = "lblApplicationName"
        Me.lblApplicationName.Size = New System.Drawing.Size(90, 13)
        Me.lblApplicationName.TabIndex = 6
        Me.lblApplicationName.Text = "Application Name"
        '
        'btnRefreshList
        '
        Me.btnRefreshList.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnRefreshList.Fenvira_ActiveControlColorEnable = True
        Me.btnRefreshList.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnRefreshList.Location = New System.Drawing.Point(234, 314)
        Me.btnRefreshList.Name = "btnRefreshList"
        Me.btnRefreshList.Size = New System.Drawing.Size(120, 23)
        Me.btnRefreshList.TabIndex = 5
        Me.btnRefreshList.Text = "Refresh List"
        Me.btnRefreshList.UseVisualStyleBackColor = True
        '
        'btnUninstall
        '
        Me.btnUninstall.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnUninstall.Fenvira_ActiveControlColorEnable = True
        Me.btnUninstall.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnUninstall.Location = New System.Drawing.Point(52, 314)
        Me.btnUninstall.Name = "btnUninstall"
        Me.btnUninstall.Size = New System.Drawing.Size(120, 23)
        Me.btnUninstall.TabIndex = 5
        Me.btnUninstall.Text = "Uninstall"
        Me.btnUninstall.UseVisualStyleBackColor = True
        '
        'lblPrograms
        '
        Me.lblPrograms.AutoSize = True
        Me.lblPrograms.Location = New System.Drawing.Point(12, 9)
        Me.lblPrograms.Name = "lblPrograms"
        Me.lblPrograms.Size = New System.Drawing.Size(51, 13)
        Me.lblPrograms.TabIndex = 3
        Me.lblPrograms.Text = "Programs"
        '
        'Lstbox_App
        '
        Me.Lstbox_App.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.Lstbox_App.Fenvira_ActiveControlColorEnable = True
        Me.Lstbox_App.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.Lstbox_App.FormattingEnabled = True
        Me.Lstbox_App.Location = New System.Drawing.Point(12, 25)
        Me.Lstbox_App.Name = "Lstbox_App"
        Me.Lstbox_App.Size = New System.Drawing.Size(383, 186)
        Me.Lstbox_App.TabIndex = 2
        '
        'frmSoftwareRemover
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(407, 368)
        Me.Controls.Add(Me.Fenvira_StatusStrip1)
        Me.Controls.Add(Me.lblPath)
        Me.Controls.Add(Me.lblPublisher)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.txtPublisher)
        Me.Controls.Add(Me.txtVersion)
        Me.Controls.Add(Me.txtApplicationName)
        Me.Controls.Add(Me.lblApplicationName)
        Me.Controls.Add(Me.btnRefreshList)
        Me.Controls.Add(Me.btnUninstall)
        Me.Controls.Add(Me.lblPrograms)
        Me.Controls.Add(Me.Lstbox_App)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSoftwareRemover"
        Me.Text = "frmSoftwareRemover"
        Me.Fenvira_StatusStrip1.ResumeLayout(False)
        Me.Fenvira_StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lstbox_App As LanbeTec.Fenvira_ListBox
    Friend WithEvents lblPrograms As LanbeTec.Fenvira_Label
    Friend WithEvents btnUninstall As LanbeTec.JalvoNia
    Friend WithEvents lblApplicationName As LanbeTec.Fenvira_Label
    Friend WithEvents lblVersion As LanbeTec.Fenvira_Label
    Friend WithEvents lblPublisher As LanbeTec.Fenvira_Label
    Friend WithEvents lblPath As LanbeTec.Fenvira_Label
    Friend WithEvents txtApplicationName As LanbeTec.Fenvira_Label
    Friend WithEvents txtVersion As LanbeTec.Fenvira_Label
    Friend WithEvents txtPublisher As LanbeTec.Fenvira_Label
    Friend WithEvents txtPath As LanbeTec.Fenvira_Label
    Friend WithEvents Fenvira_StatusStrip1 As LanbeTec.Fenvira_StatusStrip
    Friend WithEvents lblCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnRefreshList As LanbeTec.JalvoNia
End Class
