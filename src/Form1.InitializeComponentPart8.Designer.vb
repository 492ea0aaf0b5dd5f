Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        '
        'PicSt5_S_Ktf4_3_Val0_0
        '
        Me.PicSt5_S_Ktf4_3_Val0_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf4_3_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf4_3_Val0_0.TabIndex = 576
        Me.PicSt5_S_Ktf4_3_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf4_3_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf4_5_Val1_0
        '
        Me.PicSt5_S_Ktf4_5_Val1_0.Location = New System.Drawing.Point(396, 402)
        Me.PicSt5_S_Ktf4_5_Val1_0.Name = "PicSt5_S_Ktf4_5_Val1_0"
        Me.PicSt5_S_Ktf4_5_Val1_0.Size = New System.Drawing.Size(19, 15)
        Me.PicSt5_S_Ktf4_5_Val1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf4_5_Val1_0.TabIndex = 577
        Me.PicSt5_S_Ktf4_5_Val1_0.TabStop = False
        Me.PicSt5_S_Ktf4_5_Val1_0.Visible = False
        '
        'PicSt5_S_Ktf4_4_Val0_0
        '
        Me.PicSt5_S_Ktf4_4_Val0_0.Location = New System.Drawing.Point(421, 402)
        Me.PicSt5_S_Ktf4_4_Val0_0.Name = "PicSt5_S_Ktf4_4_Val0_0"
        Me.PicSt5_S_Ktf4_4_Val0_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf4_4_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf4_4_Val0_0.TabIndex = 578
        Me.PicSt5_S_Ktf4_4_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf4_4_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf4_4_Val1_0
        '
        Me.PicSt5_S_Ktf4_4_Val1_0.Location = New System.Drawing.Point(445, 402)
        Me.PicSt5_S_Ktf4_4_Val1_0.Name = "PicSt5_S_Ktf4_4_Val1_0"
        Me.PicSt5_S_Ktf4_4_Val1_0.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_S_Ktf4_4_Val1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf4_4_Val1_0.TabIndex = 579
        Me.PicSt5_S_Ktf4_4_Val1_0.TabStop = False
        Me.PicSt5_S_Ktf4_4_Val1_0.Visible = False
        '
        'PicSt5_S_Ktf4_4_Val2_0
        '
        Me.PicSt5_S_Ktf4_4_Val2_0.Location = New System.Drawing.Point(468, 402)
        Me.PicSt5_S_Ktf4_4_Val2_0.Name = "PicSt5_S_Ktf4_4_Val2_0"
        Me.PicSt5_S_Ktf4_4_Val2_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf4_4_Val2_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf4_4_Val2_0.TabIndex = 580
        Me.PicSt5_S_Ktf4_4_Val2_0.TabStop = False
        Me.PicSt5_S_Ktf4_4_Val2_0.Visible = False
        '
        'PicSt5_S_Ktf5_0
        '
        Me.PicSt5_S_Ktf5_0.Location = New System.Drawing.Point(492, 402)
        Me.PicSt5_S_Ktf5_0.Name = "PicSt5_S_Ktf5_0"
        Me.PicSt5_S_Ktf5_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf5_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf5_0.TabIndex = 581
        Me.PicSt5_S_Ktf5_0.TabStop = False
        Me.PicSt5_S_Ktf5_0.Visible = False
        '
        'PicSt5_S_Ktf5_1
        '
        Me.PicSt5_S_Ktf5_1.Location = New System.Drawing.Point(516, 402)
        Me.PicSt5_S_Ktf5_1.Name = "PicSt5_S_Ktf5_1"
        Me.PicSt5_S_Ktf5_1.Size = New System.Drawing.Size(19, 15)
        Me.PicSt5_S_Ktf5_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf5_1.TabIndex = 582
        Me.PicSt5_S_Ktf5_1.TabStop = False
        Me.PicSt5_S_Ktf5_1.Visible = False
        '
        'PicSt5_S_Ktf5_2
        '
        Me.PicSt5_S_Ktf5_2.Location = New System.Drawing.Point(541, 402)
        Me.PicSt5_S_Ktf5_2.Name = "PicSt5_S_Ktf5_2"
        Me.PicSt5_S_Ktf5_2.Size = New System.Drawing.Size(20, 15)
        Me.PicSt5_S_Ktf5_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf5_2.TabIndex = 583
        Me.PicSt5_S_Ktf5_2.TabStop = False
        Me.PicSt5_S_Ktf5_2.Visible = False
        '
        'PicSt5_S_Ktf5_4
        '
        Me.PicSt5_S_Ktf5_4.Location = New System.Drawing.Point(567, 402)
        Me.PicSt5_S_Ktf5_4.Name = "PicSt5_S_Ktf5_4"
        Me.PicSt5_S_Ktf5_4.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf5_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf5_4.TabIndex = 584
        Me.PicSt5_S_Ktf5_4.TabStop = False
        Me.PicSt5_S_Ktf5_4.Visible = False
        '
        'PicSt5_S_Ktf5_3
        '
        Me.PicSt5_S_Ktf5_3.Location = New System.Drawing.Point(591, 402)
        Me.PicSt5_S_Ktf5_3.Name = "PicSt5_S_Ktf5_3"
        Me.PicSt5_S_Ktf5_3.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_S_Ktf5_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf5_3.TabIndex = 585
        Me.PicSt5_S_Ktf5_3.TabStop = False
        Me.PicSt5_S_Ktf5_3.Visible = False
        '
        'PicSt5_S_Ktf5_1_Bkf0_0
        '
        Me.PicSt5_S_Ktf5_1_Bkf0_0.Location = New System.Drawing.Point(614, 402)
        Me.PicSt5_S_Ktf5_1_Bkf0_0.Name = "PicSt5_S_Ktf5_1_Bkf0_0"
        Me.PicSt5_S_Ktf5_1_Bkf0_0.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_S_Ktf5_1_Bkf0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf5_1_Bkf0_0.TabIndex = 586
        Me.PicSt5_S_Ktf5_1_Bkf0_0.TabStop = False
        Me.PicSt5_S_Ktf5_1_Bkf0_0.Visible = False
        '
        'PicSt5_S_Ktf5_4_Bkf0_0
        '
        Me.PicSt5_S_Ktf5_4_Bkf0_0.Location = New System.Drawing.Point(637, 402)
        Me.PicSt5_S_Ktf5_4_Bkf0_0.Name = "PicSt5_S_Ktf5_4_Bkf0_0"
        Me.PicSt5_S_Ktf5_4_Bkf0_0.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_S_Ktf5_4_Bkf0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf5_4_Bkf0_0.TabIndex = 587
        Me.PicSt5_S_Ktf5_4_Bkf0_0.TabStop = False
        Me.PicSt5_S_Ktf5_4_Bkf0_0.Visible = False
        '
        'PicSt5_S_Ktf5_3_Bkf0_0
        '
        Me.PicSt5_S_Ktf5_3_Bkf0_0.Location = New System.Drawing.Point(660, 402)
        Me.PicSt5_S_Ktf5_3_Bkf0_0.Name = "PicSt5_S_Ktf5_3_Bkf0_0"
        Me.PicSt5_S_Ktf5_3_Bkf0_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf5_3_Bkf0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf5_3_Bkf0_0.TabIndex = 588
        Me.PicSt5_S_Ktf5_3_Bkf0_0.TabStop = False
        Me.PicSt5_S_Ktf5_3_Bkf0_0.Visible = False
        '
        'PicSt5_S_Ktf5_1_Val0_0
        '
        Me.PicSt5_S_Ktf5_1_Val0_0.Location = New System.Drawing.Point(684, 402)
        Me.PicSt5_S_Ktf5_1_Val0_0.Name = "PicSt5_S_Ktf5_1_Val0_0"
        Me.PicSt5_S_Ktf5_1_Val0_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf5_1_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf5_1_Val0_0.TabIndex = 589
        Me.PicSt5_S_Ktf5_1_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf5_1_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf5_2_Val0_0
        '
        Me.PicSt5_S_Ktf5_2_Val0_0.Location = New System.Drawing.Point(708, 402)
        Me.PicSt5_S_Ktf5_2_Val0_0.Name = "PicSt5_S_Ktf5_2_Val0_0"
        Me.PicSt5_S_Ktf5_2_Val0_0.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_S_Ktf5_2_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf5_2_Val0_0.TabIndex = 590
        Me.PicSt5_S_Ktf5_2_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf5_2_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf5_3_Val0_0
        '
        Me.PicSt5_S_Ktf5_3_Val0_0.Location = New System.Drawing.Point(731, 402)
        Me.PicSt5_S_Ktf5_3_Val0_0.Name = "PicSt5_S_Ktf5_3_Val0_0"
        Me.PicSt5_S_Ktf5_3_Val0_0.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_S_Ktf5_3_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf5_3_Val0_0.TabIndex = 591
        Me.PicSt5_S_Ktf5_3_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf5_3_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf5_2_Val1_0
        '
        Me.PicSt5_S_Ktf5_2_Val1_0.Location = New System.Drawing.Point(754, 402)
        Me.PicSt5_S_Ktf5_2_Val1_0.Name = "PicSt5_S_Ktf5_2_Val1_0"
        Me.PicSt5_S_Ktf5_2_Val1_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf5_2_Val1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf5_2_Val1_0.TabIndex = 592
        Me.PicSt5_S_Ktf5_2_Val1_0.TabStop = False
        Me.PicSt5_S_Ktf5_2_Val1_0.Visible = False
        '
        'PicSt5_S_Ktf5_3_Val1_0
        '
        Me.PicSt5_S_Ktf5_3_Val1_0.Location = New System.Drawing.Point(778, 402)
        Me.PicSt5_S_Ktf5_3_Val1_0.Name = "PicSt5_S_Ktf5_3_Val1_0"
        Me.PicSt5_S_Ktf5_3_Val1_0.Size = New System.Drawing.Size(21, 15)
        Me.PicSt5_S_Ktf5_3_Val1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf5_3_Val1_0.TabIndex = 593
        Me.PicSt5_S_Ktf5_3_Val1_0.TabStop = False
        Me.PicSt5_S_Ktf5_3_Val1_0.Visible = False
        '
        'PicSt5_S_Ktf5_3_Val2_0
        '
        Me.PicSt5_S_Ktf5_3_Val2_0.Location = New System.Drawing.Point(0, 423)
        Me.PicSt5_S_Ktf5_3_Val2_0.Name = "PicSt5_S_Ktf5_3_Val2_0"
        Me.PicSt5_S_Ktf5_3_Val2_0.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_S_Ktf5_3_Val2_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf5_3_Val2_0.TabIndex = 594
        Me.PicSt5_S_Ktf5_3_Val2_0.TabStop = False
        Me.PicSt5_S_Ktf5_3_Val2_0.Visible = False
        '
        'PicSt5_S_Ktf5_1_Val1_0
        '
        Me.PicSt5_S_Ktf5_1_Val1_0.Location = New System.Drawing.Point(24, 423)
        Me.PicSt5_S_Ktf5_1_Val1_0.Name = "PicSt5_S_Ktf5_1_Val1_0"
        Me.PicSt5_S_Ktf5_1_Val1_0.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_S_Ktf5_1_Val1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf5_1_Val1_0.TabIndex = 595
        Me.PicSt5_S_Ktf5_1_Val1_0.TabStop = False
        Me.PicSt5_S_Ktf5_1_Val1_0.Visible = False
        '
        'PicSt5_S_Ktf5_4_Val0_0
        '
        Me.PicSt5_S_Ktf5_4_Val0_0.Location = New System.Drawing.Point(48, 423)
        Me.PicSt5_S_Ktf5_4_Val0_0.Name = "PicSt5_S_Ktf5_4_Val0_0"
        Me.PicSt5_S_Ktf5_4_Val0_0.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_S_Ktf5_4_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf5_4_Val0_0.TabIndex = 596
        Me.PicSt5_S_Ktf5_4_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf5_4_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf5_1_Val2_0
        '
        Me.PicSt5_S_Ktf5_1_Val2_0.Location = New System.Drawing.Point(71, 423)
        Me.PicSt5_S_Ktf5_1_Val2_0.Name = "PicSt5_S_Ktf5_1_Val2_0"
        Me.PicSt5_S_Ktf5_1_Val2_0.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_S_Ktf5_1_Val2_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf5_1_Val2_0.TabIndex = 597
        Me.PicSt5_S_Ktf5_1_Val2_0.TabStop = False
        Me.PicSt5_S_Ktf5_1_Val2_0.Visible = False
        '
        'PicSt5_S_Ktf5_1_Val3_0
        '
        Me.PicSt5_S_Ktf5_1_Val3_0.Location = New System.Drawing.Point(95, 423)
        Me.PicSt5_S_Ktf5_1_Val3_0.Name = "PicSt5_S_Ktf5_1_Val3_0"
        Me.PicSt5_S_Ktf5_1_Val3_0.Size = New System.Drawing.Size(19, 14)
        Me.PicSt5_S_Ktf5_1_Val3_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf5_1_Val3_0.TabIndex = 598
        Me.PicSt5_S_Ktf5_1_Val3_0.TabStop = False
        Me.PicSt5_S_Ktf5_1_Val3_0.Visible = False
        '
        'PicSt5_S_Ktf5_1_Val4_0
        '
        Me.PicSt5_S_Ktf5_1_Val4_0.Location = New System.Drawing.Point(120, 423)
        Me.PicSt5_S_Ktf5_1_Val4_0.Name = "PicSt5_S_Ktf5_1_Val4_0"
        Me.PicSt5_S_Ktf5_1_Val4_0.Size = New System.Drawing.Size(20, 14)
        Me.PicSt5_S_Ktf5_1_Val4_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf5_1_Val4_0.TabIndex = 599
        Me.PicSt5_S_Ktf5_1_Val4_0.TabStop = False
        Me.PicSt5_S_Ktf5_1_Val4_0.Visible = False
        '
        'PicSt5_S_Ktf6_0
        '
        Me.PicSt5_S_Ktf6_0.Location = New System.Drawing.Point(146, 423)
        Me.PicSt5_S_Ktf6_0.Name = "PicSt5_S_Ktf6_0"
        Me.PicSt5_S_Ktf6_0.Size = New System.Drawing.Size(21, 14)
        Me.PicSt5_S_Ktf6_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf6_0.TabIndex = 600
        Me.PicSt5_S_Ktf6_0.TabStop = False
        Me.PicSt5_S_Ktf6_0.Visible = False
        '
        'PicSt5_S_Ktf6_1
        '
        Me.PicSt5_S_Ktf6_1.Location = New System.Drawing.Point(173, 423)
        Me.PicSt5_S_Ktf6_1.Name = "PicSt5_S_Ktf6_1"
        Me.PicSt5_S_Ktf6_1.Size = New System.Drawing.Size(20, 14)
        Me.PicSt5_S_Ktf6_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf6_1.TabIndex = 601
        Me.PicSt5_S_Ktf6_1.TabStop = False
        Me.PicSt5_S_Ktf6_1.Visible = False
        '
        'PicSt5_S_Ktf6_2
        '
        Me.PicSt5_S_Ktf6_2.Location = New System.Drawing.Point(199, 423)
        Me.PicSt5_S_Ktf6_2.Name = "PicSt5_S_Ktf6_2"
        Me.PicSt5_S_Ktf6_2.Size = New System.Drawing.Size(19, 14)
        Me.PicSt5_S_Ktf6_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf6_2.TabIndex = 602
        Me.PicSt5_S_Ktf6_2.TabStop = False
        Me.PicSt5_S_Ktf6_2.Visible = False
        '
        'PicSt5_S_Ktf6_3
        '
        Me.PicSt5_S_Ktf6_3.Location = New System.Drawing.Point(224, 423)
        Me.PicSt5_S_Ktf6_3.Name = "PicSt5_S_Ktf6_3"
        Me.PicSt5_S_Ktf6_3.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_S_Ktf6_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf6_3.TabIndex = 603
        Me.PicSt5_S_Ktf6_3.TabStop = False
        Me.PicSt5_S_Ktf6_3.Visible = False
        '
        'PicSt5_S_Ktf6_4
        '
        Me.PicSt5_S_Ktf6_4.Location = New System.Drawing.Point(248, 423)
        Me.PicSt5_S_Ktf6_4.Name = "PicSt5_S_Ktf6_4"
        Me.PicSt5_S_Ktf6_4.Size = New System.Drawing.Size(19, 14)
        Me.PicSt5_S_Ktf6_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf6_4.TabIndex = 604
        Me.PicSt5_S_Ktf6_4.TabStop = False
        Me.PicSt5_S_Ktf6_4.Visible = False
        '
        'PicSt5_S_Ktf6_5
        '
        Me.PicSt5_S_Ktf6_5.Location = New System.Drawing.Point(273, 423)
        Me.PicSt5_S_Ktf6_5.Name = "PicSt5_S_Ktf6_5"
        Me.PicSt5_S_Ktf6_5.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_S_Ktf6_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf6_5.TabIndex = 605
        Me.PicSt5_S_Ktf6_5.TabStop = False
        Me.PicSt5_S_Ktf6_5.Visible = False
        '
        'PicSt5_S_Ktf6_6
        '
        Me.PicSt5_S_Ktf6_6.Location = New System.Drawing.Point(297, 423)
        Me.PicSt5_S_Ktf6_6.Name = "PicSt5_S_Ktf6_6"
        Me.PicSt5_S_Ktf6_6.Size = New System.Drawing.Size(19, 14)
        Me.PicSt5_S_Ktf6_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf6_6.TabIndex = 606
        Me.PicSt5_S_Ktf6_6.TabStop = False
        Me.PicSt5_S_Ktf6_6.Visible = False
        '
        'PicSt5_S_Ktf6_7
        '
        Me.PicSt5_S_Ktf6_7.Location = New System.Drawing.Point(322, 423)
        Me.PicSt5_S_Ktf6_7.Name = "PicSt5_S_Ktf6_7"
        Me.PicSt5_S_Ktf6_7.Size = New System.Drawing.Size(19, 14)
        Me.PicSt5_S_Ktf6_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf6_7.TabIndex = 607
        Me.PicSt5_S_Ktf6_7.TabStop = False
        Me.PicSt5_S_Ktf6_7.Visible = False
        '
        'PicSt5_S_Ktf6_8
        '
        Me.PicSt5_S_Ktf6_8.Location = New System.Drawing.Point(347, 423)
        Me.PicSt5_S_Ktf6_8.Name = "PicSt5_S_Ktf6_8"
        Me.PicSt5_S_Ktf6_8.Size = New System.Drawing.Size(19, 14)
        Me.PicSt5_S_Ktf6_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf6_8.TabIndex = 608
        Me.PicSt5_S_Ktf6_8.TabStop = False
        Me.PicSt5_S_Ktf6_8.Visible = False
        '
        'PicSt5_S_Ktf6_0_Bkf0_0
        '
        Me.PicSt5_S_Ktf6_0_Bkf0_0.Location = New System.Drawing.Point(372, 423)
        Me.PicSt5_S_Ktf6_0_Bkf0_0.Name = "PicSt5_S_Ktf6_0_Bkf0_0"
        Me.PicSt5_S_Ktf6_0_Bkf0_0.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_S_Ktf6_0_Bkf0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf6_0_Bkf0_0.TabIndex = 609
        Me.PicSt5_S_Ktf6_0_Bkf0_0.TabStop = False
        Me.PicSt5_S_Ktf6_0_Bkf0_0.Visible = False
        '
        'PicSt5_S_Ktf6_1_Bkf0_0
        '
        Me.PicSt5_S_Ktf6_1_Bkf0_0.Location = New System.Drawing.Point(396, 423)
        Me.PicSt5_S_Ktf6_1_Bkf0_0.Name = "PicSt5_S_Ktf6_1_Bkf0_0"
        Me.PicSt5_S_Ktf6_1_Bkf0_0.Size = New System.Drawing.Size(19, 14)
        Me.PicSt5_S_Ktf6_1_Bkf0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf6_1_Bkf0_0.TabIndex = 610
        Me.PicSt5_S_Ktf6_1_Bkf0_0.TabStop = False
        Me.PicSt5_S_Ktf6_1_Bkf0_0.Visible = False
        '
        'PicSt5_S_Ktf6_2_Bkf0_0
        '
        Me.PicSt5_S_Ktf6_2_Bkf0_0.Location = New System.Drawing.Point(421, 423)
        Me.PicSt5_S_Ktf6_2_Bkf0_0.Name = "PicSt5_S_Ktf6_2_Bkf0_0"
        Me.PicSt5_S_Ktf6_2_Bkf0_0.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_S_Ktf6_2_Bkf0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf6_2_Bkf0_0.TabIndex = 611
        Me.PicSt5_S_Ktf6_2_Bkf0_0.TabStop = False
        Me.PicSt5_S_Ktf6_2_Bkf0_0.Visible = False
        '
        'PicSt5_S_Ktf6_2_Bkf0_1
        '
        Me.PicSt5_S_Ktf6_2_Bkf0_1.Location = New System.Drawing.Point(445, 423)
        Me.PicSt5_S_Ktf6_2_Bkf0_1.Name = "PicSt5_S_Ktf6_2_Bkf0_1"
        Me.PicSt5_S_Ktf6_2_Bkf0_1.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_S_Ktf6_2_Bkf0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf6_2_Bkf0_1.TabIndex = 612
        Me.PicSt5_S_Ktf6_2_Bkf0_1.TabStop = False
        Me.PicSt5_S_Ktf6_2_Bkf0_1.Visible = False
        '
        'PicSt5_S_Ktf6_7_Val0_0
        '
        Me.PicSt5_S_Ktf6_7_Val0_0.Location = New System.Drawing.Point(468, 423)
        Me.PicSt5_S_Ktf6_7_Val0_0.Name = "PicSt5_S_Ktf6_7_Val0_0"
        Me.PicSt5_S_Ktf6_7_Val0_0.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_S_Ktf6_7_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf6_7_Val0_0.TabIndex = 613
        Me.PicSt5_S_Ktf6_7_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf6_7_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf6_1_Val0_0
        '
        Me.PicSt5_S_Ktf6_1_Val0_0.Location = New System.Drawing.Point(492, 423)
        Me.PicSt5_S_Ktf6_1_Val0_0.Name = "PicSt5_S_Ktf6_1_Val0_0"
        Me.PicSt5_S_Ktf6_1_Val0_0.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_S_Ktf6_1_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf6_1_Val0_0.TabIndex = 614
        Me.PicSt5_S_Ktf6_1_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf6_1_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf6_4_Val0_0
        '
        Me.PicSt5_S_Ktf6_4_Val0_0.Location = New System.Drawing.Point(516, 423)
        Me.PicSt5_S_Ktf6_4_Val0_0.Name = "PicSt5_S_Ktf6_4_Val0_0"
        Me.PicSt5_S_Ktf6_4_Val0_0.Size = New System.Drawing.Size(19, 14)
        Me.PicSt5_S_Ktf6_4_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf6_4_Val0_0.TabIndex = 615
        Me.PicSt5_S_Ktf6_4_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf6_4_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf6_6_Val0_0
        '
        Me.PicSt5_S_Ktf6_6_Val0_0.Location = New System.Drawing.Point(541, 423)
        Me.PicSt5_S_Ktf6_6_Val0_0.Name = "PicSt5_S_Ktf6_6_Val0_0"
        Me.PicSt5_S_Ktf6_6_Val0_0.Size = New System.Drawing.Size(20, 14)
        Me.PicSt5_S_Ktf6_6_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf6_6_Val0_0.TabIndex = 616
        Me.PicSt5_S_Ktf6_6_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf6_6_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf6_5_Val0_0
        '
        Me.PicSt5_S_Ktf6_5_Val0_0.Location = New System.Drawing.Point(567, 423)
        Me.PicSt5_S_Ktf6_5_Val0_0.Name = "PicSt5_S_Ktf6_5_Val0_0"
        Me.PicSt5_S_Ktf6_5_Val0_0.Size = New System.Drawing.Size(18, 14)
        Me.PicSt5_S_Ktf6_5_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf6_5_Val0_0.TabIndex = 617
        Me.PicSt5_S_Ktf6_5_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf6_5_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf6_6_Val1_0
        '
        Me.PicSt5_S_Ktf6_6_Val1_0.Location = New System.Drawing.Point(591, 423)
        Me.PicSt5_S_Ktf6_6_Val1_0.Name = "PicSt5_S_Ktf6_6_Val1_0"
        Me.PicSt5_S_Ktf6_6_Val1_0.Size = New System.Drawing.Size(17, 14)
        Me.PicSt5_S_Ktf6_6_Val1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf6_6_Val1_0.TabIndex = 618
        Me.PicSt5_S_Ktf6_6_Val1_0.TabStop = False
        Me.PicSt5_S_Ktf6_6_Val1_0.Visible = False
        '
        'PicFinalStage1_1
        '
        Me.PicFinalStage1_1.Location = New System.Drawing.Point(614, 423)
        Me.PicFinalStage1_1.Name = "PicFinalStage1_1"
        Me.PicFinalStage1_1.Size = New System.Drawing.Size(17, 14)
        Me.PicFinalStage1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicFinalStage1_1.TabIndex = 619
        Me.PicFinalStage1_1.TabStop = False
        Me.PicFinalStage1_1.Visible = False
        '
        'PicFinalWarning1_1
        '
        Me.PicFinalWarning1_1.Location = New System.Drawing.Point(637, 423)
        Me.PicFinalWarning1_1.Name = "PicFinalWarning1_1"
        Me.PicFinalWarning1_1.Size = New System.Drawing.Size(17, 14)
        Me.PicFinalWarning1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicFinalWarning1_1.TabIndex = 620
        Me.PicFinalWarning1_1.TabStop = False
        Me.PicFinalWarning1_1.Visible = False
        '
        'PicAllClear1_1
        '
        Me.PicAllClear1_1.Location = New System.Drawing.Point(660, 423)
        Me.PicAllClear1_1.Name = "PicAllClear1_1"
        Me.PicAllClear1_1.Size = New System.Drawing.Size(18, 14)
        Me.PicAllClear1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicAllClear1_1.TabIndex = 621
        Me.PicAllClear1_1.TabStop = False
        Me.PicAllClear1_1.Visible = False
        '
        'PicBackEnd5_0_0
        '
        Me.PicBackEnd5_0_0.Location = New System.Drawing.Point(684, 423)
        Me.PicBackEnd5_0_0.Name = "PicBackEnd5_0_0"
        Me.PicBackEnd5_0_0.Size = New System.Drawing.Size(18, 14)
        Me.PicBackEnd5_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBackEnd5_0_0.TabIndex = 622
        Me.PicBackEnd5_0_0.TabStop = False
        Me.PicBackEnd5_0_0.Visible = False
        '
        'PicBackEnd5_0_1
        '
        Me.PicBackEnd5_0_1.Location = New System.Drawing.Point(708, 423)
        Me.PicBackEnd5_0_1.Name = "PicBackEnd5_0_1"
        Me.PicBackEnd5_0_1.Size = New System.Drawing.Size(17, 14)
        Me.PicBackEnd5_0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBackEnd5_0_1.TabIndex = 623
        Me.PicBackEnd5_0_1.TabStop = False
        Me.PicBackEnd5_0_1.Visible = False
        '
        'PicBackEnd5_0_2
        '
        Me.PicBackEnd5_0_2.Location = New System.Drawing.Point(731, 423)
        Me.PicBackEnd5_0_2.Name = "PicBackEnd5_0_2"
        Me.PicBackEnd5_0_2.Size = New System.Drawing.Size(17, 14)
        Me.PicBackEnd5_0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBackEnd5_0_2.TabIndex = 624
        Me.PicBackEnd5_0_2.TabStop = False
        Me.PicBackEnd5_0_2.Visible = False
        '
        'PicBackEnd5_0_3
        '
        Me.PicBackEnd5_0_3.Location = New System.Drawing.Point(754, 423)
        Me.PicBackEnd5_0_3.Name = "PicBackEnd5_0_3"
        Me.PicBackEnd5_0_3.Size = New System.Drawing.Size(18, 14)
        Me.PicBackEnd5_0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBackEnd5_0_3.TabIndex = 625
        Me.PicBackEnd5_0_3.TabStop = False
        Me.PicBackEnd5_0_3.Visible = False
        '
        'PicLayerCg14
        '
        Me.PicLayerCg14.Location = New System.Drawing.Point(778, 423)
        Me.PicLayerCg14.Name = "PicLayerCg14"
        Me.PicLayerCg14.Size = New System.Drawing.Size(21, 14)
        Me.PicLayerCg14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLayerCg14.TabIndex = 626
        Me.PicLayerCg14.TabStop = False
        Me.PicLayerCg14.Visible = False
        '
        'PicLayerImage1_1
        '
        Me.PicLayerImage1_1.Location = New System.Drawing.Point(0, 443)
        Me.PicLayerImage1_1.Name = "PicLayerImage1_1"
        Me.PicLayerImage1_1.Size = New System.Drawing.Size(18, 14)
        Me.PicLayerImage1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLayerImage1_1.TabIndex = 627
        Me.PicLayerImage1_1.TabStop = False
        Me.PicLayerImage1_1.Visible = False
        '
        'PicLayerCg15
        '
        Me.PicLayerCg15.Location = New System.Drawing.Point(24, 443)
        Me.PicLayerCg15.Name = "PicLayerCg15"
        Me.PicLayerCg15.Size = New System.Drawing.Size(18, 14)
        Me.PicLayerCg15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLayerCg15.TabIndex = 628
        Me.PicLayerCg15.TabStop = False
        Me.PicLayerCg15.Visible = False
        '
        'PicLayerCg16
        '
        Me.PicLayerCg16.Location = New System.Drawing.Point(48, 443)
        Me.PicLayerCg16.Name = "PicLayerCg16"
        Me.PicLayerCg16.Size = New System.Drawing.Size(17, 14)
        Me.PicLayerCg16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLayerCg16.TabIndex = 629
        Me.PicLayerCg16.TabStop = False
        Me.PicLayerCg16.Visible = False
        '
        'PicEndCg22
        '
        Me.PicEndCg22.Location = New System.Drawing.Point(71, 443)
        Me.PicEndCg22.Name = "PicEndCg22"
        Me.PicEndCg22.Size = New System.Drawing.Size(18, 14)
        Me.PicEndCg22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg22.TabIndex = 630
        Me.PicEndCg22.TabStop = False
        Me.PicEndCg22.Visible = False
        '
        'PicEndCg23
        '
        Me.PicEndCg23.Location = New System.Drawing.Point(95, 443)
        Me.PicEndCg23.Name = "PicEndCg23"
        Me.PicEndCg23.Size = New System.Drawing.Size(19, 14)
        Me.PicEndCg23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg23.TabIndex = 631
        Me.PicEndCg23.TabStop = False
        Me.PicEndCg23.Visible = False
        '
        'PicPlayText00
        '
        Me.PicPlayText00.Location = New System.Drawing.Point(120, 443)
        Me.PicPlayText00.Name = "PicPlayText00"
        Me.PicPlayText00.Size = New System.Drawing.Size(20, 14)
        Me.PicPlayText00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPlayText00.TabIndex = 632
        Me.PicPlayText00.TabStop = False
        Me.PicPlayText00.Visible = False
        '
        'PicStartText01
        '
        Me.PicStartText01.Location = New System.Drawing.Point(146, 443)
        Me.PicStartText01.Name = "PicStartText01"
        Me.PicStartText01.Size = New System.Drawing.Size(21, 14)
        Me.PicStartText01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStartText01.TabIndex = 633
        Me.PicStartText01.TabStop = False
        Me.PicStartText01.Visible = False
        '
        'PicPlayText01
        '
        Me.PicPlayText01.Location = New System.Drawing.Point(173, 443)
        Me.PicPlayText01.Name = "PicPlayText01"
        Me.PicPlayText01.Size = New System.Drawing.Size(20, 14)
        Me.PicPlayText01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPlayText01.TabIndex = 634
        Me.PicPlayText01.TabStop = False
        Me.PicPlayText01.Visible = False
        '
        'PicStartText00
        '
        Me.PicStartText00.Location = New System.Drawing.Point(199, 443)
        Me.PicStartText00.Name = "PicStartText00"
        Me.PicStartText00.Size = New System.Drawing.Size(19, 14)
        Me.PicStartText00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStartText00.TabIndex = 635
        Me.PicStartText00.TabStop = False
        Me.PicStartText00.Visible = False
        '
        'PicGoodLuck1_1
        '
        Me.PicGoodLuck1_1.Location = New System.Drawing.Point(224, 443)
        Me.PicGoodLuck1_1.Name = "PicGoodLuck1_1"
        Me.PicGoodLuck1_1.Size = New System.Drawing.Size(18, 14)
        Me.PicGoodLuck1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGoodLuck1_1.TabIndex = 636
        Me.PicGoodLuck1_1.TabStop = False
        Me.PicGoodLuck1_1.Visible = False
        '
        'PicEndCg1_1
        '
        Me.PicEndCg1_1.Location = New System.Drawing.Point(248, 443)
        Me.PicEndCg1_1.Name = "PicEndCg1_1"
        Me.PicEndCg1_1.Size = New System.Drawing.Size(19, 14)
        Me.PicEndCg1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg1_1.TabIndex = 637
        Me.PicEndCg1_1.TabStop = False
        Me.PicEndCg1_1.Visible = False
        '
        'PicTheEnd1_1
        '
        Me.PicTheEnd1_1.Location = New System.Drawing.Point(273, 443)
        Me.PicTheEnd1_1.Name = "PicTheEnd1_1"
        Me.PicTheEnd1_1.Size = New System.Drawing.Size(18, 14)
        Me.PicTheEnd1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTheEnd1_1.TabIndex = 638
        Me.PicTheEnd1_1.TabStop = False
        Me.PicTheEnd1_1.Visible = False
        '
        'PicThankYou1_1
        '
        Me.PicThankYou1_1.Location = New System.Drawing.Point(297, 443)
        Me.PicThankYou1_1.Name = "PicThankYou1_1"
        Me.PicThankYou1_1.Size = New System.Drawing.Size(19, 14)
        Me.PicThankYou1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicThankYou1_1.TabIndex = 639
        Me.PicThankYou1_1.TabStop = False
        Me.PicThankYou1_1.Visible = False
        '
        'PicEndText00
        '
        Me.PicEndText00.Location = New System.Drawing.Point(322, 443)
        Me.PicEndText00.Name = "PicEndText00"
        Me.PicEndText00.Size = New System.Drawing.Size(19, 14)
        Me.PicEndText00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndText00.TabIndex = 640
        Me.PicEndText00.TabStop = False
        Me.PicEndText00.Visible = False
        '
        'PicEndText01
        '
        Me.PicEndText01.Location = New System.Drawing.Point(347, 443)
        Me.PicEndText01.Name = "PicEndText01"
        Me.PicEndText01.Size = New System.Drawing.Size(19, 14)
        Me.PicEndText01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndText01.TabIndex = 641
        Me.PicEndText01.TabStop = False
        Me.PicEndText01.Visible = False
        '
        'PicStaffLineCg01
        '
        Me.PicStaffLineCg01.Location = New System.Drawing.Point(372, 443)
        Me.PicStaffLineCg01.Name = "PicStaffLineCg01"
        Me.PicStaffLineCg01.Size = New System.Drawing.Size(18, 14)
        Me.PicStaffLineCg01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStaffLineCg01.TabIndex = 642
        Me.PicStaffLineCg01.TabStop = False
        Me.PicStaffLineCg01.Visible = False
        '
        'PicStaffLineCg02
        '
        Me.PicStaffLineCg02.Location = New System.Drawing.Point(396, 443)
        Me.PicStaffLineCg02.Name = "PicStaffLineCg02"
        Me.PicStaffLineCg02.Size = New System.Drawing.Size(19, 14)
        Me.PicStaffLineCg02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStaffLineCg02.TabIndex = 643
        Me.PicStaffLineCg02.TabStop = False
        Me.PicStaffLineCg02.Visible = False
        '
        'PicStaffLineCg03
        '
        Me.PicStaffLineCg03.Location = New System.Drawing.Point(421, 443)
        Me.PicStaffLineCg03.Name = "PicStaffLineCg03"
        Me.PicStaffLineCg03.Size = New System.Drawing.Size(18, 14)
        Me.PicStaffLineCg03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStaffLineCg03.TabIndex = 644
        Me.PicStaffLineCg03.TabStop = False
        Me.PicStaffLineCg03.Visible = False
        '
        'PicScoreLineCg123
        '
        Me.PicScoreLineCg123.Location = New System.Drawing.Point(445, 443)
        Me.PicScoreLineCg123.Name = "PicScoreLineCg123"
        Me.PicScoreLineCg123.Size = New System.Drawing.Size(17, 14)
        Me.PicScoreLineCg123.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicScoreLineCg123.TabIndex = 645
        Me.PicScoreLineCg123.TabStop = False
        Me.PicScoreLineCg123.Visible = False
        '
        'PicLockPn1_1
        '
        Me.PicLockPn1_1.Location = New System.Drawing.Point(468, 443)
        Me.PicLockPn1_1.Name = "PicLockPn1_1"
        Me.PicLockPn1_1.Size = New System.Drawing.Size(18, 14)
        Me.PicLockPn1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLockPn1_1.TabIndex = 646
        Me.PicLockPn1_1.TabStop = False
        Me.PicLockPn1_1.Visible = False
        '
        'PicLockPn2_1
        '
        Me.PicLockPn2_1.Location = New System.Drawing.Point(492, 443)
        Me.PicLockPn2_1.Name = "PicLockPn2_1"
        Me.PicLockPn2_1.Size = New System.Drawing.Size(18, 14)
        Me.PicLockPn2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLockPn2_1.TabIndex = 647
        Me.PicLockPn2_1.TabStop = False
        Me.PicLockPn2_1.Visible = False
        '
        'PicLockPn3_1
        '
        Me.PicLockPn3_1.Location = New System.Drawing.Point(516, 443)
        Me.PicLockPn3_1.Name = "PicLockPn3_1"
        Me.PicLockPn3_1.Size = New System.Drawing.Size(19, 14)
        Me.PicLockPn3_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLockPn3_1.TabIndex = 648
        Me.PicLockPn3_1.TabStop = False
        Me.PicLockPn3_1.Visible = False
        '
        'PicPlayText02
        '
        Me.PicPlayText02.Location = New System.Drawing.Point(541, 443)
        Me.PicPlayText02.Name = "PicPlayText02"
        Me.PicPlayText02.Size = New System.Drawing.Size(20, 14)
        Me.PicPlayText02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPlayText02.TabIndex = 649
        Me.PicPlayText02.TabStop = False
        Me.PicPlayText02.Visible = False
        '
        'PicJikiSelect04
        '
        Me.PicJikiSelect04.Location = New System.Drawing.Point(567, 443)
        Me.PicJikiSelect04.Name = "PicJikiSelect04"
        Me.PicJikiSelect04.Size = New System.Drawing.Size(18, 14)
        Me.PicJikiSelect04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJikiSelect04.TabIndex = 650
        Me.PicJikiSelect04.TabStop = False
        Me.PicJikiSelect04.Visible = False
        '
        'PicJikiSelect05
        '
        Me.PicJikiSelect05.Location = New System.Drawing.Point(591, 443)
        Me.PicJikiSelect05.Name = "PicJikiSelect05"
        Me.PicJikiSelect05.Size = New System.Drawing.Size(17, 14)
        Me.PicJikiSelect05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJikiSelect05.TabIndex = 651
        Me.PicJikiSelect05.TabStop = False
        Me.PicJikiSelect05.Visible = False
        '
        'PicEndCg24
        '
        Me.PicEndCg24.Location = New System.Drawing.Point(614, 443)
        Me.PicEndCg24.Name = "PicEndCg24"
        Me.PicEndCg24.Size = New System.Drawing.Size(17, 14)
        Me.PicEndCg24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg24.TabIndex = 652
        Me.PicEndCg24.TabStop = False
        Me.PicEndCg24.Visible = False
        '
        'PicEndCg25
        '
        Me.PicEndCg25.Location = New System.Drawing.Point(637, 443)
        Me.PicEndCg25.Name = "PicEndCg25"
        Me.PicEndCg25.Size = New System.Drawing.Size(17, 14)
        Me.PicEndCg25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg25.TabIndex = 653
        Me.PicEndCg25.TabStop = False
        Me.PicEndCg25.Visible = False
        '
        'PicEndCg26
        '
        Me.PicEndCg26.Location = New System.Drawing.Point(660, 443)
        Me.PicEndCg26.Name = "PicEndCg26"
        Me.PicEndCg26.Size = New System.Drawing.Size(18, 14)
        Me.PicEndCg26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg26.TabIndex = 654
        Me.PicEndCg26.TabStop = False
        Me.PicEndCg26.Visible = False
        '
        'PicGameOver1_1_1
        '
        Me.PicGameOver1_1_1.Location = New System.Drawing.Point(684, 443)
        Me.PicGameOver1_1_1.Name = "PicGameOver1_1_1"
        Me.PicGameOver1_1_1.Size = New System.Drawing.Size(18, 14)
        Me.PicGameOver1_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGameOver1_1_1.TabIndex = 655
        Me.PicGameOver1_1_1.TabStop = False
        Me.PicGameOver1_1_1.Visible = False
        '
        'PicGameOver2_1_1
        '
        Me.PicGameOver2_1_1.Location = New System.Drawing.Point(708, 443)
        Me.PicGameOver2_1_1.Name = "PicGameOver2_1_1"
        Me.PicGameOver2_1_1.Size = New System.Drawing.Size(17, 14)
        Me.PicGameOver2_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGameOver2_1_1.TabIndex = 656
        Me.PicGameOver2_1_1.TabStop = False
        Me.PicGameOver2_1_1.Visible = False
        '
        'PicGameOver3_1_1
        '
        Me.PicGameOver3_1_1.Location = New System.Drawing.Point(731, 443)
        Me.PicGameOver3_1_1.Name = "PicGameOver3_1_1"
        Me.PicGameOver3_1_1.Size = New System.Drawing.Size(17, 14)
        Me.PicGameOver3_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGameOver3_1_1.TabIndex = 657
        Me.PicGameOver3_1_1.TabStop = False
        Me.PicGameOver3_1_1.Visible = False
        '
        'PicJikiSuu123
        '
        Me.PicJikiSuu123.Location = New System.Drawing.Point(754, 443)
        Me.PicJikiSuu123.Name = "PicJikiSuu123"
        Me.PicJikiSuu123.Size = New System.Drawing.Size(18, 14)
        Me.PicJikiSuu123.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJikiSuu123.TabIndex = 658
        Me.PicJikiSuu123.TabStop = False
        Me.PicJikiSuu123.Visible = False
        '
        'PicGage0_1
        '
        Me.PicGage0_1.Location = New System.Drawing.Point(778, 443)
        Me.PicGage0_1.Name = "PicGage0_1"
        Me.PicGage0_1.Size = New System.Drawing.Size(21, 14)
        Me.PicGage0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGage0_1.TabIndex = 659
        Me.PicGage0_1.TabStop = False
        Me.PicGage0_1.Visible = False
        '
        'PicGage0_2
        '
        Me.PicGage0_2.Location = New System.Drawing.Point(0, 463)
        Me.PicGage0_2.Name = "PicGage0_2"
        Me.PicGage0_2.Size = New System.Drawing.Size(18, 14)
        Me.PicGage0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGage0_2.TabIndex = 660
        Me.PicGage0_2.TabStop = False
        Me.PicGage0_2.Visible = False
        '
        'PicGage0_3
        '
        Me.PicGage0_3.Location = New System.Drawing.Point(24, 463)
        Me.PicGage0_3.Name = "PicGage0_3"
        Me.PicGage0_3.Size = New System.Drawing.Size(18, 14)
        Me.PicGage0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGage0_3.TabIndex = 661
        Me.PicGage0_3.TabStop = False
        Me.PicGage0_3.Visible = False
        '
        'PicGage0_4
        '
        Me.PicGage0_4.Location = New System.Drawing.Point(48, 463)
        Me.PicGage0_4.Name = "PicGage0_4"
        Me.PicGage0_4.Size = New System.Drawing.Size(17, 14)
        Me.PicGage0_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGage0_4.TabIndex = 662
        Me.PicGage0_4.TabStop = False
        Me.PicGage0_4.Visible = False
        '
        'PicGage2_1
        '
        Me.PicGage2_1.Location = New System.Drawing.Point(71, 463)
        Me.PicGage2_1.Name = "PicGage2_1"
        Me.PicGage2_1.Size = New System.Drawing.Size(18, 14)
        Me.PicGage2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGage2_1.TabIndex = 663
        Me.PicGage2_1.TabStop = False
        Me.PicGage2_1.Visible = False
        '
        'PicGage2_2
        '
        Me.PicGage2_2.Location = New System.Drawing.Point(95, 463)
        Me.PicGage2_2.Name = "PicGage2_2"
        Me.PicGage2_2.Size = New System.Drawing.Size(19, 14)
        Me.PicGage2_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGage2_2.TabIndex = 664
        Me.PicGage2_2.TabStop = False
        Me.PicGage2_2.Visible = False
        '
        'PicGage2_3
        '
        Me.PicGage2_3.Location = New System.Drawing.Point(120, 463)
        Me.PicGage2_3.Name = "PicGage2_3"
        Me.PicGage2_3.Size = New System.Drawing.Size(20, 14)
        Me.PicGage2_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGage2_3.TabIndex = 665
        Me.PicGage2_3.TabStop = False
        Me.PicGage2_3.Visible = False
        '
        'PicGage2_4
        '
        Me.PicGage2_4.Location = New System.Drawing.Point(146, 463)
        Me.PicGage2_4.Name = "PicGage2_4"
        Me.PicGage2_4.Size = New System.Drawing.Size(21, 14)
        Me.PicGage2_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGage2_4.TabIndex = 666
        Me.PicGage2_4.TabStop = False
        Me.PicGage2_4.Visible = False
        '
        'PicGage1_1
        '
        Me.PicGage1_1.Location = New System.Drawing.Point(173, 463)
        Me.PicGage1_1.Name = "PicGage1_1"
        Me.PicGage1_1.Size = New System.Drawing.Size(20, 14)
        Me.PicGage1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGage1_1.TabIndex = 667
        Me.PicGage1_1.TabStop = False
        Me.PicGage1_1.Visible = False
        '
        'PicGage1_2
        '
        Me.PicGage1_2.Location = New System.Drawing.Point(199, 463)
        Me.PicGage1_2.Name = "PicGage1_2"
        Me.PicGage1_2.Size = New System.Drawing.Size(19, 14)
        Me.PicGage1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGage1_2.TabIndex = 668
        Me.PicGage1_2.TabStop = False
        Me.PicGage1_2.Visible = False
        '
        'PicGage1_3
        '
        Me.PicGage1_3.Location = New System.Drawing.Point(224, 463)
        Me.PicGage1_3.Name = "PicGage1_3"
        Me.PicGage1_3.Size = New System.Drawing.Size(18, 14)
        Me.PicGage1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGage1_3.TabIndex = 669
        Me.PicGage1_3.TabStop = False
        Me.PicGage1_3.Visible = False
        '
        'PicGage1_4
        '
        Me.PicGage1_4.Location = New System.Drawing.Point(248, 463)
        Me.PicGage1_4.Name = "PicGage1_4"
        Me.PicGage1_4.Size = New System.Drawing.Size(19, 14)
        Me.PicGage1_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGage1_4.TabIndex = 670
        Me.PicGage1_4.TabStop = False
        Me.PicGage1_4.Visible = False
        '
        'PicCdCg01s
        '
        Me.PicCdCg01s.Location = New System.Drawing.Point(0, 483)
        Me.PicCdCg01s.Name = "PicCdCg01s"
        Me.PicCdCg01s.Size = New System.Drawing.Size(18, 14)
        Me.PicCdCg01s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg01s.TabIndex = 671
        Me.PicCdCg01s.TabStop = False
        Me.PicCdCg01s.Visible = False
        '
        'PicCdCg02s
        '
        Me.PicCdCg02s.Location = New System.Drawing.Point(24, 483)
        Me.PicCdCg02s.Name = "PicCdCg02s"
        Me.PicCdCg02s.Size = New System.Drawing.Size(18, 14)
        Me.PicCdCg02s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg02s.TabIndex = 672
        Me.PicCdCg02s.TabStop = False
        Me.PicCdCg02s.Visible = False
        '
        'PicCdCg03s
        '
        Me.PicCdCg03s.Location = New System.Drawing.Point(48, 483)
        Me.PicCdCg03s.Name = "PicCdCg03s"
        Me.PicCdCg03s.Size = New System.Drawing.Size(17, 14)
        Me.PicCdCg03s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg03s.TabIndex = 673
        Me.PicCdCg03s.TabStop = False
        Me.PicCdCg03s.Visible = False
        '
        'PicCdCg04s
        '
        Me.PicCdCg04s.Location = New System.Drawing.Point(71, 483)
        Me.PicCdCg04s.Name = "PicCdCg04s"
        Me.PicCdCg04s.Size = New System.Drawing.Size(18, 14)
        Me.PicCdCg04s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg04s.TabIndex = 674
        Me.PicCdCg04s.TabStop = False
        Me.PicCdCg04s.Visible = False
        '
        'PicCdCg00s
        '
        Me.PicCdCg00s.Location = New System.Drawing.Point(778, 463)
        Me.PicCdCg00s.Name = "PicCdCg00s"
        Me.PicCdCg00s.Size = New System.Drawing.Size(21, 14)
        Me.PicCdCg00s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg00s.TabIndex = 675
        Me.PicCdCg00s.TabStop = False
        Me.PicCdCg00s.Visible = False
        '
        'PicCdCg05s
        '
        Me.PicCdCg05s.Location = New System.Drawing.Point(95, 483)
        Me.PicCdCg05s.Name = "PicCdCg05s"
        Me.PicCdCg05s.Size = New System.Drawing.Size(19, 14)
        Me.PicCdCg05s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg05s.TabIndex = 676
        Me.PicCdCg05s.TabStop = False
        Me.PicCdCg05s.Visible = False
        '
        'PicCdCg06s
        '
        Me.PicCdCg06s.Location = New System.Drawing.Point(120, 483)
        Me.PicCdCg06s.Name = "PicCdCg06s"
        Me.PicCdCg06s.Size = New System.Drawing.Size(20, 14)
        Me.PicCdCg06s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg06s.TabIndex = 677
        Me.PicCdCg06s.TabStop = False
        Me.PicCdCg06s.Visible = False
        '
        'PicCdCg07s
        '
        Me.PicCdCg07s.Location = New System.Drawing.Point(146, 483)
        Me.PicCdCg07s.Name = "PicCdCg07s"
        Me.PicCdCg07s.Size = New System.Drawing.Size(21, 14)
        Me.PicCdCg07s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg07s.TabIndex = 678
        Me.PicCdCg07s.TabStop = False
        Me.PicCdCg07s.Visible = False
        '
        'PicCdCg08s
        '
        Me.PicCdCg08s.Location = New System.Drawing.Point(173, 483)
        Me.PicCdCg08s.Name = "PicCdCg08s"
        Me.PicCdCg08s.Size = New System.Drawing.Size(20, 14)
        Me.PicCdCg08s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg08s.TabIndex = 679
        Me.PicCdCg08s.TabStop = False
        Me.PicCdCg08s.Visible = False
        '
        'PicCdCg09s
        '
        Me.PicCdCg09s.Location = New System.Drawing.Point(199, 483)
        Me.PicCdCg09s.Name = "PicCdCg09s"
        Me.PicCdCg09s.Size = New System.Drawing.Size(19, 14)
        Me.PicCdCg09s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg09s.TabIndex = 680
        Me.PicCdCg09s.TabStop = False
        Me.PicCdCg09s.Visible = False
        '
        'PicCdCg10s
        '
        Me.PicCdCg10s.Location = New System.Drawing.Point(224, 483)
        Me.PicCdCg10s.Name = "PicCdCg10s"
        Me.PicCdCg10s.Size = New System.Drawing.Size(18, 14)
        Me.PicCdCg10s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg10s.TabIndex = 681
        Me.PicCdCg10s.TabStop = False
        Me.PicCdCg10s.Visible = False
        '
        'PicCdCg11s
        '
        Me.PicCdCg11s.Location = New System.Drawing.Point(248, 483)
        Me.PicCdCg11s.Name = "PicCdCg11s"
        Me.PicCdCg11s.Size = New System.Drawing.Size(19, 14)
        Me.PicCdCg11s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg11s.TabIndex = 682
        Me.PicCdCg11s.TabStop = False
        Me.PicCdCg11s.Visible = False
        '
        'PicCdCg12s
        '
        Me.PicCdCg12s.Location = New System.Drawing.Point(273, 483)
        Me.PicCdCg12s.Name = "PicCdCg12s"
        Me.PicCdCg12s.Size = New System.Drawing.Size(18, 14)
        Me.PicCdCg12s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg12s.TabIndex = 683
        Me.PicCdCg12s.TabStop = False
        Me.PicCdCg12s.Visible = False
        '
        'PicCdCg13s
        '
        Me.PicCdCg13s.Location = New System.Drawing.Point(297, 483)
        Me.PicCdCg13s.Name = "PicCdCg13s"
        Me.PicCdCg13s.Size = New System.Drawing.Size(19, 14)
        Me.PicCdCg13s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg13s.TabIndex = 684
        Me.PicCdCg13s.TabStop = False
        Me.PicCdCg13s.Visible = False
        '
        'PicCdCg14s
        '
        Me.PicCdCg14s.Location = New System.Drawing.Point(322, 483)
        Me.PicCdCg14s.Name = "PicCdCg14s"
        Me.PicCdCg14s.Size = New System.Drawing.Size(19, 14)
        Me.PicCdCg14s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg14s.TabIndex = 685
        Me.PicCdCg14s.TabStop = False
        Me.PicCdCg14s.Visible = False
        '
        'PicCdCg15s
        '
        Me.PicCdCg15s.Location = New System.Drawing.Point(347, 483)
        Me.PicCdCg15s.Name = "PicCdCg15s"
        Me.PicCdCg15s.Size = New System.Drawing.Size(19, 14)
        Me.PicCdCg15s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg15s.TabIndex = 686
        Me.PicCdCg15s.TabStop = False
        Me.PicCdCg15s.Visible = False
        '
        'PicCdCg16s
        '
        Me.PicCdCg16s.Location = New System.Drawing.Point(372, 483)
        Me.PicCdCg16s.Name = "PicCdCg16s"
        Me.PicCdCg16s.Size = New System.Drawing.Size(18, 14)
        Me.PicCdCg16s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg16s.TabIndex = 687
        Me.PicCdCg16s.TabStop = False
        Me.PicCdCg16s.Visible = False
        '
        'PicCdCg17s
        '
        Me.PicCdCg17s.Location = New System.Drawing.Point(396, 483)
        Me.PicCdCg17s.Name = "PicCdCg17s"
        Me.PicCdCg17s.Size = New System.Drawing.Size(19, 14)
        Me.PicCdCg17s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg17s.TabIndex = 688
        Me.PicCdCg17s.TabStop = False
        Me.PicCdCg17s.Visible = False
        '
        'PicCdCg18s
        '
        Me.PicCdCg18s.Location = New System.Drawing.Point(421, 483)
        Me.PicCdCg18s.Name = "PicCdCg18s"
        Me.PicCdCg18s.Size = New System.Drawing.Size(18, 14)
        Me.PicCdCg18s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg18s.TabIndex = 689
        Me.PicCdCg18s.TabStop = False
        Me.PicCdCg18s.Visible = False
        '
        'PicCdCg19s
        '
        Me.PicCdCg19s.Location = New System.Drawing.Point(445, 483)
        Me.PicCdCg19s.Name = "PicCdCg19s"
        Me.PicCdCg19s.Size = New System.Drawing.Size(17, 14)
        Me.PicCdCg19s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg19s.TabIndex = 690
        Me.PicCdCg19s.TabStop = False
        Me.PicCdCg19s.Visible = False
        '
        'PicCdCg20s
        '
        Me.PicCdCg20s.Location = New System.Drawing.Point(468, 483)
        Me.PicCdCg20s.Name = "PicCdCg20s"
        Me.PicCdCg20s.Size = New System.Drawing.Size(18, 14)
        Me.PicCdCg20s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg20s.TabIndex = 691
        Me.PicCdCg20s.TabStop = False
        Me.PicCdCg20s.Visible = False
        '
        'PicCdCg21s
        '
        Me.PicCdCg21s.Location = New System.Drawing.Point(492, 483)
        Me.PicCdCg21s.Name = "PicCdCg21s"
        Me.PicCdCg21s.Size = New System.Drawing.Size(18, 14)
        Me.PicCdCg21s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg21s.TabIndex = 692
        Me.PicCdCg21s.TabStop = False
        Me.PicCdCg21s.Visible = False
        '
        'PicCdCg22s
        '
        Me.PicCdCg22s.Location = New System.Drawing.Point(516, 483)
        Me.PicCdCg22s.Name = "PicCdCg22s"
        Me.PicCdCg22s.Size = New System.Drawing.Size(19, 14)
        Me.PicCdCg22s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg22s.TabIndex = 693
        Me.PicCdCg22s.TabStop = False
        Me.PicCdCg22s.Visible = False
        '
        'PicCdCg23s
        '
        Me.PicCdCg23s.Location = New System.Drawing.Point(541, 483)
        Me.PicCdCg23s.Name = "PicCdCg23s"
        Me.PicCdCg23s.Size = New System.Drawing.Size(20, 14)
        Me.PicCdCg23s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg23s.TabIndex = 694
        Me.PicCdCg23s.TabStop = False
        Me.PicCdCg23s.Visible = False
        '
        'PicCdCg24s
        '
        Me.PicCdCg24s.Location = New System.Drawing.Point(567, 483)
        Me.PicCdCg24s.Name = "PicCdCg24s"
        Me.PicCdCg24s.Size = New System.Drawing.Size(18, 14)
        Me.PicCdCg24s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg24s.TabIndex = 695
        Me.PicCdCg24s.TabStop = False
        Me.PicCdCg24s.Visible = False
        '
        'PicCdCg25s
        '
        Me.PicCdCg25s.Location = New System.Drawing.Point(591, 483)
        Me.PicCdCg25s.Name = "PicCdCg25s"
        Me.PicCdCg25s.Size = New System.Drawing.Size(17, 14)
        Me.PicCdCg25s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg25s.TabIndex = 696
        Me.PicCdCg25s.TabStop = False
        Me.PicCdCg25s.Visible = False
        '
        'PicCdCg26s
        '
        Me.PicCdCg26s.Location = New System.Drawing.Point(614, 483)
        Me.PicCdCg26s.Name = "PicCdCg26s"
        Me.PicCdCg26s.Size = New System.Drawing.Size(17, 14)
        Me.PicCdCg26s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg26s.TabIndex = 697
        Me.PicCdCg26s.TabStop = False
        Me.PicCdCg26s.Visible = False
        '
        'PicCdCg27s
        '
        Me.PicCdCg27s.Location = New System.Drawing.Point(637, 483)
        Me.PicCdCg27s.Name = "PicCdCg27s"
        Me.PicCdCg27s.Size = New System.Drawing.Size(17, 14)
        Me.PicCdCg27s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg27s.TabIndex = 698
        Me.PicCdCg27s.TabStop = False
        Me.PicCdCg27s.Visible = False
        '
        'PicCdCg28s
        '
        Me.PicCdCg28s.Location = New System.Drawing.Point(660, 483)
        Me.PicCdCg28s.Name = "PicCdCg28s"
        Me.PicCdCg28s.Size = New System.Drawing.Size(18, 14)
        Me.PicCdCg28s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg28s.TabIndex = 699
        Me.PicCdCg28s.TabStop = False
        Me.PicCdCg28s.Visible = False
        '
        'PicCdCg29s
        '
        Me.PicCdCg29s.Location = New System.Drawing.Point(684, 483)
        Me.PicCdCg29s.Name = "PicCdCg29s"
        Me.PicCdCg29s.Size = New System.Drawing.Size(18, 14)
        Me.PicCdCg29s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg29s.TabIndex = 700
        Me.PicCdCg29s.TabStop = False
        Me.PicCdCg29s.Visible = False
        '
        'PicCdCg30s
        '
        Me.PicCdCg30s.Location = New System.Drawing.Point(708, 483)
        Me.PicCdCg30s.Name = "PicCdCg30s"
        Me.PicCdCg30s.Size = New System.Drawing.Size(17, 14)
        Me.PicCdCg30s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg30s.TabIndex = 701
        Me.PicCdCg30s.TabStop = False
        Me.PicCdCg30s.Visible = False
        '
        'PicCdCg31s
        '
        Me.PicCdCg31s.Location = New System.Drawing.Point(731, 483)
        Me.PicCdCg31s.Name = "PicCdCg31s"
        Me.PicCdCg31s.Size = New System.Drawing.Size(17, 14)
        Me.PicCdCg31s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg31s.TabIndex = 702
        Me.PicCdCg31s.TabStop = False
        Me.PicCdCg31s.Visible = False
        '
        'PicCdCg32s
        '
        Me.PicCdCg32s.Location = New System.Drawing.Point(754, 483)
        Me.PicCdCg32s.Name = "PicCdCg32s"
        Me.PicCdCg32s.Size = New System.Drawing.Size(18, 14)
        Me.PicCdCg32s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg32s.TabIndex = 703
        Me.PicCdCg32s.TabStop = False
        Me.PicCdCg32s.Visible = False
        '
        'PicCdCg33s
        '
        Me.PicCdCg33s.Location = New System.Drawing.Point(778, 483)
        Me.PicCdCg33s.Name = "PicCdCg33s"
        Me.PicCdCg33s.Size = New System.Drawing.Size(21, 14)
        Me.PicCdCg33s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg33s.TabIndex = 704
        Me.PicCdCg33s.TabStop = False
        Me.PicCdCg33s.Visible = False
        '
        'PicCdCg34s
        '
        Me.PicCdCg34s.Location = New System.Drawing.Point(0, 503)
        Me.PicCdCg34s.Name = "PicCdCg34s"
        Me.PicCdCg34s.Size = New System.Drawing.Size(18, 15)
        Me.PicCdCg34s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg34s.TabIndex = 705
        Me.PicCdCg34s.TabStop = False
        Me.PicCdCg34s.Visible = False
        '
        'PicCdCg35s
        '
        Me.PicCdCg35s.Location = New System.Drawing.Point(24, 503)
        Me.PicCdCg35s.Name = "PicCdCg35s"
        Me.PicCdCg35s.Size = New System.Drawing.Size(18, 15)
        Me.PicCdCg35s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg35s.TabIndex = 706
        Me.PicCdCg35s.TabStop = False
        Me.PicCdCg35s.Visible = False
        '
        'PicCdCg36s
        '
        Me.PicCdCg36s.Location = New System.Drawing.Point(48, 503)
        Me.PicCdCg36s.Name = "PicCdCg36s"
        Me.PicCdCg36s.Size = New System.Drawing.Size(17, 15)
        Me.PicCdCg36s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg36s.TabIndex = 707
        Me.PicCdCg36s.TabStop = False
        Me.PicCdCg36s.Visible = False
        '
    End Sub

End Class
