' Runs the bullet patterns for entry 56 of the ch_Teki1_1 arrays while m_Back_No is 4 or 5. Each
' pattern is a fixed pool of parallel arrays holding position, speed, angle and flags. Init parks
' the slots off screen and zeroes the pool's counter. A Set routine raises its counter by one per
' call and calls Put at scheduled counts; Put launches free slots relative to
' ch_Teki1_1_Px(56)/Py(56). Move steps active slots along their angle, frees any that pass a
' 60-pixel margin around the screen, and sets ch_Jiki1_1_BonBon to 1 when a slot overlaps a box
' around ch_Jiki1_1_Px/Py.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Schedule counter for SetTeki1_1_56_St4_V20_En6_Val0_0_1. It rises by one per call in
	''' m_Back_No 4 or 5, wraps at 300 and is zeroed by the matching Init.
	''' </summary>
	Public ch_Teki1_1_56_St4_V20_En6_Val0_0_1_cnt As Integer
	''' <summary>
	''' Schedule counter for the paired V36 pools. Put_Ptn compares it with 5 + 5 * index, and it
	''' wraps at 180.
	''' </summary>
	Public ch_Teki1_1_56_St4_V36_Val0_0_0_cnt As Integer
	''' <summary>
	''' Counter for the V36_Val0_0_1 pool, zeroed by InitTeki1_1_56_St4_V36_Val0_0_1.
	''' </summary>
	Public ch_Teki1_1_56_St4_V36_Val0_0_1_cnt As Integer
	''' <summary>
	''' Counter for the 40-slot V4_Yw_Enk pool, zeroed by its Init.
	''' </summary>
	Public ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_cnt As Integer
	''' <summary>
	''' Fires six 20-slot waves in pairs five calls apart: slots 0-19 at count 10, 20-39 at 15,
	''' 40-59 at 50, 60-79 at 55, 80-99 at 90 and 100-119 at 95. After that nothing fires until the
	''' counter reaches 300 and restarts. In other m_Back_No values the counter is frozen, not
	''' reset.
	''' </summary>
	Public Sub SetTeki1_1_56_St4_V20_En6_Val0_0_0()
		Dim Kazu1 As Integer
		If m_Back_No = 4 Or m_Back_No = 5 Then
			ch_Teki1_1_56_St4_V20_En6_Val0_0_0_cnt = ch_Teki1_1_56_St4_V20_En6_Val0_0_0_cnt + 1
			If ch_Teki1_1_56_St4_V20_En6_Val0_0_0_cnt = 10 Then
				For Kazu1 = 0 To 19
					PutTeki1_1_56_St4_V20_En6_Val0_0_0(Kazu1)
				Next Kazu1
			End If
			If ch_Teki1_1_56_St4_V20_En6_Val0_0_0_cnt = 15 Then
				For Kazu1 = 20 To 39
					PutTeki1_1_56_St4_V20_En6_Val0_0_0(Kazu1)
				Next Kazu1
			End If
			If ch_Teki1_1_56_St4_V20_En6_Val0_0_0_cnt = 50 Then
				For Kazu1 = 40 To 59
					PutTeki1_1_56_St4_V20_En6_Val0_0_0(Kazu1)
				Next Kazu1
			End If
			If ch_Teki1_1_56_St4_V20_En6_Val0_0_0_cnt = 55 Then
				For Kazu1 = 60 To 79
					PutTeki1_1_56_St4_V20_En6_Val0_0_0(Kazu1)
				Next Kazu1
			End If
			If ch_Teki1_1_56_St4_V20_En6_Val0_0_0_cnt = 90 Then
				For Kazu1 = 80 To 99
					PutTeki1_1_56_St4_V20_En6_Val0_0_0(Kazu1)
				Next Kazu1
			End If
			If ch_Teki1_1_56_St4_V20_En6_Val0_0_0_cnt = 95 Then
				For Kazu1 = 100 To 119
					PutTeki1_1_56_St4_V20_En6_Val0_0_0(Kazu1)
				Next Kazu1
			End If
			' Using >= keeps the wrap working even if the counter starts above 300. The reset
			' comes after the wave checks, so count 0 is never tested and the next call begins at
			' 1.
			If ch_Teki1_1_56_St4_V20_En6_Val0_0_0_cnt >= 300 Then
				ch_Teki1_1_56_St4_V20_En6_Val0_0_0_cnt = 0
			End If
		End If
	End Sub
	''' <summary>
	''' Advances all 120 slots of the Val0_0_0 pool, then recycles those that left the screen and
	''' tests the rest against the ch_Jiki1_1 box.
	''' </summary>
	Public Sub MoveTeki1_1_56_St4_V20_En6_Val0_0_0()
		Dim i As Integer
		For i = 0 To 119
			If ch_Teki1_1_56_St4_V20_En6_Val0_0_0_active(i) = 1 Then
				' CInt rounds each step to whole pixels using banker's rounding. With dx 10 at 60
				' degrees, 10 * cos gives 5.0 and a step of 5; a result of 2.5 would round to 2.
				ch_Teki1_1_56_St4_V20_En6_Val0_0_0_x(i) = ch_Teki1_1_56_St4_V20_En6_Val0_0_0_x(i) + CInt(ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dx(i) * System.Math.Cos(ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dr(i)))
				ch_Teki1_1_56_St4_V20_En6_Val0_0_0_y(i) = ch_Teki1_1_56_St4_V20_En6_Val0_0_0_y(i) + CInt(ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dy(i) * System.Math.Sin(ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dr(i)))
				' A slot is freed once it is 60 or more pixels past any screen edge. It is parked
				' at m_Screen_Width + 2550 with zero speed and active 0, the same state Init
				' gives, so Put can reuse it.
				If ch_Teki1_1_56_St4_V20_En6_Val0_0_0_x(i) <= -60 Or ch_Teki1_1_56_St4_V20_En6_Val0_0_0_x(i) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St4_V20_En6_Val0_0_0_y(i) <= -60 Or ch_Teki1_1_56_St4_V20_En6_Val0_0_0_y(i) >= m_Screen_Height + 60 Then
					ch_Teki1_1_56_St4_V20_En6_Val0_0_0_x(i) = m_Screen_Width + 2550
					ch_Teki1_1_56_St4_V20_En6_Val0_0_0_y(i) = CInt(((m_Screen_Height - 10) / 2))
					ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dx(i) = 0
					ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dy(i) = 0
					ch_Teki1_1_56_St4_V20_En6_Val0_0_0_active(i) = 0
				End If
				' The hit test runs after the off-screen check, so a slot freed on this call is
				' tested at its parked position. The x > 0 test skips slots at or left of the
				' screen's left edge.
				If ch_Teki1_1_56_St4_V20_En6_Val0_0_0_x(i) > 0 Then
					' The test is skipped only when ch_Jiki1_1_Active is not 1 and
					' ch_Jiki1_1_BonBon is already nonzero.
					If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
						' The point at x + 5, y + 5 must fall inside Px+20..Px+50 and
						' Py+30..Py+70, inclusive. A hit sets the flag, and nothing in this
						' routine clears it.
						If ch_Teki1_1_56_St4_V20_En6_Val0_0_0_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St4_V20_En6_Val0_0_0_x(i) + 5 <= ch_Jiki1_1_Px + 50 Then
							If ch_Teki1_1_56_St4_V20_En6_Val0_0_0_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St4_V20_En6_Val0_0_0_y(i) + 5 <= ch_Jiki1_1_Py + 70 Then
								ch_Jiki1_1_BonBon = 1
							End If
						End If
					End If
				End If
			End If
		Next i
	End Sub
	''' <summary>
	''' Returns all 120 slots to the parked state used by Move and zeroes the schedule counter, so
	''' the next Set call starts the wave cycle from count 1.
	''' </summary>
	Public Sub InitTeki1_1_56_St4_V20_En6_Val0_0_1()
		Dim i As Integer
		For i = 0 To 119
			ch_Teki1_1_56_St4_V20_En6_Val0_0_1_x(i) = m_Screen_Width + 2550
			ch_Teki1_1_56_St4_V20_En6_Val0_0_1_y(i) = CInt(((m_Screen_Height - 10) / 2))
			ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dx(i) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dy(i) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dr(i) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_1_drt(i) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_1_acnt(i) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_1_stf(i) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_1_bonbon(i) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_1_bonbon_cnt(i) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_1_active(i) = 0
		Next i
		ch_Teki1_1_56_St4_V20_En6_Val0_0_1_cnt = 0
	End Sub
	''' <summary>
	''' Launches one slot. The whole body is skipped while the slot is still active, so a wave whose
	''' earlier slots have not left the screen comes out with gaps.
	''' </summary>
	Public Sub PutTeki1_1_56_St4_V20_En6_Val0_0_1(ByVal Kazu1 As Integer)
		If ch_Teki1_1_56_St4_V20_En6_Val0_0_1_active(Kazu1) = 0 Then
			If m_Back_No = 4 Then
				' In m_Back_No 4 the launch point is Px(56) + 176, Py(56) - 15.
				ch_Teki1_1_56_St4_V20_En6_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(56) + 10 + 166
				ch_Teki1_1_56_St4_V20_En6_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(56) + 15 - 30
				' Speed is 10 on both axes. For any m_Back_No other than 4 or 5, position and
				' speed keep their parked values, including a speed of zero.
				If Kazu1 >= 0 And Kazu1 <= 119 Then
					ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dx(Kazu1) = 10
					ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dy(Kazu1) = 10
				End If
			End If
			If m_Back_No = 5 Then
				' In m_Back_No 5, x starts at Px(56) + 70 plus a weighted sum of entry 56's
				' Rt1_2..Rt1_4, rounded by CInt. y is Py(56) - 135.
				ch_Teki1_1_56_St4_V20_En6_Val0_0_1_x(Kazu1) = CInt(ch_Teki1_1_Px(56) - 45 + 60 + 0.9 * (ch_Teki1_1_Rt1_2(56)) + 2.3 * (ch_Teki1_1_Rt1_3(56)) + 4.9 * (ch_Teki1_1_Rt1_4(56)) + 55)
				ch_Teki1_1_56_St4_V20_En6_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 36 - 55 - 109 + 75
				If Kazu1 >= 0 And Kazu1 <= 119 Then
					ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dx(Kazu1) = 10
					ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dy(Kazu1) = 10
				End If
			End If
			' Each block of 20 slots makes a full ring, because the angle grows 18 degrees per
			' slot from the block's first index (20 × 18 = 360), plus the same two constant
			' offsets. For example, slot 25 sits 5 × 18 = 90 degrees past slot 20, and slot 40
			' repeats slot 0's angle.
			If Kazu1 >= 0 And Kazu1 <= 19 Then
				ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dr(Kazu1) = 18 * (Kazu1 - 0) * PI / 180 - 2.9845130209103035 + 0.7853981633974483
			End If
			If Kazu1 >= 20 And Kazu1 <= 39 Then
				ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dr(Kazu1) = 18 * (Kazu1 - 20) * PI / 180 - 2.9845130209103035 + 0.7853981633974483
			End If
			If Kazu1 >= 40 And Kazu1 <= 59 Then
				ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dr(Kazu1) = 18 * (Kazu1 - 40) * PI / 180 - 2.9845130209103035 + 0.7853981633974483
			End If
			If Kazu1 >= 60 And Kazu1 <= 79 Then
				ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dr(Kazu1) = 18 * (Kazu1 - 60) * PI / 180 - 2.9845130209103035 + 0.7853981633974483
			End If
			If Kazu1 >= 80 And Kazu1 <= 99 Then
				ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dr(Kazu1) = 18 * (Kazu1 - 80) * PI / 180 - 2.9845130209103035 + 0.7853981633974483
			End If
			If Kazu1 >= 100 And Kazu1 <= 119 Then
				ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dr(Kazu1) = 18 * (Kazu1 - 100) * PI / 180 - 2.9845130209103035 + 0.7853981633974483
			End If
			' Active is set last. Move handles only slots whose active value is 1.
			ch_Teki1_1_56_St4_V20_En6_Val0_0_1_drt(Kazu1) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_1_acnt(Kazu1) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_1_stf(Kazu1) = 1
			ch_Teki1_1_56_St4_V20_En6_Val0_0_1_bonbon(Kazu1) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_1_bonbon_cnt(Kazu1) = 0
			ch_Teki1_1_56_St4_V20_En6_Val0_0_1_active(Kazu1) = 1
		End If
	End Sub
	''' <summary>
	''' Uses the same 300-call schedule as the Val0_0_0 setter but with its own counter. The two
	''' pools fire on the same calls only while both counters stay in step.
	''' </summary>
	Public Sub SetTeki1_1_56_St4_V20_En6_Val0_0_1()
		Dim Kazu1 As Integer
		If m_Back_No = 4 Or m_Back_No = 5 Then
			ch_Teki1_1_56_St4_V20_En6_Val0_0_1_cnt = ch_Teki1_1_56_St4_V20_En6_Val0_0_1_cnt + 1
			If ch_Teki1_1_56_St4_V20_En6_Val0_0_1_cnt = 10 Then
				For Kazu1 = 0 To 19
					PutTeki1_1_56_St4_V20_En6_Val0_0_1(Kazu1)
				Next Kazu1
			End If
			If ch_Teki1_1_56_St4_V20_En6_Val0_0_1_cnt = 15 Then
				For Kazu1 = 20 To 39
					PutTeki1_1_56_St4_V20_En6_Val0_0_1(Kazu1)
				Next Kazu1
			End If
			If ch_Teki1_1_56_St4_V20_En6_Val0_0_1_cnt = 50 Then
				For Kazu1 = 40 To 59
					PutTeki1_1_56_St4_V20_En6_Val0_0_1(Kazu1)
				Next Kazu1
			End If
			If ch_Teki1_1_56_St4_V20_En6_Val0_0_1_cnt = 55 Then
				For Kazu1 = 60 To 79
					PutTeki1_1_56_St4_V20_En6_Val0_0_1(Kazu1)
				Next Kazu1
			End If
			If ch_Teki1_1_56_St4_V20_En6_Val0_0_1_cnt = 90 Then
				For Kazu1 = 80 To 99
					PutTeki1_1_56_St4_V20_En6_Val0_0_1(Kazu1)
				Next Kazu1
			End If
			If ch_Teki1_1_56_St4_V20_En6_Val0_0_1_cnt = 95 Then
				For Kazu1 = 100 To 119
					PutTeki1_1_56_St4_V20_En6_Val0_0_1(Kazu1)
				Next Kazu1
			End If
			If ch_Teki1_1_56_St4_V20_En6_Val0_0_1_cnt >= 300 Then
				ch_Teki1_1_56_St4_V20_En6_Val0_0_1_cnt = 0
			End If
		End If
	End Sub
	''' <summary>
	''' Movement, recycling margin and hit box are the same as for the Val0_0_0 pool, applied to the
	''' Val0_0_1 arrays.
	''' </summary>
	Public Sub MoveTeki1_1_56_St4_V20_En6_Val0_0_1()
		Dim i As Integer
		For i = 0 To 119
			If ch_Teki1_1_56_St4_V20_En6_Val0_0_1_active(i) = 1 Then
				ch_Teki1_1_56_St4_V20_En6_Val0_0_1_x(i) = ch_Teki1_1_56_St4_V20_En6_Val0_0_1_x(i) + CInt(ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dx(i) * System.Math.Cos(ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dr(i)))
				ch_Teki1_1_56_St4_V20_En6_Val0_0_1_y(i) = ch_Teki1_1_56_St4_V20_En6_Val0_0_1_y(i) + CInt(ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dy(i) * System.Math.Sin(ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dr(i)))
				If ch_Teki1_1_56_St4_V20_En6_Val0_0_1_x(i) <= -60 Or ch_Teki1_1_56_St4_V20_En6_Val0_0_1_x(i) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St4_V20_En6_Val0_0_1_y(i) <= -60 Or ch_Teki1_1_56_St4_V20_En6_Val0_0_1_y(i) >= m_Screen_Height + 60 Then
					ch_Teki1_1_56_St4_V20_En6_Val0_0_1_x(i) = m_Screen_Width + 2550
					ch_Teki1_1_56_St4_V20_En6_Val0_0_1_y(i) = CInt(((m_Screen_Height - 10) / 2))
					ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dx(i) = 0
					ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dy(i) = 0
					ch_Teki1_1_56_St4_V20_En6_Val0_0_1_active(i) = 0
				End If
				If ch_Teki1_1_56_St4_V20_En6_Val0_0_1_x(i) > 0 Then
					If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
						If ch_Teki1_1_56_St4_V20_En6_Val0_0_1_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St4_V20_En6_Val0_0_1_x(i) + 5 <= ch_Jiki1_1_Px + 50 Then
							If ch_Teki1_1_56_St4_V20_En6_Val0_0_1_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St4_V20_En6_Val0_0_1_y(i) + 5 <= ch_Jiki1_1_Py + 70 Then
								ch_Jiki1_1_BonBon = 1
							End If
						End If
					End If
				End If
			End If
		Next i
	End Sub
	''' <summary>
	''' Parks all 36 slots of this pool and zeroes the counter that drives Put_Ptn.
	''' </summary>
	Public Sub InitTeki1_1_56_St4_V36_Val0_0_0()
		Dim i As Integer
		For i = 0 To 35
			ch_Teki1_1_56_St4_V36_Val0_0_0_x(i) = m_Screen_Width + 2550
			ch_Teki1_1_56_St4_V36_Val0_0_0_y(i) = CInt(((m_Screen_Height - 10) / 2))
			ch_Teki1_1_56_St4_V36_Val0_0_0_dx(i) = 0
			ch_Teki1_1_56_St4_V36_Val0_0_0_dy(i) = 0
			ch_Teki1_1_56_St4_V36_Val0_0_0_dr(i) = 0
			ch_Teki1_1_56_St4_V36_Val0_0_0_drt(i) = 0
			ch_Teki1_1_56_St4_V36_Val0_0_0_acnt(i) = 0
			ch_Teki1_1_56_St4_V36_Val0_0_0_bonbon(i) = 0
			ch_Teki1_1_56_St4_V36_Val0_0_0_bonbon_cnt(i) = 0
			ch_Teki1_1_56_St4_V36_Val0_0_0_active(i) = 0
		Next i
		ch_Teki1_1_56_St4_V36_Val0_0_0_cnt = 0
	End Sub
	''' <summary>
	''' Launches one aimed slot, with the same skip-if-active rule as the other Put routines.
	''' </summary>
	Public Sub PutTeki1_1_56_St4_V36_Val0_0_0(ByVal Kazu1 As Integer)
		If ch_Teki1_1_56_St4_V36_Val0_0_0_active(Kazu1) = 0 Then
			If m_Back_No = 4 Then
				' In m_Back_No 4 the launch point is Px(56) - 80, Py(56) + 10. The Val0_0_1 pool
				' mirrors it at Px(56) + 100.
				ch_Teki1_1_56_St4_V36_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) + 10 - 90
				ch_Teki1_1_56_St4_V36_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) + 10
			End If
			If m_Back_No = 5 Then
				' In m_Back_No 5, x is Px(56) - 84 minus a weighted sum of Rt1_2..Rt1_6, and y is
				' Py(56) - 53. Val0_0_1 adds the same sum to Px(56) + 104, so the two launch
				' points sit symmetrically about Px(56) + 10.
				ch_Teki1_1_56_St4_V36_Val0_0_0_x(Kazu1) = CInt(ch_Teki1_1_Px(56) - 79 - 94 - 0.9 * (ch_Teki1_1_Rt1_2(56)) - 2.3 * (ch_Teki1_1_Rt1_3(56)) - 4.9 * (ch_Teki1_1_Rt1_4(56)) - 6.3 * (ch_Teki1_1_Rt1_5(56)) - 5.7 * (ch_Teki1_1_Rt1_6(56)) + 89)
				ch_Teki1_1_56_St4_V36_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 36 - 55 - 109 + 91 + 40 + 26
			End If
			If Kazu1 >= 0 And Kazu1 <= 35 Then
				ch_Teki1_1_56_St4_V36_Val0_0_0_dx(Kazu1) = 16
				ch_Teki1_1_56_St4_V36_Val0_0_0_dy(Kazu1) = 16
			End If
			If Kazu1 >= 0 And Kazu1 <= 35 Then
				' Atan2 of the slot's point minus the target point (Px + 25, Py + 30) points away
				' from the target; adding PI turns it toward the target. Each slot index turns it
				' a further 10 degrees negative. For example, a slot at (405, 305) with the target
				' at (105, 305) gives Atan2(0, 300) = 0. Slot 0 then gets dr = PI and moves 16
				' left per step, while slot 9 is turned by -90 degrees.
				ch_Teki1_1_56_St4_V36_Val0_0_0_dr(Kazu1) = -10 * Kazu1 * PI / 180 + PI + System.Math.Atan2(ch_Teki1_1_56_St4_V36_Val0_0_0_y(Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_56_St4_V36_Val0_0_0_x(Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
			End If
			ch_Teki1_1_56_St4_V36_Val0_0_0_drt(Kazu1) = 0
			ch_Teki1_1_56_St4_V36_Val0_0_0_acnt(Kazu1) = 0
			ch_Teki1_1_56_St4_V36_Val0_0_0_bonbon(Kazu1) = 0
			ch_Teki1_1_56_St4_V36_Val0_0_0_bonbon_cnt(Kazu1) = 0
			ch_Teki1_1_56_St4_V36_Val0_0_0_active(Kazu1) = 1
		End If
	End Sub
	''' <summary>
	''' Fires index ie1 of both V36 pools together when the counter equals 5 + 5 * ie1. Slot 0 fires
	''' at count 5, slot 1 at 10 and slot 35 at 180, so one pair goes out every five calls.
	''' </summary>
	Public Sub Put_Ptn_Teki1_1_56_St4_V36_Val0_0_0(ByVal ie1 As Integer)
		If ch_Teki1_1_56_St4_V36_Val0_0_0_cnt = 5 + ie1 * 5 Then
			PutTeki1_1_56_St4_V36_Val0_0_0(ie1)
			PutTeki1_1_56_St4_V36_Val0_0_1(ie1)
		End If
	End Sub
	''' <summary>
	''' Tests all 36 indices on each call in m_Back_No 4 or 5, and at most one matches. Only the
	''' Val0_0_0 counter drives both pools.
	''' </summary>
	Public Sub SetTeki1_1_56_St4_V36_Val0_0_0()
		Dim i As Integer
		If m_Back_No = 4 Or m_Back_No = 5 Then
			ch_Teki1_1_56_St4_V36_Val0_0_0_cnt = ch_Teki1_1_56_St4_V36_Val0_0_0_cnt + 1
			For i = 0 To 35
				Put_Ptn_Teki1_1_56_St4_V36_Val0_0_0(i)
			Next i
			' At count 180 slot 35 fires before the reset, so the sweep repeats every 180 calls.
			If ch_Teki1_1_56_St4_V36_Val0_0_0_cnt >= 180 Then
				ch_Teki1_1_56_St4_V36_Val0_0_0_cnt = 0
			End If
		End If
	End Sub
	''' <summary>
	''' Same as the V20 movers except that the horizontal hit window is narrower.
	''' </summary>
	Public Sub MoveTeki1_1_56_St4_V36_Val0_0_0()
		Dim i As Integer
		For i = 0 To 35
			If ch_Teki1_1_56_St4_V36_Val0_0_0_active(i) = 1 Then
				ch_Teki1_1_56_St4_V36_Val0_0_0_x(i) = ch_Teki1_1_56_St4_V36_Val0_0_0_x(i) + CInt(ch_Teki1_1_56_St4_V36_Val0_0_0_dx(i) * System.Math.Cos(ch_Teki1_1_56_St4_V36_Val0_0_0_dr(i)))
				ch_Teki1_1_56_St4_V36_Val0_0_0_y(i) = ch_Teki1_1_56_St4_V36_Val0_0_0_y(i) + CInt(ch_Teki1_1_56_St4_V36_Val0_0_0_dy(i) * System.Math.Sin(ch_Teki1_1_56_St4_V36_Val0_0_0_dr(i)))
				If ch_Teki1_1_56_St4_V36_Val0_0_0_x(i) <= -60 Or ch_Teki1_1_56_St4_V36_Val0_0_0_x(i) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St4_V36_Val0_0_0_y(i) <= -60 Or ch_Teki1_1_56_St4_V36_Val0_0_0_y(i) >= m_Screen_Height + 60 Then
					ch_Teki1_1_56_St4_V36_Val0_0_0_x(i) = m_Screen_Width + 2550
					ch_Teki1_1_56_St4_V36_Val0_0_0_y(i) = CInt(((m_Screen_Height - 10) / 2))
					ch_Teki1_1_56_St4_V36_Val0_0_0_dx(i) = 0
					ch_Teki1_1_56_St4_V36_Val0_0_0_dy(i) = 0
					ch_Teki1_1_56_St4_V36_Val0_0_0_active(i) = 0
				End If
				If ch_Teki1_1_56_St4_V36_Val0_0_0_x(i) > 0 Then
					If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
						' The horizontal window is Px+20..Px+30 here, against Px+20..Px+50 in the
						' V20 pools.
						If ch_Teki1_1_56_St4_V36_Val0_0_0_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St4_V36_Val0_0_0_x(i) + 5 <= ch_Jiki1_1_Px + 30 Then
							If ch_Teki1_1_56_St4_V36_Val0_0_0_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St4_V36_Val0_0_0_y(i) + 5 <= ch_Jiki1_1_Py + 70 Then
								ch_Jiki1_1_BonBon = 1
							End If
						End If
					End If
				End If
			End If
		Next i
	End Sub
	''' <summary>
	''' Parks the 36 mirrored slots and zeroes their counter.
	''' </summary>
	Public Sub InitTeki1_1_56_St4_V36_Val0_0_1()
		Dim i As Integer
		For i = 0 To 35
			ch_Teki1_1_56_St4_V36_Val0_0_1_x(i) = m_Screen_Width + 2550
			ch_Teki1_1_56_St4_V36_Val0_0_1_y(i) = CInt(((m_Screen_Height - 10) / 2))
			ch_Teki1_1_56_St4_V36_Val0_0_1_dx(i) = 0
			ch_Teki1_1_56_St4_V36_Val0_0_1_dy(i) = 0
			ch_Teki1_1_56_St4_V36_Val0_0_1_dr(i) = 0
			ch_Teki1_1_56_St4_V36_Val0_0_1_drt(i) = 0
			ch_Teki1_1_56_St4_V36_Val0_0_1_acnt(i) = 0
			ch_Teki1_1_56_St4_V36_Val0_0_1_bonbon(i) = 0
			ch_Teki1_1_56_St4_V36_Val0_0_1_bonbon_cnt(i) = 0
			ch_Teki1_1_56_St4_V36_Val0_0_1_active(i) = 0
		Next i
		ch_Teki1_1_56_St4_V36_Val0_0_1_cnt = 0
	End Sub
	''' <summary>
	''' Mirrors the Val0_0_0 Put. It launches to the right of entry 56, and each slot index turns it
	''' +10 degrees, so each pair fans out symmetrically about the aim line.
	''' </summary>
	Public Sub PutTeki1_1_56_St4_V36_Val0_0_1(ByVal Kazu1 As Integer)
		If ch_Teki1_1_56_St4_V36_Val0_0_1_active(Kazu1) = 0 Then
			If m_Back_No = 4 Then
				ch_Teki1_1_56_St4_V36_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(56) + 10 + 90
				ch_Teki1_1_56_St4_V36_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(56) + 10
			End If
			If m_Back_No = 5 Then
				ch_Teki1_1_56_St4_V36_Val0_0_1_x(Kazu1) = CInt(ch_Teki1_1_Px(56) - 79 + 94 + 0.9 * (ch_Teki1_1_Rt1_2(56)) + 2.3 * (ch_Teki1_1_Rt1_3(56)) + 4.9 * (ch_Teki1_1_Rt1_4(56)) + 6.3 * (ch_Teki1_1_Rt1_5(56)) + 5.7 * (ch_Teki1_1_Rt1_6(56)) + 89)
				ch_Teki1_1_56_St4_V36_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 36 - 55 - 109 + 91 + 40 + 26
			End If
			If Kazu1 >= 0 And Kazu1 <= 35 Then
				ch_Teki1_1_56_St4_V36_Val0_0_1_dx(Kazu1) = 16
				ch_Teki1_1_56_St4_V36_Val0_0_1_dy(Kazu1) = 16
			End If
			If Kazu1 >= 0 And Kazu1 <= 35 Then
				' Slot k here and slot k in Val0_0_0 lie k × 10 degrees on opposite sides of their
				' aimed direction. For example, at k = 3 they are turned +30 and -30 degrees.
				ch_Teki1_1_56_St4_V36_Val0_0_1_dr(Kazu1) = 10 * Kazu1 * PI / 180 + PI + System.Math.Atan2(ch_Teki1_1_56_St4_V36_Val0_0_1_y(Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_56_St4_V36_Val0_0_1_x(Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
			End If
			ch_Teki1_1_56_St4_V36_Val0_0_1_drt(Kazu1) = 0
			ch_Teki1_1_56_St4_V36_Val0_0_1_acnt(Kazu1) = 0
			ch_Teki1_1_56_St4_V36_Val0_0_1_bonbon(Kazu1) = 0
			ch_Teki1_1_56_St4_V36_Val0_0_1_bonbon_cnt(Kazu1) = 0
			ch_Teki1_1_56_St4_V36_Val0_0_1_active(Kazu1) = 1
		End If
	End Sub
	''' <summary>
	''' Moves the mirrored pool with the same margin and the narrow Px+20..Px+30 hit window.
	''' </summary>
	Public Sub MoveTeki1_1_56_St4_V36_Val0_0_1()
		Dim i As Integer
		For i = 0 To 35
			If ch_Teki1_1_56_St4_V36_Val0_0_1_active(i) = 1 Then
				ch_Teki1_1_56_St4_V36_Val0_0_1_x(i) = ch_Teki1_1_56_St4_V36_Val0_0_1_x(i) + CInt(ch_Teki1_1_56_St4_V36_Val0_0_1_dx(i) * System.Math.Cos(ch_Teki1_1_56_St4_V36_Val0_0_1_dr(i)))
				ch_Teki1_1_56_St4_V36_Val0_0_1_y(i) = ch_Teki1_1_56_St4_V36_Val0_0_1_y(i) + CInt(ch_Teki1_1_56_St4_V36_Val0_0_1_dy(i) * System.Math.Sin(ch_Teki1_1_56_St4_V36_Val0_0_1_dr(i)))
				If ch_Teki1_1_56_St4_V36_Val0_0_1_x(i) <= -60 Or ch_Teki1_1_56_St4_V36_Val0_0_1_x(i) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St4_V36_Val0_0_1_y(i) <= -60 Or ch_Teki1_1_56_St4_V36_Val0_0_1_y(i) >= m_Screen_Height + 60 Then
					ch_Teki1_1_56_St4_V36_Val0_0_1_x(i) = m_Screen_Width + 2550
					ch_Teki1_1_56_St4_V36_Val0_0_1_y(i) = CInt(((m_Screen_Height - 10) / 2))
					ch_Teki1_1_56_St4_V36_Val0_0_1_dx(i) = 0
					ch_Teki1_1_56_St4_V36_Val0_0_1_dy(i) = 0
					ch_Teki1_1_56_St4_V36_Val0_0_1_active(i) = 0
				End If
				If ch_Teki1_1_56_St4_V36_Val0_0_1_x(i) > 0 Then
					If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
						If ch_Teki1_1_56_St4_V36_Val0_0_1_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St4_V36_Val0_0_1_x(i) + 5 <= ch_Jiki1_1_Px + 30 Then
							If ch_Teki1_1_56_St4_V36_Val0_0_1_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St4_V36_Val0_0_1_y(i) + 5 <= ch_Jiki1_1_Py + 70 Then
								ch_Jiki1_1_BonBon = 1
							End If
						End If
					End If
				End If
			End If
		Next i
	End Sub
	''' <summary>
	''' Parks all 40 slots of the V4_Yw_Enk pool and zeroes its counter.
	''' </summary>
	Public Sub InitTeki1_1_56_St4_V4_Yw_Enk_Val0_0_0()
		Dim i As Integer
		For i = 0 To 39
			ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_x(i) = m_Screen_Width + 2550
			ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_y(i) = CInt(((m_Screen_Height - 10) / 2))
			ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dx(i) = 0
			ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dy(i) = 0
			ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dr(i) = 0
			ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(i) = 0
			ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_acnt(i) = 0
			ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_bonbon(i) = 0
			ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_bonbon_cnt(i) = 0
			ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_active(i) = 0
		Next i
		ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_cnt = 0
	End Sub
End Class
