<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmErrorMessage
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
        Me.lblLastErrorMessage = New LanbeTec.Fenvira_Label
        Me.lblErrors = New LanbeTec.Fenvira_Label
        Me.lblNumberOfErrors = New LanbeTec.Fenvira_Label
        Me.SuspendLayout()
        '
        'lblLastErrorMessage
        '
        Me.lblLastErrorMessage.BackColor = System.Drawing.Color.White
        Me.lblLastErrorMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLastErrorMessage.Location = New System.Drawing.Point(12, 9)
        Me.lblLastErrorMessage.Name = "lblLastErrorMessage"
        Me.lblLastErrorMessage.Size = New System.Drawing.Size(560, 300)
        Me.lblLastErrorMessage.TabIndex = 0
        '
        'lblErrors
        '
        Me.lblErrors.AutoSize = True
        Me.lblErrors.Location = New System.Drawing.Point(12, 320)
        Me.lblErrors.Name = "lblErrors"
        Me.lblErrors.Size = New System.Drawing.Size(90, 13)
        Me.lblErrors.TabIndex = 1
        Me.lblErrors.Text = "Errors"
        '
        'lblNumberOfErrors
        '
        Me.lblNumberOfErrors.AutoSize = True
        Me.lblNumberOfErrors.Location = New System.Drawing.Point(150, 320)
        Me.lblNumberOfErrors.Name = "lblNumberOfErrors"
        Me.lblNumberOfErrors.Size = New System.Drawing.Size(13, 13)
        Me.lblNumberOfErrors.TabIndex = 2
        Me.lblNumberOfErrors.Text = "0"
        '
        'frmErrorMessage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 342)
        Me.Controls.Add(Me.lblLastErrorMessage)
        Me.Controls.Add(Me.lblErrors)
        Me.Controls.Add(Me.lblNumberOfErrors)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmErrorMessage"
        Me.Text = "Error"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLastErrorMessage As LanbeTec.Fenvira_Label
    Friend WithEvents lblErrors As LanbeTec.Fenvira_Label
    Friend WithEvents lblNumberOfErrors As LanbeTec.Fenvira_Label
End Class
