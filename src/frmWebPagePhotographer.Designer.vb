<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWebPagePhotographer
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
        Me.btnSaveCapturedPicture = New LanbeTec.JalvoNia
        Me.btnCapturePicture = New LanbeTec.JalvoNia
        Me.txtURL = New LanbeTec.Fenvira_TextBox
        Me.Fenvira_Label1 = New LanbeTec.Fenvira_Label
        Me.picOutput = New LanbeTec.Fenvira_PictureBox
        Me.Fenvira_WebBrowser1 = New LanbeTec.Fenvira_WebBrowser
        CType(Me.picOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSaveCapturedPicture
        '
        Me.btnSaveCapturedPicture.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnSaveCapturedPicture.Fenvira_ActiveControlColorEnable = True
        Me.btnSaveCapturedPicture.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnSaveCapturedPicture.Enabled = False
        Me.btnSaveCapturedPicture.Location = New System.Drawing.Point(192, 394)
        Me.btnSaveCapturedPicture.Name = "btnSaveCapturedPicture"
        Me.btnSaveCapturedPicture.Size = New System.Drawing.Size(170, 23)
        Me.btnSaveCapturedPicture.TabIndex = 5
        Me.btnSaveCapturedPicture.Text = "Save Captured Picture"
        Me.btnSaveCapturedPicture.UseVisualStyleBackColor = True
        '
        'btnCapturePicture
        '
        Me.btnCapturePicture.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.btnCapturePicture.Fenvira_ActiveControlColorEnable = True
        Me.btnCapturePicture.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.btnCapturePicture.Location = New System.Drawing.Point(12, 394)
        Me.btnCapturePicture.Name = "btnCapturePicture"
        Me.btnCapturePicture.Size = New System.Drawing.Size(170, 23)
        Me.btnCapturePicture.TabIndex = 4
        Me.btnCapturePicture.Text = "Capture Picture"
        Me.btnCapturePicture.UseVisualStyleBackColor = True
        '
        'txtURL
        '
        Me.txtURL.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        Me.txtURL.Fenvira_ActiveControlColorEnable = True
        Me.txtURL.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        Me.txtURL.Location = New System.Drawing.Point(62, 368)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(300, 20)
        Me.txtURL.TabIndex = 3
        Me.txtURL.Text = "http://"
        '
        'Fenvira_Label1
        '
        Me.Fenvira_Label1.AutoSize = True
        Me.Fenvira_Label1.Location = New System.Drawing.Point(12, 371)
        Me.Fenvira_Label1.Name = "Fenvira_Label1"
        Me.Fenvira_Label1.Size = New System.Drawing.Size(29, 13)
        Me.Fenvira_Label1.TabIndex = 2
        Me.Fenvira_Label1.Text = "URL"
        '
        'picOutput
        '
        Me.picOutput.Fenvira_AllowControlMovementAtRuntime = False
        Me.picOutput.Fenvira_AllowDragAndDropAPicture = False
        Me.picOutput.BackColor = System.Drawing.Color.White
        Me.picOutput.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picOutput.Location = New System.Drawing.Point(12, 12)
        Me.picOutput.Name = "picOutput"
        Me.picOutput.Size = New System.Drawing.Size(350, 350)
        Me.picOutput.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picOutput.TabIndex = 1
        Me.picOutput.TabStop = False
        '
        'Fenvira_WebBrowser1
        '
        Me.Fenvira_WebBrowser1.Location = New System.Drawing.Point(334, 377)
        Me.Fenvira_WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Fenvira_WebBrowser1.Name = "Fenvira_WebBrowser1"
        Me.Fenvira_WebBrowser1.ScrollBarsEnabled = False
        Me.Fenvira_WebBrowser1.Size = New System.Drawing.Size(39, 30)
        Me.Fenvira_WebBrowser1.TabIndex = 0
        Me.Fenvira_WebBrowser1.Visible = False
        '
        'frmWebPagePhotographer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(373, 427)
        Me.Controls.Add(Me.btnSaveCapturedPicture)
        Me.Controls.Add(Me.btnCapturePicture)
        Me.Controls.Add(Me.txtURL)
        Me.Controls.Add(Me.Fenvira_Label1)
        Me.Controls.Add(Me.picOutput)
        Me.Controls.Add(Me.Fenvira_WebBrowser1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWebPagePhotographer"
        Me.Text = "frmWebPageCapture"
        CType(Me.picOutput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Fenvira_WebBrowser1 As LanbeTec.Fenvira_WebBrowser
    Friend WithEvents picOutput As LanbeTec.Fenvira_PictureBox
    Friend WithEvents Fenvira_Label1 As LanbeTec.Fenvira_Label
    Friend WithEvents txtURL As LanbeTec.Fenvira_TextBox
    Friend WithEvents btnCapturePicture As LanbeTec.JalvoNia
    Friend WithEvents btnSaveCapturedPicture As LanbeTec.JalvoNia
End Class
