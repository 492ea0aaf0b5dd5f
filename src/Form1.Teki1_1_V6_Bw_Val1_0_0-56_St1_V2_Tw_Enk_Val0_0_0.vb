' Spawns, steers and retires two families of enemy bullets kept in shared Form1 arrays, driven by
' repeated per-frame calls. The sixty-slot family, indexed by emitter Kazu0 and slot Kazu1, runs
' while m_Back_No is 4 or 5: a per-emitter counter in SetTeki1_1_V6_Bw_Val1_0_0 picks six-bullet
' volleys through Put_Ptn, PutTeki1_1_V6_Bw_Val1_0_0 places each bullet relative to the emitter's
' Px and Py, and MoveTeki1_1_V6_Bw_Val1_0_0 curves, moves, retires and hit-tests every active
' bullet. The twenty-slot family around emitter 56 takes the same counter, pattern and put path
' while m_Back_No is 1 or 5. A slot is refilled only when its active flag is 0, which Init and the
' off-screen retirement in Move set.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Tick counter for the twenty-slot family. Init sets it to 0, each Set call in background 1 or
    ''' 5 adds 1, and Put_Ptn compares it with 10, 20 … 100 to decide when a pair fires.
    ''' </summary>
    Public ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_cnt As Integer

    ''' <summary>
    ''' Fills slot Kazu1 (0..59) of emitter Kazu0 in background 4 or 5, and only if that slot is
    ''' inactive. Slots come in groups of ten: 0-29 form one side of the volley and 30-59 the
    ''' mirrored side, with each group a step further out.
    ''' </summary>
    Public Sub PutTeki1_1_V6_Bw_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If m_Back_No = 4 Then
            ' A slot still in flight is left alone, so a volley that reaches a busy slot simply
            ' has one bullet fewer.
            If ch_Teki1_1_V6_Bw_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
                ' Position is written only for emitters 46..48. For any other Kazu0 the slot keeps
                ' its old x, y, dx and dy, while the heading and counters below are still reset
                ' and the slot is activated.
                If Kazu0 >= 46 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' Example: with Px 500 and all three Rt1 values 0, x = 500-131-146+141 =
                        ' 364 and y = Py-118. Groups 10-19 and 20-29 step 46 right and 19 down,
                        ' giving 410/Py-99 and 456/Py-80.
                        ch_Teki1_1_V6_Bw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 131 - 146 - 1.6 * ch_Teki1_1_Rt1_2(Kazu0) - 4.5 * ch_Teki1_1_Rt1_3(Kazu0) - 2.5 * ch_Teki1_1_Rt1_4(Kazu0) + 141
                        ch_Teki1_1_V6_Bw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 38 - 37 + 42 - 60
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V6_Bw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 131 - 146 - 1.6 * ch_Teki1_1_Rt1_2(Kazu0) - 4.5 * ch_Teki1_1_Rt1_3(Kazu0) - 2.5 * ch_Teki1_1_Rt1_4(Kazu0) + 141 + 46
                        ch_Teki1_1_V6_Bw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 38 - 37 + 42 - 60 + 19
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 29 Then
                        ch_Teki1_1_V6_Bw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 131 - 146 - 1.6 * ch_Teki1_1_Rt1_2(Kazu0) - 4.5 * ch_Teki1_1_Rt1_3(Kazu0) - 2.5 * ch_Teki1_1_Rt1_4(Kazu0) + 141 + 46 * 2
                        ch_Teki1_1_V6_Bw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 38 - 37 + 42 - 60 + 38
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 39 Then
                        ' The 146 and Rt1 terms flip sign, so each right slot mirrors its left
                        ' partner around Px(Kazu0)+10 for any Rt1 values. With the numbers above
                        ' this gives 656, then 610 and 564 for 40-49 and 50-59, on the same y
                        ' rows.
                        ch_Teki1_1_V6_Bw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 131 + 146 + 1.6 * ch_Teki1_1_Rt1_2(Kazu0) + 4.5 * ch_Teki1_1_Rt1_3(Kazu0) + 2.5 * ch_Teki1_1_Rt1_4(Kazu0) + 141
                        ch_Teki1_1_V6_Bw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 38 - 37 + 42 - 60
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 49 Then
                        ch_Teki1_1_V6_Bw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 131 + 146 + 1.6 * ch_Teki1_1_Rt1_2(Kazu0) + 4.5 * ch_Teki1_1_Rt1_3(Kazu0) + 2.5 * ch_Teki1_1_Rt1_4(Kazu0) + 141 - 46
                        ch_Teki1_1_V6_Bw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 38 - 37 + 42 - 60 + 19
                    End If
                    If Kazu1 >= 50 And Kazu1 <= 59 Then
                        ch_Teki1_1_V6_Bw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 131 + 146 + 1.6 * ch_Teki1_1_Rt1_2(Kazu0) + 4.5 * ch_Teki1_1_Rt1_3(Kazu0) + 2.5 * ch_Teki1_1_Rt1_4(Kazu0) + 141 - 46 * 2
                        ch_Teki1_1_V6_Bw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 38 - 37 + 42 - 60 + 38
                    End If
                End If
                If Kazu0 >= 46 And Kazu0 <= 48 Then
                    ' Starting speed is 13 per axis. Move raises it to 23 once the sharp-turn
                    ' phase ends.
                    ch_Teki1_1_V6_Bw_Val1_0_0_dx(Kazu0, Kazu1) = 13
                    ch_Teki1_1_V6_Bw_Val1_0_0_dy(Kazu0, Kazu1) = 13
                End If

                ' 0-29 start at 5π/4, where cos and sin are both negative, so x and y both
                ' decrease. 30-59 start at 7π/4, where cos is positive and sin negative, which is
                ' the mirror heading.
                If Kazu1 >= 0 And Kazu1 <= 29 Then
                    ch_Teki1_1_V6_Bw_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI + Math.PI / 4.0
                End If
                If Kazu1 >= 30 And Kazu1 <= 59 Then
                    ch_Teki1_1_V6_Bw_Val1_0_0_dr(Kazu0, Kazu1) = 2 * Math.PI - Math.PI / 4.0
                End If
                ' drt is set to 0 so Move's first tick reads 1 and begins the sharp-turn phase.
                ch_Teki1_1_V6_Bw_Val1_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Bw_Val1_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Bw_Val1_0_0_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V6_Bw_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Bw_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ' The active flag is set last; Move only touches slots whose flag is 1.
                ch_Teki1_1_V6_Bw_Val1_0_0_active(Kazu0, Kazu1) = 1
            End If
        End If

        If m_Back_No = 5 Then
            If ch_Teki1_1_V6_Bw_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
                ' Background 5 uses emitters 41..45 and a different offset set for each group.
                If Kazu0 >= 41 And Kazu0 <= 45 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' With Rt1 values 0, group 0 lands at Px-95/Py-105, group 1 at
                        ' Px-140/Py-56 and group 2 at Px-120/Py-186. Group 2's x also carries -5.9
                        ' times Rt1_2 from its two Rt1_2 terms.
                        ch_Teki1_1_V6_Bw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 - 75 - 4 * ch_Teki1_1_Rt1_2(Kazu0) - 8.4 * ch_Teki1_1_Rt1_3(Kazu0) + 70 - 6 * 5
                        ch_Teki1_1_V6_Bw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 138 + 32 + 195 - 7 * 27
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V6_Bw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 - 75 - 4 * ch_Teki1_1_Rt1_2(Kazu0) - 8.4 * ch_Teki1_1_Rt1_3(Kazu0) + 70 - 3 * 25
                        ch_Teki1_1_V6_Bw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 138 + 32 + 195 - 140
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 29 Then
                        ch_Teki1_1_V6_Bw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 50 - 65 - 4 * ch_Teki1_1_Rt1_2(Kazu0) - 1.9 * ch_Teki1_1_Rt1_2(Kazu0) + 60 - 65
                        ch_Teki1_1_V6_Bw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 138 - 62 + 60 - 41
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 39 Then
                        ' The mirrored groups land at Px+115, Px+160 and Px+140 on the same y
                        ' rows. Every Rt1 term flips sign, so each pair again centres on
                        ' Px(Kazu0)+10.
                        ch_Teki1_1_V6_Bw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 + 75 + 4 * ch_Teki1_1_Rt1_2(Kazu0) + 8.4 * ch_Teki1_1_Rt1_3(Kazu0) + 70 + 6 * 5
                        ch_Teki1_1_V6_Bw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 138 + 32 + 195 - 7 * 27
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 49 Then
                        ch_Teki1_1_V6_Bw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 + 75 + 4 * ch_Teki1_1_Rt1_2(Kazu0) + 8.4 * ch_Teki1_1_Rt1_3(Kazu0) + 70 + 3 * 25
                        ch_Teki1_1_V6_Bw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 138 + 32 + 195 - 140
                    End If
                    If Kazu1 >= 50 And Kazu1 <= 59 Then
                        ch_Teki1_1_V6_Bw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 50 + 65 + 4 * ch_Teki1_1_Rt1_2(Kazu0) + 1.9 * ch_Teki1_1_Rt1_2(Kazu0) + 60 + 65
                        ch_Teki1_1_V6_Bw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 138 - 62 + 60 - 41
                    End If
                End If
                If Kazu0 >= 41 And Kazu0 <= 45 Then
                    ch_Teki1_1_V6_Bw_Val1_0_0_dx(Kazu0, Kazu1) = 13
                    ch_Teki1_1_V6_Bw_Val1_0_0_dy(Kazu0, Kazu1) = 13
                End If

                If Kazu1 >= 0 And Kazu1 <= 29 Then
                    ch_Teki1_1_V6_Bw_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI + Math.PI / 4.0
                End If
                If Kazu1 >= 30 And Kazu1 <= 59 Then
                    ch_Teki1_1_V6_Bw_Val1_0_0_dr(Kazu0, Kazu1) = 2 * Math.PI - Math.PI / 4.0
                End If
                ch_Teki1_1_V6_Bw_Val1_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Bw_Val1_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Bw_Val1_0_0_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V6_Bw_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Bw_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Bw_Val1_0_0_active(Kazu0, Kazu1) = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fires one volley when the emitter's counter equals 5+5*ie1. For example, ie1 3 fires at
    ''' count 20 into slots 3, 13, 23, 33, 43 and 53, one per group. Over ie1 0..9 the ten volleys
    ''' fall at counts 5..50, each in its own column of slots.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_V6_Bw_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_V6_Bw_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V6_Bw_Val1_0_0(Kazu0, ie1)
            PutTeki1_1_V6_Bw_Val1_0_0(Kazu0, 10 + ie1)
            PutTeki1_1_V6_Bw_Val1_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V6_Bw_Val1_0_0(Kazu0, 30 + ie1)
            PutTeki1_1_V6_Bw_Val1_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_V6_Bw_Val1_0_0(Kazu0, 50 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Adds one tick for emitter Kazu0 and offers all ten pattern indices that tick; at most one
    ''' matches. After a reset the next call makes the count 1, so a cycle is 300 calls with volleys
    ''' only in its first 50.
    ''' </summary>
    Public Sub SetTeki1_1_V6_Bw_Val1_0_0(ByVal Kazu0 As Integer)

        ' In any other background the counter stays where it is and nothing is spawned.
        If m_Back_No = 4 Or m_Back_No = 5 Then
            ch_Teki1_1_V6_Bw_Val1_0_0_cnt(Kazu0) += 1
            For ie1 As Integer = 0 To 9
                Put_Ptn_Teki1_1_V6_Bw_Val1_0_0(Kazu0, ie1)
            Next ie1
            ' Emitters 54 and 55 take the same 300 limit as every other index.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V6_Bw_Val1_0_0_cnt(Kazu0) >= 300 Then
                    ch_Teki1_1_V6_Bw_Val1_0_0_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V6_Bw_Val1_0_0_cnt(Kazu0) >= 300 Then
                    ch_Teki1_1_V6_Bw_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Runs once per tick over emitters 0..ch_Teki1_1_MAX and slots 0..59, so every per-bullet
    ''' array must cover both ranges.
    ''' </summary>
    Public Sub MoveTeki1_1_V6_Bw_Val1_0_0()
        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 59
                If ch_Teki1_1_V6_Bw_Val1_0_0_active(i, j) = 1 Then
                    ' drt counts ticks since spawn: ticks 1-10 are a sharp turn, 11-200 a gentle
                    ' turn at higher speed, and 201 wraps back to 0.
                    ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) += 1
                    ' Turning happens only in background 4 or 5. In other backgrounds live bullets
                    ' keep flying straight at their current heading and speed.
                    If m_Back_No = 4 Or m_Back_No = 5 Then
                        ' Groups 0-29 subtract from dr and groups 30-59 add the same amounts, so
                        ' the two sides curve as mirror images.
                        If j >= 0 And j <= 9 Then
                            If ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) >= 1 And ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) <= 10 Then
                                ' After ten ticks a left bullet has dr ≈ 3.927-2.269 = 1.658, with
                                ' cos ≈ -0.087 and sin ≈ 0.996, so it is heading almost purely
                                ' along +y. The right side reaches ≈ 7.767 (1.484 modulo 2π), with
                                ' cos ≈ +0.087.
                                ch_Teki1_1_V6_Bw_Val1_0_0_dr(i, j) -= 0.22689280275926285
                            End If
                            If ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) >= 11 And ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) <= 200 Then
                                ' The 190 gentle ticks add about 5.31 rad of further turning,
                                ' while the speed is held at 23 from tick 11 on.
                                ch_Teki1_1_V6_Bw_Val1_0_0_dr(i, j) -= 0.027925268031909273
                                ch_Teki1_1_V6_Bw_Val1_0_0_dx(i, j) = 23
                                ch_Teki1_1_V6_Bw_Val1_0_0_dy(i, j) = 23
                            End If
                            ' Tick 201 applies no turn. The reset makes the next tick 1 again, so
                            ' the sharp and gentle phases repeat for as long as the bullet lives.
                            If ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) >= 201 Then
                                ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) = 0
                            End If
                        End If
                        If j >= 10 And j <= 19 Then
                            If ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) >= 1 And ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) <= 10 Then
                                ch_Teki1_1_V6_Bw_Val1_0_0_dr(i, j) -= 0.22689280275926285
                            End If
                            If ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) >= 11 And ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) <= 200 Then
                                ch_Teki1_1_V6_Bw_Val1_0_0_dr(i, j) -= 0.027925268031909273
                                ch_Teki1_1_V6_Bw_Val1_0_0_dx(i, j) = 23
                                ch_Teki1_1_V6_Bw_Val1_0_0_dy(i, j) = 23
                            End If
                            If ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) >= 201 Then
                                ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) = 0
                            End If
                        End If
                        If j >= 20 And j <= 29 Then
                            If ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) >= 1 And ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) <= 10 Then
                                ch_Teki1_1_V6_Bw_Val1_0_0_dr(i, j) -= 0.22689280275926285
                            End If
                            If ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) >= 11 And ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) <= 200 Then
                                ch_Teki1_1_V6_Bw_Val1_0_0_dr(i, j) -= 0.027925268031909273
                                ch_Teki1_1_V6_Bw_Val1_0_0_dx(i, j) = 23
                                ch_Teki1_1_V6_Bw_Val1_0_0_dy(i, j) = 23
                            End If
                            If ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) >= 201 Then
                                ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) = 0
                            End If
                        End If
                        If j >= 30 And j <= 39 Then
                            If ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) >= 1 And ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) <= 10 Then
                                ch_Teki1_1_V6_Bw_Val1_0_0_dr(i, j) += 0.22689280275926285
                            End If
                            If ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) >= 11 And ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) <= 200 Then
                                ch_Teki1_1_V6_Bw_Val1_0_0_dr(i, j) += 0.027925268031909273
                                ch_Teki1_1_V6_Bw_Val1_0_0_dx(i, j) = 23
                                ch_Teki1_1_V6_Bw_Val1_0_0_dy(i, j) = 23
                            End If
                            If ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) >= 201 Then
                                ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) = 0
                            End If
                        End If
                        If j >= 40 And j <= 49 Then
                            If ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) >= 1 And ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) <= 10 Then
                                ch_Teki1_1_V6_Bw_Val1_0_0_dr(i, j) += 0.22689280275926285
                            End If
                            If ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) >= 11 And ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) <= 200 Then
                                ch_Teki1_1_V6_Bw_Val1_0_0_dr(i, j) += 0.027925268031909273
                                ch_Teki1_1_V6_Bw_Val1_0_0_dx(i, j) = 23
                                ch_Teki1_1_V6_Bw_Val1_0_0_dy(i, j) = 23
                            End If
                            If ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) >= 201 Then
                                ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) = 0
                            End If
                        End If
                        If j >= 50 And j <= 59 Then
                            If ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) >= 1 And ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) <= 10 Then
                                ch_Teki1_1_V6_Bw_Val1_0_0_dr(i, j) += 0.22689280275926285
                            End If
                            If ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) >= 11 And ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) <= 200 Then
                                ch_Teki1_1_V6_Bw_Val1_0_0_dr(i, j) += 0.027925268031909273
                                ch_Teki1_1_V6_Bw_Val1_0_0_dx(i, j) = 23
                                ch_Teki1_1_V6_Bw_Val1_0_0_dy(i, j) = 23
                            End If
                            If ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) >= 201 Then
                                ch_Teki1_1_V6_Bw_Val1_0_0_drt(i, j) = 0
                            End If
                        End If

                    End If
                    ' The turn is applied before the step on the same tick. CInt rounds each step
                    ' to the nearest integer, so fractions are lost every tick. On a left bullet's
                    ' first tick, dr = 3.700 gives 13*-0.848 ≈ -11.0, so x moves -11, and
                    ' 13*-0.530 ≈ -6.9, so y moves -7.
                    ch_Teki1_1_V6_Bw_Val1_0_0_x(i, j) += CInt(ch_Teki1_1_V6_Bw_Val1_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V6_Bw_Val1_0_0_dr(i, j)))
                    ch_Teki1_1_V6_Bw_Val1_0_0_y(i, j) += CInt(ch_Teki1_1_V6_Bw_Val1_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V6_Bw_Val1_0_0_dr(i, j)))
                    ' A bullet is dropped only once it is 60 pixels past an edge of the 0 to m_Screen_Width
                    ' by 0 to m_Screen_Height field. Bullets spawned or curving up to that margin outside
                    ' stay alive.
                    If ch_Teki1_1_V6_Bw_Val1_0_0_x(i, j) <= 0 - 60 Or ch_Teki1_1_V6_Bw_Val1_0_0_x(i, j) >= m_Screen_Width + 60 Or ch_Teki1_1_V6_Bw_Val1_0_0_y(i, j) <= 0 - 60 Or ch_Teki1_1_V6_Bw_Val1_0_0_y(i, j) >= m_Screen_Height + 60 Then
                        ' A retired bullet is parked far to the right with zero speed and marked
                        ' inactive, which frees the slot for the next spawn.
                        ch_Teki1_1_V6_Bw_Val1_0_0_x(i, j) = m_Screen_Width + 2550
                        ch_Teki1_1_V6_Bw_Val1_0_0_y(i, j) = (m_Screen_Height - 10) / 2
                        ch_Teki1_1_V6_Bw_Val1_0_0_dx(i, j) = 0
                        ch_Teki1_1_V6_Bw_Val1_0_0_dy(i, j) = 0
                        ch_Teki1_1_V6_Bw_Val1_0_0_active(i, j) = 0
                    End If
                    ' Only bullets whose x is above 0 are hit-tested. A bullet parked earlier in
                    ' this same tick has a positive x, so it still reaches this test.
                    If ch_Teki1_1_V6_Bw_Val1_0_0_x(i, j) > 0 - 0 Then
                        ' The test runs while the player's active flag is 1, or while BonBon is
                        ' still 0 even if the player is inactive.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The bullet's point (x+5, y+5) is checked against an inclusive 30 by
                            ' 40 box at Px+20..Px+50 and Py+30..Py+70. For example, with Px 100, x
                            ' from 115 to 145 is inside horizontally.
                            If ch_Teki1_1_V6_Bw_Val1_0_0_x(i, j) + 5 >= ch_Jiki1_1_Px + 10 * 2 And ch_Teki1_1_V6_Bw_Val1_0_0_x(i, j) + 5 <= ch_Jiki1_1_Px + 10 * 5 Then
                                If ch_Teki1_1_V6_Bw_Val1_0_0_y(i, j) + 5 >= ch_Jiki1_1_Py + 10 * 3 And ch_Teki1_1_V6_Bw_Val1_0_0_y(i, j) + 5 <= ch_Jiki1_1_Py + 10 * 7 Then
                                    ' Only the player flag is set. The bullet stays active and can
                                    ' set the flag again on later ticks.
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
    ''' Parks all twenty slots off screen, marks them inactive and zeroes the shared counter. The
    ''' 0..19 range matches the slots Put can fill.
    ''' </summary>
    Public Sub InitTeki1_1_56_St1_V2_Tw_Enk_Val0_0_0()
        For i As Integer = 0 To 19
            ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_x(i) = m_Screen_Width + 2550
            ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_y(i) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dx(i) = 0
            ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dy(i) = 0
            ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dr(i) = 0
            ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_drt(i) = 0
            ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_acnt(i) = 0
            ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_bonbon(i) = 0
            ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_bonbon_cnt(i) = 0
            ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_active(i) = 0
        Next i
        ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_cnt = 0
    End Sub
    ''' <summary>
    ''' Fills slot Kazu1 around emitter 56 in background 1 or 5, and only if that slot is inactive.
    ''' Slots 0-9 go on the left and 10-19 on the right. A heading of π/2 has cos 0 and sin 1, so
    ''' both start moving purely along +y at 8.
    ''' </summary>
    Public Sub PutTeki1_1_56_St1_V2_Tw_Enk_Val0_0_0(ByVal Kazu1 As Integer)

        If m_Back_No = 1 Then
            If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_active(Kazu1) = 0 Then
                If Kazu1 >= 0 And Kazu1 <= 9 Then
                    ' Background 1 example: the left column sits at Px-17 and the right at Px+37,
                    ' 54 apart, both at y = Py+145.
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) + 10 - 27
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 115 + 260
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dr(Kazu1) = Math.PI / 2.0
                End If
                If Kazu1 >= 10 And Kazu1 <= 19 Then
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) + 10 + 27
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 115 + 260
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dr(Kazu1) = Math.PI / 2.0
                End If

                ' The remaining counters are cleared and the active flag is set last, as in the
                ' sixty-slot family.
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_drt(Kazu1) = 0
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_acnt(Kazu1) = 0
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_bonbon(Kazu1) = 0
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_bonbon_cnt(Kazu1) = 0
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_active(Kazu1) = 1
            End If
        End If

        If m_Back_No = 5 Then
            If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_active(Kazu1) = 0 Then
                If Kazu1 >= 0 And Kazu1 <= 9 Then
                    ' Background 5 puts the columns at Px-10-0.4*Rt1_2 and Px+30+0.4*Rt1_2 with y
                    ' = Py+88, mirrored around Px(56)+10 for any Rt1_2.
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 5 - 20 - 0.4 * ch_Teki1_1_Rt1_2(56) + 15
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 + 28 + 70
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dr(Kazu1) = Math.PI / 2.0
                End If
                If Kazu1 >= 10 And Kazu1 <= 19 Then
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 5 + 20 + 0.4 * ch_Teki1_1_Rt1_2(56) + 15
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 + 28 + 70
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dr(Kazu1) = Math.PI / 2.0
                End If

                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_drt(Kazu1) = 0
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_acnt(Kazu1) = 0
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_bonbon(Kazu1) = 0
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_bonbon_cnt(Kazu1) = 0
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_active(Kazu1) = 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fires the pair (ie1, ie1+10) when the counter equals 10+10*ie1. For example, ie1 4 fires
    ''' slots 4 and 14 at count 50. The ten pairs fall at counts 10..100.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0(ByVal ie1 As Integer)
        If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_cnt = 10 + 10 * ie1 Then
            PutTeki1_1_56_St1_V2_Tw_Enk_Val0_0_0(ie1)
            PutTeki1_1_56_St1_V2_Tw_Enk_Val0_0_0(10 + ie1)
        End If
    End Sub
    ''' <summary>
    ''' Adds one tick per call in background 1 or 5 and offers all ten pair indices. Since pairs
    ''' stop at count 100 and the reset comes at 180, each 180-call cycle ends with 80 quiet calls.
    ''' </summary>
    Public Sub SetTeki1_1_56_St1_V2_Tw_Enk_Val0_0_0()
        If m_Back_No = 1 Or m_Back_No = 5 Then
            ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_cnt += 1
            For ie1 As Integer = 0 To 9
                Put_Ptn_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0(ie1)
            Next ie1
            ' 60*3 is 180. After the reset the next call makes the count 1, so the first pair
            ' comes 10 calls later.
            If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_cnt >= 60 * 3 Then
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_cnt = 0
            End If
        End If
    End Sub

End Class
