' Runs a curving bullet pattern fired from enemy positions, and resets a separate 80-slot bullet
' set. SetTeki advances a per-enemy counter and, through Put_Ptn, has PutTeki arm six of an
' enemy's 60 slots at fixed counts. MoveTeki then steps every armed slot: it bends the heading,
' moves the bullet, retires it past the screen edge and tests it against the ship's box. Position,
' speed, heading, turn timer and active flag sit in parallel arrays indexed by (enemy, slot), and
' m_Back_No must be 3 or 4 for anything to spawn or turn.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Arms slot Kazu1 (0 to 59) of enemy Kazu0 only while that slot is inactive, so a bullet in
    ''' flight is never restarted; the slot's group of ten (its decade) picks its start point and
    ''' heading.
    ''' </summary>
    Sub PutTeki1_1_V6_Tw_Val0_0_2(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If m_Back_No = 3 Then
            If ch_Teki1_1_V6_Tw_Val0_0_2_active(Kazu0, Kazu1) = 0 Then
                ' Start position is written only for enemy indices 19 to 21. Left decades subtract
                ' the weighted Rt1 terms and right decades add them with the same weights, so the
                ' two sides stay mirrored whatever the Rt values are.
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' The constants fold to x = Px - 55 and y = Py + 100 before the Rt terms.
                        ' Decades 1 and 2 fold to (Px - 35, Py + 112) and (Px - 15, Py + 100), so
                        ' the middle bullet of each side starts 12 further along y.
                        ch_Teki1_1_V6_Tw_Val0_0_2_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 - 45 - 0.8 * ch_Teki1_1_Rt1_2(Kazu0) - 4.1 * ch_Teki1_1_Rt1_3(Kazu0) - 3.9 * ch_Teki1_1_Rt1_4(Kazu0) + 40 - 20
                        ch_Teki1_1_V6_Tw_Val0_0_2_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 26 - 37 + 10 + 170 - 12
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V6_Tw_Val0_0_2_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 - 45 - 0.8 * ch_Teki1_1_Rt1_2(Kazu0) - 4.1 * ch_Teki1_1_Rt1_3(Kazu0) - 3.9 * ch_Teki1_1_Rt1_4(Kazu0) + 40
                        ch_Teki1_1_V6_Tw_Val0_0_2_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 26 - 37 + 10 + 170
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 29 Then
                        ch_Teki1_1_V6_Tw_Val0_0_2_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 - 45 - 0.8 * ch_Teki1_1_Rt1_2(Kazu0) - 4.1 * ch_Teki1_1_Rt1_3(Kazu0) - 3.9 * ch_Teki1_1_Rt1_4(Kazu0) + 40 + 20
                        ch_Teki1_1_V6_Tw_Val0_0_2_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 26 - 37 + 10 + 170 - 12
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 39 Then
                        ' Right-side x folds to Px + 35, + 55 and + 75, each matching a left
                        ' offset of -15, -35 or -55. Every pair sums to 20 (for example -55 + 75 =
                        ' 20), so the pattern is symmetric about Px + 10.
                        ch_Teki1_1_V6_Tw_Val0_0_2_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 + 45 + 0.8 * ch_Teki1_1_Rt1_2(Kazu0) + 4.1 * ch_Teki1_1_Rt1_3(Kazu0) + 3.9 * ch_Teki1_1_Rt1_4(Kazu0) + 40 - 20
                        ch_Teki1_1_V6_Tw_Val0_0_2_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 26 - 37 + 10 + 170 - 12
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 49 Then
                        ch_Teki1_1_V6_Tw_Val0_0_2_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 + 45 + 0.8 * ch_Teki1_1_Rt1_2(Kazu0) + 4.1 * ch_Teki1_1_Rt1_3(Kazu0) + 3.9 * ch_Teki1_1_Rt1_4(Kazu0) + 40
                        ch_Teki1_1_V6_Tw_Val0_0_2_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 26 - 37 + 10 + 170
                    End If
                    If Kazu1 >= 50 And Kazu1 <= 59 Then
                        ch_Teki1_1_V6_Tw_Val0_0_2_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 + 45 + 0.8 * ch_Teki1_1_Rt1_2(Kazu0) + 4.1 * ch_Teki1_1_Rt1_3(Kazu0) + 3.9 * ch_Teki1_1_Rt1_4(Kazu0) + 40 + 20
                        ch_Teki1_1_V6_Tw_Val0_0_2_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 26 - 37 + 10 + 170 - 12
                    End If
                End If
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    ' With equal x and y speeds of 12, the step length is 12 in any heading,
                    ' because MoveTeki multiplies dx by cos and dy by sin.
                    ch_Teki1_1_V6_Tw_Val0_0_2_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_V6_Tw_Val0_0_2_dy(Kazu0, Kazu1) = 12
                End If
                ' Under m_Back_No = 3 every slot starts at 90 degrees, so the first step is (0,
                ' +12), straight toward larger y. The two sides separate only by turning in
                ' opposite directions.
                If Kazu1 >= 0 And Kazu1 <= 29 Then
                    ch_Teki1_1_V6_Tw_Val0_0_2_dr(Kazu0, Kazu1) = Math.PI / 180 * 90
                End If
                If Kazu1 >= 30 And Kazu1 <= 59 Then
                    ch_Teki1_1_V6_Tw_Val0_0_2_dr(Kazu0, Kazu1) = Math.PI / 180 * 90
                End If
                ' drt is the turn timer that MoveTeki counts up from 0. Setting active = 1 last
                ' hands the slot to MoveTeki and blocks any respawn until the bullet is retired.
                ch_Teki1_1_V6_Tw_Val0_0_2_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_2_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_2_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V6_Tw_Val0_0_2_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_2_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_2_active(Kazu0, Kazu1) = 1
            End If
        End If

        ' m_Back_No = 4 uses two halves of 30 slots instead of six decades. Left x folds to Px -
        ' 73 and right x to Px + 93, each before the weighted Rt terms, which again mirror about
        ' Px + 10. Every slot starts at y = Py + 35.
        If m_Back_No = 4 Then
            If ch_Teki1_1_V6_Tw_Val0_0_2_active(Kazu0, Kazu1) = 0 Then
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    If Kazu1 >= 0 And Kazu1 <= 29 Then
                        ch_Teki1_1_V6_Tw_Val0_0_2_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 2.7 * ch_Teki1_1_Rt1_3(Kazu0) - 3.7 * ch_Teki1_1_Rt1_4(Kazu0) + 35 - 43
                        ch_Teki1_1_V6_Tw_Val0_0_2_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 23 - 40 - 48 + 75 + 76
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 59 Then
                        ch_Teki1_1_V6_Tw_Val0_0_2_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 2.7 * ch_Teki1_1_Rt1_3(Kazu0) + 3.7 * ch_Teki1_1_Rt1_4(Kazu0) + 35 + 43
                        ch_Teki1_1_V6_Tw_Val0_0_2_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 23 - 40 - 48 + 75 + 76
                    End If
                End If
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    ch_Teki1_1_V6_Tw_Val0_0_2_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_V6_Tw_Val0_0_2_dy(Kazu0, Kazu1) = 12
                End If
                ' Left slots start at 135 degrees and right slots at 45, so both head outward
                ' toward larger y. At speed 12 the first steps are (CInt(12 * -0.7071), CInt(12 *
                ' 0.7071)) = (-8, 8) and (8, 8).
                If Kazu1 >= 0 And Kazu1 <= 29 Then
                    ch_Teki1_1_V6_Tw_Val0_0_2_dr(Kazu0, Kazu1) = Math.PI / 180 * 135
                End If
                If Kazu1 >= 30 And Kazu1 <= 59 Then
                    ch_Teki1_1_V6_Tw_Val0_0_2_dr(Kazu0, Kazu1) = Math.PI / 180 * 45
                End If
                ch_Teki1_1_V6_Tw_Val0_0_2_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_2_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_2_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V6_Tw_Val0_0_2_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_2_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_2_active(Kazu0, Kazu1) = 1
            End If
        End If

    End Sub

    Sub Put_Ptn_Teki1_1_V6_Tw_Val0_0_2(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        ' Column ie1 fires when the counter equals 5 + 5 * ie1, so columns 0 to 9 fire at counts
        ' 5, 10, ..., 50. That gives ten volleys of six bullets, one every five calls, then
        ' nothing until the counter wraps.
        ' Each slot gets one spawn attempt per 300-count cycle. If its bullet is still in flight,
        ' PutTeki leaves it running and that shot is skipped.
        If ch_Teki1_1_V6_Tw_Val0_0_2_cnt(Kazu0) = 5 + 5 * ie1 Then
            ' One slot from each decade fires together: three on the left (ie1, 10 + ie1, 20 +
            ' ie1) and their three mirrors on the right. For example, column 3 arms slots 3, 13,
            ' 23, 33, 43 and 53.
            PutTeki1_1_V6_Tw_Val0_0_2(Kazu0, ie1)
            PutTeki1_1_V6_Tw_Val0_0_2(Kazu0, 10 + ie1)
            PutTeki1_1_V6_Tw_Val0_0_2(Kazu0, 20 + ie1)
            PutTeki1_1_V6_Tw_Val0_0_2(Kazu0, 30 + ie1)
            PutTeki1_1_V6_Tw_Val0_0_2(Kazu0, 40 + ie1)
            PutTeki1_1_V6_Tw_Val0_0_2(Kazu0, 50 + ie1)
        End If

    End Sub

    ''' <summary>
    ''' The counter is raised before the ten column checks, so the first call after a reset sees 1.
    ''' At most one column can match per call, because the fire counts 5 to 50 are all different.
    ''' Outside m_Back_No 3 and 4 the counter stays frozen.
    ''' </summary>
    Sub SetTeki1_1_V6_Tw_Val0_0_2(ByVal Kazu0 As Integer)
        If m_Back_No = 3 Or m_Back_No = 4 Then
            ch_Teki1_1_V6_Tw_Val0_0_2_cnt(Kazu0) += 1
            For i = 0 To 9
                Put_Ptn_Teki1_1_V6_Tw_Val0_0_2(Kazu0, i)
            Next i

            ' Both branches wrap at the same 300, so enemies 54 and 55 follow the same cycle as
            ' every other index.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V6_Tw_Val0_0_2_cnt(Kazu0) >= 300 Then ch_Teki1_1_V6_Tw_Val0_0_2_cnt(Kazu0) = 0
            Else
                If ch_Teki1_1_V6_Tw_Val0_0_2_cnt(Kazu0) >= 300 Then ch_Teki1_1_V6_Tw_Val0_0_2_cnt(Kazu0) = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Walks every enemy from 0 to ch_Teki1_1_MAX and every slot 0 to 59. For each active slot it
    ''' advances the turn timer, bends the heading by m_Back_No and decade, moves the bullet by
    ''' rounded speed components, retires it past the screen edge, and then tests it against the
    ''' ship.
    ''' </summary>
    Sub MoveTeki1_1_V6_Tw_Val0_0_2()
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 59
                If ch_Teki1_1_V6_Tw_Val0_0_2_active(i, j) = 1 Then
                    ' The timer is raised before the window checks, so a freshly armed slot (drt
                    ' 0) already turns on its first move.
                    ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) += 1
                    If m_Back_No = 3 Then

                        ' Math.PI / 3600 is 0.05 degrees, so decade 0 turns 32 * 0.05 = 1.6
                        ' degrees a step. The 1–10 and 11–200 windows add the same amount, giving
                        ' a constant rate for 200 steps (320 degrees). At drt 201 no turn is
                        ' applied and drt drops to 0, which restarts the cycle.
                        If j >= 0 And j <= 9 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 10 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) += Math.PI / 3600 * 32
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 200 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) += Math.PI / 3600 * 32
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 201 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) = 0
                            End If
                        End If
                        ' Decade 1 turns 1 degree a step and decade 2 turns 0.4, both toward a
                        ' larger angle. Decades 3 to 5 subtract 0.4, 1 and 1.6 degrees, so each
                        ' right slot turns at its left mirror's rate but in the opposite
                        ' direction.
                        If j >= 10 And j <= 19 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 10 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) += Math.PI / 3600 * 20
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 200 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) += Math.PI / 3600 * 20
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 201 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) = 0
                            End If
                        End If
                        If j >= 20 And j <= 29 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 10 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) += Math.PI / 3600 * 8
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 200 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) += Math.PI / 3600 * 8
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 201 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) = 0
                            End If
                        End If
                        ' Subtracting here keeps each pair mirrored in x: cos(90 + a) = -cos(90 -
                        ' a) while the sines are equal. Likewise cos(135 + a) = -cos(45 - a) under
                        ' m_Back_No = 4.
                        If j >= 30 And j <= 39 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 10 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) -= Math.PI / 3600 * 8
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 200 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) -= Math.PI / 3600 * 8
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 201 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) = 0
                            End If
                        End If
                        If j >= 40 And j <= 49 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 10 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) -= Math.PI / 3600 * 20
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 200 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) -= Math.PI / 3600 * 20
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 201 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) = 0
                            End If
                        End If
                        If j >= 50 And j <= 59 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 10 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) -= Math.PI / 3600 * 32
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 200 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) -= Math.PI / 3600 * 32
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 201 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) = 0
                            End If
                        End If

                    End If
                    ' The same scheme runs faster under m_Back_No = 4: 40, 26 and 12 units give 2,
                    ' 1.3 and 0.6 degrees a step. These are added for decades 0 to 2 and
                    ' subtracted for decades 3 to 5.
                    If m_Back_No = 4 Then

                        If j >= 0 And j <= 9 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 10 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) += Math.PI / 3600 * 40
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 200 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) += Math.PI / 3600 * 40
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 201 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) = 0
                            End If
                        End If
                        If j >= 10 And j <= 19 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 10 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) += Math.PI / 3600 * 26
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 200 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) += Math.PI / 3600 * 26
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 201 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) = 0
                            End If
                        End If
                        If j >= 20 And j <= 29 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 10 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) += Math.PI / 3600 * 12
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 200 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) += Math.PI / 3600 * 12
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 201 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) = 0
                            End If
                        End If
                        If j >= 30 And j <= 39 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 10 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) -= Math.PI / 3600 * 12
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 200 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) -= Math.PI / 3600 * 12
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 201 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) = 0
                            End If
                        End If
                        If j >= 40 And j <= 49 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 10 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) -= Math.PI / 3600 * 26
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 200 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) -= Math.PI / 3600 * 26
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 201 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) = 0
                            End If
                        End If
                        If j >= 50 And j <= 59 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 10 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) -= Math.PI / 3600 * 40
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) <= 200 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j) -= Math.PI / 3600 * 40
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) >= 201 Then
                                ch_Teki1_1_V6_Tw_Val0_0_2_drt(i, j) = 0
                            End If
                        End If

                    End If

                    ' Each component is rounded by CInt (to nearest, ties to even) before it is
                    ' added, so motion is quantised. At 90 degrees cos is about 6e-17 and the x
                    ' step is 0; at 135 degrees the step is (-8, 8), a length near 11.3 rather
                    ' than 12.
                    ch_Teki1_1_V6_Tw_Val0_0_2_x(i, j) += CInt(ch_Teki1_1_V6_Tw_Val0_0_2_dx(i, j) * Math.Cos(ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j)))
                    ch_Teki1_1_V6_Tw_Val0_0_2_y(i, j) += CInt(ch_Teki1_1_V6_Tw_Val0_0_2_dy(i, j) * Math.Sin(ch_Teki1_1_V6_Tw_Val0_0_2_dr(i, j)))

                    ' A bullet more than 60 past any edge is parked at x = m_Screen_Width + 2550 and
                    ' stopped. The hit test below still runs on that same frame, so the parked
                    ' point must stay outside the ship's box.
                    If ch_Teki1_1_V6_Tw_Val0_0_2_x(i, j) <= -60 Or ch_Teki1_1_V6_Tw_Val0_0_2_x(i, j) >= m_Screen_Width + 60 Or ch_Teki1_1_V6_Tw_Val0_0_2_y(i, j) <= -60 Or ch_Teki1_1_V6_Tw_Val0_0_2_y(i, j) >= m_Screen_Height + 60 Then
                        ch_Teki1_1_V6_Tw_Val0_0_2_x(i, j) = m_Screen_Width + 2550
                        ' / is floating division, and the result is rounded on assignment; for
                        ' example, m_Screen_Height = 480 gives 235.
                        ch_Teki1_1_V6_Tw_Val0_0_2_y(i, j) = (m_Screen_Height - 10) / 2
                        ' Zero speed and active = 0 stop any further moves. PutTeki can then
                        ' re-arm the slot on its next scheduled count.
                        ch_Teki1_1_V6_Tw_Val0_0_2_dx(i, j) = 0
                        ch_Teki1_1_V6_Tw_Val0_0_2_dy(i, j) = 0

                        ch_Teki1_1_V6_Tw_Val0_0_2_active(i, j) = 0
                    End If

                    ' Only bullets with x above 0 are tested, so a bullet between -60 and 0
                    ' crosses the left margin without a hit check.
                    If ch_Teki1_1_V6_Tw_Val0_0_2_x(i, j) > 0 Then

                        ' Because the condition is an Or, the test also runs for an inactive ship
                        ' while ch_Jiki1_1_BonBon is 0. It also runs for an active ship after
                        ' BonBon is already set.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The point (x + 5, y + 5) must lie inside the box from Px + 20 to Px
                            ' + 50 in x and from Py + 30 to Py + 70 in y, edges included. For a
                            ' ship at (100, 200), a bullet at (115, 225) gives the point (120,
                            ' 230), which hits.
                            If ch_Teki1_1_V6_Tw_Val0_0_2_x(i, j) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V6_Tw_Val0_0_2_x(i, j) + 5 <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V6_Tw_Val0_0_2_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V6_Tw_Val0_0_2_y(i, j) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' Only the ship's flag changes; the bullet stays active and
                                    ' keeps moving.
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
    ''' Puts all 80 slots of every enemy into the same parked, inactive state that MoveTeki gives
    ''' retired bullets: x = m_Screen_Width + 2550, y rounded from (m_Screen_Height - 10) / 2, zero
    ''' speed, heading and timers, and active = 0.
    ''' </summary>
    Sub InitTeki1_1_V8_Tw_Val0_0_0()

        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 79
                ch_Teki1_1_V8_Tw_Val0_0_0_x(i, j) = m_Screen_Width + 2550
                ch_Teki1_1_V8_Tw_Val0_0_0_y(i, j) = (m_Screen_Height - 10) / 2
                ch_Teki1_1_V8_Tw_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_V8_Tw_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_V8_Tw_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_V8_Tw_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_V8_Tw_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_V8_Tw_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_V8_Tw_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V8_Tw_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V8_Tw_Val0_0_0_active(i, j) = 0
            Next j

            ' Each enemy's counter is cleared once, after its 80 slots have been reset.
            ch_Teki1_1_V8_Tw_Val0_0_0_cnt(i) = 0

        Next i

    End Sub

End Class
