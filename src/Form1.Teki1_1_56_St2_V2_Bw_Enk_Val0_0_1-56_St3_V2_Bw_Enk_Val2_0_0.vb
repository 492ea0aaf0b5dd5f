' Runs pooled enemy bullets for several patterns anchored to entry 56 of the ch_Teki1_1 arrays.
' Each pattern keeps 20 slots in parallel arrays (position, step sizes, heading dr, tick counter
' drt, active flag), and slots 0–9 mirror slots 10–19 left against right. Init parks every slot
' inactive and clears the pattern counter. Set advances that counter and, through Put_Ptn, calls
' Put at fixed counts to place slot pairs. Move then turns each active heading on a tick schedule,
' steps the bullet, culls it past a screen margin and raises ch_Jiki1_1_BonBon on contact with the
' player box.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Pattern counter for the Bw Val1_0_0 bullets; Set raises it once per call and wraps it at
	''' 180, and Put_Ptn spawns when it equals 10, 20 … 100.
	''' </summary>
	Public ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_cnt As Integer
	''' <summary>
	''' Pattern counter for the Tw Val0_0_0 bullets, with the same 180-call cycle and spawn counts
	''' as the counter above.
	''' </summary>
	Public ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_cnt As Integer
	
	Public Sub MoveTeki1_1_56_St2_V2_Bw_Enk_Val0_0_1()
		Dim i As Integer
		For i = 0 To 19
			If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_active(i) = 1 Then
				' drt counts ticks since the last reset, so the first tick after activation or
				' reset is 1 and selects the first turning phase below.
				ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_drt(i) += 1
				
				' Slots 0–9 turn clockwise in dr and slots 10–19 turn by the same amounts
				' counter-clockwise, so the two halves trace mirrored paths.
				If i >= 0 And i <= 9 Then
					If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_drt(i) >= 1 And ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_drt(i) <= 40 Then
						' For ticks 1–40 the heading drops 0.0785 rad per tick, 3.14 rad (a half
						' turn) in all, before the slower phase starts.
						ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dr(i) -= 0.07853981633974483
					End If
					' Ticks 41–300 turn 0.01745 rad (one degree) per tick, 260 degrees in total.
					If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_drt(i) >= 41 And ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_drt(i) <= 300 Then
						ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dr(i) -= 0.017453292519943295
					End If
					' At tick 301 dr is left unchanged and drt returns to 0, so the next tick
					' restarts the 40-tick fast turn from the current heading.
					If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_drt(i) >= 301 Then
						ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_drt(i) = 0
					End If

				End If
				If i >= 10 And i <= 19 Then
					If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_drt(i) >= 1 And ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_drt(i) <= 40 Then
						ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dr(i) += 0.07853981633974483
					End If
					If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_drt(i) >= 41 And ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_drt(i) <= 300 Then
						ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dr(i) += 0.017453292519943295
					End If
					If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_drt(i) >= 301 Then
						ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_drt(i) = 0
					End If
				End If
				
				' CInt rounds each step to a whole pixel, so headings near a right angle can give
				' zero movement on one axis; dx 8 with cos(1.5708) yields 0.
				ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_x(i) += CInt(ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dx(i) * Math.Cos(ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dr(i)))
				ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_y(i) += CInt(ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dy(i) * Math.Sin(ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dr(i)))
				' The x margin is 260 pixels here, wider than the 60-pixel margin the other
				' patterns use, while y keeps 60.
				If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_x(i) <= -260 Or ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_x(i) >= m_Screen_Width + 260 Or ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_y(i) <= -60 Or ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_y(i) >= m_Screen_Height + 60 Then
					' Parking at Screen_Width + 2550 puts the bullet far to the right of the
					' player box; dr and drt stay unchanged and only dx, dy and the active flag
					' are cleared.
					ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_x(i) = m_Screen_Width + 2550
					ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_y(i) = (m_Screen_Height - 10) / 2
					ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dx(i) = 0
					ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dy(i) = 0
					ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_active(i) = 0
				End If
				' A bullet culled on this same tick still reaches this test, but at its parked x
				' it cannot fall inside the player box.
				If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_x(i) > 0 Then
					If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
						' The hit test uses the bullet point (x+5, y+5) against a 10-pixel-wide,
						' 40-pixel-tall box at Px+20..Px+30, Py+30..Py+70; a hit only sets the
						' flag and leaves the bullet active.
						If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_x(i) + 5 <= ch_Jiki1_1_Px + 30 Then
							If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_y(i) + 5 <= ch_Jiki1_1_Py + 70 Then
								ch_Jiki1_1_BonBon = 1
							End If
						End If
					End If
				End If
				
			End If
		Next 
	End Sub
	''' <summary>
	''' Leaves all 20 slots inactive and parked with every counter at zero, so any later Put call
	''' can claim any slot.
	''' </summary>
	Public Sub InitTeki1_1_56_St3_V2_Tw_Enk_Val0_0_0()
		Dim i As Integer
		For i = 0 To 19
			ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_x(i) = m_Screen_Width + 2550
			ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_y(i) = (m_Screen_Height - 10) / 2
			ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_dx(i) = 0
			ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_dy(i) = 0
			ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_dr(i) = 0
			ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_drt(i) = 0
			ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_acnt(i) = 0
			
			ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_bonbon(i) = 0
			ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_bonbon_cnt(i) = 0
			
			ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_active(i) = 0
		Next 
		
		ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_cnt = 0
		
	End Sub
	''' <summary>
	''' Kazu1 picks the slot: 0–9 spawn on the left of entry 56 and 10–19 on the right; an already
	''' active slot is left untouched, so that spawn is lost.
	''' </summary>
	Public Sub PutTeki1_1_56_St3_V2_Tw_Enk_Val0_0_0(ByVal Kazu1 As Integer)
		
		If ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_active(Kazu1) = 0 Then
			If Kazu1 >= 0 And Kazu1 <= 9 Then
				' The left and right x formulas are symmetric about Px(56)+10, each side offset by
				' 25 plus the scaled Rt1_2, Rt1_3 and Rt1_4 terms.
				ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(56) - 3.3 * ch_Teki1_1_Rt1_3(56) - 3.3 * ch_Teki1_1_Rt1_4(56) + 20
				' The constants reduce to Py(56)+68 for both halves.
				ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 22 - 28 + 28 + 100
				
				
				ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
				ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
				' A heading of π/2 gives cos 0 and sin 1, so the first steps change only y, by +8
				' per tick.
				ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_dr(Kazu1) = 1.5707963267948966
			End If
			If Kazu1 >= 10 And Kazu1 <= 19 Then
				ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(56) + 3.3 * ch_Teki1_1_Rt1_3(56) + 3.3 * ch_Teki1_1_Rt1_4(56) + 20
				ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 22 - 28 + 28 + 100
				
				
				ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
				ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
				ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_dr(Kazu1) = 1.5707963267948966
			End If
			
			' Restarting drt at 0 makes Move begin the turn schedule from its first tick for the
			' new bullet.
			ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_drt(Kazu1) = 0
			ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_acnt(Kazu1) = 0
			
			
			ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_bonbon(Kazu1) = 0
			ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_bonbon_cnt(Kazu1) = 0
			
			
			ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_active(Kazu1) = 1
			
		End If
		
	End Sub
	''' <summary>
	''' ie1 ranges 0–9 from Set; at count 10+10·ie1 it spawns the mirrored pair ie1 and ie1+10, so
	''' count 10 fills slots 0 and 10 and count 100 fills slots 9 and 19.
	''' </summary>
	Public Sub Put_Ptn_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0(ByVal ie1 As Integer)
		If ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_cnt = 10 + 10 * ie1 Then
			PutTeki1_1_56_St3_V2_Tw_Enk_Val0_0_0(0 + ie1)
			PutTeki1_1_56_St3_V2_Tw_Enk_Val0_0_0(10 + ie1)
		End If
	End Sub
	Public Sub SetTeki1_1_56_St3_V2_Tw_Enk_Val0_0_0()
		Dim i As Integer
		
		' With any other m_Back_No the counter stops advancing and no bullets spawn until the
		' value returns to 3.
		If m_Back_No <> 3 Then Exit Sub
		
		ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_cnt += 1

		' All ten pattern checks run every call, but at most one matches the current count.
		For i = 0 To 9
			Put_Ptn_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0(i)
		Next i
		
		' The wrap makes a 180-call cycle: spawns happen on counts 10–100 and the remaining calls
		' up to 180 spawn nothing.
		If ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_cnt >= 180 Then ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_cnt = 0
		
	End Sub
	Public Sub MoveTeki1_1_56_St3_V2_Tw_Enk_Val0_0_0()
		Dim i As Integer
		For i = 0 To 19
			If ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_active(i) = 1 Then
				ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_drt(i) += 1
				
				If i >= 0 And i <= 9 Then
					' Each tick from 1 to 200 adds 0.0297 rad; by tick 3 dr is about 1.660, 8·cos
					' gives −0.71 and CInt gives −1, so slots 0–9 start drifting to smaller x.
					If ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_drt(i) <= 200 Then
						ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_dr(i) += 0.029670597283903602
					End If
					
					
					
					' After 200 ticks the heading has moved about 5.93 rad; tick 201 resets drt
					' and the next 200-tick turn continues from that heading.
					If ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_drt(i) >= 201 Then
						ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_drt(i) = 0
					End If
					
				End If
				' Slots 10–19 subtract the same amount, so they curve toward larger x instead.
				If i >= 10 And i <= 19 Then
					If ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_drt(i) <= 200 Then
						ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_dr(i) -= 0.029670597283903602
					End If
					
					
					If ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_drt(i) >= 201 Then
						ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_drt(i) = 0
					End If
				End If
				
				ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_x(i) += CInt(ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_dx(i) * Math.Cos(ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_dr(i)))
				ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_y(i) += CInt(ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_dy(i) * Math.Sin(ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_dr(i)))
				' Bullets leaving the screen by more than 60 pixels on any side are parked and
				' deactivated, which frees the slot for the next Put.
				If ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_x(i) <= -60 Or ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_x(i) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_y(i) <= -60 Or ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_y(i) >= m_Screen_Height + 60 Then
					ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_x(i) = m_Screen_Width + 2550
					ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_y(i) = (m_Screen_Height - 10) / 2
					ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_dx(i) = 0
					ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_dy(i) = 0
					
					ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_active(i) = 0
				End If
				If ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_x(i) > 0 Then
					If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
						If ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_x(i) + 5 <= ch_Jiki1_1_Px + 30 Then
							If ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_y(i) + 5 <= ch_Jiki1_1_Py + 70 Then
								ch_Jiki1_1_BonBon = 1
							End If
						End If
					End If
				End If
			End If
		Next 
	End Sub
	''' <summary>
	''' Same reset as the Tw init, applied to the Bw Val1_0_0 arrays and their counter.
	''' </summary>
	Public Sub InitTeki1_1_56_St3_V2_Bw_Enk_Val1_0_0()
		Dim i As Integer
		For i = 0 To 19
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_x(i) = m_Screen_Width + 2550
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_y(i) = (m_Screen_Height - 10) / 2
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dx(i) = 0
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dy(i) = 0
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dr(i) = 0
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_drt(i) = 0
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_acnt(i) = 0
			
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_bonbon(i) = 0
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_bonbon_cnt(i) = 0
			
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_active(i) = 0
		Next 
		
		ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_cnt = 0
		
	End Sub
	''' <summary>
	''' Spawns the Bw Val1_0_0 bullet into slot Kazu1 only if that slot is inactive, using the same
	''' left and right slot split as the Tw pattern.
	''' </summary>
	Public Sub PutTeki1_1_56_St3_V2_Bw_Enk_Val1_0_0(ByVal Kazu1 As Integer)
		
		If ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_active(Kazu1) = 0 Then
			If Kazu1 >= 0 And Kazu1 <= 9 Then
				' Both x formulas are symmetric about Px(56)+10, offset by 55 plus the scaled
				' Rt1_2 and Rt1_3 terms.
				ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(56) - 1.2 * ch_Teki1_1_Rt1_3(56) + 20 - 30
				' Spawn y works out to Py(56)−114, above entry 56 rather than below it as in the
				' Tw pattern.
				ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 22 - 82
				
				ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dx(Kazu1) = 8
				ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dy(Kazu1) = 8
				' A heading of 3π/2 gives sin −1, so these bullets start moving toward smaller y
				' at 8 per tick.
				ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dr(Kazu1) = 4.71238898038469
			End If
			If Kazu1 >= 10 And Kazu1 <= 19 Then
				ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(56) + 1.2 * ch_Teki1_1_Rt1_3(56) + 20 + 30
				ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 22 - 82
				
				ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dx(Kazu1) = 8
				ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dy(Kazu1) = 8
				ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dr(Kazu1) = 4.71238898038469
			End If
			
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_drt(Kazu1) = 0
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_acnt(Kazu1) = 0
			
			
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_bonbon(Kazu1) = 0
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_bonbon_cnt(Kazu1) = 0
			
			
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_active(Kazu1) = 1
			
		End If
		
	End Sub
	Public Sub Put_Ptn_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0(ByVal ie1 As Integer)
		If ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_cnt = 10 + 10 * ie1 Then
			PutTeki1_1_56_St3_V2_Bw_Enk_Val1_0_0(0 + ie1)
			PutTeki1_1_56_St3_V2_Bw_Enk_Val1_0_0(10 + ie1)
		End If
	End Sub
	''' <summary>
	''' Same counter cycle as the Tw Set: runs only while m_Back_No is 3, spawns pairs at counts
	''' 10–100 and wraps at 180.
	''' </summary>
	Public Sub SetTeki1_1_56_St3_V2_Bw_Enk_Val1_0_0()
		Dim i As Integer
		
		If m_Back_No <> 3 Then Exit Sub
		
		ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_cnt += 1

		For i = 0 To 9
			Put_Ptn_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0(i)
		Next i
		
		If ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_cnt >= 180 Then ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_cnt = 0
		
	End Sub
	Public Sub MoveTeki1_1_56_St3_V2_Bw_Enk_Val1_0_0()
		Dim i As Integer
		For i = 0 To 19
			If ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_active(i) = 1 Then
				ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_drt(i) += 1
				
				If i >= 0 And i <= 9 Then
					' Ticks 1–5 pin dr to 3π/2, so after every 200-tick cycle the bullet snaps
					' back to a straight run toward smaller y.
					If ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_drt(i) >= 1 And ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_drt(i) <= 5 Then
						ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dr(i) = 4.71238898038469
					End If
					
					' Ticks 6–35 turn 0.1047 rad (six degrees) per tick, 180 degrees in all,
					' reversing the bullet's vertical travel.
					If ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_drt(i) >= 6 And ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_drt(i) <= 35 Then
						
						ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dr(i) -= 0.10471975511965977
					End If
					' Ticks 36–200 turn one degree per tick, 165 degrees in total.
					If ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_drt(i) >= 36 And ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_drt(i) <= 200 Then
						ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dr(i) -= 0.017453292519943295
					End If
					' Resetting at tick 201 makes the next tick fall in the 1–5 range again, which
					' resets the heading.
					If ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_drt(i) >= 201 Then
						ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_drt(i) = 0
					End If
				End If
				' Slots 10–19 use the same schedule with the turns reversed in sign.
				If i >= 10 And i <= 19 Then
					If ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_drt(i) >= 1 And ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_drt(i) <= 5 Then
						ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dr(i) = 4.71238898038469
					End If
					
					If ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_drt(i) >= 6 And ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_drt(i) <= 35 Then
						ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dr(i) += 0.10471975511965977
					End If
					
					If ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_drt(i) >= 36 And ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_drt(i) <= 200 Then
						ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dr(i) += 0.017453292519943295
					End If
					
					If ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_drt(i) >= 201 Then
						ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_drt(i) = 0
					End If
				End If
				
				ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_x(i) += CInt(ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dx(i) * Math.Cos(ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dr(i)))
				ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_y(i) += CInt(ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dy(i) * Math.Sin(ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dr(i)))
				' The top margin is −160 here, against −60 on the other sides.
				If ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_x(i) <= -60 Or ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_x(i) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_y(i) <= -160 Or ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_y(i) >= m_Screen_Height + 60 Then
					ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_x(i) = m_Screen_Width + 2550
					ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_y(i) = (m_Screen_Height - 10) / 2
					ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dx(i) = 0
					ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dy(i) = 0
					
					ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_active(i) = 0
				End If
				If ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_x(i) > 0 Then
					If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
						If ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_x(i) + 5 <= ch_Jiki1_1_Px + 30 Then
							If ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_y(i) + 5 <= ch_Jiki1_1_Py + 70 Then
								ch_Jiki1_1_BonBon = 1
							End If
						End If
					End If
				End If
			End If
		Next 
	End Sub
	''' <summary>
	''' Same reset as the other inits, applied to the Bw Val2_0_0 arrays.
	''' </summary>
	Public Sub InitTeki1_1_56_St3_V2_Bw_Enk_Val2_0_0()
		Dim i As Integer
		For i = 0 To 19
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_x(i) = m_Screen_Width + 2550
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_y(i) = (m_Screen_Height - 10) / 2
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dx(i) = 0
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dy(i) = 0
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dr(i) = 0
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_drt(i) = 0
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_acnt(i) = 0
			
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_bonbon(i) = 0
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_bonbon_cnt(i) = 0
			
			ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_active(i) = 0
		Next 
		
		' Zeroing this counter restarts that pattern's spawn cycle from its beginning.
		ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_cnt = 0
		
	End Sub
End Class
