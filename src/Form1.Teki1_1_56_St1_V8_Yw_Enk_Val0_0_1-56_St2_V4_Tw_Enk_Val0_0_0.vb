' Runs timed bullet patterns that spawn around the point ch_Teki1_1_Px(56), ch_Teki1_1_Py(56) and
' store each bullet in a slot of parallel Form1 arrays (x, y, dx, dy, dr, drt, active). Each
' pattern has a counter that its Set method raises by one per call. Put_Ptn compares that counter
' to 10, 20, … 100 and, on a match, asks Put to fill one slot from each group of ten. Put writes a
' free slot only when its active flag is 0 and sets the flag last. Move advances every active
' slot, turns its heading at a rate chosen by slot group, parks it off-screen once it leaves the
' screen, and sets ch_Jiki1_1_BonBon when it lands inside the Jiki1_1 box.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Counter for the V2 pattern. SetTeki1_1_56_St2_V2 raises it by one per call and resets it to
	''' 0 after it reaches 180. Put_Ptn matches it against 10 + 10 * ie1, and InitTeki1_1_56_St2_V2
	''' zeroes it.
	''' </summary>
	Public ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_cnt As Integer

	''' <summary>
	''' Does nothing unless m_Back_No is 5 and the slot is free. Slots 0–39 spawn left of Px(56) and
	''' slots 40–79 spawn at the mirrored spot on the right. Each Rt1 term pushes its side further
	''' outward.
	''' </summary>
	Public Sub PutTeki1_1_56_St1_V8_Yw_Enk_Val0_0_1(ByVal Kazu1 As Integer)

		If m_Back_No <> 5 Then Exit Sub
		If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_active(Kazu1) <> 0 Then Exit Sub

		If Kazu1 >= 0 And Kazu1 <= 39 Then
			' With every Rt1 value at 0, the left x is Px - 55 - 70 + 65 = Px - 60 and the right x
			' is Px - 55 + 70 + 65 = Px + 80.
			ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_x(Kazu1) = CInt(ch_Teki1_1_Px(56) - 55 - 70 - 0.9 * ch_Teki1_1_Rt1_2(56) - 2.3 * ch_Teki1_1_Rt1_3(56) - 4.9 * ch_Teki1_1_Rt1_4(56) - 6.3 * ch_Teki1_1_Rt1_5(56) + 65)
			' The constants sum to +81, so y is Py + 81 on both sides.
			ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 36 - 55 - 109 + 91 + 200
			ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dx(Kazu1) = 8
			ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dy(Kazu1) = 8
			' At a heading of pi/2, the x step CInt(8 * cos) rounds to 0 and the y step is +8, so
			' a new bullet starts straight down the y axis.
			ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dr(Kazu1) = Math.PI / 2
		End If

		If Kazu1 >= 40 And Kazu1 <= 79 Then
			ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_x(Kazu1) = CInt(ch_Teki1_1_Px(56) - 55 + 70 + 0.9 * ch_Teki1_1_Rt1_2(56) + 2.3 * ch_Teki1_1_Rt1_3(56) + 4.9 * ch_Teki1_1_Rt1_4(56) + 6.3 * ch_Teki1_1_Rt1_5(56) + 65)
			ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 36 - 55 - 109 + 91 + 200
			ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dx(Kazu1) = 8
			ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dy(Kazu1) = 8
			ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dr(Kazu1) = Math.PI / 2
		End If

		' Clearing drt restarts the turn cycle in Move, so a reused slot does not inherit the turn
		' phase of its previous bullet.
		ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) = 0
		ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_acnt(Kazu1) = 0
		ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_bonbon(Kazu1) = 0
		ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_bonbon_cnt(Kazu1) = 0

		' The flag is set last, so Move never sees a half-initialised slot as active.
		ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_active(Kazu1) = 1
	End Sub
	''' <summary>
	''' Wave ie1 fires only when the counter equals 10 + 10 * ie1, that is at 10, 20, … 100. It puts
	''' one slot in each of the eight groups; for example, ie1 = 3 at count 40 puts slots 3, 13, …
	''' 73. A slot still flying when its wave comes round again is skipped by Put.
	''' </summary>
	Public Sub Put_Ptn_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1(ByVal ie1 As Integer)
		If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_cnt = 10 + ie1 * 10 Then
			PutTeki1_1_56_St1_V8_Yw_Enk_Val0_0_1(0 + ie1)
			PutTeki1_1_56_St1_V8_Yw_Enk_Val0_0_1(10 + ie1)
			PutTeki1_1_56_St1_V8_Yw_Enk_Val0_0_1(20 + ie1)
			PutTeki1_1_56_St1_V8_Yw_Enk_Val0_0_1(30 + ie1)
			PutTeki1_1_56_St1_V8_Yw_Enk_Val0_0_1(40 + ie1)
			PutTeki1_1_56_St1_V8_Yw_Enk_Val0_0_1(50 + ie1)
			PutTeki1_1_56_St1_V8_Yw_Enk_Val0_0_1(60 + ie1)
			PutTeki1_1_56_St1_V8_Yw_Enk_Val0_0_1(70 + ie1)
		End If
	End Sub
	''' <summary>
	''' One cycle lasts 180 calls. Waves occupy counts 10–100 and counts 110–179 fire nothing. The
	''' reset comes after the loop, so count 180 matches no wave and the next call starts again at
	''' 1.
	''' </summary>
	Public Sub SetTeki1_1_56_St1_V8_Yw_Enk_Val0_0_1()
		If m_Back_No <> 5 Then Exit Sub

		' The counter is raised before the wave loop, so the first wave after a counter of 0 fires
		' on the tenth call.
		ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_cnt += 1

		For ie1 As Integer = 0 To 9
			Put_Ptn_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1(ie1)
		Next ie1

		If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_cnt >= 180 Then ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_cnt = 0
	End Sub
	''' <summary>
	''' Each call turns the heading of every active slot by a rate set by its group of ten. Slots
	''' 0–39 turn at +0.5°, +1°, +1.5° and +2°, and slots 40–79 turn at the same rates negated. A
	''' larger angle from pi/2 makes cos negative, so the left-spawned slots curve toward smaller x
	''' and the right ones toward larger x.
	''' </summary>
	Public Sub MoveTeki1_1_56_St1_V8_Yw_Enk_Val0_0_1()
		For Kazu1 As Integer = 0 To 79
			If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_active(Kazu1) = 1 Then

				' drt counts 1–200 while turning. The call that raises it to 201 skips the turn
				' and resets it to 0, so a slot turns on 200 of every 201 calls. At 2° per call,
				' the 30–39 group reaches a heading of pi (pure -x motion) after 45 calls.
				ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) += 1

				If Kazu1 >= 0 And Kazu1 <= 9 Then
					If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) >= 1 And ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) <= 200 Then
						ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dr(Kazu1) += Math.PI / 180 * 0.5
					End If
					If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) >= 201 Then
						ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) = 0
					End If
				End If
				If Kazu1 >= 10 And Kazu1 <= 19 Then
					If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) >= 1 And ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) <= 200 Then
						ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dr(Kazu1) += Math.PI / 180 * 1
					End If
					If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) >= 201 Then
						ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) = 0
					End If
				End If
				If Kazu1 >= 20 And Kazu1 <= 29 Then
					If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) >= 1 And ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) <= 200 Then
						ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dr(Kazu1) += Math.PI / 180 * 1.5
					End If
					If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) >= 201 Then
						ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) = 0
					End If
				End If
				If Kazu1 >= 30 And Kazu1 <= 39 Then
					If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) >= 1 And ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) <= 200 Then
						ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dr(Kazu1) += Math.PI / 180 * 2
					End If
					If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) >= 201 Then
						ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) = 0
					End If
				End If

				If Kazu1 >= 40 And Kazu1 <= 49 Then
					If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) >= 1 And ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) <= 200 Then
						ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dr(Kazu1) -= Math.PI / 180 * 0.5
					End If
					If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) >= 201 Then
						ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) = 0
					End If
				End If
				If Kazu1 >= 50 And Kazu1 <= 59 Then
					If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) >= 1 And ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) <= 200 Then
						ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dr(Kazu1) -= Math.PI / 180 * 1
					End If
					If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) >= 201 Then
						ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) = 0
					End If
				End If
				If Kazu1 >= 60 And Kazu1 <= 69 Then
					If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) >= 1 And ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) <= 200 Then
						ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dr(Kazu1) -= Math.PI / 180 * 1.5
					End If
					If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) >= 201 Then
						ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) = 0
					End If
				End If
				If Kazu1 >= 70 And Kazu1 <= 79 Then
					If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) >= 1 And ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) <= 200 Then
						ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dr(Kazu1) -= Math.PI / 180 * 2
					End If
					If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) >= 201 Then
						ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(Kazu1) = 0
					End If
				End If


				' CInt rounds each step on its own, so the fractional part of a step is lost. With
				' dx = 8, the x step stays 0 until |cos| exceeds 0.0625, about 3.6° off vertical.
				' For the 0.5° group that takes about 8 calls.
				ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_x(Kazu1) += CInt(ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dx(Kazu1) * Math.Cos(ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dr(Kazu1)))
				ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_y(Kazu1) += CInt(ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dy(Kazu1) * Math.Sin(ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dr(Kazu1)))

				' The 60-pixel margin lets a bullet leave the screen fully before removal. It is
				' then parked at m_Screen_Width + 2550 with zero speed and freed for reuse.
				If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_x(Kazu1) <= -60 Or ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_x(Kazu1) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_y(Kazu1) <= -60 Or ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_y(Kazu1) >= m_Screen_Height + 60 Then
					' The parking spot matches the one used by the Init methods, so a parked slot
					' looks the same as a never-used slot. Put can then refill it because active
					' is 0.
					ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_x(Kazu1) = m_Screen_Width + 2550
					ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_y(Kazu1) = CInt((m_Screen_Height - 10) / 2)
					ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dx(Kazu1) = 0
					ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dy(Kazu1) = 0
					ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_active(Kazu1) = 0
				End If

				'=== Jiki1_1に当たった時 ====
				If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_x(Kazu1) > 0 Then
					' With Or, the test runs when Jiki1_1 is active or BonBon is still 0. A hit
					' only sets BonBon to 1; the bullet stays active and keeps moving, and repeat
					' hits just write 1 again.
					If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
						' The bullet point (x + 5, y + 5) must lie in a box 10 wide and 40 tall:
						' Px + 20 to Px + 30, and Py + 30 to Py + 70.
						If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_x(Kazu1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_x(Kazu1) + 5 <= ch_Jiki1_1_Px + 30 Then
							If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_y(Kazu1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_y(Kazu1) + 5 <= ch_Jiki1_1_Py + 70 Then

								ch_Jiki1_1_BonBon = 1

							End If
						End If
					End If
				End If

			End If
		Next Kazu1
	End Sub
	''' <summary>
	''' Parks all 20 V2 slots at the same off-screen spot Move uses, clears their fields and zeroes
	''' the counter, so every slot is free for Put and the first wave comes 10 Set calls later.
	''' </summary>
	Public Sub InitTeki1_1_56_St2_V2_Tw_Enk_Val0_0_0()

		For Kazu1 As Integer = 0 To 19

			ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_x(Kazu1) = m_Screen_Width + 2550
			ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_y(Kazu1) = CInt((m_Screen_Height - 10) / 2)
			ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_dx(Kazu1) = 0
			ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_dy(Kazu1) = 0
			ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_dr(Kazu1) = 0
			ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_drt(Kazu1) = 0
			ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_acnt(Kazu1) = 0
			ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_bonbon(Kazu1) = 0
			ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_bonbon_cnt(Kazu1) = 0
			ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_active(Kazu1) = 0

		Next Kazu1

		ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_cnt = 0
	End Sub
	''' <summary>
	''' Unlike the St1 Put, this one has no m_Back_No check; the only gate is in
	''' SetTeki1_1_56_St2_V2. Slots 0–9 spawn at x = Px + 6 and slots 10–19 at Px + 14, both at y =
	''' Py + 87.
	''' </summary>
	Public Sub PutTeki1_1_56_St2_V2_Tw_Enk_Val0_0_0(ByVal Kazu1 As Integer)

		If ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_active(Kazu1) <> 0 Then Exit Sub

		If Kazu1 >= 0 And Kazu1 <= 9 Then
			' 7 * 2D is a Decimal, so the sum is Decimal until CInt converts it; the constants
			' give -4 + 14 - 4 = +6.
			ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_x(Kazu1) = CInt(ch_Teki1_1_Px(56) - 4 + 7 * 2D - 4)
			ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 5 + 22 + 70
			ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
			ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
			ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_dr(Kazu1) = Math.PI / 2
		End If
		If Kazu1 >= 10 And Kazu1 <= 19 Then
			ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_x(Kazu1) = CInt(ch_Teki1_1_Px(56) - 4 + 7 * 2D + 4)
			ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 5 + 22 + 70
			ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
			ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
			ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_dr(Kazu1) = Math.PI / 2
		End If

		ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_drt(Kazu1) = 0
		ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_acnt(Kazu1) = 0
		ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_bonbon(Kazu1) = 0
		ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_bonbon_cnt(Kazu1) = 0

		ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_active(Kazu1) = 1
	End Sub
	''' <summary>
	''' Uses the same wave timing as the St1 pattern, but fills only two slots per wave: ie1 and 10
	''' + ie1.
	''' </summary>
	Public Sub Put_Ptn_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0(ByVal ie1 As Integer)
		If ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_cnt = 10 + (10 * ie1) Then
			PutTeki1_1_56_St2_V2_Tw_Enk_Val0_0_0(0 + ie1)
			PutTeki1_1_56_St2_V2_Tw_Enk_Val0_0_0(10 + ie1)
		End If
	End Sub
	''' <summary>
	''' Runs only while m_Back_No is 2, so the V2 counter stays frozen in other states and resumes
	''' from the same value later.
	''' </summary>
	Public Sub SetTeki1_1_56_St2_V2_Tw_Enk_Val0_0_0()
		If m_Back_No <> 2 Then Exit Sub

		ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_cnt += 1

		For ie1 As Integer = 0 To 9
			Put_Ptn_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0(ie1)
		Next ie1

		If ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_cnt >= 180 Then ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_cnt = 0
	End Sub
	''' <summary>
	''' The two groups turn at ±0.2° per call, so over 200 calls a heading drifts 40°. Slots 0–9
	''' turn toward -x from their spawn point on the left, and slots 10–19 toward +x from theirs on
	''' the right, so each pair spreads apart. At this rate, the x step stays 0 for roughly the
	''' first 18 calls.
	''' </summary>
	Public Sub MoveTeki1_1_56_St2_V2_Tw_Enk_Val0_0_0()
		For Kazu1 As Integer = 0 To 19
			If ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_active(Kazu1) = 1 Then

				ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_drt(Kazu1) += 1

				If Kazu1 >= 0 And Kazu1 <= 9 Then
					If ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_drt(Kazu1) >= 1 And ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_drt(Kazu1) <= 200 Then
						ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_dr(Kazu1) += Math.PI / 180 * 0.2
					End If
					If ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_drt(Kazu1) >= 201 Then
						ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_drt(Kazu1) = 0
					End If
				End If
				If Kazu1 >= 10 And Kazu1 <= 19 Then
					If ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_drt(Kazu1) >= 1 And ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_drt(Kazu1) <= 200 Then
						ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_dr(Kazu1) -= Math.PI / 180 * 0.2
					End If
					If ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_drt(Kazu1) >= 201 Then
						ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_drt(Kazu1) = 0
					End If
				End If


				ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_x(Kazu1) += CInt(ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_dx(Kazu1) * Math.Cos(ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_dr(Kazu1)))
				ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_y(Kazu1) += CInt(ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_dy(Kazu1) * Math.Sin(ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_dr(Kazu1)))

				' Uses the same 60-pixel margin and parking spot as the St1 Move, so the slot
				' becomes free for its next wave.
				If ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_x(Kazu1) <= -60 Or ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_x(Kazu1) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_y(Kazu1) <= -60 Or ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_y(Kazu1) >= m_Screen_Height + 60 Then
					ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_x(Kazu1) = m_Screen_Width + 2550
					ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_y(Kazu1) = CInt((m_Screen_Height - 10) / 2)
					ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_dx(Kazu1) = 0
					ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_dy(Kazu1) = 0
					ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_active(Kazu1) = 0
				End If

				'=== Jiki1_1に当たった時 ====
				If ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_x(Kazu1) > 0 Then
					' Same Or condition and 10 × 40 box test as the St1 Move. A hit sets BonBon
					' only and does not free the slot.
					If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
						If ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_x(Kazu1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_x(Kazu1) + 5 <= ch_Jiki1_1_Px + 30 Then
							If ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_y(Kazu1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_y(Kazu1) + 5 <= ch_Jiki1_1_Py + 70 Then

								ch_Jiki1_1_BonBon = 1

							End If
						End If
					End If
				End If

			End If
		Next Kazu1
	End Sub
	''' <summary>
	''' Parks all 40 V4 slots off-screen, clears every per-slot field and zeroes the counter, so
	''' later counter matches start from a known state.
	''' </summary>
	Public Sub InitTeki1_1_56_St2_V4_Tw_Enk_Val0_0_0()

		For Kazu1 As Integer = 0 To 39

			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_x(Kazu1) = m_Screen_Width + 2550
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_y(Kazu1) = CInt((m_Screen_Height - 10) / 2)
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dx(Kazu1) = 0
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dy(Kazu1) = 0
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dr(Kazu1) = 0
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_drt(Kazu1) = 0
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_acnt(Kazu1) = 0
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_bonbon(Kazu1) = 0
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_bonbon_cnt(Kazu1) = 0
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_active(Kazu1) = 0

		Next Kazu1

		ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_cnt = 0
	End Sub
	''' <summary>
	''' Four groups of ten spawn at four x offsets, and the Rt1 terms widen the spread. With every
	''' Rt1 value at 0, slots 0–9 spawn at Px - 40, 10–19 at Px - 20, 20–29 at Px + 40 and 30–39 at
	''' Px + 60.
	''' </summary>
	Public Sub PutTeki1_1_56_St2_V4_Tw_Enk_Val0_0_0(ByVal Kazu1 As Integer)

		If ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_active(Kazu1) <> 0 Then Exit Sub


		If Kazu1 >= 0 And Kazu1 <= 9 Then
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_x(Kazu1) = CInt(ch_Teki1_1_Px(56) - 25 - 40 - 0.7 * ch_Teki1_1_Rt1_2(56) - 3.6 * ch_Teki1_1_Rt1_3(56) - 3 * ch_Teki1_1_Rt1_4(56) + 35 - 10)
			' The constants sum to +52, so y is Py + 52.
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 5 - 19 - 27 - 47 + 150
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dr(Kazu1) = Math.PI / 2
		End If
		If Kazu1 >= 10 And Kazu1 <= 19 Then
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_x(Kazu1) = CInt(ch_Teki1_1_Px(56) - 25 - 40 - 0.7 * ch_Teki1_1_Rt1_2(56) - 3.6 * ch_Teki1_1_Rt1_3(56) - 3 * ch_Teki1_1_Rt1_4(56) + 35 + 10)
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 5 - 19 - 27 - 47 + 150
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dr(Kazu1) = Math.PI / 2
		End If
		If Kazu1 >= 20 And Kazu1 <= 29 Then
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_x(Kazu1) = CInt(ch_Teki1_1_Px(56) - 25 + 40 + 0.7 * ch_Teki1_1_Rt1_2(56) + 3.6 * ch_Teki1_1_Rt1_3(56) + 3 * ch_Teki1_1_Rt1_4(56) + 35 - 10)
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 5 - 19 - 27 - 47 + 150
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dr(Kazu1) = Math.PI / 2
		End If
		If Kazu1 >= 30 And Kazu1 <= 39 Then
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_x(Kazu1) = CInt(ch_Teki1_1_Px(56) - 25 + 40 + 0.7 * ch_Teki1_1_Rt1_2(56) + 3.6 * ch_Teki1_1_Rt1_3(56) + 3 * ch_Teki1_1_Rt1_4(56) + 35 + 10)
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 5 - 19 - 27 - 47 + 150
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
			ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dr(Kazu1) = Math.PI / 2
		End If

		' Turn phase and flag fields are cleared for every slot index, even when none of the four
		' range checks above matched.
		ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_drt(Kazu1) = 0
		ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_acnt(Kazu1) = 0
		ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_bonbon(Kazu1) = 0
		ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_bonbon_cnt(Kazu1) = 0

		ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_active(Kazu1) = 1
	End Sub
	''' <summary>
	''' Each wave puts four slots, one per group (ie1, 10 + ie1, 20 + ie1, 30 + ie1), when the
	''' counter equals 10 + 10 * ie1.
	''' </summary>
	Public Sub Put_Ptn_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0(ByVal ie1 As Integer)
		If ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_cnt = 10 + (10 * ie1) Then
			PutTeki1_1_56_St2_V4_Tw_Enk_Val0_0_0(0 + ie1)
			PutTeki1_1_56_St2_V4_Tw_Enk_Val0_0_0(10 + ie1)
			PutTeki1_1_56_St2_V4_Tw_Enk_Val0_0_0(20 + ie1)
			PutTeki1_1_56_St2_V4_Tw_Enk_Val0_0_0(30 + ie1)
		End If
	End Sub
End Class
