Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        '
        'PicKtk2_6_Val01
        '
        Me.PicKtk2_6_Val01.Location = New System.Drawing.Point(421, 276)
        Me.PicKtk2_6_Val01.Name = "PicKtk2_6_Val01"
        Me.PicKtk2_6_Val01.Size = New System.Drawing.Size(18, 16)
        Me.PicKtk2_6_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtk2_6_Val01.TabIndex = 380
        Me.PicKtk2_6_Val01.TabStop = False
        Me.PicKtk2_6_Val01.Visible = False
        '
        'PicKtk2_5_Val01
        '
        Me.PicKtk2_5_Val01.Location = New System.Drawing.Point(445, 276)
        Me.PicKtk2_5_Val01.Name = "PicKtk2_5_Val01"
        Me.PicKtk2_5_Val01.Size = New System.Drawing.Size(17, 16)
        Me.PicKtk2_5_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtk2_5_Val01.TabIndex = 381
        Me.PicKtk2_5_Val01.TabStop = False
        Me.PicKtk2_5_Val01.Visible = False
        '
        'PicSt4_Ktf0_0
        '
        Me.PicSt4_Ktf0_0.Location = New System.Drawing.Point(468, 276)
        Me.PicSt4_Ktf0_0.Name = "PicSt4_Ktf0_0"
        Me.PicSt4_Ktf0_0.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Ktf0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf0_0.TabIndex = 382
        Me.PicSt4_Ktf0_0.TabStop = False
        Me.PicSt4_Ktf0_0.Visible = False
        '
        'PicSt4_Ktf0_1
        '
        Me.PicSt4_Ktf0_1.Location = New System.Drawing.Point(492, 276)
        Me.PicSt4_Ktf0_1.Name = "PicSt4_Ktf0_1"
        Me.PicSt4_Ktf0_1.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Ktf0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf0_1.TabIndex = 383
        Me.PicSt4_Ktf0_1.TabStop = False
        Me.PicSt4_Ktf0_1.Visible = False
        '
        'PicSt4_Ktf0_2
        '
        Me.PicSt4_Ktf0_2.Location = New System.Drawing.Point(516, 276)
        Me.PicSt4_Ktf0_2.Name = "PicSt4_Ktf0_2"
        Me.PicSt4_Ktf0_2.Size = New System.Drawing.Size(19, 16)
        Me.PicSt4_Ktf0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf0_2.TabIndex = 384
        Me.PicSt4_Ktf0_2.TabStop = False
        Me.PicSt4_Ktf0_2.Visible = False
        '
        'PicSt4_Ktf0_3
        '
        Me.PicSt4_Ktf0_3.Location = New System.Drawing.Point(541, 276)
        Me.PicSt4_Ktf0_3.Name = "PicSt4_Ktf0_3"
        Me.PicSt4_Ktf0_3.Size = New System.Drawing.Size(20, 16)
        Me.PicSt4_Ktf0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf0_3.TabIndex = 385
        Me.PicSt4_Ktf0_3.TabStop = False
        Me.PicSt4_Ktf0_3.Visible = False
        '
        'PicSt4_Ktf0_4
        '
        Me.PicSt4_Ktf0_4.Location = New System.Drawing.Point(567, 276)
        Me.PicSt4_Ktf0_4.Name = "PicSt4_Ktf0_4"
        Me.PicSt4_Ktf0_4.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Ktf0_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf0_4.TabIndex = 386
        Me.PicSt4_Ktf0_4.TabStop = False
        Me.PicSt4_Ktf0_4.Visible = False
        '
        'PicSt4_Ktf0_5
        '
        Me.PicSt4_Ktf0_5.Location = New System.Drawing.Point(591, 276)
        Me.PicSt4_Ktf0_5.Name = "PicSt4_Ktf0_5"
        Me.PicSt4_Ktf0_5.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Ktf0_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf0_5.TabIndex = 387
        Me.PicSt4_Ktf0_5.TabStop = False
        Me.PicSt4_Ktf0_5.Visible = False
        '
        'PicSt4_Ktf0_6
        '
        Me.PicSt4_Ktf0_6.Location = New System.Drawing.Point(614, 276)
        Me.PicSt4_Ktf0_6.Name = "PicSt4_Ktf0_6"
        Me.PicSt4_Ktf0_6.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Ktf0_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf0_6.TabIndex = 388
        Me.PicSt4_Ktf0_6.TabStop = False
        Me.PicSt4_Ktf0_6.Visible = False
        '
        'PicSt4_Ktf0_2_Bkf01
        '
        Me.PicSt4_Ktf0_2_Bkf01.Location = New System.Drawing.Point(637, 276)
        Me.PicSt4_Ktf0_2_Bkf01.Name = "PicSt4_Ktf0_2_Bkf01"
        Me.PicSt4_Ktf0_2_Bkf01.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Ktf0_2_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf0_2_Bkf01.TabIndex = 389
        Me.PicSt4_Ktf0_2_Bkf01.TabStop = False
        Me.PicSt4_Ktf0_2_Bkf01.Visible = False
        '
        'PicSt4_Ktf0_4_Val01
        '
        Me.PicSt4_Ktf0_4_Val01.Location = New System.Drawing.Point(660, 276)
        Me.PicSt4_Ktf0_4_Val01.Name = "PicSt4_Ktf0_4_Val01"
        Me.PicSt4_Ktf0_4_Val01.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Ktf0_4_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf0_4_Val01.TabIndex = 390
        Me.PicSt4_Ktf0_4_Val01.TabStop = False
        Me.PicSt4_Ktf0_4_Val01.Visible = False
        '
        'PicSt4_Ktf0_3_Val01
        '
        Me.PicSt4_Ktf0_3_Val01.Location = New System.Drawing.Point(684, 276)
        Me.PicSt4_Ktf0_3_Val01.Name = "PicSt4_Ktf0_3_Val01"
        Me.PicSt4_Ktf0_3_Val01.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Ktf0_3_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf0_3_Val01.TabIndex = 391
        Me.PicSt4_Ktf0_3_Val01.TabStop = False
        Me.PicSt4_Ktf0_3_Val01.Visible = False
        '
        'PicSt4_Ktf0_3_Val03
        '
        Me.PicSt4_Ktf0_3_Val03.Location = New System.Drawing.Point(708, 276)
        Me.PicSt4_Ktf0_3_Val03.Name = "PicSt4_Ktf0_3_Val03"
        Me.PicSt4_Ktf0_3_Val03.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Ktf0_3_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf0_3_Val03.TabIndex = 392
        Me.PicSt4_Ktf0_3_Val03.TabStop = False
        Me.PicSt4_Ktf0_3_Val03.Visible = False
        '
        'PicSt4_Ktf0_2_Val01
        '
        Me.PicSt4_Ktf0_2_Val01.Location = New System.Drawing.Point(731, 276)
        Me.PicSt4_Ktf0_2_Val01.Name = "PicSt4_Ktf0_2_Val01"
        Me.PicSt4_Ktf0_2_Val01.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Ktf0_2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf0_2_Val01.TabIndex = 393
        Me.PicSt4_Ktf0_2_Val01.TabStop = False
        Me.PicSt4_Ktf0_2_Val01.Visible = False
        '
        'PicSt4_Ktf0_3_Val02
        '
        Me.PicSt4_Ktf0_3_Val02.Location = New System.Drawing.Point(754, 276)
        Me.PicSt4_Ktf0_3_Val02.Name = "PicSt4_Ktf0_3_Val02"
        Me.PicSt4_Ktf0_3_Val02.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Ktf0_3_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf0_3_Val02.TabIndex = 394
        Me.PicSt4_Ktf0_3_Val02.TabStop = False
        Me.PicSt4_Ktf0_3_Val02.Visible = False
        '
        'PicSt4_Ktf1_0
        '
        Me.PicSt4_Ktf1_0.Location = New System.Drawing.Point(778, 277)
        Me.PicSt4_Ktf1_0.Name = "PicSt4_Ktf1_0"
        Me.PicSt4_Ktf1_0.Size = New System.Drawing.Size(21, 15)
        Me.PicSt4_Ktf1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf1_0.TabIndex = 395
        Me.PicSt4_Ktf1_0.TabStop = False
        Me.PicSt4_Ktf1_0.Visible = False
        '
        'PicSt4_Ktf1_1
        '
        Me.PicSt4_Ktf1_1.Location = New System.Drawing.Point(0, 298)
        Me.PicSt4_Ktf1_1.Name = "PicSt4_Ktf1_1"
        Me.PicSt4_Ktf1_1.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Ktf1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf1_1.TabIndex = 396
        Me.PicSt4_Ktf1_1.TabStop = False
        Me.PicSt4_Ktf1_1.Visible = False
        '
        'PicSt4_Ktf1_2
        '
        Me.PicSt4_Ktf1_2.Location = New System.Drawing.Point(24, 298)
        Me.PicSt4_Ktf1_2.Name = "PicSt4_Ktf1_2"
        Me.PicSt4_Ktf1_2.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Ktf1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf1_2.TabIndex = 397
        Me.PicSt4_Ktf1_2.TabStop = False
        Me.PicSt4_Ktf1_2.Visible = False
        '
        'PicSt4_Ktf1_3
        '
        Me.PicSt4_Ktf1_3.Location = New System.Drawing.Point(48, 298)
        Me.PicSt4_Ktf1_3.Name = "PicSt4_Ktf1_3"
        Me.PicSt4_Ktf1_3.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Ktf1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf1_3.TabIndex = 398
        Me.PicSt4_Ktf1_3.TabStop = False
        Me.PicSt4_Ktf1_3.Visible = False
        '
        'PicSt4_Ktf1_4
        '
        Me.PicSt4_Ktf1_4.Location = New System.Drawing.Point(71, 298)
        Me.PicSt4_Ktf1_4.Name = "PicSt4_Ktf1_4"
        Me.PicSt4_Ktf1_4.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Ktf1_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf1_4.TabIndex = 399
        Me.PicSt4_Ktf1_4.TabStop = False
        Me.PicSt4_Ktf1_4.Visible = False
        '
        'PicSt4_Ktf1_5
        '
        Me.PicSt4_Ktf1_5.Location = New System.Drawing.Point(95, 298)
        Me.PicSt4_Ktf1_5.Name = "PicSt4_Ktf1_5"
        Me.PicSt4_Ktf1_5.Size = New System.Drawing.Size(19, 16)
        Me.PicSt4_Ktf1_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf1_5.TabIndex = 400
        Me.PicSt4_Ktf1_5.TabStop = False
        Me.PicSt4_Ktf1_5.Visible = False
        '
        'PicSt4_Ktf1_6
        '
        Me.PicSt4_Ktf1_6.Location = New System.Drawing.Point(120, 298)
        Me.PicSt4_Ktf1_6.Name = "PicSt4_Ktf1_6"
        Me.PicSt4_Ktf1_6.Size = New System.Drawing.Size(20, 16)
        Me.PicSt4_Ktf1_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf1_6.TabIndex = 401
        Me.PicSt4_Ktf1_6.TabStop = False
        Me.PicSt4_Ktf1_6.Visible = False
        '
        'PicSt4_Ktf1_7
        '
        Me.PicSt4_Ktf1_7.Location = New System.Drawing.Point(146, 298)
        Me.PicSt4_Ktf1_7.Name = "PicSt4_Ktf1_7"
        Me.PicSt4_Ktf1_7.Size = New System.Drawing.Size(21, 16)
        Me.PicSt4_Ktf1_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf1_7.TabIndex = 402
        Me.PicSt4_Ktf1_7.TabStop = False
        Me.PicSt4_Ktf1_7.Visible = False
        '
        'PicSt4_Ktf1_8
        '
        Me.PicSt4_Ktf1_8.Location = New System.Drawing.Point(173, 298)
        Me.PicSt4_Ktf1_8.Name = "PicSt4_Ktf1_8"
        Me.PicSt4_Ktf1_8.Size = New System.Drawing.Size(20, 16)
        Me.PicSt4_Ktf1_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf1_8.TabIndex = 403
        Me.PicSt4_Ktf1_8.TabStop = False
        Me.PicSt4_Ktf1_8.Visible = False
        '
        'PicSt4_Ktf1_9
        '
        Me.PicSt4_Ktf1_9.Location = New System.Drawing.Point(199, 298)
        Me.PicSt4_Ktf1_9.Name = "PicSt4_Ktf1_9"
        Me.PicSt4_Ktf1_9.Size = New System.Drawing.Size(19, 16)
        Me.PicSt4_Ktf1_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf1_9.TabIndex = 404
        Me.PicSt4_Ktf1_9.TabStop = False
        Me.PicSt4_Ktf1_9.Visible = False
        '
        'PicSt4_Ktf1_10
        '
        Me.PicSt4_Ktf1_10.Location = New System.Drawing.Point(224, 298)
        Me.PicSt4_Ktf1_10.Name = "PicSt4_Ktf1_10"
        Me.PicSt4_Ktf1_10.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Ktf1_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf1_10.TabIndex = 405
        Me.PicSt4_Ktf1_10.TabStop = False
        Me.PicSt4_Ktf1_10.Visible = False
        '
        'PicSt4_Ktf1_0_Bkf01
        '
        Me.PicSt4_Ktf1_0_Bkf01.Location = New System.Drawing.Point(248, 298)
        Me.PicSt4_Ktf1_0_Bkf01.Name = "PicSt4_Ktf1_0_Bkf01"
        Me.PicSt4_Ktf1_0_Bkf01.Size = New System.Drawing.Size(19, 16)
        Me.PicSt4_Ktf1_0_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf1_0_Bkf01.TabIndex = 406
        Me.PicSt4_Ktf1_0_Bkf01.TabStop = False
        Me.PicSt4_Ktf1_0_Bkf01.Visible = False
        '
        'PicSt4_Ktf1_10_Bkf01
        '
        Me.PicSt4_Ktf1_10_Bkf01.Location = New System.Drawing.Point(273, 298)
        Me.PicSt4_Ktf1_10_Bkf01.Name = "PicSt4_Ktf1_10_Bkf01"
        Me.PicSt4_Ktf1_10_Bkf01.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Ktf1_10_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf1_10_Bkf01.TabIndex = 407
        Me.PicSt4_Ktf1_10_Bkf01.TabStop = False
        Me.PicSt4_Ktf1_10_Bkf01.Visible = False
        '
        'PicSt4_Ktf1_9_Bkf01
        '
        Me.PicSt4_Ktf1_9_Bkf01.Location = New System.Drawing.Point(297, 298)
        Me.PicSt4_Ktf1_9_Bkf01.Name = "PicSt4_Ktf1_9_Bkf01"
        Me.PicSt4_Ktf1_9_Bkf01.Size = New System.Drawing.Size(19, 16)
        Me.PicSt4_Ktf1_9_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf1_9_Bkf01.TabIndex = 408
        Me.PicSt4_Ktf1_9_Bkf01.TabStop = False
        Me.PicSt4_Ktf1_9_Bkf01.Visible = False
        '
        'PicSt4_Ktf1_2_Val01
        '
        Me.PicSt4_Ktf1_2_Val01.Location = New System.Drawing.Point(322, 298)
        Me.PicSt4_Ktf1_2_Val01.Name = "PicSt4_Ktf1_2_Val01"
        Me.PicSt4_Ktf1_2_Val01.Size = New System.Drawing.Size(19, 16)
        Me.PicSt4_Ktf1_2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf1_2_Val01.TabIndex = 409
        Me.PicSt4_Ktf1_2_Val01.TabStop = False
        Me.PicSt4_Ktf1_2_Val01.Visible = False
        '
        'PicSt4_Ktf1_2_Val02
        '
        Me.PicSt4_Ktf1_2_Val02.Location = New System.Drawing.Point(347, 298)
        Me.PicSt4_Ktf1_2_Val02.Name = "PicSt4_Ktf1_2_Val02"
        Me.PicSt4_Ktf1_2_Val02.Size = New System.Drawing.Size(19, 16)
        Me.PicSt4_Ktf1_2_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf1_2_Val02.TabIndex = 410
        Me.PicSt4_Ktf1_2_Val02.TabStop = False
        Me.PicSt4_Ktf1_2_Val02.Visible = False
        '
        'PicSt4_Ktf1_9_Val01
        '
        Me.PicSt4_Ktf1_9_Val01.Location = New System.Drawing.Point(372, 298)
        Me.PicSt4_Ktf1_9_Val01.Name = "PicSt4_Ktf1_9_Val01"
        Me.PicSt4_Ktf1_9_Val01.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Ktf1_9_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf1_9_Val01.TabIndex = 411
        Me.PicSt4_Ktf1_9_Val01.TabStop = False
        Me.PicSt4_Ktf1_9_Val01.Visible = False
        '
        'PicSt4_Ktf1_10_Val01
        '
        Me.PicSt4_Ktf1_10_Val01.Location = New System.Drawing.Point(396, 298)
        Me.PicSt4_Ktf1_10_Val01.Name = "PicSt4_Ktf1_10_Val01"
        Me.PicSt4_Ktf1_10_Val01.Size = New System.Drawing.Size(19, 16)
        Me.PicSt4_Ktf1_10_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf1_10_Val01.TabIndex = 412
        Me.PicSt4_Ktf1_10_Val01.TabStop = False
        Me.PicSt4_Ktf1_10_Val01.Visible = False
        '
        'PicSt4_Ktf1_5_Val01
        '
        Me.PicSt4_Ktf1_5_Val01.Location = New System.Drawing.Point(421, 298)
        Me.PicSt4_Ktf1_5_Val01.Name = "PicSt4_Ktf1_5_Val01"
        Me.PicSt4_Ktf1_5_Val01.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Ktf1_5_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf1_5_Val01.TabIndex = 413
        Me.PicSt4_Ktf1_5_Val01.TabStop = False
        Me.PicSt4_Ktf1_5_Val01.Visible = False
        '
        'PicSt4_Ktf1_5_Val02
        '
        Me.PicSt4_Ktf1_5_Val02.Location = New System.Drawing.Point(445, 298)
        Me.PicSt4_Ktf1_5_Val02.Name = "PicSt4_Ktf1_5_Val02"
        Me.PicSt4_Ktf1_5_Val02.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Ktf1_5_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf1_5_Val02.TabIndex = 414
        Me.PicSt4_Ktf1_5_Val02.TabStop = False
        Me.PicSt4_Ktf1_5_Val02.Visible = False
        '
        'PicTeki1_0_11_tBkf01
        '
        Me.PicTeki1_0_11_tBkf01.Location = New System.Drawing.Point(468, 298)
        Me.PicTeki1_0_11_tBkf01.Name = "PicTeki1_0_11_tBkf01"
        Me.PicTeki1_0_11_tBkf01.Size = New System.Drawing.Size(18, 16)
        Me.PicTeki1_0_11_tBkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_11_tBkf01.TabIndex = 415
        Me.PicTeki1_0_11_tBkf01.TabStop = False
        Me.PicTeki1_0_11_tBkf01.Visible = False
        '
        'PicVal3_9_0
        '
        Me.PicVal3_9_0.Location = New System.Drawing.Point(492, 298)
        Me.PicVal3_9_0.Name = "PicVal3_9_0"
        Me.PicVal3_9_0.Size = New System.Drawing.Size(18, 16)
        Me.PicVal3_9_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicVal3_9_0.TabIndex = 416
        Me.PicVal3_9_0.TabStop = False
        Me.PicVal3_9_0.Visible = False
        '
        'PicVal3_9_0_stf1_0
        '
        Me.PicVal3_9_0_stf1_0.Location = New System.Drawing.Point(516, 298)
        Me.PicVal3_9_0_stf1_0.Name = "PicVal3_9_0_stf1_0"
        Me.PicVal3_9_0_stf1_0.Size = New System.Drawing.Size(19, 16)
        Me.PicVal3_9_0_stf1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicVal3_9_0_stf1_0.TabIndex = 417
        Me.PicVal3_9_0_stf1_0.TabStop = False
        Me.PicVal3_9_0_stf1_0.Visible = False
        '
        'PicSt4_Ktf2_0
        '
        Me.PicSt4_Ktf2_0.Location = New System.Drawing.Point(541, 298)
        Me.PicSt4_Ktf2_0.Name = "PicSt4_Ktf2_0"
        Me.PicSt4_Ktf2_0.Size = New System.Drawing.Size(20, 16)
        Me.PicSt4_Ktf2_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf2_0.TabIndex = 418
        Me.PicSt4_Ktf2_0.TabStop = False
        Me.PicSt4_Ktf2_0.Visible = False
        '
        'PicSt4_Ktf2_1
        '
        Me.PicSt4_Ktf2_1.Location = New System.Drawing.Point(567, 298)
        Me.PicSt4_Ktf2_1.Name = "PicSt4_Ktf2_1"
        Me.PicSt4_Ktf2_1.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Ktf2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf2_1.TabIndex = 419
        Me.PicSt4_Ktf2_1.TabStop = False
        Me.PicSt4_Ktf2_1.Visible = False
        '
        'PicSt4_Ktf2_2
        '
        Me.PicSt4_Ktf2_2.Location = New System.Drawing.Point(591, 298)
        Me.PicSt4_Ktf2_2.Name = "PicSt4_Ktf2_2"
        Me.PicSt4_Ktf2_2.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Ktf2_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf2_2.TabIndex = 420
        Me.PicSt4_Ktf2_2.TabStop = False
        Me.PicSt4_Ktf2_2.Visible = False
        '
        'PicSt4_Ktf2_3
        '
        Me.PicSt4_Ktf2_3.Location = New System.Drawing.Point(614, 298)
        Me.PicSt4_Ktf2_3.Name = "PicSt4_Ktf2_3"
        Me.PicSt4_Ktf2_3.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Ktf2_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf2_3.TabIndex = 421
        Me.PicSt4_Ktf2_3.TabStop = False
        Me.PicSt4_Ktf2_3.Visible = False
        '
        'PicSt4_Ktf2_4
        '
        Me.PicSt4_Ktf2_4.Location = New System.Drawing.Point(637, 298)
        Me.PicSt4_Ktf2_4.Name = "PicSt4_Ktf2_4"
        Me.PicSt4_Ktf2_4.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Ktf2_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf2_4.TabIndex = 422
        Me.PicSt4_Ktf2_4.TabStop = False
        Me.PicSt4_Ktf2_4.Visible = False
        '
        'PicSt4_Ktf2_0_Bkf01
        '
        Me.PicSt4_Ktf2_0_Bkf01.Location = New System.Drawing.Point(660, 298)
        Me.PicSt4_Ktf2_0_Bkf01.Name = "PicSt4_Ktf2_0_Bkf01"
        Me.PicSt4_Ktf2_0_Bkf01.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Ktf2_0_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf2_0_Bkf01.TabIndex = 423
        Me.PicSt4_Ktf2_0_Bkf01.TabStop = False
        Me.PicSt4_Ktf2_0_Bkf01.Visible = False
        '
        'PicSt4_Ktf2_4_Bkf01
        '
        Me.PicSt4_Ktf2_4_Bkf01.Location = New System.Drawing.Point(684, 298)
        Me.PicSt4_Ktf2_4_Bkf01.Name = "PicSt4_Ktf2_4_Bkf01"
        Me.PicSt4_Ktf2_4_Bkf01.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Ktf2_4_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf2_4_Bkf01.TabIndex = 424
        Me.PicSt4_Ktf2_4_Bkf01.TabStop = False
        Me.PicSt4_Ktf2_4_Bkf01.Visible = False
        '
        'PicSt4_Ktf2_1_Val01
        '
        Me.PicSt4_Ktf2_1_Val01.Location = New System.Drawing.Point(708, 298)
        Me.PicSt4_Ktf2_1_Val01.Name = "PicSt4_Ktf2_1_Val01"
        Me.PicSt4_Ktf2_1_Val01.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Ktf2_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf2_1_Val01.TabIndex = 425
        Me.PicSt4_Ktf2_1_Val01.TabStop = False
        Me.PicSt4_Ktf2_1_Val01.Visible = False
        '
        'PicSt4_Ktf2_1_Val02
        '
        Me.PicSt4_Ktf2_1_Val02.Location = New System.Drawing.Point(731, 298)
        Me.PicSt4_Ktf2_1_Val02.Name = "PicSt4_Ktf2_1_Val02"
        Me.PicSt4_Ktf2_1_Val02.Size = New System.Drawing.Size(17, 16)
        Me.PicSt4_Ktf2_1_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf2_1_Val02.TabIndex = 426
        Me.PicSt4_Ktf2_1_Val02.TabStop = False
        Me.PicSt4_Ktf2_1_Val02.Visible = False
        '
        'PicSt4_Ktf2_2_Val01
        '
        Me.PicSt4_Ktf2_2_Val01.Location = New System.Drawing.Point(754, 298)
        Me.PicSt4_Ktf2_2_Val01.Name = "PicSt4_Ktf2_2_Val01"
        Me.PicSt4_Ktf2_2_Val01.Size = New System.Drawing.Size(18, 16)
        Me.PicSt4_Ktf2_2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf2_2_Val01.TabIndex = 427
        Me.PicSt4_Ktf2_2_Val01.TabStop = False
        Me.PicSt4_Ktf2_2_Val01.Visible = False
        '
        'PicSt4_Ktf2_0_Val01
        '
        Me.PicSt4_Ktf2_0_Val01.Location = New System.Drawing.Point(778, 298)
        Me.PicSt4_Ktf2_0_Val01.Name = "PicSt4_Ktf2_0_Val01"
        Me.PicSt4_Ktf2_0_Val01.Size = New System.Drawing.Size(21, 16)
        Me.PicSt4_Ktf2_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf2_0_Val01.TabIndex = 428
        Me.PicSt4_Ktf2_0_Val01.TabStop = False
        Me.PicSt4_Ktf2_0_Val01.Visible = False
        '
        'PicSt4_Ktf2_4_Val01
        '
        Me.PicSt4_Ktf2_4_Val01.Location = New System.Drawing.Point(0, 320)
        Me.PicSt4_Ktf2_4_Val01.Name = "PicSt4_Ktf2_4_Val01"
        Me.PicSt4_Ktf2_4_Val01.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Ktf2_4_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf2_4_Val01.TabIndex = 429
        Me.PicSt4_Ktf2_4_Val01.TabStop = False
        Me.PicSt4_Ktf2_4_Val01.Visible = False
        '
        'PicSt4_Ktf2_2_Val02
        '
        Me.PicSt4_Ktf2_2_Val02.Location = New System.Drawing.Point(24, 320)
        Me.PicSt4_Ktf2_2_Val02.Name = "PicSt4_Ktf2_2_Val02"
        Me.PicSt4_Ktf2_2_Val02.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Ktf2_2_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf2_2_Val02.TabIndex = 430
        Me.PicSt4_Ktf2_2_Val02.TabStop = False
        Me.PicSt4_Ktf2_2_Val02.Visible = False
        '
        'PicSt4_Ktf2_3_Val01
        '
        Me.PicSt4_Ktf2_3_Val01.Location = New System.Drawing.Point(48, 320)
        Me.PicSt4_Ktf2_3_Val01.Name = "PicSt4_Ktf2_3_Val01"
        Me.PicSt4_Ktf2_3_Val01.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_Ktf2_3_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf2_3_Val01.TabIndex = 431
        Me.PicSt4_Ktf2_3_Val01.TabStop = False
        Me.PicSt4_Ktf2_3_Val01.Visible = False
        '
        'PicSt4_Ktf2_3_Val02
        '
        Me.PicSt4_Ktf2_3_Val02.Location = New System.Drawing.Point(71, 320)
        Me.PicSt4_Ktf2_3_Val02.Name = "PicSt4_Ktf2_3_Val02"
        Me.PicSt4_Ktf2_3_Val02.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Ktf2_3_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf2_3_Val02.TabIndex = 432
        Me.PicSt4_Ktf2_3_Val02.TabStop = False
        Me.PicSt4_Ktf2_3_Val02.Visible = False
        '
        'PicSt4_Ktf3_0
        '
        Me.PicSt4_Ktf3_0.Location = New System.Drawing.Point(95, 320)
        Me.PicSt4_Ktf3_0.Name = "PicSt4_Ktf3_0"
        Me.PicSt4_Ktf3_0.Size = New System.Drawing.Size(19, 14)
        Me.PicSt4_Ktf3_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf3_0.TabIndex = 433
        Me.PicSt4_Ktf3_0.TabStop = False
        Me.PicSt4_Ktf3_0.Visible = False
        '
        'PicSt4_Ktf3_1
        '
        Me.PicSt4_Ktf3_1.Location = New System.Drawing.Point(120, 320)
        Me.PicSt4_Ktf3_1.Name = "PicSt4_Ktf3_1"
        Me.PicSt4_Ktf3_1.Size = New System.Drawing.Size(20, 14)
        Me.PicSt4_Ktf3_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf3_1.TabIndex = 434
        Me.PicSt4_Ktf3_1.TabStop = False
        Me.PicSt4_Ktf3_1.Visible = False
        '
        'PicSt4_Ktf3_2
        '
        Me.PicSt4_Ktf3_2.Location = New System.Drawing.Point(146, 320)
        Me.PicSt4_Ktf3_2.Name = "PicSt4_Ktf3_2"
        Me.PicSt4_Ktf3_2.Size = New System.Drawing.Size(21, 14)
        Me.PicSt4_Ktf3_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf3_2.TabIndex = 435
        Me.PicSt4_Ktf3_2.TabStop = False
        Me.PicSt4_Ktf3_2.Visible = False
        '
        'PicSt4_Ktf3_3
        '
        Me.PicSt4_Ktf3_3.Location = New System.Drawing.Point(173, 320)
        Me.PicSt4_Ktf3_3.Name = "PicSt4_Ktf3_3"
        Me.PicSt4_Ktf3_3.Size = New System.Drawing.Size(20, 14)
        Me.PicSt4_Ktf3_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf3_3.TabIndex = 436
        Me.PicSt4_Ktf3_3.TabStop = False
        Me.PicSt4_Ktf3_3.Visible = False
        '
        'PicSt4_Ktf3_4
        '
        Me.PicSt4_Ktf3_4.Location = New System.Drawing.Point(199, 320)
        Me.PicSt4_Ktf3_4.Name = "PicSt4_Ktf3_4"
        Me.PicSt4_Ktf3_4.Size = New System.Drawing.Size(19, 14)
        Me.PicSt4_Ktf3_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf3_4.TabIndex = 437
        Me.PicSt4_Ktf3_4.TabStop = False
        Me.PicSt4_Ktf3_4.Visible = False
        '
        'PicSt4_Ktf3_5
        '
        Me.PicSt4_Ktf3_5.Location = New System.Drawing.Point(224, 320)
        Me.PicSt4_Ktf3_5.Name = "PicSt4_Ktf3_5"
        Me.PicSt4_Ktf3_5.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Ktf3_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf3_5.TabIndex = 438
        Me.PicSt4_Ktf3_5.TabStop = False
        Me.PicSt4_Ktf3_5.Visible = False
        '
        'PicSt4_Ktf3_0_Bkf01
        '
        Me.PicSt4_Ktf3_0_Bkf01.Location = New System.Drawing.Point(248, 320)
        Me.PicSt4_Ktf3_0_Bkf01.Name = "PicSt4_Ktf3_0_Bkf01"
        Me.PicSt4_Ktf3_0_Bkf01.Size = New System.Drawing.Size(19, 14)
        Me.PicSt4_Ktf3_0_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf3_0_Bkf01.TabIndex = 439
        Me.PicSt4_Ktf3_0_Bkf01.TabStop = False
        Me.PicSt4_Ktf3_0_Bkf01.Visible = False
        '
        'PicSt4_Ktf3_0_Bkf02
        '
        Me.PicSt4_Ktf3_0_Bkf02.Location = New System.Drawing.Point(273, 320)
        Me.PicSt4_Ktf3_0_Bkf02.Name = "PicSt4_Ktf3_0_Bkf02"
        Me.PicSt4_Ktf3_0_Bkf02.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Ktf3_0_Bkf02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf3_0_Bkf02.TabIndex = 440
        Me.PicSt4_Ktf3_0_Bkf02.TabStop = False
        Me.PicSt4_Ktf3_0_Bkf02.Visible = False
        '
        'PicSt4_Ktf3_3_Bkf01
        '
        Me.PicSt4_Ktf3_3_Bkf01.Location = New System.Drawing.Point(297, 320)
        Me.PicSt4_Ktf3_3_Bkf01.Name = "PicSt4_Ktf3_3_Bkf01"
        Me.PicSt4_Ktf3_3_Bkf01.Size = New System.Drawing.Size(19, 14)
        Me.PicSt4_Ktf3_3_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf3_3_Bkf01.TabIndex = 441
        Me.PicSt4_Ktf3_3_Bkf01.TabStop = False
        Me.PicSt4_Ktf3_3_Bkf01.Visible = False
        '
        'PicSt4_Ktf3_5_Bkf01
        '
        Me.PicSt4_Ktf3_5_Bkf01.Location = New System.Drawing.Point(322, 320)
        Me.PicSt4_Ktf3_5_Bkf01.Name = "PicSt4_Ktf3_5_Bkf01"
        Me.PicSt4_Ktf3_5_Bkf01.Size = New System.Drawing.Size(19, 14)
        Me.PicSt4_Ktf3_5_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf3_5_Bkf01.TabIndex = 442
        Me.PicSt4_Ktf3_5_Bkf01.TabStop = False
        Me.PicSt4_Ktf3_5_Bkf01.Visible = False
        '
        'PicSt4_Ktf3_1_Val01
        '
        Me.PicSt4_Ktf3_1_Val01.Location = New System.Drawing.Point(347, 320)
        Me.PicSt4_Ktf3_1_Val01.Name = "PicSt4_Ktf3_1_Val01"
        Me.PicSt4_Ktf3_1_Val01.Size = New System.Drawing.Size(19, 14)
        Me.PicSt4_Ktf3_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf3_1_Val01.TabIndex = 443
        Me.PicSt4_Ktf3_1_Val01.TabStop = False
        Me.PicSt4_Ktf3_1_Val01.Visible = False
        '
        'PicSt4_Ktf3_2_Val01
        '
        Me.PicSt4_Ktf3_2_Val01.Location = New System.Drawing.Point(372, 320)
        Me.PicSt4_Ktf3_2_Val01.Name = "PicSt4_Ktf3_2_Val01"
        Me.PicSt4_Ktf3_2_Val01.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Ktf3_2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf3_2_Val01.TabIndex = 444
        Me.PicSt4_Ktf3_2_Val01.TabStop = False
        Me.PicSt4_Ktf3_2_Val01.Visible = False
        '
        'PicSt4_Ktf3_5_Val01
        '
        Me.PicSt4_Ktf3_5_Val01.Location = New System.Drawing.Point(396, 320)
        Me.PicSt4_Ktf3_5_Val01.Name = "PicSt4_Ktf3_5_Val01"
        Me.PicSt4_Ktf3_5_Val01.Size = New System.Drawing.Size(19, 14)
        Me.PicSt4_Ktf3_5_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf3_5_Val01.TabIndex = 445
        Me.PicSt4_Ktf3_5_Val01.TabStop = False
        Me.PicSt4_Ktf3_5_Val01.Visible = False
        '
        'PicSt4_Ktf3_3_Val01
        '
        Me.PicSt4_Ktf3_3_Val01.Location = New System.Drawing.Point(421, 320)
        Me.PicSt4_Ktf3_3_Val01.Name = "PicSt4_Ktf3_3_Val01"
        Me.PicSt4_Ktf3_3_Val01.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Ktf3_3_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf3_3_Val01.TabIndex = 446
        Me.PicSt4_Ktf3_3_Val01.TabStop = False
        Me.PicSt4_Ktf3_3_Val01.Visible = False
        '
        'PicSt4_Ktf3_4_Val02
        '
        Me.PicSt4_Ktf3_4_Val02.Location = New System.Drawing.Point(445, 320)
        Me.PicSt4_Ktf3_4_Val02.Name = "PicSt4_Ktf3_4_Val02"
        Me.PicSt4_Ktf3_4_Val02.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_Ktf3_4_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf3_4_Val02.TabIndex = 447
        Me.PicSt4_Ktf3_4_Val02.TabStop = False
        Me.PicSt4_Ktf3_4_Val02.Visible = False
        '
        'PicSt4_Ktf3_4_Val01
        '
        Me.PicSt4_Ktf3_4_Val01.Location = New System.Drawing.Point(468, 320)
        Me.PicSt4_Ktf3_4_Val01.Name = "PicSt4_Ktf3_4_Val01"
        Me.PicSt4_Ktf3_4_Val01.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Ktf3_4_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf3_4_Val01.TabIndex = 448
        Me.PicSt4_Ktf3_4_Val01.TabStop = False
        Me.PicSt4_Ktf3_4_Val01.Visible = False
        '
        'PicSt4_Ktf3_2_Val02
        '
        Me.PicSt4_Ktf3_2_Val02.Location = New System.Drawing.Point(492, 320)
        Me.PicSt4_Ktf3_2_Val02.Name = "PicSt4_Ktf3_2_Val02"
        Me.PicSt4_Ktf3_2_Val02.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Ktf3_2_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf3_2_Val02.TabIndex = 449
        Me.PicSt4_Ktf3_2_Val02.TabStop = False
        Me.PicSt4_Ktf3_2_Val02.Visible = False
        '
        'PicBsf3_0
        '
        Me.PicBsf3_0.Location = New System.Drawing.Point(516, 320)
        Me.PicBsf3_0.Name = "PicBsf3_0"
        Me.PicBsf3_0.Size = New System.Drawing.Size(19, 14)
        Me.PicBsf3_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf3_0.TabIndex = 450
        Me.PicBsf3_0.TabStop = False
        Me.PicBsf3_0.Visible = False
        '
        'PicBsf3_1
        '
        Me.PicBsf3_1.Location = New System.Drawing.Point(541, 320)
        Me.PicBsf3_1.Name = "PicBsf3_1"
        Me.PicBsf3_1.Size = New System.Drawing.Size(20, 14)
        Me.PicBsf3_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf3_1.TabIndex = 451
        Me.PicBsf3_1.TabStop = False
        Me.PicBsf3_1.Visible = False
        '
        'PicBsf3_2
        '
        Me.PicBsf3_2.Location = New System.Drawing.Point(567, 320)
        Me.PicBsf3_2.Name = "PicBsf3_2"
        Me.PicBsf3_2.Size = New System.Drawing.Size(18, 14)
        Me.PicBsf3_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf3_2.TabIndex = 452
        Me.PicBsf3_2.TabStop = False
        Me.PicBsf3_2.Visible = False
        '
        'PicBsf3_3
        '
        Me.PicBsf3_3.Location = New System.Drawing.Point(591, 320)
        Me.PicBsf3_3.Name = "PicBsf3_3"
        Me.PicBsf3_3.Size = New System.Drawing.Size(17, 14)
        Me.PicBsf3_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf3_3.TabIndex = 453
        Me.PicBsf3_3.TabStop = False
        Me.PicBsf3_3.Visible = False
        '
        'PicBsf3_4
        '
        Me.PicBsf3_4.Location = New System.Drawing.Point(614, 320)
        Me.PicBsf3_4.Name = "PicBsf3_4"
        Me.PicBsf3_4.Size = New System.Drawing.Size(17, 14)
        Me.PicBsf3_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf3_4.TabIndex = 454
        Me.PicBsf3_4.TabStop = False
        Me.PicBsf3_4.Visible = False
        '
        'PicBsf3_5
        '
        Me.PicBsf3_5.Location = New System.Drawing.Point(637, 320)
        Me.PicBsf3_5.Name = "PicBsf3_5"
        Me.PicBsf3_5.Size = New System.Drawing.Size(17, 14)
        Me.PicBsf3_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf3_5.TabIndex = 455
        Me.PicBsf3_5.TabStop = False
        Me.PicBsf3_5.Visible = False
        '
        'PicBsf3_0_Bkf01
        '
        Me.PicBsf3_0_Bkf01.Location = New System.Drawing.Point(660, 320)
        Me.PicBsf3_0_Bkf01.Name = "PicBsf3_0_Bkf01"
        Me.PicBsf3_0_Bkf01.Size = New System.Drawing.Size(18, 14)
        Me.PicBsf3_0_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf3_0_Bkf01.TabIndex = 456
        Me.PicBsf3_0_Bkf01.TabStop = False
        Me.PicBsf3_0_Bkf01.Visible = False
        '
        'PicBsf3_4_Bkf01
        '
        Me.PicBsf3_4_Bkf01.Location = New System.Drawing.Point(684, 320)
        Me.PicBsf3_4_Bkf01.Name = "PicBsf3_4_Bkf01"
        Me.PicBsf3_4_Bkf01.Size = New System.Drawing.Size(18, 14)
        Me.PicBsf3_4_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf3_4_Bkf01.TabIndex = 457
        Me.PicBsf3_4_Bkf01.TabStop = False
        Me.PicBsf3_4_Bkf01.Visible = False
        '
        'PicBsf3_4_Val04
        '
        Me.PicBsf3_4_Val04.Location = New System.Drawing.Point(708, 320)
        Me.PicBsf3_4_Val04.Name = "PicBsf3_4_Val04"
        Me.PicBsf3_4_Val04.Size = New System.Drawing.Size(17, 14)
        Me.PicBsf3_4_Val04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf3_4_Val04.TabIndex = 458
        Me.PicBsf3_4_Val04.TabStop = False
        Me.PicBsf3_4_Val04.Visible = False
        '
        'PicBsf3_0_Val03
        '
        Me.PicBsf3_0_Val03.Location = New System.Drawing.Point(731, 320)
        Me.PicBsf3_0_Val03.Name = "PicBsf3_0_Val03"
        Me.PicBsf3_0_Val03.Size = New System.Drawing.Size(17, 14)
        Me.PicBsf3_0_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf3_0_Val03.TabIndex = 459
        Me.PicBsf3_0_Val03.TabStop = False
        Me.PicBsf3_0_Val03.Visible = False
        '
        'PicBsf3_1_Val01
        '
        Me.PicBsf3_1_Val01.Location = New System.Drawing.Point(754, 320)
        Me.PicBsf3_1_Val01.Name = "PicBsf3_1_Val01"
        Me.PicBsf3_1_Val01.Size = New System.Drawing.Size(18, 14)
        Me.PicBsf3_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf3_1_Val01.TabIndex = 460
        Me.PicBsf3_1_Val01.TabStop = False
        Me.PicBsf3_1_Val01.Visible = False
        '
        'PicBsf3_0_Val02
        '
        Me.PicBsf3_0_Val02.Location = New System.Drawing.Point(778, 320)
        Me.PicBsf3_0_Val02.Name = "PicBsf3_0_Val02"
        Me.PicBsf3_0_Val02.Size = New System.Drawing.Size(21, 14)
        Me.PicBsf3_0_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf3_0_Val02.TabIndex = 461
        Me.PicBsf3_0_Val02.TabStop = False
        Me.PicBsf3_0_Val02.Visible = False
        '
        'PicBsf3_4_Val01
        '
        Me.PicBsf3_4_Val01.Location = New System.Drawing.Point(0, 340)
        Me.PicBsf3_4_Val01.Name = "PicBsf3_4_Val01"
        Me.PicBsf3_4_Val01.Size = New System.Drawing.Size(18, 14)
        Me.PicBsf3_4_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf3_4_Val01.TabIndex = 462
        Me.PicBsf3_4_Val01.TabStop = False
        Me.PicBsf3_4_Val01.Visible = False
        '
        'PicBsf3_4_Val02
        '
        Me.PicBsf3_4_Val02.Location = New System.Drawing.Point(24, 340)
        Me.PicBsf3_4_Val02.Name = "PicBsf3_4_Val02"
        Me.PicBsf3_4_Val02.Size = New System.Drawing.Size(18, 14)
        Me.PicBsf3_4_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf3_4_Val02.TabIndex = 463
        Me.PicBsf3_4_Val02.TabStop = False
        Me.PicBsf3_4_Val02.Visible = False
        '
        'PicBsf3_2_Val01
        '
        Me.PicBsf3_2_Val01.Location = New System.Drawing.Point(48, 340)
        Me.PicBsf3_2_Val01.Name = "PicBsf3_2_Val01"
        Me.PicBsf3_2_Val01.Size = New System.Drawing.Size(17, 14)
        Me.PicBsf3_2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf3_2_Val01.TabIndex = 464
        Me.PicBsf3_2_Val01.TabStop = False
        Me.PicBsf3_2_Val01.Visible = False
        '
        'PicBsf3_4_Val03
        '
        Me.PicBsf3_4_Val03.Location = New System.Drawing.Point(71, 340)
        Me.PicBsf3_4_Val03.Name = "PicBsf3_4_Val03"
        Me.PicBsf3_4_Val03.Size = New System.Drawing.Size(18, 14)
        Me.PicBsf3_4_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf3_4_Val03.TabIndex = 465
        Me.PicBsf3_4_Val03.TabStop = False
        Me.PicBsf3_4_Val03.Visible = False
        '
        'PicBsf3_0_Val01
        '
        Me.PicBsf3_0_Val01.Location = New System.Drawing.Point(95, 340)
        Me.PicBsf3_0_Val01.Name = "PicBsf3_0_Val01"
        Me.PicBsf3_0_Val01.Size = New System.Drawing.Size(19, 14)
        Me.PicBsf3_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf3_0_Val01.TabIndex = 466
        Me.PicBsf3_0_Val01.TabStop = False
        Me.PicBsf3_0_Val01.Visible = False
        '
        'PicBsf3_5_Val01
        '
        Me.PicBsf3_5_Val01.Location = New System.Drawing.Point(120, 340)
        Me.PicBsf3_5_Val01.Name = "PicBsf3_5_Val01"
        Me.PicBsf3_5_Val01.Size = New System.Drawing.Size(20, 14)
        Me.PicBsf3_5_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf3_5_Val01.TabIndex = 467
        Me.PicBsf3_5_Val01.TabStop = False
        Me.PicBsf3_5_Val01.Visible = False
        '
        'PicSt4_Ktf4_0
        '
        Me.PicSt4_Ktf4_0.Location = New System.Drawing.Point(146, 340)
        Me.PicSt4_Ktf4_0.Name = "PicSt4_Ktf4_0"
        Me.PicSt4_Ktf4_0.Size = New System.Drawing.Size(21, 14)
        Me.PicSt4_Ktf4_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_0.TabIndex = 468
        Me.PicSt4_Ktf4_0.TabStop = False
        Me.PicSt4_Ktf4_0.Visible = False
        '
        'PicSt4_Ktf4_1
        '
        Me.PicSt4_Ktf4_1.Location = New System.Drawing.Point(173, 340)
        Me.PicSt4_Ktf4_1.Name = "PicSt4_Ktf4_1"
        Me.PicSt4_Ktf4_1.Size = New System.Drawing.Size(20, 14)
        Me.PicSt4_Ktf4_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_1.TabIndex = 469
        Me.PicSt4_Ktf4_1.TabStop = False
        Me.PicSt4_Ktf4_1.Visible = False
        '
        'PicSt4_Ktf4_2
        '
        Me.PicSt4_Ktf4_2.Location = New System.Drawing.Point(199, 340)
        Me.PicSt4_Ktf4_2.Name = "PicSt4_Ktf4_2"
        Me.PicSt4_Ktf4_2.Size = New System.Drawing.Size(19, 14)
        Me.PicSt4_Ktf4_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_2.TabIndex = 470
        Me.PicSt4_Ktf4_2.TabStop = False
        Me.PicSt4_Ktf4_2.Visible = False
        '
        'PicSt4_Ktf4_3
        '
        Me.PicSt4_Ktf4_3.Location = New System.Drawing.Point(224, 340)
        Me.PicSt4_Ktf4_3.Name = "PicSt4_Ktf4_3"
        Me.PicSt4_Ktf4_3.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Ktf4_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_3.TabIndex = 471
        Me.PicSt4_Ktf4_3.TabStop = False
        Me.PicSt4_Ktf4_3.Visible = False
        '
        'PicSt4_Ktf4_4
        '
        Me.PicSt4_Ktf4_4.Location = New System.Drawing.Point(248, 340)
        Me.PicSt4_Ktf4_4.Name = "PicSt4_Ktf4_4"
        Me.PicSt4_Ktf4_4.Size = New System.Drawing.Size(19, 14)
        Me.PicSt4_Ktf4_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_4.TabIndex = 472
        Me.PicSt4_Ktf4_4.TabStop = False
        Me.PicSt4_Ktf4_4.Visible = False
        '
        'PicSt4_Ktf4_5
        '
        Me.PicSt4_Ktf4_5.Location = New System.Drawing.Point(273, 340)
        Me.PicSt4_Ktf4_5.Name = "PicSt4_Ktf4_5"
        Me.PicSt4_Ktf4_5.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Ktf4_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_5.TabIndex = 473
        Me.PicSt4_Ktf4_5.TabStop = False
        Me.PicSt4_Ktf4_5.Visible = False
        '
        'PicSt4_Ktf4_6
        '
        Me.PicSt4_Ktf4_6.Location = New System.Drawing.Point(297, 340)
        Me.PicSt4_Ktf4_6.Name = "PicSt4_Ktf4_6"
        Me.PicSt4_Ktf4_6.Size = New System.Drawing.Size(19, 14)
        Me.PicSt4_Ktf4_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_6.TabIndex = 474
        Me.PicSt4_Ktf4_6.TabStop = False
        Me.PicSt4_Ktf4_6.Visible = False
        '
        'PicSt4_Ktf4_7
        '
        Me.PicSt4_Ktf4_7.Location = New System.Drawing.Point(322, 340)
        Me.PicSt4_Ktf4_7.Name = "PicSt4_Ktf4_7"
        Me.PicSt4_Ktf4_7.Size = New System.Drawing.Size(19, 14)
        Me.PicSt4_Ktf4_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_7.TabIndex = 475
        Me.PicSt4_Ktf4_7.TabStop = False
        Me.PicSt4_Ktf4_7.Visible = False
        '
        'PicSt4_Ktf4_8
        '
        Me.PicSt4_Ktf4_8.Location = New System.Drawing.Point(347, 340)
        Me.PicSt4_Ktf4_8.Name = "PicSt4_Ktf4_8"
        Me.PicSt4_Ktf4_8.Size = New System.Drawing.Size(19, 14)
        Me.PicSt4_Ktf4_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_8.TabIndex = 476
        Me.PicSt4_Ktf4_8.TabStop = False
        Me.PicSt4_Ktf4_8.Visible = False
        '
        'PicSt4_Ktf4_9
        '
        Me.PicSt4_Ktf4_9.Location = New System.Drawing.Point(372, 340)
        Me.PicSt4_Ktf4_9.Name = "PicSt4_Ktf4_9"
        Me.PicSt4_Ktf4_9.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Ktf4_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_9.TabIndex = 477
        Me.PicSt4_Ktf4_9.TabStop = False
        Me.PicSt4_Ktf4_9.Visible = False
        '
        'PicSt4_Ktf4_10
        '
        Me.PicSt4_Ktf4_10.Location = New System.Drawing.Point(396, 340)
        Me.PicSt4_Ktf4_10.Name = "PicSt4_Ktf4_10"
        Me.PicSt4_Ktf4_10.Size = New System.Drawing.Size(19, 14)
        Me.PicSt4_Ktf4_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_10.TabIndex = 478
        Me.PicSt4_Ktf4_10.TabStop = False
        Me.PicSt4_Ktf4_10.Visible = False
        '
        'PicSt4_Ktf4_0_Bkf01
        '
        Me.PicSt4_Ktf4_0_Bkf01.Location = New System.Drawing.Point(421, 340)
        Me.PicSt4_Ktf4_0_Bkf01.Name = "PicSt4_Ktf4_0_Bkf01"
        Me.PicSt4_Ktf4_0_Bkf01.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Ktf4_0_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_0_Bkf01.TabIndex = 479
        Me.PicSt4_Ktf4_0_Bkf01.TabStop = False
        Me.PicSt4_Ktf4_0_Bkf01.Visible = False
        '
        'PicSt4_Ktf4_2_Bkf01
        '
        Me.PicSt4_Ktf4_2_Bkf01.Location = New System.Drawing.Point(445, 340)
        Me.PicSt4_Ktf4_2_Bkf01.Name = "PicSt4_Ktf4_2_Bkf01"
        Me.PicSt4_Ktf4_2_Bkf01.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_Ktf4_2_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_2_Bkf01.TabIndex = 480
        Me.PicSt4_Ktf4_2_Bkf01.TabStop = False
        Me.PicSt4_Ktf4_2_Bkf01.Visible = False
        '
        'PicSt4_Ktf4_2_Val02
        '
        Me.PicSt4_Ktf4_2_Val02.Location = New System.Drawing.Point(468, 340)
        Me.PicSt4_Ktf4_2_Val02.Name = "PicSt4_Ktf4_2_Val02"
        Me.PicSt4_Ktf4_2_Val02.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Ktf4_2_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_2_Val02.TabIndex = 481
        Me.PicSt4_Ktf4_2_Val02.TabStop = False
        Me.PicSt4_Ktf4_2_Val02.Visible = False
        '
        'PicSt4_Ktf4_3_Val01
        '
        Me.PicSt4_Ktf4_3_Val01.Location = New System.Drawing.Point(492, 340)
        Me.PicSt4_Ktf4_3_Val01.Name = "PicSt4_Ktf4_3_Val01"
        Me.PicSt4_Ktf4_3_Val01.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Ktf4_3_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_3_Val01.TabIndex = 482
        Me.PicSt4_Ktf4_3_Val01.TabStop = False
        Me.PicSt4_Ktf4_3_Val01.Visible = False
        '
        'PicSt4_Ktf4_3_Val03
        '
        Me.PicSt4_Ktf4_3_Val03.Location = New System.Drawing.Point(516, 340)
        Me.PicSt4_Ktf4_3_Val03.Name = "PicSt4_Ktf4_3_Val03"
        Me.PicSt4_Ktf4_3_Val03.Size = New System.Drawing.Size(19, 14)
        Me.PicSt4_Ktf4_3_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_3_Val03.TabIndex = 483
        Me.PicSt4_Ktf4_3_Val03.TabStop = False
        Me.PicSt4_Ktf4_3_Val03.Visible = False
        '
        'PicSt4_Ktf4_1_Val01
        '
        Me.PicSt4_Ktf4_1_Val01.Location = New System.Drawing.Point(541, 340)
        Me.PicSt4_Ktf4_1_Val01.Name = "PicSt4_Ktf4_1_Val01"
        Me.PicSt4_Ktf4_1_Val01.Size = New System.Drawing.Size(20, 14)
        Me.PicSt4_Ktf4_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_1_Val01.TabIndex = 484
        Me.PicSt4_Ktf4_1_Val01.TabStop = False
        Me.PicSt4_Ktf4_1_Val01.Visible = False
        '
        'PicSt4_Ktf4_1_Val02
        '
        Me.PicSt4_Ktf4_1_Val02.Location = New System.Drawing.Point(567, 340)
        Me.PicSt4_Ktf4_1_Val02.Name = "PicSt4_Ktf4_1_Val02"
        Me.PicSt4_Ktf4_1_Val02.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Ktf4_1_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_1_Val02.TabIndex = 485
        Me.PicSt4_Ktf4_1_Val02.TabStop = False
        Me.PicSt4_Ktf4_1_Val02.Visible = False
        '
        'PicSt4_Ktf4_5_Val01
        '
        Me.PicSt4_Ktf4_5_Val01.Location = New System.Drawing.Point(591, 340)
        Me.PicSt4_Ktf4_5_Val01.Name = "PicSt4_Ktf4_5_Val01"
        Me.PicSt4_Ktf4_5_Val01.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_Ktf4_5_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_5_Val01.TabIndex = 486
        Me.PicSt4_Ktf4_5_Val01.TabStop = False
        Me.PicSt4_Ktf4_5_Val01.Visible = False
        '
        'PicSt4_Ktf4_5_Val02
        '
        Me.PicSt4_Ktf4_5_Val02.Location = New System.Drawing.Point(614, 340)
        Me.PicSt4_Ktf4_5_Val02.Name = "PicSt4_Ktf4_5_Val02"
        Me.PicSt4_Ktf4_5_Val02.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_Ktf4_5_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_5_Val02.TabIndex = 487
        Me.PicSt4_Ktf4_5_Val02.TabStop = False
        Me.PicSt4_Ktf4_5_Val02.Visible = False
        '
        'PicSt4_Ktf4_2_Val01
        '
        Me.PicSt4_Ktf4_2_Val01.Location = New System.Drawing.Point(637, 340)
        Me.PicSt4_Ktf4_2_Val01.Name = "PicSt4_Ktf4_2_Val01"
        Me.PicSt4_Ktf4_2_Val01.Size = New System.Drawing.Size(17, 14)
        Me.PicSt4_Ktf4_2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_2_Val01.TabIndex = 488
        Me.PicSt4_Ktf4_2_Val01.TabStop = False
        Me.PicSt4_Ktf4_2_Val01.Visible = False
        '
        'PicSt4_Ktf4_3_Val02
        '
        Me.PicSt4_Ktf4_3_Val02.Location = New System.Drawing.Point(660, 340)
        Me.PicSt4_Ktf4_3_Val02.Name = "PicSt4_Ktf4_3_Val02"
        Me.PicSt4_Ktf4_3_Val02.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Ktf4_3_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_3_Val02.TabIndex = 489
        Me.PicSt4_Ktf4_3_Val02.TabStop = False
        Me.PicSt4_Ktf4_3_Val02.Visible = False
        '
        'PicSt4_Ktf4_7_Val01
        '
        Me.PicSt4_Ktf4_7_Val01.Location = New System.Drawing.Point(684, 340)
        Me.PicSt4_Ktf4_7_Val01.Name = "PicSt4_Ktf4_7_Val01"
        Me.PicSt4_Ktf4_7_Val01.Size = New System.Drawing.Size(18, 14)
        Me.PicSt4_Ktf4_7_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt4_Ktf4_7_Val01.TabIndex = 490
        Me.PicSt4_Ktf4_7_Val01.TabStop = False
        Me.PicSt4_Ktf4_7_Val01.Visible = False
        '
        'PicKiroku0_1
        '
        Me.PicKiroku0_1.Location = New System.Drawing.Point(708, 340)
        Me.PicKiroku0_1.Name = "PicKiroku0_1"
        Me.PicKiroku0_1.Size = New System.Drawing.Size(17, 14)
        Me.PicKiroku0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKiroku0_1.TabIndex = 491
        Me.PicKiroku0_1.TabStop = False
        Me.PicKiroku0_1.Visible = False
        '
        'PicRanking0_1
        '
        Me.PicRanking0_1.Location = New System.Drawing.Point(731, 340)
        Me.PicRanking0_1.Name = "PicRanking0_1"
        Me.PicRanking0_1.Size = New System.Drawing.Size(17, 14)
        Me.PicRanking0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicRanking0_1.TabIndex = 492
        Me.PicRanking0_1.TabStop = False
        Me.PicRanking0_1.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.PlayStyleToolStripMenuItem, Me.TimerToolStripMenuItem, Me.ScreenToolStripMenuItem, Me.PlayerToolStripMenuItem, Me.JikiToolStripMenuItem, Me.ShotToolStripMenuItem, Me.DisplayToolStripMenuItem, Me.OptionToolStripMenuItem, Me.FormToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(138, 268)
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Stage1ToolStripMenuItem, Me.Stage2ToolStripMenuItem, Me.Stage3ToolStripMenuItem, Me.Stage4ToolStripMenuItem, Me.Stage5ToolStripMenuItem, Me.StageEiroToolStripMenuItem, Me.LayerImageToolStripMenuItem, Me.SpecialCdCgToolStripMenuItem, Me.StageAllToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(210, 24)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'Stage1ToolStripMenuItem
        '
        Me.Stage1ToolStripMenuItem.CheckOnClick = True
        Me.Stage1ToolStripMenuItem.Name = "Stage1ToolStripMenuItem"
        Me.Stage1ToolStripMenuItem.Size = New System.Drawing.Size(184, 26)
        Me.Stage1ToolStripMenuItem.Text = "Stage 1"
        '
        'Stage2ToolStripMenuItem
        '
        Me.Stage2ToolStripMenuItem.CheckOnClick = True
        Me.Stage2ToolStripMenuItem.Name = "Stage2ToolStripMenuItem"
        Me.Stage2ToolStripMenuItem.Size = New System.Drawing.Size(184, 26)
        Me.Stage2ToolStripMenuItem.Text = "Stage 2"
        '
        'Stage3ToolStripMenuItem
        '
        Me.Stage3ToolStripMenuItem.CheckOnClick = True
        Me.Stage3ToolStripMenuItem.Name = "Stage3ToolStripMenuItem"
        Me.Stage3ToolStripMenuItem.Size = New System.Drawing.Size(184, 26)
        Me.Stage3ToolStripMenuItem.Text = "Stage 3"
        '
        'Stage4ToolStripMenuItem
        '
        Me.Stage4ToolStripMenuItem.CheckOnClick = True
        Me.Stage4ToolStripMenuItem.Name = "Stage4ToolStripMenuItem"
        Me.Stage4ToolStripMenuItem.Size = New System.Drawing.Size(184, 26)
        Me.Stage4ToolStripMenuItem.Text = "Stage 4"
        '
        'Stage5ToolStripMenuItem
        '
        Me.Stage5ToolStripMenuItem.CheckOnClick = True
        Me.Stage5ToolStripMenuItem.Name = "Stage5ToolStripMenuItem"
        Me.Stage5ToolStripMenuItem.Size = New System.Drawing.Size(184, 26)
        Me.Stage5ToolStripMenuItem.Text = "Stage 5"
        '
        'StageEiroToolStripMenuItem
        '
        Me.StageEiroToolStripMenuItem.CheckOnClick = True
        Me.StageEiroToolStripMenuItem.Name = "StageEiroToolStripMenuItem"
        Me.StageEiroToolStripMenuItem.Size = New System.Drawing.Size(184, 26)
        Me.StageEiroToolStripMenuItem.Text = "Stage Eiro"
        '
        'LayerImageToolStripMenuItem
        '
        Me.LayerImageToolStripMenuItem.CheckOnClick = True
        Me.LayerImageToolStripMenuItem.Name = "LayerImageToolStripMenuItem"
        Me.LayerImageToolStripMenuItem.Size = New System.Drawing.Size(184, 26)
        Me.LayerImageToolStripMenuItem.Text = "Layer Image"
        '
        'SpecialCdCgToolStripMenuItem
        '
        Me.SpecialCdCgToolStripMenuItem.CheckOnClick = True
        Me.SpecialCdCgToolStripMenuItem.Name = "SpecialCdCgToolStripMenuItem"
        Me.SpecialCdCgToolStripMenuItem.Size = New System.Drawing.Size(184, 26)
        Me.SpecialCdCgToolStripMenuItem.Text = "Special Cd Cg"
        '
        'StageAllToolStripMenuItem
        '
        Me.StageAllToolStripMenuItem.CheckOnClick = True
        Me.StageAllToolStripMenuItem.Name = "StageAllToolStripMenuItem"
        Me.StageAllToolStripMenuItem.Size = New System.Drawing.Size(184, 26)
        Me.StageAllToolStripMenuItem.Text = "Stage All"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(184, 26)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'PlayStyleToolStripMenuItem
        '
        Me.PlayStyleToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LockMarkToolStripMenuItem, Me.LockLaserToolStripMenuItem, Me.LockPanelToolStripMenuItem, Me.SpeedUpToolStripMenuItem, Me.MutekiModeToolStripMenuItem, Me.BladeCircleToolStripMenuItem, Me.MousePlayToolStripMenuItem})
        Me.PlayStyleToolStripMenuItem.Name = "PlayStyleToolStripMenuItem"
        Me.PlayStyleToolStripMenuItem.Size = New System.Drawing.Size(210, 24)
        Me.PlayStyleToolStripMenuItem.Text = "PlayStyle"
        '
        'LockMarkToolStripMenuItem
        '
        Me.LockMarkToolStripMenuItem.CheckOnClick = True
        Me.LockMarkToolStripMenuItem.Name = "LockMarkToolStripMenuItem"
        Me.LockMarkToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        Me.LockMarkToolStripMenuItem.Text = "Lock Mark"
        '
        'LockLaserToolStripMenuItem
        '
        Me.LockLaserToolStripMenuItem.CheckOnClick = True
        Me.LockLaserToolStripMenuItem.Name = "LockLaserToolStripMenuItem"
        Me.LockLaserToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        Me.LockLaserToolStripMenuItem.Text = "Lock Laser"
        '
        'LockPanelToolStripMenuItem
        '
        Me.LockPanelToolStripMenuItem.CheckOnClick = True
        Me.LockPanelToolStripMenuItem.Name = "LockPanelToolStripMenuItem"
        Me.LockPanelToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        Me.LockPanelToolStripMenuItem.Text = "Lock Panel"
        '
        'SpeedUpToolStripMenuItem
        '
        Me.SpeedUpToolStripMenuItem.CheckOnClick = True
        Me.SpeedUpToolStripMenuItem.Name = "SpeedUpToolStripMenuItem"
        Me.SpeedUpToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        Me.SpeedUpToolStripMenuItem.Text = "Speed Up"
        '
        'MutekiModeToolStripMenuItem
        '
        Me.MutekiModeToolStripMenuItem.CheckOnClick = True
        Me.MutekiModeToolStripMenuItem.Name = "MutekiModeToolStripMenuItem"
        Me.MutekiModeToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        Me.MutekiModeToolStripMenuItem.Text = "Muteki Mode"
        '
        'BladeCircleToolStripMenuItem
        '
        Me.BladeCircleToolStripMenuItem.CheckOnClick = True
        Me.BladeCircleToolStripMenuItem.Name = "BladeCircleToolStripMenuItem"
        Me.BladeCircleToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        Me.BladeCircleToolStripMenuItem.Text = "Blade Circle"
        '
        'MousePlayToolStripMenuItem
        '
        Me.MousePlayToolStripMenuItem.CheckOnClick = True
        Me.MousePlayToolStripMenuItem.Name = "MousePlayToolStripMenuItem"
        Me.MousePlayToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        Me.MousePlayToolStripMenuItem.Text = "Mouse Play"
    End Sub

End Class
