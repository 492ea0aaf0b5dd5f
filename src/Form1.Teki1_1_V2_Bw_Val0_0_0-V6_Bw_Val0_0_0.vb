' Advances one family of enemy bullets (the V2 arrays) each frame and resets a second family (the
' V6 arrays) to an idle state. Both families are kept in two-dimensional Form fields indexed by
' (i, j), where i runs from 0 to ch_Teki1_1_MAX and j is a bullet slot within that row.
' MoveTeki1_1_V2_Bw_Val0_0_0 steers each active V2 bullet by a per-bullet frame timer, moves it,
' retires it once it leaves the screen and tests it against the player's hit box.
' InitTeki1_1_V6_Bw_Val0_0_0 parks every V6 slot at the same off-screen position that the move
' routine uses when it retires a bullet.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Runs once per call over every (i, j) slot, with 20 slots per row. Only slots whose active
	''' flag is 1 are touched. The turn rates depend on m_Back_No and, when it is 5, also on the row
	''' i. If m_Back_No is not 1 to 5, no turning is applied and active bullets keep moving along
	''' their current heading.
	''' </summary>
	Public Sub MoveTeki1_1_V2_Bw_Val0_0_0()
		Dim i As Integer
		Dim j As Integer
		
		For i = 0 To ch_Teki1_1_MAX
			For j = 0 To 19
				' Inactive slots are skipped entirely, so their timer, heading and position stay
				' frozen until something sets active back to 1.
				If ch_Teki1_1_V2_Bw_Val0_0_0_active(i, j) = 1 Then
					
					' drt is the steering timer. It is incremented before any phase test, so a
					' slot whose timer starts at 0 enters phase one with drt = 1 on its first
					' active frame.
					ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) + 1
					
					' Slots 0 to 9 turn with a negative angle step and slots 10 to 19 turn with
					' the mirrored positive step, so each row fans into two opposite curls.
					If m_Back_No = 1 Or m_Back_No = 3 Then
						If j >= 0 And j <= 9 Then
							' Phase one lasts for frames 1 to 20 and makes a sharp turn with no
							' speed change: 20 × 8° = 160° in total. During this phase dx and dy
							' keep whatever values they already had.
							If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 20 Then
								ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) - 8 * Math.PI / 180
							End If
							' Phase two lasts for frames 21 to 200 and turns gently: 180 × 0.6° =
							' 108°. It forces dx and dy to 32, so after the first cycle the speed
							' stays at 32 until the bullet is retired.
							If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 21 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 200 Then
								ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) - 0.6 * Math.PI / 180
								ch_Teki1_1_V2_Bw_Val0_0_0_dx(i, j) = 32
								ch_Teki1_1_V2_Bw_Val0_0_0_dy(i, j) = 32
							End If
							' On frame 201 no turn is applied. The timer goes back to 0 and reads
							' 1 on the next frame, so the pattern repeats every 201 frames.
							If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 201 Then
								ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) = 0
							End If
						End If
						
						
						
						' This is the mirror image of the 0–9 half, with the same phase bounds and
						' rates but the opposite sign.
						If j >= 10 And j <= 19 Then
							If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 20 Then
								ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) + 8 * Math.PI / 180
							End If
							If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 21 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 200 Then
								ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) + 0.6 * Math.PI / 180
								ch_Teki1_1_V2_Bw_Val0_0_0_dx(i, j) = 32
								ch_Teki1_1_V2_Bw_Val0_0_0_dy(i, j) = 32
							End If
							If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 201 Then
								ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) = 0
							End If
						End If
						
						
					End If
					
					' This is the same scheme with a 9° phase-one step, which gives 20 × 9° = 180°
					' of sharp turning before the 0.6° drift begins.
					If m_Back_No = 2 Then
						If j >= 0 And j <= 9 Then
							If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 20 Then
								ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) - 9 * Math.PI / 180
							End If
							If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 21 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 200 Then
								ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) - 0.6 * Math.PI / 180
								ch_Teki1_1_V2_Bw_Val0_0_0_dx(i, j) = 32
								ch_Teki1_1_V2_Bw_Val0_0_0_dy(i, j) = 32
							End If
							If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 201 Then
								ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) = 0
							End If
						End If
						
						
						
						If j >= 10 And j <= 19 Then
							If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 20 Then
								ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) + 9 * Math.PI / 180
							End If
							If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 21 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 200 Then
								ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) + 0.6 * Math.PI / 180
								ch_Teki1_1_V2_Bw_Val0_0_0_dx(i, j) = 32
								ch_Teki1_1_V2_Bw_Val0_0_0_dy(i, j) = 32
							End If
							If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 201 Then
								ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) = 0
							End If
						End If
						
						
					End If
					
					
					' Here the phase boundary moves one frame earlier: phase one covers frames 1
					' to 19 (19 × 8° = 152°) and phase two covers frames 20 to 200 (181 × 0.6° =
					' 108.6°).
					If m_Back_No = 4 Then
						If j >= 0 And j <= 9 Then
							If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 19 Then
								ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) - 8 * Math.PI / 180
							End If
							If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 20 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 200 Then
								ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) - 0.6 * Math.PI / 180
								ch_Teki1_1_V2_Bw_Val0_0_0_dx(i, j) = 32
								ch_Teki1_1_V2_Bw_Val0_0_0_dy(i, j) = 32
							End If
							If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 201 Then
								ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) = 0
							End If
						End If
						
						
						
						If j >= 10 And j <= 19 Then
							If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 19 Then
								ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) + 8 * Math.PI / 180
							End If
							If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 20 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 200 Then
								ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) + 0.6 * Math.PI / 180
								ch_Teki1_1_V2_Bw_Val0_0_0_dx(i, j) = 32
								ch_Teki1_1_V2_Bw_Val0_0_0_dy(i, j) = 32
							End If
							If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 201 Then
								ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) = 0
							End If
						End If
						
						
					End If
					
					' When m_Back_No is 5, only the row bands 15–18, 19–21, 22, 23–25 and 46–48
					' are steered, and each band has its own rates. Active bullets in any other
					' row get no turn and travel straight. Bands beyond ch_Teki1_1_MAX are never
					' visited.
					If m_Back_No = 5 Then
						' Rows 15 to 18 use 8° for 19 frames and then 2° for 181 frames. That
						' second phase totals 362°, which is slightly more than a full loop.
						If i >= 15 And i <= 18 Then
							If j >= 0 And j <= 9 Then
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 19 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) - 8 * Math.PI / 180
								End If
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 20 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 200 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) - 2 * Math.PI / 180
									ch_Teki1_1_V2_Bw_Val0_0_0_dx(i, j) = 32
									ch_Teki1_1_V2_Bw_Val0_0_0_dy(i, j) = 32
								End If
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 201 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) = 0
								End If
							End If
							
							
							
							If j >= 10 And j <= 19 Then
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 19 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) + 8 * Math.PI / 180
								End If
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 20 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 200 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) + 2 * Math.PI / 180
									ch_Teki1_1_V2_Bw_Val0_0_0_dx(i, j) = 32
									ch_Teki1_1_V2_Bw_Val0_0_0_dy(i, j) = 32
								End If
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 201 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) = 0
								End If
							End If
						End If
						
						' Rows 19 to 21 use 8° and then 1.8°. The second phase totals 181 × 1.8° =
						' 325.8°.
						If i >= 19 And i <= 21 Then
							If j >= 0 And j <= 9 Then
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 19 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) - 8 * Math.PI / 180
								End If
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 20 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 200 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) - 1.8 * Math.PI / 180
									ch_Teki1_1_V2_Bw_Val0_0_0_dx(i, j) = 32
									ch_Teki1_1_V2_Bw_Val0_0_0_dy(i, j) = 32
								End If
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 201 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) = 0
								End If
							End If
							
							
							
							If j >= 10 And j <= 19 Then
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 19 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) + 8 * Math.PI / 180
								End If
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 20 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 200 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) + 1.8 * Math.PI / 180
									ch_Teki1_1_V2_Bw_Val0_0_0_dx(i, j) = 32
									ch_Teki1_1_V2_Bw_Val0_0_0_dy(i, j) = 32
								End If
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 201 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) = 0
								End If
							End If
						End If
						
						
						' Row 22 alone uses 8° and then 2.8°. The second phase totals 181 × 2.8° =
						' 506.8°.
						If i = 22 Then
							If j >= 0 And j <= 9 Then
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 19 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) - 8 * Math.PI / 180
								End If
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 20 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 200 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) - 2.8 * Math.PI / 180
									ch_Teki1_1_V2_Bw_Val0_0_0_dx(i, j) = 32
									ch_Teki1_1_V2_Bw_Val0_0_0_dy(i, j) = 32
								End If
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 201 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) = 0
								End If
							End If
							
							
							
							If j >= 10 And j <= 19 Then
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 19 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) + 8 * Math.PI / 180
								End If
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 20 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 200 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) + 2.8 * Math.PI / 180
									ch_Teki1_1_V2_Bw_Val0_0_0_dx(i, j) = 32
									ch_Teki1_1_V2_Bw_Val0_0_0_dy(i, j) = 32
								End If
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 201 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) = 0
								End If
							End If
						End If
						
						
						' Rows 23 to 25 use a softer 5° first phase (19 × 5° = 95°) and then the
						' same 2.8° drift as row 22.
						If i >= 23 And i <= 25 Then
							If j >= 0 And j <= 9 Then
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 19 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) - 5 * Math.PI / 180
								End If
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 20 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 200 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) - 2.8 * Math.PI / 180
									ch_Teki1_1_V2_Bw_Val0_0_0_dx(i, j) = 32
									ch_Teki1_1_V2_Bw_Val0_0_0_dy(i, j) = 32
								End If
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 201 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) = 0
								End If
							End If
							
							
							
							If j >= 10 And j <= 19 Then
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 19 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) + 5 * Math.PI / 180
								End If
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 20 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 200 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) + 2.8 * Math.PI / 180
									ch_Teki1_1_V2_Bw_Val0_0_0_dx(i, j) = 32
									ch_Teki1_1_V2_Bw_Val0_0_0_dy(i, j) = 32
								End If
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 201 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) = 0
								End If
							End If
						End If
						
						' Rows 46 to 48 use 9° and then 1.8°. The first phase totals 19 × 9° =
						' 171°.
						If i >= 46 And i <= 48 Then
							If j >= 0 And j <= 9 Then
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 19 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) - 9 * Math.PI / 180
								End If
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 20 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 200 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) - 1.8 * Math.PI / 180
									ch_Teki1_1_V2_Bw_Val0_0_0_dx(i, j) = 32
									ch_Teki1_1_V2_Bw_Val0_0_0_dy(i, j) = 32
								End If
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 201 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) = 0
								End If
							End If
							
							
							
							If j >= 10 And j <= 19 Then
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 19 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) + 9 * Math.PI / 180
								End If
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 20 And ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) <= 200 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) + 1.8 * Math.PI / 180
									ch_Teki1_1_V2_Bw_Val0_0_0_dx(i, j) = 32
									ch_Teki1_1_V2_Bw_Val0_0_0_dy(i, j) = 32
								End If
								If ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) >= 201 Then
									ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) = 0
								End If
							End If
						End If
						
						
					End If
					
					' Each bullet moves by a polar step, with dx and dy as the speeds along each
					' axis and dr as the heading in radians. CInt rounds to the nearest integer,
					' with ties to even. For example, with dx = dy = 32 and dr = 45°, 32 × 0.7071
					' = 22.63 becomes 23 on each axis. With dr = 0, x gains 32 and y gains 0.
					ch_Teki1_1_V2_Bw_Val0_0_0_x(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_x(i, j) + CInt(ch_Teki1_1_V2_Bw_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j)))
					ch_Teki1_1_V2_Bw_Val0_0_0_y(i, j) = ch_Teki1_1_V2_Bw_Val0_0_0_y(i, j) + CInt(ch_Teki1_1_V2_Bw_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j)))
					
					' Bullets are removed only once they are 60 px beyond the m_Screen_Width × m_Screen_Height area.
					' This lets them leave the screen fully before they disappear.
					If ch_Teki1_1_V2_Bw_Val0_0_0_x(i, j) <= -60 Or ch_Teki1_1_V2_Bw_Val0_0_0_x(i, j) >= m_Screen_Width + 60 Or ch_Teki1_1_V2_Bw_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_V2_Bw_Val0_0_0_y(i, j) >= m_Screen_Height + 60 Then
						' A retired bullet is parked far to the right of the screen. This is the
						' same spot the V6 initialiser uses. Only x, y, dx, dy and active are
						' reset here; dr and drt keep their last values.
						ch_Teki1_1_V2_Bw_Val0_0_0_x(i, j) = m_Screen_Width + 2550
						' The division is floating point before CInt. For example, m_Screen_Height = 480
						' gives 235.
						ch_Teki1_1_V2_Bw_Val0_0_0_y(i, j) = CInt((m_Screen_Height - 10) / 2)
						' Zeroing the speeds keeps the parked bullet from drifting if its slot is
						' read again before it is reactivated.
						ch_Teki1_1_V2_Bw_Val0_0_0_dx(i, j) = 0
						ch_Teki1_1_V2_Bw_Val0_0_0_dy(i, j) = 0
						ch_Teki1_1_V2_Bw_Val0_0_0_active(i, j) = 0
					End If
					
					
					' The hit test uses the position after this frame's move. It also runs on the
					' same frame a bullet was just parked, because that parked x is positive.
					If ch_Teki1_1_V2_Bw_Val0_0_0_x(i, j) > 0 Then
						' Because of Or, the test runs whenever ch_Jiki1_1_Active is 1, and also
						' whenever ch_Jiki1_1_BonBon is still 0, whatever the active flag is.
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
							' The bullet's reference point is (x + 5, y + 5), and the player's box
							' spans Px + 20 to Px + 50 across and Py + 30 to Py + 70 down. For
							' example, with Px = 100 and Py = 200, a bullet hits for x from 115 to
							' 145 and y from 225 to 265. A hit only sets ch_Jiki1_1_BonBon; the
							' bullet stays active.
							If ch_Teki1_1_V2_Bw_Val0_0_0_x(i, j) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V2_Bw_Val0_0_0_x(i, j) + 5 <= ch_Jiki1_1_Px + 50 Then
								If ch_Teki1_1_V2_Bw_Val0_0_0_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V2_Bw_Val0_0_0_y(i, j) + 5 <= ch_Jiki1_1_Py + 70 Then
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
	''' Resets every V6 slot, 60 per row for rows 0 to ch_Teki1_1_MAX. Each slot is parked off
	''' screen at x = m_Screen_Width + 2550 and at mid height, with the speeds, heading, timer and
	''' the acnt, stf and bonbon fields cleared and active set to 0.
	''' </summary>
	Public Sub InitTeki1_1_V6_Bw_Val0_0_0()
		Dim i As Integer
		Dim j As Integer
		
		For i = 0 To ch_Teki1_1_MAX
			For j = 0 To 59
				ch_Teki1_1_V6_Bw_Val0_0_0_x(i, j) = m_Screen_Width + 2550
				' This uses the same floating-point division before CInt as the V2 parking code,
				' so both families park at the same y for a given screen height.
				ch_Teki1_1_V6_Bw_Val0_0_0_y(i, j) = CInt((m_Screen_Height - 10) / 2)
				ch_Teki1_1_V6_Bw_Val0_0_0_dx(i, j) = 0
				ch_Teki1_1_V6_Bw_Val0_0_0_dy(i, j) = 0
				ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) = 0
				ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) = 0
				ch_Teki1_1_V6_Bw_Val0_0_0_acnt(i, j) = 0
				ch_Teki1_1_V6_Bw_Val0_0_0_stf(i, j) = 0
				ch_Teki1_1_V6_Bw_Val0_0_0_bonbon(i, j) = 0
				ch_Teki1_1_V6_Bw_Val0_0_0_bonbon_cnt(i, j) = 0
				ch_Teki1_1_V6_Bw_Val0_0_0_active(i, j) = 0
			Next j
			' The per-row counter is cleared once per row, after all 60 of that row's slots have
			' been reset.
			ch_Teki1_1_V6_Bw_Val0_0_0_cnt(i) = 0
		Next i
		
	End Sub
End Class
