' Launches pairs of objects beside a parent at index Kazu0, timed by a per-parent counter. When
' m_Back_No is 3, 4 or 5, each call to SetTeki1_1_V2_C_Tw_Val1_0_0 advances that counter, and
' Put_Ptn_Teki1_1_V2_C_Tw_Val1_0_0 fills slot pair (i, 10+i) when the counter equals 5+5*i.
' PutTeki1_1_V2_C_Tw_Val1_0_0 sets a free slot's position from the parent's Px, Py and Rt values,
' chosen by stage and parent range, then sets its speeds and angle, clears its per-slot state and
' marks it active. Slots 0–9 are placed on one side of the parent and slots 10–19 are mirrored to
' the other.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	'速度X
	'速度Y
	'回転速度
	
	
	Public Sub PutTeki1_1_V2_C_Tw_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		
		' Only an inactive slot is filled, so a slot still active when its turn comes is skipped
		' until the next cycle. Kazu1 outside 0–19 gets no position or angle.
		If ch_Teki1_1_V2_C_Tw_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
			
			If m_Back_No = 3 Then
				If Kazu0 >= 19 And Kazu0 <= 21 Then
					If Kazu1 >= 0 And Kazu1 <= 9 Then
						ch_Teki1_1_V2_C_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(Kazu0) + 20
						ch_Teki1_1_V2_C_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 26 + 50
					End If
					If Kazu1 >= 10 And Kazu1 <= 19 Then
						ch_Teki1_1_V2_C_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(Kazu0) + 20
						ch_Teki1_1_V2_C_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 26 + 50
					End If
				End If
				' Sums to x = Px - 31 for the left slot and Px + 51 for the right slot, with y =
				' Py + 87 for both.
				If Kazu0 = 28 Then
					If Kazu1 >= 0 And Kazu1 <= 9 Then
						ch_Teki1_1_V2_C_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 65 - 41
						ch_Teki1_1_V2_C_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 48 + 140 + 5
					End If
					If Kazu1 >= 10 And Kazu1 <= 19 Then
						ch_Teki1_1_V2_C_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 65 + 41
						ch_Teki1_1_V2_C_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 48 + 140 + 5
					End If
				End If
				
				' Speeds and angle are written for every Kazu0 in this stage, including parents
				' that matched no range above. Those slots keep whatever x and y they already
				' hold.
				ch_Teki1_1_V2_C_Tw_Val1_0_0_dx(Kazu0, Kazu1) = 12
				ch_Teki1_1_V2_C_Tw_Val1_0_0_dy(Kazu0, Kazu1) = 12
				If Kazu1 >= 0 And Kazu1 <= 9 Then
					ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966#
				End If
				If Kazu1 >= 10 And Kazu1 <= 19 Then
					ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966#
				End If
			End If
			
			
			
			' Left x sums to Px - 98 - 0.3*Rt1_2 - 0.7*Rt1_3 - 7.6*Rt1_4 and right x to Px + 118
			' plus the same terms; y is Py - 35 for both.
			If m_Back_No = 4 Then
				If Kazu0 >= 15 And Kazu0 <= 18 Then
					If Kazu1 >= 0 And Kazu1 <= 9 Then
						ch_Teki1_1_V2_C_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 - 50 - 0.3 * ch_Teki1_1_Rt1_2(Kazu0) - 0.7 * ch_Teki1_1_Rt1_3(Kazu0) - 7.6 * ch_Teki1_1_Rt1_4(Kazu0) + 45 - 58
						ch_Teki1_1_V2_C_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 24 - 88 - 74 + 120 + 36
					End If
					If Kazu1 >= 10 And Kazu1 <= 19 Then
						ch_Teki1_1_V2_C_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 0.3 * ch_Teki1_1_Rt1_2(Kazu0) + 0.7 * ch_Teki1_1_Rt1_3(Kazu0) + 7.6 * ch_Teki1_1_Rt1_4(Kazu0) + 45 + 58
						ch_Teki1_1_V2_C_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 24 - 88 - 74 + 120 + 36
					End If
				End If
				
				ch_Teki1_1_V2_C_Tw_Val1_0_0_dx(Kazu0, Kazu1) = 12
				ch_Teki1_1_V2_C_Tw_Val1_0_0_dy(Kazu0, Kazu1) = 12
				If Kazu1 >= 0 And Kazu1 <= 9 Then
					' The two angles lie an equal 0.4363 rad either side of π/2, so the left and
					' right slots fan out symmetrically. This holds only for Kazu0 15–18, because
					' the later stage-4 blocks overwrite dr with π/2 for every other parent.
					ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(Kazu0, Kazu1) = 2.007128639793479#
				End If
				If Kazu1 >= 10 And Kazu1 <= 19 Then
					ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(Kazu0, Kazu1) = 1.1344640137963142#
				End If
			End If
			
			' For stage 4 this block and the next two run in order for every parent outside 15–18.
			' Each one rewrites dx, dy and dr to the same values, and only its own Kazu0 range
			' gets a position.
			If m_Back_No = 4 And Not (Kazu0 >= 15 And Kazu0 <= 18) Then
				If Kazu0 >= 22 And Kazu0 <= 25 Then
					If Kazu1 >= 0 And Kazu1 <= 9 Then
						ch_Teki1_1_V2_C_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 + 55 - 38
						ch_Teki1_1_V2_C_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 + 67 + 122
					End If
					If Kazu1 >= 10 And Kazu1 <= 19 Then
						ch_Teki1_1_V2_C_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 + 55 + 38
						ch_Teki1_1_V2_C_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 + 67 + 122
					End If
				End If
				ch_Teki1_1_V2_C_Tw_Val1_0_0_dx(Kazu0, Kazu1) = 12
				ch_Teki1_1_V2_C_Tw_Val1_0_0_dy(Kazu0, Kazu1) = 12
				If Kazu1 >= 0 And Kazu1 <= 9 Then
					ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966#
				End If
				If Kazu1 >= 10 And Kazu1 <= 19 Then
					ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966#
				End If
			End If
			
			
			
			If m_Back_No = 4 And Not (Kazu0 >= 15 And Kazu0 <= 18) Then
				If Kazu0 >= 41 And Kazu0 <= 45 Then
					If Kazu1 >= 0 And Kazu1 <= 9 Then
						ch_Teki1_1_V2_C_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 50 - 65 - 0.6 * ch_Teki1_1_Rt1_2(Kazu0) - 2.7 * ch_Teki1_1_Rt1_3(Kazu0) + 60
						ch_Teki1_1_V2_C_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 32 - 123 + 260 + 12
					End If
					If Kazu1 >= 10 And Kazu1 <= 19 Then
						ch_Teki1_1_V2_C_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 50 + 65 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 2.7 * ch_Teki1_1_Rt1_3(Kazu0) + 60
						ch_Teki1_1_V2_C_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 32 - 123 + 260 + 12
					End If
				End If
				ch_Teki1_1_V2_C_Tw_Val1_0_0_dx(Kazu0, Kazu1) = 12
				ch_Teki1_1_V2_C_Tw_Val1_0_0_dy(Kazu0, Kazu1) = 12
				If Kazu1 >= 0 And Kazu1 <= 9 Then
					ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966#
				End If
				If Kazu1 >= 10 And Kazu1 <= 19 Then
					ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966#
				End If
			End If
			
			
			
			
			If m_Back_No = 4 And Not (Kazu0 >= 15 And Kazu0 <= 18) Then
				If Kazu0 >= 46 And Kazu0 <= 48 Then
					If Kazu1 >= 0 And Kazu1 <= 9 Then
						ch_Teki1_1_V2_C_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 30 - 1.6 * ch_Teki1_1_Rt1_2(Kazu0) - 4.5 * ch_Teki1_1_Rt1_3(Kazu0) - 3.7 * ch_Teki1_1_Rt1_4(Kazu0) - 0.5 * ch_Teki1_1_Rt1_4(Kazu0) + 25
						ch_Teki1_1_V2_C_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 38 - 37 + 42 + 19 + 300
					End If
					If Kazu1 >= 10 And Kazu1 <= 19 Then
						ch_Teki1_1_V2_C_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + 1.6 * ch_Teki1_1_Rt1_2(Kazu0) + 4.5 * ch_Teki1_1_Rt1_3(Kazu0) + 3.7 * ch_Teki1_1_Rt1_4(Kazu0) + 0.5 * ch_Teki1_1_Rt1_4(Kazu0) + 25
						ch_Teki1_1_V2_C_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 38 - 37 + 42 + 19 + 300
					End If
				End If
				ch_Teki1_1_V2_C_Tw_Val1_0_0_dx(Kazu0, Kazu1) = 12
				ch_Teki1_1_V2_C_Tw_Val1_0_0_dy(Kazu0, Kazu1) = 12
				If Kazu1 >= 0 And Kazu1 <= 9 Then
					ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966#
				End If
				If Kazu1 >= 10 And Kazu1 <= 19 Then
					ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966#
				End If
			End If
			
			' Stage 5 sets positions for four separate parent ranges in one block. All of them
			' share the common speeds and π/2 angle below.
			If m_Back_No = 5 Then
				If Kazu0 >= 15 And Kazu0 <= 18 Then
					If Kazu1 >= 0 And Kazu1 <= 9 Then
						ch_Teki1_1_V2_C_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 95 + 105 - 59
						' Here the parent's Rt1_2 value moves the spawn point vertically (-4 per
						' unit) instead of widening it sideways.
						ch_Teki1_1_V2_C_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 190 + 40 - 4 * ch_Teki1_1_Rt1_2(Kazu0) + 170
					End If
					If Kazu1 >= 10 And Kazu1 <= 19 Then
						ch_Teki1_1_V2_C_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 95 + 105 + 59
						ch_Teki1_1_V2_C_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 190 + 40 - 4 * ch_Teki1_1_Rt1_2(Kazu0) + 170
					End If
				End If
				
				If Kazu0 >= 19 And Kazu0 <= 21 Then
					If Kazu1 >= 0 And Kazu1 <= 9 Then
						ch_Teki1_1_V2_C_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 - 0.6 * ch_Teki1_1_Rt1_2(Kazu0) - 1 * ch_Teki1_1_Rt1_3(Kazu0) - 5.8 * ch_Teki1_1_Rt1_4(Kazu0) + 20
						ch_Teki1_1_V2_C_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 24 - 35 - 6 + 116
					End If
					If Kazu1 >= 10 And Kazu1 <= 19 Then
						ch_Teki1_1_V2_C_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 1 * ch_Teki1_1_Rt1_3(Kazu0) + 5.8 * ch_Teki1_1_Rt1_4(Kazu0) + 20
						ch_Teki1_1_V2_C_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 24 - 35 - 6 + 116
					End If
				End If
				If Kazu0 >= 41 And Kazu0 <= 45 Then
					If Kazu1 >= 0 And Kazu1 <= 9 Then
						ch_Teki1_1_V2_C_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 5 + 15 - 20
						ch_Teki1_1_V2_C_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 + 60
					End If
					If Kazu1 >= 10 And Kazu1 <= 19 Then
						ch_Teki1_1_V2_C_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 5 + 15 + 20
						ch_Teki1_1_V2_C_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 + 60
					End If
				End If
				If Kazu0 >= 46 And Kazu0 <= 48 Then
					If Kazu1 >= 0 And Kazu1 <= 9 Then
						ch_Teki1_1_V2_C_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 - 1.3 * ch_Teki1_1_Rt1_2(Kazu0) - 2.2 * ch_Teki1_1_Rt1_3(Kazu0) + 20
						ch_Teki1_1_V2_C_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 23 - 35 + 110
					End If
					If Kazu1 >= 10 And Kazu1 <= 19 Then
						ch_Teki1_1_V2_C_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 + 1.3 * ch_Teki1_1_Rt1_2(Kazu0) + 2.2 * ch_Teki1_1_Rt1_3(Kazu0) + 20
						ch_Teki1_1_V2_C_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 23 - 35 + 110
					End If
				End If
				
				
				
				ch_Teki1_1_V2_C_Tw_Val1_0_0_dx(Kazu0, Kazu1) = 12
				ch_Teki1_1_V2_C_Tw_Val1_0_0_dy(Kazu0, Kazu1) = 12
				If Kazu1 >= 0 And Kazu1 <= 9 Then
					ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966#
				End If
				If Kazu1 >= 10 And Kazu1 <= 19 Then
					ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966#
				End If
				
			End If
			
			
			' Per-slot state is reset on every spawn so a reused slot does not carry over counts
			' from its previous use.
			ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(Kazu0, Kazu1) = 0
			
			ch_Teki1_1_V2_C_Tw_Val1_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(Kazu0, Kazu1) = 1
			
			
			ch_Teki1_1_V2_C_Tw_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_V2_C_Tw_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			
			' Set last, after every other field, so the slot is counted as active only once its
			' values are written.
			ch_Teki1_1_V2_C_Tw_Val1_0_0_active(Kazu0, Kazu1) = 1
			
		End If
		
	End Sub
	''' <summary>
	''' ie1 picks a slot pair, ie1 on one side and 10+ie1 mirrored on the other. Only the exact
	''' counter value 5 + 5*ie1 spawns them, so counter 20 gives ie1 = 3 and fills slots 3 and 13.
	''' </summary>
	Public Sub Put_Ptn_Teki1_1_V2_C_Tw_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
		
		' With ie1 between 0 and 9, spawns happen at counts 5, 10, … 50. Counts 51–300 spawn
		' nothing.
		If ch_Teki1_1_V2_C_Tw_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
			Call PutTeki1_1_V2_C_Tw_Val1_0_0(Kazu0, ie1)
			Call PutTeki1_1_V2_C_Tw_Val1_0_0(Kazu0, 10 + ie1)
		End If
		
	End Sub
	''' <summary>
	''' Intended to run once per update for each parent index. Outside stages 3–5 the counter is
	''' left unchanged and nothing spawns.
	''' </summary>
	Public Sub SetTeki1_1_V2_C_Tw_Val1_0_0(ByVal Kazu0 As Integer)
		
		If m_Back_No = 3 Or m_Back_No = 4 Or m_Back_No = 5 Then
			
			' The counter is advanced before the checks, so a freshly zeroed counter first reads 1
			' and the first pair appears on the fifth call.
			ch_Teki1_1_V2_C_Tw_Val1_0_0_cnt(Kazu0) = ch_Teki1_1_V2_C_Tw_Val1_0_0_cnt(Kazu0) + 1
			
			Dim i1 As Integer
			
			' All ten pair indices are checked each call. At most one can match, because each
			' expects a different counter value.
			For i1 = 0 To 9
				
				Call Put_Ptn_Teki1_1_V2_C_Tw_Val1_0_0(Kazu0, i1)
				
			Next 
			
			' Both branches reset at 300. When the counter reaches 300 it returns to 0, so the
			' next call reads 1 and the ten-pair volley repeats every 300 calls.
			If Kazu0 = 54 Or Kazu0 = 55 Then
				If ch_Teki1_1_V2_C_Tw_Val1_0_0_cnt(Kazu0) >= 300 Then
					ch_Teki1_1_V2_C_Tw_Val1_0_0_cnt(Kazu0) = 0
				End If
			Else
				If ch_Teki1_1_V2_C_Tw_Val1_0_0_cnt(Kazu0) >= 300 Then
					ch_Teki1_1_V2_C_Tw_Val1_0_0_cnt(Kazu0) = 0
				End If
			End If
			
		End If
		
	End Sub
End Class
