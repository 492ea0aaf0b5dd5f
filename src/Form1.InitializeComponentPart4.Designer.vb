Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        '
        'PicKtf1_6_Val02
        '
        Me.PicKtf1_6_Val02.Location = New System.Drawing.Point(273, 108)
        Me.PicKtf1_6_Val02.Name = "PicKtf1_6_Val02"
        Me.PicKtf1_6_Val02.Size = New System.Drawing.Size(18, 16)
        Me.PicKtf1_6_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf1_6_Val02.TabIndex = 110
        Me.PicKtf1_6_Val02.TabStop = False
        Me.PicKtf1_6_Val02.Visible = False
        '
        'PicKtf1_2_Val01
        '
        Me.PicKtf1_2_Val01.Location = New System.Drawing.Point(297, 108)
        Me.PicKtf1_2_Val01.Name = "PicKtf1_2_Val01"
        Me.PicKtf1_2_Val01.Size = New System.Drawing.Size(19, 16)
        Me.PicKtf1_2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf1_2_Val01.TabIndex = 111
        Me.PicKtf1_2_Val01.TabStop = False
        Me.PicKtf1_2_Val01.Visible = False
        '
        'PicKtf1_6_Val01
        '
        Me.PicKtf1_6_Val01.Location = New System.Drawing.Point(322, 108)
        Me.PicKtf1_6_Val01.Name = "PicKtf1_6_Val01"
        Me.PicKtf1_6_Val01.Size = New System.Drawing.Size(19, 16)
        Me.PicKtf1_6_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf1_6_Val01.TabIndex = 112
        Me.PicKtf1_6_Val01.TabStop = False
        Me.PicKtf1_6_Val01.Visible = False
        '
        'PicE_Laser0_0_2
        '
        Me.PicE_Laser0_0_2.Location = New System.Drawing.Point(347, 108)
        Me.PicE_Laser0_0_2.Name = "PicE_Laser0_0_2"
        Me.PicE_Laser0_0_2.Size = New System.Drawing.Size(19, 16)
        Me.PicE_Laser0_0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicE_Laser0_0_2.TabIndex = 113
        Me.PicE_Laser0_0_2.TabStop = False
        Me.PicE_Laser0_0_2.Visible = False
        '
        'PicKtf2_0
        '
        Me.PicKtf2_0.Location = New System.Drawing.Point(372, 108)
        Me.PicKtf2_0.Name = "PicKtf2_0"
        Me.PicKtf2_0.Size = New System.Drawing.Size(18, 16)
        Me.PicKtf2_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf2_0.TabIndex = 114
        Me.PicKtf2_0.TabStop = False
        Me.PicKtf2_0.Visible = False
        '
        'PicKtf2_1
        '
        Me.PicKtf2_1.Location = New System.Drawing.Point(396, 108)
        Me.PicKtf2_1.Name = "PicKtf2_1"
        Me.PicKtf2_1.Size = New System.Drawing.Size(19, 16)
        Me.PicKtf2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf2_1.TabIndex = 115
        Me.PicKtf2_1.TabStop = False
        Me.PicKtf2_1.Visible = False
        '
        'PicKtf2_2
        '
        Me.PicKtf2_2.Location = New System.Drawing.Point(421, 108)
        Me.PicKtf2_2.Name = "PicKtf2_2"
        Me.PicKtf2_2.Size = New System.Drawing.Size(18, 16)
        Me.PicKtf2_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf2_2.TabIndex = 116
        Me.PicKtf2_2.TabStop = False
        Me.PicKtf2_2.Visible = False
        '
        'PicKtf2_3
        '
        Me.PicKtf2_3.Location = New System.Drawing.Point(445, 108)
        Me.PicKtf2_3.Name = "PicKtf2_3"
        Me.PicKtf2_3.Size = New System.Drawing.Size(17, 16)
        Me.PicKtf2_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf2_3.TabIndex = 117
        Me.PicKtf2_3.TabStop = False
        Me.PicKtf2_3.Visible = False
        '
        'PicKtf2_4
        '
        Me.PicKtf2_4.Location = New System.Drawing.Point(468, 108)
        Me.PicKtf2_4.Name = "PicKtf2_4"
        Me.PicKtf2_4.Size = New System.Drawing.Size(18, 16)
        Me.PicKtf2_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf2_4.TabIndex = 118
        Me.PicKtf2_4.TabStop = False
        Me.PicKtf2_4.Visible = False
        '
        'PicKtf2_5
        '
        Me.PicKtf2_5.Location = New System.Drawing.Point(492, 108)
        Me.PicKtf2_5.Name = "PicKtf2_5"
        Me.PicKtf2_5.Size = New System.Drawing.Size(18, 16)
        Me.PicKtf2_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf2_5.TabIndex = 119
        Me.PicKtf2_5.TabStop = False
        Me.PicKtf2_5.Visible = False
        '
        'PicKtf2_6
        '
        Me.PicKtf2_6.Location = New System.Drawing.Point(516, 108)
        Me.PicKtf2_6.Name = "PicKtf2_6"
        Me.PicKtf2_6.Size = New System.Drawing.Size(19, 16)
        Me.PicKtf2_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf2_6.TabIndex = 120
        Me.PicKtf2_6.TabStop = False
        Me.PicKtf2_6.Visible = False
        '
        'PicKtf2_7
        '
        Me.PicKtf2_7.Location = New System.Drawing.Point(541, 108)
        Me.PicKtf2_7.Name = "PicKtf2_7"
        Me.PicKtf2_7.Size = New System.Drawing.Size(20, 16)
        Me.PicKtf2_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf2_7.TabIndex = 121
        Me.PicKtf2_7.TabStop = False
        Me.PicKtf2_7.Visible = False
        '
        'PicKtf2_0_Bkf01
        '
        Me.PicKtf2_0_Bkf01.Location = New System.Drawing.Point(567, 108)
        Me.PicKtf2_0_Bkf01.Name = "PicKtf2_0_Bkf01"
        Me.PicKtf2_0_Bkf01.Size = New System.Drawing.Size(18, 16)
        Me.PicKtf2_0_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf2_0_Bkf01.TabIndex = 122
        Me.PicKtf2_0_Bkf01.TabStop = False
        Me.PicKtf2_0_Bkf01.Visible = False
        '
        'PicKtf2_2_Bkf01
        '
        Me.PicKtf2_2_Bkf01.Location = New System.Drawing.Point(591, 108)
        Me.PicKtf2_2_Bkf01.Name = "PicKtf2_2_Bkf01"
        Me.PicKtf2_2_Bkf01.Size = New System.Drawing.Size(17, 16)
        Me.PicKtf2_2_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf2_2_Bkf01.TabIndex = 123
        Me.PicKtf2_2_Bkf01.TabStop = False
        Me.PicKtf2_2_Bkf01.Visible = False
        '
        'PicKtf2_5_Val01
        '
        Me.PicKtf2_5_Val01.Location = New System.Drawing.Point(614, 108)
        Me.PicKtf2_5_Val01.Name = "PicKtf2_5_Val01"
        Me.PicKtf2_5_Val01.Size = New System.Drawing.Size(17, 16)
        Me.PicKtf2_5_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf2_5_Val01.TabIndex = 124
        Me.PicKtf2_5_Val01.TabStop = False
        Me.PicKtf2_5_Val01.Visible = False
        '
        'PicKtf2_1_Val01
        '
        Me.PicKtf2_1_Val01.Location = New System.Drawing.Point(637, 108)
        Me.PicKtf2_1_Val01.Name = "PicKtf2_1_Val01"
        Me.PicKtf2_1_Val01.Size = New System.Drawing.Size(17, 16)
        Me.PicKtf2_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf2_1_Val01.TabIndex = 125
        Me.PicKtf2_1_Val01.TabStop = False
        Me.PicKtf2_1_Val01.Visible = False
        '
        'PicTeki1_0_10
        '
        Me.PicTeki1_0_10.Location = New System.Drawing.Point(660, 108)
        Me.PicTeki1_0_10.Name = "PicTeki1_0_10"
        Me.PicTeki1_0_10.Size = New System.Drawing.Size(18, 16)
        Me.PicTeki1_0_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_10.TabIndex = 126
        Me.PicTeki1_0_10.TabStop = False
        Me.PicTeki1_0_10.Visible = False
        '
        'PicTeki1_0_11
        '
        Me.PicTeki1_0_11.Location = New System.Drawing.Point(684, 108)
        Me.PicTeki1_0_11.Name = "PicTeki1_0_11"
        Me.PicTeki1_0_11.Size = New System.Drawing.Size(18, 16)
        Me.PicTeki1_0_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_11.TabIndex = 127
        Me.PicTeki1_0_11.TabStop = False
        Me.PicTeki1_0_11.Visible = False
        '
        'PicTeki1_0_9_Bkf01
        '
        Me.PicTeki1_0_9_Bkf01.Location = New System.Drawing.Point(708, 108)
        Me.PicTeki1_0_9_Bkf01.Name = "PicTeki1_0_9_Bkf01"
        Me.PicTeki1_0_9_Bkf01.Size = New System.Drawing.Size(17, 16)
        Me.PicTeki1_0_9_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_9_Bkf01.TabIndex = 128
        Me.PicTeki1_0_9_Bkf01.TabStop = False
        Me.PicTeki1_0_9_Bkf01.Visible = False
        '
        'PicTeki1_0_9_Val01
        '
        Me.PicTeki1_0_9_Val01.Location = New System.Drawing.Point(731, 108)
        Me.PicTeki1_0_9_Val01.Name = "PicTeki1_0_9_Val01"
        Me.PicTeki1_0_9_Val01.Size = New System.Drawing.Size(17, 16)
        Me.PicTeki1_0_9_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_9_Val01.TabIndex = 129
        Me.PicTeki1_0_9_Val01.TabStop = False
        Me.PicTeki1_0_9_Val01.Visible = False
        '
        'PicTeki1_0_9_Val01_stf01
        '
        Me.PicTeki1_0_9_Val01_stf01.Location = New System.Drawing.Point(754, 108)
        Me.PicTeki1_0_9_Val01_stf01.Name = "PicTeki1_0_9_Val01_stf01"
        Me.PicTeki1_0_9_Val01_stf01.Size = New System.Drawing.Size(18, 16)
        Me.PicTeki1_0_9_Val01_stf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_9_Val01_stf01.TabIndex = 130
        Me.PicTeki1_0_9_Val01_stf01.TabStop = False
        Me.PicTeki1_0_9_Val01_stf01.Visible = False
        '
        'PicTeki1_0_10_Bkf01
        '
        Me.PicTeki1_0_10_Bkf01.Location = New System.Drawing.Point(778, 108)
        Me.PicTeki1_0_10_Bkf01.Name = "PicTeki1_0_10_Bkf01"
        Me.PicTeki1_0_10_Bkf01.Size = New System.Drawing.Size(21, 16)
        Me.PicTeki1_0_10_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_10_Bkf01.TabIndex = 131
        Me.PicTeki1_0_10_Bkf01.TabStop = False
        Me.PicTeki1_0_10_Bkf01.Visible = False
        '
        'PicTeki1_0_10_Val01
        '
        Me.PicTeki1_0_10_Val01.Location = New System.Drawing.Point(0, 130)
        Me.PicTeki1_0_10_Val01.Name = "PicTeki1_0_10_Val01"
        Me.PicTeki1_0_10_Val01.Size = New System.Drawing.Size(18, 15)
        Me.PicTeki1_0_10_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_10_Val01.TabIndex = 132
        Me.PicTeki1_0_10_Val01.TabStop = False
        Me.PicTeki1_0_10_Val01.Visible = False
        '
        'PicTeki1_0_10_Val01_stf01
        '
        Me.PicTeki1_0_10_Val01_stf01.Location = New System.Drawing.Point(24, 130)
        Me.PicTeki1_0_10_Val01_stf01.Name = "PicTeki1_0_10_Val01_stf01"
        Me.PicTeki1_0_10_Val01_stf01.Size = New System.Drawing.Size(18, 15)
        Me.PicTeki1_0_10_Val01_stf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_10_Val01_stf01.TabIndex = 133
        Me.PicTeki1_0_10_Val01_stf01.TabStop = False
        Me.PicTeki1_0_10_Val01_stf01.Visible = False
        '
        'PicTeki1_0_11_Bkf01
        '
        Me.PicTeki1_0_11_Bkf01.Location = New System.Drawing.Point(48, 130)
        Me.PicTeki1_0_11_Bkf01.Name = "PicTeki1_0_11_Bkf01"
        Me.PicTeki1_0_11_Bkf01.Size = New System.Drawing.Size(17, 15)
        Me.PicTeki1_0_11_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_11_Bkf01.TabIndex = 134
        Me.PicTeki1_0_11_Bkf01.TabStop = False
        Me.PicTeki1_0_11_Bkf01.Visible = False
        '
        'PicTeki1_0_11_Val01
        '
        Me.PicTeki1_0_11_Val01.Location = New System.Drawing.Point(71, 130)
        Me.PicTeki1_0_11_Val01.Name = "PicTeki1_0_11_Val01"
        Me.PicTeki1_0_11_Val01.Size = New System.Drawing.Size(18, 15)
        Me.PicTeki1_0_11_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_11_Val01.TabIndex = 135
        Me.PicTeki1_0_11_Val01.TabStop = False
        Me.PicTeki1_0_11_Val01.Visible = False
        '
        'PicTeki1_0_11_Val01_stf01
        '
        Me.PicTeki1_0_11_Val01_stf01.Location = New System.Drawing.Point(95, 130)
        Me.PicTeki1_0_11_Val01_stf01.Name = "PicTeki1_0_11_Val01_stf01"
        Me.PicTeki1_0_11_Val01_stf01.Size = New System.Drawing.Size(19, 15)
        Me.PicTeki1_0_11_Val01_stf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_11_Val01_stf01.TabIndex = 136
        Me.PicTeki1_0_11_Val01_stf01.TabStop = False
        Me.PicTeki1_0_11_Val01_stf01.Visible = False
        '
        'PicBsf0_0
        '
        Me.PicBsf0_0.Location = New System.Drawing.Point(120, 130)
        Me.PicBsf0_0.Name = "PicBsf0_0"
        Me.PicBsf0_0.Size = New System.Drawing.Size(20, 15)
        Me.PicBsf0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf0_0.TabIndex = 137
        Me.PicBsf0_0.TabStop = False
        Me.PicBsf0_0.Visible = False
        '
        'PicBsf0_1
        '
        Me.PicBsf0_1.Location = New System.Drawing.Point(146, 130)
        Me.PicBsf0_1.Name = "PicBsf0_1"
        Me.PicBsf0_1.Size = New System.Drawing.Size(21, 15)
        Me.PicBsf0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf0_1.TabIndex = 138
        Me.PicBsf0_1.TabStop = False
        Me.PicBsf0_1.Visible = False
        '
        'PicBsf0_2
        '
        Me.PicBsf0_2.Location = New System.Drawing.Point(173, 130)
        Me.PicBsf0_2.Name = "PicBsf0_2"
        Me.PicBsf0_2.Size = New System.Drawing.Size(20, 15)
        Me.PicBsf0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf0_2.TabIndex = 139
        Me.PicBsf0_2.TabStop = False
        Me.PicBsf0_2.Visible = False
        '
        'PicBsf0_0_Bkf01
        '
        Me.PicBsf0_0_Bkf01.Location = New System.Drawing.Point(199, 130)
        Me.PicBsf0_0_Bkf01.Name = "PicBsf0_0_Bkf01"
        Me.PicBsf0_0_Bkf01.Size = New System.Drawing.Size(19, 15)
        Me.PicBsf0_0_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf0_0_Bkf01.TabIndex = 140
        Me.PicBsf0_0_Bkf01.TabStop = False
        Me.PicBsf0_0_Bkf01.Visible = False
        '
        'PicBsf0_0_Bkf02
        '
        Me.PicBsf0_0_Bkf02.Location = New System.Drawing.Point(224, 130)
        Me.PicBsf0_0_Bkf02.Name = "PicBsf0_0_Bkf02"
        Me.PicBsf0_0_Bkf02.Size = New System.Drawing.Size(18, 15)
        Me.PicBsf0_0_Bkf02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf0_0_Bkf02.TabIndex = 141
        Me.PicBsf0_0_Bkf02.TabStop = False
        Me.PicBsf0_0_Bkf02.Visible = False
        '
        'PicBsf0_2_0
        '
        Me.PicBsf0_2_0.Location = New System.Drawing.Point(248, 130)
        Me.PicBsf0_2_0.Name = "PicBsf0_2_0"
        Me.PicBsf0_2_0.Size = New System.Drawing.Size(19, 15)
        Me.PicBsf0_2_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf0_2_0.TabIndex = 142
        Me.PicBsf0_2_0.TabStop = False
        Me.PicBsf0_2_0.Visible = False
        '
        'PicBsf0_2_1
        '
        Me.PicBsf0_2_1.Location = New System.Drawing.Point(273, 130)
        Me.PicBsf0_2_1.Name = "PicBsf0_2_1"
        Me.PicBsf0_2_1.Size = New System.Drawing.Size(18, 15)
        Me.PicBsf0_2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf0_2_1.TabIndex = 143
        Me.PicBsf0_2_1.TabStop = False
        Me.PicBsf0_2_1.Visible = False
        '
        'PicZsBon_h9
        '
        Me.PicZsBon_h9.Location = New System.Drawing.Point(297, 130)
        Me.PicZsBon_h9.Name = "PicZsBon_h9"
        Me.PicZsBon_h9.Size = New System.Drawing.Size(19, 15)
        Me.PicZsBon_h9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZsBon_h9.TabIndex = 144
        Me.PicZsBon_h9.TabStop = False
        Me.PicZsBon_h9.Visible = False
        '
        'PicBsf0_1_Bkf01
        '
        Me.PicBsf0_1_Bkf01.Location = New System.Drawing.Point(322, 130)
        Me.PicBsf0_1_Bkf01.Name = "PicBsf0_1_Bkf01"
        Me.PicBsf0_1_Bkf01.Size = New System.Drawing.Size(19, 15)
        Me.PicBsf0_1_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf0_1_Bkf01.TabIndex = 145
        Me.PicBsf0_1_Bkf01.TabStop = False
        Me.PicBsf0_1_Bkf01.Visible = False
        '
        'PicBsf0_0_Val01
        '
        Me.PicBsf0_0_Val01.Location = New System.Drawing.Point(347, 130)
        Me.PicBsf0_0_Val01.Name = "PicBsf0_0_Val01"
        Me.PicBsf0_0_Val01.Size = New System.Drawing.Size(19, 15)
        Me.PicBsf0_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf0_0_Val01.TabIndex = 146
        Me.PicBsf0_0_Val01.TabStop = False
        Me.PicBsf0_0_Val01.Visible = False
        '
        'PicBsf0_0_Val02
        '
        Me.PicBsf0_0_Val02.Location = New System.Drawing.Point(372, 130)
        Me.PicBsf0_0_Val02.Name = "PicBsf0_0_Val02"
        Me.PicBsf0_0_Val02.Size = New System.Drawing.Size(18, 15)
        Me.PicBsf0_0_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf0_0_Val02.TabIndex = 147
        Me.PicBsf0_0_Val02.TabStop = False
        Me.PicBsf0_0_Val02.Visible = False
        '
        'PicBsf0_1_Val01
        '
        Me.PicBsf0_1_Val01.Location = New System.Drawing.Point(396, 130)
        Me.PicBsf0_1_Val01.Name = "PicBsf0_1_Val01"
        Me.PicBsf0_1_Val01.Size = New System.Drawing.Size(19, 15)
        Me.PicBsf0_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf0_1_Val01.TabIndex = 148
        Me.PicBsf0_1_Val01.TabStop = False
        Me.PicBsf0_1_Val01.Visible = False
        '
        'PicBsf0_1_Val03
        '
        Me.PicBsf0_1_Val03.Location = New System.Drawing.Point(421, 130)
        Me.PicBsf0_1_Val03.Name = "PicBsf0_1_Val03"
        Me.PicBsf0_1_Val03.Size = New System.Drawing.Size(18, 15)
        Me.PicBsf0_1_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf0_1_Val03.TabIndex = 149
        Me.PicBsf0_1_Val03.TabStop = False
        Me.PicBsf0_1_Val03.Visible = False
        '
        'PicBsf0_2_Val01_stf01
        '
        Me.PicBsf0_2_Val01_stf01.Location = New System.Drawing.Point(445, 130)
        Me.PicBsf0_2_Val01_stf01.Name = "PicBsf0_2_Val01_stf01"
        Me.PicBsf0_2_Val01_stf01.Size = New System.Drawing.Size(17, 15)
        Me.PicBsf0_2_Val01_stf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf0_2_Val01_stf01.TabIndex = 150
        Me.PicBsf0_2_Val01_stf01.TabStop = False
        Me.PicBsf0_2_Val01_stf01.Visible = False
        '
        'PicBsf0_2_Val01
        '
        Me.PicBsf0_2_Val01.Location = New System.Drawing.Point(468, 130)
        Me.PicBsf0_2_Val01.Name = "PicBsf0_2_Val01"
        Me.PicBsf0_2_Val01.Size = New System.Drawing.Size(18, 15)
        Me.PicBsf0_2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf0_2_Val01.TabIndex = 151
        Me.PicBsf0_2_Val01.TabStop = False
        Me.PicBsf0_2_Val01.Visible = False
        '
        'PicBsf0_1_Val02
        '
        Me.PicBsf0_1_Val02.Location = New System.Drawing.Point(492, 130)
        Me.PicBsf0_1_Val02.Name = "PicBsf0_1_Val02"
        Me.PicBsf0_1_Val02.Size = New System.Drawing.Size(18, 15)
        Me.PicBsf0_1_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf0_1_Val02.TabIndex = 152
        Me.PicBsf0_1_Val02.TabStop = False
        Me.PicBsf0_1_Val02.Visible = False
        '
        'PicObj_Hou0_0
        '
        Me.PicObj_Hou0_0.Location = New System.Drawing.Point(516, 130)
        Me.PicObj_Hou0_0.Name = "PicObj_Hou0_0"
        Me.PicObj_Hou0_0.Size = New System.Drawing.Size(19, 15)
        Me.PicObj_Hou0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicObj_Hou0_0.TabIndex = 153
        Me.PicObj_Hou0_0.TabStop = False
        Me.PicObj_Hou0_0.Visible = False
        '
        'PicObj_Hou0_1
        '
        Me.PicObj_Hou0_1.Location = New System.Drawing.Point(541, 130)
        Me.PicObj_Hou0_1.Name = "PicObj_Hou0_1"
        Me.PicObj_Hou0_1.Size = New System.Drawing.Size(20, 15)
        Me.PicObj_Hou0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicObj_Hou0_1.TabIndex = 154
        Me.PicObj_Hou0_1.TabStop = False
        Me.PicObj_Hou0_1.Visible = False
        '
        'PicObj_Hou0_1_Val01
        '
        Me.PicObj_Hou0_1_Val01.Location = New System.Drawing.Point(567, 130)
        Me.PicObj_Hou0_1_Val01.Name = "PicObj_Hou0_1_Val01"
        Me.PicObj_Hou0_1_Val01.Size = New System.Drawing.Size(18, 15)
        Me.PicObj_Hou0_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicObj_Hou0_1_Val01.TabIndex = 155
        Me.PicObj_Hou0_1_Val01.TabStop = False
        Me.PicObj_Hou0_1_Val01.Visible = False
        '
        'PicObj_Hou0_1_Val01_stf01
        '
        Me.PicObj_Hou0_1_Val01_stf01.Location = New System.Drawing.Point(591, 130)
        Me.PicObj_Hou0_1_Val01_stf01.Name = "PicObj_Hou0_1_Val01_stf01"
        Me.PicObj_Hou0_1_Val01_stf01.Size = New System.Drawing.Size(17, 15)
        Me.PicObj_Hou0_1_Val01_stf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicObj_Hou0_1_Val01_stf01.TabIndex = 156
        Me.PicObj_Hou0_1_Val01_stf01.TabStop = False
        Me.PicObj_Hou0_1_Val01_stf01.Visible = False
        '
        'PicObj_Hou1_0
        '
        Me.PicObj_Hou1_0.Location = New System.Drawing.Point(614, 130)
        Me.PicObj_Hou1_0.Name = "PicObj_Hou1_0"
        Me.PicObj_Hou1_0.Size = New System.Drawing.Size(17, 15)
        Me.PicObj_Hou1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicObj_Hou1_0.TabIndex = 157
        Me.PicObj_Hou1_0.TabStop = False
        Me.PicObj_Hou1_0.Visible = False
        '
        'PicObj_Hou1_1
        '
        Me.PicObj_Hou1_1.Location = New System.Drawing.Point(637, 130)
        Me.PicObj_Hou1_1.Name = "PicObj_Hou1_1"
        Me.PicObj_Hou1_1.Size = New System.Drawing.Size(17, 15)
        Me.PicObj_Hou1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicObj_Hou1_1.TabIndex = 158
        Me.PicObj_Hou1_1.TabStop = False
        Me.PicObj_Hou1_1.Visible = False
        '
        'PicObj_Hou1_1_Val01
        '
        Me.PicObj_Hou1_1_Val01.Location = New System.Drawing.Point(660, 130)
        Me.PicObj_Hou1_1_Val01.Name = "PicObj_Hou1_1_Val01"
        Me.PicObj_Hou1_1_Val01.Size = New System.Drawing.Size(18, 15)
        Me.PicObj_Hou1_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicObj_Hou1_1_Val01.TabIndex = 159
        Me.PicObj_Hou1_1_Val01.TabStop = False
        Me.PicObj_Hou1_1_Val01.Visible = False
        '
        'PicObj_Hou1_1_Val01_stf01
        '
        Me.PicObj_Hou1_1_Val01_stf01.Location = New System.Drawing.Point(684, 130)
        Me.PicObj_Hou1_1_Val01_stf01.Name = "PicObj_Hou1_1_Val01_stf01"
        Me.PicObj_Hou1_1_Val01_stf01.Size = New System.Drawing.Size(18, 15)
        Me.PicObj_Hou1_1_Val01_stf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicObj_Hou1_1_Val01_stf01.TabIndex = 160
        Me.PicObj_Hou1_1_Val01_stf01.TabStop = False
        Me.PicObj_Hou1_1_Val01_stf01.Visible = False
        '
        'PicObj_C_Hou0_0
        '
        Me.PicObj_C_Hou0_0.Location = New System.Drawing.Point(708, 130)
        Me.PicObj_C_Hou0_0.Name = "PicObj_C_Hou0_0"
        Me.PicObj_C_Hou0_0.Size = New System.Drawing.Size(17, 15)
        Me.PicObj_C_Hou0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicObj_C_Hou0_0.TabIndex = 161
        Me.PicObj_C_Hou0_0.TabStop = False
        Me.PicObj_C_Hou0_0.Visible = False
        '
        'PicObj_C_Hou0_1
        '
        Me.PicObj_C_Hou0_1.Location = New System.Drawing.Point(731, 130)
        Me.PicObj_C_Hou0_1.Name = "PicObj_C_Hou0_1"
        Me.PicObj_C_Hou0_1.Size = New System.Drawing.Size(17, 15)
        Me.PicObj_C_Hou0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicObj_C_Hou0_1.TabIndex = 162
        Me.PicObj_C_Hou0_1.TabStop = False
        Me.PicObj_C_Hou0_1.Visible = False
        '
        'PicObj_C_Hou0_2
        '
        Me.PicObj_C_Hou0_2.Location = New System.Drawing.Point(754, 130)
        Me.PicObj_C_Hou0_2.Name = "PicObj_C_Hou0_2"
        Me.PicObj_C_Hou0_2.Size = New System.Drawing.Size(18, 15)
        Me.PicObj_C_Hou0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicObj_C_Hou0_2.TabIndex = 163
        Me.PicObj_C_Hou0_2.TabStop = False
        Me.PicObj_C_Hou0_2.Visible = False
        '
        'PicObj_C_Hou0_0_Val01
        '
        Me.PicObj_C_Hou0_0_Val01.Location = New System.Drawing.Point(778, 130)
        Me.PicObj_C_Hou0_0_Val01.Name = "PicObj_C_Hou0_0_Val01"
        Me.PicObj_C_Hou0_0_Val01.Size = New System.Drawing.Size(21, 15)
        Me.PicObj_C_Hou0_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicObj_C_Hou0_0_Val01.TabIndex = 164
        Me.PicObj_C_Hou0_0_Val01.TabStop = False
        Me.PicObj_C_Hou0_0_Val01.Visible = False
        '
        'PicObj_C_Hou0_0_Val01_stf01
        '
        Me.PicObj_C_Hou0_0_Val01_stf01.Location = New System.Drawing.Point(0, 151)
        Me.PicObj_C_Hou0_0_Val01_stf01.Name = "PicObj_C_Hou0_0_Val01_stf01"
        Me.PicObj_C_Hou0_0_Val01_stf01.Size = New System.Drawing.Size(18, 14)
        Me.PicObj_C_Hou0_0_Val01_stf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicObj_C_Hou0_0_Val01_stf01.TabIndex = 165
        Me.PicObj_C_Hou0_0_Val01_stf01.TabStop = False
        Me.PicObj_C_Hou0_0_Val01_stf01.Visible = False
        '
        'PicGameClear1_1
        '
        Me.PicGameClear1_1.Location = New System.Drawing.Point(24, 151)
        Me.PicGameClear1_1.Name = "PicGameClear1_1"
        Me.PicGameClear1_1.Size = New System.Drawing.Size(18, 14)
        Me.PicGameClear1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGameClear1_1.TabIndex = 166
        Me.PicGameClear1_1.TabStop = False
        Me.PicGameClear1_1.Visible = False
        '
        'PicWarning1_1
        '
        Me.PicWarning1_1.Location = New System.Drawing.Point(48, 151)
        Me.PicWarning1_1.Name = "PicWarning1_1"
        Me.PicWarning1_1.Size = New System.Drawing.Size(17, 14)
        Me.PicWarning1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicWarning1_1.TabIndex = 167
        Me.PicWarning1_1.TabStop = False
        Me.PicWarning1_1.Visible = False
        '
        'PicNextStage1_1
        '
        Me.PicNextStage1_1.Location = New System.Drawing.Point(71, 151)
        Me.PicNextStage1_1.Name = "PicNextStage1_1"
        Me.PicNextStage1_1.Size = New System.Drawing.Size(18, 14)
        Me.PicNextStage1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicNextStage1_1.TabIndex = 168
        Me.PicNextStage1_1.TabStop = False
        Me.PicNextStage1_1.Visible = False
        '
        'PicJ_L_1_1
        '
        Me.PicJ_L_1_1.Location = New System.Drawing.Point(95, 151)
        Me.PicJ_L_1_1.Name = "PicJ_L_1_1"
        Me.PicJ_L_1_1.Size = New System.Drawing.Size(19, 14)
        Me.PicJ_L_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJ_L_1_1.TabIndex = 169
        Me.PicJ_L_1_1.TabStop = False
        Me.PicJ_L_1_1.Visible = False
        '
        'PicJ_L_1_2
        '
        Me.PicJ_L_1_2.Location = New System.Drawing.Point(120, 151)
        Me.PicJ_L_1_2.Name = "PicJ_L_1_2"
        Me.PicJ_L_1_2.Size = New System.Drawing.Size(20, 14)
        Me.PicJ_L_1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJ_L_1_2.TabIndex = 170
        Me.PicJ_L_1_2.TabStop = False
        Me.PicJ_L_1_2.Visible = False
        '
        'PicJ_L_1_3
        '
        Me.PicJ_L_1_3.Location = New System.Drawing.Point(146, 151)
        Me.PicJ_L_1_3.Name = "PicJ_L_1_3"
        Me.PicJ_L_1_3.Size = New System.Drawing.Size(21, 14)
        Me.PicJ_L_1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJ_L_1_3.TabIndex = 171
        Me.PicJ_L_1_3.TabStop = False
        Me.PicJ_L_1_3.Visible = False
        '
        'PicLockMk1_1
        '
        Me.PicLockMk1_1.Location = New System.Drawing.Point(173, 151)
        Me.PicLockMk1_1.Name = "PicLockMk1_1"
        Me.PicLockMk1_1.Size = New System.Drawing.Size(20, 14)
        Me.PicLockMk1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLockMk1_1.TabIndex = 172
        Me.PicLockMk1_1.TabStop = False
        Me.PicLockMk1_1.Visible = False
        '
        'PicLockMk1_2
        '
        Me.PicLockMk1_2.Location = New System.Drawing.Point(199, 151)
        Me.PicLockMk1_2.Name = "PicLockMk1_2"
        Me.PicLockMk1_2.Size = New System.Drawing.Size(19, 14)
        Me.PicLockMk1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLockMk1_2.TabIndex = 173
        Me.PicLockMk1_2.TabStop = False
        Me.PicLockMk1_2.Visible = False
        '
        'PicLockMk1_3
        '
        Me.PicLockMk1_3.Location = New System.Drawing.Point(224, 151)
        Me.PicLockMk1_3.Name = "PicLockMk1_3"
        Me.PicLockMk1_3.Size = New System.Drawing.Size(18, 14)
        Me.PicLockMk1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLockMk1_3.TabIndex = 174
        Me.PicLockMk1_3.TabStop = False
        Me.PicLockMk1_3.Visible = False
        '
        'PicTeki1_0_12
        '
        Me.PicTeki1_0_12.Location = New System.Drawing.Point(248, 151)
        Me.PicTeki1_0_12.Name = "PicTeki1_0_12"
        Me.PicTeki1_0_12.Size = New System.Drawing.Size(19, 14)
        Me.PicTeki1_0_12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_12.TabIndex = 175
        Me.PicTeki1_0_12.TabStop = False
        Me.PicTeki1_0_12.Visible = False
        '
        'PicTeki1_0_12_Bkf01
        '
        Me.PicTeki1_0_12_Bkf01.Location = New System.Drawing.Point(273, 151)
        Me.PicTeki1_0_12_Bkf01.Name = "PicTeki1_0_12_Bkf01"
        Me.PicTeki1_0_12_Bkf01.Size = New System.Drawing.Size(18, 14)
        Me.PicTeki1_0_12_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_12_Bkf01.TabIndex = 176
        Me.PicTeki1_0_12_Bkf01.TabStop = False
        Me.PicTeki1_0_12_Bkf01.Visible = False
        '
        'PicTeki1_0_12_Bkf02
        '
        Me.PicTeki1_0_12_Bkf02.Location = New System.Drawing.Point(297, 151)
        Me.PicTeki1_0_12_Bkf02.Name = "PicTeki1_0_12_Bkf02"
        Me.PicTeki1_0_12_Bkf02.Size = New System.Drawing.Size(19, 14)
        Me.PicTeki1_0_12_Bkf02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_12_Bkf02.TabIndex = 177
        Me.PicTeki1_0_12_Bkf02.TabStop = False
        Me.PicTeki1_0_12_Bkf02.Visible = False
        '
        'PicTeki1_0_12_Val01
        '
        Me.PicTeki1_0_12_Val01.Location = New System.Drawing.Point(322, 151)
        Me.PicTeki1_0_12_Val01.Name = "PicTeki1_0_12_Val01"
        Me.PicTeki1_0_12_Val01.Size = New System.Drawing.Size(19, 14)
        Me.PicTeki1_0_12_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_12_Val01.TabIndex = 178
        Me.PicTeki1_0_12_Val01.TabStop = False
        Me.PicTeki1_0_12_Val01.Visible = False
        '
        'PicTeki1_0_12_Val01_stf01
        '
        Me.PicTeki1_0_12_Val01_stf01.Location = New System.Drawing.Point(347, 151)
        Me.PicTeki1_0_12_Val01_stf01.Name = "PicTeki1_0_12_Val01_stf01"
        Me.PicTeki1_0_12_Val01_stf01.Size = New System.Drawing.Size(19, 14)
        Me.PicTeki1_0_12_Val01_stf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTeki1_0_12_Val01_stf01.TabIndex = 179
        Me.PicTeki1_0_12_Val01_stf01.TabStop = False
        Me.PicTeki1_0_12_Val01_stf01.Visible = False
        '
        'PicVal3_4_0
        '
        Me.PicVal3_4_0.Location = New System.Drawing.Point(372, 151)
        Me.PicVal3_4_0.Name = "PicVal3_4_0"
        Me.PicVal3_4_0.Size = New System.Drawing.Size(18, 14)
        Me.PicVal3_4_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicVal3_4_0.TabIndex = 180
        Me.PicVal3_4_0.TabStop = False
        Me.PicVal3_4_0.Visible = False
        '
        'PicVal3_4_0_stf1_0
        '
        Me.PicVal3_4_0_stf1_0.Location = New System.Drawing.Point(396, 151)
        Me.PicVal3_4_0_stf1_0.Name = "PicVal3_4_0_stf1_0"
        Me.PicVal3_4_0_stf1_0.Size = New System.Drawing.Size(19, 14)
        Me.PicVal3_4_0_stf1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicVal3_4_0_stf1_0.TabIndex = 181
        Me.PicVal3_4_0_stf1_0.TabStop = False
        Me.PicVal3_4_0_stf1_0.Visible = False
        '
        'PicVal3_3_0
        '
        Me.PicVal3_3_0.Location = New System.Drawing.Point(421, 151)
        Me.PicVal3_3_0.Name = "PicVal3_3_0"
        Me.PicVal3_3_0.Size = New System.Drawing.Size(18, 14)
        Me.PicVal3_3_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicVal3_3_0.TabIndex = 182
        Me.PicVal3_3_0.TabStop = False
        Me.PicVal3_3_0.Visible = False
        '
        'PicVal3_3_0_stf1_0
        '
        Me.PicVal3_3_0_stf1_0.Location = New System.Drawing.Point(445, 151)
        Me.PicVal3_3_0_stf1_0.Name = "PicVal3_3_0_stf1_0"
        Me.PicVal3_3_0_stf1_0.Size = New System.Drawing.Size(17, 14)
        Me.PicVal3_3_0_stf1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicVal3_3_0_stf1_0.TabIndex = 183
        Me.PicVal3_3_0_stf1_0.TabStop = False
        Me.PicVal3_3_0_stf1_0.Visible = False
        '
        'PicKtf3_0
        '
        Me.PicKtf3_0.Location = New System.Drawing.Point(468, 151)
        Me.PicKtf3_0.Name = "PicKtf3_0"
        Me.PicKtf3_0.Size = New System.Drawing.Size(18, 14)
        Me.PicKtf3_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf3_0.TabIndex = 184
        Me.PicKtf3_0.TabStop = False
        Me.PicKtf3_0.Visible = False
        '
        'PicKtf3_1
        '
        Me.PicKtf3_1.Location = New System.Drawing.Point(492, 151)
        Me.PicKtf3_1.Name = "PicKtf3_1"
        Me.PicKtf3_1.Size = New System.Drawing.Size(18, 14)
        Me.PicKtf3_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf3_1.TabIndex = 185
        Me.PicKtf3_1.TabStop = False
        Me.PicKtf3_1.Visible = False
        '
        'PicKtf3_2
        '
        Me.PicKtf3_2.Location = New System.Drawing.Point(516, 151)
        Me.PicKtf3_2.Name = "PicKtf3_2"
        Me.PicKtf3_2.Size = New System.Drawing.Size(19, 14)
        Me.PicKtf3_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf3_2.TabIndex = 186
        Me.PicKtf3_2.TabStop = False
        Me.PicKtf3_2.Visible = False
        '
        'PicKtf3_3
        '
        Me.PicKtf3_3.Location = New System.Drawing.Point(541, 151)
        Me.PicKtf3_3.Name = "PicKtf3_3"
        Me.PicKtf3_3.Size = New System.Drawing.Size(20, 14)
        Me.PicKtf3_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf3_3.TabIndex = 187
        Me.PicKtf3_3.TabStop = False
        Me.PicKtf3_3.Visible = False
        '
        'PicKtf3_4
        '
        Me.PicKtf3_4.Location = New System.Drawing.Point(567, 151)
        Me.PicKtf3_4.Name = "PicKtf3_4"
        Me.PicKtf3_4.Size = New System.Drawing.Size(18, 14)
        Me.PicKtf3_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf3_4.TabIndex = 188
        Me.PicKtf3_4.TabStop = False
        Me.PicKtf3_4.Visible = False
        '
        'PicKtf3_5
        '
        Me.PicKtf3_5.Location = New System.Drawing.Point(591, 151)
        Me.PicKtf3_5.Name = "PicKtf3_5"
        Me.PicKtf3_5.Size = New System.Drawing.Size(17, 14)
        Me.PicKtf3_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf3_5.TabIndex = 189
        Me.PicKtf3_5.TabStop = False
        Me.PicKtf3_5.Visible = False
        '
        'PicKtf3_6
        '
        Me.PicKtf3_6.Location = New System.Drawing.Point(614, 151)
        Me.PicKtf3_6.Name = "PicKtf3_6"
        Me.PicKtf3_6.Size = New System.Drawing.Size(17, 14)
        Me.PicKtf3_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf3_6.TabIndex = 190
        Me.PicKtf3_6.TabStop = False
        Me.PicKtf3_6.Visible = False
        '
        'PicKtf3_7
        '
        Me.PicKtf3_7.Location = New System.Drawing.Point(637, 151)
        Me.PicKtf3_7.Name = "PicKtf3_7"
        Me.PicKtf3_7.Size = New System.Drawing.Size(17, 14)
        Me.PicKtf3_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf3_7.TabIndex = 191
        Me.PicKtf3_7.TabStop = False
        Me.PicKtf3_7.Visible = False
        '
        'PicKtf3_8
        '
        Me.PicKtf3_8.Location = New System.Drawing.Point(660, 151)
        Me.PicKtf3_8.Name = "PicKtf3_8"
        Me.PicKtf3_8.Size = New System.Drawing.Size(18, 14)
        Me.PicKtf3_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf3_8.TabIndex = 192
        Me.PicKtf3_8.TabStop = False
        Me.PicKtf3_8.Visible = False
        '
        'PicKtf3_9
        '
        Me.PicKtf3_9.Location = New System.Drawing.Point(684, 151)
        Me.PicKtf3_9.Name = "PicKtf3_9"
        Me.PicKtf3_9.Size = New System.Drawing.Size(18, 14)
        Me.PicKtf3_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf3_9.TabIndex = 193
        Me.PicKtf3_9.TabStop = False
        Me.PicKtf3_9.Visible = False
        '
        'PicKtf3_1_Bkf01
        '
        Me.PicKtf3_1_Bkf01.Location = New System.Drawing.Point(708, 151)
        Me.PicKtf3_1_Bkf01.Name = "PicKtf3_1_Bkf01"
        Me.PicKtf3_1_Bkf01.Size = New System.Drawing.Size(17, 14)
        Me.PicKtf3_1_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf3_1_Bkf01.TabIndex = 194
        Me.PicKtf3_1_Bkf01.TabStop = False
        Me.PicKtf3_1_Bkf01.Visible = False
        '
        'PicKtf3_2_Bkf01
        '
        Me.PicKtf3_2_Bkf01.Location = New System.Drawing.Point(731, 151)
        Me.PicKtf3_2_Bkf01.Name = "PicKtf3_2_Bkf01"
        Me.PicKtf3_2_Bkf01.Size = New System.Drawing.Size(17, 14)
        Me.PicKtf3_2_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf3_2_Bkf01.TabIndex = 195
        Me.PicKtf3_2_Bkf01.TabStop = False
        Me.PicKtf3_2_Bkf01.Visible = False
        '
        'PicKtf3_2_Val01
        '
        Me.PicKtf3_2_Val01.Location = New System.Drawing.Point(754, 151)
        Me.PicKtf3_2_Val01.Name = "PicKtf3_2_Val01"
        Me.PicKtf3_2_Val01.Size = New System.Drawing.Size(18, 14)
        Me.PicKtf3_2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf3_2_Val01.TabIndex = 196
        Me.PicKtf3_2_Val01.TabStop = False
        Me.PicKtf3_2_Val01.Visible = False
        '
        'PicKtf3_7_Val01
        '
        Me.PicKtf3_7_Val01.Location = New System.Drawing.Point(778, 151)
        Me.PicKtf3_7_Val01.Name = "PicKtf3_7_Val01"
        Me.PicKtf3_7_Val01.Size = New System.Drawing.Size(21, 14)
        Me.PicKtf3_7_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf3_7_Val01.TabIndex = 197
        Me.PicKtf3_7_Val01.TabStop = False
        Me.PicKtf3_7_Val01.Visible = False
        '
        'PicKtf3_4_Val01
        '
        Me.PicKtf3_4_Val01.Location = New System.Drawing.Point(0, 171)
        Me.PicKtf3_4_Val01.Name = "PicKtf3_4_Val01"
        Me.PicKtf3_4_Val01.Size = New System.Drawing.Size(18, 15)
        Me.PicKtf3_4_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf3_4_Val01.TabIndex = 198
        Me.PicKtf3_4_Val01.TabStop = False
        Me.PicKtf3_4_Val01.Visible = False
        '
        'PicKtf4_0
        '
        Me.PicKtf4_0.Location = New System.Drawing.Point(24, 171)
        Me.PicKtf4_0.Name = "PicKtf4_0"
        Me.PicKtf4_0.Size = New System.Drawing.Size(18, 15)
        Me.PicKtf4_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf4_0.TabIndex = 199
        Me.PicKtf4_0.TabStop = False
        Me.PicKtf4_0.Visible = False
        '
        'PicKtf4_1
        '
        Me.PicKtf4_1.Location = New System.Drawing.Point(48, 171)
        Me.PicKtf4_1.Name = "PicKtf4_1"
        Me.PicKtf4_1.Size = New System.Drawing.Size(17, 15)
        Me.PicKtf4_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf4_1.TabIndex = 200
        Me.PicKtf4_1.TabStop = False
        Me.PicKtf4_1.Visible = False
        '
        'PicKtf4_2
        '
        Me.PicKtf4_2.Location = New System.Drawing.Point(71, 171)
        Me.PicKtf4_2.Name = "PicKtf4_2"
        Me.PicKtf4_2.Size = New System.Drawing.Size(18, 15)
        Me.PicKtf4_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf4_2.TabIndex = 201
        Me.PicKtf4_2.TabStop = False
        Me.PicKtf4_2.Visible = False
        '
        'PicKtf4_3
        '
        Me.PicKtf4_3.Location = New System.Drawing.Point(95, 171)
        Me.PicKtf4_3.Name = "PicKtf4_3"
        Me.PicKtf4_3.Size = New System.Drawing.Size(19, 15)
        Me.PicKtf4_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf4_3.TabIndex = 202
        Me.PicKtf4_3.TabStop = False
        Me.PicKtf4_3.Visible = False
        '
        'PicKtf4_4
        '
        Me.PicKtf4_4.Location = New System.Drawing.Point(120, 171)
        Me.PicKtf4_4.Name = "PicKtf4_4"
        Me.PicKtf4_4.Size = New System.Drawing.Size(20, 15)
        Me.PicKtf4_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf4_4.TabIndex = 203
        Me.PicKtf4_4.TabStop = False
        Me.PicKtf4_4.Visible = False
        '
        'PicKtf4_5
        '
        Me.PicKtf4_5.Location = New System.Drawing.Point(146, 171)
        Me.PicKtf4_5.Name = "PicKtf4_5"
        Me.PicKtf4_5.Size = New System.Drawing.Size(21, 15)
        Me.PicKtf4_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf4_5.TabIndex = 204
        Me.PicKtf4_5.TabStop = False
        Me.PicKtf4_5.Visible = False
        '
        'PicKtf4_6
        '
        Me.PicKtf4_6.Location = New System.Drawing.Point(173, 171)
        Me.PicKtf4_6.Name = "PicKtf4_6"
        Me.PicKtf4_6.Size = New System.Drawing.Size(20, 15)
        Me.PicKtf4_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf4_6.TabIndex = 205
        Me.PicKtf4_6.TabStop = False
        Me.PicKtf4_6.Visible = False
        '
        'PicKtf4_7
        '
        Me.PicKtf4_7.Location = New System.Drawing.Point(199, 171)
        Me.PicKtf4_7.Name = "PicKtf4_7"
        Me.PicKtf4_7.Size = New System.Drawing.Size(19, 15)
        Me.PicKtf4_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf4_7.TabIndex = 206
        Me.PicKtf4_7.TabStop = False
        Me.PicKtf4_7.Visible = False
        '
        'PicKtf4_0_Bkf01
        '
        Me.PicKtf4_0_Bkf01.Location = New System.Drawing.Point(224, 171)
        Me.PicKtf4_0_Bkf01.Name = "PicKtf4_0_Bkf01"
        Me.PicKtf4_0_Bkf01.Size = New System.Drawing.Size(18, 15)
        Me.PicKtf4_0_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf4_0_Bkf01.TabIndex = 207
        Me.PicKtf4_0_Bkf01.TabStop = False
        Me.PicKtf4_0_Bkf01.Visible = False
        '
        'PicKtf4_2_Bkf01
        '
        Me.PicKtf4_2_Bkf01.Location = New System.Drawing.Point(248, 171)
        Me.PicKtf4_2_Bkf01.Name = "PicKtf4_2_Bkf01"
        Me.PicKtf4_2_Bkf01.Size = New System.Drawing.Size(19, 15)
        Me.PicKtf4_2_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf4_2_Bkf01.TabIndex = 208
        Me.PicKtf4_2_Bkf01.TabStop = False
        Me.PicKtf4_2_Bkf01.Visible = False
        '
        'PicKtf4_1_Val01
        '
        Me.PicKtf4_1_Val01.Location = New System.Drawing.Point(273, 171)
        Me.PicKtf4_1_Val01.Name = "PicKtf4_1_Val01"
        Me.PicKtf4_1_Val01.Size = New System.Drawing.Size(18, 15)
        Me.PicKtf4_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf4_1_Val01.TabIndex = 209
        Me.PicKtf4_1_Val01.TabStop = False
        Me.PicKtf4_1_Val01.Visible = False
        '
        'PicKtf4_7_Val01
        '
        Me.PicKtf4_7_Val01.Location = New System.Drawing.Point(297, 171)
        Me.PicKtf4_7_Val01.Name = "PicKtf4_7_Val01"
        Me.PicKtf4_7_Val01.Size = New System.Drawing.Size(19, 15)
        Me.PicKtf4_7_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf4_7_Val01.TabIndex = 210
        Me.PicKtf4_7_Val01.TabStop = False
        Me.PicKtf4_7_Val01.Visible = False
        '
        'PicKtf4_6_Val01
        '
        Me.PicKtf4_6_Val01.Location = New System.Drawing.Point(322, 171)
        Me.PicKtf4_6_Val01.Name = "PicKtf4_6_Val01"
        Me.PicKtf4_6_Val01.Size = New System.Drawing.Size(19, 15)
        Me.PicKtf4_6_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf4_6_Val01.TabIndex = 211
        Me.PicKtf4_6_Val01.TabStop = False
        Me.PicKtf4_6_Val01.Visible = False
        '
        'PicKtf5_0
        '
        Me.PicKtf5_0.Location = New System.Drawing.Point(347, 171)
        Me.PicKtf5_0.Name = "PicKtf5_0"
        Me.PicKtf5_0.Size = New System.Drawing.Size(19, 15)
        Me.PicKtf5_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf5_0.TabIndex = 212
        Me.PicKtf5_0.TabStop = False
        Me.PicKtf5_0.Visible = False
        '
        'PicKtf5_1
        '
        Me.PicKtf5_1.Location = New System.Drawing.Point(372, 171)
        Me.PicKtf5_1.Name = "PicKtf5_1"
        Me.PicKtf5_1.Size = New System.Drawing.Size(18, 15)
        Me.PicKtf5_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf5_1.TabIndex = 213
        Me.PicKtf5_1.TabStop = False
        Me.PicKtf5_1.Visible = False
        '
        'PicKtf5_2
        '
        Me.PicKtf5_2.Location = New System.Drawing.Point(396, 171)
        Me.PicKtf5_2.Name = "PicKtf5_2"
        Me.PicKtf5_2.Size = New System.Drawing.Size(19, 15)
        Me.PicKtf5_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf5_2.TabIndex = 214
        Me.PicKtf5_2.TabStop = False
        Me.PicKtf5_2.Visible = False
        '
        'PicKtf5_3
        '
        Me.PicKtf5_3.Location = New System.Drawing.Point(421, 171)
        Me.PicKtf5_3.Name = "PicKtf5_3"
        Me.PicKtf5_3.Size = New System.Drawing.Size(18, 15)
        Me.PicKtf5_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf5_3.TabIndex = 215
        Me.PicKtf5_3.TabStop = False
        Me.PicKtf5_3.Visible = False
        '
        'PicKtf5_4
        '
        Me.PicKtf5_4.Location = New System.Drawing.Point(445, 171)
        Me.PicKtf5_4.Name = "PicKtf5_4"
        Me.PicKtf5_4.Size = New System.Drawing.Size(17, 15)
        Me.PicKtf5_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf5_4.TabIndex = 216
        Me.PicKtf5_4.TabStop = False
        Me.PicKtf5_4.Visible = False
        '
        'PicKtf5_5
        '
        Me.PicKtf5_5.Location = New System.Drawing.Point(468, 171)
        Me.PicKtf5_5.Name = "PicKtf5_5"
        Me.PicKtf5_5.Size = New System.Drawing.Size(18, 15)
        Me.PicKtf5_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf5_5.TabIndex = 217
        Me.PicKtf5_5.TabStop = False
        Me.PicKtf5_5.Visible = False
        '
        'PicKtf5_6
        '
        Me.PicKtf5_6.Location = New System.Drawing.Point(492, 171)
        Me.PicKtf5_6.Name = "PicKtf5_6"
        Me.PicKtf5_6.Size = New System.Drawing.Size(18, 15)
        Me.PicKtf5_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf5_6.TabIndex = 218
        Me.PicKtf5_6.TabStop = False
        Me.PicKtf5_6.Visible = False
        '
        'PicKtf5_7
        '
        Me.PicKtf5_7.Location = New System.Drawing.Point(516, 171)
        Me.PicKtf5_7.Name = "PicKtf5_7"
        Me.PicKtf5_7.Size = New System.Drawing.Size(19, 15)
        Me.PicKtf5_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf5_7.TabIndex = 219
        Me.PicKtf5_7.TabStop = False
        Me.PicKtf5_7.Visible = False
        '
        'PicKtf5_0_Bkf01
        '
        Me.PicKtf5_0_Bkf01.Location = New System.Drawing.Point(541, 171)
        Me.PicKtf5_0_Bkf01.Name = "PicKtf5_0_Bkf01"
        Me.PicKtf5_0_Bkf01.Size = New System.Drawing.Size(20, 15)
        Me.PicKtf5_0_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf5_0_Bkf01.TabIndex = 220
        Me.PicKtf5_0_Bkf01.TabStop = False
        Me.PicKtf5_0_Bkf01.Visible = False
        '
        'PicKtf5_5_Bkf01
        '
        Me.PicKtf5_5_Bkf01.Location = New System.Drawing.Point(567, 171)
        Me.PicKtf5_5_Bkf01.Name = "PicKtf5_5_Bkf01"
        Me.PicKtf5_5_Bkf01.Size = New System.Drawing.Size(18, 15)
        Me.PicKtf5_5_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf5_5_Bkf01.TabIndex = 221
        Me.PicKtf5_5_Bkf01.TabStop = False
        Me.PicKtf5_5_Bkf01.Visible = False
        '
        'PicKtf5_1_Val01
        '
        Me.PicKtf5_1_Val01.Location = New System.Drawing.Point(591, 171)
        Me.PicKtf5_1_Val01.Name = "PicKtf5_1_Val01"
        Me.PicKtf5_1_Val01.Size = New System.Drawing.Size(17, 15)
        Me.PicKtf5_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf5_1_Val01.TabIndex = 222
        Me.PicKtf5_1_Val01.TabStop = False
        Me.PicKtf5_1_Val01.Visible = False
        '
        'PicKtf5_4_Val01
        '
        Me.PicKtf5_4_Val01.Location = New System.Drawing.Point(614, 171)
        Me.PicKtf5_4_Val01.Name = "PicKtf5_4_Val01"
        Me.PicKtf5_4_Val01.Size = New System.Drawing.Size(17, 15)
        Me.PicKtf5_4_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf5_4_Val01.TabIndex = 223
        Me.PicKtf5_4_Val01.TabStop = False
        Me.PicKtf5_4_Val01.Visible = False
        '
        'PicKtf5_6_Val01
        '
        Me.PicKtf5_6_Val01.Location = New System.Drawing.Point(637, 171)
        Me.PicKtf5_6_Val01.Name = "PicKtf5_6_Val01"
        Me.PicKtf5_6_Val01.Size = New System.Drawing.Size(17, 15)
        Me.PicKtf5_6_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKtf5_6_Val01.TabIndex = 224
        Me.PicKtf5_6_Val01.TabStop = False
        Me.PicKtf5_6_Val01.Visible = False
        '
        'PicBsf1_0
        '
        Me.PicBsf1_0.Location = New System.Drawing.Point(660, 171)
        Me.PicBsf1_0.Name = "PicBsf1_0"
        Me.PicBsf1_0.Size = New System.Drawing.Size(18, 15)
        Me.PicBsf1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf1_0.TabIndex = 225
        Me.PicBsf1_0.TabStop = False
        Me.PicBsf1_0.Visible = False
        '
        'PicBsf1_1
        '
        Me.PicBsf1_1.Location = New System.Drawing.Point(684, 171)
        Me.PicBsf1_1.Name = "PicBsf1_1"
        Me.PicBsf1_1.Size = New System.Drawing.Size(18, 15)
        Me.PicBsf1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf1_1.TabIndex = 226
        Me.PicBsf1_1.TabStop = False
        Me.PicBsf1_1.Visible = False
        '
        'PicBsf1_2
        '
        Me.PicBsf1_2.Location = New System.Drawing.Point(708, 171)
        Me.PicBsf1_2.Name = "PicBsf1_2"
        Me.PicBsf1_2.Size = New System.Drawing.Size(17, 15)
        Me.PicBsf1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf1_2.TabIndex = 227
        Me.PicBsf1_2.TabStop = False
        Me.PicBsf1_2.Visible = False
        '
        'PicBsf1_4
        '
        Me.PicBsf1_4.Location = New System.Drawing.Point(731, 171)
        Me.PicBsf1_4.Name = "PicBsf1_4"
        Me.PicBsf1_4.Size = New System.Drawing.Size(17, 15)
        Me.PicBsf1_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf1_4.TabIndex = 228
        Me.PicBsf1_4.TabStop = False
        Me.PicBsf1_4.Visible = False
        '
        'PicBsf1_3
        '
        Me.PicBsf1_3.Location = New System.Drawing.Point(754, 171)
        Me.PicBsf1_3.Name = "PicBsf1_3"
        Me.PicBsf1_3.Size = New System.Drawing.Size(18, 15)
        Me.PicBsf1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf1_3.TabIndex = 229
        Me.PicBsf1_3.TabStop = False
        Me.PicBsf1_3.Visible = False
        '
        'PicBsf1_5
        '
        Me.PicBsf1_5.Location = New System.Drawing.Point(778, 171)
        Me.PicBsf1_5.Name = "PicBsf1_5"
        Me.PicBsf1_5.Size = New System.Drawing.Size(21, 15)
        Me.PicBsf1_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf1_5.TabIndex = 230
        Me.PicBsf1_5.TabStop = False
        Me.PicBsf1_5.Visible = False
        '
        'PicBsf1_6
        '
        Me.PicBsf1_6.Location = New System.Drawing.Point(0, 192)
        Me.PicBsf1_6.Name = "PicBsf1_6"
        Me.PicBsf1_6.Size = New System.Drawing.Size(18, 15)
        Me.PicBsf1_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf1_6.TabIndex = 231
        Me.PicBsf1_6.TabStop = False
        Me.PicBsf1_6.Visible = False
        '
        'PicBsf1_7
        '
        Me.PicBsf1_7.Location = New System.Drawing.Point(24, 192)
        Me.PicBsf1_7.Name = "PicBsf1_7"
        Me.PicBsf1_7.Size = New System.Drawing.Size(18, 15)
        Me.PicBsf1_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf1_7.TabIndex = 232
        Me.PicBsf1_7.TabStop = False
        Me.PicBsf1_7.Visible = False
        '
        'PicBsf1_8
        '
        Me.PicBsf1_8.Location = New System.Drawing.Point(48, 192)
        Me.PicBsf1_8.Name = "PicBsf1_8"
        Me.PicBsf1_8.Size = New System.Drawing.Size(17, 15)
        Me.PicBsf1_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf1_8.TabIndex = 233
        Me.PicBsf1_8.TabStop = False
        Me.PicBsf1_8.Visible = False
        '
        'PicBsf1_9
        '
        Me.PicBsf1_9.Location = New System.Drawing.Point(71, 192)
        Me.PicBsf1_9.Name = "PicBsf1_9"
        Me.PicBsf1_9.Size = New System.Drawing.Size(18, 15)
        Me.PicBsf1_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf1_9.TabIndex = 234
        Me.PicBsf1_9.TabStop = False
        Me.PicBsf1_9.Visible = False
        '
        'PicBsf1_0_Bkf01
        '
        Me.PicBsf1_0_Bkf01.Location = New System.Drawing.Point(95, 192)
        Me.PicBsf1_0_Bkf01.Name = "PicBsf1_0_Bkf01"
        Me.PicBsf1_0_Bkf01.Size = New System.Drawing.Size(19, 15)
        Me.PicBsf1_0_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf1_0_Bkf01.TabIndex = 235
        Me.PicBsf1_0_Bkf01.TabStop = False
        Me.PicBsf1_0_Bkf01.Visible = False
        '
        'PicBsf1_0_Bkf02
        '
        Me.PicBsf1_0_Bkf02.Location = New System.Drawing.Point(120, 192)
        Me.PicBsf1_0_Bkf02.Name = "PicBsf1_0_Bkf02"
        Me.PicBsf1_0_Bkf02.Size = New System.Drawing.Size(20, 15)
        Me.PicBsf1_0_Bkf02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf1_0_Bkf02.TabIndex = 236
        Me.PicBsf1_0_Bkf02.TabStop = False
        Me.PicBsf1_0_Bkf02.Visible = False
        '
        'PicBsf1_5_Bkf01
        '
        Me.PicBsf1_5_Bkf01.Location = New System.Drawing.Point(146, 192)
        Me.PicBsf1_5_Bkf01.Name = "PicBsf1_5_Bkf01"
        Me.PicBsf1_5_Bkf01.Size = New System.Drawing.Size(21, 15)
        Me.PicBsf1_5_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf1_5_Bkf01.TabIndex = 237
        Me.PicBsf1_5_Bkf01.TabStop = False
        Me.PicBsf1_5_Bkf01.Visible = False
        '
        'PicE_Laser0_0_3
        '
        Me.PicE_Laser0_0_3.Location = New System.Drawing.Point(173, 192)
        Me.PicE_Laser0_0_3.Name = "PicE_Laser0_0_3"
        Me.PicE_Laser0_0_3.Size = New System.Drawing.Size(20, 15)
        Me.PicE_Laser0_0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicE_Laser0_0_3.TabIndex = 238
        Me.PicE_Laser0_0_3.TabStop = False
        Me.PicE_Laser0_0_3.Visible = False
        '
        'PicBsf1_1_Val01
        '
        Me.PicBsf1_1_Val01.Location = New System.Drawing.Point(199, 192)
        Me.PicBsf1_1_Val01.Name = "PicBsf1_1_Val01"
        Me.PicBsf1_1_Val01.Size = New System.Drawing.Size(19, 15)
        Me.PicBsf1_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf1_1_Val01.TabIndex = 239
        Me.PicBsf1_1_Val01.TabStop = False
        Me.PicBsf1_1_Val01.Visible = False
        '
        'PicBsf1_1_Val02
        '
        Me.PicBsf1_1_Val02.Location = New System.Drawing.Point(224, 192)
        Me.PicBsf1_1_Val02.Name = "PicBsf1_1_Val02"
        Me.PicBsf1_1_Val02.Size = New System.Drawing.Size(18, 15)
        Me.PicBsf1_1_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf1_1_Val02.TabIndex = 240
        Me.PicBsf1_1_Val02.TabStop = False
        Me.PicBsf1_1_Val02.Visible = False
        '
        'PicBsf1_3_Val01
        '
        Me.PicBsf1_3_Val01.Location = New System.Drawing.Point(248, 192)
        Me.PicBsf1_3_Val01.Name = "PicBsf1_3_Val01"
        Me.PicBsf1_3_Val01.Size = New System.Drawing.Size(19, 15)
        Me.PicBsf1_3_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf1_3_Val01.TabIndex = 241
        Me.PicBsf1_3_Val01.TabStop = False
        Me.PicBsf1_3_Val01.Visible = False
        '
        'PicBsf1_5_Val01
        '
        Me.PicBsf1_5_Val01.Location = New System.Drawing.Point(273, 192)
        Me.PicBsf1_5_Val01.Name = "PicBsf1_5_Val01"
        Me.PicBsf1_5_Val01.Size = New System.Drawing.Size(18, 15)
        Me.PicBsf1_5_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf1_5_Val01.TabIndex = 242
        Me.PicBsf1_5_Val01.TabStop = False
        Me.PicBsf1_5_Val01.Visible = False
        '
        'PicBsf1_5_Val04
        '
        Me.PicBsf1_5_Val04.Location = New System.Drawing.Point(297, 192)
        Me.PicBsf1_5_Val04.Name = "PicBsf1_5_Val04"
        Me.PicBsf1_5_Val04.Size = New System.Drawing.Size(19, 15)
        Me.PicBsf1_5_Val04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBsf1_5_Val04.TabIndex = 243
    End Sub

End Class
