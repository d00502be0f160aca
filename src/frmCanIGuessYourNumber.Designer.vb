<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCanIGuessYourNumber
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCanIGuessYourNumber))
        Me.lblSubtitle = New LanbeTec.Fenvira_Label
        Me.lblTitle = New LanbeTec.Fenvira_Label
        Me.btnICanNotSeeIt = New LanbeTec.JalvoNia
        Me.btnISeeIt = New LanbeTec.JalvoNia
        Me.btnPlay = New LanbeTec.JalvoNia
        Me.lblMessage = New LanbeTec.Fenvira_Label
        Me.SuspendLayout()
        '
        'lblSubtitle
        '
        Me.lblSubtitle.Location = New System.Drawing.Point(150, 352)
        Me.lblSubtitle.Name = "lblSubtitle"
        Me.lblSubtitle.Size = New System.Drawing.Size(469, 63)
        Me.lblSubtitle.TabIndex = 1
        Me.lblSubtitle.Text = resources.GetString("lblSubtitle.Text")
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(150, 323)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(272, 26)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Can I find your Number?"
        '
        'btnICanNotSeeIt
        '
        Me.btnICanNotSeeIt.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnICanNotSeeIt.Fenvira_ActiveControlColorEnable = True
        Me.btnICanNotSeeIt.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnICanNotSeeIt.Enabled = False
        Me.btnICanNotSeeIt.Location = New System.Drawing.Point(8, 381)
        Me.btnICanNotSeeIt.Name = "btnICanNotSeeIt"
        Me.btnICanNotSeeIt.Size = New System.Drawing.Size(136, 23)
        Me.btnICanNotSeeIt.TabIndex = 1
        Me.btnICanNotSeeIt.Text = "I can not see it"
        Me.btnICanNotSeeIt.UseVisualStyleBackColor = True
        '
        'btnISeeIt
        '
        Me.btnISeeIt.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnISeeIt.Fenvira_ActiveControlColorEnable = True
        Me.btnISeeIt.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnISeeIt.Enabled = False
        Me.btnISeeIt.Location = New System.Drawing.Point(8, 352)
        Me.btnISeeIt.Name = "btnISeeIt"
        Me.btnISeeIt.Size = New System.Drawing.Size(136, 23)
        Me.btnISeeIt.TabIndex = 1
        Me.btnISeeIt.Text = "I see it"
        Me.btnISeeIt.UseVisualStyleBackColor = True
        '
        'btnPlay
        '
        Me.btnPlay.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnPlay.Fenvira_ActiveControlColorEnable = True
        Me.btnPlay.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnPlay.Location = New System.Drawing.Point(8, 323)
        Me.btnPlay.Name = "btnPlay"
        Me.btnPlay.Size = New System.Drawing.Size(136, 23)
        Me.btnPlay.TabIndex = 1
        Me.btnPlay.Text = "Play"
        Me.btnPlay.UseVisualStyleBackColor = True
        '
        'lblMessage
        '
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(150, 323)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(469, 81)
        Me.lblMessage.TabIndex = 2
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmCanIGuessYourNumber
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(631, 415)
        Me.Controls.Add(Me.lblSubtitle)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.btnICanNotSeeIt)
        Me.Controls.Add(Me.btnISeeIt)
        Me.Controls.Add(Me.btnPlay)
        Me.Controls.Add(Me.lblMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCanIGuessYourNumber"
        Me.Text = "frmCanIFindYourNumber"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSubtitle As LanbeTec.Fenvira_Label
    Friend WithEvents lblTitle As LanbeTec.Fenvira_Label
    Friend WithEvents btnPlay As LanbeTec.JalvoNia
    Friend WithEvents btnISeeIt As LanbeTec.JalvoNia
    Friend WithEvents btnICanNotSeeIt As LanbeTec.JalvoNia
    Friend WithEvents lblMessage As LanbeTec.Fenvira_Label
End Class
