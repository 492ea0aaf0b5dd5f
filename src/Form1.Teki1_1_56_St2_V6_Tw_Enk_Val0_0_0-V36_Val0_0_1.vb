' Drives two families of enemy projectiles around enemy 56 on backgrounds 2 and 5. The first is a
' 60-slot set that curves on a turning schedule chosen by its group of ten. The second is two
' 36-slot rings that are spawned one pair at a time and then fly in straight lines. Each slot
' lives in parallel arrays for position, speed, heading in radians, a tick counter and an active
' flag. The ring Init routines park every slot; each frame the Set routine advances a counter that
' triggers the Put routines, and the Move routines advance active slots, retire any that leave the
' padded screen, and raise ch_Jiki1_1_BonBon when a shot's centre lands in the player's hit box.
' Ring headings come from Math.Atan2 toward the player, so slot 0 of each ring aims at the player
' and later slots fan away in opposite senses.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Frame counter for the ring pattern; SetTeki1_1_56_V36_Val0_0_0 raises it once per call on
    ''' backgrounds 2 and 5 and wraps it from 360 back to 0, and Put_Ptn compares it against each
    ''' slot's firing time.
    ''' </summary>
    Public ch_Teki1_1_56_V36_Val0_0_0_cnt As Integer
    ''' <summary>
    ''' Counter for the second ring; InitTeki1_1_56_V36_Val0_0_1 zeroes it, while spawning of that
    ''' ring is timed by the first ring's counter through Put_Ptn.
    ''' </summary>
    Public ch_Teki1_1_56_V36_Val0_0_1_cnt As Integer

    ''' <summary>
    ''' Advances every active slot of the 60-slot curving set by one frame: it updates the heading
    ''' by background and group of ten, moves the slot along that heading, retires it off-screen,
    ''' and tests it against the player.
    ''' </summary>
    Public Sub MoveTeki1_1_56_St2_V6_Tw_Enk_Val0_0_0()
        Dim i0_01 As Integer

        For i0_01 = 0 To 59
            If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_active(i0_01) = 1 Then
                ' drt counts frames since the last wrap and is raised before the schedule is read,
                ' so a slot whose drt is 0 turns on this same frame with drt = 1; outside
                ' backgrounds 2 and 5 nothing wraps it.
                ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) += 1

                ' Background 2: each group of ten turns steadily on frames 1 to 200 by a fixed
                ' amount per frame, positive for slots 0-29 and negative for 30-59. For example,
                ' slots 10-19 add 0.8 degrees per frame, 160 degrees in total. Frame 201 makes no
                ' turn and resets drt, so the turn repeats every 201 frames.
                If m_Back_No = 2 Then
                    If i0_01 >= 0 And i0_01 <= 9 Then
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 1 And ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) <= 200 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i0_01) += 0.4 * PI / 180
                        End If
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 201 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) = 0
                        End If
                    End If
                    If i0_01 >= 10 And i0_01 <= 19 Then
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 1 And ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) <= 200 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i0_01) += 0.8 * PI / 180
                        End If
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 201 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) = 0
                        End If
                    End If
                    If i0_01 >= 20 And i0_01 <= 29 Then
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 1 And ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) <= 200 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i0_01) += 1.2 * PI / 180
                        End If
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 201 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) = 0
                        End If
                    End If
                    ' Slots 30-39 mirror slots 0-9 with the opposite sign, so the two groups curve
                    ' symmetrically; 40-49 and 50-59 mirror 10-19 and 20-29 the same way.
                    If i0_01 >= 30 And i0_01 <= 39 Then
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 1 And ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) <= 200 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i0_01) -= 0.4 * PI / 180
                        End If
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 201 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) = 0
                        End If
                    End If
                    If i0_01 >= 40 And i0_01 <= 49 Then
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 1 And ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) <= 200 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i0_01) -= 0.8 * PI / 180
                        End If
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 201 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) = 0
                        End If
                    End If
                    If i0_01 >= 50 And i0_01 <= 59 Then
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 1 And ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) <= 200 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i0_01) -= 1.2 * PI / 180
                        End If
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 201 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) = 0
                        End If
                    End If
                End If
                ' Background 5: frames 1 to 20 swing the heading 9 degrees each, 180 degrees in
                ' all, and frames 21 to 200 keep turning the same way more gently. Here the gentle
                ' rate falls by group (1.2, 0.8, then 0.4 degrees), the reverse of background 2's
                ' order.
                If m_Back_No = 5 Then
                    If i0_01 >= 0 And i0_01 <= 9 Then
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 1 And ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) <= 20 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i0_01) -= 9 * PI / 180
                        End If
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 21 And ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) <= 200 Then
                            ' For slots 0-9 over one cycle: 20 x 9 = 180 degrees, then 180 x 1.2 =
                            ' 216 degrees, 396 degrees before drt wraps at 201.
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i0_01) -= 1.2 * PI / 180
                        End If
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 201 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) = 0
                        End If
                    End If
                    If i0_01 >= 10 And i0_01 <= 19 Then
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 1 And ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) <= 20 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i0_01) -= 9 * PI / 180
                        End If
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 21 And ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) <= 200 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i0_01) -= 0.8 * PI / 180
                        End If
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 201 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) = 0
                        End If
                    End If
                    If i0_01 >= 20 And i0_01 <= 29 Then
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 1 And ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) <= 20 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i0_01) -= 9 * PI / 180
                        End If
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 21 And ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) <= 200 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i0_01) -= 0.4 * PI / 180
                        End If
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 201 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) = 0
                        End If
                    End If
                    ' Slots 30-59 repeat 0-29 with positive signs, giving a mirrored curl.
                    If i0_01 >= 30 And i0_01 <= 39 Then
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 1 And ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) <= 20 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i0_01) += 9 * PI / 180
                        End If
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 21 And ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) <= 200 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i0_01) += 1.2 * PI / 180
                        End If
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 201 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) = 0
                        End If
                    End If
                    If i0_01 >= 40 And i0_01 <= 49 Then
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 1 And ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) <= 20 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i0_01) += 9 * PI / 180
                        End If
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 21 And ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) <= 200 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i0_01) += 0.8 * PI / 180
                        End If
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 201 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) = 0
                        End If
                    End If
                    If i0_01 >= 50 And i0_01 <= 59 Then
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 1 And ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) <= 20 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i0_01) += 9 * PI / 180
                        End If
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 21 And ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) <= 200 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i0_01) += 0.4 * PI / 180
                        End If
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) >= 201 Then
                            ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(i0_01) = 0
                        End If
                    End If
                End If

                ' dx and dy scale the cosine and sine of the heading separately; with both equal
                ' to 8, as the rings use, a shot covers 8 pixels per frame along its heading, and
                ' heading 0 moves toward larger x.
                ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_x(i0_01) += ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dx(i0_01) * Math.Cos(ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i0_01))
                ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_y(i0_01) += ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dy(i0_01) * Math.Sin(ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i0_01))

                ' Bounds carry a 60-pixel margin beyond 0..m_Screen_Width and 0..m_Screen_Height on every side.
                If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_x(i0_01) <= -60 Or ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_x(i0_01) >= m_Screen_Width + 60 Or
                   ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_y(i0_01) <= -60 Or ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_y(i0_01) >= m_Screen_Height + 60 Then
                    ' Retiring parks the slot far right and vertically centred with zero speed and
                    ' clears active, the same state the Init routines give, so later frames skip
                    ' it until it is respawned.
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_x(i0_01) = m_Screen_Width + 2550
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_y(i0_01) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dx(i0_01) = 0
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dy(i0_01) = 0
                    ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_active(i0_01) = 0
                End If

                'e To Jiki
                If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_x(i0_01) > 0 Then
                    ' The test runs when the player is active or not already hit; this routine
                    ' only ever sets ch_Jiki1_1_BonBon to 1 and never clears it.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The shot's centre (x+5, y+5) must fall in a 10-by-40 box spanning
                        ' Px+20..Px+30 and Py+30..Py+70. For example, with the player at (100,
                        ' 200) the centre must lie in x 120..130 and y 230..270.
                        If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_x(i0_01) + 5 >= ch_Jiki1_1_Px + 20 And
                           ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_x(i0_01) + 5 <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_y(i0_01) + 5 >= ch_Jiki1_1_Py + 30 And
                                  ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_y(i0_01) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next i0_01
    End Sub

    ''' <summary>
    ''' Parks all 36 slots of the first ring in the same idle state the mover uses on retire, clears
    ''' every per-slot counter and the bonbon code, and zeroes the spawn counter, so it must run
    ''' before SetTeki1_1_56_V36_Val0_0_0 starts firing.
    ''' </summary>
    Public Sub InitTeki1_1_56_V36_Val0_0_0()
        Dim i0_01 As Integer

        For i0_01 = 0 To 35
            ch_Teki1_1_56_V36_Val0_0_0_x(i0_01) = m_Screen_Width + 2550
            ch_Teki1_1_56_V36_Val0_0_0_y(i0_01) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_56_V36_Val0_0_0_dx(i0_01) = 0
            ch_Teki1_1_56_V36_Val0_0_0_dy(i0_01) = 0
            ch_Teki1_1_56_V36_Val0_0_0_dr(i0_01) = 0
            ch_Teki1_1_56_V36_Val0_0_0_drt(i0_01) = 0
            ch_Teki1_1_56_V36_Val0_0_0_acnt(i0_01) = 0
            ch_Teki1_1_56_V36_Val0_0_0_bonbon(i0_01) = 0               '1->A,  2->B,   3->b,   4->C
            ch_Teki1_1_56_V36_Val0_0_0_bonbon_cnt(i0_01) = 0

            ch_Teki1_1_56_V36_Val0_0_0_active(i0_01) = 0
        Next i0_01

        ch_Teki1_1_56_V36_Val0_0_0_cnt = 0
    End Sub

    ''' <summary>
    ''' Spawns slot Kazu1 of the first ring from enemy 56's position if that slot is idle. A slot
    ''' still in flight is left untouched, so that shot is skipped. Kazu1 indexes the arrays
    ''' directly and must be 0 to 35.
    ''' </summary>
    Public Sub PutTeki1_1_56_V36_Val0_0_0(ByVal Kazu1 As Integer)
        'T1_1_56_V36_Val0_0_0
        If m_Back_No = 2 Then
            If ch_Teki1_1_56_V36_Val0_0_0_active(Kazu1) = 0 Then
                ' Background 2: the spawn point is 58 pixels left of and 10 below enemy 56's Px/Py
                ' (10 - 68). The second ring uses 78 to the right, so the two rings start 136
                ' pixels apart.
                ch_Teki1_1_56_V36_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) + 10 - 68
                ch_Teki1_1_56_V36_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) + 10

                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Teki1_1_56_V36_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_V36_Val0_0_0_dy(Kazu1) = 8
                End If
                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ' Atan2 of the shot centre minus the player point (Px+25, Py+30) points from
                    ' the player to the shot, and adding PI turns it toward the player. The -10
                    ' degrees per index then rotates each slot further; for example, Kazu1 = 9
                    ' gives an offset of -90 degrees from the aim line.
                    ch_Teki1_1_56_V36_Val0_0_0_dr(Kazu1) = -10 * Kazu1 * PI / 180 + PI + Math.Atan2((ch_Teki1_1_56_V36_Val0_0_0_y(Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_56_V36_Val0_0_0_x(Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
                End If
                ' Clearing drt, acnt and the bonbon fields means a reused slot carries nothing
                ' over from its previous flight.
                ch_Teki1_1_56_V36_Val0_0_0_drt(Kazu1) = 0
                ch_Teki1_1_56_V36_Val0_0_0_acnt(Kazu1) = 0
                ch_Teki1_1_56_V36_Val0_0_0_bonbon(Kazu1) = 0
                ch_Teki1_1_56_V36_Val0_0_0_bonbon_cnt(Kazu1) = 0

                ' active is set last, after every field is ready, and it is the flag the mover
                ' tests.
                ch_Teki1_1_56_V36_Val0_0_0_active(Kazu1) = 1
            End If
        End If
        If m_Back_No = 5 Then
            If ch_Teki1_1_56_V36_Val0_0_0_active(Kazu1) = 0 Then

                ' Background 5: x is Px(56) - 84 (from -79 - 94 + 89) minus a weighted sum of
                ' enemy 56's Rt1_2..Rt1_6. The second ring adds the same sum to Px(56) + 104, so
                ' the two spawn points move apart symmetrically as those values grow.
                ch_Teki1_1_56_V36_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 79 - 94 - 0.9 * ch_Teki1_1_Rt1_2(56) - 2.3 * ch_Teki1_1_Rt1_3(56) - 4.9 * ch_Teki1_1_Rt1_4(56) - 6.3 * ch_Teki1_1_Rt1_5(56) - 5.7 * ch_Teki1_1_Rt1_6(56) + 89
                ' The offsets net to -53, so both rings start 53 pixels above Py(56).
                ch_Teki1_1_56_V36_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 36 - 55 - 109 + 91 + 40 + 26

                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Teki1_1_56_V36_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_V36_Val0_0_0_dy(Kazu1) = 8
                End If
                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Teki1_1_56_V36_Val0_0_0_dr(Kazu1) = -10 * Kazu1 * PI / 180 + PI + Math.Atan2((ch_Teki1_1_56_V36_Val0_0_0_y(Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_56_V36_Val0_0_0_x(Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
                End If
                ch_Teki1_1_56_V36_Val0_0_0_drt(Kazu1) = 0
                ch_Teki1_1_56_V36_Val0_0_0_acnt(Kazu1) = 0
                ch_Teki1_1_56_V36_Val0_0_0_bonbon(Kazu1) = 0
                ch_Teki1_1_56_V36_Val0_0_0_bonbon_cnt(Kazu1) = 0

                ch_Teki1_1_56_V36_Val0_0_0_active(Kazu1) = 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fires slot ie1 of both rings together when the spawn counter equals 10 + 10 * ie1; for
    ''' example, ie1 = 3 fires at count 40, giving one pair of shots every 10 counts.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_56_V36_Val0_0_0(ByVal ie1 As Integer)

        If ch_Teki1_1_56_V36_Val0_0_0_cnt = 10 + 10 * ie1 Then
            PutTeki1_1_56_V36_Val0_0_0(ie1)
            PutTeki1_1_56_V36_Val0_0_1(ie1)
        End If

    End Sub

    ''' <summary>
    ''' Per-frame driver for the ring pattern on backgrounds 2 and 5; on other backgrounds the
    ''' counter stays frozen and nothing is spawned.
    ''' </summary>
    Public Sub SetTeki1_1_56_V36_Val0_0_0()

        If m_Back_No = 2 Or m_Back_No = 5 Then

            ' The counter rises before the slots are tested, so the values compared run from 1 to
            ' 360. The wrap after the loop makes the next call see 1 again, so the pattern repeats
            ' every 360 calls.
            ch_Teki1_1_56_V36_Val0_0_0_cnt += 1
            Dim i1 As Integer
            For i1 = 0 To 35

                Put_Ptn_Teki1_1_56_V36_Val0_0_0(i1)

            Next i1

            If ch_Teki1_1_56_V36_Val0_0_0_cnt >= 360 Then
                ch_Teki1_1_56_V36_Val0_0_0_cnt = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves each active shot of the first ring in a straight line. Unlike the curving set, its
    ''' heading is fixed at spawn and never changed here. It then applies the same padded-screen
    ''' retire and player hit test.
    ''' </summary>
    Public Sub MoveTeki1_1_56_V36_Val0_0_0()

        Dim i0_01 As Integer

        For i0_01 = 0 To 35
            If ch_Teki1_1_56_V36_Val0_0_0_active(i0_01) = 1 Then
                ch_Teki1_1_56_V36_Val0_0_0_x(i0_01) += ch_Teki1_1_56_V36_Val0_0_0_dx(i0_01) * Math.Cos(ch_Teki1_1_56_V36_Val0_0_0_dr(i0_01))
                ch_Teki1_1_56_V36_Val0_0_0_y(i0_01) += ch_Teki1_1_56_V36_Val0_0_0_dy(i0_01) * Math.Sin(ch_Teki1_1_56_V36_Val0_0_0_dr(i0_01))

                ' Uses the same 60-pixel margin as the curving set, so a shot is kept until it is
                ' fully clear of the visible area.
                If ch_Teki1_1_56_V36_Val0_0_0_x(i0_01) <= -60 Or ch_Teki1_1_56_V36_Val0_0_0_x(i0_01) >= m_Screen_Width + 60 Or
               ch_Teki1_1_56_V36_Val0_0_0_y(i0_01) <= -60 Or ch_Teki1_1_56_V36_Val0_0_0_y(i0_01) >= m_Screen_Height + 60 Then
                    ch_Teki1_1_56_V36_Val0_0_0_x(i0_01) = m_Screen_Width + 2550
                    ch_Teki1_1_56_V36_Val0_0_0_y(i0_01) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_56_V36_Val0_0_0_dx(i0_01) = 0
                    ch_Teki1_1_56_V36_Val0_0_0_dy(i0_01) = 0
                    ch_Teki1_1_56_V36_Val0_0_0_active(i0_01) = 0
                End If

                'e To Jiki
                If ch_Teki1_1_56_V36_Val0_0_0_x(i0_01) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If ch_Teki1_1_56_V36_Val0_0_0_x(i0_01) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_V36_Val0_0_0_x(i0_01) + 5 <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_56_V36_Val0_0_0_y(i0_01) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_V36_Val0_0_0_y(i0_01) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If

        Next i0_01

    End Sub

    ''' <summary>
    ''' Resets the second ring's 36 slots and its counter in the same way
    ''' InitTeki1_1_56_V36_Val0_0_0 resets the first ring.
    ''' </summary>
    Public Sub InitTeki1_1_56_V36_Val0_0_1()
        Dim i0_01 As Integer

        For i0_01 = 0 To 35
            ch_Teki1_1_56_V36_Val0_0_1_x(i0_01) = m_Screen_Width + 2550
            ch_Teki1_1_56_V36_Val0_0_1_y(i0_01) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_56_V36_Val0_0_1_dx(i0_01) = 0
            ch_Teki1_1_56_V36_Val0_0_1_dy(i0_01) = 0
            ch_Teki1_1_56_V36_Val0_0_1_dr(i0_01) = 0
            ch_Teki1_1_56_V36_Val0_0_1_drt(i0_01) = 0
            ch_Teki1_1_56_V36_Val0_0_1_acnt(i0_01) = 0
            ch_Teki1_1_56_V36_Val0_0_1_bonbon(i0_01) = 0               '1->A,  2->B,   3->b,   4->C
            ch_Teki1_1_56_V36_Val0_0_1_bonbon_cnt(i0_01) = 0

            ch_Teki1_1_56_V36_Val0_0_1_active(i0_01) = 0
        Next i0_01

        ch_Teki1_1_56_V36_Val0_0_1_cnt = 0
    End Sub

    ''' <summary>
    ''' Spawns the second ring's slot Kazu1. It mirrors the first ring's Put, with the spawn offset
    ''' on the opposite side of enemy 56 and the per-index rotation in the opposite sense.
    ''' </summary>
    Public Sub PutTeki1_1_56_V36_Val0_0_1(ByVal Kazu1 As Integer)
        'T1_1_56_V36_Val0_0_1
        If m_Back_No = 2 Then
            If ch_Teki1_1_56_V36_Val0_0_1_active(Kazu1) = 0 Then
                ch_Teki1_1_56_V36_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(56) + 10 + 68
                ch_Teki1_1_56_V36_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(56) + 10

                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Teki1_1_56_V36_Val0_0_1_dx(Kazu1) = 8
                    ch_Teki1_1_56_V36_Val0_0_1_dy(Kazu1) = 8
                End If
                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ' +10 degrees per index, so Kazu1 = 9 turns +90 degrees from the aim line
                    ' where the first ring turns -90, and the two rings rotate away from the aim
                    ' in opposite directions.
                    ch_Teki1_1_56_V36_Val0_0_1_dr(Kazu1) = +10 * Kazu1 * PI / 180 + PI + Math.Atan2((ch_Teki1_1_56_V36_Val0_0_1_y(Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_56_V36_Val0_0_1_x(Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
                End If
                ch_Teki1_1_56_V36_Val0_0_1_drt(Kazu1) = 0
                ch_Teki1_1_56_V36_Val0_0_1_acnt(Kazu1) = 0
                ch_Teki1_1_56_V36_Val0_0_1_bonbon(Kazu1) = 0
                ch_Teki1_1_56_V36_Val0_0_1_bonbon_cnt(Kazu1) = 0

                ch_Teki1_1_56_V36_Val0_0_1_active(Kazu1) = 1
            End If
        End If
        If m_Back_No = 5 Then
            If ch_Teki1_1_56_V36_Val0_0_1_active(Kazu1) = 0 Then

                ' Mirror of the first ring's background 5 spawn: Px(56) + 104 (from -79 + 94 + 89)
                ' plus the same weighted sum.
                ch_Teki1_1_56_V36_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(56) - 79 + 94 + 0.9 * ch_Teki1_1_Rt1_2(56) + 2.3 * ch_Teki1_1_Rt1_3(56) + 4.9 * ch_Teki1_1_Rt1_4(56) + 6.3 * ch_Teki1_1_Rt1_5(56) + 5.7 * ch_Teki1_1_Rt1_6(56) + 89
                ch_Teki1_1_56_V36_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 36 - 55 - 109 + 91 + 40 + 26

                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Teki1_1_56_V36_Val0_0_1_dx(Kazu1) = 8
                    ch_Teki1_1_56_V36_Val0_0_1_dy(Kazu1) = 8
                End If
                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Teki1_1_56_V36_Val0_0_1_dr(Kazu1) = +10 * Kazu1 * PI / 180 + PI + Math.Atan2((ch_Teki1_1_56_V36_Val0_0_1_y(Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_56_V36_Val0_0_1_x(Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
                End If
                ch_Teki1_1_56_V36_Val0_0_1_drt(Kazu1) = 0
                ch_Teki1_1_56_V36_Val0_0_1_acnt(Kazu1) = 0
                ch_Teki1_1_56_V36_Val0_0_1_bonbon(Kazu1) = 0
                ch_Teki1_1_56_V36_Val0_0_1_bonbon_cnt(Kazu1) = 0

                ch_Teki1_1_56_V36_Val0_0_1_active(Kazu1) = 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Straight-line mover for the second ring, following the same rules as
    ''' MoveTeki1_1_56_V36_Val0_0_0.
    ''' </summary>
    Public Sub MoveTeki1_1_56_V36_Val0_0_1()

        Dim i0_01 As Integer

        For i0_01 = 0 To 35
            If ch_Teki1_1_56_V36_Val0_0_1_active(i0_01) = 1 Then
                ch_Teki1_1_56_V36_Val0_0_1_x(i0_01) += ch_Teki1_1_56_V36_Val0_0_1_dx(i0_01) * Math.Cos(ch_Teki1_1_56_V36_Val0_0_1_dr(i0_01))
                ch_Teki1_1_56_V36_Val0_0_1_y(i0_01) += ch_Teki1_1_56_V36_Val0_0_1_dy(i0_01) * Math.Sin(ch_Teki1_1_56_V36_Val0_0_1_dr(i0_01))

                If ch_Teki1_1_56_V36_Val0_0_1_x(i0_01) <= -60 Or ch_Teki1_1_56_V36_Val0_0_1_x(i0_01) >= m_Screen_Width + 60 Or
               ch_Teki1_1_56_V36_Val0_0_1_y(i0_01) <= -60 Or ch_Teki1_1_56_V36_Val0_0_1_y(i0_01) >= m_Screen_Height + 60 Then
                    ch_Teki1_1_56_V36_Val0_0_1_x(i0_01) = m_Screen_Width + 2550
                    ch_Teki1_1_56_V36_Val0_0_1_y(i0_01) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_56_V36_Val0_0_1_dx(i0_01) = 0
                    ch_Teki1_1_56_V36_Val0_0_1_dy(i0_01) = 0
                    ch_Teki1_1_56_V36_Val0_0_1_active(i0_01) = 0
                End If
                'e To Jiki
                If ch_Teki1_1_56_V36_Val0_0_1_x(i0_01) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' Same 10-by-40 box around the player as the other movers, tested on the
                        ' shot's centre point.
                        If ch_Teki1_1_56_V36_Val0_0_1_x(i0_01) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_V36_Val0_0_1_x(i0_01) + 5 <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_56_V36_Val0_0_1_y(i0_01) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_V36_Val0_0_1_y(i0_01) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If

        Next i0_01

    End Sub
End Class
