' Fires and steers two groups of enemy bullets tied to enemy 56, each group kept in parallel
' arrays indexed by slot. Each Set routine runs once per frame, advances its group's frame counter
' through 1..180 and lets pattern routines spawn volleys at fixed counter values. The V4 Move
' routine turns each active bullet a little every frame, moves it, parks it once it leaves the
' screen, and flags a hit on the player. For the V6 group, Init must run before any Put so all
' slots start inactive, and Put only fills an inactive slot, so a bullet still in flight is never
' respawned. Spawn points follow enemy 56's position and its Rt1 values, and the layout differs
' with m_Back_No.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Frame counter for the V6 group, shared by SetTeki...V6 and Put_Ptn...V6. It runs 1..180 and
    ''' then returns to 0, so one firing cycle is 180 calls of the Set routine.
    ''' </summary>
    Public ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_cnt As Integer
    ''' <summary>
    ''' Frame counter for the V4 group, advanced only by SetTeki...V4, with the same 1..180 cycle as
    ''' the V6 counter.
    ''' </summary>
    Public ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_cnt As Integer

    ''' <summary>
    ''' Called once per frame and does anything only when m_Back_No is 2. The counter is raised
    ''' before the ten pattern calls, so after a reset the pattern routine first sees 1, and it
    ''' still sees 180 once before the counter returns to 0.
    ''' </summary>
    Sub SetTeki1_1_56_St2_V4_Tw_Enk_Val0_0_0()
        If m_Back_No = 2 Then
            ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_cnt += 1
            For i1 = 0 To 9
                Put_Ptn_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0(i1)
            Next
            If ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_cnt >= 180 Then
                ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_cnt = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Advances slots 0..39 of the V4 arrays and skips inactive slots entirely. Each ten-slot band
    ''' turns at its own rate per frame: 0..9 by +1.2 degrees, 10..19 by +0.8, 20..29 by -0.8 and
    ''' 30..39 by -1.2, all converted to radians.
    ''' </summary>
    Sub MoveTeki1_1_56_St2_V4_Tw_Enk_Val0_0_0()
        For i1 = 0 To 39
            If ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_active(i1) = 1 Then
                ' drt is a per-bullet turn timer that is raised before it is tested, so a zeroed
                ' drt reads 1 on the first frame and the bullet turns at once.
                ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_drt(i1) += 1
                If i1 >= 0 And i1 <= 9 Then
                    ' Turning happens while drt is 1..200. On the frame drt reaches 201 there is
                    ' no turn and it drops to 0, so the bullet turns on 200 of every 201 frames.
                    ' Over one run of 200 frames a 1.2-degree band turns 240 degrees in total and
                    ' a 0.8-degree band turns 160 degrees.
                    If ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_drt(i1) >= 1 And ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_drt(i1) <= 200 Then
                        ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dr(i1) += (Math.PI / 180) * 1.2
                    End If
                    If ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_drt(i1) >= 201 Then
                        ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_drt(i1) = 0
                    End If
                End If
                If i1 >= 10 And i1 <= 19 Then
                    If ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_drt(i1) >= 1 And ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_drt(i1) <= 200 Then
                        ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dr(i1) += (Math.PI / 180) * 0.8
                    End If
                    If ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_drt(i1) >= 201 Then
                        ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_drt(i1) = 0
                    End If
                End If
                If i1 >= 20 And i1 <= 29 Then
                    If ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_drt(i1) >= 1 And ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_drt(i1) <= 200 Then
                        ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dr(i1) -= (Math.PI / 180) * 0.8
                    End If
                    If ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_drt(i1) >= 201 Then
                        ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_drt(i1) = 0
                    End If
                End If
                If i1 >= 30 And i1 <= 39 Then
                    If ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_drt(i1) >= 1 And ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_drt(i1) <= 200 Then
                        ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dr(i1) -= (Math.PI / 180) * 1.2
                    End If
                    If ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_drt(i1) >= 201 Then
                        ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_drt(i1) = 0
                    End If
                End If
                ' The step is dx*cos(dr) and dy*sin(dr), each rounded by CInt to the nearest whole
                ' number, with ties going to the even value. For dx = dy = 8 and dr = 0 the bullet
                ' moves 8 in x and 0 in y. At dr = 90 degrees cos is only near zero, but rounding
                ' makes the x step exactly 0.
                ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_x(i1) += CInt(ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dx(i1) * Math.Cos(ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dr(i1)))
                ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_y(i1) += CInt(ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dy(i1) * Math.Sin(ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dr(i1)))
                ' A bullet is cleared only after it passes 60 pixels outside the 0..m_Screen_Width by
                ' 0..m_Screen_Height area.
                If ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_x(i1) <= -60 Or ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_x(i1) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_y(i1) <= -60 Or ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_y(i1) >= m_Screen_Height + 60 Then
                    ' The parked values are the same expressions InitTeki...V6 uses: far right of
                    ' the screen, vertically centred and with no speed. active = 0 makes later
                    ' passes skip the slot until it is spawned again.
                    ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_x(i1) = m_Screen_Width + 255 * 10
                    ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_y(i1) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dx(i1) = 0
                    ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dy(i1) = 0
                    ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_active(i1) = 0
                End If
                ' The hit test runs only for bullets with positive x and uses the position after
                ' this frame's move.
                If ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_x(i1) > 0 Then
                    ' The test applies while the player is active or not yet flagged as hit.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The point (x+5, y+5) must fall in the player box x from Px+20 to Px+30
                        ' and y from Py+30 to Py+70, all bounds inclusive. For example, with Px =
                        ' 100 and Py = 200 a bullet hits when x is 115..125 and y is 225..265.
                        If ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_x(i1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_x(i1) + 5 <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_y(i1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_y(i1) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ' This routine only ever sets BonBon to 1 and never clears it, so
                                ' several bullets hitting in one frame give the same result.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Parks all 60 slots off to the right, inactive, and zeroes the pattern counter, so the arrays
    ''' need at least 60 elements. For example, m_Screen_Height = 480 gives a parked y of 235.
    ''' </summary>
    Sub InitTeki1_1_56_St2_V6_Tw_Enk_Val0_0_0()
        For i2 = 0 To 59
            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_x(i2) = m_Screen_Width + 255 * 10
            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_y(i2) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dx(i2) = 0
            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dy(i2) = 0
            ' dr and drt are zeroed here too, and Put sets both again when it spawns into the
            ' slot.
            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i2) = 0
            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i2) = 0
            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_acnt(i2) = 0
            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_bonbon(i2) = 0
            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_bonbon_cnt(i2) = 0
            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_active(i2) = 0
        Next
        ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_cnt = 0
    End Sub
    ''' <summary>
    ''' Spawns one V6 bullet into slot Kazu1 if that slot is inactive. Kazu1 indexes the active
    ''' array before any range check, so it must be a valid slot. m_Back_No 2 uses two groups of
    ''' thirty slots and 5 uses six groups of ten, while any other value leaves the slot untouched.
    ''' </summary>
    Sub PutTeki1_1_56_St2_V6_Tw_Enk_Val0_0_0(ByVal Kazu1 As Integer)
        If m_Back_No = 2 Then
            If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_active(Kazu1) = 0 Then
                If Kazu1 >= 0 And Kazu1 <= 29 Then
                    ' With m_Back_No 2, slots 0..29 start at Px(56) - 20 - 1.3*Rt1_2(56) and slots
                    ' 30..59 at the mirror Px(56) + 40 + 1.3*Rt1_2(56), both at y = Py(56) + 125.
                    ' For example, Rt1_2(56) = 10 gives Px - 33 and Px + 53. Both groups leave at
                    ' 90 degrees with speed 8, heading along increasing y.
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 15 - 30 - 1.3 * ch_Teki1_1_Rt1_2(56) + 25 * 1
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 5 - 19 - 27 + 66 + 110
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(Kazu1) = (Math.PI / 180) * 90
                End If
                If Kazu1 >= 30 And Kazu1 <= 59 Then
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 15 + 30 + 1.3 * ch_Teki1_1_Rt1_2(56) + 25 * 1
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 5 - 19 - 27 + 66 + 110
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(Kazu1) = (Math.PI / 180) * 90
                End If
                ' These resets apply to both layouts. Setting active last marks the slot as busy,
                ' so a repeat call for it does nothing until active returns to 0.
                ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(Kazu1) = 0
                ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_acnt(Kazu1) = 0
                ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_bonbon(Kazu1) = 0
                ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_bonbon_cnt(Kazu1) = 0
                ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_active(Kazu1) = 1
            End If
        End If
        If m_Back_No = 5 Then
            If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_active(Kazu1) = 0 Then
                If Kazu1 >= 0 And Kazu1 <= 9 Then
                    ' With m_Back_No 5, the x offsets reduce to a shared sum S = 0.9*Rt1_2 +
                    ' 2.3*Rt1_3 + 4.9*Rt1_4 + 6.3*Rt1_5 of enemy 56. Slots 0..9, 10..19 and 20..29
                    ' start at Px - 80 - S, Px - 106 - S and Px - 126 - S. Slots 30..59 mirror
                    ' them at Px + 100 + S, Px + 126 + S and Px + 146 + S.
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 55 - 70 - 0.9 * ch_Teki1_1_Rt1_2(56) - 2.3 * ch_Teki1_1_Rt1_3(56) - 4.9 * ch_Teki1_1_Rt1_4(56) - 6.3 * ch_Teki1_1_Rt1_5(56) + 65 * 1 - 10 * 2
                    ' y is Py(56) - 119 for most groups, while the outermost groups, 20..29 and
                    ' 50..59, start 18 smaller at Py(56) - 137. A heading of 270 degrees makes sin
                    ' equal -1, so these bullets leave along decreasing y.
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 36 - 55 - 109 + 91
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(Kazu1) = (Math.PI / 180) * 270
                End If
                If Kazu1 >= 10 And Kazu1 <= 19 Then
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 55 - 70 - 0.9 * ch_Teki1_1_Rt1_2(56) - 2.3 * ch_Teki1_1_Rt1_3(56) - 4.9 * ch_Teki1_1_Rt1_4(56) - 6.3 * ch_Teki1_1_Rt1_5(56) + 65 * 1 - 10 * 4.6
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 36 - 55 - 109 + 91
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(Kazu1) = (Math.PI / 180) * 270
                End If
                If Kazu1 >= 20 And Kazu1 <= 29 Then
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 55 - 70 - 0.9 * ch_Teki1_1_Rt1_2(56) - 2.3 * ch_Teki1_1_Rt1_3(56) - 4.9 * ch_Teki1_1_Rt1_4(56) - 6.3 * ch_Teki1_1_Rt1_5(56) + 65 * 1 - 10 * 6.6
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 36 - 55 - 109 + 73
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(Kazu1) = (Math.PI / 180) * 270
                End If
                If Kazu1 >= 30 And Kazu1 <= 39 Then
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 55 + 70 + 0.9 * ch_Teki1_1_Rt1_2(56) + 2.3 * ch_Teki1_1_Rt1_3(56) + 4.9 * ch_Teki1_1_Rt1_4(56) + 6.3 * ch_Teki1_1_Rt1_5(56) + 65 * 1 + 10 * 2
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 36 - 55 - 109 + 91
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(Kazu1) = (Math.PI / 180) * 270
                End If
                If Kazu1 >= 40 And Kazu1 <= 49 Then
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 55 + 70 + 0.9 * ch_Teki1_1_Rt1_2(56) + 2.3 * ch_Teki1_1_Rt1_3(56) + 4.9 * ch_Teki1_1_Rt1_4(56) + 6.3 * ch_Teki1_1_Rt1_5(56) + 65 * 1 + 10 * 4.6
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 36 - 55 - 109 + 91
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(Kazu1) = (Math.PI / 180) * 270
                End If
                If Kazu1 >= 50 And Kazu1 <= 59 Then
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 55 + 70 + 0.9 * ch_Teki1_1_Rt1_2(56) + 2.3 * ch_Teki1_1_Rt1_3(56) + 4.9 * ch_Teki1_1_Rt1_4(56) + 6.3 * ch_Teki1_1_Rt1_5(56) + 65 * 1 + 10 * 6.6
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 36 - 55 - 109 + 73
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(Kazu1) = (Math.PI / 180) * 270
                End If
                ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(Kazu1) = 0
                ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_acnt(Kazu1) = 0
                ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_bonbon(Kazu1) = 0
                ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_bonbon_cnt(Kazu1) = 0
                ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_active(Kazu1) = 1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fires one volley when the V6 counter equals 10 + 10*ie1, filling slot ie1 in each of the six
    ''' ten-slot bands. With ie1 running 0..9 from the Set routine, volleys fall on counts 10, 20,
    ''' ..., 100. For example, count 30 matches only ie1 = 2 and spawns slots 2, 12, 22, 32, 42 and
    ''' 52. Counts 101..180 fire nothing, which gives a pause before the cycle repeats.
    ''' </summary>
    Sub Put_Ptn_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0(ByVal ie1 As Integer)
        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_cnt = 10 + 10 * ie1 Then
            PutTeki1_1_56_St2_V6_Tw_Enk_Val0_0_0(ie1)
            PutTeki1_1_56_St2_V6_Tw_Enk_Val0_0_0(10 + ie1)
            PutTeki1_1_56_St2_V6_Tw_Enk_Val0_0_0(20 + ie1)
            PutTeki1_1_56_St2_V6_Tw_Enk_Val0_0_0(30 + ie1)
            PutTeki1_1_56_St2_V6_Tw_Enk_Val0_0_0(40 + ie1)
            PutTeki1_1_56_St2_V6_Tw_Enk_Val0_0_0(50 + ie1)
        End If
    End Sub
    ''' <summary>
    ''' Per-frame driver for the V6 group when m_Back_No is 2 or 5. As in the V4 driver, the counter
    ''' is raised before the pattern calls and reset to 0 only after they have seen it, so each
    ''' cycle covers counts 1..180.
    ''' </summary>
    Sub SetTeki1_1_56_St2_V6_Tw_Enk_Val0_0_0()
        If m_Back_No = 2 Or m_Back_No = 5 Then
            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_cnt += 1
            For i1 = 0 To 9
                Put_Ptn_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0(i1)
            Next
            If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_cnt >= 180 Then
                ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_cnt = 0
            End If
        End If
    End Sub
End Class
