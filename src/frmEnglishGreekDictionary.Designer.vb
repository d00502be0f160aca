<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnglishGreekDictionary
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtWord = New System.Windows.Forms.TextBox
        Me.btnFindTranslation = New System.Windows.Forms.Button
        Me.lsvResult = New System.Windows.Forms.ListView
        Me.SuspendLayout()
        '
        'txtWord
        '
        Me.txtWord.Location = New System.Drawing.Point(12, 12)
        Me.txtWord.Name = "txtWord"
        Me.txtWord.Size = New System.Drawing.Size(240, 20)
        Me.txtWord.TabIndex = 0
        '
        'btnFindTranslation
        '
        Me.btnFindTranslation.Location = New System.Drawing.Point(258, 10)
        Me.btnFindTranslation.Name = "btnFindTranslation"
        Me.btnFindTranslation.Size = New System.Drawing.Size(120, 23)
        Me.btnFindTranslation.TabIndex = 1
        Me.btnFindTranslation.Text = "Find translation"
        Me.btnFindTranslation.UseVisualStyleBackColor = True
        '
        'lsvResult
        '
        Me.lsvResult.FullRowSelect = True
        Me.lsvResult.Location = New System.Drawing.Point(12, 41)
        Me.lsvResult.Name = "lsvResult"
        Me.lsvResult.Size = New System.Drawing.Size(366, 250)
        Me.lsvResult.TabIndex = 2
        Me.lsvResult.UseCompatibleStateImageBehavior = False
        Me.lsvResult.View = System.Windows.Forms.View.Details
        '
        'frmEnglishGreekDictionary
        '
        Me.AcceptButton = Me.btnFindTranslation
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(390, 303)
        Me.Controls.Add(Me.txtWord)
        Me.Controls.Add(Me.btnFindTranslation)
        Me.Controls.Add(Me.lsvResult)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEnglishGreekDictionary"
        Me.Text = "frmEnglishGreekDictionary"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
