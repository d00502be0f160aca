<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPeriodicTableOfTheElements
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        PT_txtScroll = New Fenvira_Label
        Label6 = New Fenvira_Label
        PT_btnLabels = New JalvoNia
        Label5 = New Fenvira_Label
        PT_ScrollBar = New Fenvira_VScrollBar
        PT_lbl = New Fenvira_Label
        Label4 = New Fenvira_Label
        cbo_Colors = New Fenvira_ComboBox
        Label3 = New Fenvira_Label
        lbl_Color10 = New Fenvira_Label
        Label2 = New Fenvira_Label
        lbl_Color9 = New Fenvira_Label
        Label1 = New Fenvira_Label
        lbl_Color8 = New Fenvira_Label
        lbl_p1 = New Fenvira_Label
        lbl_Color7 = New Fenvira_Label
        lbl_g18 = New Fenvira_Label
        lbl_Color6 = New Fenvira_Label
        lbl_g17 = New Fenvira_Label
        lbl_Color5 = New Fenvira_Label
        lbl_g16 = New Fenvira_Label
        lbl_Color4 = New Fenvira_Label
        lbl_g15 = New Fenvira_Label
        lbl_Color3 = New Fenvira_Label
        lbl_g14 = New Fenvira_Label
        lbl_Color2 = New Fenvira_Label
        lbl_g13 = New Fenvira_Label
        lbl_Color1 = New Fenvira_Label
        lbl_g12 = New Fenvira_Label
        lbl_g11 = New Fenvira_Label
        lbl_g10 = New Fenvira_Label
        lbl_g9 = New Fenvira_Label
        lbl_g8 = New Fenvira_Label
        lbl_g7 = New Fenvira_Label
        lbl_g6 = New Fenvira_Label
        lbl_g5 = New Fenvira_Label
        lbl_g4 = New Fenvira_Label
        lbl_g3 = New Fenvira_Label
        lbl_g2 = New Fenvira_Label
        lbl_g1 = New Fenvira_Label
        TextBox1 = New Fenvira_TextBox
        Line6 = New Fenvira_Label
        Line5 = New Fenvira_Label
        Line4 = New Fenvira_Label
        Line3 = New Fenvira_Label
        Line2 = New Fenvira_Label
        Line1 = New Fenvira_Label
        bPT1 = New JalvoNia
        bPT103 = New JalvoNia
        bPT102 = New JalvoNia
        bPT101 = New JalvoNia
        bPT100 = New JalvoNia
        bPT99 = New JalvoNia
        bPT98 = New JalvoNia
        bPT97 = New JalvoNia
        bPT96 = New JalvoNia
        bPT95 = New JalvoNia
        bPT94 = New JalvoNia
        bPT93 = New JalvoNia
        bPT92 = New JalvoNia
        bPT91 = New JalvoNia
        bPT90 = New JalvoNia
        bPT89 = New JalvoNia
        bPT71 = New JalvoNia
        bPT70 = New JalvoNia
        bPT69 = New JalvoNia
        bPT68 = New JalvoNia
        bPT67 = New JalvoNia
        bPT66 = New JalvoNia
        bPT65 = New JalvoNia
        bPT64 = New JalvoNia
        bPT63 = New JalvoNia
        bPT62 = New JalvoNia
        bPT61 = New JalvoNia
        bPT60 = New JalvoNia
        bPT59 = New JalvoNia
        bPT58 = New JalvoNia
        bPT57 = New JalvoNia
        bPT118 = New JalvoNia
        bPT117 = New JalvoNia
        bPT116 = New JalvoNia
        bPT115 = New JalvoNia
        bPT114 = New JalvoNia
        bPT113 = New JalvoNia
        bPT112 = New JalvoNia
        bPT111 = New JalvoNia
        bPT110 = New JalvoNia
        bPT109 = New JalvoNia
        bPT108 = New JalvoNia
        bPT107 = New JalvoNia
        bPT106 = New JalvoNia
        bPT105 = New JalvoNia
        bPT104 = New JalvoNia
        bPT88 = New JalvoNia
        bPT87 = New JalvoNia
        bPT86 = New JalvoNia
        bPT85 = New JalvoNia
        bPT84 = New JalvoNia
        bPT83 = New JalvoNia
        bPT82 = New JalvoNia
        bPT81 = New JalvoNia
        bPT80 = New JalvoNia
        bPT79 = New JalvoNia
        bPT78 = New JalvoNia
        bPT77 = New JalvoNia
        bPT76 = New JalvoNia
        bPT75 = New JalvoNia
        bPT74 = New JalvoNia
        bPT73 = New JalvoNia
        bPT72 = New JalvoNia
        bPT56 = New JalvoNia
        bPT55 = New JalvoNia
        bPT54 = New JalvoNia
        bPT53 = New JalvoNia
        bPT52 = New JalvoNia
        bPT51 = New JalvoNia
        bPT50 = New JalvoNia
        bPT49 = New JalvoNia
        bPT48 = New JalvoNia
        bPT47 = New JalvoNia
        bPT46 = New JalvoNia
        bPT45 = New JalvoNia
        bPT44 = New JalvoNia
        bPT43 = New JalvoNia
        bPT42 = New JalvoNia
        bPT41 = New JalvoNia
        bPT40 = New JalvoNia
        bPT39 = New JalvoNia
        bPT38 = New JalvoNia
        bPT37 = New JalvoNia
        bPT36 = New JalvoNia
        bPT35 = New JalvoNia
        bPT34 = New JalvoNia
        bPT33 = New JalvoNia
        bPT32 = New JalvoNia
        bPT31 = New JalvoNia
        bPT30 = New JalvoNia
        bPT29 = New JalvoNia
        bPT28 = New JalvoNia
        bPT27 = New JalvoNia
        bPT26 = New JalvoNia
        bPT25 = New JalvoNia
        bPT24 = New JalvoNia
        bPT23 = New JalvoNia
        bPT22 = New JalvoNia
        bPT21 = New JalvoNia
        bPT20 = New JalvoNia
        bPT19 = New JalvoNia
        bPT18 = New JalvoNia
        bPT17 = New JalvoNia
        bPT16 = New JalvoNia
        bPT15 = New JalvoNia
        bPT14 = New JalvoNia
        bPT13 = New JalvoNia
        bPT12 = New JalvoNia
        bPT11 = New JalvoNia
        bPT10 = New JalvoNia
        bPT9 = New JalvoNia
        bPT8 = New JalvoNia
        bPT7 = New JalvoNia
        bPT6 = New JalvoNia
        bPT5 = New JalvoNia
        bPT4 = New JalvoNia
        bPT3 = New JalvoNia
        bPT2 = New JalvoNia
        SuspendLayout()
        '
        'PT_txtScroll
        '
        PT_txtScroll.Location = New System.Drawing.Point(43, 333)
        PT_txtScroll.Name = "PT_txtScroll"
        PT_txtScroll.Size = New System.Drawing.Size(57, 20)
        PT_txtScroll.TabIndex = 455
        PT_txtScroll.Text = "1"
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(8, 231)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(13, 13)
        Label6.TabIndex = 454
        Label6.Text = "7"
        '
        'PT_btnLabels
        '
        PT_btnLabels.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        PT_btnLabels.Fenvira_ActiveControlColorEnable = True
        PT_btnLabels.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        PT_btnLabels.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PT_btnLabels.Location = New System.Drawing.Point(243, 341)
        PT_btnLabels.Name = "PT_btnLabels"
        PT_btnLabels.Size = New System.Drawing.Size(32, 32)
        PT_btnLabels.TabIndex = 286
        PT_btnLabels.Text = "L"
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(8, 199)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(13, 13)
        Label5.TabIndex = 453
        Label5.Text = "6"
        '
        'PT_ScrollBar
        '
        PT_ScrollBar.Enabled = False
        PT_ScrollBar.LargeChange = 100
        PT_ScrollBar.Location = New System.Drawing.Point(12, 333)
        PT_ScrollBar.Name = "PT_ScrollBar"
        PT_ScrollBar.Size = New System.Drawing.Size(20, 208)
        PT_ScrollBar.TabIndex = 285
        '
        'PT_lbl
        '
        PT_lbl.Location = New System.Drawing.Point(107, 333)
        PT_lbl.Name = "PT_lbl"
        PT_lbl.Size = New System.Drawing.Size(96, 16)
        PT_lbl.TabIndex = 283
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(8, 167)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(13, 13)
        Label4.TabIndex = 452
        Label4.Text = "5"
        '
        'cbo_Colors
        '
        cbo_Colors.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        cbo_Colors.Fenvira_ActiveControlColorEnable = True
        cbo_Colors.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        cbo_Colors.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cbo_Colors.Location = New System.Drawing.Point(43, 357)
        cbo_Colors.Name = "cbo_Colors"
        cbo_Colors.Size = New System.Drawing.Size(168, 21)
        cbo_Colors.TabIndex = 281
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(8, 135)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(13, 13)
        Label3.TabIndex = 451
        Label3.Text = "4"
        '
        'lbl_Color10
        '
        lbl_Color10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lbl_Color10.Location = New System.Drawing.Point(179, 517)
        lbl_Color10.Name = "lbl_Color10"
        lbl_Color10.Size = New System.Drawing.Size(128, 24)
        lbl_Color10.TabIndex = 280
        lbl_Color10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(8, 103)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(13, 13)
        Label2.TabIndex = 450
        Label2.Text = "3"
        '
        'lbl_Color9
        '
        lbl_Color9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lbl_Color9.Location = New System.Drawing.Point(179, 485)
        lbl_Color9.Name = "lbl_Color9"
        lbl_Color9.Size = New System.Drawing.Size(128, 24)
        lbl_Color9.TabIndex = 8
        lbl_Color9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(8, 71)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(13, 13)
        Label1.TabIndex = 449
        Label1.Text = "2"
        '
        'lbl_Color8
        '
        lbl_Color8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lbl_Color8.Location = New System.Drawing.Point(179, 453)
        lbl_Color8.Name = "lbl_Color8"
        lbl_Color8.Size = New System.Drawing.Size(128, 24)
        lbl_Color8.TabIndex = 7
        lbl_Color8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_p1
        '
        lbl_p1.AutoSize = True
        lbl_p1.Location = New System.Drawing.Point(8, 39)
        lbl_p1.Name = "lbl_p1"
        lbl_p1.Size = New System.Drawing.Size(13, 13)
        lbl_p1.TabIndex = 448
        lbl_p1.Text = "1"
        '
        'lbl_Color7
        '
        lbl_Color7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lbl_Color7.Location = New System.Drawing.Point(179, 421)
        lbl_Color7.Name = "lbl_Color7"
        lbl_Color7.Size = New System.Drawing.Size(128, 24)
        lbl_Color7.TabIndex = 6
        lbl_Color7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_g18
        '
        lbl_g18.AutoSize = True
        lbl_g18.Location = New System.Drawing.Point(717, 9)
        lbl_g18.Name = "lbl_g18"
        lbl_g18.Size = New System.Drawing.Size(19, 13)
        lbl_g18.TabIndex = 447
        lbl_g18.Text = "18"
        '
        'lbl_Color6
        '
        lbl_Color6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lbl_Color6.Location = New System.Drawing.Point(179, 389)
        lbl_Color6.Name = "lbl_Color6"
        lbl_Color6.Size = New System.Drawing.Size(128, 24)
        lbl_Color6.TabIndex = 5
        lbl_Color6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_g17
        '
        lbl_g17.AutoSize = True
        lbl_g17.Location = New System.Drawing.Point(679, 9)
        lbl_g17.Name = "lbl_g17"
        lbl_g17.Size = New System.Drawing.Size(19, 13)
        lbl_g17.TabIndex = 446
        lbl_g17.Text = "17"
        '
        'lbl_Color5
        '
        lbl_Color5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lbl_Color5.Location = New System.Drawing.Point(43, 517)
        lbl_Color5.Name = "lbl_Color5"
        lbl_Color5.Size = New System.Drawing.Size(128, 24)
        lbl_Color5.TabIndex = 4
        lbl_Color5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_g16
        '
        lbl_g16.AutoSize = True
        lbl_g16.Location = New System.Drawing.Point(637, 9)
        lbl_g16.Name = "lbl_g16"
        lbl_g16.Size = New System.Drawing.Size(19, 13)
        lbl_g16.TabIndex = 445
        lbl_g16.Text = "16"
        '
        'lbl_Color4
        '
        lbl_Color4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lbl_Color4.Location = New System.Drawing.Point(43, 485)
        lbl_Color4.Name = "lbl_Color4"
        lbl_Color4.Size = New System.Drawing.Size(128, 24)
        lbl_Color4.TabIndex = 3
        lbl_Color4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_g15
        '
        lbl_g15.AutoSize = True
        lbl_g15.Location = New System.Drawing.Point(596, 9)
        lbl_g15.Name = "lbl_g15"
        lbl_g15.Size = New System.Drawing.Size(19, 13)
        lbl_g15.TabIndex = 444
        lbl_g15.Text = "15"
        '
        'lbl_Color3
        '
        lbl_Color3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lbl_Color3.Location = New System.Drawing.Point(43, 453)
        lbl_Color3.Name = "lbl_Color3"
        lbl_Color3.Size = New System.Drawing.Size(128, 24)
        lbl_Color3.TabIndex = 2
        lbl_Color3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_g14
        '
        lbl_g14.AutoSize = True
        lbl_g14.Location = New System.Drawing.Point(555, 9)
        lbl_g14.Name = "lbl_g14"
        lbl_g14.Size = New System.Drawing.Size(19, 13)
        lbl_g14.TabIndex = 443
        lbl_g14.Text = "14"
        '
        'lbl_Color2
        '
        lbl_Color2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lbl_Color2.Location = New System.Drawing.Point(43, 421)
        lbl_Color2.Name = "lbl_Color2"
        lbl_Color2.Size = New System.Drawing.Size(128, 24)
        lbl_Color2.TabIndex = 1
        lbl_Color2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_g13
        '
        lbl_g13.AutoSize = True
        lbl_g13.Location = New System.Drawing.Point(516, 9)
        lbl_g13.Name = "lbl_g13"
        lbl_g13.Size = New System.Drawing.Size(19, 13)
        lbl_g13.TabIndex = 442
        lbl_g13.Text = "13"
        '
        'lbl_Color1
        '
        lbl_Color1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lbl_Color1.Location = New System.Drawing.Point(43, 389)
        lbl_Color1.Name = "lbl_Color1"
        lbl_Color1.Size = New System.Drawing.Size(128, 24)
        lbl_Color1.TabIndex = 0
        lbl_Color1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_g12
        '
        lbl_g12.AutoSize = True
        lbl_g12.Location = New System.Drawing.Point(475, 9)
        lbl_g12.Name = "lbl_g12"
        lbl_g12.Size = New System.Drawing.Size(19, 13)
        lbl_g12.TabIndex = 441
        lbl_g12.Text = "12"
        '
        'lbl_g11
        '
        lbl_g11.AutoSize = True
        lbl_g11.Location = New System.Drawing.Point(435, 9)
        lbl_g11.Name = "lbl_g11"
        lbl_g11.Size = New System.Drawing.Size(19, 13)
        lbl_g11.TabIndex = 440
        lbl_g11.Text = "11"
        '
        'lbl_g10
        '
        lbl_g10.AutoSize = True
        lbl_g10.Location = New System.Drawing.Point(396, 9)
        lbl_g10.Name = "lbl_g10"
        lbl_g10.Size = New System.Drawing.Size(19, 13)
        lbl_g10.TabIndex = 439
        lbl_g10.Text = "10"
        '
        'lbl_g9
        '
        lbl_g9.AutoSize = True
        lbl_g9.Location = New System.Drawing.Point(361, 9)
        lbl_g9.Name = "lbl_g9"
        lbl_g9.Size = New System.Drawing.Size(13, 13)
        lbl_g9.TabIndex = 438
        lbl_g9.Text = "9"
        '
        'lbl_g8
        '
        lbl_g8.AutoSize = True
        lbl_g8.Location = New System.Drawing.Point(320, 9)
        lbl_g8.Name = "lbl_g8"
        lbl_g8.Size = New System.Drawing.Size(13, 13)
        lbl_g8.TabIndex = 437
        lbl_g8.Text = "8"
        '
        'lbl_g7
        '
        lbl_g7.AutoSize = True
        lbl_g7.Location = New System.Drawing.Point(282, 9)
        lbl_g7.Name = "lbl_g7"
        lbl_g7.Size = New System.Drawing.Size(13, 13)
        lbl_g7.TabIndex = 436
        lbl_g7.Text = "7"
        '
        'lbl_g6
        '
        lbl_g6.AutoSize = True
        lbl_g6.Location = New System.Drawing.Point(242, 9)
        lbl_g6.Name = "lbl_g6"
        lbl_g6.Size = New System.Drawing.Size(13, 13)
        lbl_g6.TabIndex = 435
        lbl_g6.Text = "6"
        '
        'lbl_g5
        '
        lbl_g5.AutoSize = True
        lbl_g5.Location = New System.Drawing.Point(203, 9)
        lbl_g5.Name = "lbl_g5"
        lbl_g5.Size = New System.Drawing.Size(13, 13)
        lbl_g5.TabIndex = 434
        lbl_g5.Text = "5"
        '
        'lbl_g4
        '
        lbl_g4.AutoSize = True
        lbl_g4.Location = New System.Drawing.Point(164, 9)
        lbl_g4.Name = "lbl_g4"
        lbl_g4.Size = New System.Drawing.Size(13, 13)
        lbl_g4.TabIndex = 433
        lbl_g4.Text = "4"
        '
        'lbl_g3
        '
        lbl_g3.AutoSize = True
        lbl_g3.Location = New System.Drawing.Point(121, 9)
        lbl_g3.Name = "lbl_g3"
        lbl_g3.Size = New System.Drawing.Size(13, 13)
        lbl_g3.TabIndex = 432
        lbl_g3.Text = "3"
        '
        'lbl_g2
        '
        lbl_g2.AutoSize = True
        lbl_g2.Location = New System.Drawing.Point(82, 9)
        lbl_g2.Name = "lbl_g2"
        lbl_g2.Size = New System.Drawing.Size(13, 13)
        lbl_g2.TabIndex = 431
        lbl_g2.Text = "2"
        '
        'lbl_g1
        '
        lbl_g1.AutoSize = True
        lbl_g1.Location = New System.Drawing.Point(43, 9)
        lbl_g1.Name = "lbl_g1"
        lbl_g1.Size = New System.Drawing.Size(13, 13)
        lbl_g1.TabIndex = 430
        lbl_g1.Text = "1"
        '
        'TextBox1
        '
        TextBox1.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        TextBox1.Fenvira_ActiveControlColorEnable = True
        TextBox1.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox1.Location = New System.Drawing.Point(313, 333)
        TextBox1.Multiline = True
        TextBox1.Name = "TextBox1"
        TextBox1.ReadOnly = True
        TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        TextBox1.Size = New System.Drawing.Size(435, 208)
        TextBox1.TabIndex = 428
        '
        'Line6
        '
        Line6.BackColor = System.Drawing.SystemColors.WindowText
        Line6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Line6.Location = New System.Drawing.Point(116, 308)
        Line6.Name = "Line6"
        Line6.Size = New System.Drawing.Size(34, 1)
        Line6.TabIndex = 422
        '
        'Line5
        '
        Line5.BackColor = System.Drawing.SystemColors.WindowText
        Line5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Line5.Location = New System.Drawing.Point(122, 268)
        Line5.Name = "Line5"
        Line5.Size = New System.Drawing.Size(28, 1)
        Line5.TabIndex = 423
        '
        'Line4
        '
        Line4.BackColor = System.Drawing.SystemColors.WindowText
        Line4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Line4.Location = New System.Drawing.Point(115, 237)
        Line4.Name = "Line4"
        Line4.Size = New System.Drawing.Size(1, 72)
        Line4.TabIndex = 424
        '
        'Line3
        '
        Line3.BackColor = System.Drawing.SystemColors.WindowText
        Line3.Location = New System.Drawing.Point(107, 237)
        Line3.Name = "Line3"
        Line3.Size = New System.Drawing.Size(8, 1)
        Line3.TabIndex = 425
        '
        'Line2
        '
        Line2.BackColor = System.Drawing.SystemColors.WindowText
        Line2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Line2.Location = New System.Drawing.Point(122, 205)
        Line2.Name = "Line2"
        Line2.Size = New System.Drawing.Size(1, 64)
        Line2.TabIndex = 426
        '
        'Line1
        '
        Line1.BackColor = System.Drawing.SystemColors.WindowText
        Line1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Line1.Location = New System.Drawing.Point(107, 205)
        Line1.Name = "Line1"
        Line1.Size = New System.Drawing.Size(16, 1)
        Line1.TabIndex = 427
        '
        'bPT1
        '
        bPT1.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT1.Fenvira_ActiveControlColorEnable = True
        bPT1.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT1.Location = New System.Drawing.Point(27, 29)
        bPT1.Name = "bPT1"
        bPT1.Size = New System.Drawing.Size(40, 32)
        bPT1.TabIndex = 304
        bPT1.Tag = "1"
        '
        'bPT103
        '
        bPT103.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT103.Fenvira_ActiveControlColorEnable = True
        bPT103.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT103.Location = New System.Drawing.Point(708, 292)
        bPT103.Name = "bPT103"
        bPT103.Size = New System.Drawing.Size(40, 32)
        bPT103.TabIndex = 406
        bPT103.Tag = "103"
        '
        'bPT102
        '
        bPT102.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT102.Fenvira_ActiveControlColorEnable = True
        bPT102.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT102.Location = New System.Drawing.Point(668, 292)
        bPT102.Name = "bPT102"
        bPT102.Size = New System.Drawing.Size(40, 32)
        bPT102.TabIndex = 405
        bPT102.Tag = "102"
        '
        'bPT101
        '
        bPT101.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT101.Fenvira_ActiveControlColorEnable = True
        bPT101.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT101.Location = New System.Drawing.Point(628, 292)
        bPT101.Name = "bPT101"
        bPT101.Size = New System.Drawing.Size(40, 32)
        bPT101.TabIndex = 404
        bPT101.Tag = "101"
        '
        'bPT100
        '
        bPT100.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT100.Fenvira_ActiveControlColorEnable = True
        bPT100.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT100.Location = New System.Drawing.Point(588, 292)
        bPT100.Name = "bPT100"
        bPT100.Size = New System.Drawing.Size(40, 32)
        bPT100.TabIndex = 403
        bPT100.Tag = "100"
        '
        'bPT99
        '
        bPT99.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT99.Fenvira_ActiveControlColorEnable = True
        bPT99.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT99.Location = New System.Drawing.Point(548, 292)
        bPT99.Name = "bPT99"
        bPT99.Size = New System.Drawing.Size(40, 32)
        bPT99.TabIndex = 402
        bPT99.Tag = "99"
        '
        'bPT98
        '
        bPT98.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT98.Fenvira_ActiveControlColorEnable = True
        bPT98.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT98.Location = New System.Drawing.Point(508, 292)
        bPT98.Name = "bPT98"
        bPT98.Size = New System.Drawing.Size(40, 32)
        bPT98.TabIndex = 401
        bPT98.Tag = "98"
        '
        'bPT97
        '
        bPT97.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT97.Fenvira_ActiveControlColorEnable = True
        bPT97.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT97.Location = New System.Drawing.Point(468, 292)
        bPT97.Name = "bPT97"
        bPT97.Size = New System.Drawing.Size(40, 32)
        bPT97.TabIndex = 400
        bPT97.Tag = "97"
        '
        'bPT96
        '
        bPT96.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT96.Fenvira_ActiveControlColorEnable = True
        bPT96.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT96.Location = New System.Drawing.Point(428, 292)
        bPT96.Name = "bPT96"
        bPT96.Size = New System.Drawing.Size(40, 32)
        bPT96.TabIndex = 399
        bPT96.Tag = "96"
        '
        'bPT95
        '
        bPT95.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT95.Fenvira_ActiveControlColorEnable = True
        bPT95.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT95.Location = New System.Drawing.Point(388, 292)
        bPT95.Name = "bPT95"
        bPT95.Size = New System.Drawing.Size(40, 32)
        bPT95.TabIndex = 398
        bPT95.Tag = "95"
        '
        'bPT94
        '
        bPT94.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT94.Fenvira_ActiveControlColorEnable = True
        bPT94.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT94.Location = New System.Drawing.Point(348, 292)
        bPT94.Name = "bPT94"
        bPT94.Size = New System.Drawing.Size(40, 32)
        bPT94.TabIndex = 397
        bPT94.Tag = "94"
        '
        'bPT93
        '
        bPT93.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT93.Fenvira_ActiveControlColorEnable = True
        bPT93.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT93.Location = New System.Drawing.Point(308, 292)
        bPT93.Name = "bPT93"
        bPT93.Size = New System.Drawing.Size(40, 32)
        bPT93.TabIndex = 396
        bPT93.Tag = "93"
        '
        'bPT92
        '
        bPT92.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT92.Fenvira_ActiveControlColorEnable = True
        bPT92.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT92.Location = New System.Drawing.Point(268, 292)
        bPT92.Name = "bPT92"
        bPT92.Size = New System.Drawing.Size(40, 32)
        bPT92.TabIndex = 395
        bPT92.Tag = "92"
        '
        'bPT91
        '
        bPT91.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT91.Fenvira_ActiveControlColorEnable = True
        bPT91.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT91.Location = New System.Drawing.Point(228, 292)
        bPT91.Name = "bPT91"
        bPT91.Size = New System.Drawing.Size(40, 32)
        bPT91.TabIndex = 394
        bPT91.Tag = "91"
        '
        'bPT90
        '
        bPT90.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT90.Fenvira_ActiveControlColorEnable = True
        bPT90.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT90.Location = New System.Drawing.Point(188, 292)
        bPT90.Name = "bPT90"
        bPT90.Size = New System.Drawing.Size(40, 32)
        bPT90.TabIndex = 393
        bPT90.Tag = "90"
        '
        'bPT89
        '
        bPT89.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT89.Fenvira_ActiveControlColorEnable = True
        bPT89.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT89.Location = New System.Drawing.Point(148, 292)
        bPT89.Name = "bPT89"
        bPT89.Size = New System.Drawing.Size(40, 32)
        bPT89.TabIndex = 392
        bPT89.Tag = "89"
        '
        'bPT71
        '
        bPT71.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT71.Fenvira_ActiveControlColorEnable = True
        bPT71.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT71.Location = New System.Drawing.Point(708, 259)
        bPT71.Name = "bPT71"
        bPT71.Size = New System.Drawing.Size(40, 32)
        bPT71.TabIndex = 374
        bPT71.Tag = "71"
        '
        'bPT70
        '
        bPT70.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT70.Fenvira_ActiveControlColorEnable = True
        bPT70.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT70.Location = New System.Drawing.Point(668, 259)
        bPT70.Name = "bPT70"
        bPT70.Size = New System.Drawing.Size(40, 32)
        bPT70.TabIndex = 373
        bPT70.Tag = "70"
        '
        'bPT69
        '
        bPT69.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT69.Fenvira_ActiveControlColorEnable = True
        bPT69.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT69.Location = New System.Drawing.Point(628, 259)
        bPT69.Name = "bPT69"
        bPT69.Size = New System.Drawing.Size(40, 32)
        bPT69.TabIndex = 372
        bPT69.Tag = "69"
        '
        'bPT68
        '
        bPT68.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT68.Fenvira_ActiveControlColorEnable = True
        bPT68.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT68.Location = New System.Drawing.Point(588, 259)
        bPT68.Name = "bPT68"
        bPT68.Size = New System.Drawing.Size(40, 32)
        bPT68.TabIndex = 371
        bPT68.Tag = "68"
        '
        'bPT67
        '
        bPT67.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT67.Fenvira_ActiveControlColorEnable = True
        bPT67.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT67.Location = New System.Drawing.Point(548, 259)
        bPT67.Name = "bPT67"
        bPT67.Size = New System.Drawing.Size(40, 32)
        bPT67.TabIndex = 370
        bPT67.Tag = "67"
        '
        'bPT66
        '
        bPT66.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT66.Fenvira_ActiveControlColorEnable = True
        bPT66.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT66.Location = New System.Drawing.Point(508, 259)
        bPT66.Name = "bPT66"
        bPT66.Size = New System.Drawing.Size(40, 32)
        bPT66.TabIndex = 369
        bPT66.Tag = "66"
        '
        'bPT65
        '
        bPT65.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT65.Fenvira_ActiveControlColorEnable = True
        bPT65.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT65.Location = New System.Drawing.Point(468, 259)
        bPT65.Name = "bPT65"
        bPT65.Size = New System.Drawing.Size(40, 32)
        bPT65.TabIndex = 368
        bPT65.Tag = "65"
        '
        'bPT64
        '
        bPT64.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT64.Fenvira_ActiveControlColorEnable = True
        bPT64.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT64.Location = New System.Drawing.Point(428, 259)
        bPT64.Name = "bPT64"
        bPT64.Size = New System.Drawing.Size(40, 32)
        bPT64.TabIndex = 367
        bPT64.Tag = "64"
        '
        'bPT63
        '
        bPT63.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT63.Fenvira_ActiveControlColorEnable = True
        bPT63.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT63.Location = New System.Drawing.Point(388, 259)
        bPT63.Name = "bPT63"
        bPT63.Size = New System.Drawing.Size(40, 32)
        bPT63.TabIndex = 366
        bPT63.Tag = "63"
        '
        'bPT62
        '
        bPT62.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT62.Fenvira_ActiveControlColorEnable = True
        bPT62.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT62.Location = New System.Drawing.Point(348, 259)
        bPT62.Name = "bPT62"
        bPT62.Size = New System.Drawing.Size(40, 32)
        bPT62.TabIndex = 365
        bPT62.Tag = "62"
        '
        'bPT61
        '
        bPT61.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT61.Fenvira_ActiveControlColorEnable = True
        bPT61.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT61.Location = New System.Drawing.Point(308, 259)
        bPT61.Name = "bPT61"
        bPT61.Size = New System.Drawing.Size(40, 32)
        bPT61.TabIndex = 364
        bPT61.Tag = "61"
        '
        'bPT60
        '
        bPT60.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT60.Fenvira_ActiveControlColorEnable = True
        bPT60.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT60.Location = New System.Drawing.Point(268, 259)
        bPT60.Name = "bPT60"
        bPT60.Size = New System.Drawing.Size(40, 32)
        bPT60.TabIndex = 363
        bPT60.Tag = "60"
        '
        'bPT59
        '
        bPT59.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT59.Fenvira_ActiveControlColorEnable = True
        bPT59.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT59.Location = New System.Drawing.Point(228, 259)
        bPT59.Name = "bPT59"
        bPT59.Size = New System.Drawing.Size(40, 32)
        bPT59.TabIndex = 362
        bPT59.Tag = "59"
        '
        'bPT58
        '
        bPT58.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT58.Fenvira_ActiveControlColorEnable = True
        bPT58.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT58.Location = New System.Drawing.Point(188, 259)
        bPT58.Name = "bPT58"
        bPT58.Size = New System.Drawing.Size(40, 32)
        bPT58.TabIndex = 361
        bPT58.Tag = "58"
        '
        'bPT57
        '
        bPT57.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT57.Fenvira_ActiveControlColorEnable = True
        bPT57.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT57.Location = New System.Drawing.Point(148, 259)
        bPT57.Name = "bPT57"
        bPT57.Size = New System.Drawing.Size(40, 32)
        bPT57.TabIndex = 360
        bPT57.Tag = "57"
        '
        'bPT118
        '
        bPT118.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT118.Fenvira_ActiveControlColorEnable = True
        bPT118.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT118.Location = New System.Drawing.Point(708, 221)
        bPT118.Name = "bPT118"
        bPT118.Size = New System.Drawing.Size(40, 32)
        bPT118.TabIndex = 421
        bPT118.Tag = "118"
        '
        'bPT117
        '
        bPT117.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT117.Fenvira_ActiveControlColorEnable = True
        bPT117.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT117.Location = New System.Drawing.Point(668, 221)
        bPT117.Name = "bPT117"
        bPT117.Size = New System.Drawing.Size(40, 32)
        bPT117.TabIndex = 420
        bPT117.Tag = "117"
        '
        'bPT116
        '
        bPT116.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT116.Fenvira_ActiveControlColorEnable = True
        bPT116.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT116.Location = New System.Drawing.Point(628, 221)
        bPT116.Name = "bPT116"
        bPT116.Size = New System.Drawing.Size(40, 32)
        bPT116.TabIndex = 419
        bPT116.Tag = "116"
        '
        'bPT115
        '
        bPT115.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT115.Fenvira_ActiveControlColorEnable = True
        bPT115.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT115.Location = New System.Drawing.Point(588, 221)
        bPT115.Name = "bPT115"
        bPT115.Size = New System.Drawing.Size(40, 32)
        bPT115.TabIndex = 418
        bPT115.Tag = "115"
        '
        'bPT114
        '
        bPT114.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT114.Fenvira_ActiveControlColorEnable = True
        bPT114.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT114.Location = New System.Drawing.Point(548, 221)
        bPT114.Name = "bPT114"
        bPT114.Size = New System.Drawing.Size(40, 32)
        bPT114.TabIndex = 417
        bPT114.Tag = "114"
        '
        'bPT113
        '
        bPT113.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT113.Fenvira_ActiveControlColorEnable = True
        bPT113.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT113.Location = New System.Drawing.Point(508, 221)
        bPT113.Name = "bPT113"
        bPT113.Size = New System.Drawing.Size(40, 32)
        bPT113.TabIndex = 416
        bPT113.Tag = "113"
        '
        'bPT112
        '
        bPT112.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT112.Fenvira_ActiveControlColorEnable = True
        bPT112.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT112.Location = New System.Drawing.Point(468, 221)
        bPT112.Name = "bPT112"
        bPT112.Size = New System.Drawing.Size(40, 32)
        bPT112.TabIndex = 415
        bPT112.Tag = "112"
        '
        'bPT111
        '
        bPT111.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT111.Fenvira_ActiveControlColorEnable = True
        bPT111.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT111.Location = New System.Drawing.Point(428, 221)
        bPT111.Name = "bPT111"
        bPT111.Size = New System.Drawing.Size(40, 32)
        bPT111.TabIndex = 414
        bPT111.Tag = "111"
        '
        'bPT110
        '
        bPT110.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT110.Fenvira_ActiveControlColorEnable = True
        bPT110.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT110.Location = New System.Drawing.Point(388, 221)
        bPT110.Name = "bPT110"
        bPT110.Size = New System.Drawing.Size(40, 32)
        bPT110.TabIndex = 413
        bPT110.Tag = "110"
        '
        'bPT109
        '
        bPT109.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT109.Fenvira_ActiveControlColorEnable = True
        bPT109.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT109.Location = New System.Drawing.Point(348, 221)
        bPT109.Name = "bPT109"
        bPT109.Size = New System.Drawing.Size(40, 32)
        bPT109.TabIndex = 412
        bPT109.Tag = "109"
        '
        'bPT108
        '
        bPT108.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT108.Fenvira_ActiveControlColorEnable = True
        bPT108.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT108.Location = New System.Drawing.Point(308, 221)
        bPT108.Name = "bPT108"
        bPT108.Size = New System.Drawing.Size(40, 32)
        bPT108.TabIndex = 411
        bPT108.Tag = "108"
        '
        'bPT107
        '
        bPT107.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT107.Fenvira_ActiveControlColorEnable = True
        bPT107.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT107.Location = New System.Drawing.Point(268, 221)
        bPT107.Name = "bPT107"
        bPT107.Size = New System.Drawing.Size(40, 32)
        bPT107.TabIndex = 410
        bPT107.Tag = "107"
        '
        'bPT106
        '
        bPT106.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT106.Fenvira_ActiveControlColorEnable = True
        bPT106.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT106.Location = New System.Drawing.Point(228, 221)
        bPT106.Name = "bPT106"
        bPT106.Size = New System.Drawing.Size(40, 32)
        bPT106.TabIndex = 409
        bPT106.Tag = "106"
        '
        'bPT105
        '
        bPT105.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT105.Fenvira_ActiveControlColorEnable = True
        bPT105.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT105.Location = New System.Drawing.Point(188, 221)
        bPT105.Name = "bPT105"
        bPT105.Size = New System.Drawing.Size(40, 32)
        bPT105.TabIndex = 408
        bPT105.Tag = "105"
        '
        'bPT104
        '
        bPT104.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT104.Fenvira_ActiveControlColorEnable = True
        bPT104.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT104.Location = New System.Drawing.Point(148, 221)
        bPT104.Name = "bPT104"
        bPT104.Size = New System.Drawing.Size(40, 32)
        bPT104.TabIndex = 407
        bPT104.Tag = "104"
        '
        'bPT88
        '
        bPT88.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT88.Fenvira_ActiveControlColorEnable = True
        bPT88.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT88.Location = New System.Drawing.Point(67, 221)
        bPT88.Name = "bPT88"
        bPT88.Size = New System.Drawing.Size(40, 32)
        bPT88.TabIndex = 391
        bPT88.Tag = "88"
        '
        'bPT87
        '
        bPT87.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT87.Fenvira_ActiveControlColorEnable = True
        bPT87.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT87.Location = New System.Drawing.Point(27, 221)
        bPT87.Name = "bPT87"
        bPT87.Size = New System.Drawing.Size(40, 32)
        bPT87.TabIndex = 390
        bPT87.Tag = "87"
        '
        'bPT86
        '
        bPT86.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT86.Fenvira_ActiveControlColorEnable = True
        bPT86.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT86.Location = New System.Drawing.Point(708, 189)
        bPT86.Name = "bPT86"
        bPT86.Size = New System.Drawing.Size(40, 32)
        bPT86.TabIndex = 389
        bPT86.Tag = "86"
        '
        'bPT85
        '
        bPT85.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT85.Fenvira_ActiveControlColorEnable = True
        bPT85.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT85.Location = New System.Drawing.Point(668, 189)
        bPT85.Name = "bPT85"
        bPT85.Size = New System.Drawing.Size(40, 32)
        bPT85.TabIndex = 388
        bPT85.Tag = "85"
        '
        'bPT84
        '
        bPT84.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT84.Fenvira_ActiveControlColorEnable = True
        bPT84.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT84.Location = New System.Drawing.Point(628, 189)
        bPT84.Name = "bPT84"
        bPT84.Size = New System.Drawing.Size(40, 32)
        bPT84.TabIndex = 387
        bPT84.Tag = "84"
        '
        'bPT83
        '
        bPT83.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT83.Fenvira_ActiveControlColorEnable = True
        bPT83.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT83.Location = New System.Drawing.Point(588, 189)
        bPT83.Name = "bPT83"
        bPT83.Size = New System.Drawing.Size(40, 32)
        bPT83.TabIndex = 386
        bPT83.Tag = "83"
        '
        'bPT82
        '
        bPT82.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT82.Fenvira_ActiveControlColorEnable = True
        bPT82.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT82.Location = New System.Drawing.Point(548, 189)
        bPT82.Name = "bPT82"
        bPT82.Size = New System.Drawing.Size(40, 32)
        bPT82.TabIndex = 385
        bPT82.Tag = "82"
        '
        'bPT81
        '
        bPT81.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT81.Fenvira_ActiveControlColorEnable = True
        bPT81.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT81.Location = New System.Drawing.Point(508, 189)
        bPT81.Name = "bPT81"
        bPT81.Size = New System.Drawing.Size(40, 32)
        bPT81.TabIndex = 384
        bPT81.Tag = "81"
        '
        'bPT80
        '
        bPT80.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT80.Fenvira_ActiveControlColorEnable = True
        bPT80.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT80.Location = New System.Drawing.Point(468, 189)
        bPT80.Name = "bPT80"
        bPT80.Size = New System.Drawing.Size(40, 32)
        bPT80.TabIndex = 383
        bPT80.Tag = "80"
        '
        'bPT79
        '
        bPT79.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT79.Fenvira_ActiveControlColorEnable = True
        bPT79.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT79.Location = New System.Drawing.Point(428, 189)
        bPT79.Name = "bPT79"
        bPT79.Size = New System.Drawing.Size(40, 32)
        bPT79.TabIndex = 382
        bPT79.Tag = "79"
        '
        'bPT78
        '
        bPT78.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT78.Fenvira_ActiveControlColorEnable = True
        bPT78.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT78.Location = New System.Drawing.Point(388, 189)
        bPT78.Name = "bPT78"
        bPT78.Size = New System.Drawing.Size(40, 32)
        bPT78.TabIndex = 381
        bPT78.Tag = "78"
        '
        'bPT77
        '
        bPT77.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT77.Fenvira_ActiveControlColorEnable = True
        bPT77.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT77.Location = New System.Drawing.Point(348, 189)
        bPT77.Name = "bPT77"
        bPT77.Size = New System.Drawing.Size(40, 32)
        bPT77.TabIndex = 380
        bPT77.Tag = "77"
        '
        'bPT76
        '
        bPT76.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT76.Fenvira_ActiveControlColorEnable = True
        bPT76.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT76.Location = New System.Drawing.Point(308, 189)
        bPT76.Name = "bPT76"
        bPT76.Size = New System.Drawing.Size(40, 32)
        bPT76.TabIndex = 379
        bPT76.Tag = "76"
        '
        'bPT75
        '
        bPT75.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT75.Fenvira_ActiveControlColorEnable = True
        bPT75.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT75.Location = New System.Drawing.Point(268, 189)
        bPT75.Name = "bPT75"
        bPT75.Size = New System.Drawing.Size(40, 32)
        bPT75.TabIndex = 378
        bPT75.Tag = "75"
        '
        'bPT74
        '
        bPT74.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT74.Fenvira_ActiveControlColorEnable = True
        bPT74.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT74.Location = New System.Drawing.Point(228, 189)
        bPT74.Name = "bPT74"
        bPT74.Size = New System.Drawing.Size(40, 32)
        bPT74.TabIndex = 377
        bPT74.Tag = "74"
        '
        'bPT73
        '
        bPT73.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT73.Fenvira_ActiveControlColorEnable = True
        bPT73.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT73.Location = New System.Drawing.Point(188, 189)
        bPT73.Name = "bPT73"
        bPT73.Size = New System.Drawing.Size(40, 32)
        bPT73.TabIndex = 376
        bPT73.Tag = "73"
        '
        'bPT72
        '
        bPT72.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT72.Fenvira_ActiveControlColorEnable = True
        bPT72.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT72.Location = New System.Drawing.Point(148, 189)
        bPT72.Name = "bPT72"
        bPT72.Size = New System.Drawing.Size(40, 32)
        bPT72.TabIndex = 375
        bPT72.Tag = "72"
        '
        'bPT56
        '
        bPT56.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT56.Fenvira_ActiveControlColorEnable = True
        bPT56.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT56.Location = New System.Drawing.Point(67, 189)
        bPT56.Name = "bPT56"
        bPT56.Size = New System.Drawing.Size(40, 32)
        bPT56.TabIndex = 359
        bPT56.Tag = "56"
        '
        'bPT55
        '
        bPT55.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT55.Fenvira_ActiveControlColorEnable = True
        bPT55.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT55.Location = New System.Drawing.Point(27, 189)
        bPT55.Name = "bPT55"
        bPT55.Size = New System.Drawing.Size(40, 32)
        bPT55.TabIndex = 358
        bPT55.Tag = "55"
        '
        'bPT54
        '
        bPT54.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT54.Fenvira_ActiveControlColorEnable = True
        bPT54.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT54.Location = New System.Drawing.Point(708, 157)
        bPT54.Name = "bPT54"
        bPT54.Size = New System.Drawing.Size(40, 32)
        bPT54.TabIndex = 357
        bPT54.Tag = "54"
        '
        'bPT53
        '
        bPT53.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT53.Fenvira_ActiveControlColorEnable = True
        bPT53.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT53.Location = New System.Drawing.Point(668, 157)
        bPT53.Name = "bPT53"
        bPT53.Size = New System.Drawing.Size(40, 32)
        bPT53.TabIndex = 356
        bPT53.Tag = "53"
        '
        'bPT52
        '
        bPT52.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT52.Fenvira_ActiveControlColorEnable = True
        bPT52.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT52.Location = New System.Drawing.Point(628, 157)
        bPT52.Name = "bPT52"
        bPT52.Size = New System.Drawing.Size(40, 32)
        bPT52.TabIndex = 355
        bPT52.Tag = "52"
        '
        'bPT51
        '
        bPT51.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT51.Fenvira_ActiveControlColorEnable = True
        bPT51.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT51.Location = New System.Drawing.Point(588, 157)
        bPT51.Name = "bPT51"
        bPT51.Size = New System.Drawing.Size(40, 32)
        bPT51.TabIndex = 354
        bPT51.Tag = "51"
        '
        'bPT50
        '
        bPT50.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT50.Fenvira_ActiveControlColorEnable = True
        bPT50.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT50.Location = New System.Drawing.Point(548, 157)
        bPT50.Name = "bPT50"
        bPT50.Size = New System.Drawing.Size(40, 32)
        bPT50.TabIndex = 353
        bPT50.Tag = "50"
        '
        'bPT49
        '
        bPT49.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT49.Fenvira_ActiveControlColorEnable = True
        bPT49.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT49.Location = New System.Drawing.Point(508, 157)
        bPT49.Name = "bPT49"
        bPT49.Size = New System.Drawing.Size(40, 32)
        bPT49.TabIndex = 352
        bPT49.Tag = "49"
        '
        'bPT48
        '
        bPT48.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT48.Fenvira_ActiveControlColorEnable = True
        bPT48.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT48.Location = New System.Drawing.Point(468, 157)
        bPT48.Name = "bPT48"
        bPT48.Size = New System.Drawing.Size(40, 32)
        bPT48.TabIndex = 351
        bPT48.Tag = "48"
        '
        'bPT47
        '
        bPT47.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT47.Fenvira_ActiveControlColorEnable = True
        bPT47.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT47.Location = New System.Drawing.Point(428, 157)
        bPT47.Name = "bPT47"
        bPT47.Size = New System.Drawing.Size(40, 32)
        bPT47.TabIndex = 350
        bPT47.Tag = "47"
        '
        'bPT46
        '
        bPT46.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT46.Fenvira_ActiveControlColorEnable = True
        bPT46.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT46.Location = New System.Drawing.Point(388, 157)
        bPT46.Name = "bPT46"
        bPT46.Size = New System.Drawing.Size(40, 32)
        bPT46.TabIndex = 349
        bPT46.Tag = "46"
        '
        'bPT45
        '
        bPT45.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT45.Fenvira_ActiveControlColorEnable = True
        bPT45.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT45.Location = New System.Drawing.Point(348, 157)
        bPT45.Name = "bPT45"
        bPT45.Size = New System.Drawing.Size(40, 32)
        bPT45.TabIndex = 348
        bPT45.Tag = "45"
        '
        'bPT44
        '
        bPT44.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT44.Fenvira_ActiveControlColorEnable = True
        bPT44.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT44.Location = New System.Drawing.Point(308, 157)
        bPT44.Name = "bPT44"
        bPT44.Size = New System.Drawing.Size(40, 32)
        bPT44.TabIndex = 347
        bPT44.Tag = "44"
        '
        'bPT43
        '
        bPT43.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT43.Fenvira_ActiveControlColorEnable = True
        bPT43.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT43.Location = New System.Drawing.Point(268, 157)
        bPT43.Name = "bPT43"
        bPT43.Size = New System.Drawing.Size(40, 32)
        bPT43.TabIndex = 346
        bPT43.Tag = "43"
        '
        'bPT42
        '
        bPT42.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT42.Fenvira_ActiveControlColorEnable = True
        bPT42.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT42.Location = New System.Drawing.Point(228, 157)
        bPT42.Name = "bPT42"
        bPT42.Size = New System.Drawing.Size(40, 32)
        bPT42.TabIndex = 345
        bPT42.Tag = "42"
        '
        'bPT41
        '
        bPT41.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT41.Fenvira_ActiveControlColorEnable = True
        bPT41.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT41.Location = New System.Drawing.Point(188, 157)
        bPT41.Name = "bPT41"
        bPT41.Size = New System.Drawing.Size(40, 32)
        bPT41.TabIndex = 344
        bPT41.Tag = "41"
        '
        'bPT40
        '
        bPT40.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT40.Fenvira_ActiveControlColorEnable = True
        bPT40.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT40.Location = New System.Drawing.Point(148, 157)
        bPT40.Name = "bPT40"
        bPT40.Size = New System.Drawing.Size(40, 32)
        bPT40.TabIndex = 343
        bPT40.Tag = "40"
        '
        'bPT39
        '
        bPT39.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT39.Fenvira_ActiveControlColorEnable = True
        bPT39.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT39.Location = New System.Drawing.Point(108, 157)
        bPT39.Name = "bPT39"
        bPT39.Size = New System.Drawing.Size(40, 32)
        bPT39.TabIndex = 342
        bPT39.Tag = "39"
        '
        'bPT38
        '
        bPT38.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT38.Fenvira_ActiveControlColorEnable = True
        bPT38.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT38.Location = New System.Drawing.Point(67, 157)
        bPT38.Name = "bPT38"
        bPT38.Size = New System.Drawing.Size(40, 32)
        bPT38.TabIndex = 341
        bPT38.Tag = "38"
        '
        'bPT37
        '
        bPT37.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT37.Fenvira_ActiveControlColorEnable = True
        bPT37.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT37.Location = New System.Drawing.Point(27, 157)
        bPT37.Name = "bPT37"
        bPT37.Size = New System.Drawing.Size(40, 32)
        bPT37.TabIndex = 340
        bPT37.Tag = "37"
        '
        'bPT36
        '
        bPT36.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT36.Fenvira_ActiveControlColorEnable = True
        bPT36.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT36.Location = New System.Drawing.Point(708, 125)
        bPT36.Name = "bPT36"
        bPT36.Size = New System.Drawing.Size(40, 32)
        bPT36.TabIndex = 339
        bPT36.Tag = "36"
        '
        'bPT35
        '
        bPT35.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT35.Fenvira_ActiveControlColorEnable = True
        bPT35.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT35.Location = New System.Drawing.Point(668, 125)
        bPT35.Name = "bPT35"
        bPT35.Size = New System.Drawing.Size(40, 32)
        bPT35.TabIndex = 338
        bPT35.Tag = "35"
        '
        'bPT34
        '
        bPT34.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT34.Fenvira_ActiveControlColorEnable = True
        bPT34.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT34.Location = New System.Drawing.Point(628, 125)
        bPT34.Name = "bPT34"
        bPT34.Size = New System.Drawing.Size(40, 32)
        bPT34.TabIndex = 337
        bPT34.Tag = "34"
        '
        'bPT33
        '
        bPT33.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT33.Fenvira_ActiveControlColorEnable = True
        bPT33.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT33.Location = New System.Drawing.Point(588, 125)
        bPT33.Name = "bPT33"
        bPT33.Size = New System.Drawing.Size(40, 32)
        bPT33.TabIndex = 336
        bPT33.Tag = "33"
        '
        'bPT32
        '
        bPT32.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT32.Fenvira_ActiveControlColorEnable = True
        bPT32.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT32.Location = New System.Drawing.Point(548, 125)
        bPT32.Name = "bPT32"
        bPT32.Size = New System.Drawing.Size(40, 32)
        bPT32.TabIndex = 335
        bPT32.Tag = "32"
        '
        'bPT31
        '
        bPT31.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT31.Fenvira_ActiveControlColorEnable = True
        bPT31.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT31.Location = New System.Drawing.Point(508, 125)
        bPT31.Name = "bPT31"
        bPT31.Size = New System.Drawing.Size(40, 32)
        bPT31.TabIndex = 334
        bPT31.Tag = "31"
        '
        'bPT30
        '
        bPT30.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT30.Fenvira_ActiveControlColorEnable = True
        bPT30.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT30.Location = New System.Drawing.Point(468, 125)
        bPT30.Name = "bPT30"
        bPT30.Size = New System.Drawing.Size(40, 32)
        bPT30.TabIndex = 333
        bPT30.Tag = "30"
        '
        'bPT29
        '
        bPT29.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT29.Fenvira_ActiveControlColorEnable = True
        bPT29.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT29.Location = New System.Drawing.Point(428, 125)
        bPT29.Name = "bPT29"
        bPT29.Size = New System.Drawing.Size(40, 32)
        bPT29.TabIndex = 332
        bPT29.Tag = "29"
        '
        'bPT28
        '
        bPT28.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT28.Fenvira_ActiveControlColorEnable = True
        bPT28.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT28.Location = New System.Drawing.Point(388, 125)
        bPT28.Name = "bPT28"
        bPT28.Size = New System.Drawing.Size(40, 32)
        bPT28.TabIndex = 331
        bPT28.Tag = "28"
        '
        'bPT27
        '
        bPT27.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT27.Fenvira_ActiveControlColorEnable = True
        bPT27.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT27.Location = New System.Drawing.Point(348, 125)
        bPT27.Name = "bPT27"
        bPT27.Size = New System.Drawing.Size(40, 32)
        bPT27.TabIndex = 330
        bPT27.Tag = "27"
        '
        'bPT26
        '
        bPT26.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT26.Fenvira_ActiveControlColorEnable = True
        bPT26.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT26.Location = New System.Drawing.Point(308, 125)
        bPT26.Name = "bPT26"
        bPT26.Size = New System.Drawing.Size(40, 32)
        bPT26.TabIndex = 329
        bPT26.Tag = "26"
        '
        'bPT25
        '
        bPT25.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT25.Fenvira_ActiveControlColorEnable = True
        bPT25.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT25.Location = New System.Drawing.Point(268, 125)
        bPT25.Name = "bPT25"
        bPT25.Size = New System.Drawing.Size(40, 32)
        bPT25.TabIndex = 328
        bPT25.Tag = "25"
        '
        'bPT24
        '
        bPT24.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT24.Fenvira_ActiveControlColorEnable = True
        bPT24.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT24.Location = New System.Drawing.Point(228, 125)
        bPT24.Name = "bPT24"
        bPT24.Size = New System.Drawing.Size(40, 32)
        bPT24.TabIndex = 327
        bPT24.Tag = "24"
        '
        'bPT23
        '
        bPT23.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT23.Fenvira_ActiveControlColorEnable = True
        bPT23.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT23.Location = New System.Drawing.Point(188, 125)
        bPT23.Name = "bPT23"
        bPT23.Size = New System.Drawing.Size(40, 32)
        bPT23.TabIndex = 326
        bPT23.Tag = "23"
        '
        'bPT22
        '
        bPT22.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT22.Fenvira_ActiveControlColorEnable = True
        bPT22.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT22.Location = New System.Drawing.Point(148, 125)
        bPT22.Name = "bPT22"
        bPT22.Size = New System.Drawing.Size(40, 32)
        bPT22.TabIndex = 325
        bPT22.Tag = "22"
        '
        'bPT21
        '
        bPT21.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT21.Fenvira_ActiveControlColorEnable = True
        bPT21.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT21.Location = New System.Drawing.Point(108, 125)
        bPT21.Name = "bPT21"
        bPT21.Size = New System.Drawing.Size(40, 32)
        bPT21.TabIndex = 324
        bPT21.Tag = "21"
        '
        'bPT20
        '
        bPT20.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT20.Fenvira_ActiveControlColorEnable = True
        bPT20.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT20.Location = New System.Drawing.Point(67, 125)
        bPT20.Name = "bPT20"
        bPT20.Size = New System.Drawing.Size(40, 32)
        bPT20.TabIndex = 323
        bPT20.Tag = "20"
        '
        'bPT19
        '
        bPT19.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT19.Fenvira_ActiveControlColorEnable = True
        bPT19.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT19.Location = New System.Drawing.Point(27, 125)
        bPT19.Name = "bPT19"
        bPT19.Size = New System.Drawing.Size(40, 32)
        bPT19.TabIndex = 322
        bPT19.Tag = "19"
        '
        'bPT18
        '
        bPT18.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT18.Fenvira_ActiveControlColorEnable = True
        bPT18.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT18.Location = New System.Drawing.Point(708, 93)
        bPT18.Name = "bPT18"
        bPT18.Size = New System.Drawing.Size(40, 32)
        bPT18.TabIndex = 321
        bPT18.Tag = "18"
        '
        'bPT17
        '
        bPT17.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT17.Fenvira_ActiveControlColorEnable = True
        bPT17.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT17.Location = New System.Drawing.Point(668, 93)
        bPT17.Name = "bPT17"
        bPT17.Size = New System.Drawing.Size(40, 32)
        bPT17.TabIndex = 320
        bPT17.Tag = "17"
        '
        'bPT16
        '
        bPT16.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT16.Fenvira_ActiveControlColorEnable = True
        bPT16.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT16.Location = New System.Drawing.Point(628, 93)
        bPT16.Name = "bPT16"
        bPT16.Size = New System.Drawing.Size(40, 32)
        bPT16.TabIndex = 319
        bPT16.Tag = "16"
        '
        'bPT15
        '
        bPT15.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT15.Fenvira_ActiveControlColorEnable = True
        bPT15.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT15.Location = New System.Drawing.Point(588, 93)
        bPT15.Name = "bPT15"
        bPT15.Size = New System.Drawing.Size(40, 32)
        bPT15.TabIndex = 318
        bPT15.Tag = "15"
        '
        'bPT14
        '
        bPT14.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT14.Fenvira_ActiveControlColorEnable = True
        bPT14.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT14.Location = New System.Drawing.Point(548, 93)
        bPT14.Name = "bPT14"
        bPT14.Size = New System.Drawing.Size(40, 32)
        bPT14.TabIndex = 317
        bPT14.Tag = "14"
        '
        'bPT13
        '
        bPT13.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT13.Fenvira_ActiveControlColorEnable = True
        bPT13.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT13.Location = New System.Drawing.Point(508, 93)
        bPT13.Name = "bPT13"
        bPT13.Size = New System.Drawing.Size(40, 32)
        bPT13.TabIndex = 316
        bPT13.Tag = "13"
        '
        'bPT12
        '
        bPT12.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT12.Fenvira_ActiveControlColorEnable = True
        bPT12.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT12.Location = New System.Drawing.Point(67, 93)
        bPT12.Name = "bPT12"
        bPT12.Size = New System.Drawing.Size(40, 32)
        bPT12.TabIndex = 315
        bPT12.Tag = "12"
        '
        'bPT11
        '
        bPT11.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT11.Fenvira_ActiveControlColorEnable = True
        bPT11.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT11.Location = New System.Drawing.Point(27, 93)
        bPT11.Name = "bPT11"
        bPT11.Size = New System.Drawing.Size(40, 32)
        bPT11.TabIndex = 314
        bPT11.Tag = "11"
        '
        'bPT10
        '
        bPT10.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT10.Fenvira_ActiveControlColorEnable = True
        bPT10.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        bPT10.Location = New System.Drawing.Point(708, 61)
        bPT10.Name = "bPT10"
        bPT10.Size = New System.Drawing.Size(40, 32)
        bPT10.TabIndex = 313
        bPT10.Tag = "10"
        '
        'bPT9
        '
        bPT9.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT9.Fenvira_ActiveControlColorEnable = True
        bPT9.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT9.Location = New System.Drawing.Point(668, 61)
        bPT9.Name = "bPT9"
        bPT9.Size = New System.Drawing.Size(40, 32)
        bPT9.TabIndex = 312
        bPT9.Tag = "9"
        '
        'bPT8
        '
        bPT8.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT8.Fenvira_ActiveControlColorEnable = True
        bPT8.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT8.Location = New System.Drawing.Point(628, 61)
        bPT8.Name = "bPT8"
        bPT8.Size = New System.Drawing.Size(40, 32)
        bPT8.TabIndex = 311
        bPT8.Tag = "8"
        '
        'bPT7
        '
        bPT7.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT7.Fenvira_ActiveControlColorEnable = True
        bPT7.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT7.Location = New System.Drawing.Point(588, 61)
        bPT7.Name = "bPT7"
        bPT7.Size = New System.Drawing.Size(40, 32)
        bPT7.TabIndex = 310
        bPT7.Tag = "7"
        '
        'bPT6
        '
        bPT6.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT6.Fenvira_ActiveControlColorEnable = True
        bPT6.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT6.Location = New System.Drawing.Point(548, 61)
        bPT6.Name = "bPT6"
        bPT6.Size = New System.Drawing.Size(40, 32)
        bPT6.TabIndex = 309
        bPT6.Tag = "6"
        '
        'bPT5
        '
        bPT5.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT5.Fenvira_ActiveControlColorEnable = True
        bPT5.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT5.Location = New System.Drawing.Point(508, 61)
        bPT5.Name = "bPT5"
        bPT5.Size = New System.Drawing.Size(40, 32)
        bPT5.TabIndex = 308
        bPT5.Tag = "5"
        '
        'bPT4
        '
        bPT4.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT4.Fenvira_ActiveControlColorEnable = True
        bPT4.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT4.Location = New System.Drawing.Point(67, 61)
        bPT4.Name = "bPT4"
        bPT4.Size = New System.Drawing.Size(40, 32)
        bPT4.TabIndex = 307
        bPT4.Tag = "4"
        '
        'bPT3
        '
        bPT3.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT3.Fenvira_ActiveControlColorEnable = True
        bPT3.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT3.Location = New System.Drawing.Point(27, 61)
        bPT3.Name = "bPT3"
        bPT3.Size = New System.Drawing.Size(40, 32)
        bPT3.TabIndex = 306
        bPT3.Tag = "3"
        '
        'bPT2
        '
        bPT2.Fenvira_ActiveControlColor = System.Drawing.Color.LightYellow
        bPT2.Fenvira_ActiveControlColorEnable = True
        bPT2.Fenvira_NotActiveControlColor = System.Drawing.SystemColors.Window
        bPT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        bPT2.Location = New System.Drawing.Point(708, 29)
        bPT2.Name = "bPT2"
        bPT2.Size = New System.Drawing.Size(40, 32)
        bPT2.TabIndex = 305
        bPT2.Tag = "2"
        '
        'frmPeriodicTableOfTheElements
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(762, 553)
        Me.Controls.Add(PT_txtScroll)
        Me.Controls.Add(Label6)
        Me.Controls.Add(PT_btnLabels)
        Me.Controls.Add(Label5)
        Me.Controls.Add(PT_ScrollBar)
        Me.Controls.Add(PT_lbl)
        Me.Controls.Add(Label4)
        Me.Controls.Add(cbo_Colors)
        Me.Controls.Add(Label3)
        Me.Controls.Add(lbl_Color10)
        Me.Controls.Add(Label2)
        Me.Controls.Add(lbl_Color9)
        Me.Controls.Add(Label1)
        Me.Controls.Add(lbl_Color8)
        Me.Controls.Add(lbl_p1)
        Me.Controls.Add(lbl_Color7)
        Me.Controls.Add(lbl_g18)
        Me.Controls.Add(lbl_Color6)
        Me.Controls.Add(lbl_g17)
        Me.Controls.Add(lbl_Color5)
        Me.Controls.Add(lbl_g16)
        Me.Controls.Add(lbl_Color4)
        Me.Controls.Add(lbl_g15)
        Me.Controls.Add(lbl_Color3)
        Me.Controls.Add(lbl_g14)
        Me.Controls.Add(lbl_Color2)
        Me.Controls.Add(lbl_g13)
        Me.Controls.Add(lbl_Color1)
        Me.Controls.Add(lbl_g12)
        Me.Controls.Add(lbl_g11)
        Me.Controls.Add(lbl_g10)
        Me.Controls.Add(lbl_g9)
        Me.Controls.Add(lbl_g8)
        Me.Controls.Add(lbl_g7)
        Me.Controls.Add(lbl_g6)
        Me.Controls.Add(lbl_g5)
        Me.Controls.Add(lbl_g4)
        Me.Controls.Add(lbl_g3)
        Me.Controls.Add(lbl_g2)
        Me.Controls.Add(lbl_g1)
        Me.Controls.Add(TextBox1)
        Me.Controls.Add(Line6)
        Me.Controls.Add(Line5)
        Me.Controls.Add(Line4)
        Me.Controls.Add(Line3)
        Me.Controls.Add(Line2)
        Me.Controls.Add(Line1)
        Me.Controls.Add(bPT1)
        Me.Controls.Add(bPT103)
        Me.Controls.Add(bPT102)
        Me.Controls.Add(bPT101)
        Me.Controls.Add(bPT100)
        Me.Controls.Add(bPT99)
        Me.Controls.Add(bPT98)
        Me.Controls.Add(bPT97)
        Me.Controls.Add(bPT96)
        Me.Controls.Add(bPT95)
        Me.Controls.Add(bPT94)
        Me.Controls.Add(bPT93)
        Me.Controls.Add(bPT92)
        Me.Controls.Add(bPT91)
        Me.Controls.Add(bPT90)
        Me.Controls.Add(bPT89)
        Me.Controls.Add(bPT71)
        Me.Controls.Add(bPT70)
        Me.Controls.Add(bPT69)
        Me.Controls.Add(bPT68)
        Me.Controls.Add(bPT67)
        Me.Controls.Add(bPT66)
        Me.Controls.Add(bPT65)
        Me.Controls.Add(bPT64)
        Me.Controls.Add(bPT63)
        Me.Controls.Add(bPT62)
        Me.Controls.Add(bPT61)
        Me.Controls.Add(bPT60)
        Me.Controls.Add(bPT59)
        Me.Controls.Add(bPT58)
        Me.Controls.Add(bPT57)
        Me.Controls.Add(bPT118)
        Me.Controls.Add(bPT117)
        Me.Controls.Add(bPT116)
        Me.Controls.Add(bPT115)
        Me.Controls.Add(bPT114)
        Me.Controls.Add(bPT113)
        Me.Controls.Add(bPT112)
        Me.Controls.Add(bPT111)
        Me.Controls.Add(bPT110)
        Me.Controls.Add(bPT109)
        Me.Controls.Add(bPT108)
        Me.Controls.Add(bPT107)
        Me.Controls.Add(bPT106)
        Me.Controls.Add(bPT105)
        Me.Controls.Add(bPT104)
        Me.Controls.Add(bPT88)
        Me.Controls.Add(bPT87)
        Me.Controls.Add(bPT86)
        Me.Controls.Add(bPT85)
        Me.Controls.Add(bPT84)
        Me.Controls.Add(bPT83)
        Me.Controls.Add(bPT82)
        Me.Controls.Add(bPT81)
        Me.Controls.Add(bPT80)
        Me.Controls.Add(bPT79)
        Me.Controls.Add(bPT78)
        Me.Controls.Add(bPT77)
        Me.Controls.Add(bPT76)
        Me.Controls.Add(bPT75)
        Me.Controls.Add(bPT74)
        Me.Controls.Add(bPT73)
        Me.Controls.Add(bPT72)
        Me.Controls.Add(bPT56)
        Me.Controls.Add(bPT55)
        Me.Controls.Add(bPT54)
        Me.Controls.Add(bPT53)
        Me.Controls.Add(bPT52)
        Me.Controls.Add(bPT51)
        Me.Controls.Add(bPT50)
        Me.Controls.Add(bPT49)
        Me.Controls.Add(bPT48)
        Me.Controls.Add(bPT47)
        Me.Controls.Add(bPT46)
        Me.Controls.Add(bPT45)
        Me.Controls.Add(bPT44)
        Me.Controls.Add(bPT43)
        Me.Controls.Add(bPT42)
        Me.Controls.Add(bPT41)
        Me.Controls.Add(bPT40)
        Me.Controls.Add(bPT39)
        Me.Controls.Add(bPT38)
        Me.Controls.Add(bPT37)
        Me.Controls.Add(bPT36)
        Me.Controls.Add(bPT35)
        Me.Controls.Add(bPT34)
        Me.Controls.Add(bPT33)
        Me.Controls.Add(bPT32)
        Me.Controls.Add(bPT31)
        Me.Controls.Add(bPT30)
        Me.Controls.Add(bPT29)
        Me.Controls.Add(bPT28)
        Me.Controls.Add(bPT27)
        Me.Controls.Add(bPT26)
        Me.Controls.Add(bPT25)
        Me.Controls.Add(bPT24)
        Me.Controls.Add(bPT23)
        Me.Controls.Add(bPT22)
        Me.Controls.Add(bPT21)
        Me.Controls.Add(bPT20)
        Me.Controls.Add(bPT19)
        Me.Controls.Add(bPT18)
        Me.Controls.Add(bPT17)
        Me.Controls.Add(bPT16)
        Me.Controls.Add(bPT15)
        Me.Controls.Add(bPT14)
        Me.Controls.Add(bPT13)
        Me.Controls.Add(bPT12)
        Me.Controls.Add(bPT11)
        Me.Controls.Add(bPT10)
        Me.Controls.Add(bPT9)
        Me.Controls.Add(bPT8)
        Me.Controls.Add(bPT7)
        Me.Controls.Add(bPT6)
        Me.Controls.Add(bPT5)
        Me.Controls.Add(bPT4)
        Me.Controls.Add(bPT3)
        Me.Controls.Add(bPT2)
        Me.Name = "mnuPeriodicTableOfTheElements"
        Me.Text = "Περιοδικός Πίνακας Χημικών Στοιχείων"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
