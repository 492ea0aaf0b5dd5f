' Enemy shot patterns kept in Form-level arrays indexed by enemy (Kazu0) and slot (Kazu1). The Set
' routines run once per call for an enemy: they advance that enemy's counter and, at fixed counts
' chosen by m_Back_No, call the Put routines, which switch on inactive slots with a start
' position, speed and angle. The Move routines step every active slot along its angle, recycle
' slots that leave the screen margins, and set ch_Jiki1_1_BonBon to 1 when a shot's point falls
' inside a box offset from ch_Jiki1_1_Px/Py. The Init routines must run before Set and Move,
' because they park every slot and zero the counters the schedules compare against.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	'Êìë
	'Êìë
	'Êìë
	'Êìë
	'ÑÍÀ
	'ÑÍÀ
	'ÑÍÀ
	'ÑÍÀ
	'ï`âÊÉJÉEÉìÉ^
	''' <summary>
	''' Advances enemy Kazu0's counter by one per call and fires preset slot numbers at fixed counts
	''' that depend on m_Back_No. On stages outside 1 to 7 the counter only counts.
	''' </summary>
	Sub SetTeki1_1_V_Val1_1_0(ByVal Kazu0 As Integer)
		' The counter advances on every call, whatever the stage, so the trigger counts below
		' measure calls since the counter was last reset.
		ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) = ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) + 1
		If m_Back_No = 1 Then
			If ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) = 2 Then
				' On stage 1 only slot 2 is fired, on the second call of each counter cycle.
				If m_Back_No = 1 Then PutTeki1_1_V_Val1_1_0(Kazu0, 2)
			End If
		End If
		If m_Back_No = 2 Then
			' Stage 2 fires two volleys: slots 5 and 10 at count 10, then slots 6 and 11 at count
			' 15.
			If ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) = 10 Then
				PutTeki1_1_V_Val1_1_0(Kazu0, 5)
				PutTeki1_1_V_Val1_1_0(Kazu0, 10)
			End If
			If ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) = 15 Then
				PutTeki1_1_V_Val1_1_0(Kazu0, 6)
				PutTeki1_1_V_Val1_1_0(Kazu0, 11)
			End If
		End If
		' Stages 3 to 5 fire the nine odd slots 15 to 31 together at count 15, giving one burst
		' per counter cycle.
		If m_Back_No = 3 Or m_Back_No = 4 Or m_Back_No = 5 Then
			If ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) = 15 Then
				PutTeki1_1_V_Val1_1_0(Kazu0, 15)
				PutTeki1_1_V_Val1_1_0(Kazu0, 17)
				PutTeki1_1_V_Val1_1_0(Kazu0, 19)
				PutTeki1_1_V_Val1_1_0(Kazu0, 21)
				PutTeki1_1_V_Val1_1_0(Kazu0, 23)
				PutTeki1_1_V_Val1_1_0(Kazu0, 25)
				PutTeki1_1_V_Val1_1_0(Kazu0, 27)
				PutTeki1_1_V_Val1_1_0(Kazu0, 29)
				PutTeki1_1_V_Val1_1_0(Kazu0, 31)
			End If
		End If
		' Stages 6 and 7 fire the eighteen consecutive slots 15 to 32 at once, also at count 15.
		If m_Back_No = 6 Or m_Back_No = 7 Then
			If ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) = 15 Then
				PutTeki1_1_V_Val1_1_0(Kazu0, 15)
				PutTeki1_1_V_Val1_1_0(Kazu0, 16)
				PutTeki1_1_V_Val1_1_0(Kazu0, 17)
				PutTeki1_1_V_Val1_1_0(Kazu0, 18)
				PutTeki1_1_V_Val1_1_0(Kazu0, 19)
				PutTeki1_1_V_Val1_1_0(Kazu0, 20)
				PutTeki1_1_V_Val1_1_0(Kazu0, 21)
				PutTeki1_1_V_Val1_1_0(Kazu0, 22)
				PutTeki1_1_V_Val1_1_0(Kazu0, 23)
				PutTeki1_1_V_Val1_1_0(Kazu0, 24)
				PutTeki1_1_V_Val1_1_0(Kazu0, 25)
				PutTeki1_1_V_Val1_1_0(Kazu0, 26)
				PutTeki1_1_V_Val1_1_0(Kazu0, 27)
				PutTeki1_1_V_Val1_1_0(Kazu0, 28)
				PutTeki1_1_V_Val1_1_0(Kazu0, 29)
				PutTeki1_1_V_Val1_1_0(Kazu0, 30)
				PutTeki1_1_V_Val1_1_0(Kazu0, 31)
				PutTeki1_1_V_Val1_1_0(Kazu0, 32)
			End If
		End If
		If ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) = 15 * 11 + 1 Then
		End If
		' Enemies 54 and 55 wrap to 0 at 2080, so their schedule repeats. Every other enemy is
		' pinned at 2090: the next call makes it 2091, which is again at least 2080 and is set
		' back to 2090. All trigger counts are 15 or less, so those enemies never fire again until
		' something else resets the counter.
		If Kazu0 = 54 Or Kazu0 = 55 Then
			If ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) >= 2080 Then
				ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) = 0
			End If
		Else
			If ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) >= 2080 Then
				ch_Teki1_1_V_Val1_1_0_cnt(Kazu0) = 2080 + 10 * 1
			End If
		End If
	End Sub
	''' <summary>
	''' Steps each active slot of every enemy once per call, then tests it against the ch_Jiki1_1
	''' box.
	''' </summary>
	Sub MoveTeki1_1_V_Val1_1_0()
		For Kazu_0 As Integer = 0 To ch_Teki1_1_MAX
			For Kazu_1 As Integer = 0 To ch_Teki1_1_V_Val1_1_0_MAX
				If ch_Teki1_1_V_Val1_1_0_active(Kazu_0, Kazu_1) = 1 Then
					' The step is speed times cosine for x and speed times sine for y, and CInt
					' rounds to the nearest integer. For example, dx = 10 and dr = π + 0.1 give 10
					' × −0.995 = −9.95, which rounds to −10, a leftward step.
					ch_Teki1_1_V_Val1_1_0_x(Kazu_0, Kazu_1) = ch_Teki1_1_V_Val1_1_0_x(Kazu_0, Kazu_1) + CInt(ch_Teki1_1_V_Val1_1_0_dx(Kazu_0, Kazu_1) * Math.Cos(ch_Teki1_1_V_Val1_1_0_dr(Kazu_0, Kazu_1)))
					ch_Teki1_1_V_Val1_1_0_y(Kazu_0, Kazu_1) = ch_Teki1_1_V_Val1_1_0_y(Kazu_0, Kazu_1) + CInt(ch_Teki1_1_V_Val1_1_0_dy(Kazu_0, Kazu_1) * Math.Sin(ch_Teki1_1_V_Val1_1_0_dr(Kazu_0, Kazu_1)))
					' The left margin is -130 while the right margin is only 30. A bullet beyond
					' these bounds is parked at x = m_Screen_Width + 2550 and half height, then made
					' inactive so its slot can be reused. The hit test below still runs on this
					' same pass.
					If ch_Teki1_1_V_Val1_1_0_x(Kazu_0, Kazu_1) <= -130 Or ch_Teki1_1_V_Val1_1_0_x(Kazu_0, Kazu_1) >= m_Screen_Width + 30 Or ch_Teki1_1_V_Val1_1_0_y(Kazu_0, Kazu_1) <= -60 Or ch_Teki1_1_V_Val1_1_0_y(Kazu_0, Kazu_1) >= m_Screen_Height + 60 Then
						ch_Teki1_1_V_Val1_1_0_x(Kazu_0, Kazu_1) = m_Screen_Width + 255 * 10
						' (m_Screen_Height - 10) / 2 is floating division. With Option Strict Off the result
						' is rounded back to Integer on assignment.
						ch_Teki1_1_V_Val1_1_0_y(Kazu_0, Kazu_1) = (m_Screen_Height - 10) / 2
						ch_Teki1_1_V_Val1_1_0_dx(Kazu_0, Kazu_1) = 0
						ch_Teki1_1_V_Val1_1_0_dy(Kazu_0, Kazu_1) = 0
						ch_Teki1_1_V_Val1_1_0_active(Kazu_0, Kazu_1) = 0
					End If
					' Only positions right of x = 0 are tested. The outer condition uses Or, so
					' the test runs while ch_Jiki1_1_Active is 1 even after BonBon is already set.
					If ch_Teki1_1_V_Val1_1_0_x(Kazu_0, Kazu_1) > 0 Then
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
							' The shot's point is taken as (x + 5, y + 5). It must lie between Px
							' + 20 and Px + 50 across and between Py + 30 and Py + 70 down. With
							' Px = 100, x from 115 to 145 passes.
							If ch_Teki1_1_V_Val1_1_0_x(Kazu_0, Kazu_1) + 5 >= ch_Jiki1_1_Px + 10 * 2 And ch_Teki1_1_V_Val1_1_0_x(Kazu_0, Kazu_1) + 5 <= ch_Jiki1_1_Px + 10 * 5 Then
								If ch_Teki1_1_V_Val1_1_0_y(Kazu_0, Kazu_1) + 5 >= ch_Jiki1_1_Py + 10 * 3 And ch_Teki1_1_V_Val1_1_0_y(Kazu_0, Kazu_1) + 5 <= ch_Jiki1_1_Py + 10 * 7 Then
									' Only the flag is set. The shot stays active, so it can match
									' again on later calls.
									ch_Jiki1_1_BonBon = 1
								End If
							End If
						End If
					End If
				End If
			Next
		Next
	End Sub
	'ï`âÊÉJÉEÉìÉ^
	''' <summary>
	''' Parks all 30 slots of every enemy off the right edge, clears their state and zeroes each
	''' counter. The arrays must already be sized to at least (ch_Teki1_1_MAX, 29).
	''' </summary>
	Sub InitTeki1_1_V3_Val0_0_0()
		For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
			For Kazu1 As Integer = 0 To 30 - 1
				' The parked x is far past the right margin, so an inactive slot sits off screen
				' until a Put routine reuses it.
				ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = m_Screen_Width + 255 * 10
				ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = (m_Screen_Height - 10) / 2
				ch_Teki1_1_V3_Val0_0_0_dx(Kazu0, Kazu1) = 0
				ch_Teki1_1_V3_Val0_0_0_dy(Kazu0, Kazu1) = 0
				ch_Teki1_1_V3_Val0_0_0_dr(Kazu0, Kazu1) = 0
				ch_Teki1_1_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
				ch_Teki1_1_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
				ch_Teki1_1_V3_Val0_0_0_stf(Kazu0, Kazu1) = 0
				ch_Teki1_1_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
				ch_Teki1_1_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
				ch_Teki1_1_V3_Val0_0_0_active(Kazu0, Kazu1) = 0
			Next
			' The counter starts at zero, so SetTeki1_1_V3_Val0_0_0 reaches its first trigger
			' count of 5 on its fifth call.
			ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) = 0
		Next
	End Sub
	''' <summary>
	''' A slot that is still active is left untouched, so a volley requested while earlier shots are
	''' in flight only fills the free slots. Position, speed and aim depend on m_Back_No and Kazu0.
	''' </summary>
	Sub PutTeki1_1_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		If ch_Teki1_1_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
			If m_Back_No = 1 Then
				ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) + 10)
				' The y start is the enemy's Py shifted by 75 plus a per-slot offset read from
				' ch_Teki1_1_Rt1_2.
				ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 + 2 + 1 * ch_Teki1_1_Rt1_2(Kazu1) + 10 * 8
				' For any slot index from 0 to 29 this range check passes. Stage 1 shots move 10
				' units per call.
				If Kazu1 >= 0 And Kazu1 <= 30 - 1 Then
					ch_Teki1_1_V3_Val0_0_0_dx(Kazu0, Kazu1) = 10
					ch_Teki1_1_V3_Val0_0_0_dy(Kazu0, Kazu1) = 10
				End If
			End If
			' On stage 2, each of enemies 0, 1, 2 and 28 has its own y offset. All of them start
			' 10 right of Px and move at 11 units per call.
			If m_Back_No = 2 Then
				If Kazu0 = 0 Then
					ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) + 10)
					ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 10 * 7
				End If
				If Kazu0 = 1 Or Kazu0 = 2 Then
					ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) + 10)
					ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 10 * 3
				End If
				If Kazu0 = 28 Then
					ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) + 10)
					ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 12 + 10 * 16 + 10
				End If
				If Kazu1 >= 0 And Kazu1 <= 30 - 1 Then
					ch_Teki1_1_V3_Val0_0_0_dx(Kazu0, Kazu1) = 11
					ch_Teki1_1_V3_Val0_0_0_dy(Kazu0, Kazu1) = 11
				End If
			End If
			' On stage 4 only enemy 40 gets a start position and speed, here 15 units per call.
			If m_Back_No = 4 Then
				If Kazu0 = 40 Then
					ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) + 10)
					ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 10 * 7
					If Kazu1 >= 0 And Kazu1 <= 30 - 1 Then
						ch_Teki1_1_V3_Val0_0_0_dx(Kazu0, Kazu1) = 15
						ch_Teki1_1_V3_Val0_0_0_dy(Kazu0, Kazu1) = 15
					End If
				End If
			End If
			' Atan2 gives the angle from the aim point (Px + 30, Py + 30) to the shot's point (x +
			' 5, y + 5). Adding π turns it toward the aim point. Each group of three slots then
			' spreads −20°, 0° and +20° around that line. For example, Kazu1 = 4 gives 20 × 1 − 20
			' = 0°, straight at the aim point, while slots 3 and 5 take −20° and +20°. Across all
			' ten lines the offset depends only on Kazu1 Mod 3.
			If m_Back_No = 1 Or (m_Back_No = 2 And (Kazu0 >= 0 And Kazu0 <= 2)) Or (m_Back_No = 4 And Kazu0 = 40) Then
				If Kazu1 >= 0 And Kazu1 <= 2 Then ch_Teki1_1_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI * (20 * (Kazu1 - 0)) / 180 - Math.PI * (2 * 10) / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 10 * 2 + 10 * 1), (ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 10 * 2 + 10 * 1))
				If Kazu1 >= 3 And Kazu1 <= 5 Then ch_Teki1_1_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI * (20 * (Kazu1 - 3)) / 180 - Math.PI * (2 * 10) / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 10 * 2 + 10 * 1), (ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 10 * 2 + 10 * 1))
				If Kazu1 >= 6 And Kazu1 <= 8 Then ch_Teki1_1_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI * (20 * (Kazu1 - 6)) / 180 - Math.PI * (2 * 10) / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 10 * 2 + 10 * 1), (ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 10 * 2 + 10 * 1))
				If Kazu1 >= 9 And Kazu1 <= 11 Then ch_Teki1_1_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI * (20 * (Kazu1 - 9)) / 180 - Math.PI * (2 * 10) / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 10 * 2 + 10 * 1), (ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 10 * 2 + 10 * 1))
				If Kazu1 >= 12 And Kazu1 <= 14 Then ch_Teki1_1_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI * (20 * (Kazu1 - 12)) / 180 - Math.PI * (2 * 10) / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 10 * 2 + 10 * 1), (ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 10 * 2 + 10 * 1))
				If Kazu1 >= 15 And Kazu1 <= 17 Then ch_Teki1_1_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI * (20 * (Kazu1 - 15)) / 180 - Math.PI * (2 * 10) / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 10 * 2 + 10 * 1), (ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 10 * 2 + 10 * 1))
				If Kazu1 >= 18 And Kazu1 <= 20 Then ch_Teki1_1_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI * (20 * (Kazu1 - 18)) / 180 - Math.PI * (2 * 10) / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 10 * 2 + 10 * 1), (ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 10 * 2 + 10 * 1))
				If Kazu1 >= 21 And Kazu1 <= 23 Then ch_Teki1_1_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI * (20 * (Kazu1 - 21)) / 180 - Math.PI * (2 * 10) / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 10 * 2 + 10 * 1), (ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 10 * 2 + 10 * 1))
				If Kazu1 >= 24 And Kazu1 <= 26 Then ch_Teki1_1_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI * (20 * (Kazu1 - 24)) / 180 - Math.PI * (2 * 10) / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 10 * 2 + 10 * 1), (ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 10 * 2 + 10 * 1))
				If Kazu1 >= 27 And Kazu1 <= 29 Then ch_Teki1_1_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI * (20 * (Kazu1 - 27)) / 180 - Math.PI * (2 * 10) / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 10 * 2 + 10 * 1), (ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 10 * 2 + 10 * 1))
			End If
			' Enemy 28 on stage 2 uses a narrower fan of −10°, 0° and +10° around the same aimed
			' direction.
			If m_Back_No = 2 And Kazu0 = 28 Then
				If Kazu1 >= 0 And Kazu1 <= 2 Then ch_Teki1_1_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI * (10 * (Kazu1 - 0)) / 180 - Math.PI * (2 * 5) / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 10 * 2 + 10 * 1), (ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 10 * 2 + 10 * 1))
				If Kazu1 >= 3 And Kazu1 <= 5 Then ch_Teki1_1_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI * (10 * (Kazu1 - 3)) / 180 - Math.PI * (2 * 5) / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 10 * 2 + 10 * 1), (ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 10 * 2 + 10 * 1))
				If Kazu1 >= 6 And Kazu1 <= 8 Then ch_Teki1_1_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI * (10 * (Kazu1 - 6)) / 180 - Math.PI * (2 * 5) / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 10 * 2 + 10 * 1), (ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 10 * 2 + 10 * 1))
				If Kazu1 >= 9 And Kazu1 <= 11 Then ch_Teki1_1_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI * (10 * (Kazu1 - 9)) / 180 - Math.PI * (2 * 5) / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 10 * 2 + 10 * 1), (ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 10 * 2 + 10 * 1))
				If Kazu1 >= 12 And Kazu1 <= 14 Then ch_Teki1_1_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI * (10 * (Kazu1 - 12)) / 180 - Math.PI * (2 * 5) / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 10 * 2 + 10 * 1), (ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 10 * 2 + 10 * 1))
				If Kazu1 >= 15 And Kazu1 <= 17 Then ch_Teki1_1_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI * (10 * (Kazu1 - 15)) / 180 - Math.PI * (2 * 5) / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 10 * 2 + 10 * 1), (ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 10 * 2 + 10 * 1))
				If Kazu1 >= 18 And Kazu1 <= 20 Then ch_Teki1_1_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI * (10 * (Kazu1 - 18)) / 180 - Math.PI * (2 * 5) / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 10 * 2 + 10 * 1), (ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 10 * 2 + 10 * 1))
				If Kazu1 >= 21 And Kazu1 <= 23 Then ch_Teki1_1_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI * (10 * (Kazu1 - 21)) / 180 - Math.PI * (2 * 5) / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 10 * 2 + 10 * 1), (ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 10 * 2 + 10 * 1))
				If Kazu1 >= 24 And Kazu1 <= 26 Then ch_Teki1_1_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI * (10 * (Kazu1 - 24)) / 180 - Math.PI * (2 * 5) / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 10 * 2 + 10 * 1), (ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 10 * 2 + 10 * 1))
				If Kazu1 >= 27 And Kazu1 <= 29 Then ch_Teki1_1_V3_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI * (10 * (Kazu1 - 27)) / 180 - Math.PI * (2 * 5) / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 10 * 2 + 10 * 1), (ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 10 * 2 + 10 * 1))
			End If
			' The remaining per-slot fields are reset so a reused slot starts fresh. Setting
			' active to 1 last is what makes MoveTeki1_1_V3_Val0_0_0 pick the slot up.
			ch_Teki1_1_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
			ch_Teki1_1_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
		End If
	End Sub
	''' <summary>
	''' Group ie fires slots 3ie to 3ie + 2 when the counter equals 5 + 5ie. For ie = 2 that means
	''' count 15 fires slots 6, 7 and 8. Over ie = 0 to 9 this covers counts 5 to 50 and slots 0 to
	''' 29.
	''' </summary>
	Sub Put_Ptn_SetTeki1_1_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
		If ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
			PutTeki1_1_V3_Val0_0_0(Kazu0, (3 * ie1))
			PutTeki1_1_V3_Val0_0_0(Kazu0, (1 + 3 * ie1))
			PutTeki1_1_V3_Val0_0_0(Kazu0, (2 + 3 * ie1))
		End If
	End Sub
	Sub SetTeki1_1_V3_Val0_0_0(ByVal Kazu0 As Integer)
		' Outside stages 1, 2 and 4 the counter does not advance and nothing fires.
		If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 4 Then
			ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) = ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) + 1
			' All ten groups are checked on every call. Their trigger counts differ, so at most
			' one volley of three fires per call.
			For ie As Integer = 0 To 10 - 1
				Put_Ptn_SetTeki1_1_V3_Val0_0_0(Kazu0, ie)
			Next ie
			' Both branches reset at 300, so every enemy repeats the same cycle: ten volleys over
			' counts 5 to 50, then a quiet stretch until the counter wraps to 0 and resumes at 1.
			If Kazu0 = 54 Or Kazu0 = 55 Then
				If ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) >= 60 * 5 Then
					ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) = 0
				End If
			Else
				If ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) >= 60 * 5 Then
					ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) = 0
				End If
			End If
		End If
	End Sub
	''' <summary>
	''' Works like MoveTeki1_1_V_Val1_1_0 over a fixed 30 slots per enemy, using the same rounding
	''' of steps and the same parking of recycled slots.
	''' </summary>
	Sub MoveTeki1_1_V3_Val0_0_0()
		For Kazu_0 As Integer = 0 To ch_Teki1_1_MAX
			For Kazu_1 As Integer = 0 To 30 - 1
				If ch_Teki1_1_V3_Val0_0_0_active(Kazu_0, Kazu_1) = 1 Then
					ch_Teki1_1_V3_Val0_0_0_x(Kazu_0, Kazu_1) = ch_Teki1_1_V3_Val0_0_0_x(Kazu_0, Kazu_1) + CInt(ch_Teki1_1_V3_Val0_0_0_dx(Kazu_0, Kazu_1) * Math.Cos(ch_Teki1_1_V3_Val0_0_0_dr(Kazu_0, Kazu_1)))
					ch_Teki1_1_V3_Val0_0_0_y(Kazu_0, Kazu_1) = ch_Teki1_1_V3_Val0_0_0_y(Kazu_0, Kazu_1) + CInt(ch_Teki1_1_V3_Val0_0_0_dy(Kazu_0, Kazu_1) * Math.Sin(ch_Teki1_1_V3_Val0_0_0_dr(Kazu_0, Kazu_1)))
					' Here the margin is 60 on every side, so a shot is recycled once it is 60
					' units past any screen edge.
					If ch_Teki1_1_V3_Val0_0_0_x(Kazu_0, Kazu_1) <= -60 Or ch_Teki1_1_V3_Val0_0_0_x(Kazu_0, Kazu_1) >= m_Screen_Width + 60 Or ch_Teki1_1_V3_Val0_0_0_y(Kazu_0, Kazu_1) <= -60 Or ch_Teki1_1_V3_Val0_0_0_y(Kazu_0, Kazu_1) >= m_Screen_Height + 60 Then
						ch_Teki1_1_V3_Val0_0_0_x(Kazu_0, Kazu_1) = m_Screen_Width + 255 * 10
						ch_Teki1_1_V3_Val0_0_0_y(Kazu_0, Kazu_1) = (m_Screen_Height - 10) / 2
						ch_Teki1_1_V3_Val0_0_0_dx(Kazu_0, Kazu_1) = 0
						ch_Teki1_1_V3_Val0_0_0_dy(Kazu_0, Kazu_1) = 0
						ch_Teki1_1_V3_Val0_0_0_active(Kazu_0, Kazu_1) = 0
					End If
					' The hit test uses the same point and box as in MoveTeki1_1_V_Val1_1_0. It
					' also runs on the pass where a slot was just parked, because the parked x is
					' positive.
					If ch_Teki1_1_V3_Val0_0_0_x(Kazu_0, Kazu_1) > 0 Then
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
							If ch_Teki1_1_V3_Val0_0_0_x(Kazu_0, Kazu_1) + 5 >= ch_Jiki1_1_Px + 10 * 2 And ch_Teki1_1_V3_Val0_0_0_x(Kazu_0, Kazu_1) + 5 <= ch_Jiki1_1_Px + 10 * 5 Then
								If ch_Teki1_1_V3_Val0_0_0_y(Kazu_0, Kazu_1) + 5 >= ch_Jiki1_1_Py + 10 * 3 And ch_Teki1_1_V3_Val0_0_0_y(Kazu_0, Kazu_1) + 5 <= ch_Jiki1_1_Py + 10 * 7 Then
									ch_Jiki1_1_BonBon = 1
								End If
							End If
						End If
					End If
				End If
			Next
		Next
	End Sub
	'ï`âÊÉJÉEÉìÉ^
	''' <summary>
	''' Applies the same reset as InitTeki1_1_V3_Val0_0_0 to the second set of arrays.
	''' </summary>
	Sub InitTeki1_1_V3_Val0_0_1()
		For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
			For Kazu1 As Integer = 0 To 30 - 1
				ch_Teki1_1_V3_Val0_0_1_x(Kazu0, Kazu1) = m_Screen_Width + 255 * 10
				ch_Teki1_1_V3_Val0_0_1_y(Kazu0, Kazu1) = (m_Screen_Height - 10) / 2
				ch_Teki1_1_V3_Val0_0_1_dx(Kazu0, Kazu1) = 0
				ch_Teki1_1_V3_Val0_0_1_dy(Kazu0, Kazu1) = 0
				ch_Teki1_1_V3_Val0_0_1_dr(Kazu0, Kazu1) = 0
				ch_Teki1_1_V3_Val0_0_1_drt(Kazu0, Kazu1) = 0
				ch_Teki1_1_V3_Val0_0_1_acnt(Kazu0, Kazu1) = 0
				ch_Teki1_1_V3_Val0_0_1_stf(Kazu0, Kazu1) = 0
				ch_Teki1_1_V3_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
				ch_Teki1_1_V3_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
				ch_Teki1_1_V3_Val0_0_1_active(Kazu0, Kazu1) = 0
			Next
			' The per-enemy counter of this second set is zeroed together with its slots, just as
			' InitTeki1_1_V3_Val0_0_0 zeroes its own counter.
			ch_Teki1_1_V3_Val0_0_1_cnt(Kazu0) = 0
		Next
	End Sub
End Class
