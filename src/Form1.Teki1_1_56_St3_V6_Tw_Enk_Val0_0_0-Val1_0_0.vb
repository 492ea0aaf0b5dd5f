' Spawns, steers and retires two pools of 60 projectile slots that start near the enemy at index
' 56 of the ch_Teki1_1 arrays, with start layouts chosen by m_Back_No (only 3 and 5 are handled).
' On each call, a Set routine advances a per-pool counter that wraps at 180. When the counter
' reaches 10, 20, … 100, its Put_Ptn helper arms six slots at once, one from each block of ten,
' through the Put routine, which fills a slot only while it is inactive. For the first pool, the
' Move routine bends each active slot's heading on a 200-tick cycle and steps it by its speed; it
' also parks the slot off-screen once it leaves a 60-pixel margin and raises ch_Jiki1_1_BonBon
' when the slot lands in the player's hit box. The Init routine resets the second pool to that
' same parked, inactive state and zeroes its counter, so its schedule starts fresh.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Spawn-schedule counter for the second pool: incremented once per Set call, wrapped to 0
    ''' after reaching 180, and cleared by the Init routine.
    ''' </summary>
    Public ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_cnt As Integer

    ''' <summary>
    ''' Arms slot Kazu1 (0–59) of the first pool at a start point relative to
    ''' ch_Teki1_1_Px(56)/Py(56) chosen by its block of ten; speed is 8 on both axes, and only the
    ''' heading differs between layouts. A call for a slot that is still active does nothing, so a
    ''' wave that comes due while those slots are flying is dropped for them.
    ''' </summary>
    Sub PutTeki1_1_56_St3_V6_Tw_Enk_Val0_0_0(ByVal Kazu1 As Integer)
        If m_Back_No = 3 Then
            If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_active(Kazu1) = 0 Then
                If Kazu1 >= 0 And Kazu1 <= 9 Then
                    ' For layout 3, blocks 0–9, 10–19 and 20–29 form a left cluster offset in x by
                    ' −11, 0 and +11 and in y by −11, 0 and −11, so the middle lane sits 11 lower;
                    ' blocks 30–59 mirror it on the right. With Rt1_2(56) = 0, the middle lanes
                    ' start at (Px−15, Py+113) and (Px+35, Py+113), each 25 from Px+10; each unit
                    ' of Rt1_2 moves both clusters 0.7 further outward.
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 10 - 25 - 0.7 * ch_Teki1_1_Rt1_2(56) + 20 - 11
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 + 23 + 100 - 11
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ' Because the Move step adds sin(dr) to y, a 90° heading gives a first step of
                    ' (0, +8) after CInt rounding.
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(Kazu1) = 90 * Math.PI / 180
                End If
                If Kazu1 >= 10 And Kazu1 <= 19 Then
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 10 - 25 - 0.7 * ch_Teki1_1_Rt1_2(56) + 20
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 + 23 + 100
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(Kazu1) = 90 * Math.PI / 180
                End If
                If Kazu1 >= 20 And Kazu1 <= 29 Then
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 10 - 25 - 0.7 * ch_Teki1_1_Rt1_2(56) + 20 + 11
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 + 23 + 100 - 11
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(Kazu1) = 90 * Math.PI / 180
                End If
                If Kazu1 >= 30 And Kazu1 <= 39 Then
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 10 + 25 + 0.7 * ch_Teki1_1_Rt1_2(56) + 20 + 11
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 + 23 + 100 - 11
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(Kazu1) = 90 * Math.PI / 180
                End If
                If Kazu1 >= 40 And Kazu1 <= 49 Then
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 10 + 25 + 0.7 * ch_Teki1_1_Rt1_2(56) + 20
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 + 23 + 100
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(Kazu1) = 90 * Math.PI / 180
                End If
                If Kazu1 >= 50 And Kazu1 <= 59 Then
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 10 + 25 + 0.7 * ch_Teki1_1_Rt1_2(56) + 20 - 11
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 + 23 + 100 - 11
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(Kazu1) = 90 * Math.PI / 180
                End If

                ' Clearing drt restarts the Move routine's steering cycle at its sharp 9°-per-tick
                ' phase; the other per-slot fields are zeroed so nothing from the slot's previous
                ' flight carries over.
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(Kazu1) = 0
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_acnt(Kazu1) = 0
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_bonbon(Kazu1) = 0
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_bonbon_cnt(Kazu1) = 0
                ' Set last, this marks the slot as moving until it leaves the screen, and it makes
                ' further Put calls on the slot no-ops.
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_active(Kazu1) = 1
            End If
        End If

        If m_Back_No = 5 Then
            If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_active(Kazu1) = 0 Then
                If Kazu1 >= 0 And Kazu1 <= 29 Then
                    ' For layout 5 the pool splits into two halves of 30, and all slots of a half
                    ' share one point. With S = 0.9·Rt1_2 + 2.3·Rt1_3 + 4.9·Rt1_4, x is Px−50−S on
                    ' the left and Px+70+S on the right, mirrored about Px+10, while y is Py−210
                    ' for both.
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 45 - 60 - 0.9 * ch_Teki1_1_Rt1_2(56) - 2.3 * ch_Teki1_1_Rt1_3(56) - 4.9 * ch_Teki1_1_Rt1_4(56) + 55
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 36 - 55 - 109
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ' 270° gives a first step of (0, −8), toward smaller y, which is the opposite
                    ' of layout 3.
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(Kazu1) = 270 * Math.PI / 180
                End If
                If Kazu1 >= 30 And Kazu1 <= 59 Then
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 45 + 60 + 0.9 * ch_Teki1_1_Rt1_2(56) + 2.3 * ch_Teki1_1_Rt1_3(56) + 4.9 * ch_Teki1_1_Rt1_4(56) + 55
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 36 - 55 - 109
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(Kazu1) = 270 * Math.PI / 180
                End If

                ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(Kazu1) = 0
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_acnt(Kazu1) = 0
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_bonbon(Kazu1) = 0
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_bonbon_cnt(Kazu1) = 0
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_active(Kazu1) = 1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fires one wave: when the counter equals 10 + 10·ie1, it arms slot ie1 of each block of ten.
    ''' For example, ie1 = 3 matches at counter 40 and arms slots 3, 13, 23, 33, 43 and 53.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0(ByVal ie1 As Integer)
        If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_cnt = 10 + 10 * ie1 Then
            PutTeki1_1_56_St3_V6_Tw_Enk_Val0_0_0(ie1)
            PutTeki1_1_56_St3_V6_Tw_Enk_Val0_0_0(10 + ie1)
            PutTeki1_1_56_St3_V6_Tw_Enk_Val0_0_0(20 + ie1)
            PutTeki1_1_56_St3_V6_Tw_Enk_Val0_0_0(30 + ie1)
            PutTeki1_1_56_St3_V6_Tw_Enk_Val0_0_0(40 + ie1)
            PutTeki1_1_56_St3_V6_Tw_Enk_Val0_0_0(50 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Only layouts 3 and 5 advance the counter; for any other m_Back_No the schedule stays frozen
    ''' at its current value.
    ''' </summary>
    Sub SetTeki1_1_56_St3_V6_Tw_Enk_Val0_0_0()
        If m_Back_No = 3 Or m_Back_No = 5 Then
            ' Because the counter is incremented before the checks, the first call after a reset
            ' sees 1. Waves therefore come at counter values 10 through 100, ten calls apart,
            ' followed by 80 quiet calls.
            ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_cnt += 1
            For ie1 As Integer = 0 To 9
                Put_Ptn_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0(ie1)
            Next ie1
            ' The counter drops back to 0 only after this call's checks, giving a 180-call cycle
            ' in which each slot index gets one launch chance, taken only if that slot has already
            ' been retired.
            If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_cnt >= 180 Then ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_cnt = 0
        End If
    End Sub

    ''' <summary>
    ''' Advances every active slot of the first pool by one tick, in this order: steer, move, retire
    ''' if off-screen, then test the player's hit box.
    ''' </summary>
    Sub MoveTeki1_1_56_St3_V6_Tw_Enk_Val0_0_0()
        For ie1 As Integer = 0 To 59
            If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_active(ie1) = 1 Then
                ' drt counts ticks within the steering cycle. Ticks 1–20 turn 9° each, 180° in
                ' all, which reverses the heading; ticks 21–200 turn gently; the tick that reaches
                ' 201 applies no turn and resets drt to 0, so the next tick starts a fresh
                ' reversal.
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) += 1
                If ie1 >= 0 And ie1 <= 9 Then
                    ' Blocks 0–29 turn in the negative direction and blocks 30–59 in the positive
                    ' one, so the mirrored clusters curve in mirrored ways. For example, block 0–9
                    ' starting at 90° reaches −90° after tick 20.
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) >= 1 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) <= 20 Then ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(ie1) -= 9 * Math.PI / 180
                    ' The slow-phase rate falls across the three blocks of a cluster, at 1.2°,
                    ' 0.8° and 0.4° per tick. Over ticks 21–200 that totals 216°, 144° and 72°, so
                    ' the lanes fan apart.
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) >= 21 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) <= 200 Then ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(ie1) -= 1.2 * Math.PI / 180
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) >= 201 Then ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) = 0
                End If
                If ie1 >= 10 And ie1 <= 19 Then
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) >= 1 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) <= 20 Then ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(ie1) -= 9 * Math.PI / 180
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) >= 21 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) <= 200 Then ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(ie1) -= 0.8 * Math.PI / 180
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) >= 201 Then ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) = 0
                End If
                If ie1 >= 20 And ie1 <= 29 Then
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) >= 1 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) <= 20 Then ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(ie1) -= 9 * Math.PI / 180
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) >= 21 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) <= 200 Then ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(ie1) -= 0.4 * Math.PI / 180
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) >= 201 Then ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) = 0
                End If
                If ie1 >= 30 And ie1 <= 39 Then
                    ' Same schedule as blocks 0–9, with the sign flipped.
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) >= 1 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) <= 20 Then ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(ie1) += 9 * Math.PI / 180
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) >= 21 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) <= 200 Then ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(ie1) += 1.2 * Math.PI / 180
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) >= 201 Then ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) = 0
                End If
                If ie1 >= 40 And ie1 <= 49 Then
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) >= 1 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) <= 20 Then ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(ie1) += 9 * Math.PI / 180
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) >= 21 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) <= 200 Then ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(ie1) += 0.8 * Math.PI / 180
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) >= 201 Then ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) = 0
                End If
                If ie1 >= 50 And ie1 <= 59 Then
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) >= 1 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) <= 20 Then ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(ie1) += 9 * Math.PI / 180
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) >= 21 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) <= 200 Then ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(ie1) += 0.4 * Math.PI / 180
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) >= 201 Then ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(ie1) = 0
                End If

                ' CInt rounds each step to a whole pixel. At speed 8 a heading of exactly 90°
                ' moves (0, 8), while at 45° each axis moves CInt(5.657) = 6.
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_x(ie1) += CInt(ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dx(ie1) * Math.Cos(ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(ie1)))
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_y(ie1) += CInt(ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dy(ie1) * Math.Sin(ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(ie1)))

                ' A slot is retired once it is 60 or more pixels beyond any screen edge; the
                ' comparisons include the bound, so x = −60 already counts as outside.
                If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_x(ie1) <= -60 Or ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_x(ie1) >= m_Screen_Width + 60 _
                Or ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_y(ie1) <= -60 Or ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_y(ie1) >= m_Screen_Height + 60 Then
                    ' A retired slot is parked far to the right with zero speed and active
                    ' cleared, which frees it for the next Put call.
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_x(ie1) = m_Screen_Width + 2550
                    ' Integer division here goes through Double and rounds to even. m_Screen_Height=481 gives
                    ' 235.5, which rounds to 236.
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_y(ie1) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dx(ie1) = 0
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dy(ie1) = 0
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_active(ie1) = 0
                End If

                ' Slots with x at or below 0 are never tested against the player.
                If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_x(ie1) > 0 Then
                    ' The test runs when the player is active or its BonBon flag is still clear.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The slot's point (x+5, y+5) must fall within Px+20..Px+30 and
                        ' Py+30..Py+70 of the player, bounds included. For example, with the
                        ' player at (100, 200), a slot at (117, 240) tests (122, 245) and hits.
                        If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_x(ie1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_x(ie1) + 5 <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_y(ie1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_y(ie1) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ' The flag is only set here, and the slot keeps moving after the
                                ' hit.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next ie1
    End Sub

    ''' <summary>
    ''' Puts all 60 slots of the second pool into the parked, inactive state that retirement uses,
    ''' and zeroes the counter so the next Set call sees 1.
    ''' </summary>
    Sub InitTeki1_1_56_St3_V6_Tw_Enk_Val1_0_0()
        For ie1 As Integer = 0 To 59
            ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_x(ie1) = m_Screen_Width + 2550
            ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_y(ie1) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dx(ie1) = 0
            ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dy(ie1) = 0
            ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dr(ie1) = 0
            ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_drt(ie1) = 0
            ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_acnt(ie1) = 0
            ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_bonbon(ie1) = 0
            ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_bonbon_cnt(ie1) = 0
            ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_active(ie1) = 0
        Next ie1
        ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_cnt = 0
    End Sub

    ''' <summary>
    ''' Arms slot Kazu1 of the second pool. Unlike the first pool's layout 3, both layouts here work
    ''' in halves of 30: slots 0–29 share one start point and slots 30–59 share its mirror.
    ''' </summary>
    Sub PutTeki1_1_56_St3_V6_Tw_Enk_Val1_0_0(ByVal Kazu1 As Integer)
        If m_Back_No = 3 Then
            If ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_active(Kazu1) = 0 Then
                If Kazu1 >= 0 And Kazu1 <= 29 Then
                    ' For layout 3, with S = 0.8·Rt1_2 + 3.3·Rt1_3 + 5.8·Rt1_4 + 6.7·Rt1_5 at
                    ' index 56, x is Px−30−S on the left and Px+50+S on the right, symmetric about
                    ' Px+10. The y sum works out to Py+33.
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 25 - 40 - 0.8 * ch_Teki1_1_Rt1_2(56) - 3.3 * ch_Teki1_1_Rt1_3(56) - 5.8 * ch_Teki1_1_Rt1_4(56) - 6.7 * ch_Teki1_1_Rt1_5(56) + 35
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 22 - 28 - 37 - 70 + 200
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dr(Kazu1) = 90 * Math.PI / 180
                End If
                If Kazu1 >= 30 And Kazu1 <= 59 Then
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 25 + 40 + 0.8 * ch_Teki1_1_Rt1_2(56) + 3.3 * ch_Teki1_1_Rt1_3(56) + 5.8 * ch_Teki1_1_Rt1_4(56) + 6.7 * ch_Teki1_1_Rt1_5(56) + 35
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 22 - 28 - 37 - 70 + 200
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dr(Kazu1) = 90 * Math.PI / 180
                End If

                ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_drt(Kazu1) = 0
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_acnt(Kazu1) = 0
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_bonbon(Kazu1) = 0
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_bonbon_cnt(Kazu1) = 0
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_active(Kazu1) = 1
            End If
        End If

        If m_Back_No = 5 Then
            If ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_active(Kazu1) = 0 Then
                If Kazu1 >= 0 And Kazu1 <= 29 Then
                    ' Layout 5 takes the first pool's layout-5 points and moves them 47 further
                    ' outward on each side, to Px−97−S and Px+117+S (still centred on Px+10), and
                    ' 49 larger in y, to Py−161.
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 45 - 60 - 0.9 * ch_Teki1_1_Rt1_2(56) - 2.3 * ch_Teki1_1_Rt1_3(56) - 4.9 * ch_Teki1_1_Rt1_4(56) + 55 - 47
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 36 - 55 - 109 + 75 - 26
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dr(Kazu1) = 270 * Math.PI / 180
                End If
                If Kazu1 >= 30 And Kazu1 <= 59 Then
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 45 + 60 + 0.9 * ch_Teki1_1_Rt1_2(56) + 2.3 * ch_Teki1_1_Rt1_3(56) + 4.9 * ch_Teki1_1_Rt1_4(56) + 55 + 47
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 36 - 55 - 109 + 75 - 26
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dr(Kazu1) = 270 * Math.PI / 180
                End If

                ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_drt(Kazu1) = 0
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_acnt(Kazu1) = 0
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_bonbon(Kazu1) = 0
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_bonbon_cnt(Kazu1) = 0
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_active(Kazu1) = 1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies the same wave rule as the first pool, but to the second pool's counter and slots.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0(ByVal ie1 As Integer)
        If ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_cnt = 10 + 10 * ie1 Then
            PutTeki1_1_56_St3_V6_Tw_Enk_Val1_0_0(ie1)
            PutTeki1_1_56_St3_V6_Tw_Enk_Val1_0_0(10 + ie1)
            PutTeki1_1_56_St3_V6_Tw_Enk_Val1_0_0(20 + ie1)
            PutTeki1_1_56_St3_V6_Tw_Enk_Val1_0_0(30 + ie1)
            PutTeki1_1_56_St3_V6_Tw_Enk_Val1_0_0(40 + ie1)
            PutTeki1_1_56_St3_V6_Tw_Enk_Val1_0_0(50 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Runs the same 180-call schedule as the first pool, driven by this pool's own counter.
    ''' </summary>
    Sub SetTeki1_1_56_St3_V6_Tw_Enk_Val1_0_0()
        If m_Back_No = 3 Or m_Back_No = 5 Then
            ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_cnt += 1
            For ie1 As Integer = 0 To 9
                Put_Ptn_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0(ie1)
            Next ie1
            If ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_cnt >= 180 Then ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_cnt = 0
        End If
    End Sub

End Class
