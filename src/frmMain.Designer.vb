<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.Fenvira_MenuStrip1 = New LanbeTec.Fenvira_MenuStrip
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCanIGuessYourNumber = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSoftwareRemover = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuWebPagePhotographer = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEnglishGreekDictionary = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUnitsConvert = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPeriodicTable = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLanguage = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEnglish = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGreek = New System.Windows.Forms.ToolStripMenuItem
        Me.Fenvira_MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Fenvira_MenuStrip1
        '
        Me.Fenvira_MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTools, Me.mnuLanguage})
        Me.Fenvira_MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.Fenvira_MenuStrip1.Name = "Fenvira_MenuStrip1"
        Me.Fenvira_MenuStrip1.Size = New System.Drawing.Size(584, 24)
        Me.Fenvira_MenuStrip1.TabIndex = 0
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCanIGuessYourNumber, Me.mnuSoftwareRemover, Me.mnuWebPagePhotographer, Me.mnuEnglishGreekDictionary, Me.mnuUnitsConvert, Me.mnuPeriodicTable})
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Text = "Tools"
        '
        'mnuCanIGuessYourNumber
        '
        Me.mnuCanIGuessYourNumber.Name = "mnuCanIGuessYourNumber"
        '
        'mnuSoftwareRemover
        '
        Me.mnuSoftwareRemover.Name = "mnuSoftwareRemover"
        '
        'mnuWebPagePhotographer
        '
        Me.mnuWebPagePhotographer.Name = "mnuWebPagePhotographer"
        '
        'mnuEnglishGreekDictionary
        '
        Me.mnuEnglishGreekDictionary.Name = "mnuEnglishGreekDictionary"
        '
        'mnuUnitsConvert
        '
        Me.mnuUnitsConvert.Name = "mnuUnitsConvert"
        'mnuPeriodicTable
        '
        Me.mnuPeriodicTable.Name = "mnuPeriodicTable"
        '
        'mnuLanguage
        '
        Me.mnuLanguage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEnglish, Me.mnuGreek})
        Me.mnuLanguage.Name = "mnuLanguage"
        Me.mnuLanguage.Text = "Language"
        '
        'mnuEnglish
        '
        Me.mnuEnglish.Name = "mnuEnglish"
        Me.mnuEnglish.Text = "English"
        '
        'mnuGreek
        '
        Me.mnuGreek.Name = "mnuGreek"
        Me.mnuGreek.Text = "Ελληνικά"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 362)
        Me.Controls.Add(Me.Fenvira_MenuStrip1)
        Me.MainMenuStrip = Me.Fenvira_MenuStrip1
        Me.Name = "frmMain"
        Me.Fenvira_MenuStrip1.ResumeLayout(False)
        Me.Fenvira_MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Fenvira_MenuStrip1 As LanbeTec.Fenvira_MenuStrip
    Friend WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCanIGuessYourNumber As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSoftwareRemover As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWebPagePhotographer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnglishGreekDictionary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUnitsConvert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPeriodicTable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLanguage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnglish As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGreek As System.Windows.Forms.ToolStripMenuItem
End Class
