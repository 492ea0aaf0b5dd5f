' Spawns, moves and hit-tests three sets of projectiles that start near the object at index 56 of
' ch_Teki1_1_Px/ch_Teki1_1_Py. Each set is a group of parallel arrays, one index per projectile
' slot. A Set routine counts calls and, at fixed counts, calls Put with chosen slot indices. Put
' fills a slot only while its active flag is 0, so a projectile still in flight is never
' overwritten. Move adds speed times the cosine and sine of the angle, parks any slot that goes
' more than 60 pixels past the screen edge, and sets ch_Jiki1_1_BonBon to 1 on overlap with the
' ch_Jiki1_1_Px/Py box.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Spawn clock for the 40-slot V4 set. SetTeki1_1_56_St4_V4_Tw_Enk_Val0_0_0 advances it,
	''' Put_Ptn_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0 compares against it, and it wraps to 0 at 180.
	''' </summary>
	Public ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_cnt As Integer
	''' <summary>
	''' Counter for the 120-slot V20 set; InitTeki1_1_56_St4_V20_En6_Val0_0_0 sets it back to 0.
	''' </summary>
	Public ch_Teki1_1_56_St4_V20_En6_Val0_0_0_cnt As Integer

	'------------------------------ ******************* ----------------------------------------------------
	Public Sub PutTeki1_1_56_St4_V3_Val0_0_1(ByVal Kazu1 As Integer)
		'---------------------------
		If ch_Teki1_1_56_St4_V3_Val0_0_1_active(Kazu1) = 0 Then
			' Position and speed are assigned only when m_Back_No is 4. The angle and flags below
			' are set whatever m_Back_No is.
			If m_Back_No = 4 Then
				' The constants sum to +62, so x = ch_Teki1_1_Px(56) + 62 + 2.5 *
				' ch_Teki1_1_Rt1_2(56). Likewise y works out to ch_Teki1_1_Py(56) + 23.
				ch_Teki1_1_56_St4_V3_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(56) - 50 + 65 + 2.5 * ch_Teki1_1_Rt1_2(56) + 60 - 13
				ch_Teki1_1_56_St4_V3_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(56) - 50 - 49 + 60.0 + 62.0
				If Kazu1 >= 0 And Kazu1 <= 29 Then
					ch_Teki1_1_56_St4_V3_Val0_0_1_dx(Kazu1) = 10
					ch_Teki1_1_56_St4_V3_Val0_0_1_dy(Kazu1) = 10
				End If
			End If
			'======================================
			If Kazu1 >= 0 And Kazu1 <= 2 Then
				' Every block of three slots gets the same fan, because (Kazu1 - block start) is
				' 0, 1 or 2. The angle is 10k - 10 + 115 degrees, giving 105, 115 and 125 degrees.
				' At speed 10 and 115 degrees, MoveTeki steps x by CInt(-4.23) = -4 and y by
				' CInt(9.06) = 9 per call.
				ch_Teki1_1_56_St4_V3_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 0)) * Math.PI / 180 - 10 * Math.PI / 180 + (115) * Math.PI / 180
			End If
			If Kazu1 >= 3 And Kazu1 <= 5 Then
				ch_Teki1_1_56_St4_V3_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 3)) * Math.PI / 180 - 10 * Math.PI / 180 + (115) * Math.PI / 180
			End If
			If Kazu1 >= 6 And Kazu1 <= 8 Then
				ch_Teki1_1_56_St4_V3_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 6)) * Math.PI / 180 - 10 * Math.PI / 180 + (115) * Math.PI / 180
			End If
			If Kazu1 >= 9 And Kazu1 <= 11 Then
				ch_Teki1_1_56_St4_V3_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 9)) * Math.PI / 180 - 10 * Math.PI / 180 + (115) * Math.PI / 180
			End If
			If Kazu1 >= 12 And Kazu1 <= 14 Then
				ch_Teki1_1_56_St4_V3_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 12)) * Math.PI / 180 - 10 * Math.PI / 180 + (115) * Math.PI / 180
			End If
			If Kazu1 >= 15 And Kazu1 <= 17 Then
				ch_Teki1_1_56_St4_V3_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 15)) * Math.PI / 180 - 10 * Math.PI / 180 + (115) * Math.PI / 180
			End If
			If Kazu1 >= 18 And Kazu1 <= 20 Then
				ch_Teki1_1_56_St4_V3_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 18)) * Math.PI / 180 - 10 * Math.PI / 180 + (115) * Math.PI / 180
			End If
			If Kazu1 >= 21 And Kazu1 <= 23 Then
				ch_Teki1_1_56_St4_V3_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 21)) * Math.PI / 180 - 10 * Math.PI / 180 + (115) * Math.PI / 180
			End If
			If Kazu1 >= 24 And Kazu1 <= 26 Then
				ch_Teki1_1_56_St4_V3_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 24)) * Math.PI / 180 - 10 * Math.PI / 180 + (115) * Math.PI / 180
			End If
			If Kazu1 >= 27 And Kazu1 <= 29 Then
				ch_Teki1_1_56_St4_V3_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 27)) * Math.PI / 180 - 10 * Math.PI / 180 + (115) * Math.PI / 180
			End If
			'======================================
			ch_Teki1_1_56_St4_V3_Val0_0_1_drt(Kazu1) = 0
			ch_Teki1_1_56_St4_V3_Val0_0_1_acnt(Kazu1) = 0
			ch_Teki1_1_56_St4_V3_Val0_0_1_stf(Kazu1) = 1
			ch_Teki1_1_56_St4_V3_Val0_0_1_bonbon(Kazu1) = 0
			ch_Teki1_1_56_St4_V3_Val0_0_1_bonbon_cnt(Kazu1) = 0
			' Setting active last lets MoveTeki1_1_56_St4_V3_Val0_0_1 start advancing the slot.
			' Later Put calls for this index then do nothing until the slot is parked again.
			ch_Teki1_1_56_St4_V3_Val0_0_1_active(Kazu1) = 1
		End If
	End Sub
	'------------------------------ ******************* ----------------------------------------------------
	Public Sub SetTeki1_1_56_St4_V3_Val0_0_1()
		'---------------------------
		If m_Back_No = 4 Then
			' The counter only runs while m_Back_No is 4, so the wave timing pauses under any
			' other value.
			ch_Teki1_1_56_St4_V3_Val0_0_1_cnt += 1
			' Waves come in pairs ten calls apart, with thirty-call gaps between pairs: 10/20,
			' 50/60, 90/100, 130/140, 170/180. Each wave fills three consecutive slots, so the ten
			' waves use slots 0 to 29 once each per cycle.
			If ch_Teki1_1_56_St4_V3_Val0_0_1_cnt = 10 Then
				PutTeki1_1_56_St4_V3_Val0_0_1(0)
				PutTeki1_1_56_St4_V3_Val0_0_1(1)
				PutTeki1_1_56_St4_V3_Val0_0_1(2)
			End If
			If ch_Teki1_1_56_St4_V3_Val0_0_1_cnt = 20 Then
				PutTeki1_1_56_St4_V3_Val0_0_1(3)
				PutTeki1_1_56_St4_V3_Val0_0_1(4)
				PutTeki1_1_56_St4_V3_Val0_0_1(5)
			End If
			If ch_Teki1_1_56_St4_V3_Val0_0_1_cnt = 50 Then
				PutTeki1_1_56_St4_V3_Val0_0_1(6)
				PutTeki1_1_56_St4_V3_Val0_0_1(7)
				PutTeki1_1_56_St4_V3_Val0_0_1(8)
			End If
			If ch_Teki1_1_56_St4_V3_Val0_0_1_cnt = 60 Then
				PutTeki1_1_56_St4_V3_Val0_0_1(9)
				PutTeki1_1_56_St4_V3_Val0_0_1(10)
				PutTeki1_1_56_St4_V3_Val0_0_1(11)
			End If
			If ch_Teki1_1_56_St4_V3_Val0_0_1_cnt = 90 Then
				PutTeki1_1_56_St4_V3_Val0_0_1(12)
				PutTeki1_1_56_St4_V3_Val0_0_1(13)
				PutTeki1_1_56_St4_V3_Val0_0_1(14)
			End If
			If ch_Teki1_1_56_St4_V3_Val0_0_1_cnt = 100 Then
				PutTeki1_1_56_St4_V3_Val0_0_1(15)
				PutTeki1_1_56_St4_V3_Val0_0_1(16)
				PutTeki1_1_56_St4_V3_Val0_0_1(17)
			End If
			If ch_Teki1_1_56_St4_V3_Val0_0_1_cnt = 130 Then
				PutTeki1_1_56_St4_V3_Val0_0_1(18)
				PutTeki1_1_56_St4_V3_Val0_0_1(19)
				PutTeki1_1_56_St4_V3_Val0_0_1(20)
			End If
			If ch_Teki1_1_56_St4_V3_Val0_0_1_cnt = 140 Then
				PutTeki1_1_56_St4_V3_Val0_0_1(21)
				PutTeki1_1_56_St4_V3_Val0_0_1(22)
				PutTeki1_1_56_St4_V3_Val0_0_1(23)
			End If
			If ch_Teki1_1_56_St4_V3_Val0_0_1_cnt = 170 Then
				PutTeki1_1_56_St4_V3_Val0_0_1(24)
				PutTeki1_1_56_St4_V3_Val0_0_1(25)
				PutTeki1_1_56_St4_V3_Val0_0_1(26)
			End If
			If ch_Teki1_1_56_St4_V3_Val0_0_1_cnt = 180 Then
				PutTeki1_1_56_St4_V3_Val0_0_1(27)
				PutTeki1_1_56_St4_V3_Val0_0_1(28)
				PutTeki1_1_56_St4_V3_Val0_0_1(29)
			End If
			' Resetting at 300 makes the next call count 1, so the whole schedule repeats every
			' 300 calls. The last wave at 180 is followed by 120 quiet calls.
			If ch_Teki1_1_56_St4_V3_Val0_0_1_cnt >= 300 Then
				ch_Teki1_1_56_St4_V3_Val0_0_1_cnt = 0
			End If
		End If
	End Sub
	'------------------------------ ******************* ----------------------------------------------------
	Public Sub MoveTeki1_1_56_St4_V3_Val0_0_1()
		'---------------------------
		For i As Integer = 0 To 29
			' Only active slots are moved and tested; parked slots are skipped entirely.
			If ch_Teki1_1_56_St4_V3_Val0_0_1_active(i) = 1 Then
				'---------ch_Teki1_1_56_St4_V3_Val0_0_1-----------------
				ch_Teki1_1_56_St4_V3_Val0_0_1_x(i) += CInt(ch_Teki1_1_56_St4_V3_Val0_0_1_dx(i) * System.Math.Cos(ch_Teki1_1_56_St4_V3_Val0_0_1_dr(i)))
				' CInt rounds each step to the nearest integer, so the path advances in
				' whole-pixel steps. Small components, such as 10 * cos(105°) = -2.59, become -3.
				ch_Teki1_1_56_St4_V3_Val0_0_1_y(i) += CInt(ch_Teki1_1_56_St4_V3_Val0_0_1_dy(i) * System.Math.Sin(ch_Teki1_1_56_St4_V3_Val0_0_1_dr(i)))
				'---------Screen Out -----------------------------
				If ch_Teki1_1_56_St4_V3_Val0_0_1_x(i) <= 0 - 60 Or ch_Teki1_1_56_St4_V3_Val0_0_1_x(i) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St4_V3_Val0_0_1_y(i) <= 0 - 60 Or ch_Teki1_1_56_St4_V3_Val0_0_1_y(i) >= m_Screen_Height + 60 Then
					' Parking uses the same far-right, mid-height position and zero speed as the
					' Init routines, and clears active so Put can reuse the slot.
					ch_Teki1_1_56_St4_V3_Val0_0_1_x(i) = m_Screen_Width + 2550
					ch_Teki1_1_56_St4_V3_Val0_0_1_y(i) = (m_Screen_Height - 10) / 2
					ch_Teki1_1_56_St4_V3_Val0_0_1_dx(i) = 0
					ch_Teki1_1_56_St4_V3_Val0_0_1_dy(i) = 0
					ch_Teki1_1_56_St4_V3_Val0_0_1_active(i) = 0
				End If
				' A slot parked just above still reaches this test in the same pass, at x =
				' m_Screen_Width + 2550.
				If ch_Teki1_1_56_St4_V3_Val0_0_1_x(i) > 0 Then    'Screenのx座標がプラス領域だけあたり判定をする。
					' VB's Or evaluates both comparisons. The box test runs when either
					' ch_Jiki1_1_Active is 1 or ch_Jiki1_1_BonBon is still 0.
					If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
						' The point (x+5, y+5) must lie inside an inclusive box: ch_Jiki1_1_Px+20
						' to +50 across, ch_Jiki1_1_Py+30 to +70 down. With Px = 100 and Py = 200,
						' that needs x between 115 and 145 and y between 225 and 265.
						If ch_Teki1_1_56_St4_V3_Val0_0_1_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St4_V3_Val0_0_1_x(i) + 5 <= ch_Jiki1_1_Px + 50 Then
							If ch_Teki1_1_56_St4_V3_Val0_0_1_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St4_V3_Val0_0_1_y(i) + 5 <= ch_Jiki1_1_Py + 70 Then
								ch_Jiki1_1_BonBon = 1   '当たったらボムを発射する。Jiki_Dead
							End If
						End If
					End If
				End If
			End If
		Next i
	End Sub
	'------------------------------ ******************* ----------------------------------------------------
	Public Sub InitTeki1_1_56_St4_V4_Tw_Enk_Val0_0_0()
		'---------------------------
		For i As Integer = 0 To 39
			' Clears all 40 V4 slots to the parked, inactive state that the Move screen-out branch
			' also uses.
			ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_x(i) = m_Screen_Width + 2550
			ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_y(i) = (m_Screen_Height - 10) / 2
			ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dx(i) = 0
			ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dy(i) = 0
			ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dr(i) = 0
			ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_drt(i) = 0
			ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_acnt(i) = 0
			ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_bonbon(i) = 0
			ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_bonbon_cnt(i) = 0
			ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_active(i) = 0
		Next i
		' Zeroing the clock restarts the V4 wave schedule from its first count.
		ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_cnt = 0
	End Sub
	'------------------------------ ******************* ----------------------------------------------------
	Public Sub PutTeki1_1_56_St4_V4_Tw_Enk_Val0_0_0(ByVal Kazu1 As Integer)
		'---------------------------
		If ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_active(Kazu1) = 0 Then
			' Slot index picks one of four spawn points, ten slots each. The slots differ only in
			' x; y, speed and angle are the same for all.
			If Kazu1 >= 0 And Kazu1 <= 9 Then
				' The constants reduce so that, with S = 2.5*Rt1_2 + 3.9*Rt1_3 + 3*Rt1_4 (all at
				' index 56), slots 0-9 start at ch_Teki1_1_Px(56) - 124 - S. Slots 10-19 start at
				' +4 - S, 20-29 at +16 + S, and 30-39 at +144 + S. Each left/right pair is
				' mirrored about ch_Teki1_1_Px(56) + 10.
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 55 - 70 - 2.5 * ch_Teki1_1_Rt1_2(56) - 3.9 * ch_Teki1_1_Rt1_3(56) - 3 * ch_Teki1_1_Rt1_4(56) + 65 - 64
				' -50 - 49 - 48 + 230 = +83, so every V4 slot starts at ch_Teki1_1_Py(56) + 83.
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 50 - 49 - 48 + 230
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
				' 90 degrees makes the first step (0, 8): all motion is along y until MoveTeki
				' starts turning the angle.
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dr(Kazu1) = 90 * Math.PI / 180
			End If
			If Kazu1 >= 10 And Kazu1 <= 19 Then
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 55 - 70 - 2.5 * ch_Teki1_1_Rt1_2(56) - 3.9 * ch_Teki1_1_Rt1_3(56) - 3 * ch_Teki1_1_Rt1_4(56) + 65 + 64
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 50 - 49 - 48 + 230
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dr(Kazu1) = 90 * Math.PI / 180
			End If
			If Kazu1 >= 20 And Kazu1 <= 29 Then
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 55 + 70 + 2.5 * ch_Teki1_1_Rt1_2(56) + 3.9 * ch_Teki1_1_Rt1_3(56) + 3 * ch_Teki1_1_Rt1_4(56) + 65 - 64
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 50 - 49 - 48 + 230
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dr(Kazu1) = 90 * Math.PI / 180
			End If
			If Kazu1 >= 30 And Kazu1 <= 39 Then
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 55 + 70 + 2.5 * ch_Teki1_1_Rt1_2(56) + 3.9 * ch_Teki1_1_Rt1_3(56) + 3 * ch_Teki1_1_Rt1_4(56) + 65 + 64
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 50 - 49 - 48 + 230
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dr(Kazu1) = 90 * Math.PI / 180
			End If
			'======================================
			ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_drt(Kazu1) = 0
			ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_acnt(Kazu1) = 0
			ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_bonbon(Kazu1) = 0
			ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_bonbon_cnt(Kazu1) = 0
			' Once marked active, the slot is only reused after it leaves the screen or Init runs.
			ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_active(Kazu1) = 1
		End If
	End Sub
	'------------------------------ ******************* ----------------------------------------------------
	Public Sub Put_Ptn_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0(ByVal ie1 As Integer)
		'---------------------------
		If ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_cnt = 10 + 10 * ie1 Then
			PutTeki1_1_56_St4_V4_Tw_Enk_Val0_0_0(ie1 + 0)
			PutTeki1_1_56_St4_V4_Tw_Enk_Val0_0_0(ie1 + 10)
			PutTeki1_1_56_St4_V4_Tw_Enk_Val0_0_0(ie1 + 20)
			PutTeki1_1_56_St4_V4_Tw_Enk_Val0_0_0(ie1 + 30)
		End If
	End Sub
	'------------------------------ ******************* ----------------------------------------------------
	Public Sub SetTeki1_1_56_St4_V4_Tw_Enk_Val0_0_0()
		'---------------------------
		If m_Back_No = 4 Then
			ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_cnt += 1
			' All ten ie1 values are tried on each call, but at most one matches the current
			' count. Waves therefore fire at counts 10, 20, ..., 100.
			For i As Integer = 0 To 9
				Put_Ptn_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0(i)
			Next i
			' Wrapping at 180 leaves 80 quiet calls after the last wave at 100 before the cycle
			' restarts.
			If ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_cnt >= 180 Then
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_cnt = 0
			End If
		End If
	End Sub
	'------------------------------ ******************* ----------------------------------------------------
	Public Sub MoveTeki1_1_56_St4_V4_Tw_Enk_Val0_0_0()
		'---------------------------
		For i As Integer = 0 To 39
			If ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_active(i) = 1 Then
				'------------------------------------
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_drt(i) += 1
				If i >= 0 And i <= 9 Then
					' For drt 1 to 200 the angle turns 1.1 degrees per call, 220 degrees over the
					' span.
					If ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_drt(i) <= 200 Then
						ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dr(i) -= (1.1 * Math.PI / 180)
					End If
					' At drt 201 no turn happens, and drt goes back to 0. Turning resumes on the
					' next call, so one call in every 201 has no turn.
					If ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_drt(i) >= 201 Then
						ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_drt(i) = 0
					End If
				End If
				If i >= 10 And i <= 19 Then
					If ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_drt(i) <= 200 Then
						ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dr(i) -= (1.1 * Math.PI / 180)
					End If
					If ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_drt(i) >= 201 Then
						ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_drt(i) = 0
					End If
				End If
				' Slots 20-39 turn the opposite way to 0-19. Since cos(180° - θ) = -cos θ, their x
				' steps are negated and their y steps match. After 10 calls, slot 0 is at 79° and
				' steps (2, 8), while slot 20 is at 101° and steps (-2, 8).
				If i >= 20 And i <= 29 Then
					If ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_drt(i) <= 200 Then
						ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dr(i) += (1.1 * Math.PI / 180)
					End If
					If ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_drt(i) >= 201 Then
						ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_drt(i) = 0
					End If
				End If
				If i >= 30 And i <= 39 Then
					If ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_drt(i) <= 200 Then
						ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dr(i) += (1.1 * Math.PI / 180)
					End If
					If ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_drt(i) >= 201 Then
						ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_drt(i) = 0
					End If
				End If
				'------------------------------------
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_x(i) += CInt(ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dx(i) * System.Math.Cos(ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dr(i)))
				ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_y(i) += CInt(ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dy(i) * System.Math.Sin(ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dr(i)))
				'------------------------------------
				If ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_x(i) <= 0 - 60 Or ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_x(i) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_y(i) <= 0 - 60 Or ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_y(i) >= m_Screen_Height + 60 Then
					ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_x(i) = m_Screen_Width + 2550
					ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_y(i) = (m_Screen_Height - 10) / 2
					ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dx(i) = 0
					ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dy(i) = 0
					ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_active(i) = 0
				End If
				'------------------------------------
				If ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_x(i) > 0 Then    'Screenのx座標がプラス領域だけあたり判定をする。
					If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
						' The x window here, ch_Jiki1_1_Px+20 to +30, is narrower than the V3
						' set's +20 to +50. The y window is the same.
						If ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_x(i) + 5 <= ch_Jiki1_1_Px + 30 Then
							If ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_y(i) + 5 <= ch_Jiki1_1_Py + 70 Then
								ch_Jiki1_1_BonBon = 1   '当たったらボムを発射する。Jiki_Dead
							End If
						End If
					End If
				End If
			End If
		Next i
	End Sub
	'------------------------------ ******************* ----------------------------------------------------
	Public Sub InitTeki1_1_56_St4_V20_En6_Val0_0_0()
		'---------------------------
		For i As Integer = 0 To 119
			' Clears all 120 V20 slots to the parked, inactive state. Unlike the V4 Init, it also
			' zeroes stf.
			ch_Teki1_1_56_St4_V20_En6_Val0_0_0_x(i) = m_Screen_Width + 2550
			ch_Teki1_1_56_St4_V20_En6_Val0_0_0_y(i) = (m_Screen_Height - 10) / 2
			ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dx(i) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dy(i) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dr(i) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_0_drt(i) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_0_acnt(i) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_0_stf(i) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_0_bonbon(i) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_0_bonbon_cnt(i) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_0_active(i) = 0
		Next i
		ch_Teki1_1_56_St4_V20_En6_Val0_0_0_cnt = 0
	End Sub
	'------------------------------ ******************* ----------------------------------------------------
	Public Sub PutTeki1_1_56_St4_V20_En6_Val0_0_0(ByVal Kazu1 As Integer)
		'---------------------------
		If ch_Teki1_1_56_St4_V20_En6_Val0_0_0_active(Kazu1) = 0 Then
			' Start position and speed depend on m_Back_No. Both branches are tested, and for
			' values other than 4 or 5 neither one assigns them.
			If m_Back_No = 4 Then
				' For m_Back_No 4 the start point is ch_Teki1_1_Px(56) - 156, ch_Teki1_1_Py(56) -
				' 15.
				ch_Teki1_1_56_St4_V20_En6_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) + 10.0 - 166
				ch_Teki1_1_56_St4_V20_En6_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) + 15 - 30
				If Kazu1 >= 0 And Kazu1 <= 119 Then
					ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dx(Kazu1) = 10
					ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dy(Kazu1) = 10
				End If
			End If
			If m_Back_No = 5 Then
				'-----------------------------------------------------------------
				ch_Teki1_1_56_St4_V20_En6_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - (45) - (60) - 0.9 * ch_Teki1_1_Rt1_2(56) - 2.3 * ch_Teki1_1_Rt1_3(56) - 4.9 * ch_Teki1_1_Rt1_4(56) + (50 + 5)
				' For m_Back_No 5 the constants reduce to x = ch_Teki1_1_Px(56) - 50 - (0.9*Rt1_2
				' + 2.3*Rt1_3 + 4.9*Rt1_4) and y = ch_Teki1_1_Py(56) - 135.
				ch_Teki1_1_56_St4_V20_En6_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - (10) - (36) - (55) - (109) + (50.0 + 25)
				If Kazu1 >= 0 And Kazu1 <= 119 Then
					ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dx(Kazu1) = 10
					ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dy(Kazu1) = 10
				End If
			End If
			'======================================
			If Kazu1 >= 0 And Kazu1 <= 19 Then
				' Within each block of 20, the angle is 18k - 171 + 135 = 18k - 36 degrees for k =
				' 0 to 19. That gives -36, -18, 0, ..., 306: a full ring of twenty directions 18
				' degrees apart. All six blocks get the same ring.
				ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dr(Kazu1) = (18 * (Kazu1 - 0)) * Math.PI / 180 - (360 - 189) * Math.PI / 180 + 3 * 45 * Math.PI / 180
			End If
			If Kazu1 >= 20 And Kazu1 <= 39 Then
				ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dr(Kazu1) = (18 * (Kazu1 - 20)) * Math.PI / 180 - (360 - 189) * Math.PI / 180 + 3 * 45 * Math.PI / 180
			End If
			If Kazu1 >= 40 And Kazu1 <= 59 Then
				ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dr(Kazu1) = (18 * (Kazu1 - 40)) * Math.PI / 180 - (360 - 189) * Math.PI / 180 + 3 * 45 * Math.PI / 180
			End If
			If Kazu1 >= 60 And Kazu1 <= 79 Then
				ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dr(Kazu1) = (18 * (Kazu1 - 60)) * Math.PI / 180 - (360 - 189) * Math.PI / 180 + 3 * 45 * Math.PI / 180
			End If
			If Kazu1 >= 80 And Kazu1 <= 99 Then
				ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dr(Kazu1) = (18 * (Kazu1 - 80)) * Math.PI / 180 - (360 - 189) * Math.PI / 180 + 3 * 45 * Math.PI / 180
			End If
			If Kazu1 >= 100 And Kazu1 <= 119 Then
				ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dr(Kazu1) = (18 * (Kazu1 - 100)) * Math.PI / 180 - (360 - 189) * Math.PI / 180 + 3 * 45 * Math.PI / 180
			End If
			'======================================
			ch_Teki1_1_56_St4_V20_En6_Val0_0_0_drt(Kazu1) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_0_acnt(Kazu1) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_0_stf(Kazu1) = 1
			ch_Teki1_1_56_St4_V20_En6_Val0_0_0_bonbon(Kazu1) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_0_bonbon_cnt(Kazu1) = 0
			' Marking the slot active blocks later Put calls for this index until it is parked or
			' reset by Init.
			ch_Teki1_1_56_St4_V20_En6_Val0_0_0_active(Kazu1) = 1
		End If
	End Sub
	'------------------------------ ******************* ----------------------------------------------------
End Class
