Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        CType(Me.PicBackEnd5_0_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLayerCg14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLayerImage1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLayerCg15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLayerCg16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndCg22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndCg23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPlayText00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicStartText01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPlayText01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicStartText00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGoodLuck1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndCg1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTheEnd1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicThankYou1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndText00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndText01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicStaffLineCg01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicStaffLineCg02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicStaffLineCg03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicScoreLineCg123, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLockPn1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLockPn2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLockPn3_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPlayText02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJikiSelect04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJikiSelect05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndCg24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndCg25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndCg26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGameOver1_1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGameOver2_1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGameOver3_1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJikiSuu123, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGage0_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGage0_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGage0_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGage0_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGage2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGage2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGage2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGage2_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGage1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGage1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGage1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGage1_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg01s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg02s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg03s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg04s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg00s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg05s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg06s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg07s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg08s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg09s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg10s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg11s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg12s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg13s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg14s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg15s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg16s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg17s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg18s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg19s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg20s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg21s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg22s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg23s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg24s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg25s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg26s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg27s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg28s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg29s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg30s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg31s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg32s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg33s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg34s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg35s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg36s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg37s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg38s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg39s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg40s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg41s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg42s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg43s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg44s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg45s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg46s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg47s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg48s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg49s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg50s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg52s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg53s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg51s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg54s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg55s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg56s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg57s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg58s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg59s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicText_CdCg_1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicText_CGOA_1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicText_CGCA_1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg_Lf_0_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 40
        '
        'PicOnScreen1
        '
        Me.PicOnScreen1.Location = New System.Drawing.Point(0, 38)
        Me.PicOnScreen1.Name = "PicOnScreen1"
        Me.PicOnScreen1.Size = New System.Drawing.Size(18, 18)
        Me.PicOnScreen1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicOnScreen1.TabIndex = 0
        Me.PicOnScreen1.TabStop = False
        '
        'PicTitle01_Ptn01
        '
        Me.PicTitle01_Ptn01.Location = New System.Drawing.Point(24, 38)
        Me.PicTitle01_Ptn01.Name = "PicTitle01_Ptn01"
        Me.PicTitle01_Ptn01.Size = New System.Drawing.Size(18, 18)
        Me.PicTitle01_Ptn01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTitle01_Ptn01.TabIndex = 1
        Me.PicTitle01_Ptn01.TabStop = False
        Me.PicTitle01_Ptn01.Visible = False
        '
        'PicTitle01_Ptn02
        '
        Me.PicTitle01_Ptn02.Location = New System.Drawing.Point(48, 38)
        Me.PicTitle01_Ptn02.Name = "PicTitle01_Ptn02"
        Me.PicTitle01_Ptn02.Size = New System.Drawing.Size(17, 18)
        Me.PicTitle01_Ptn02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTitle01_Ptn02.TabIndex = 2
        Me.PicTitle01_Ptn02.TabStop = False
        Me.PicTitle01_Ptn02.Visible = False
        '
        'PicTitle01_Ptn03
        '
        Me.PicTitle01_Ptn03.Location = New System.Drawing.Point(71, 38)
        Me.PicTitle01_Ptn03.Name = "PicTitle01_Ptn03"
        Me.PicTitle01_Ptn03.Size = New System.Drawing.Size(18, 18)
        Me.PicTitle01_Ptn03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTitle01_Ptn03.TabIndex = 3
        Me.PicTitle01_Ptn03.TabStop = False
        Me.PicTitle01_Ptn03.Visible = False
        '
        'PicTitle01_Ptn04
        '
        Me.PicTitle01_Ptn04.Location = New System.Drawing.Point(95, 38)
        Me.PicTitle01_Ptn04.Name = "PicTitle01_Ptn04"
        Me.PicTitle01_Ptn04.Size = New System.Drawing.Size(19, 18)
        Me.PicTitle01_Ptn04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTitle01_Ptn04.TabIndex = 4
        Me.PicTitle01_Ptn04.TabStop = False
        Me.PicTitle01_Ptn04.Visible = False
        '
        'PicTitle01_Ptn05
        '
        Me.PicTitle01_Ptn05.Location = New System.Drawing.Point(120, 38)
        Me.PicTitle01_Ptn05.Name = "PicTitle01_Ptn05"
        Me.PicTitle01_Ptn05.Size = New System.Drawing.Size(20, 18)
        Me.PicTitle01_Ptn05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTitle01_Ptn05.TabIndex = 5
        Me.PicTitle01_Ptn05.TabStop = False
        Me.PicTitle01_Ptn05.Visible = False
        '
        'PicOnScreen2
        '
        Me.PicOnScreen2.Location = New System.Drawing.Point(146, 38)
        Me.PicOnScreen2.Name = "PicOnScreen2"
        Me.PicOnScreen2.Size = New System.Drawing.Size(21, 18)
        Me.PicOnScreen2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicOnScreen2.TabIndex = 6
        Me.PicOnScreen2.TabStop = False
        Me.PicOnScreen2.Visible = False
        '
        'PicBack0_0_0
        '
        Me.PicBack0_0_0.Location = New System.Drawing.Point(173, 38)
        Me.PicBack0_0_0.Name = "PicBack0_0_0"
        Me.PicBack0_0_0.Size = New System.Drawing.Size(20, 18)
        Me.PicBack0_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack0_0_0.TabIndex = 7
        Me.PicBack0_0_0.TabStop = False
        Me.PicBack0_0_0.Visible = False
        '
        'PicBack0_0_0_Bou0_0_1
        '
        Me.PicBack0_0_0_Bou0_0_1.Location = New System.Drawing.Point(199, 38)
        Me.PicBack0_0_0_Bou0_0_1.Name = "PicBack0_0_0_Bou0_0_1"
        Me.PicBack0_0_0_Bou0_0_1.Size = New System.Drawing.Size(19, 18)
        Me.PicBack0_0_0_Bou0_0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack0_0_0_Bou0_0_1.TabIndex = 8
        Me.PicBack0_0_0_Bou0_0_1.TabStop = False
        Me.PicBack0_0_0_Bou0_0_1.Visible = False
        '
        'PicBack0_0_0_Bou0_0_2
        '
        Me.PicBack0_0_0_Bou0_0_2.Location = New System.Drawing.Point(224, 38)
        Me.PicBack0_0_0_Bou0_0_2.Name = "PicBack0_0_0_Bou0_0_2"
        Me.PicBack0_0_0_Bou0_0_2.Size = New System.Drawing.Size(18, 18)
        Me.PicBack0_0_0_Bou0_0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack0_0_0_Bou0_0_2.TabIndex = 9
        Me.PicBack0_0_0_Bou0_0_2.TabStop = False
        Me.PicBack0_0_0_Bou0_0_2.Visible = False
        '
        'PicBack0_0_0_Waka_U_0_0_0
        '
        Me.PicBack0_0_0_Waka_U_0_0_0.Location = New System.Drawing.Point(248, 38)
        Me.PicBack0_0_0_Waka_U_0_0_0.Name = "PicBack0_0_0_Waka_U_0_0_0"
        Me.PicBack0_0_0_Waka_U_0_0_0.Size = New System.Drawing.Size(19, 18)
        Me.PicBack0_0_0_Waka_U_0_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack0_0_0_Waka_U_0_0_0.TabIndex = 10
        Me.PicBack0_0_0_Waka_U_0_0_0.TabStop = False
        Me.PicBack0_0_0_Waka_U_0_0_0.Visible = False
        '
        'PicBack0_0_0_Waka_D_0_0_0
        '
        Me.PicBack0_0_0_Waka_D_0_0_0.Location = New System.Drawing.Point(273, 38)
        Me.PicBack0_0_0_Waka_D_0_0_0.Name = "PicBack0_0_0_Waka_D_0_0_0"
        Me.PicBack0_0_0_Waka_D_0_0_0.Size = New System.Drawing.Size(18, 18)
        Me.PicBack0_0_0_Waka_D_0_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack0_0_0_Waka_D_0_0_0.TabIndex = 11
        Me.PicBack0_0_0_Waka_D_0_0_0.TabStop = False
        Me.PicBack0_0_0_Waka_D_0_0_0.Visible = False
        '
        'PicJiki1
        '
        Me.PicJiki1.Location = New System.Drawing.Point(297, 38)
        Me.PicJiki1.Name = "PicJiki1"
        Me.PicJiki1.Size = New System.Drawing.Size(19, 18)
        Me.PicJiki1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1.TabIndex = 12
        Me.PicJiki1.TabStop = False
        Me.PicJiki1.Visible = False
        '
        'PicJiki2
        '
        Me.PicJiki2.Location = New System.Drawing.Point(322, 38)
        Me.PicJiki2.Name = "PicJiki2"
        Me.PicJiki2.Size = New System.Drawing.Size(19, 18)
        Me.PicJiki2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki2.TabIndex = 13
        Me.PicJiki2.TabStop = False
        Me.PicJiki2.Visible = False
        '
        'PicJiki3
        '
        Me.PicJiki3.Location = New System.Drawing.Point(347, 38)
        Me.PicJiki3.Name = "PicJiki3"
        Me.PicJiki3.Size = New System.Drawing.Size(19, 18)
        Me.PicJiki3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki3.TabIndex = 14
        Me.PicJiki3.TabStop = False
        Me.PicJiki3.Visible = False
        '
        'PicMyshot1yg
        '
        Me.PicMyshot1yg.Location = New System.Drawing.Point(372, 38)
        Me.PicMyshot1yg.Name = "PicMyshot1yg"
        Me.PicMyshot1yg.Size = New System.Drawing.Size(18, 18)
        Me.PicMyshot1yg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyshot1yg.TabIndex = 15
        Me.PicMyshot1yg.TabStop = False
        Me.PicMyshot1yg.Visible = False
        '
        'PicMyshot1ygy
        '
        Me.PicMyshot1ygy.Location = New System.Drawing.Point(396, 38)
        Me.PicMyshot1ygy.Name = "PicMyshot1ygy"
        Me.PicMyshot1ygy.Size = New System.Drawing.Size(19, 18)
        Me.PicMyshot1ygy.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyshot1ygy.TabIndex = 16
        Me.PicMyshot1ygy.TabStop = False
        Me.PicMyshot1ygy.Visible = False
        '
        'PicMyshot1ygb
        '
        Me.PicMyshot1ygb.Location = New System.Drawing.Point(421, 38)
        Me.PicMyshot1ygb.Name = "PicMyshot1ygb"
        Me.PicMyshot1ygb.Size = New System.Drawing.Size(18, 18)
        Me.PicMyshot1ygb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyshot1ygb.TabIndex = 17
        Me.PicMyshot1ygb.TabStop = False
        Me.PicMyshot1ygb.Visible = False
        '
        'PicZbak5b
        '
        Me.PicZbak5b.Location = New System.Drawing.Point(445, 38)
        Me.PicZbak5b.Name = "PicZbak5b"
        Me.PicZbak5b.Size = New System.Drawing.Size(17, 18)
        Me.PicZbak5b.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZbak5b.TabIndex = 18
        Me.PicZbak5b.TabStop = False
        Me.PicZbak5b.Visible = False
        '
        'PicZbak5bb
        '
        Me.PicZbak5bb.Location = New System.Drawing.Point(468, 38)
        Me.PicZbak5bb.Name = "PicZbak5bb"
        Me.PicZbak5bb.Size = New System.Drawing.Size(18, 18)
        Me.PicZbak5bb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZbak5bb.TabIndex = 19
        Me.PicZbak5bb.TabStop = False
        Me.PicZbak5bb.Visible = False
        '
        'PicMyshot1ygg
        '
        Me.PicMyshot1ygg.Location = New System.Drawing.Point(492, 38)
        Me.PicMyshot1ygg.Name = "PicMyshot1ygg"
        Me.PicMyshot1ygg.Size = New System.Drawing.Size(18, 18)
        Me.PicMyshot1ygg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyshot1ygg.TabIndex = 20
        Me.PicMyshot1ygg.TabStop = False
        Me.PicMyshot1ygg.Visible = False
        '
        'PicMyshot1ygg_l
        '
        Me.PicMyshot1ygg_l.Location = New System.Drawing.Point(516, 38)
        Me.PicMyshot1ygg_l.Name = "PicMyshot1ygg_l"
        Me.PicMyshot1ygg_l.Size = New System.Drawing.Size(19, 18)
        Me.PicMyshot1ygg_l.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyshot1ygg_l.TabIndex = 21
        Me.PicMyshot1ygg_l.TabStop = False
        Me.PicMyshot1ygg_l.Visible = False
        '
        'PicMyshot1ygr
        '
        Me.PicMyshot1ygr.Location = New System.Drawing.Point(541, 38)
        Me.PicMyshot1ygr.Name = "PicMyshot1ygr"
        Me.PicMyshot1ygr.Size = New System.Drawing.Size(20, 18)
        Me.PicMyshot1ygr.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyshot1ygr.TabIndex = 22
        Me.PicMyshot1ygr.TabStop = False
        Me.PicMyshot1ygr.Visible = False
        '
        'PicMyshot1ygr_s
        '
        Me.PicMyshot1ygr_s.Location = New System.Drawing.Point(567, 38)
        Me.PicMyshot1ygr_s.Name = "PicMyshot1ygr_s"
        Me.PicMyshot1ygr_s.Size = New System.Drawing.Size(18, 18)
        Me.PicMyshot1ygr_s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyshot1ygr_s.TabIndex = 23
        Me.PicMyshot1ygr_s.TabStop = False
        Me.PicMyshot1ygr_s.Visible = False
        '
        'PicBack0_0_0_Bou0_0_3
        '
        Me.PicBack0_0_0_Bou0_0_3.Location = New System.Drawing.Point(591, 38)
        Me.PicBack0_0_0_Bou0_0_3.Name = "PicBack0_0_0_Bou0_0_3"
        Me.PicBack0_0_0_Bou0_0_3.Size = New System.Drawing.Size(17, 18)
        Me.PicBack0_0_0_Bou0_0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack0_0_0_Bou0_0_3.TabIndex = 24
        Me.PicBack0_0_0_Bou0_0_3.TabStop = False
        Me.PicBack0_0_0_Bou0_0_3.Visible = False
        '
        'PicBack0_0_0_Bou0_0_4
        '
        Me.PicBack0_0_0_Bou0_0_4.Location = New System.Drawing.Point(614, 38)
        Me.PicBack0_0_0_Bou0_0_4.Name = "PicBack0_0_0_Bou0_0_4"
        Me.PicBack0_0_0_Bou0_0_4.Size = New System.Drawing.Size(17, 18)
        Me.PicBack0_0_0_Bou0_0_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack0_0_0_Bou0_0_4.TabIndex = 25
        Me.PicBack0_0_0_Bou0_0_4.TabStop = False
        Me.PicBack0_0_0_Bou0_0_4.Visible = False
        '
        'PicBack0_0_0_Mk0_0_0
        '
        Me.PicBack0_0_0_Mk0_0_0.Location = New System.Drawing.Point(637, 38)
        Me.PicBack0_0_0_Mk0_0_0.Name = "PicBack0_0_0_Mk0_0_0"
        Me.PicBack0_0_0_Mk0_0_0.Size = New System.Drawing.Size(17, 18)
        Me.PicBack0_0_0_Mk0_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack0_0_0_Mk0_0_0.TabIndex = 26
        Me.PicBack0_0_0_Mk0_0_0.TabStop = False
        Me.PicBack0_0_0_Mk0_0_0.Visible = False
        '
        'PicBack0_0_0_Waka_U_1_0_0
        '
        Me.PicBack0_0_0_Waka_U_1_0_0.Location = New System.Drawing.Point(660, 38)
        Me.PicBack0_0_0_Waka_U_1_0_0.Name = "PicBack0_0_0_Waka_U_1_0_0"
        Me.PicBack0_0_0_Waka_U_1_0_0.Size = New System.Drawing.Size(18, 18)
        Me.PicBack0_0_0_Waka_U_1_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack0_0_0_Waka_U_1_0_0.TabIndex = 27
        Me.PicBack0_0_0_Waka_U_1_0_0.TabStop = False
        Me.PicBack0_0_0_Waka_U_1_0_0.Visible = False
        '
        'PicBack0_0_0_Waka_D_1_0_0
        '
        Me.PicBack0_0_0_Waka_D_1_0_0.Location = New System.Drawing.Point(684, 38)
        Me.PicBack0_0_0_Waka_D_1_0_0.Name = "PicBack0_0_0_Waka_D_1_0_0"
        Me.PicBack0_0_0_Waka_D_1_0_0.Size = New System.Drawing.Size(18, 18)
        Me.PicBack0_0_0_Waka_D_1_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack0_0_0_Waka_D_1_0_0.TabIndex = 28
        Me.PicBack0_0_0_Waka_D_1_0_0.TabStop = False
        Me.PicBack0_0_0_Waka_D_1_0_0.Visible = False
        '
        'PicJiki1_1Shot1_1
        '
        Me.PicJiki1_1Shot1_1.Location = New System.Drawing.Point(708, 38)
        Me.PicJiki1_1Shot1_1.Name = "PicJiki1_1Shot1_1"
        Me.PicJiki1_1Shot1_1.Size = New System.Drawing.Size(17, 18)
        Me.PicJiki1_1Shot1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1Shot1_1.TabIndex = 29
        Me.PicJiki1_1Shot1_1.TabStop = False
        Me.PicJiki1_1Shot1_1.Visible = False
        '
        'PicJiki1_1Shot1_2
        '
        Me.PicJiki1_1Shot1_2.Location = New System.Drawing.Point(731, 38)
        Me.PicJiki1_1Shot1_2.Name = "PicJiki1_1Shot1_2"
        Me.PicJiki1_1Shot1_2.Size = New System.Drawing.Size(17, 18)
        Me.PicJiki1_1Shot1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1Shot1_2.TabIndex = 30
        Me.PicJiki1_1Shot1_2.TabStop = False
        Me.PicJiki1_1Shot1_2.Visible = False
        '
        'PicJiki1_1Shot1_3
        '
        Me.PicJiki1_1Shot1_3.Location = New System.Drawing.Point(754, 38)
        Me.PicJiki1_1Shot1_3.Name = "PicJiki1_1Shot1_3"
        Me.PicJiki1_1Shot1_3.Size = New System.Drawing.Size(18, 18)
        Me.PicJiki1_1Shot1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1Shot1_3.TabIndex = 31
        Me.PicJiki1_1Shot1_3.TabStop = False
        Me.PicJiki1_1Shot1_3.Visible = False
        '
        'PicJiki1_1Shot1_4
        '
        Me.PicJiki1_1Shot1_4.Location = New System.Drawing.Point(778, 38)
        Me.PicJiki1_1Shot1_4.Name = "PicJiki1_1Shot1_4"
        Me.PicJiki1_1Shot1_4.Size = New System.Drawing.Size(21, 18)
        Me.PicJiki1_1Shot1_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1Shot1_4.TabIndex = 32
        Me.PicJiki1_1Shot1_4.TabStop = False
        Me.PicJiki1_1Shot1_4.Visible = False
        '
        'PicMyshot1ygmb
        '
        Me.PicMyshot1ygmb.Location = New System.Drawing.Point(0, 62)
        Me.PicMyshot1ygmb.Name = "PicMyshot1ygmb"
        Me.PicMyshot1ygmb.Size = New System.Drawing.Size(18, 18)
        Me.PicMyshot1ygmb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyshot1ygmb.TabIndex = 33
        Me.PicMyshot1ygmb.TabStop = False
        Me.PicMyshot1ygmb.Visible = False
        '
        'PicJiki1_1Shot1_5
        '
        Me.PicJiki1_1Shot1_5.Location = New System.Drawing.Point(24, 62)
        Me.PicJiki1_1Shot1_5.Name = "PicJiki1_1Shot1_5"
        Me.PicJiki1_1Shot1_5.Size = New System.Drawing.Size(18, 18)
        Me.PicJiki1_1Shot1_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1Shot1_5.TabIndex = 34
        Me.PicJiki1_1Shot1_5.TabStop = False
        Me.PicJiki1_1Shot1_5.Visible = False
        '
        'PicJiki1_1Shot1_6
        '
        Me.PicJiki1_1Shot1_6.Location = New System.Drawing.Point(48, 62)
        Me.PicJiki1_1Shot1_6.Name = "PicJiki1_1Shot1_6"
        Me.PicJiki1_1Shot1_6.Size = New System.Drawing.Size(17, 18)
        Me.PicJiki1_1Shot1_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1Shot1_6.TabIndex = 35
        Me.PicJiki1_1Shot1_6.TabStop = False
        Me.PicJiki1_1Shot1_6.Visible = False
        '
        'PicJiki1_1Shot1_7
        '
        Me.PicJiki1_1Shot1_7.Location = New System.Drawing.Point(71, 62)
        Me.PicJiki1_1Shot1_7.Name = "PicJiki1_1Shot1_7"
        Me.PicJiki1_1Shot1_7.Size = New System.Drawing.Size(18, 18)
        Me.PicJiki1_1Shot1_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1Shot1_7.TabIndex = 36
        Me.PicJiki1_1Shot1_7.TabStop = False
        Me.PicJiki1_1Shot1_7.Visible = False
        '
        'PicJiki1_1Shot1_8
        '
        Me.PicJiki1_1Shot1_8.Location = New System.Drawing.Point(95, 62)
        Me.PicJiki1_1Shot1_8.Name = "PicJiki1_1Shot1_8"
        Me.PicJiki1_1Shot1_8.Size = New System.Drawing.Size(19, 18)
        Me.PicJiki1_1Shot1_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1Shot1_8.TabIndex = 37
        Me.PicJiki1_1Shot1_8.TabStop = False
        Me.PicJiki1_1Shot1_8.Visible = False
        '
        'PicMyshot1ygp
        '
        Me.PicMyshot1ygp.Location = New System.Drawing.Point(120, 62)
        Me.PicMyshot1ygp.Name = "PicMyshot1ygp"
        Me.PicMyshot1ygp.Size = New System.Drawing.Size(20, 18)
        Me.PicMyshot1ygp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyshot1ygp.TabIndex = 38
        Me.PicMyshot1ygp.TabStop = False
        Me.PicMyshot1ygp.Visible = False
        '
        'PicJiki1_1Shot1_9
        '
        Me.PicJiki1_1Shot1_9.Location = New System.Drawing.Point(146, 62)
        Me.PicJiki1_1Shot1_9.Name = "PicJiki1_1Shot1_9"
        Me.PicJiki1_1Shot1_9.Size = New System.Drawing.Size(21, 18)
        Me.PicJiki1_1Shot1_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1Shot1_9.TabIndex = 39
        Me.PicJiki1_1Shot1_9.TabStop = False
        Me.PicJiki1_1Shot1_9.Visible = False
        '
        'PicJiki1_1Shot1_10
        '
        Me.PicJiki1_1Shot1_10.Location = New System.Drawing.Point(173, 62)
        Me.PicJiki1_1Shot1_10.Name = "PicJiki1_1Shot1_10"
        Me.PicJiki1_1Shot1_10.Size = New System.Drawing.Size(20, 18)
        Me.PicJiki1_1Shot1_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1Shot1_10.TabIndex = 40
        Me.PicJiki1_1Shot1_10.TabStop = False
        Me.PicJiki1_1Shot1_10.Visible = False
        '
        'PicJiki1_1Shot1_11
        '
        Me.PicJiki1_1Shot1_11.Location = New System.Drawing.Point(199, 62)
        Me.PicJiki1_1Shot1_11.Name = "PicJiki1_1Shot1_11"
        Me.PicJiki1_1Shot1_11.Size = New System.Drawing.Size(19, 18)
        Me.PicJiki1_1Shot1_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1Shot1_11.TabIndex = 41
        Me.PicJiki1_1Shot1_11.TabStop = False
        Me.PicJiki1_1Shot1_11.Visible = False
        '
        'PicJiki1_1Shot1_12
        '
        Me.PicJiki1_1Shot1_12.Location = New System.Drawing.Point(224, 62)
        Me.PicJiki1_1Shot1_12.Name = "PicJiki1_1Shot1_12"
        Me.PicJiki1_1Shot1_12.Size = New System.Drawing.Size(18, 18)
        Me.PicJiki1_1Shot1_12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1Shot1_12.TabIndex = 42
        Me.PicJiki1_1Shot1_12.TabStop = False
        Me.PicJiki1_1Shot1_12.Visible = False
        '
        'PicJikiSelect00
        '
        Me.PicJikiSelect00.Location = New System.Drawing.Point(248, 62)
        Me.PicJikiSelect00.Name = "PicJikiSelect00"
        Me.PicJikiSelect00.Size = New System.Drawing.Size(19, 18)
        Me.PicJikiSelect00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJikiSelect00.TabIndex = 43
        Me.PicJikiSelect00.TabStop = False
        Me.PicJikiSelect00.Visible = False
        '
        'PicJikiSelect01
        '
        Me.PicJikiSelect01.Location = New System.Drawing.Point(273, 62)
        Me.PicJikiSelect01.Name = "PicJikiSelect01"
        Me.PicJikiSelect01.Size = New System.Drawing.Size(18, 18)
        Me.PicJikiSelect01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJikiSelect01.TabIndex = 44
        Me.PicJikiSelect01.TabStop = False
        Me.PicJikiSelect01.Visible = False
        '
        'PicJikiSelect02
        '
        Me.PicJikiSelect02.Location = New System.Drawing.Point(297, 62)
        Me.PicJikiSelect02.Name = "PicJikiSelect02"
        Me.PicJikiSelect02.Size = New System.Drawing.Size(19, 18)
        Me.PicJikiSelect02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJikiSelect02.TabIndex = 45
        Me.PicJikiSelect02.TabStop = False
        Me.PicJikiSelect02.Visible = False
        '
        'PicJikiSelect03
        '
        Me.PicJikiSelect03.Location = New System.Drawing.Point(322, 62)
        Me.PicJikiSelect03.Name = "PicJikiSelect03"
        Me.PicJikiSelect03.Size = New System.Drawing.Size(19, 18)
        Me.PicJikiSelect03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJikiSelect03.TabIndex = 46
        Me.PicJikiSelect03.TabStop = False
        Me.PicJikiSelect03.Visible = False
        '
        'PicBack1_0_0
        '
        Me.PicBack1_0_0.Location = New System.Drawing.Point(347, 62)
        Me.PicBack1_0_0.Name = "PicBack1_0_0"
        Me.PicBack1_0_0.Size = New System.Drawing.Size(19, 18)
        Me.PicBack1_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack1_0_0.TabIndex = 47
        Me.PicBack1_0_0.TabStop = False
        Me.PicBack1_0_0.Visible = False
        '
        'PicBack1_0_0_Waka_U_0_0_0
        '
        Me.PicBack1_0_0_Waka_U_0_0_0.Location = New System.Drawing.Point(372, 62)
        Me.PicBack1_0_0_Waka_U_0_0_0.Name = "PicBack1_0_0_Waka_U_0_0_0"
        Me.PicBack1_0_0_Waka_U_0_0_0.Size = New System.Drawing.Size(18, 18)
        Me.PicBack1_0_0_Waka_U_0_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack1_0_0_Waka_U_0_0_0.TabIndex = 48
        Me.PicBack1_0_0_Waka_U_0_0_0.TabStop = False
        Me.PicBack1_0_0_Waka_U_0_0_0.Visible = False
        '
        'PicBack1_0_0_Waka_D_0_0_0
        '
        Me.PicBack1_0_0_Waka_D_0_0_0.Location = New System.Drawing.Point(396, 62)
        Me.PicBack1_0_0_Waka_D_0_0_0.Name = "PicBack1_0_0_Waka_D_0_0_0"
        Me.PicBack1_0_0_Waka_D_0_0_0.Size = New System.Drawing.Size(19, 18)
        Me.PicBack1_0_0_Waka_D_0_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack1_0_0_Waka_D_0_0_0.TabIndex = 49
        Me.PicBack1_0_0_Waka_D_0_0_0.TabStop = False
        Me.PicBack1_0_0_Waka_D_0_0_0.Visible = False
        '
        'PicBack2_0_0
        '
        Me.PicBack2_0_0.Location = New System.Drawing.Point(421, 62)
        Me.PicBack2_0_0.Name = "PicBack2_0_0"
        Me.PicBack2_0_0.Size = New System.Drawing.Size(18, 18)
        Me.PicBack2_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack2_0_0.TabIndex = 50
        Me.PicBack2_0_0.TabStop = False
        Me.PicBack2_0_0.Visible = False
        '
        'PicBack2_0_0_Waka_U_0_0_0
        '
        Me.PicBack2_0_0_Waka_U_0_0_0.Location = New System.Drawing.Point(445, 62)
        Me.PicBack2_0_0_Waka_U_0_0_0.Name = "PicBack2_0_0_Waka_U_0_0_0"
        Me.PicBack2_0_0_Waka_U_0_0_0.Size = New System.Drawing.Size(17, 18)
        Me.PicBack2_0_0_Waka_U_0_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack2_0_0_Waka_U_0_0_0.TabIndex = 51
        Me.PicBack2_0_0_Waka_U_0_0_0.TabStop = False
        Me.PicBack2_0_0_Waka_U_0_0_0.Visible = False
        '
        'PicBack2_0_0_Waka_D_0_0_0
        '
        Me.PicBack2_0_0_Waka_D_0_0_0.Location = New System.Drawing.Point(468, 62)
        Me.PicBack2_0_0_Waka_D_0_0_0.Name = "PicBack2_0_0_Waka_D_0_0_0"
        Me.PicBack2_0_0_Waka_D_0_0_0.Size = New System.Drawing.Size(18, 18)
        Me.PicBack2_0_0_Waka_D_0_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack2_0_0_Waka_D_0_0_0.TabIndex = 52
        Me.PicBack2_0_0_Waka_D_0_0_0.TabStop = False
        Me.PicBack2_0_0_Waka_D_0_0_0.Visible = False
        '
        'PicBack1_0_0_Mk0_0_0
        '
        Me.PicBack1_0_0_Mk0_0_0.Location = New System.Drawing.Point(492, 62)
        Me.PicBack1_0_0_Mk0_0_0.Name = "PicBack1_0_0_Mk0_0_0"
        Me.PicBack1_0_0_Mk0_0_0.Size = New System.Drawing.Size(18, 18)
        Me.PicBack1_0_0_Mk0_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack1_0_0_Mk0_0_0.TabIndex = 53
        Me.PicBack1_0_0_Mk0_0_0.TabStop = False
        Me.PicBack1_0_0_Mk0_0_0.Visible = False
        '
        'PicBack1_0_0_Mk0_0_1
        '
        Me.PicBack1_0_0_Mk0_0_1.Location = New System.Drawing.Point(516, 62)
        Me.PicBack1_0_0_Mk0_0_1.Name = "PicBack1_0_0_Mk0_0_1"
        Me.PicBack1_0_0_Mk0_0_1.Size = New System.Drawing.Size(19, 18)
        Me.PicBack1_0_0_Mk0_0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack1_0_0_Mk0_0_1.TabIndex = 54
        Me.PicBack1_0_0_Mk0_0_1.TabStop = False
        Me.PicBack1_0_0_Mk0_0_1.Visible = False
        '
        'PicBack2_0_0_Mk0_0_0
        '
        Me.PicBack2_0_0_Mk0_0_0.Location = New System.Drawing.Point(541, 62)
        Me.PicBack2_0_0_Mk0_0_0.Name = "PicBack2_0_0_Mk0_0_0"
        Me.PicBack2_0_0_Mk0_0_0.Size = New System.Drawing.Size(20, 18)
        Me.PicBack2_0_0_Mk0_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack2_0_0_Mk0_0_0.TabIndex = 55
        Me.PicBack2_0_0_Mk0_0_0.TabStop = False
        Me.PicBack2_0_0_Mk0_0_0.Visible = False
        '
        'PicBack2_0_0_Mk0_0_1
        '
        Me.PicBack2_0_0_Mk0_0_1.Location = New System.Drawing.Point(567, 62)
        Me.PicBack2_0_0_Mk0_0_1.Name = "PicBack2_0_0_Mk0_0_1"
        Me.PicBack2_0_0_Mk0_0_1.Size = New System.Drawing.Size(18, 18)
        Me.PicBack2_0_0_Mk0_0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack2_0_0_Mk0_0_1.TabIndex = 56
        Me.PicBack2_0_0_Mk0_0_1.TabStop = False
        Me.PicBack2_0_0_Mk0_0_1.Visible = False
        '
        'PicBack0_0_0_Mk0_0_2
        '
        Me.PicBack0_0_0_Mk0_0_2.Location = New System.Drawing.Point(591, 62)
        Me.PicBack0_0_0_Mk0_0_2.Name = "PicBack0_0_0_Mk0_0_2"
        Me.PicBack0_0_0_Mk0_0_2.Size = New System.Drawing.Size(17, 18)
        Me.PicBack0_0_0_Mk0_0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack0_0_0_Mk0_0_2.TabIndex = 57
        Me.PicBack0_0_0_Mk0_0_2.TabStop = False
        Me.PicBack0_0_0_Mk0_0_2.Visible = False
        '
        'PicBack0_0_0_Mk0_0_3
        '
        Me.PicBack0_0_0_Mk0_0_3.Location = New System.Drawing.Point(614, 62)
        Me.PicBack0_0_0_Mk0_0_3.Name = "PicBack0_0_0_Mk0_0_3"
        Me.PicBack0_0_0_Mk0_0_3.Size = New System.Drawing.Size(17, 18)
        Me.PicBack0_0_0_Mk0_0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack0_0_0_Mk0_0_3.TabIndex = 58
        Me.PicBack0_0_0_Mk0_0_3.TabStop = False
        Me.PicBack0_0_0_Mk0_0_3.Visible = False
        '
        'PicGameStart1_1
        '
        Me.PicGameStart1_1.Location = New System.Drawing.Point(637, 62)
        Me.PicGameStart1_1.Name = "PicGameStart1_1"
        Me.PicGameStart1_1.Size = New System.Drawing.Size(17, 18)
        Me.PicGameStart1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGameStart1_1.TabIndex = 59
        Me.PicGameStart1_1.TabStop = False
        Me.PicGameStart1_1.Visible = False
        '
        'PicStageNo1_1
        '
        Me.PicStageNo1_1.Location = New System.Drawing.Point(660, 62)
        Me.PicStageNo1_1.Name = "PicStageNo1_1"
        Me.PicStageNo1_1.Size = New System.Drawing.Size(18, 18)
        Me.PicStageNo1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStageNo1_1.TabIndex = 60
        Me.PicStageNo1_1.TabStop = False
        Me.PicStageNo1_1.Visible = False
        '
        'PicTeki1_0_1
        '
        Me.PicTeki1_0_1.Location = New System.Drawing.Point(684, 62)
        Me.PicTeki1_0_1.Name = "PicTeki1_0_1"
        Me.PicTeki1_0_1.Size = New System.Drawing.Size(18, 18)
        Me.PicTeki1_0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_1.TabIndex = 61
        Me.PicTeki1_0_1.TabStop = False
        Me.PicTeki1_0_1.Visible = False
        '
        'PicTeki1_0_2
        '
        Me.PicTeki1_0_2.Location = New System.Drawing.Point(708, 62)
        Me.PicTeki1_0_2.Name = "PicTeki1_0_2"
        Me.PicTeki1_0_2.Size = New System.Drawing.Size(17, 18)
        Me.PicTeki1_0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_2.TabIndex = 62
        Me.PicTeki1_0_2.TabStop = False
        Me.PicTeki1_0_2.Visible = False
        '
        'PicTeki1_0_3
        '
        Me.PicTeki1_0_3.Location = New System.Drawing.Point(731, 62)
        Me.PicTeki1_0_3.Name = "PicTeki1_0_3"
        Me.PicTeki1_0_3.Size = New System.Drawing.Size(17, 18)
        Me.PicTeki1_0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_3.TabIndex = 63
        Me.PicTeki1_0_3.TabStop = False
        Me.PicTeki1_0_3.Visible = False
        '
        'PicTeki1_0_4
        '
        Me.PicTeki1_0_4.Location = New System.Drawing.Point(754, 62)
        Me.PicTeki1_0_4.Name = "PicTeki1_0_4"
        Me.PicTeki1_0_4.Size = New System.Drawing.Size(18, 18)
        Me.PicTeki1_0_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_4.TabIndex = 64
        Me.PicTeki1_0_4.TabStop = False
        Me.PicTeki1_0_4.Visible = False
        '
        'PicTeki1_0_5
        '
        Me.PicTeki1_0_5.Location = New System.Drawing.Point(778, 62)
        Me.PicTeki1_0_5.Name = "PicTeki1_0_5"
        Me.PicTeki1_0_5.Size = New System.Drawing.Size(21, 18)
        Me.PicTeki1_0_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_5.TabIndex = 65
        Me.PicTeki1_0_5.TabStop = False
        Me.PicTeki1_0_5.Visible = False
        '
        'PicTeki1_0_6
        '
        Me.PicTeki1_0_6.Location = New System.Drawing.Point(0, 86)
        Me.PicTeki1_0_6.Name = "PicTeki1_0_6"
        Me.PicTeki1_0_6.Size = New System.Drawing.Size(18, 16)
        Me.PicTeki1_0_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_6.TabIndex = 66
        Me.PicTeki1_0_6.TabStop = False
        Me.PicTeki1_0_6.Visible = False
        '
        'PicTeki1_0_7
        '
        Me.PicTeki1_0_7.Location = New System.Drawing.Point(24, 86)
        Me.PicTeki1_0_7.Name = "PicTeki1_0_7"
        Me.PicTeki1_0_7.Size = New System.Drawing.Size(18, 16)
        Me.PicTeki1_0_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_7.TabIndex = 67
        Me.PicTeki1_0_7.TabStop = False
        Me.PicTeki1_0_7.Visible = False
        '
        'PicTeki1_0_8
        '
        Me.PicTeki1_0_8.Location = New System.Drawing.Point(48, 86)
        Me.PicTeki1_0_8.Name = "PicTeki1_0_8"
        Me.PicTeki1_0_8.Size = New System.Drawing.Size(17, 16)
        Me.PicTeki1_0_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_8.TabIndex = 68
        Me.PicTeki1_0_8.TabStop = False
        Me.PicTeki1_0_8.Visible = False
        '
        'PicTeki1_0_9
        '
        Me.PicTeki1_0_9.Location = New System.Drawing.Point(71, 86)
        Me.PicTeki1_0_9.Name = "PicTeki1_0_9"
        Me.PicTeki1_0_9.Size = New System.Drawing.Size(18, 16)
        Me.PicTeki1_0_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_9.TabIndex = 69
        Me.PicTeki1_0_9.TabStop = False
        Me.PicTeki1_0_9.Visible = False
        '
        'PicZbak5bgg
        '
        Me.PicZbak5bgg.Location = New System.Drawing.Point(95, 86)
        Me.PicZbak5bgg.Name = "PicZbak5bgg"
        Me.PicZbak5bgg.Size = New System.Drawing.Size(19, 16)
        Me.PicZbak5bgg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZbak5bgg.TabIndex = 70
        Me.PicZbak5bgg.TabStop = False
        Me.PicZbak5bgg.Visible = False
        '
        'PicZbak5bsp
        '
        Me.PicZbak5bsp.Location = New System.Drawing.Point(120, 86)
        Me.PicZbak5bsp.Name = "PicZbak5bsp"
        Me.PicZbak5bsp.Size = New System.Drawing.Size(20, 16)
        Me.PicZbak5bsp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZbak5bsp.TabIndex = 71
        Me.PicZbak5bsp.TabStop = False
        Me.PicZbak5bsp.Visible = False
        '
        'PicHahenen_0_7
        '
        Me.PicHahenen_0_7.Location = New System.Drawing.Point(146, 86)
        Me.PicHahenen_0_7.Name = "PicHahenen_0_7"
        Me.PicHahenen_0_7.Size = New System.Drawing.Size(21, 16)
        Me.PicHahenen_0_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicHahenen_0_7.TabIndex = 72
        Me.PicHahenen_0_7.TabStop = False
        Me.PicHahenen_0_7.Visible = False
        '
        'PicValh3_1_0
        '
        Me.PicValh3_1_0.Location = New System.Drawing.Point(173, 86)
        Me.PicValh3_1_0.Name = "PicValh3_1_0"
        Me.PicValh3_1_0.Size = New System.Drawing.Size(20, 16)
        Me.PicValh3_1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicValh3_1_0.TabIndex = 73
        Me.PicValh3_1_0.TabStop = False
        Me.PicValh3_1_0.Visible = False
        '
        'PicValh3_1_0_stf1_0
        '
        Me.PicValh3_1_0_stf1_0.Location = New System.Drawing.Point(199, 86)
        Me.PicValh3_1_0_stf1_0.Name = "PicValh3_1_0_stf1_0"
        Me.PicValh3_1_0_stf1_0.Size = New System.Drawing.Size(19, 16)
        Me.PicValh3_1_0_stf1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicValh3_1_0_stf1_0.TabIndex = 74
        Me.PicValh3_1_0_stf1_0.TabStop = False
        Me.PicValh3_1_0_stf1_0.Visible = False
        '
        'PicVal3_1_0
        '
        Me.PicVal3_1_0.Location = New System.Drawing.Point(224, 86)
        Me.PicVal3_1_0.Name = "PicVal3_1_0"
        Me.PicVal3_1_0.Size = New System.Drawing.Size(18, 16)
        Me.PicVal3_1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicVal3_1_0.TabIndex = 75
        Me.PicVal3_1_0.TabStop = False
        Me.PicVal3_1_0.Visible = False
        '
        'PicVal3_1_0_stf1_0
        '
        Me.PicVal3_1_0_stf1_0.Location = New System.Drawing.Point(248, 86)
        Me.PicVal3_1_0_stf1_0.Name = "PicVal3_1_0_stf1_0"
        Me.PicVal3_1_0_stf1_0.Size = New System.Drawing.Size(19, 16)
        Me.PicVal3_1_0_stf1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicVal3_1_0_stf1_0.TabIndex = 76
        Me.PicVal3_1_0_stf1_0.TabStop = False
        Me.PicVal3_1_0_stf1_0.Visible = False
        '
        'PicE_Laser0_0_1
        '
        Me.PicE_Laser0_0_1.Location = New System.Drawing.Point(273, 86)
        Me.PicE_Laser0_0_1.Name = "PicE_Laser0_0_1"
        Me.PicE_Laser0_0_1.Size = New System.Drawing.Size(18, 16)
        Me.PicE_Laser0_0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicE_Laser0_0_1.TabIndex = 77
        Me.PicE_Laser0_0_1.TabStop = False
        Me.PicE_Laser0_0_1.Visible = False
        '
        'PicJiki1_Bkf1_1
        '
        Me.PicJiki1_Bkf1_1.Location = New System.Drawing.Point(297, 86)
        Me.PicJiki1_Bkf1_1.Name = "PicJiki1_Bkf1_1"
        Me.PicJiki1_Bkf1_1.Size = New System.Drawing.Size(19, 16)
        Me.PicJiki1_Bkf1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_Bkf1_1.TabIndex = 78
        Me.PicJiki1_Bkf1_1.TabStop = False
        Me.PicJiki1_Bkf1_1.Visible = False
        '
        'PicJiki2_Bkf1_1
        '
        Me.PicJiki2_Bkf1_1.Location = New System.Drawing.Point(322, 86)
        Me.PicJiki2_Bkf1_1.Name = "PicJiki2_Bkf1_1"
        Me.PicJiki2_Bkf1_1.Size = New System.Drawing.Size(19, 16)
        Me.PicJiki2_Bkf1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki2_Bkf1_1.TabIndex = 79
        Me.PicJiki2_Bkf1_1.TabStop = False
        Me.PicJiki2_Bkf1_1.Visible = False
        '
        'PicJiki2_Bkf1_2
        '
        Me.PicJiki2_Bkf1_2.Location = New System.Drawing.Point(347, 86)
        Me.PicJiki2_Bkf1_2.Name = "PicJiki2_Bkf1_2"
        Me.PicJiki2_Bkf1_2.Size = New System.Drawing.Size(19, 16)
        Me.PicJiki2_Bkf1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki2_Bkf1_2.TabIndex = 80
        Me.PicJiki2_Bkf1_2.TabStop = False
        Me.PicJiki2_Bkf1_2.Visible = False
        '
        'PicJiki3_Bkf1_1
        '
        Me.PicJiki3_Bkf1_1.Location = New System.Drawing.Point(372, 86)
        Me.PicJiki3_Bkf1_1.Name = "PicJiki3_Bkf1_1"
        Me.PicJiki3_Bkf1_1.Size = New System.Drawing.Size(18, 16)
        Me.PicJiki3_Bkf1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki3_Bkf1_1.TabIndex = 81
        Me.PicJiki3_Bkf1_1.TabStop = False
        Me.PicJiki3_Bkf1_1.Visible = False
        '
        'PicJiki3_Bkf1_2
        '
        Me.PicJiki3_Bkf1_2.Location = New System.Drawing.Point(396, 86)
        Me.PicJiki3_Bkf1_2.Name = "PicJiki3_Bkf1_2"
        Me.PicJiki3_Bkf1_2.Size = New System.Drawing.Size(19, 16)
        Me.PicJiki3_Bkf1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki3_Bkf1_2.TabIndex = 82
        Me.PicJiki3_Bkf1_2.TabStop = False
        Me.PicJiki3_Bkf1_2.Visible = False
        '
        'PicHou0_0
        '
        Me.PicHou0_0.Location = New System.Drawing.Point(421, 86)
        Me.PicHou0_0.Name = "PicHou0_0"
        Me.PicHou0_0.Size = New System.Drawing.Size(18, 16)
        Me.PicHou0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicHou0_0.TabIndex = 83
        Me.PicHou0_0.TabStop = False
        Me.PicHou0_0.Visible = False
        '
        'PicHou0_1
        '
        Me.PicHou0_1.Location = New System.Drawing.Point(445, 86)
        Me.PicHou0_1.Name = "PicHou0_1"
        Me.PicHou0_1.Size = New System.Drawing.Size(17, 16)
        Me.PicHou0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicHou0_1.TabIndex = 84
        Me.PicHou0_1.TabStop = False
        Me.PicHou0_1.Visible = False
        '
        'PicHou0_2
        '
        Me.PicHou0_2.Location = New System.Drawing.Point(468, 86)
        Me.PicHou0_2.Name = "PicHou0_2"
        Me.PicHou0_2.Size = New System.Drawing.Size(18, 16)
        Me.PicHou0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicHou0_2.TabIndex = 85
        Me.PicHou0_2.TabStop = False
        Me.PicHou0_2.Visible = False
        '
        'PicHou0_3
        '
        Me.PicHou0_3.Location = New System.Drawing.Point(492, 86)
        Me.PicHou0_3.Name = "PicHou0_3"
        Me.PicHou0_3.Size = New System.Drawing.Size(18, 16)
        Me.PicHou0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicHou0_3.TabIndex = 86
        Me.PicHou0_3.TabStop = False
        Me.PicHou0_3.Visible = False
        '
        'PicHou0_4
        '
        Me.PicHou0_4.Location = New System.Drawing.Point(516, 86)
        Me.PicHou0_4.Name = "PicHou0_4"
        Me.PicHou0_4.Size = New System.Drawing.Size(19, 16)
        Me.PicHou0_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicHou0_4.TabIndex = 87
        Me.PicHou0_4.TabStop = False
        Me.PicHou0_4.Visible = False
        '
        'PicHou0_5
        '
        Me.PicHou0_5.Location = New System.Drawing.Point(541, 86)
        Me.PicHou0_5.Name = "PicHou0_5"
        Me.PicHou0_5.Size = New System.Drawing.Size(20, 16)
        Me.PicHou0_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicHou0_5.TabIndex = 88
        Me.PicHou0_5.TabStop = False
        Me.PicHou0_5.Visible = False
        '
        'PicHou0_6
        '
        Me.PicHou0_6.Location = New System.Drawing.Point(567, 86)
        Me.PicHou0_6.Name = "PicHou0_6"
        Me.PicHou0_6.Size = New System.Drawing.Size(18, 16)
        Me.PicHou0_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicHou0_6.TabIndex = 89
        Me.PicHou0_6.TabStop = False
        Me.PicHou0_6.Visible = False
        '
        'PicHou0_00
        '
        Me.PicHou0_00.Location = New System.Drawing.Point(591, 86)
        Me.PicHou0_00.Name = "PicHou0_00"
        Me.PicHou0_00.Size = New System.Drawing.Size(17, 16)
        Me.PicHou0_00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicHou0_00.TabIndex = 90
        Me.PicHou0_00.TabStop = False
        Me.PicHou0_00.Visible = False
        '
        'PicKtf0_0
        '
        Me.PicKtf0_0.Location = New System.Drawing.Point(614, 86)
        Me.PicKtf0_0.Name = "PicKtf0_0"
        Me.PicKtf0_0.Size = New System.Drawing.Size(17, 16)
        Me.PicKtf0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf0_0.TabIndex = 91
        Me.PicKtf0_0.TabStop = False
        Me.PicKtf0_0.Visible = False
        '
        'PicKtf0_1
        '
        Me.PicKtf0_1.Location = New System.Drawing.Point(637, 86)
        Me.PicKtf0_1.Name = "PicKtf0_1"
        Me.PicKtf0_1.Size = New System.Drawing.Size(17, 16)
        Me.PicKtf0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf0_1.TabIndex = 92
        Me.PicKtf0_1.TabStop = False
        Me.PicKtf0_1.Visible = False
        '
        'PicKtf0_2
        '
        Me.PicKtf0_2.Location = New System.Drawing.Point(660, 86)
        Me.PicKtf0_2.Name = "PicKtf0_2"
        Me.PicKtf0_2.Size = New System.Drawing.Size(18, 16)
        Me.PicKtf0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf0_2.TabIndex = 93
        Me.PicKtf0_2.TabStop = False
        Me.PicKtf0_2.Visible = False
        '
        'PicKtf0_3
        '
        Me.PicKtf0_3.Location = New System.Drawing.Point(684, 86)
        Me.PicKtf0_3.Name = "PicKtf0_3"
        Me.PicKtf0_3.Size = New System.Drawing.Size(18, 16)
        Me.PicKtf0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf0_3.TabIndex = 94
        Me.PicKtf0_3.TabStop = False
        Me.PicKtf0_3.Visible = False
        '
        'PicKtf0_4
        '
        Me.PicKtf0_4.Location = New System.Drawing.Point(708, 86)
        Me.PicKtf0_4.Name = "PicKtf0_4"
        Me.PicKtf0_4.Size = New System.Drawing.Size(17, 16)
        Me.PicKtf0_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf0_4.TabIndex = 95
        Me.PicKtf0_4.TabStop = False
        Me.PicKtf0_4.Visible = False
        '
        'PicKtf0_5
        '
        Me.PicKtf0_5.Location = New System.Drawing.Point(731, 86)
        Me.PicKtf0_5.Name = "PicKtf0_5"
        Me.PicKtf0_5.Size = New System.Drawing.Size(17, 16)
        Me.PicKtf0_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf0_5.TabIndex = 96
        Me.PicKtf0_5.TabStop = False
        Me.PicKtf0_5.Visible = False
        '
        'PicKtf0_0_Bkf01
        '
        Me.PicKtf0_0_Bkf01.Location = New System.Drawing.Point(754, 86)
        Me.PicKtf0_0_Bkf01.Name = "PicKtf0_0_Bkf01"
        Me.PicKtf0_0_Bkf01.Size = New System.Drawing.Size(18, 16)
        Me.PicKtf0_0_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf0_0_Bkf01.TabIndex = 97
        Me.PicKtf0_0_Bkf01.TabStop = False
        Me.PicKtf0_0_Bkf01.Visible = False
        '
        'PicKtf0_2_Val01
        '
        Me.PicKtf0_2_Val01.Location = New System.Drawing.Point(778, 86)
        Me.PicKtf0_2_Val01.Name = "PicKtf0_2_Val01"
        Me.PicKtf0_2_Val01.Size = New System.Drawing.Size(21, 16)
        Me.PicKtf0_2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf0_2_Val01.TabIndex = 98
        Me.PicKtf0_2_Val01.TabStop = False
        Me.PicKtf0_2_Val01.Visible = False
        '
        'PicKtf0_1_Val01
        '
        Me.PicKtf0_1_Val01.Location = New System.Drawing.Point(0, 108)
        Me.PicKtf0_1_Val01.Name = "PicKtf0_1_Val01"
        Me.PicKtf0_1_Val01.Size = New System.Drawing.Size(18, 16)
        Me.PicKtf0_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf0_1_Val01.TabIndex = 99
        Me.PicKtf0_1_Val01.TabStop = False
        Me.PicKtf0_1_Val01.Visible = False
        '
        'PicKtf0_4_Val01
        '
        Me.PicKtf0_4_Val01.Location = New System.Drawing.Point(24, 108)
        Me.PicKtf0_4_Val01.Name = "PicKtf0_4_Val01"
        Me.PicKtf0_4_Val01.Size = New System.Drawing.Size(18, 16)
        Me.PicKtf0_4_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf0_4_Val01.TabIndex = 100
        Me.PicKtf0_4_Val01.TabStop = False
        Me.PicKtf0_4_Val01.Visible = False
        '
        'PicKtf1_0
        '
        Me.PicKtf1_0.Location = New System.Drawing.Point(48, 108)
        Me.PicKtf1_0.Name = "PicKtf1_0"
        Me.PicKtf1_0.Size = New System.Drawing.Size(17, 16)
        Me.PicKtf1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf1_0.TabIndex = 101
        Me.PicKtf1_0.TabStop = False
        Me.PicKtf1_0.Visible = False
        '
        'PicKtf1_1
        '
        Me.PicKtf1_1.Location = New System.Drawing.Point(71, 108)
        Me.PicKtf1_1.Name = "PicKtf1_1"
        Me.PicKtf1_1.Size = New System.Drawing.Size(18, 16)
        Me.PicKtf1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf1_1.TabIndex = 102
        Me.PicKtf1_1.TabStop = False
        Me.PicKtf1_1.Visible = False
        '
        'PicKtf1_2
        '
        Me.PicKtf1_2.Location = New System.Drawing.Point(95, 108)
        Me.PicKtf1_2.Name = "PicKtf1_2"
        Me.PicKtf1_2.Size = New System.Drawing.Size(19, 16)
        Me.PicKtf1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf1_2.TabIndex = 103
        Me.PicKtf1_2.TabStop = False
        Me.PicKtf1_2.Visible = False
        '
        'PicKtf1_3
        '
        Me.PicKtf1_3.Location = New System.Drawing.Point(120, 108)
        Me.PicKtf1_3.Name = "PicKtf1_3"
        Me.PicKtf1_3.Size = New System.Drawing.Size(20, 16)
        Me.PicKtf1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf1_3.TabIndex = 104
        Me.PicKtf1_3.TabStop = False
        Me.PicKtf1_3.Visible = False
        '
        'PicKtf1_4
        '
        Me.PicKtf1_4.Location = New System.Drawing.Point(146, 108)
        Me.PicKtf1_4.Name = "PicKtf1_4"
        Me.PicKtf1_4.Size = New System.Drawing.Size(21, 16)
        Me.PicKtf1_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf1_4.TabIndex = 105
        Me.PicKtf1_4.TabStop = False
        Me.PicKtf1_4.Visible = False
        '
        'PicKtf1_5
        '
        Me.PicKtf1_5.Location = New System.Drawing.Point(173, 108)
        Me.PicKtf1_5.Name = "PicKtf1_5"
        Me.PicKtf1_5.Size = New System.Drawing.Size(20, 16)
        Me.PicKtf1_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf1_5.TabIndex = 106
        Me.PicKtf1_5.TabStop = False
        Me.PicKtf1_5.Visible = False
        '
        'PicKtf1_6
        '
        Me.PicKtf1_6.Location = New System.Drawing.Point(199, 108)
        Me.PicKtf1_6.Name = "PicKtf1_6"
        Me.PicKtf1_6.Size = New System.Drawing.Size(19, 16)
        Me.PicKtf1_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf1_6.TabIndex = 107
        Me.PicKtf1_6.TabStop = False
        Me.PicKtf1_6.Visible = False
        '
        'PicKtf1_0_Bkf01
        '
        Me.PicKtf1_0_Bkf01.Location = New System.Drawing.Point(224, 108)
        Me.PicKtf1_0_Bkf01.Name = "PicKtf1_0_Bkf01"
        Me.PicKtf1_0_Bkf01.Size = New System.Drawing.Size(18, 16)
        Me.PicKtf1_0_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf1_0_Bkf01.TabIndex = 108
        Me.PicKtf1_0_Bkf01.TabStop = False
        Me.PicKtf1_0_Bkf01.Visible = False
        '
        'PicKtf1_3_Bkf01
        '
        Me.PicKtf1_3_Bkf01.Location = New System.Drawing.Point(248, 108)
        Me.PicKtf1_3_Bkf01.Name = "PicKtf1_3_Bkf01"
        Me.PicKtf1_3_Bkf01.Size = New System.Drawing.Size(19, 16)
        Me.PicKtf1_3_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf1_3_Bkf01.TabIndex = 109
        Me.PicKtf1_3_Bkf01.TabStop = False
        Me.PicKtf1_3_Bkf01.Visible = False
    End Sub
End Class
