' Runs several radial enemy bullet patterns held in arrays indexed by group and slot. Init parks
' every slot. Set advances a per-group counter on each call and, through Put_Ptn, launches slot n
' when the counter reaches 2 + 2n. Move steps each active bullet along its fixed angle and flags
' the player ship when one lands in its hit box. A slot is in use only while its active flag is 1,
' and the _0 and _1 arrays launch the same slot index with angles turning in opposite directions
' from 3π/2, giving two mirrored fans.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Advances only groups 15 through ch_Teki1_1_MAX, each with 108 slots; lower groups are not
	''' visited by this loop. Its hit box is 30 pixels wide, from Px+20 to Px+50, against 10 pixels
	''' in the V36 and V40 moves.
	''' </summary>
	Public Sub MoveTeki1_1_V18_108_En_Val0_0_1()
		Dim i As Integer
		Dim j As Integer
		For i = 15 To ch_Teki1_1_MAX
			For j = 0 To 107
				If ch_Teki1_1_V18_108_En_Val0_0_1_active(i, j) = 1 Then
					' CInt rounds each step to the nearest integer, ties to even. A speed of 20 at
					' angle 3π/2 minus 10 degrees gives steps of CInt(-3.47) = -3 in x and
					' CInt(-19.70) = -20 in y.
					ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) = ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) + CInt(ch_Teki1_1_V18_108_En_Val0_0_1_dx(i, j) * Cos(ch_Teki1_1_V18_108_En_Val0_0_1_dr(i, j)))
					ch_Teki1_1_V18_108_En_Val0_0_1_y(i, j) = ch_Teki1_1_V18_108_En_Val0_0_1_y(i, j) + CInt(ch_Teki1_1_V18_108_En_Val0_0_1_dy(i, j) * Sin(ch_Teki1_1_V18_108_En_Val0_0_1_dr(i, j)))
					' Passing 60 pixels beyond any edge parks the slot and frees it for the next
					' Put.
					If ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) <= -60 Or ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) >= m_Screen_Width + 60 Or ch_Teki1_1_V18_108_En_Val0_0_1_y(i, j) <= -60 Or ch_Teki1_1_V18_108_En_Val0_0_1_y(i, j) >= m_Screen_Height + 60 Then
						ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) = m_Screen_Width + 2550
						ch_Teki1_1_V18_108_En_Val0_0_1_y(i, j) = CInt((m_Screen_Height - 10) / 2)
						ch_Teki1_1_V18_108_En_Val0_0_1_dx(i, j) = 0
						ch_Teki1_1_V18_108_En_Val0_0_1_dy(i, j) = 0
						ch_Teki1_1_V18_108_En_Val0_0_1_active(i, j) = 0
					End If
					' The hit test runs on the position just updated, including a bullet parked
					' this frame. Its parked x of m_Screen_Width + 2550 lines up with the hit box only if
					' the ship's x is near m_Screen_Width + 2530.
					If ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) > 0 Then
						' The test is skipped only when the ship is not active and is already
						' flagged as hit; a repeat hit just writes 1 again. A hit does not
						' deactivate the bullet, so it keeps flying.
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
							' The bullet's test point is its position plus 5 on each axis. It hits
							' when that point lies within x from Px+20 to Px+50 and y from Py+30
							' to Py+70.
							If ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) + 5 <= ch_Jiki1_1_Px + 50 Then
								If ch_Teki1_1_V18_108_En_Val0_0_1_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V18_108_En_Val0_0_1_y(i, j) + 5 <= ch_Jiki1_1_Py + 70 Then
									ch_Jiki1_1_BonBon = 1
								End If
							End If
						End If
					End If
				End If
			Next j
		Next i
	End Sub
	''' <summary>
	''' Parks all 36 slots of every group from 0 to ch_Teki1_1_MAX and zeroes each group's counter,
	''' which restarts the schedule run by SetTeki1_1_V36_Val0_0_0.
	''' </summary>
	Public Sub InitTeki1_1_V36_Val0_0_0()
		Dim jj As Integer
		Dim ii As Integer
		For jj = 0 To ch_Teki1_1_MAX
			For ii = 0 To 35
				' A parked slot sits far right of the screen at mid-height with zero speed, the
				' same state Move gives a bullet that leaves the screen.
				ch_Teki1_1_V36_Val0_0_0_x(jj, ii) = m_Screen_Width + 2550
				ch_Teki1_1_V36_Val0_0_0_y(jj, ii) = CInt((m_Screen_Height - 10) / 2)
				ch_Teki1_1_V36_Val0_0_0_dx(jj, ii) = 0
				ch_Teki1_1_V36_Val0_0_0_dy(jj, ii) = 0
				ch_Teki1_1_V36_Val0_0_0_dr(jj, ii) = 0
				ch_Teki1_1_V36_Val0_0_0_drt(jj, ii) = 0
				ch_Teki1_1_V36_Val0_0_0_acnt(jj, ii) = 0
				ch_Teki1_1_V36_Val0_0_0_bonbon(jj, ii) = 0
				ch_Teki1_1_V36_Val0_0_0_bonbon_cnt(jj, ii) = 0
				ch_Teki1_1_V36_Val0_0_0_active(jj, ii) = 0
			Next ii
			ch_Teki1_1_V36_Val0_0_0_cnt(jj) = 0
		Next jj
	End Sub
	''' <summary>
	''' Launches a slot only if it is free; an active slot is left untouched. The spawn point and
	''' speed depend on the stage m_Back_No and the group Kazu0. Group 28 on stage 3 moves 10 per
	''' frame, and the listed groups on stages 4 and 5 move 20.
	''' </summary>
	Public Sub PutTeki1_1_V36_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		If ch_Teki1_1_V36_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
			If m_Back_No = 3 And Kazu0 = 28 Then
				ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 - 68
				ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 - 66
				If Kazu1 >= 0 And Kazu1 <= 35 Then
					ch_Teki1_1_V36_Val0_0_0_dx(Kazu0, Kazu1) = 10
					ch_Teki1_1_V36_Val0_0_0_dy(Kazu0, Kazu1) = 10
				End If
			End If
			If m_Back_No = 4 And ((Kazu0 >= 15 And Kazu0 <= 18) Or (Kazu0 >= 22 And Kazu0 <= 25) Or (Kazu0 >= 41 And Kazu0 <= 45)) Then
				ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 - 68
				ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 - 66
				If Kazu1 >= 0 And Kazu1 <= 35 Then
					ch_Teki1_1_V36_Val0_0_0_dx(Kazu0, Kazu1) = 20
					ch_Teki1_1_V36_Val0_0_0_dy(Kazu0, Kazu1) = 20
				End If
			End If
			If m_Back_No = 5 And ((Kazu0 >= 15 And Kazu0 <= 18)) Then
				' These terms add up to Px - 88 and Py - 60 - 4 * Rt1_2, so the stage 5 spawn
				' height follows ch_Teki1_1_Rt1_2.
				ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 95 + 105 - 98
				ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 190 + 40 - 4 * ch_Teki1_1_Rt1_2(Kazu0) + 105 - 10
				If Kazu1 >= 0 And Kazu1 <= 35 Then
					ch_Teki1_1_V36_Val0_0_0_dx(Kazu0, Kazu1) = 20
					ch_Teki1_1_V36_Val0_0_0_dy(Kazu0, Kazu1) = 20
				End If
			End If
			' Slot n gets the angle 3π/2 minus 10n degrees, in radians, so slots 0 to 35 fan over
			' a full circle in 10-degree steps. At slot 0 x stays put and y falls by dy each
			' frame. At slot 9, dr = π and the bullet moves left.
			If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - (10 * Kazu1) * 3.141592653589793 / 180
			ch_Teki1_1_V36_Val0_0_0_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V36_Val0_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V36_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_V36_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			' If no stage and group case matched, the slot keeps its parked position and zero
			' speed. The next Move finds it beyond the right bound and parks it again, so it is
			' inactive after one frame.
			ch_Teki1_1_V36_Val0_0_0_active(Kazu0, Kazu1) = 1
		End If
	End Sub
	Public Sub Put_Ptn_Teki1_1_V36_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
		' Slot ie1 fires on the call where the counter equals 2 + 2 * ie1, so slot 0 fires at
		' count 2 and slot 35 at count 72. The same slot of the _0 and _1 patterns launches
		' together.
		If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 2 + ie1 * 2 Then
			PutTeki1_1_V36_Val0_0_0(Kazu0, ie1)
			PutTeki1_1_V36_Val0_0_1(Kazu0, ie1)
		End If
	End Sub
	Public Sub SetTeki1_1_V36_Val0_0_0(ByVal Kazu0 As Integer)
		Dim ie As Integer
		' On other stages the counter neither counts nor fires, so the schedule pauses there.
		If m_Back_No = 3 Or m_Back_No = 4 Or m_Back_No = 5 Then
			ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) + 1
			For ie = 0 To 35
				Put_Ptn_Teki1_1_V36_Val0_0_0(Kazu0, ie)
			Next ie
			' For groups 54 and 55, reaching 2080 resets the counter to 0; the next call makes it
			' 1, so the pattern restarts every 2080 calls. Other groups are pinned at 2090, which
			' alternates with 2091 and never matches a firing count, so they fire once until Init
			' resets them.
			If Kazu0 = 54 Or Kazu0 = 55 Then
				If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) >= 2080 Then ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 0
			Else
				If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) >= 2080 Then ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 2090
			End If
		End If
	End Sub
	''' <summary>
	''' Uses the same step and park rule as the V18 move, but it covers every group from 0 and has
	''' 36 slots per group.
	''' </summary>
	Public Sub MoveTeki1_1_V36_Val0_0_0()
		Dim i As Integer
		Dim j As Integer
		For i = 0 To ch_Teki1_1_MAX
			For j = 0 To 35
				If ch_Teki1_1_V36_Val0_0_0_active(i, j) = 1 Then
					ch_Teki1_1_V36_Val0_0_0_x(i, j) = ch_Teki1_1_V36_Val0_0_0_x(i, j) + CInt(ch_Teki1_1_V36_Val0_0_0_dx(i, j) * Cos(ch_Teki1_1_V36_Val0_0_0_dr(i, j)))
					ch_Teki1_1_V36_Val0_0_0_y(i, j) = ch_Teki1_1_V36_Val0_0_0_y(i, j) + CInt(ch_Teki1_1_V36_Val0_0_0_dy(i, j) * Sin(ch_Teki1_1_V36_Val0_0_0_dr(i, j)))
					' The right-hand bound here is m_Screen_Width + 30, tighter than the 60 pixels used on
					' the other edges and in the V18 and V40 moves.
					If ch_Teki1_1_V36_Val0_0_0_x(i, j) <= -60 Or ch_Teki1_1_V36_Val0_0_0_x(i, j) >= m_Screen_Width + 30 Or ch_Teki1_1_V36_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_V36_Val0_0_0_y(i, j) >= m_Screen_Height + 60 Then
						ch_Teki1_1_V36_Val0_0_0_x(i, j) = m_Screen_Width + 2550
						ch_Teki1_1_V36_Val0_0_0_y(i, j) = CInt((m_Screen_Height - 10) / 2)
						ch_Teki1_1_V36_Val0_0_0_dx(i, j) = 0
						ch_Teki1_1_V36_Val0_0_0_dy(i, j) = 0
						ch_Teki1_1_V36_Val0_0_0_active(i, j) = 0
					End If
					If ch_Teki1_1_V36_Val0_0_0_x(i, j) > 0 Then
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
							' The hit box spans Px+20 to Px+30 in x and Py+30 to Py+70 in y,
							' tested on the bullet's position plus 5.
							If ch_Teki1_1_V36_Val0_0_0_x(i, j) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V36_Val0_0_0_x(i, j) + 5 <= ch_Jiki1_1_Px + 30 Then
								If ch_Teki1_1_V36_Val0_0_0_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V36_Val0_0_0_y(i, j) + 5 <= ch_Jiki1_1_Py + 70 Then
									ch_Jiki1_1_BonBon = 1
								End If
							End If
						End If
					End If
				End If
			Next j
		Next i
	End Sub
	''' <summary>
	''' Parks the mirrored _1 slots and zeroes their counter, in the same way as the _0 Init.
	''' </summary>
	Public Sub InitTeki1_1_V36_Val0_0_1()
		Dim jj As Integer
		Dim ii As Integer
		For jj = 0 To ch_Teki1_1_MAX
			For ii = 0 To 35
				ch_Teki1_1_V36_Val0_0_1_x(jj, ii) = m_Screen_Width + 2550
				ch_Teki1_1_V36_Val0_0_1_y(jj, ii) = CInt((m_Screen_Height - 10) / 2)
				ch_Teki1_1_V36_Val0_0_1_dx(jj, ii) = 0
				ch_Teki1_1_V36_Val0_0_1_dy(jj, ii) = 0
				ch_Teki1_1_V36_Val0_0_1_dr(jj, ii) = 0
				ch_Teki1_1_V36_Val0_0_1_drt(jj, ii) = 0
				ch_Teki1_1_V36_Val0_0_1_acnt(jj, ii) = 0
				ch_Teki1_1_V36_Val0_0_1_bonbon(jj, ii) = 0
				ch_Teki1_1_V36_Val0_0_1_bonbon_cnt(jj, ii) = 0
				ch_Teki1_1_V36_Val0_0_1_active(jj, ii) = 0
			Next ii
			ch_Teki1_1_V36_Val0_0_1_cnt(jj) = 0
		Next jj
	End Sub
	''' <summary>
	''' Mirrors PutTeki1_1_V36_Val0_0_0. On stages 3 and 4 the spawn x is Px + 78 against Px - 58
	''' for _0, 136 pixels apart. On stage 5 it is Px + 108 against Px - 88. The y values and speeds
	''' are the same.
	''' </summary>
	Public Sub PutTeki1_1_V36_Val0_0_1(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		If ch_Teki1_1_V36_Val0_0_1_active(Kazu0, Kazu1) = 0 Then
			If m_Back_No = 3 And Kazu0 = 28 Then
				ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 + 68
				ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 - 66
				If Kazu1 >= 0 And Kazu1 <= 35 Then
					ch_Teki1_1_V36_Val0_0_1_dx(Kazu0, Kazu1) = 10
					ch_Teki1_1_V36_Val0_0_1_dy(Kazu0, Kazu1) = 10
				End If
			End If
			If m_Back_No = 4 And ((Kazu0 >= 15 And Kazu0 <= 18) Or (Kazu0 >= 22 And Kazu0 <= 25) Or (Kazu0 >= 41 And Kazu0 <= 45)) Then
				ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 + 68
				ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 - 66
				If Kazu1 >= 0 And Kazu1 <= 35 Then
					ch_Teki1_1_V36_Val0_0_1_dx(Kazu0, Kazu1) = 20
					ch_Teki1_1_V36_Val0_0_1_dy(Kazu0, Kazu1) = 20
				End If
			End If
			If m_Back_No = 5 And ((Kazu0 >= 15 And Kazu0 <= 18)) Then
				ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 95 + 105 + 98
				ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 190 + 40 - 4 * ch_Teki1_1_Rt1_2(Kazu0) + 105 - 10
				If Kazu1 >= 0 And Kazu1 <= 35 Then
					ch_Teki1_1_V36_Val0_0_1_dx(Kazu0, Kazu1) = 20
					ch_Teki1_1_V36_Val0_0_1_dy(Kazu0, Kazu1) = 20
				End If
			End If
			' The angles turn the other way here. Slot 9 gives 3π/2 + π/2 = 2π and moves right,
			' the mirror of _0 slot 9 moving left.
			If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 4.71238898038469 + (10 * Kazu1) * 3.141592653589793 / 180
			ch_Teki1_1_V36_Val0_0_1_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V36_Val0_0_1_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V36_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_V36_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V36_Val0_0_1_active(Kazu0, Kazu1) = 1
		End If
	End Sub
	''' <summary>
	''' Identical to the _0 move, including the m_Screen_Width + 30 right bound and the
	''' 10-pixel-wide hit box, but applied to the _1 arrays.
	''' </summary>
	Public Sub MoveTeki1_1_V36_Val0_0_1()
		Dim i As Integer
		Dim j As Integer
		For i = 0 To ch_Teki1_1_MAX
			For j = 0 To 35
				If ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1 Then
					ch_Teki1_1_V36_Val0_0_1_x(i, j) = ch_Teki1_1_V36_Val0_0_1_x(i, j) + CInt(ch_Teki1_1_V36_Val0_0_1_dx(i, j) * Cos(ch_Teki1_1_V36_Val0_0_1_dr(i, j)))
					ch_Teki1_1_V36_Val0_0_1_y(i, j) = ch_Teki1_1_V36_Val0_0_1_y(i, j) + CInt(ch_Teki1_1_V36_Val0_0_1_dy(i, j) * Sin(ch_Teki1_1_V36_Val0_0_1_dr(i, j)))
					If ch_Teki1_1_V36_Val0_0_1_x(i, j) <= -60 Or ch_Teki1_1_V36_Val0_0_1_x(i, j) >= m_Screen_Width + 30 Or ch_Teki1_1_V36_Val0_0_1_y(i, j) <= -60 Or ch_Teki1_1_V36_Val0_0_1_y(i, j) >= m_Screen_Height + 60 Then
						ch_Teki1_1_V36_Val0_0_1_x(i, j) = m_Screen_Width + 2550
						ch_Teki1_1_V36_Val0_0_1_y(i, j) = CInt((m_Screen_Height - 10) / 2)
						ch_Teki1_1_V36_Val0_0_1_dx(i, j) = 0
						ch_Teki1_1_V36_Val0_0_1_dy(i, j) = 0
						ch_Teki1_1_V36_Val0_0_1_active(i, j) = 0
					End If
					If ch_Teki1_1_V36_Val0_0_1_x(i, j) > 0 Then
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
							If ch_Teki1_1_V36_Val0_0_1_x(i, j) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V36_Val0_0_1_x(i, j) + 5 <= ch_Jiki1_1_Px + 30 Then
								If ch_Teki1_1_V36_Val0_0_1_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V36_Val0_0_1_y(i, j) + 5 <= ch_Jiki1_1_Py + 70 Then
									ch_Jiki1_1_BonBon = 1
								End If
							End If
						End If
					End If
				End If
			Next j
		Next i
	End Sub
	''' <summary>
	''' Parks all 40 slots of every group and zeroes the group counter for the V40 pattern.
	''' </summary>
	Public Sub InitTeki1_1_V40_Val0_0_0()
		Dim jj As Integer
		Dim ii As Integer
		For jj = 0 To ch_Teki1_1_MAX
			For ii = 0 To 39
				ch_Teki1_1_V40_Val0_0_0_x(jj, ii) = m_Screen_Width + 2550
				ch_Teki1_1_V40_Val0_0_0_y(jj, ii) = CInt((m_Screen_Height - 10) / 2)
				ch_Teki1_1_V40_Val0_0_0_dx(jj, ii) = 0
				ch_Teki1_1_V40_Val0_0_0_dy(jj, ii) = 0
				ch_Teki1_1_V40_Val0_0_0_dr(jj, ii) = 0
				ch_Teki1_1_V40_Val0_0_0_drt(jj, ii) = 0
				ch_Teki1_1_V40_Val0_0_0_acnt(jj, ii) = 0
				ch_Teki1_1_V40_Val0_0_0_bonbon(jj, ii) = 0
				ch_Teki1_1_V40_Val0_0_0_bonbon_cnt(jj, ii) = 0
				ch_Teki1_1_V40_Val0_0_0_active(jj, ii) = 0
			Next ii
			ch_Teki1_1_V40_Val0_0_0_cnt(jj) = 0
		Next jj
	End Sub
	''' <summary>
	''' On stage 4 only groups 46 to 48 spawn, at Px - 89 and Py - 24. Stage 5 uses four disjoint
	''' group ranges, some shifted by the group's Rt1 values; groups 22 to 25, for example, spawn at
	''' Px - 77 and Py - 99.
	''' </summary>
	Public Sub PutTeki1_1_V40_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		If ch_Teki1_1_V40_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
			If m_Back_No = 4 And ((Kazu0 >= 46 And Kazu0 <= 48)) Then
				ch_Teki1_1_V40_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 - 99
				ch_Teki1_1_V40_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 - 34
				If Kazu1 >= 0 And Kazu1 <= 39 Then
					ch_Teki1_1_V40_Val0_0_0_dx(Kazu0, Kazu1) = 20
					ch_Teki1_1_V40_Val0_0_0_dy(Kazu0, Kazu1) = 20
				End If
			End If
			If m_Back_No = 5 Then
				If Kazu0 >= 19 And Kazu0 <= 21 Then
					' These terms add up to Px - 45 - 0.6 * Rt1_2 - Rt1_3 - 2.7 * Rt1_4 for x and
					' Py - 65 for y.
					ch_Teki1_1_V40_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 - 55 - 0.6 * ch_Teki1_1_Rt1_2(Kazu0) - ch_Teki1_1_Rt1_3(Kazu0) - 2.7 * ch_Teki1_1_Rt1_4(Kazu0) + 50
					ch_Teki1_1_V40_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 24 - 35 - 66 + 50 + 20
					If Kazu1 >= 0 And Kazu1 <= 39 Then
						ch_Teki1_1_V40_Val0_0_0_dx(Kazu0, Kazu1) = 20
						ch_Teki1_1_V40_Val0_0_0_dy(Kazu0, Kazu1) = 20
					End If
				End If
				If Kazu0 >= 22 And Kazu0 <= 25 Then
					ch_Teki1_1_V40_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 110 + 120 - 87
					ch_Teki1_1_V40_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 225 + 120 + 16
					If Kazu1 >= 0 And Kazu1 <= 39 Then
						ch_Teki1_1_V40_Val0_0_0_dx(Kazu0, Kazu1) = 20
						ch_Teki1_1_V40_Val0_0_0_dy(Kazu0, Kazu1) = 20
					End If
				End If
				If Kazu0 >= 41 And Kazu0 <= 45 Then
					ch_Teki1_1_V40_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 - 4.6 * ch_Teki1_1_Rt1_2(Kazu0) + 20
					ch_Teki1_1_V40_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 74 + 70
					If Kazu1 >= 0 And Kazu1 <= 39 Then
						ch_Teki1_1_V40_Val0_0_0_dx(Kazu0, Kazu1) = 20
						ch_Teki1_1_V40_Val0_0_0_dy(Kazu0, Kazu1) = 20
					End If
				End If
				If Kazu0 >= 46 And Kazu0 <= 48 Then
					ch_Teki1_1_V40_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 - 1.3 * ch_Teki1_1_Rt1_2(Kazu0) - 2.2 * ch_Teki1_1_Rt1_3(Kazu0) + 20
					ch_Teki1_1_V40_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 23 - 35 + 45
					If Kazu1 >= 0 And Kazu1 <= 39 Then
						ch_Teki1_1_V40_Val0_0_0_dx(Kazu0, Kazu1) = 20
						ch_Teki1_1_V40_Val0_0_0_dy(Kazu0, Kazu1) = 20
					End If
				End If
			End If
			' Slot n gets 3π/2 minus 9n degrees, so 40 slots in 9-degree steps cover the full
			' circle. At slot 10, dr = π and the bullet moves left.
			If Kazu1 >= 0 And Kazu1 <= 39 Then ch_Teki1_1_V40_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469 - (9 * Kazu1) * 3.141592653589793 / 180
			ch_Teki1_1_V40_Val0_0_0_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V40_Val0_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V40_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_V40_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V40_Val0_0_0_active(Kazu0, Kazu1) = 1
		End If
	End Sub
	Public Sub Put_Ptn_Teki1_1_V40_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
		' Slots 0 to 39 fire at counts 2 to 80, each launching the _0 slot together with its
		' paired _1 slot.
		If ch_Teki1_1_V40_Val0_0_0_cnt(Kazu0) = 2 + 2 * ie1 Then
			PutTeki1_1_V40_Val0_0_0(Kazu0, ie1)
			PutTeki1_1_V40_Val0_0_1(Kazu0, ie1)
		End If
	End Sub
	''' <summary>
	''' Counts and fires only on stages 4 and 5. It uses the same 2080 wrap for groups 54 and 55 and
	''' the 2090 pin for all other groups.
	''' </summary>
	Public Sub SetTeki1_1_V40_Val0_0_0(ByVal Kazu0 As Integer)
		Dim ie As Integer
		If m_Back_No = 4 Or m_Back_No = 5 Then
			ch_Teki1_1_V40_Val0_0_0_cnt(Kazu0) = ch_Teki1_1_V40_Val0_0_0_cnt(Kazu0) + 1
			For ie = 0 To 39
				Put_Ptn_Teki1_1_V40_Val0_0_0(Kazu0, ie)
			Next ie
			If Kazu0 = 54 Or Kazu0 = 55 Then
				If ch_Teki1_1_V40_Val0_0_0_cnt(Kazu0) >= 2080 Then ch_Teki1_1_V40_Val0_0_0_cnt(Kazu0) = 0
			Else
				If ch_Teki1_1_V40_Val0_0_0_cnt(Kazu0) >= 2080 Then ch_Teki1_1_V40_Val0_0_0_cnt(Kazu0) = 2090
			End If
		End If
	End Sub
	''' <summary>
	''' Steps the V40 _0 bullets with a 60-pixel margin on every edge and tests the same
	''' 10-pixel-wide hit box as the V36 moves.
	''' </summary>
	Public Sub MoveTeki1_1_V40_Val0_0_0()
		Dim i As Integer
		Dim j As Integer
		For i = 0 To ch_Teki1_1_MAX
			For j = 0 To 39
				If ch_Teki1_1_V40_Val0_0_0_active(i, j) = 1 Then
					ch_Teki1_1_V40_Val0_0_0_x(i, j) = ch_Teki1_1_V40_Val0_0_0_x(i, j) + CInt(ch_Teki1_1_V40_Val0_0_0_dx(i, j) * Cos(ch_Teki1_1_V40_Val0_0_0_dr(i, j)))
					ch_Teki1_1_V40_Val0_0_0_y(i, j) = ch_Teki1_1_V40_Val0_0_0_y(i, j) + CInt(ch_Teki1_1_V40_Val0_0_0_dy(i, j) * Sin(ch_Teki1_1_V40_Val0_0_0_dr(i, j)))
					If ch_Teki1_1_V40_Val0_0_0_x(i, j) <= -60 Or ch_Teki1_1_V40_Val0_0_0_x(i, j) >= m_Screen_Width + 60 Or ch_Teki1_1_V40_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_V40_Val0_0_0_y(i, j) >= m_Screen_Height + 60 Then
						ch_Teki1_1_V40_Val0_0_0_x(i, j) = m_Screen_Width + 2550
						ch_Teki1_1_V40_Val0_0_0_y(i, j) = CInt((m_Screen_Height - 10) / 2)
						ch_Teki1_1_V40_Val0_0_0_dx(i, j) = 0
						ch_Teki1_1_V40_Val0_0_0_dy(i, j) = 0
						ch_Teki1_1_V40_Val0_0_0_active(i, j) = 0
					End If
					If ch_Teki1_1_V40_Val0_0_0_x(i, j) > 0 Then
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
							If ch_Teki1_1_V40_Val0_0_0_x(i, j) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V40_Val0_0_0_x(i, j) + 5 <= ch_Jiki1_1_Px + 30 Then
								If ch_Teki1_1_V40_Val0_0_0_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V40_Val0_0_0_y(i, j) + 5 <= ch_Jiki1_1_Py + 70 Then
									ch_Jiki1_1_BonBon = 1
								End If
							End If
						End If
					End If
				End If
			Next j
		Next i
	End Sub
	''' <summary>
	''' Parks the V40 _1 slots and zeroes their counter, matching the _0 Init.
	''' </summary>
	Public Sub InitTeki1_1_V40_Val0_0_1()
		Dim jj As Integer
		Dim ii As Integer
		For jj = 0 To ch_Teki1_1_MAX
			For ii = 0 To 39
				ch_Teki1_1_V40_Val0_0_1_x(jj, ii) = m_Screen_Width + 2550
				ch_Teki1_1_V40_Val0_0_1_y(jj, ii) = CInt((m_Screen_Height - 10) / 2)
				ch_Teki1_1_V40_Val0_0_1_dx(jj, ii) = 0
				ch_Teki1_1_V40_Val0_0_1_dy(jj, ii) = 0
				ch_Teki1_1_V40_Val0_0_1_dr(jj, ii) = 0
				ch_Teki1_1_V40_Val0_0_1_drt(jj, ii) = 0
				ch_Teki1_1_V40_Val0_0_1_acnt(jj, ii) = 0
				ch_Teki1_1_V40_Val0_0_1_bonbon(jj, ii) = 0
				ch_Teki1_1_V40_Val0_0_1_bonbon_cnt(jj, ii) = 0
				ch_Teki1_1_V40_Val0_0_1_active(jj, ii) = 0
			Next ii
			ch_Teki1_1_V40_Val0_0_1_cnt(jj) = 0
		Next jj
	End Sub
End Class
