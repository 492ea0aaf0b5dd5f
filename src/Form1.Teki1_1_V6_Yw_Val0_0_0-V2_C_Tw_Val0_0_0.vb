' Advances one family of enemy bullets each frame and sets up and launches another.
' MoveTeki1_1_V6_Yw_Val0_0_0 walks every active slot of the V6 arrays, which have 60 slots per
' row. For each slot it bends the heading dr on a timer drt whose profile depends on m_Back_No,
' then steps x and y along that heading. It also frees slots that leave the screen margin and sets
' ch_Jiki1_1_BonBon when a bullet touches the player box. InitTeki1_1_V2_C_Tw_Val0_0_0 parks and
' zeroes all 20 slots per row of the separate V2 arrays. PutTeki1_1_V2_C_Tw_Val0_0_0 then fills
' one V2 slot whose active flag is 0, which Init sets for every slot, using a start point from the
' enemy row's ch_Teki1_1_Px/Py, a speed and a heading.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Visits rows 0..ch_Teki1_1_MAX inclusive and slots 0..59, and touches a slot only when its
    ''' active flag is 1. For each slot the order is turn, move, off-screen test, then hit test. So
    ''' the hit test uses the position just moved to, or the parked position if the slot was freed
    ''' in this same call.
    ''' </summary>
    Public Sub MoveTeki1_1_V6_Yw_Val0_0_0()


        For Kazu0 = 0 To ch_Teki1_1_MAX

            ' The slots form six groups of ten. Slots 0..29 turn by subtracting from dr and slots
            ' 30..59 add the same amounts, so the two halves mirror each other. Within each half,
            ' later groups turn faster in the slow phase.
            For Kazu1 = 0 To 59
                If (ch_Teki1_1_V6_Yw_Val0_0_0_active(Kazu0, Kazu1) = 1) Then

                    '--- 前処理 ---
                    ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) += 1


                    ' drt is incremented before these tests, so the first call after drt = 0 sees
                    ' 1. With m_Back_No = 2, drt 1..10 is a fast phase: ten steps of
                    ' 0.15707963267948966 rad add up to about 1.5708 rad, a quarter turn. drt
                    ' 11..200 is a slow phase of 190 steps. At 201, drt is set back to 0, so that
                    ' call turns nothing and the next call restarts the fast phase; one full cycle
                    ' is 201 calls.
                    If m_Back_No = 2 Then
                        If (Kazu1 >= 0 And Kazu1 <= 9) Then
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 10) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) -= 0.15707963267948966
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 11 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 200) Then
                                ' Slow phase for slots 0..9: 190 × 0.003490658503988659 ≈ 0.663
                                ' rad over the whole phase.
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) -= 0.003490658503988659
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 201) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                        If (Kazu1 >= 10 And Kazu1 <= 19) Then
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 10) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) -= 0.15707963267948966
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 11 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 200) Then
                                ' Slots 10..19 turn more in the slow phase: 190 ×
                                ' 0.008726646259971648 ≈ 1.658 rad.
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) -= 0.008726646259971648
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 201) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                        If (Kazu1 >= 20 And Kazu1 <= 29) Then
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 10) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) -= 0.15707963267948966
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 11 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 200) Then
                                ' Slots 20..29 turn most: 190 × 0.013962634015954637 ≈ 2.653 rad
                                ' over the slow phase.
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) -= 0.013962634015954637
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 201) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                        If (Kazu1 >= 30 And Kazu1 <= 39) Then
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 10) Then
                                ' Slots 30..59 repeat the three groups above with += instead of
                                ' -=, turning by the same totals in the opposite sense.
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) += 0.15707963267948966
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 11 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 200) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) += 0.003490658503988659
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 201) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                        If (Kazu1 >= 40 And Kazu1 <= 49) Then
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 10) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) += 0.15707963267948966
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 11 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 200) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) += 0.008726646259971648
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 201) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                        If (Kazu1 >= 50 And Kazu1 <= 59) Then
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 10) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) += 0.15707963267948966
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 11 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 200) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) += 0.013962634015954637
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 201) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                    End If


                    ' With m_Back_No = 3, the fast phase is 15 calls of 0.10471975511965977 rad,
                    ' again about 1.5708 rad in total. The slow phase, drt 16..200, is 185 calls,
                    ' and the reset at 201 works as before. For any m_Back_No other than 2 or 3,
                    ' dr is never changed here and drt just keeps counting, so the slot moves in a
                    ' straight line.
                    If m_Back_No = 3 Then
                        If (Kazu1 >= 0 And Kazu1 <= 9) Then
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 15) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) -= 0.10471975511965977
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 16 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 200) Then
                                ' Slow phase for slots 0..9: 185 × 0.006981317007977318 ≈ 1.292
                                ' rad.
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) -= 0.006981317007977318
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 201) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                        If (Kazu1 >= 10 And Kazu1 <= 19) Then
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 15) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) -= 0.10471975511965977
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 16 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 200) Then
                                ' Slots 10..19: 185 × 0.013962634015954637 ≈ 2.583 rad over the
                                ' slow phase.
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) -= 0.013962634015954637
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 201) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                        If (Kazu1 >= 20 And Kazu1 <= 29) Then
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 15) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) -= 0.10471975511965977
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 16 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 200) Then
                                ' Slots 20..29: 185 × 0.020943951023931952 ≈ 3.875 rad, more than
                                ' a half turn in the slow phase alone.
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) -= 0.020943951023931952
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 201) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                        If (Kazu1 >= 30 And Kazu1 <= 39) Then
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 15) Then
                                ' Mirror of the m_Back_No 3 groups for slots 30..59, adding
                                ' instead of subtracting.
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) += 0.10471975511965977
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 16 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 200) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) += 0.006981317007977318
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 201) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                        If (Kazu1 >= 40 And Kazu1 <= 49) Then
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 15) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) += 0.10471975511965977
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 16 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 200) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) += 0.013962634015954637
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 201) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                        If (Kazu1 >= 50 And Kazu1 <= 59) Then
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 15) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) += 0.10471975511965977
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 16 And ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 200) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) += 0.020943951023931952
                            End If
                            If (ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 201) Then
                                ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                    End If


                    '--- 移動処理 ---
                    ch_Teki1_1_V6_Yw_Val0_0_0_x(Kazu0, Kazu1) += CInt(ch_Teki1_1_V6_Yw_Val0_0_0_dx(Kazu0, Kazu1) * Cos(ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1)))
                    ' dx scales the cosine and dy the sine separately, and CInt rounds each step
                    ' to a whole number, with halves going to the even neighbour. Example: dx = dy
                    ' = 12 and dr ≈ 1.5708 give CInt(12 × ~0) = 0 in x and CInt(12 × 1) = 12 in y.
                    ' A step whose size is 0.5 or less rounds to 0, so a small speed at a shallow
                    ' angle makes no progress on that axis.
                    ch_Teki1_1_V6_Yw_Val0_0_0_y(Kazu0, Kazu1) += CInt(ch_Teki1_1_V6_Yw_Val0_0_0_dy(Kazu0, Kazu1) * Sin(ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1)))


                    '--- 画面外判定 ---
                    If ch_Teki1_1_V6_Yw_Val0_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V6_Yw_Val0_0_0_x(Kazu0, Kazu1) >= m_Screen_Width + 60 Or ch_Teki1_1_V6_Yw_Val0_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V6_Yw_Val0_0_0_y(Kazu0, Kazu1) >= m_Screen_Height + 60 Then
                        ' A bullet more than 60 px outside 0..m_Screen_Width or 0..m_Screen_Height is parked far to the
                        ' right with zero speed and marked inactive, which frees its slot. These
                        ' are the same parked values that Init uses.
                        ch_Teki1_1_V6_Yw_Val0_0_0_x(Kazu0, Kazu1) = m_Screen_Width + 2550
                        ch_Teki1_1_V6_Yw_Val0_0_0_y(Kazu0, Kazu1) = (m_Screen_Height - 10) / 2
                        ch_Teki1_1_V6_Yw_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V6_Yw_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ' Once active is 0, later calls skip this slot until something sets it to
                        ' 1 again. dr and drt are left as they were.
                        ch_Teki1_1_V6_Yw_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If


                    '--- 当たり判定 ---
                    If ch_Teki1_1_V6_Yw_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' Only bullets with x above 0 reach this test. It runs when
                        ' ch_Jiki1_1_Active is 1 or ch_Jiki1_1_BonBon is still 0.
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            ' The bullet's reference point is (x + 5, y + 5), and it must fall
                            ' inside Px+20..Px+50 by Py+30..Py+70, both ends included. Example: Px
                            ' = 100 and x = 118 give 123, which is inside 120..150.
                            If ch_Teki1_1_V6_Yw_Val0_0_0_x(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V6_Yw_Val0_0_0_x(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V6_Yw_Val0_0_0_y(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V6_Yw_Val0_0_0_y(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' Only the player flag is set. The bullet stays active and
                                    ' keeps moving, and nothing in this method clears the flag.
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
    ''' Resets only the V2 arrays, which have 20 slots per row (0..19), together with the per-row
    ''' counter cnt, for rows 0..ch_Teki1_1_MAX inclusive. Afterwards every V2 slot is inactive,
    ''' with zero speed, heading, timers and hit fields.
    ''' </summary>
    Public Sub InitTeki1_1_V2_C_Tw_Val0_0_0()

        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 19
                ' The bullet is parked m_Screen_Width + 2550 to the right and halfway down at (m_Screen_Height - 10) /
                ' 2, far outside the area the move routine keeps.
                ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = m_Screen_Width + 2550
                ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = (m_Screen_Height - 10) / 2
                ch_Teki1_1_V2_C_Tw_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_C_Tw_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_C_Tw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_C_Tw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_C_Tw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_C_Tw_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next
            ' cnt has one entry per row, not per slot, so it is cleared once after the inner loop.
            ch_Teki1_1_V2_C_Tw_Val0_0_0_cnt(Kazu0) = 0
        Next

    End Sub
    ''' <summary>
    ''' Launches V2 slot Kazu1 of enemy row Kazu0 only if that slot is idle. Calling it on an active
    ''' slot does nothing, so repeated calls cannot restart a bullet already in flight. The start
    ''' point is the row's ch_Teki1_1_Px/Py plus offsets chosen by m_Back_No and the row. Slots 0..9
    ''' and 10..19 form the left and right members of a pair.
    ''' </summary>
    Public Sub PutTeki1_1_V2_C_Tw_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If (ch_Teki1_1_V2_C_Tw_Val0_0_0_active(Kazu0, Kazu1) = 0) Then

            If m_Back_No = 2 Then
                ' Row 28 with m_Back_No 2: left slots start at Px − 16 and right slots at Px + 36,
                ' both at Py + 85 (−10 −12 +160 −43 −10).
                If (Kazu0 = 28) Then
                    If (Kazu1 >= 0 And Kazu1 <= 9) Then
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (15) + ((25) - (26))
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (10) - (12) + ((160) - (43) - (10))
                    End If
                    If (Kazu1 >= 10 And Kazu1 <= 19) Then
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (15) + ((25) + (26))
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (10) - (12) + ((160) - (43) - (10))
                    End If
                End If

            End If


            If m_Back_No = 3 Then
                ' Rows 19..21: x = Px + 4 or Px + 16, and y = Py + 55.
                If (Kazu0 >= 19 And Kazu0 <= 21) Then
                    If (Kazu1 >= 0 And Kazu1 <= 9) Then
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + (6) + ((4) - (6))
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (5) + (30) + (30)
                    End If
                    If (Kazu1 >= 10 And Kazu1 <= 19) Then
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + (6) + ((4) + (6))
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (5) + (30) + (30)
                    End If
                End If
                ' Rows 22..25 widen the pair by ch_Teki1_1_Rt1_2. The left x is Px − 15 −
                ' 0.6·Rt1_2, the right x is Px + 35 + 0.6·Rt1_2, and y is Py + 133. With Rt1_2 =
                ' 10 the two slots start 62 apart.
                If (Kazu0 >= 22 And Kazu0 <= 25) Then
                    If (Kazu1 >= 0 And Kazu1 <= 9) Then
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (10) - (25) - (0.6R * ch_Teki1_1_Rt1_2(Kazu0)) + ((20))
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (10) + (43) + (100)
                    End If
                    If (Kazu1 >= 10 And Kazu1 <= 19) Then
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (10) + (25) + (0.6R * ch_Teki1_1_Rt1_2(Kazu0)) + ((20))
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (10) + (43) + (100)
                    End If
                End If
                ' Row 28 with m_Back_No 3: x = Px − 1 or Px + 21, and y = Py + 94.
                If (Kazu0 = 28) Then
                    If (Kazu1 >= 0 And Kazu1 <= 9) Then
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (55) + ((65) - (11))
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (10) - (48) + (140) + (12)
                    End If
                    If (Kazu1 >= 10 And Kazu1 <= 19) Then
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (55) + ((65) + (11))
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (10) - (48) + (140) + (12)
                    End If
                End If
            End If

            If m_Back_No = 4 Then
                ' Rows 15..18 spread the pair by both Rt1_2 and Rt1_3. The left x is Px − 25 −
                ' 0.3·Rt1_2 − 1.3·Rt1_3, the right x is Px + 45 plus the same two terms, and y is
                ' Py + 73.
                If (Kazu0 >= 15 And Kazu0 <= 18) Then
                    If (Kazu1 >= 0 And Kazu1 <= 9) Then
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (20) - (35) - (0.3R * ch_Teki1_1_Rt1_2(Kazu0)) - (1.3R * ch_Teki1_1_Rt1_3(Kazu0)) + ((30))
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (5) + (8) + (70)
                    End If
                    If (Kazu1 >= 10 And Kazu1 <= 19) Then
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (20) + (35) + (0.3R * ch_Teki1_1_Rt1_2(Kazu0)) + (1.3R * ch_Teki1_1_Rt1_3(Kazu0)) + ((30))
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (5) + (8) + (70)
                    End If
                End If
                ' Rows 22..25: x = Px − 4 or Px + 24, and y = Py + 142.
                If (Kazu0 >= 22 And Kazu0 <= 25) Then
                    If (Kazu1 >= 0 And Kazu1 <= 9) Then
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (45) + ((55) - (14))
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (55) + (67) + (130)
                    End If
                    If (Kazu1 >= 10 And Kazu1 <= 19) Then
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (45) + ((55) + (14))
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (55) + (67) + (130)
                    End If
                End If
                ' Rows 41..45: x = Px or Px + 20, and y = Py + 127.
                If (Kazu0 >= 41 And Kazu0 <= 45) Then
                    If (Kazu1 >= 0 And Kazu1 <= 9) Then
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (7) + ((17) - (10))
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (10) + (37) + (100)
                    End If
                    If (Kazu1 >= 10 And Kazu1 <= 19) Then
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (7) + ((17) + (10))
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (10) + (37) + (100)
                    End If
                End If
            End If

            If m_Back_No = 5 Then
                ' Rows 15..18 with m_Back_No 5 use Rt1_3 vertically: x = Px + 5 or Px + 25, and y
                ' = Py + 48 + 2·Rt1_3.
                If (Kazu0 >= 15 And Kazu0 <= 18) Then
                    If (Kazu1 >= 0 And Kazu1 <= 9) Then
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + (6) + ((9) - (10))
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (5) + (18) - (20) + (2 * ch_Teki1_1_Rt1_3(Kazu0)) + (55)
                    End If
                    If (Kazu1 >= 10 And Kazu1 <= 19) Then
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + (6) + ((9) + (10))
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (5) + (18) - (20) + (2 * ch_Teki1_1_Rt1_3(Kazu0)) + (55)
                    End If
                End If
                ' Rows 19..21: x = Px or Px + 20, and y = Py + 56.
                If (Kazu0 >= 19 And Kazu0 <= 21) Then
                    If (Kazu1 >= 0 And Kazu1 <= 9) Then
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (10) + ((20) - (10))
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (10) + (66)
                    End If
                    If (Kazu1 >= 10 And Kazu1 <= 19) Then
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (10) + ((20) + (10))
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (10) + (66)
                    End If
                End If
                ' Rows 41..45: x = Px or Px + 20, and y = Py + 61.
                If (Kazu0 >= 41 And Kazu0 <= 45) Then
                    If (Kazu1 >= 0 And Kazu1 <= 9) Then
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (5) + ((15) - (10))
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (5) + (66)
                    End If
                    If (Kazu1 >= 10 And Kazu1 <= 19) Then
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (5) + ((15) + (10))
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (5) + (66)
                    End If
                End If
                ' Rows 46..48: x = Px − 20 or Px + 40, and y = Py + 140 + 5·Rt1_3, so Rt1_3 = 4
                ' puts the pair at Py + 160.
                If (Kazu0 >= 46 And Kazu0 <= 48) Then
                    If (Kazu1 >= 0 And Kazu1 <= 9) Then
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (85) + ((95) - (30))
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (5) - (15) - (50) + (5 * ch_Teki1_1_Rt1_3(Kazu0)) + (210)
                    End If
                    If (Kazu1 >= 10 And Kazu1 <= 19) Then
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (85) + ((95) + (30))
                        ch_Teki1_1_V2_C_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (5) - (15) - (50) + (5 * ch_Teki1_1_Rt1_3(Kazu0)) + (210)
                    End If
                End If
            End If

            ' Speed 12 on both axes is set only for the rows that appear in the placement blocks
            ' above. Any other row keeps whatever dx and dy it had, which is 0 after Init.
            ' Likewise, a row and m_Back_No pairing with no block above keeps its previous x and
            ' y, yet the slot is still activated below.
            If (Kazu0 >= 15 And Kazu0 <= 18) Or (Kazu0 >= 19 And Kazu0 <= 21) Or (Kazu0 >= 22 And Kazu0 <= 25) Or (Kazu0 = 28) Or (Kazu0 >= 41 And Kazu0 <= 45) Or (Kazu0 >= 46 And Kazu0 <= 48) Then
                ch_Teki1_1_V2_C_Tw_Val0_0_0_dx(Kazu0, Kazu1) = 12
                ch_Teki1_1_V2_C_Tw_Val0_0_0_dy(Kazu0, Kazu1) = 12
            End If

            ' Both halves of the pair get the same start heading, PI / 2. The left/right split
            ' shows only in the start x.
            If (Kazu1 >= 0 And Kazu1 <= 9) Then
                ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(Kazu0, Kazu1) = PI / 2
            End If

            If (Kazu1 >= 10 And Kazu1 <= 19) Then
                ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(Kazu0, Kazu1) = PI / 2
            End If

            ' Timers and hit fields start from 0 for each launch, stf is set to 1, and active = 1
            ' is written last, after every other field is in place.
            ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V2_C_Tw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V2_C_Tw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V2_C_Tw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V2_C_Tw_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub

End Class
