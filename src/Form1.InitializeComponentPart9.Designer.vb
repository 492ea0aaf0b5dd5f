Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Me.PicCdCg37s.Location = New System.Drawing.Point(71, 503)
        Me.PicCdCg37s.Name = "PicCdCg37s"
        Me.PicCdCg37s.Size = New System.Drawing.Size(18, 15)
        Me.PicCdCg37s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg37s.TabIndex = 708
        Me.PicCdCg37s.TabStop = False
        Me.PicCdCg37s.Visible = False
        '
        'PicCdCg38s
        '
        Me.PicCdCg38s.Location = New System.Drawing.Point(95, 503)
        Me.PicCdCg38s.Name = "PicCdCg38s"
        Me.PicCdCg38s.Size = New System.Drawing.Size(19, 15)
        Me.PicCdCg38s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg38s.TabIndex = 709
        Me.PicCdCg38s.TabStop = False
        Me.PicCdCg38s.Visible = False
        '
        'PicCdCg39s
        '
        Me.PicCdCg39s.Location = New System.Drawing.Point(120, 503)
        Me.PicCdCg39s.Name = "PicCdCg39s"
        Me.PicCdCg39s.Size = New System.Drawing.Size(20, 15)
        Me.PicCdCg39s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg39s.TabIndex = 710
        Me.PicCdCg39s.TabStop = False
        Me.PicCdCg39s.Visible = False
        '
        'PicCdCg40s
        '
        Me.PicCdCg40s.Location = New System.Drawing.Point(146, 503)
        Me.PicCdCg40s.Name = "PicCdCg40s"
        Me.PicCdCg40s.Size = New System.Drawing.Size(21, 15)
        Me.PicCdCg40s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg40s.TabIndex = 711
        Me.PicCdCg40s.TabStop = False
        Me.PicCdCg40s.Visible = False
        '
        'PicCdCg41s
        '
        Me.PicCdCg41s.Location = New System.Drawing.Point(173, 503)
        Me.PicCdCg41s.Name = "PicCdCg41s"
        Me.PicCdCg41s.Size = New System.Drawing.Size(20, 15)
        Me.PicCdCg41s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg41s.TabIndex = 712
        Me.PicCdCg41s.TabStop = False
        Me.PicCdCg41s.Visible = False
        '
        'PicCdCg42s
        '
        Me.PicCdCg42s.Location = New System.Drawing.Point(199, 503)
        Me.PicCdCg42s.Name = "PicCdCg42s"
        Me.PicCdCg42s.Size = New System.Drawing.Size(19, 15)
        Me.PicCdCg42s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg42s.TabIndex = 713
        Me.PicCdCg42s.TabStop = False
        Me.PicCdCg42s.Visible = False
        '
        'PicCdCg43s
        '
        Me.PicCdCg43s.Location = New System.Drawing.Point(224, 503)
        Me.PicCdCg43s.Name = "PicCdCg43s"
        Me.PicCdCg43s.Size = New System.Drawing.Size(18, 15)
        Me.PicCdCg43s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg43s.TabIndex = 714
        Me.PicCdCg43s.TabStop = False
        Me.PicCdCg43s.Visible = False
        '
        'PicCdCg44s
        '
        Me.PicCdCg44s.Location = New System.Drawing.Point(248, 503)
        Me.PicCdCg44s.Name = "PicCdCg44s"
        Me.PicCdCg44s.Size = New System.Drawing.Size(19, 15)
        Me.PicCdCg44s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg44s.TabIndex = 715
        Me.PicCdCg44s.TabStop = False
        Me.PicCdCg44s.Visible = False
        '
        'PicCdCg45s
        '
        Me.PicCdCg45s.Location = New System.Drawing.Point(273, 503)
        Me.PicCdCg45s.Name = "PicCdCg45s"
        Me.PicCdCg45s.Size = New System.Drawing.Size(18, 15)
        Me.PicCdCg45s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg45s.TabIndex = 716
        Me.PicCdCg45s.TabStop = False
        Me.PicCdCg45s.Visible = False
        '
        'PicCdCg46s
        '
        Me.PicCdCg46s.Location = New System.Drawing.Point(297, 503)
        Me.PicCdCg46s.Name = "PicCdCg46s"
        Me.PicCdCg46s.Size = New System.Drawing.Size(19, 15)
        Me.PicCdCg46s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg46s.TabIndex = 717
        Me.PicCdCg46s.TabStop = False
        Me.PicCdCg46s.Visible = False
        '
        'PicCdCg47s
        '
        Me.PicCdCg47s.Location = New System.Drawing.Point(322, 503)
        Me.PicCdCg47s.Name = "PicCdCg47s"
        Me.PicCdCg47s.Size = New System.Drawing.Size(19, 15)
        Me.PicCdCg47s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg47s.TabIndex = 718
        Me.PicCdCg47s.TabStop = False
        Me.PicCdCg47s.Visible = False
        '
        'PicCdCg48s
        '
        Me.PicCdCg48s.Location = New System.Drawing.Point(347, 503)
        Me.PicCdCg48s.Name = "PicCdCg48s"
        Me.PicCdCg48s.Size = New System.Drawing.Size(19, 15)
        Me.PicCdCg48s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg48s.TabIndex = 719
        Me.PicCdCg48s.TabStop = False
        Me.PicCdCg48s.Visible = False
        '
        'PicCdCg49s
        '
        Me.PicCdCg49s.Location = New System.Drawing.Point(372, 503)
        Me.PicCdCg49s.Name = "PicCdCg49s"
        Me.PicCdCg49s.Size = New System.Drawing.Size(18, 15)
        Me.PicCdCg49s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg49s.TabIndex = 720
        Me.PicCdCg49s.TabStop = False
        Me.PicCdCg49s.Visible = False
        '
        'PicCdCg50s
        '
        Me.PicCdCg50s.Location = New System.Drawing.Point(396, 503)
        Me.PicCdCg50s.Name = "PicCdCg50s"
        Me.PicCdCg50s.Size = New System.Drawing.Size(19, 15)
        Me.PicCdCg50s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg50s.TabIndex = 721
        Me.PicCdCg50s.TabStop = False
        Me.PicCdCg50s.Visible = False
        '
        'PicCdCg52s
        '
        Me.PicCdCg52s.Location = New System.Drawing.Point(421, 503)
        Me.PicCdCg52s.Name = "PicCdCg52s"
        Me.PicCdCg52s.Size = New System.Drawing.Size(18, 15)
        Me.PicCdCg52s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg52s.TabIndex = 722
        Me.PicCdCg52s.TabStop = False
        Me.PicCdCg52s.Visible = False
        '
        'PicCdCg53s
        '
        Me.PicCdCg53s.Location = New System.Drawing.Point(445, 503)
        Me.PicCdCg53s.Name = "PicCdCg53s"
        Me.PicCdCg53s.Size = New System.Drawing.Size(17, 15)
        Me.PicCdCg53s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg53s.TabIndex = 723
        Me.PicCdCg53s.TabStop = False
        Me.PicCdCg53s.Visible = False
        '
        'PicCdCg51s
        '
        Me.PicCdCg51s.Location = New System.Drawing.Point(468, 503)
        Me.PicCdCg51s.Name = "PicCdCg51s"
        Me.PicCdCg51s.Size = New System.Drawing.Size(18, 15)
        Me.PicCdCg51s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg51s.TabIndex = 724
        Me.PicCdCg51s.TabStop = False
        Me.PicCdCg51s.Visible = False
        '
        'PicCdCg54s
        '
        Me.PicCdCg54s.Location = New System.Drawing.Point(492, 503)
        Me.PicCdCg54s.Name = "PicCdCg54s"
        Me.PicCdCg54s.Size = New System.Drawing.Size(18, 15)
        Me.PicCdCg54s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg54s.TabIndex = 725
        Me.PicCdCg54s.TabStop = False
        Me.PicCdCg54s.Visible = False
        '
        'PicCdCg55s
        '
        Me.PicCdCg55s.Location = New System.Drawing.Point(516, 503)
        Me.PicCdCg55s.Name = "PicCdCg55s"
        Me.PicCdCg55s.Size = New System.Drawing.Size(19, 15)
        Me.PicCdCg55s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg55s.TabIndex = 726
        Me.PicCdCg55s.TabStop = False
        Me.PicCdCg55s.Visible = False
        '
        'PicCdCg56s
        '
        Me.PicCdCg56s.Location = New System.Drawing.Point(541, 503)
        Me.PicCdCg56s.Name = "PicCdCg56s"
        Me.PicCdCg56s.Size = New System.Drawing.Size(20, 15)
        Me.PicCdCg56s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg56s.TabIndex = 727
        Me.PicCdCg56s.TabStop = False
        Me.PicCdCg56s.Visible = False
        '
        'PicCdCg57s
        '
        Me.PicCdCg57s.Location = New System.Drawing.Point(567, 503)
        Me.PicCdCg57s.Name = "PicCdCg57s"
        Me.PicCdCg57s.Size = New System.Drawing.Size(18, 15)
        Me.PicCdCg57s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg57s.TabIndex = 728
        Me.PicCdCg57s.TabStop = False
        Me.PicCdCg57s.Visible = False
        '
        'PicCdCg58s
        '
        Me.PicCdCg58s.Location = New System.Drawing.Point(591, 503)
        Me.PicCdCg58s.Name = "PicCdCg58s"
        Me.PicCdCg58s.Size = New System.Drawing.Size(17, 15)
        Me.PicCdCg58s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg58s.TabIndex = 729
        Me.PicCdCg58s.TabStop = False
        Me.PicCdCg58s.Visible = False
        '
        'PicCdCg59s
        '
        Me.PicCdCg59s.Location = New System.Drawing.Point(614, 503)
        Me.PicCdCg59s.Name = "PicCdCg59s"
        Me.PicCdCg59s.Size = New System.Drawing.Size(17, 15)
        Me.PicCdCg59s.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg59s.TabIndex = 730
        Me.PicCdCg59s.TabStop = False
        Me.PicCdCg59s.Visible = False
        '
        'PicText_CdCg_1_1
        '
        Me.PicText_CdCg_1_1.Location = New System.Drawing.Point(637, 503)
        Me.PicText_CdCg_1_1.Name = "PicText_CdCg_1_1"
        Me.PicText_CdCg_1_1.Size = New System.Drawing.Size(17, 15)
        Me.PicText_CdCg_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicText_CdCg_1_1.TabIndex = 731
        Me.PicText_CdCg_1_1.TabStop = False
        Me.PicText_CdCg_1_1.Visible = False
        '
        'PicText_CGOA_1_1
        '
        Me.PicText_CGOA_1_1.Location = New System.Drawing.Point(660, 503)
        Me.PicText_CGOA_1_1.Name = "PicText_CGOA_1_1"
        Me.PicText_CGOA_1_1.Size = New System.Drawing.Size(18, 15)
        Me.PicText_CGOA_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicText_CGOA_1_1.TabIndex = 732
        Me.PicText_CGOA_1_1.TabStop = False
        Me.PicText_CGOA_1_1.Visible = False
        '
        'PicText_CGCA_1_1
        '
        Me.PicText_CGCA_1_1.Location = New System.Drawing.Point(684, 503)
        Me.PicText_CGCA_1_1.Name = "PicText_CGCA_1_1"
        Me.PicText_CGCA_1_1.Size = New System.Drawing.Size(18, 15)
        Me.PicText_CGCA_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicText_CGCA_1_1.TabIndex = 733
        Me.PicText_CGCA_1_1.TabStop = False
        Me.PicText_CGCA_1_1.Visible = False
        '
        'PicCdCg_Lf_0_0
        '
        Me.PicCdCg_Lf_0_0.Location = New System.Drawing.Point(708, 503)
        Me.PicCdCg_Lf_0_0.Name = "PicCdCg_Lf_0_0"
        Me.PicCdCg_Lf_0_0.Size = New System.Drawing.Size(17, 15)
        Me.PicCdCg_Lf_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg_Lf_0_0.TabIndex = 734
        Me.PicCdCg_Lf_0_0.TabStop = False
        Me.PicCdCg_Lf_0_0.Visible = False
        '
        'KzStfrLineFrameToolStripMenuItem
        '
        Me.KzStfrLineFrameToolStripMenuItem.CheckOnClick = True
        Me.KzStfrLineFrameToolStripMenuItem.Name = "KzStfrLineFrameToolStripMenuItem"
        Me.KzStfrLineFrameToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.KzStfrLineFrameToolStripMenuItem.Text = "Kz Stfr Line Frame"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(798, 573)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.PicCdCg_Lf_0_0)
        Me.Controls.Add(Me.PicText_CGCA_1_1)
        Me.Controls.Add(Me.PicText_CGOA_1_1)
        Me.Controls.Add(Me.PicText_CdCg_1_1)
        Me.Controls.Add(Me.PicCdCg59s)
        Me.Controls.Add(Me.PicCdCg58s)
        Me.Controls.Add(Me.PicCdCg57s)
        Me.Controls.Add(Me.PicCdCg56s)
        Me.Controls.Add(Me.PicCdCg55s)
        Me.Controls.Add(Me.PicCdCg54s)
        Me.Controls.Add(Me.PicCdCg51s)
        Me.Controls.Add(Me.PicCdCg53s)
        Me.Controls.Add(Me.PicCdCg52s)
        Me.Controls.Add(Me.PicCdCg50s)
        Me.Controls.Add(Me.PicCdCg49s)
        Me.Controls.Add(Me.PicCdCg48s)
        Me.Controls.Add(Me.PicCdCg47s)
        Me.Controls.Add(Me.PicCdCg46s)
        Me.Controls.Add(Me.PicCdCg45s)
        Me.Controls.Add(Me.PicCdCg44s)
        Me.Controls.Add(Me.PicCdCg43s)
        Me.Controls.Add(Me.PicCdCg42s)
        Me.Controls.Add(Me.PicCdCg41s)
        Me.Controls.Add(Me.PicCdCg40s)
        Me.Controls.Add(Me.PicCdCg39s)
        Me.Controls.Add(Me.PicCdCg38s)
        Me.Controls.Add(Me.PicCdCg37s)
        Me.Controls.Add(Me.PicCdCg36s)
        Me.Controls.Add(Me.PicCdCg35s)
        Me.Controls.Add(Me.PicCdCg34s)
        Me.Controls.Add(Me.PicCdCg33s)
        Me.Controls.Add(Me.PicCdCg32s)
        Me.Controls.Add(Me.PicCdCg31s)
        Me.Controls.Add(Me.PicCdCg30s)
        Me.Controls.Add(Me.PicCdCg29s)
        Me.Controls.Add(Me.PicCdCg28s)
        Me.Controls.Add(Me.PicCdCg27s)
        Me.Controls.Add(Me.PicCdCg26s)
        Me.Controls.Add(Me.PicCdCg25s)
        Me.Controls.Add(Me.PicCdCg24s)
        Me.Controls.Add(Me.PicCdCg23s)
        Me.Controls.Add(Me.PicCdCg22s)
        Me.Controls.Add(Me.PicCdCg21s)
        Me.Controls.Add(Me.PicCdCg20s)
        Me.Controls.Add(Me.PicCdCg19s)
        Me.Controls.Add(Me.PicCdCg18s)
        Me.Controls.Add(Me.PicCdCg17s)
        Me.Controls.Add(Me.PicCdCg16s)
        Me.Controls.Add(Me.PicCdCg15s)
        Me.Controls.Add(Me.PicCdCg14s)
        Me.Controls.Add(Me.PicCdCg13s)
        Me.Controls.Add(Me.PicCdCg12s)
        Me.Controls.Add(Me.PicCdCg11s)
        Me.Controls.Add(Me.PicCdCg10s)
        Me.Controls.Add(Me.PicCdCg09s)
        Me.Controls.Add(Me.PicCdCg08s)
        Me.Controls.Add(Me.PicCdCg07s)
        Me.Controls.Add(Me.PicCdCg06s)
        Me.Controls.Add(Me.PicCdCg05s)
        Me.Controls.Add(Me.PicCdCg00s)
        Me.Controls.Add(Me.PicCdCg04s)
        Me.Controls.Add(Me.PicCdCg03s)
        Me.Controls.Add(Me.PicCdCg02s)
        Me.Controls.Add(Me.PicCdCg01s)
        Me.Controls.Add(Me.PicGage1_4)
        Me.Controls.Add(Me.PicGage1_3)
        Me.Controls.Add(Me.PicGage1_2)
        Me.Controls.Add(Me.PicGage1_1)
        Me.Controls.Add(Me.PicGage2_4)
        Me.Controls.Add(Me.PicGage2_3)
        Me.Controls.Add(Me.PicGage2_2)
        Me.Controls.Add(Me.PicGage2_1)
        Me.Controls.Add(Me.PicGage0_4)
        Me.Controls.Add(Me.PicGage0_3)
        Me.Controls.Add(Me.PicGage0_2)
        Me.Controls.Add(Me.PicGage0_1)
        Me.Controls.Add(Me.PicJikiSuu123)
        Me.Controls.Add(Me.PicGameOver3_1_1)
        Me.Controls.Add(Me.PicGameOver2_1_1)
        Me.Controls.Add(Me.PicGameOver1_1_1)
        Me.Controls.Add(Me.PicEndCg26)
        Me.Controls.Add(Me.PicEndCg25)
        Me.Controls.Add(Me.PicEndCg24)
        Me.Controls.Add(Me.PicJikiSelect05)
        Me.Controls.Add(Me.PicJikiSelect04)
        Me.Controls.Add(Me.PicPlayText02)
        Me.Controls.Add(Me.PicLockPn3_1)
        Me.Controls.Add(Me.PicLockPn2_1)
        Me.Controls.Add(Me.PicLockPn1_1)
        Me.Controls.Add(Me.PicScoreLineCg123)
        Me.Controls.Add(Me.PicStaffLineCg03)
        Me.Controls.Add(Me.PicStaffLineCg02)
        Me.Controls.Add(Me.PicStaffLineCg01)
        Me.Controls.Add(Me.PicEndText01)
        Me.Controls.Add(Me.PicEndText00)
        Me.Controls.Add(Me.PicThankYou1_1)
        Me.Controls.Add(Me.PicTheEnd1_1)
        Me.Controls.Add(Me.PicEndCg1_1)
        Me.Controls.Add(Me.PicGoodLuck1_1)
        Me.Controls.Add(Me.PicStartText00)
        Me.Controls.Add(Me.PicPlayText01)
        Me.Controls.Add(Me.PicStartText01)
        Me.Controls.Add(Me.PicPlayText00)
        Me.Controls.Add(Me.PicEndCg23)
        Me.Controls.Add(Me.PicEndCg22)
        Me.Controls.Add(Me.PicLayerCg16)
        Me.Controls.Add(Me.PicLayerCg15)
        Me.Controls.Add(Me.PicLayerImage1_1)
        Me.Controls.Add(Me.PicLayerCg14)
        Me.Controls.Add(Me.PicBackEnd5_0_3)
        Me.Controls.Add(Me.PicBackEnd5_0_2)
        Me.Controls.Add(Me.PicBackEnd5_0_1)
        Me.Controls.Add(Me.PicBackEnd5_0_0)
        Me.Controls.Add(Me.PicAllClear1_1)
        Me.Controls.Add(Me.PicFinalWarning1_1)
        Me.Controls.Add(Me.PicFinalStage1_1)
        Me.Controls.Add(Me.PicSt5_S_Ktf6_6_Val1_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf6_5_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf6_6_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf6_4_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf6_1_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf6_7_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf6_2_Bkf0_1)
        Me.Controls.Add(Me.PicSt5_S_Ktf6_2_Bkf0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf6_1_Bkf0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf6_0_Bkf0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf6_8)
        Me.Controls.Add(Me.PicSt5_S_Ktf6_7)
        Me.Controls.Add(Me.PicSt5_S_Ktf6_6)
        Me.Controls.Add(Me.PicSt5_S_Ktf6_5)
        Me.Controls.Add(Me.PicSt5_S_Ktf6_4)
        Me.Controls.Add(Me.PicSt5_S_Ktf6_3)
        Me.Controls.Add(Me.PicSt5_S_Ktf6_2)
        Me.Controls.Add(Me.PicSt5_S_Ktf6_1)
        Me.Controls.Add(Me.PicSt5_S_Ktf6_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf5_1_Val4_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf5_1_Val3_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf5_1_Val2_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf5_4_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf5_1_Val1_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf5_3_Val2_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf5_3_Val1_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf5_2_Val1_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf5_3_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf5_2_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf5_1_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf5_3_Bkf0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf5_4_Bkf0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf5_1_Bkf0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf5_3)
        Me.Controls.Add(Me.PicSt5_S_Ktf5_4)
        Me.Controls.Add(Me.PicSt5_S_Ktf5_2)
        Me.Controls.Add(Me.PicSt5_S_Ktf5_1)
        Me.Controls.Add(Me.PicSt5_S_Ktf5_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf4_4_Val2_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf4_4_Val1_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf4_4_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf4_5_Val1_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf4_3_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf4_2_Val1_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf4_5_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf4_0_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf4_2_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf4_4_Bkf0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf4_1_Bkf0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf4_0_Bkf0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf4_5)
        Me.Controls.Add(Me.PicSt5_S_Ktf4_4)
        Me.Controls.Add(Me.PicSt5_S_Ktf4_3)
        Me.Controls.Add(Me.PicSt5_S_Ktf4_2)
        Me.Controls.Add(Me.PicSt5_S_Ktf4_1)
        Me.Controls.Add(Me.PicSt5_S_Ktf4_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf3_0_0_Val1_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf3_0_0_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf3_0_1_Val2_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf3_0_1_Val1_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf3_0_1_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf3_5_Val0_1)
        Me.Controls.Add(Me.PicSt5_S_Ktf3_5_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf3_0_1_Bkf1_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf3_0_1_Bkf0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf3_0_0_Bkf2_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf3_0_0_Bkf1_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf3_0_0_Bkf0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf3_5)
        Me.Controls.Add(Me.PicSt5_S_Ktf3_4)
        Me.Controls.Add(Me.PicSt5_S_Ktf3_3)
        Me.Controls.Add(Me.PicSt5_S_Ktf3_2)
        Me.Controls.Add(Me.PicSt5_S_Ktf3_1)
        Me.Controls.Add(Me.PicSt5_S_Ktf3_0_1)
        Me.Controls.Add(Me.PicSt5_S_Ktf3_0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf2_4_Val2_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf2_5_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf2_4_Val1_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf2_2_1_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf2_4_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf2_3_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf2_0_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf2_4_Bkf0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf2_5_Bkf1_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf2_5_Bkf0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf2_5)
        Me.Controls.Add(Me.PicSt5_S_Ktf2_4)
        Me.Controls.Add(Me.PicSt5_S_Ktf2_3)
        Me.Controls.Add(Me.PicSt5_S_Ktf2_2_2)
        Me.Controls.Add(Me.PicSt5_S_Ktf2_2_1)
        Me.Controls.Add(Me.PicSt5_S_Ktf2_1)
        Me.Controls.Add(Me.PicSt5_S_Ktf2_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf1_4_Val3_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf1_4_Val2_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf1_4_Val1_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf1_4_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf1_3_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf1_1_Val0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf1_4_Bkf1_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf1_4_Bkf0_0)
        Me.Controls.Add(Me.PicSt5_S_Ktf1_4)
        Me.Controls.Add(Me.PicSt5_S_Ktf1_3)
        Me.Controls.Add(Me.PicSt5_S_Ktf1_2)
        Me.Controls.Add(Me.PicSt5_S_Ktf1_1)
        Me.Controls.Add(Me.PicSt5_S_Ktf1_0)
        Me.Controls.Add(Me.PicEndCg21)
        Me.Controls.Add(Me.PicEndCg20)
        Me.Controls.Add(Me.PicEndCg19)
        Me.Controls.Add(Me.PicEndCg18)
        Me.Controls.Add(Me.PicEndCg16)
        Me.Controls.Add(Me.PicEndCg17)
        Me.Controls.Add(Me.PicEndCg15)
        Me.Controls.Add(Me.PicEndCg14)
        Me.Controls.Add(Me.PicEndCg13)
        Me.Controls.Add(Me.PicEndCg12)
        Me.Controls.Add(Me.PicEndCg11)
        Me.Controls.Add(Me.PicEndCg10)
        Me.Controls.Add(Me.PicEndCg09)
        Me.Controls.Add(Me.PicEndCg08)
        Me.Controls.Add(Me.PicEndCg07)
        Me.Controls.Add(Me.PicEndCg06)
        Me.Controls.Add(Me.PicEndCg05)
        Me.Controls.Add(Me.PicEndCg04)
        Me.Controls.Add(Me.PicEndCg03)
        Me.Controls.Add(Me.PicEndCg02)
        Me.Controls.Add(Me.PicEndCg01)
        Me.Controls.Add(Me.PicRanking0_1)
        Me.Controls.Add(Me.PicKiroku0_1)
        Me.Controls.Add(Me.PicSt4_Ktf4_7_Val01)
        Me.Controls.Add(Me.PicSt4_Ktf4_3_Val02)
        Me.Controls.Add(Me.PicSt4_Ktf4_2_Val01)
        Me.Controls.Add(Me.PicSt4_Ktf4_5_Val02)
        Me.Controls.Add(Me.PicSt4_Ktf4_5_Val01)
        Me.Controls.Add(Me.PicSt4_Ktf4_1_Val02)
        Me.Controls.Add(Me.PicSt4_Ktf4_1_Val01)
        Me.Controls.Add(Me.PicSt4_Ktf4_3_Val03)
        Me.Controls.Add(Me.PicSt4_Ktf4_3_Val01)
        Me.Controls.Add(Me.PicSt4_Ktf4_2_Val02)
        Me.Controls.Add(Me.PicSt4_Ktf4_2_Bkf01)
        Me.Controls.Add(Me.PicSt4_Ktf4_0_Bkf01)
        Me.Controls.Add(Me.PicSt4_Ktf4_10)
        Me.Controls.Add(Me.PicSt4_Ktf4_9)
        Me.Controls.Add(Me.PicSt4_Ktf4_8)
        Me.Controls.Add(Me.PicSt4_Ktf4_7)
        Me.Controls.Add(Me.PicSt4_Ktf4_6)
        Me.Controls.Add(Me.PicSt4_Ktf4_5)
        Me.Controls.Add(Me.PicSt4_Ktf4_4)
        Me.Controls.Add(Me.PicSt4_Ktf4_3)
        Me.Controls.Add(Me.PicSt4_Ktf4_2)
        Me.Controls.Add(Me.PicSt4_Ktf4_1)
        Me.Controls.Add(Me.PicSt4_Ktf4_0)
        Me.Controls.Add(Me.PicBsf3_5_Val01)
        Me.Controls.Add(Me.PicBsf3_0_Val01)
        Me.Controls.Add(Me.PicBsf3_4_Val03)
        Me.Controls.Add(Me.PicBsf3_2_Val01)
        Me.Controls.Add(Me.PicBsf3_4_Val02)
        Me.Controls.Add(Me.PicBsf3_4_Val01)
        Me.Controls.Add(Me.PicBsf3_0_Val02)
        Me.Controls.Add(Me.PicBsf3_1_Val01)
        Me.Controls.Add(Me.PicBsf3_0_Val03)
        Me.Controls.Add(Me.PicBsf3_4_Val04)
        Me.Controls.Add(Me.PicBsf3_4_Bkf01)
        Me.Controls.Add(Me.PicBsf3_0_Bkf01)
        Me.Controls.Add(Me.PicBsf3_5)
        Me.Controls.Add(Me.PicBsf3_4)
        Me.Controls.Add(Me.PicBsf3_3)
        Me.Controls.Add(Me.PicBsf3_2)
        Me.Controls.Add(Me.PicBsf3_1)
        Me.Controls.Add(Me.PicBsf3_0)
        Me.Controls.Add(Me.PicSt4_Ktf3_2_Val02)
        Me.Controls.Add(Me.PicSt4_Ktf3_4_Val01)
        Me.Controls.Add(Me.PicSt4_Ktf3_4_Val02)
        Me.Controls.Add(Me.PicSt4_Ktf3_3_Val01)
        Me.Controls.Add(Me.PicSt4_Ktf3_5_Val01)
        Me.Controls.Add(Me.PicSt4_Ktf3_2_Val01)
        Me.Controls.Add(Me.PicSt4_Ktf3_1_Val01)
        Me.Controls.Add(Me.PicSt4_Ktf3_5_Bkf01)
        Me.Controls.Add(Me.PicSt4_Ktf3_3_Bkf01)
        Me.Controls.Add(Me.PicSt4_Ktf3_0_Bkf02)
        Me.Controls.Add(Me.PicSt4_Ktf3_0_Bkf01)
        Me.Controls.Add(Me.PicSt4_Ktf3_5)
        Me.Controls.Add(Me.PicSt4_Ktf3_4)
        Me.Controls.Add(Me.PicSt4_Ktf3_3)
        Me.Controls.Add(Me.PicSt4_Ktf3_2)
        Me.Controls.Add(Me.PicSt4_Ktf3_1)
        Me.Controls.Add(Me.PicSt4_Ktf3_0)
        Me.Controls.Add(Me.PicSt4_Ktf2_3_Val02)
        Me.Controls.Add(Me.PicSt4_Ktf2_3_Val01)
        Me.Controls.Add(Me.PicSt4_Ktf2_2_Val02)
        Me.Controls.Add(Me.PicSt4_Ktf2_4_Val01)
        Me.Controls.Add(Me.PicSt4_Ktf2_0_Val01)
        Me.Controls.Add(Me.PicSt4_Ktf2_2_Val01)
        Me.Controls.Add(Me.PicSt4_Ktf2_1_Val02)
        Me.Controls.Add(Me.PicSt4_Ktf2_1_Val01)
        Me.Controls.Add(Me.PicSt4_Ktf2_4_Bkf01)
        Me.Controls.Add(Me.PicSt4_Ktf2_0_Bkf01)
        Me.Controls.Add(Me.PicSt4_Ktf2_4)
        Me.Controls.Add(Me.PicSt4_Ktf2_3)
        Me.Controls.Add(Me.PicSt4_Ktf2_2)
        Me.Controls.Add(Me.PicSt4_Ktf2_1)
        Me.Controls.Add(Me.PicSt4_Ktf2_0)
        Me.Controls.Add(Me.PicVal3_9_0_stf1_0)
        Me.Controls.Add(Me.PicVal3_9_0)
        Me.Controls.Add(Me.PicTeki1_0_11_tBkf01)
        Me.Controls.Add(Me.PicSt4_Ktf1_5_Val02)
        Me.Controls.Add(Me.PicSt4_Ktf1_5_Val01)
        Me.Controls.Add(Me.PicSt4_Ktf1_10_Val01)
        Me.Controls.Add(Me.PicSt4_Ktf1_9_Val01)
        Me.Controls.Add(Me.PicSt4_Ktf1_2_Val02)
        Me.Controls.Add(Me.PicSt4_Ktf1_2_Val01)
        Me.Controls.Add(Me.PicSt4_Ktf1_9_Bkf01)
        Me.Controls.Add(Me.PicSt4_Ktf1_10_Bkf01)
        Me.Controls.Add(Me.PicSt4_Ktf1_0_Bkf01)
        Me.Controls.Add(Me.PicSt4_Ktf1_10)
        Me.Controls.Add(Me.PicSt4_Ktf1_9)
        Me.Controls.Add(Me.PicSt4_Ktf1_8)
        Me.Controls.Add(Me.PicSt4_Ktf1_7)
        Me.Controls.Add(Me.PicSt4_Ktf1_6)
        Me.Controls.Add(Me.PicSt4_Ktf1_5)
        Me.Controls.Add(Me.PicSt4_Ktf1_4)
        Me.Controls.Add(Me.PicSt4_Ktf1_3)
        Me.Controls.Add(Me.PicSt4_Ktf1_2)
        Me.Controls.Add(Me.PicSt4_Ktf1_1)
        Me.Controls.Add(Me.PicSt4_Ktf1_0)
        Me.Controls.Add(Me.PicSt4_Ktf0_3_Val02)
        Me.Controls.Add(Me.PicSt4_Ktf0_2_Val01)
        Me.Controls.Add(Me.PicSt4_Ktf0_3_Val03)
        Me.Controls.Add(Me.PicSt4_Ktf0_3_Val01)
        Me.Controls.Add(Me.PicSt4_Ktf0_4_Val01)
        Me.Controls.Add(Me.PicSt4_Ktf0_2_Bkf01)
        Me.Controls.Add(Me.PicSt4_Ktf0_6)
        Me.Controls.Add(Me.PicSt4_Ktf0_5)
        Me.Controls.Add(Me.PicSt4_Ktf0_4)
        Me.Controls.Add(Me.PicSt4_Ktf0_3)
        Me.Controls.Add(Me.PicSt4_Ktf0_2)
        Me.Controls.Add(Me.PicSt4_Ktf0_1)
        Me.Controls.Add(Me.PicSt4_Ktf0_0)
        Me.Controls.Add(Me.PicKtk2_5_Val01)
        Me.Controls.Add(Me.PicKtk2_6_Val01)
        Me.Controls.Add(Me.PicKtk2_2_Val01)
        Me.Controls.Add(Me.PicBack4_0_0_Wk01)
        Me.Controls.Add(Me.PicBack4_0_0_Bn02)
        Me.Controls.Add(Me.PicBack4_0_0_Bn01)
        Me.Controls.Add(Me.PicBack4_0_0)
        Me.Controls.Add(Me.PicKtk2_1_Val03)
        Me.Controls.Add(Me.PicKtk2_1_Val02)
        Me.Controls.Add(Me.PicKtk2_1_Val01)
        Me.Controls.Add(Me.PicKtk2_4_Val01)
        Me.Controls.Add(Me.PicKtk2_5_Bkf01)
        Me.Controls.Add(Me.PicKtk2_2_Bkf01)
        Me.Controls.Add(Me.PicKtk2_7)
        Me.Controls.Add(Me.PicKtk2_6)
        Me.Controls.Add(Me.PicKtk2_5)
        Me.Controls.Add(Me.PicKtk2_4)
        Me.Controls.Add(Me.PicKtk2_3)
        Me.Controls.Add(Me.PicKtk2_2)
        Me.Controls.Add(Me.PicKtk2_1)
        Me.Controls.Add(Me.PicKtk2_0)
        Me.Controls.Add(Me.PicKtk1_4_Val01)
        Me.Controls.Add(Me.PicKtk1_5_Val01)
        Me.Controls.Add(Me.PicKtk1_3_Val02)
        Me.Controls.Add(Me.PicKtk1_3_Val01)
        Me.Controls.Add(Me.PicKtk1_1_Val02)
        Me.Controls.Add(Me.PicKtk1_1_Val01)
        Me.Controls.Add(Me.PicKtk1_0_Hou01_Val01)
        Me.Controls.Add(Me.PicKtk1_4_Bkf01)
        Me.Controls.Add(Me.PicKtk1_0_Bkf01)
        Me.Controls.Add(Me.PicKtk1_0_Hou01)
        Me.Controls.Add(Me.PicKtk1_6)
        Me.Controls.Add(Me.PicKtk1_5)
        Me.Controls.Add(Me.PicKtk1_4)
        Me.Controls.Add(Me.PicKtk1_3)
        Me.Controls.Add(Me.PicKtk1_2)
        Me.Controls.Add(Me.PicKtk1_1)
        Me.Controls.Add(Me.PicKtk1_0)
        Me.Controls.Add(Me.PicKtk0_3_Val04)
        Me.Controls.Add(Me.PicKtk0_3_Val03)
        Me.Controls.Add(Me.PicKtk0_3_Val02)
        Me.Controls.Add(Me.PicKtk0_3_Val01)
        Me.Controls.Add(Me.PicKtk0_2_Val01)
        Me.Controls.Add(Me.PicKtk0_1_Val01)
        Me.Controls.Add(Me.PicKtk0_4_Bkf01)
        Me.Controls.Add(Me.PicKtk0_0_Bkf01)
        Me.Controls.Add(Me.PicKtk0_5)
        Me.Controls.Add(Me.PicKtk0_6)
        Me.Controls.Add(Me.PicKtk0_4)
        Me.Controls.Add(Me.PicKtk0_3)
        Me.Controls.Add(Me.PicKtk0_2)
        Me.Controls.Add(Me.PicKtk0_1)
        Me.Controls.Add(Me.PicKtk0_0)
        Me.Controls.Add(Me.PicBack1_0_0_a)
        Me.Controls.Add(Me.PicBack0_0_0_a)
        Me.Controls.Add(Me.PicBack0_0_0_Bou0_0_0)
        Me.Controls.Add(Me.PicBsf2_5_Val02)
        Me.Controls.Add(Me.PicBsf2_4_Val01)
        Me.Controls.Add(Me.PicBsf2_2_Val03)
        Me.Controls.Add(Me.PicBsf2_5_Val01)
        Me.Controls.Add(Me.PicBsf2_2_Val02)
        Me.Controls.Add(Me.PicBsf2_2_Val01)
        Me.Controls.Add(Me.PicBsf2_1_Val01)
        Me.Controls.Add(Me.PicE_Laser1_0_3)
        Me.Controls.Add(Me.PicBsf2_2_Bkf01)
        Me.Controls.Add(Me.PicBsf2_0_Bkf01)
        Me.Controls.Add(Me.PicBsf2_6)
        Me.Controls.Add(Me.PicBsf2_5)
        Me.Controls.Add(Me.PicBsf2_3)
        Me.Controls.Add(Me.PicBsf2_4)
        Me.Controls.Add(Me.PicBsf2_2)
        Me.Controls.Add(Me.PicBsf2_1)
        Me.Controls.Add(Me.PicBsf2_0)
        Me.Controls.Add(Me.PicKtf8_12_Val01)
        Me.Controls.Add(Me.PicKtf8_11_Val01)
        Me.Controls.Add(Me.PicKtf8_3_Val01)
        Me.Controls.Add(Me.PicKtf8_2_Val01)
        Me.Controls.Add(Me.PicKtf8_6_Bkf01)
        Me.Controls.Add(Me.PicKtf8_0_Bkf01)
        Me.Controls.Add(Me.PicKtf8_13)
        Me.Controls.Add(Me.PicKtf8_12)
        Me.Controls.Add(Me.PicKtf8_11)
        Me.Controls.Add(Me.PicKtf8_10)
        Me.Controls.Add(Me.PicKtf8_9)
        Me.Controls.Add(Me.PicKtf8_8)
        Me.Controls.Add(Me.PicKtf8_7)
        Me.Controls.Add(Me.PicKtf8_6)
        Me.Controls.Add(Me.PicKtf8_5)
        Me.Controls.Add(Me.PicKtf8_4)
        Me.Controls.Add(Me.PicKtf8_3)
        Me.Controls.Add(Me.PicKtf8_2)
        Me.Controls.Add(Me.PicKtf8_1)
        Me.Controls.Add(Me.PicKtf8_0)
        Me.Controls.Add(Me.PicKtf7_6_Val01)
        Me.Controls.Add(Me.PicKtf7_5_Val02)
        Me.Controls.Add(Me.PicKtf7_5_Val01)
        Me.Controls.Add(Me.PicKtf7_2_Val01)
        Me.Controls.Add(Me.PicKtf7_1_Val01)
        Me.Controls.Add(Me.PicKtf7_4_Bkf01)
        Me.Controls.Add(Me.PicKtf7_2_Bkf01)
        Me.Controls.Add(Me.PicKtf7_0_Bkf01)
        Me.Controls.Add(Me.PicKtf7_7)
        Me.Controls.Add(Me.PicKtf7_6)
        Me.Controls.Add(Me.PicKtf7_4)
        Me.Controls.Add(Me.PicKtf7_5)
        Me.Controls.Add(Me.PicKtf7_3)
        Me.Controls.Add(Me.PicKtf7_2)
        Me.Controls.Add(Me.PicKtf7_1)
        Me.Controls.Add(Me.PicKtf7_0)
        Me.Controls.Add(Me.PicKtf6_8_Val01)
        Me.Controls.Add(Me.PicKtf6_7_Val01)
        Me.Controls.Add(Me.PicKtf6_4_Val01)
        Me.Controls.Add(Me.PicKtf6_1_Val01)
        Me.Controls.Add(Me.PicKtf6_4_Bkf01)
        Me.Controls.Add(Me.PicKtf6_0_Bkf01)
        Me.Controls.Add(Me.PicKtf6_9)
        Me.Controls.Add(Me.PicKtf6_8)
        Me.Controls.Add(Me.PicKtf6_7)
        Me.Controls.Add(Me.PicKtf6_6)
        Me.Controls.Add(Me.PicKtf6_5)
        Me.Controls.Add(Me.PicKtf6_4)
        Me.Controls.Add(Me.PicKtf6_3)
        Me.Controls.Add(Me.PicKtf6_2)
        Me.Controls.Add(Me.PicKtf6_1)
        Me.Controls.Add(Me.PicKtf6_0)
        Me.Controls.Add(Me.PicTeki1_0_13_Val01_stf01)
        Me.Controls.Add(Me.PicTeki1_0_13_Val01)
        Me.Controls.Add(Me.PicTeki1_0_13_Bkf01)
        Me.Controls.Add(Me.PicTeki1_0_14)
        Me.Controls.Add(Me.PicTeki1_0_13)
        Me.Controls.Add(Me.PicJiki3_Bc1_1)
        Me.Controls.Add(Me.PicJiki2_Bc1_1)
        Me.Controls.Add(Me.PicJiki1_Bc1_1)
        Me.Controls.Add(Me.PicItem1_1)
        Me.Controls.Add(Me.PicItem1_0)
        Me.Controls.Add(Me.PicBsf1_5_Val03)
        Me.Controls.Add(Me.PicBsf1_5_Val02)
        Me.Controls.Add(Me.PicBsf1_6_Val01)
        Me.Controls.Add(Me.PicBsf1_5_Val04)
        Me.Controls.Add(Me.PicBsf1_5_Val01)
        Me.Controls.Add(Me.PicBsf1_3_Val01)
        Me.Controls.Add(Me.PicBsf1_1_Val02)
        Me.Controls.Add(Me.PicBsf1_1_Val01)
        Me.Controls.Add(Me.PicE_Laser0_0_3)
        Me.Controls.Add(Me.PicBsf1_5_Bkf01)
        Me.Controls.Add(Me.PicBsf1_0_Bkf02)
        Me.Controls.Add(Me.PicBsf1_0_Bkf01)
        Me.Controls.Add(Me.PicBsf1_9)
        Me.Controls.Add(Me.PicBsf1_8)
        Me.Controls.Add(Me.PicBsf1_7)
        Me.Controls.Add(Me.PicBsf1_6)
        Me.Controls.Add(Me.PicBsf1_5)
        Me.Controls.Add(Me.PicBsf1_3)
        Me.Controls.Add(Me.PicBsf1_4)
        Me.Controls.Add(Me.PicBsf1_2)
        Me.Controls.Add(Me.PicBsf1_1)
        Me.Controls.Add(Me.PicBsf1_0)
        Me.Controls.Add(Me.PicKtf5_6_Val01)
        Me.Controls.Add(Me.PicKtf5_4_Val01)
        Me.Controls.Add(Me.PicKtf5_1_Val01)
        Me.Controls.Add(Me.PicKtf5_5_Bkf01)
        Me.Controls.Add(Me.PicKtf5_0_Bkf01)
        Me.Controls.Add(Me.PicKtf5_7)
        Me.Controls.Add(Me.PicKtf5_6)
        Me.Controls.Add(Me.PicKtf5_5)
        Me.Controls.Add(Me.PicKtf5_4)
        Me.Controls.Add(Me.PicKtf5_3)
        Me.Controls.Add(Me.PicKtf5_2)
        Me.Controls.Add(Me.PicKtf5_1)
        Me.Controls.Add(Me.PicKtf5_0)
        Me.Controls.Add(Me.PicKtf4_6_Val01)
        Me.Controls.Add(Me.PicKtf4_7_Val01)
        Me.Controls.Add(Me.PicKtf4_1_Val01)
        Me.Controls.Add(Me.PicKtf4_2_Bkf01)
        Me.Controls.Add(Me.PicKtf4_0_Bkf01)
        Me.Controls.Add(Me.PicKtf4_7)
        Me.Controls.Add(Me.PicKtf4_6)
        Me.Controls.Add(Me.PicKtf4_5)
        Me.Controls.Add(Me.PicKtf4_4)
        Me.Controls.Add(Me.PicKtf4_3)
        Me.Controls.Add(Me.PicKtf4_2)
        Me.Controls.Add(Me.PicKtf4_1)
        Me.Controls.Add(Me.PicKtf4_0)
        Me.Controls.Add(Me.PicKtf3_4_Val01)
        Me.Controls.Add(Me.PicKtf3_7_Val01)
        Me.Controls.Add(Me.PicKtf3_2_Val01)
        Me.Controls.Add(Me.PicKtf3_2_Bkf01)
        Me.Controls.Add(Me.PicKtf3_1_Bkf01)
        Me.Controls.Add(Me.PicKtf3_9)
        Me.Controls.Add(Me.PicKtf3_8)
        Me.Controls.Add(Me.PicKtf3_7)
        Me.Controls.Add(Me.PicKtf3_6)
        Me.Controls.Add(Me.PicKtf3_5)
        Me.Controls.Add(Me.PicKtf3_4)
        Me.Controls.Add(Me.PicKtf3_3)
        Me.Controls.Add(Me.PicKtf3_2)
        Me.Controls.Add(Me.PicKtf3_1)
        Me.Controls.Add(Me.PicKtf3_0)
        Me.Controls.Add(Me.PicVal3_3_0_stf1_0)
        Me.Controls.Add(Me.PicVal3_3_0)
        Me.Controls.Add(Me.PicVal3_4_0_stf1_0)
        Me.Controls.Add(Me.PicVal3_4_0)
        Me.Controls.Add(Me.PicTeki1_0_12_Val01_stf01)
        Me.Controls.Add(Me.PicTeki1_0_12_Val01)
        Me.Controls.Add(Me.PicTeki1_0_12_Bkf02)
        Me.Controls.Add(Me.PicTeki1_0_12_Bkf01)
        Me.Controls.Add(Me.PicTeki1_0_12)
        Me.Controls.Add(Me.PicLockMk1_3)
        Me.Controls.Add(Me.PicLockMk1_2)
        Me.Controls.Add(Me.PicLockMk1_1)
        Me.Controls.Add(Me.PicJ_L_1_3)
        Me.Controls.Add(Me.PicJ_L_1_2)
        Me.Controls.Add(Me.PicJ_L_1_1)
        Me.Controls.Add(Me.PicNextStage1_1)
        Me.Controls.Add(Me.PicWarning1_1)
        Me.Controls.Add(Me.PicGameClear1_1)
        Me.Controls.Add(Me.PicObj_C_Hou0_0_Val01_stf01)
        Me.Controls.Add(Me.PicObj_C_Hou0_0_Val01)

    End Sub

End Class
