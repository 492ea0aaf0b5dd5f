' Runs a table of projectiles indexed by an owner Kazu0 (0 to ch_Teki1_1_MAX) and a slot Kazu1 (0
' to 19); slots 0-9 and 10-19 are the left and right halves of mirrored pairs.
' SetTeki1_1_V2_Tw_Val0_0_0 is called per owner per tick to advance that owner's counter, and
' through Put_Ptn_Teki1_1_V2_Tw_Val0_0_0 it launches pairs with PutTeki1_1_V2_Tw_Val0_0_0 at
' offsets from ch_Teki1_1_Px/Py. MoveTeki1_1_V2_Tw_Val0_0_0 then turns, moves, parks and hit-tests
' each active slot. The shared m_Back_No picks start offsets and turning direction, and
' InitTeki1_1_V2_Tw_Val1_0_0 resets a parallel Val1_0_0 set of arrays.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'BGMî”•ñ

    '©‹@ƒLƒƒƒ‰î•ñ(ƒ\[ƒX‚Ì¦)
    '”Ä“GƒLƒƒƒ‰î•ñ(ƒ\[ƒX‚Ì¦)

    '´±½ÛÀ²Õ”Ú“®¤íËßÀÝàËß°Ä¦íË°€®°Zî•ñ

    Public Sub PutTeki1_1_V2_Tw_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' A slot is launched only while it is inactive, so a shot in flight is never restarted.
        ' m_Back_No and the Kazu0 range pick the start offsets; a Kazu0 outside every listed range
        ' keeps its old x and y but is still activated below.
        If ch_Teki1_1_V2_Tw_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            '(ÃÞ°À59)
            If m_Back_No = 1 Then
                ' In every branch below, slots 0-9 and 10-19 are mirror images about ch_Teki1_1_Px
                ' + 10. For example, m_Back_No = 1, Kazu0 = 20 and Rt1_2 = 50 give x = Px - 25 -
                ' 10 = Px - 35 for slots 0-9 and x = Px + 45 + 10 = Px + 55 for slots 10-19, both
                ' at y = Py + 138 + 3 * Rt1_4.
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) - 20 - 35 - 0.2 * (ch_Teki1_1_Rt1_2(Kazu0)) + 30)
                        ch_Teki1_1_V2_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 + 46 + 3 * (ch_Teki1_1_Rt1_4(Kazu0)) + 120 + 10
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) - 20 + 35 + 0.2 * (ch_Teki1_1_Rt1_2(Kazu0)) + 30)
                        ch_Teki1_1_V2_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 28 + 46 + 3 * (ch_Teki1_1_Rt1_4(Kazu0)) + 120 + 10
                    End If
                End If
                ' These sums reduce to x = Px - 35 - 0.6 * Rt1_2 on the left and Px + 55 + 0.6 *
                ' Rt1_2 on the right, with a fixed y = Py + 122.
                If Kazu0 = 28 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) - 30 - 45 - 0.6 * (ch_Teki1_1_Rt1_2(Kazu0)) + 40)
                        ch_Teki1_1_V2_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 58 + 180 + 10
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) - 30 + 45 + 0.6 * (ch_Teki1_1_Rt1_2(Kazu0)) + 40)
                        ch_Teki1_1_V2_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 58 + 180 + 10
                    End If
                End If
            End If
            '(ÃÞ°À59 End)

            '(ÃÞ°À)
            If m_Back_No = 2 Then
                ' These sums reduce to x = Px - 25 - 0.5 * Rt1_2 or Px + 45 + 0.5 * Rt1_2, at y =
                ' Py + 102.
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) - 20 - 35 - 0.5 * (ch_Teki1_1_Rt1_2(Kazu0)) + 30)
                        ch_Teki1_1_V2_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 42 + 70 + 10
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) - 20 + 35 + 0.5 * (ch_Teki1_1_Rt1_2(Kazu0)) + 30)
                        ch_Teki1_1_V2_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 20 + 42 + 70 + 10
                    End If
                End If
                If Kazu0 = 28 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' Two Rt terms widen this pair: left x = Px - 60 - 0.2 * Rt1_2 - 2.2 *
                        ' Rt1_3, right x = Px + 80 plus the same terms, and y = Py + 37.
                        ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) - 55 - 70 - 0.2 * (ch_Teki1_1_Rt1_2(Kazu0)) - 2.2 * (ch_Teki1_1_Rt1_3(Kazu0)) + 65)
                        ch_Teki1_1_V2_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 41 - 52 + 140
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) - 55 + 70 + 0.2 * (ch_Teki1_1_Rt1_2(Kazu0)) + 2.2 * (ch_Teki1_1_Rt1_3(Kazu0)) + 65)
                        ch_Teki1_1_V2_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 41 - 52 + 140
                    End If
                End If
            End If
            '(ÃÞ°À End)

            '(ÃÞ°À37)
            If m_Back_No = 4 Then

                ' These sums reduce to Px - 30 and Px + 50, each pushed outward by the Rt1_2,
                ' Rt1_3 and Rt1_4 terms, with y = Py + 180.
                If Kazu0 >= 22 And Kazu0 <= 25 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) - 25 - 40 - 0.5 * (ch_Teki1_1_Rt1_2(Kazu0)) - 3.3 * (ch_Teki1_1_Rt1_3(Kazu0)) - 4 * (ch_Teki1_1_Rt1_4(Kazu0)) + 35)
                        ch_Teki1_1_V2_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 62 + 67 + 230
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) - 25 + 40 + 0.5 * (ch_Teki1_1_Rt1_2(Kazu0)) + 3.3 * (ch_Teki1_1_Rt1_3(Kazu0)) + 4 * (ch_Teki1_1_Rt1_4(Kazu0)) + 35)
                        ch_Teki1_1_V2_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 62 + 67 + 230
                    End If
                End If

                If Kazu0 >= 41 And Kazu0 <= 45 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' Rt1_4 appears twice, so its total weight is 15.5. The y sum reduces to
                        ' Py + 147.
                        ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) - 55 - 70 - 0.6 * (ch_Teki1_1_Rt1_2(Kazu0)) - 2.7 * (ch_Teki1_1_Rt1_3(Kazu0)) - 9.7 * (ch_Teki1_1_Rt1_4(Kazu0)) - 5.8 * (ch_Teki1_1_Rt1_4(Kazu0)) + 65)
                        ch_Teki1_1_V2_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 32 - 123 + 93 - 61 + 280
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) - 55 + 70 + 0.6 * (ch_Teki1_1_Rt1_2(Kazu0)) + 2.7 * (ch_Teki1_1_Rt1_3(Kazu0)) + 9.7 * (ch_Teki1_1_Rt1_4(Kazu0)) + 5.8 * (ch_Teki1_1_Rt1_4(Kazu0)) + 65)
                        ch_Teki1_1_V2_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 32 - 123 + 93 - 61 + 280
                    End If
                End If
            End If
            '(ÃÞ°À37 End)

            If m_Back_No = 5 Then

                If Kazu0 >= 15 And Kazu0 <= 18 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' These sums reduce to Px - 15 and Px + 35, each pushed outward by 1.1 *
                        ' Rt1_2 + 2.5 * Rt1_3, with y = Py + 91 + 2 * Rt1_4.
                        ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) - 10 - 25 - 1.1 * (ch_Teki1_1_Rt1_2(Kazu0)) - 2.5 * (ch_Teki1_1_Rt1_3(Kazu0)) + 20)
                        ch_Teki1_1_V2_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 26 + 10 + 2 * (ch_Teki1_1_Rt1_4(Kazu0)) + 117
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) - 10 + 25 + 1.1 * (ch_Teki1_1_Rt1_2(Kazu0)) + 2.5 * (ch_Teki1_1_Rt1_3(Kazu0)) + 20)
                        ch_Teki1_1_V2_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 26 + 10 + 2 * (ch_Teki1_1_Rt1_4(Kazu0)) + 117
                    End If
                End If
                If Kazu0 >= 41 And Kazu0 <= 45 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' Rt1_2 appears twice, for a weight of 8.2: x = Px - 30 - 8.2 * Rt1_2 or
                        ' Px + 50 + 8.2 * Rt1_2, and y = Py + 32.
                        ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) - 25 - 40 - 4.6 * (ch_Teki1_1_Rt1_2(Kazu0)) - 3.6 * (ch_Teki1_1_Rt1_2(Kazu0)) + 35)
                        ch_Teki1_1_V2_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 138 + 175
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) - 25 + 40 + 4.6 * (ch_Teki1_1_Rt1_2(Kazu0)) + 3.6 * (ch_Teki1_1_Rt1_2(Kazu0)) + 35)
                        ch_Teki1_1_V2_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 138 + 175
                    End If
                End If
            End If


            ' Speed 12 on both axes is set only for the owners that have a layout above. Any other
            ' Kazu0 keeps its previous dx and dy, which are 0 once a shot has been parked.
            If Kazu0 >= 15 And Kazu0 <= 18 Or Kazu0 >= 19 And Kazu0 <= 21 Or Kazu0 = 28 Or Kazu0 >= 22 And Kazu0 <= 25 Or Kazu0 >= 41 And Kazu0 <= 45 Then
                ch_Teki1_1_V2_Tw_Val0_0_0_dx(Kazu0, Kazu1) = 12

                ch_Teki1_1_V2_Tw_Val0_0_0_dy(Kazu0, Kazu1) = 12
            End If


            ' Both halves start at π/2 radians, where Cos is about 0 and Sin is 1. Every new shot
            ' therefore first moves straight toward larger y at 12 per tick, until
            ' MoveTeki1_1_V2_Tw_Val0_0_0 bends it sideways.
            If Kazu1 >= 0 And Kazu1 <= 9 Then
                ch_Teki1_1_V2_Tw_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
            End If


            If Kazu1 >= 10 And Kazu1 <= 19 Then
                ch_Teki1_1_V2_Tw_Val0_0_0_dr(Kazu0, Kazu1) = 1.5707963267948966
            End If


            ' Clearing drt makes the turning cycle in MoveTeki1_1_V2_Tw_Val0_0_0 start again at
            ' tick 1. Setting active = 1 lets the slot move and also blocks any further launch
            ' into it until it is parked.
            ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V2_Tw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V2_Tw_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V2_Tw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V2_Tw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V2_Tw_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub

    ''' <summary>
    ''' Launches the mirrored pair ie1 and 10 + ie1 on the tick when the owner's counter equals 5 +
    ''' 5 * ie1. For example, ie1 = 3 fires slots 3 and 13 at count 20, so the ten pairs go out at
    ''' counts 5, 10, ... 50.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_V2_Tw_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_V2_Tw_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V2_Tw_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_V2_Tw_Val0_0_0(Kazu0, 10 + ie1)
        End If

    End Sub

    Public Sub SetTeki1_1_V2_Tw_Val0_0_0(ByVal Kazu0 As Integer)
        ' This routine is called once per owner per tick. At most one of its two blocks runs,
        ' because their m_Back_No tests and Kazu0 ranges don't overlap; for any other m_Back_No
        ' the counter does not advance.
        If m_Back_No = 1 Or m_Back_No = 2 Or (m_Back_No = 5 And Kazu0 >= 15 And Kazu0 <= 18) Then

            ' The counter is raised before the pattern check, so the first pair fires on the fifth
            ' call after a reset.
            ch_Teki1_1_V2_Tw_Val0_0_0_cnt(Kazu0) += 1
            Dim ie As Integer
            For ie = 0 To 9
                Call Put_Ptn_Teki1_1_V2_Tw_Val0_0_0(Kazu0, ie)
            Next

            ' Both branches wrap at 300. The counter runs 1..299 and is reset to 0 on reaching
            ' 300, so the volley of pairs repeats every 300 calls.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V2_Tw_Val0_0_0_cnt(Kazu0) >= 300 Then
                    ch_Teki1_1_V2_Tw_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V2_Tw_Val0_0_0_cnt(Kazu0) >= 300 Then
                    ch_Teki1_1_V2_Tw_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

        ' This block counts and wraps the same way as the one above, for the layouts whose turning
        ' in MoveTeki1_1_V2_Tw_Val0_0_0 runs the opposite way.
        If m_Back_No = 4 Or (m_Back_No = 5 And Kazu0 >= 41 And Kazu0 <= 45) Then

            ch_Teki1_1_V2_Tw_Val0_0_0_cnt(Kazu0) += 1
            Dim ie As Integer
            For ie = 0 To 9
                Call Put_Ptn_Teki1_1_V2_Tw_Val0_0_0(Kazu0, ie)
            Next
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V2_Tw_Val0_0_0_cnt(Kazu0) >= 300 Then
                    ch_Teki1_1_V2_Tw_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V2_Tw_Val0_0_0_cnt(Kazu0) >= 300 Then
                    ch_Teki1_1_V2_Tw_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' On each tick, every active slot of every owner is processed in order: drt is advanced, dr is
    ''' turned, x and y step along dr, the shot is parked once it is far off screen, and then it is
    ''' tested against the player box.
    ''' </summary>
    Public Sub MoveTeki1_1_V2_Tw_Val0_0_0()

        Dim Kazu0, Kazu1 As Integer
        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 19
                If ch_Teki1_1_V2_Tw_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) += 1

                    '(ÃÞ°À59)
                    If m_Back_No = 1 Or m_Back_No = 2 Or (m_Back_No = 5 And Kazu0 >= 15 And Kazu0 <= 18) Then
                        ' In this group, slots 0-4 and 10-14 turn toward smaller angles and slots
                        ' 5-9 and 15-19 toward larger ones, so each side splits into two fans. The
                        ' step 0.013962634015954637 is 0.8 degrees in radians. The 1..10 and
                        ' 11..200 windows do the same thing, so dr turns on ticks 1 to 200 (160
                        ' degrees in all); drt resets at 201 and the cycle repeats.
                        If Kazu1 >= 0 And Kazu1 <= 4 Or Kazu1 >= 10 And Kazu1 <= 14 Then
                            If ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) <= 10 Then
                                ch_Teki1_1_V2_Tw_Val0_0_0_dr(Kazu0, Kazu1) -= 0.013962634015954637  'Æ°Š‘¬“x
                            End If
                            ' Example: starting from 90 degrees, falling by 0.8 per tick gives 82
                            ' degrees after 10 ticks. Cos is then about 0.139, so the x step is
                            ' CInt(12 * 0.139) = 2.
                            If ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) >= 11 And ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) <= 200 Then
                                ch_Teki1_1_V2_Tw_Val0_0_0_dr(Kazu0, Kazu1) -= 0.013962634015954637  'Æ°Š‘¬“x
                            End If
                            If ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) >= 201 Then
                                ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                        ' These slots mirror the turn above with the opposite sign, so their x
                        ' drifts toward smaller values.
                        If Kazu1 >= 5 And Kazu1 <= 9 Or Kazu1 >= 15 And Kazu1 <= 19 Then
                            If ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) <= 10 Then
                                ch_Teki1_1_V2_Tw_Val0_0_0_dr(Kazu0, Kazu1) += 0.013962634015954637  'Æ°Š‘¬“x
                            End If
                            If ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) >= 11 And ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) <= 200 Then
                                ch_Teki1_1_V2_Tw_Val0_0_0_dr(Kazu0, Kazu1) += 0.013962634015954637  'Æ°Š‘¬“x
                            End If
                            If ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) >= 201 Then
                                ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                    End If
                    '(ÃÞ°À59 End)

                    '(ÃÞ°À37)
                    If m_Back_No = 4 Or (m_Back_No = 5 And Kazu0 >= 41 And Kazu0 <= 45) Then

                        ' Here the left slots 0-9 turn toward larger angles, where Cos is negative
                        ' and x falls. The right slots 10-19 turn toward smaller angles, where x
                        ' rises, so the two halves of each pair spread apart.
                        If Kazu1 >= 0 And Kazu1 <= 9 Then
                            If ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) <= 10 Then
                                ch_Teki1_1_V2_Tw_Val0_0_0_dr(Kazu0, Kazu1) += 0.013962634015954637  'Æ°Š‘¬“x
                            End If
                            If ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) >= 11 And ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) <= 200 Then
                                ch_Teki1_1_V2_Tw_Val0_0_0_dr(Kazu0, Kazu1) += 0.013962634015954637  'Æ°Š‘¬“x
                            End If
                            If ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) >= 201 Then
                                ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                        If Kazu1 >= 10 And Kazu1 <= 19 Then
                            If ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) <= 10 Then
                                ch_Teki1_1_V2_Tw_Val0_0_0_dr(Kazu0, Kazu1) -= 0.013962634015954637  'Æ°Š‘¬“x
                            End If
                            If ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) >= 11 And ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) <= 200 Then
                                ch_Teki1_1_V2_Tw_Val0_0_0_dr(Kazu0, Kazu1) -= 0.013962634015954637  'Æ°Š‘¬“x
                            End If
                            If ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) >= 201 Then
                                ch_Teki1_1_V2_Tw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                    End If
                    '(ÃÞ°À37 End)

                    ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) += CInt(ch_Teki1_1_V2_Tw_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V2_Tw_Val0_0_0_dr(Kazu0, Kazu1)))
                    ' Both steps are rounded with CInt, so a component below 0.5 adds nothing. On
                    ' ticks 1 and 2, 12 * Cos(dr) is at most 0.34, so x stays put while y still
                    ' grows by 12.
                    ch_Teki1_1_V2_Tw_Val0_0_0_y(Kazu0, Kazu1) += CInt(ch_Teki1_1_V2_Tw_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V2_Tw_Val0_0_0_dr(Kazu0, Kazu1)))

                    ' A shot is removed only once it is 60 or more past any edge of the 0..m_Screen_Width by
                    ' 0..m_Screen_Height area, so it can leave the drawn view before disappearing.
                    If ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) >= m_Screen_Width + 60 Or ch_Teki1_1_V2_Tw_Val0_0_0_y(Kazu0, Kazu1) <= -60 _
                    Or ch_Teki1_1_V2_Tw_Val0_0_0_y(Kazu0, Kazu1) >= m_Screen_Height + 60 Then
                        ' Removed shots are parked at x = m_Screen_Width + 2550 and mid-height. For example,
                        ' m_Screen_Height = 480 gives y = 235, speed 0 and inactive.
                        ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) = m_Screen_Width + 2550
                        ch_Teki1_1_V2_Tw_Val0_0_0_y(Kazu0, Kazu1) = CInt((m_Screen_Height - 10) / 2)

                        ' With zero speed and active = 0, the slot is free for
                        ' PutTeki1_1_V2_Tw_Val0_0_0 to reuse on the next matching count.
                        ch_Teki1_1_V2_Tw_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V2_Tw_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V2_Tw_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If

                    ' Only shots with x > 0 are tested. The shot's point (x + 5, y + 5) must fall
                    ' inside the inclusive box Px + 20..Px + 50 by Py + 30..Py + 70 around
                    ' ch_Jiki1_1_Px/Py.
                    If ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' The test runs when ch_Jiki1_1_Active is 1 or when ch_Jiki1_1_BonBon is
                        ' still 0.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then

                            ' Example: with Px = 100 and Py = 200, a shot at (120, 260) gives 125,
                            ' which is within 120..150, and 265, which is within 230..270. BonBon
                            ' becomes 1, and the shot itself stays active.
                            If ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V2_Tw_Val0_0_0_x(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Px + 50 Then   'x
                                If ch_Teki1_1_V2_Tw_Val0_0_0_y(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V2_Tw_Val0_0_0_y(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Py + 70 Then   'y
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If



                End If
            Next
        Next



    End Sub

    ''' <summary>
    ''' Resets the Val1_0_0 arrays, a separate set from the Val0_0_0 arrays used above, to the
    ''' parked state: x at m_Screen_Width + 2550, y at mid-height, zero speed and angle, and all
    ''' flags and counters at 0.
    ''' </summary>
    Public Sub InitTeki1_1_V2_Tw_Val1_0_0()
        Dim Kazu0, Kazu1 As Integer
        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 19

                '(ÃÞ°À21)
                ch_Teki1_1_V2_Tw_Val1_0_0_x(Kazu0, Kazu1) = m_Screen_Width + 2550
                ch_Teki1_1_V2_Tw_Val1_0_0_y(Kazu0, Kazu1) = CInt((m_Screen_Height - 10) / 2)

                ch_Teki1_1_V2_Tw_Val1_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Tw_Val1_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Tw_Val1_0_0_dr(Kazu0, Kazu1) = 0.0
                ch_Teki1_1_V2_Tw_Val1_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Tw_Val1_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Tw_Val1_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Tw_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Tw_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Tw_Val1_0_0_active(Kazu0, Kazu1) = 0

            Next

            ' Each owner's launch counter is cleared once, after all 20 of its slots have been
            ' reset.
            ch_Teki1_1_V2_Tw_Val1_0_0_cnt(Kazu0) = 0

        Next
    End Sub

End Class
