' Fires, steers and retires one pool of shots launched in mirrored pairs from selected ch_Teki1_1
' objects, and also resets a second, 40-slot pool. Each frame SetTeki1_1_V2_Tw_Val1_0_0 advances a
' counter for one object; at counts 5, 10, … 50 Put_Ptn_Teki1_1_V2_Tw_Val1_0_0 fires slot ie1 and
' its mirror 10+ie1 through PutTeki1_1_V2_Tw_Val1_0_0, which places each shot using stage-specific
' offsets chosen by m_Back_No. MoveTeki1_1_V2_Tw_Val1_0_0 then walks every active slot, bends its
' heading over time, moves it, parks it once it leaves the margin, and sets ch_Jiki1_1_BonBon on
' contact. All state lives in ch_Teki1_1_V2_Tw_Val1_0_0_* arrays indexed by object and slot, and
' the active flag is the handshake between spawning and moving.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub PutTeki1_1_V2_Tw_Val1_0_0(Kazu0 As Integer, Kazu1 As Integer)

        ' A slot is only filled while its active flag is 0, so a shot still in flight is never
        ' overwritten; the call does nothing until MoveTeki1_1_V2_Tw_Val1_0_0 parks it.
        If ch_Teki1_1_V2_Tw_Val1_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 1 Then
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' Slots 0-9 spawn on the left of the object and 10-19 on the right. Here
                        ' the left x reduces to Px - 66 - 1.2*Rt1_2 - 2*Rt1_3, the right x to Px +
                        ' 86 + 1.2*Rt1_2 + 2*Rt1_3, and both y values to Py + 69.
                        ch_Teki1_1_V2_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 - 1.2 * ch_Teki1_1_Rt1_2(Kazu0) - 20 - 2 * ch_Teki1_1_Rt1_3(Kazu0) - 16.0! + 5
                        ch_Teki1_1_V2_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 + 13 - 16 + 100 + 10
                    End If

                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 + 1.2 * ch_Teki1_1_Rt1_2(Kazu0) + 20 + 2 * ch_Teki1_1_Rt1_3(Kazu0) + 50 - 4 + 5
                        ch_Teki1_1_V2_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 + 13 - 16 + 100 + 10
                    End If
                End If
                If Kazu0 = 28 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' For object 28 on this stage, left x is Px - 85 - 0.6*Rt1_2 - 0.8*Rt1_3,
                        ' right x is Px + 105 plus the same terms, and y is Py + 57.
                        ch_Teki1_1_V2_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 80 - 95 - 0.6 * ch_Teki1_1_Rt1_2(Kazu0) - 0.8 * ch_Teki1_1_Rt1_3(Kazu0) + 90
                        ch_Teki1_1_V2_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 58 - 75 + 190 + 10
                    End If

                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 80 + 95 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 0.8 * ch_Teki1_1_Rt1_3(Kazu0) + 90
                        ch_Teki1_1_V2_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 58 - 75 + 190 + 10
                    End If
                End If
            End If

            If m_Back_No = 2 Then
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' Unlike the other stages, this one also uses Rt1_4. Left x reduces to Px
                        ' - 60 minus the scaled terms, right x to Px + 80 plus them, and y to Py +
                        ' 43.
                        ch_Teki1_1_V2_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 - 70 - 1.3 * ch_Teki1_1_Rt1_2(Kazu0) - 2.9 * ch_Teki1_1_Rt1_3(Kazu0) - 4.2 * ch_Teki1_1_Rt1_4(Kazu0) + 65
                        ch_Teki1_1_V2_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 93 + 42 - 72 + 116 + 70
                    End If

                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 70 + 1.3 * ch_Teki1_1_Rt1_2(Kazu0) + 2.9 * ch_Teki1_1_Rt1_3(Kazu0) + 4.2 * ch_Teki1_1_Rt1_4(Kazu0) + 65
                        ch_Teki1_1_V2_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 - 93 + 42 - 72 + 116 + 70
                    End If
                End If
                If Kazu0 = 28 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' Left x is Px - 60 - 0.2*Rt1_2 - 2.2*Rt1_3, right x is Px + 80 plus those
                        ' terms, and y is Py + 25.
                        ch_Teki1_1_V2_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 - 70 - 0.2 * ch_Teki1_1_Rt1_2(Kazu0) - 2.2 * ch_Teki1_1_Rt1_3(Kazu0) + 65
                        ch_Teki1_1_V2_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 41 - 52 + 140 - 12
                    End If

                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 70 + 0.2 * ch_Teki1_1_Rt1_2(Kazu0) + 2.2 * ch_Teki1_1_Rt1_3(Kazu0) + 65
                        ch_Teki1_1_V2_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 41 - 52 + 140 - 12
                    End If
                End If
            End If

            If m_Back_No = 4 Then
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' Left x is Px - 25 - 0.9*Rt1_2 - 0.2*Rt1_3, right x is Px + 45 plus those
                        ' terms, and y is Py - 25.
                        ch_Teki1_1_V2_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 - 35 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 0.2 * ch_Teki1_1_Rt1_3(Kazu0) + 30
                        ch_Teki1_1_V2_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 23 - 137 + 140
                    End If

                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 + 35 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 0.2 * ch_Teki1_1_Rt1_3(Kazu0) + 30
                        ch_Teki1_1_V2_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 23 - 137 + 140
                    End If
                End If
            End If

            If m_Back_No = 5 Then
                If Kazu0 >= 46 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' Here the offset moves into y instead: left x is Px - 20, right x is Px +
                        ' 40, and y is Py - 2 + 5*Rt1_3.
                        ch_Teki1_1_V2_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 95 - 30
                        ch_Teki1_1_V2_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 15 - 50 + 5 * ch_Teki1_1_Rt1_3(Kazu0) + 95 - 27
                    End If

                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 95 + 30
                        ch_Teki1_1_V2_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 15 - 50 + 5 * ch_Teki1_1_Rt1_3(Kazu0) + 95 - 27
                    End If
                End If
            End If

            ' Speed is set only for the object indices given positions above. For any other index,
            ' dx and dy keep whatever values they already hold.
            If (Kazu0 >= 19 And Kazu0 <= 21) Or (Kazu0 = 28) Or (Kazu0 >= 46 And Kazu0 <= 48) Then
                ch_Teki1_1_V2_Tw_Val1_0_0_dx(Kazu0, Kazu1) = 12
                ch_Teki1_1_V2_Tw_Val1_0_0_dy(Kazu0, Kazu1) = 12
            End If


            ' A heading of pi/2 points along +y. CInt(12 * Cos(pi/2)) is 0 and CInt(12 *
            ' Sin(pi/2)) is 12, so a new shot moves 12 pixels in y per tick until
            ' MoveTeki1_1_V2_Tw_Val1_0_0 turns it.
            If Kazu1 >= 0 And Kazu1 <= 9 Then
                ch_Teki1_1_V2_Tw_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI / 2
            End If

            If Kazu1 >= 10 And Kazu1 <= 19 Then
                ch_Teki1_1_V2_Tw_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI / 2
            End If

            ' The turn timer restarts at 0 so the first move tick reads 1. That matters for stage
            ' 5, where tick 1 sets the starting heading.
            ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V2_Tw_Val1_0_0_acnt(Kazu0, Kazu1) = 0

            ch_Teki1_1_V2_Tw_Val1_0_0_stf(Kazu0, Kazu1) = 1

            ch_Teki1_1_V2_Tw_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V2_Tw_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

            ' Setting the flag last hands the slot to MoveTeki1_1_V2_Tw_Val1_0_0 and blocks
            ' re-spawning at the guard above.
            ch_Teki1_1_V2_Tw_Val1_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub
    ''' <summary>
    ''' Pair ie1 fires when the counter equals 5 + 5*ie1, so ie1 0 fires at count 5 and ie1 9 at
    ''' count 50. This gives ten pairs, one every 5 counts, each placing slot ie1 and its mirror
    ''' 10+ie1.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_V2_Tw_Val1_0_0(Kazu0 As Integer, ie1 As Integer)

        If ch_Teki1_1_V2_Tw_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V2_Tw_Val1_0_0(Kazu0, ie1)
            PutTeki1_1_V2_Tw_Val1_0_0(Kazu0, 10 + ie1)
        End If

    End Sub
    ''' <summary>
    ''' The counter is only advanced on stages 1, 2, 4 and 5. It is incremented before the pattern
    ''' checks, so the first call sees 1 and the first pair appears on the fifth call.
    ''' </summary>
    Public Sub SetTeki1_1_V2_Tw_Val1_0_0(Kazu0 As Integer)

        If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 5 Then
            ch_Teki1_1_V2_Tw_Val1_0_0_cnt(Kazu0) += 1

            For ie1 As Integer = 0 To 9
                Put_Ptn_Teki1_1_V2_Tw_Val1_0_0(Kazu0, ie1)
            Next ie1

            ' Both branches reset the counter to 0 once it reaches 300. The next call then reads
            ' 1, so the ten-pair volley repeats every 300 calls.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V2_Tw_Val1_0_0_cnt(Kazu0) < 300 Then
                Else
                    ch_Teki1_1_V2_Tw_Val1_0_0_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V2_Tw_Val1_0_0_cnt(Kazu0) < 300 Then
                Else
                    ch_Teki1_1_V2_Tw_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Visits every object index from 0 to ch_Teki1_1_MAX and every slot from 0 to 19, but touches
    ''' only slots whose active flag is 1.
    ''' </summary>
    Public Sub MoveTeki1_1_V2_Tw_Val1_0_0()

        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 19
                If ch_Teki1_1_V2_Tw_Val1_0_0_active(Kazu0, Kazu1) = 1 Then
                    ' drt is incremented before it is tested, so the tick checks below see 1 on
                    ' the first move after spawning.
                    ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) += 1

                    ' On stage 5, shots from objects 46-48 get their own fan. Left slots snap to
                    ' 100 degrees on tick 1, overriding the spawn heading, then add 0.3 degrees
                    ' per tick, reaching 159.7 degrees by tick 200. At 100 degrees, CInt(12 * Cos)
                    ' is -2, so these shots drift left.
                    If m_Back_No = 5 And (Kazu0 >= 46 And Kazu0 <= 48) Then
                        If Kazu1 >= 0 And Kazu1 <= 9 Then
                            If ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) = 1 Then ch_Teki1_1_V2_Tw_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI / 180 * 100
                            If ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) >= 2 And ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) <= 10 Then ch_Teki1_1_V2_Tw_Val1_0_0_dr(Kazu0, Kazu1) += Math.PI / 180 * 0.3
                            If ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) >= 11 And ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) <= 200 Then ch_Teki1_1_V2_Tw_Val1_0_0_dr(Kazu0, Kazu1) += Math.PI / 180 * 0.3
                            ' After tick 200 the timer returns to 0, so the next tick snaps the
                            ' heading back to its start angle.
                            If ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) >= 201 Then
                                ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If

                        If Kazu1 >= 10 And Kazu1 <= 19 Then
                            ' Right slots mirror the left ones: they start at 80 degrees and
                            ' subtract 0.3 degrees per tick, so they drift right.
                            If ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) = 1 Then ch_Teki1_1_V2_Tw_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI / 180 * 80
                            If ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) >= 2 And ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) <= 10 Then ch_Teki1_1_V2_Tw_Val1_0_0_dr(Kazu0, Kazu1) -= Math.PI / 180 * 0.3
                            If ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) >= 11 And ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) <= 200 Then ch_Teki1_1_V2_Tw_Val1_0_0_dr(Kazu0, Kazu1) -= Math.PI / 180 * 0.3
                            If ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) >= 201 Then
                                ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                    Else
                        ' And binds tighter than Or, so this reads (0 to 4) or (10 to 14). These
                        ' slots turn +0.8 degrees per tick from pi/2, giving 98 degrees at tick 10
                        ' and 250 degrees at tick 200, which bends them back upward.
                        If Kazu1 >= 0 And Kazu1 <= 4 Or Kazu1 >= 10 And Kazu1 <= 14 Then
                            If ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) <= 10 Then ch_Teki1_1_V2_Tw_Val1_0_0_dr(Kazu0, Kazu1) += Math.PI / 180 * 0.8
                            If ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) >= 11 And ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) <= 200 Then ch_Teki1_1_V2_Tw_Val1_0_0_dr(Kazu0, Kazu1) += Math.PI / 180 * 0.8
                            ' Here the timer wraps without resetting dr, so the shot keeps turning
                            ' from its current heading.
                            If ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) >= 201 Then
                                ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If

                        ' Slots 5-9 and 15-19 turn the opposite way, at -0.8 degrees per tick, so
                        ' each side of the pair splits into two curving groups.
                        If Kazu1 >= 5 And Kazu1 <= 9 Or Kazu1 >= 15 And Kazu1 <= 19 Then
                            If ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) <= 10 Then ch_Teki1_1_V2_Tw_Val1_0_0_dr(Kazu0, Kazu1) -= Math.PI / 180 * 0.8
                            If ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) >= 11 And ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) <= 200 Then ch_Teki1_1_V2_Tw_Val1_0_0_dr(Kazu0, Kazu1) -= Math.PI / 180 * 0.8
                            If ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) >= 201 Then
                                ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                    End If


                    ' Each step is rounded by CInt, so small components vanish. 12 * Cos(90.8
                    ' degrees) is about -0.17 and becomes 0, while 12 * Cos(98 degrees) is about
                    ' -1.67 and becomes -2.
                    ch_Teki1_1_V2_Tw_Val1_0_0_x(Kazu0, Kazu1) += CInt(ch_Teki1_1_V2_Tw_Val1_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V2_Tw_Val1_0_0_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_V2_Tw_Val1_0_0_y(Kazu0, Kazu1) += CInt(ch_Teki1_1_V2_Tw_Val1_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V2_Tw_Val1_0_0_dr(Kazu0, Kazu1)))

                    ' Shots get a 60 pixel margin beyond the 0 to m_Screen_Width by 0 to m_Screen_Height area before
                    ' being parked.
                    If ch_Teki1_1_V2_Tw_Val1_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V2_Tw_Val1_0_0_x(Kazu0, Kazu1) >= m_Screen_Width + 60 Or ch_Teki1_1_V2_Tw_Val1_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V2_Tw_Val1_0_0_y(Kazu0, Kazu1) >= m_Screen_Height + 60 Then
                        ' This is the same idle spot the init routine uses. With m_Screen_Height = 480 the y
                        ' value is 235.
                        ch_Teki1_1_V2_Tw_Val1_0_0_x(Kazu0, Kazu1) = m_Screen_Width + 2550
                        ch_Teki1_1_V2_Tw_Val1_0_0_y(Kazu0, Kazu1) = (m_Screen_Height - 10) / 2
                        ch_Teki1_1_V2_Tw_Val1_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V2_Tw_Val1_0_0_dy(Kazu0, Kazu1) = 0
                        ' Clearing the flag frees the slot for the next PutTeki1_1_V2_Tw_Val1_0_0
                        ' call.
                        ch_Teki1_1_V2_Tw_Val1_0_0_active(Kazu0, Kazu1) = 0
                    End If

                    ' The hit test runs in the same tick, after any parking, and uses the shot's
                    ' current coordinates.
                    If ch_Teki1_1_V2_Tw_Val1_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' The test runs when ch_Jiki1_1_Active is 1 or ch_Jiki1_1_BonBon is 0.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The shot's point at x+5, y+5 must fall inside a 30 by 40 box,
                            ' spanning Px+20 to Px+50 and Py+30 to Py+70.
                            If ch_Teki1_1_V2_Tw_Val1_0_0_x(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V2_Tw_Val1_0_0_x(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V2_Tw_Val1_0_0_y(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V2_Tw_Val1_0_0_y(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Py + 70 Then


                                    ' Only the flag is set. The shot stays active and keeps
                                    ' moving.
                                    ch_Jiki1_1_BonBon = 1

                                End If
                            End If
                        End If
                    End If
                End If
            Next Kazu1
        Next Kazu0

    End Sub
    ''' <summary>
    ''' Resets the separate 40-slot pool (slots 0-39) for every object index. Each slot is parked at
    ''' the same idle spot used above, with motion, timers and flags zeroed and the slot marked
    ''' inactive.
    ''' </summary>
    Public Sub InitTeki1_1_V4_Tw_Val0_0_0()

        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 39

                ch_Teki1_1_V4_Tw_Val0_0_0_x(Kazu0, Kazu1) = m_Screen_Width + 2550
                ch_Teki1_1_V4_Tw_Val0_0_0_y(Kazu0, Kazu1) = (m_Screen_Height - 10) / 2
                ch_Teki1_1_V4_Tw_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Tw_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Tw_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Tw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Tw_Val0_0_0_acnt(Kazu0, Kazu1) = 0

                ch_Teki1_1_V4_Tw_Val0_0_0_stf(Kazu0, Kazu1) = 0

                ch_Teki1_1_V4_Tw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Tw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Tw_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next Kazu1
            ' The per-object counter is cleared once, after all of that object's slots are reset.
            ch_Teki1_1_V4_Tw_Val0_0_0_cnt(Kazu0) = 0
        Next Kazu0

    End Sub

End Class
