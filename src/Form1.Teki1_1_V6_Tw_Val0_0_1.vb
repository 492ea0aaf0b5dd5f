' Manages up to 60 moving objects per index Kazu0, which are spawned around the point held in
' ch_Teki1_1_Px and ch_Teki1_1_Py. Slots 0 to 29 start to the left of that point and slots 30 to
' 59 start to its right. InitTeki1_1_V6_Tw_Val0_0_1 parks every slot as inactive and zeroes each
' index's counter. SetTeki1_1_V6_Tw_Val0_0_1 runs once per call for an index and advances that
' counter. Through Put_Ptn_Teki1_1_V6_Tw_Val0_0_1 it fires six slots on every fifth count from 5
' to 50 of each 300-count cycle. PutTeki1_1_V6_Tw_Val0_0_1 claims one slot and sets its start
' position, speed and angle according to m_Back_No and Kazu0.
Partial Public Class Form1
    Inherits Form

    Sub InitTeki1_1_V6_Tw_Val0_0_1()

        Dim Kazu0, Kazu1 As Integer

        For Kazu0 = 0 To ch_Teki1_1_MAX

            For Kazu1 = 0 To 59

                ' Each slot starts 2550 past m_Screen_Width, beyond the right edge of the screen
                ' width.
                ch_Teki1_1_V6_Tw_Val0_0_1_x(Kazu0, Kazu1) = m_Screen_Width + 2550
                ' The division is floating point and the result is rounded into an Integer, so
                ' with m_Screen_Height = 480 this gives 470 / 2 = 235.
                ch_Teki1_1_V6_Tw_Val0_0_1_y(Kazu0, Kazu1) = (m_Screen_Height - 10) / 2
                ch_Teki1_1_V6_Tw_Val0_0_1_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_1_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_1_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_1_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_1_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_1_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
                ' An active value of 0 marks the slot free, and PutTeki1_1_V6_Tw_Val0_0_1 claims a
                ' slot only in that state.
                ch_Teki1_1_V6_Tw_Val0_0_1_active(Kazu0, Kazu1) = 0

            Next Kazu1
            ' With the counter at zero, the next SetTeki1_1_V6_Tw_Val0_0_1 call counts 1, so the
            ' first volley comes on the fifth call.
            ch_Teki1_1_V6_Tw_Val0_0_1_cnt(Kazu0) = 0
        Next Kazu0

    End Sub


    Sub PutTeki1_1_V6_Tw_Val0_0_1(Kazu0 As Integer, Kazu1 As Integer)

        ' Only m_Back_No values 1, 3 and 5 are handled. Each block skips a slot whose active is
        ' already 1, so a slot still in flight keeps its state when a volley reaches it.
        If m_Back_No = 1 Then
            If ch_Teki1_1_V6_Tw_Val0_0_1_active(Kazu0, Kazu1) = 0 Then

                If Kazu0 = 28 Then
                    If Kazu1 >= 0 And Kazu1 <= 29 Then
                        ' The terms fold to Px - 155 - 0.6*Rt1_2 - 0.8*Rt1_3. The right half folds
                        ' to Px + 175 plus the same terms, mirrored about Px + 10. With Px = 400
                        ' and both Rt values 0, the two columns start at 245 and 575.
                        ch_Teki1_1_V6_Tw_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 80 - 95 - 0.6 * ch_Teki1_1_Rt1_2(Kazu0) - 0.8 * ch_Teki1_1_Rt1_3(Kazu0) + 90 - 70
                        ' This folds to Py - 10 for both halves.
                        ch_Teki1_1_V6_Tw_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 58 - 75 + 200 - 67
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 59 Then
                        ch_Teki1_1_V6_Tw_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 80 + 95 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 0.8 * ch_Teki1_1_Rt1_3(Kazu0) + 90 + 70
                        ch_Teki1_1_V6_Tw_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 58 - 75 + 200 - 67
                    End If
                End If
                If Kazu0 = 28 Then
                    ch_Teki1_1_V6_Tw_Val0_0_1_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_V6_Tw_Val0_0_1_dy(Kazu0, Kazu1) = 12
                End If
                If Kazu1 >= 0 And Kazu1 <= 29 Then
                    ' (90 / 360) * 2π converts 90 degrees to π/2, about 1.5708 radians, and both
                    ' halves get the same angle here.
                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(Kazu0, Kazu1) = (90 / 360) * (2 * Math.PI)
                End If
                If Kazu1 >= 30 And Kazu1 <= 59 Then
                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(Kazu0, Kazu1) = (90 / 360) * (2 * Math.PI)
                End If
                ch_Teki1_1_V6_Tw_Val0_0_1_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_1_acnt(Kazu0, Kazu1) = 0
                ' Zeroing drt and acnt clears values left by the slot's previous use.
                ch_Teki1_1_V6_Tw_Val0_0_1_stf(Kazu0, Kazu1) = 1

                ch_Teki1_1_V6_Tw_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
                ' Setting active last marks the slot taken, so later calls skip this block until
                ' active returns to 0.
                ch_Teki1_1_V6_Tw_Val0_0_1_active(Kazu0, Kazu1) = 1
            End If
        End If

        If m_Back_No = 3 Then
            If ch_Teki1_1_V6_Tw_Val0_0_1_active(Kazu0, Kazu1) = 0 Then

                If Kazu0 >= 15 And Kazu0 <= 18 Then
                    If Kazu1 >= 0 And Kazu1 <= 29 Then
                        ' The left x folds to Px - 140 - 1.2*Rt1_2 - 6*Rt1_3 - 4.6*Rt1_4. The
                        ' right x folds to Px + 160 plus the same terms, again mirrored about Px +
                        ' 10.
                        ch_Teki1_1_V6_Tw_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 - 90 - 1.2 * ch_Teki1_1_Rt1_2(Kazu0) - 6 * ch_Teki1_1_Rt1_3(Kazu0) - 4.6 * ch_Teki1_1_Rt1_4(Kazu0) + 10 + 15
                        ' This folds to Py + 136 for both halves.
                        ch_Teki1_1_V6_Tw_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 30 - 36 - 46 + 23 - 65 + 290
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 59 Then
                        ch_Teki1_1_V6_Tw_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 + 90 + 1.2 * ch_Teki1_1_Rt1_2(Kazu0) + 6 * ch_Teki1_1_Rt1_3(Kazu0) + 4.6 * ch_Teki1_1_Rt1_4(Kazu0) + 180 - 50 + 15
                        ch_Teki1_1_V6_Tw_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 30 - 36 - 46 + 23 - 65 + 290
                    End If
                End If
                If Kazu0 >= 15 And Kazu0 <= 18 Then
                    ch_Teki1_1_V6_Tw_Val0_0_1_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_V6_Tw_Val0_0_1_dy(Kazu0, Kazu1) = 12
                End If
                If Kazu1 >= 0 And Kazu1 <= 29 Then
                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(Kazu0, Kazu1) = (90 / 360) * (2 * Math.PI)
                End If
                If Kazu1 >= 30 And Kazu1 <= 59 Then
                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(Kazu0, Kazu1) = (90 / 360) * (2 * Math.PI)
                End If
                ch_Teki1_1_V6_Tw_Val0_0_1_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_1_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_1_stf(Kazu0, Kazu1) = 1

                ch_Teki1_1_V6_Tw_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_1_active(Kazu0, Kazu1) = 1
            End If
        End If

        If m_Back_No = 5 Then
            If ch_Teki1_1_V6_Tw_Val0_0_1_active(Kazu0, Kazu1) = 0 Then

                If Kazu0 >= 46 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 29 Then
                        ' The left and right x fold to Px - 58 and Px + 78, which are 68 either
                        ' side of Px + 10.
                        ch_Teki1_1_V6_Tw_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 95 - 68
                        ' This folds to Py + 130 + 5*Rt1_3, so with Rt1_3 = 2 the y value is Py +
                        ' 140.
                        ch_Teki1_1_V6_Tw_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 15 - 50 + 5 * ch_Teki1_1_Rt1_3(Kazu0) + 200
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 59 Then
                        ch_Teki1_1_V6_Tw_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 95 + 68
                        ch_Teki1_1_V6_Tw_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 15 - 50 + 5 * ch_Teki1_1_Rt1_3(Kazu0) + 200
                    End If
                End If
                If Kazu0 >= 46 And Kazu0 <= 48 Then
                    ch_Teki1_1_V6_Tw_Val0_0_1_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_V6_Tw_Val0_0_1_dy(Kazu0, Kazu1) = 12
                End If
                If Kazu1 >= 0 And Kazu1 <= 29 Then
                    ' Here the halves get different angles: 110 degrees (about 1.9199 rad) for the
                    ' left and 70 degrees (about 1.2217 rad) for the right, 20 degrees either side
                    ' of 90.
                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(Kazu0, Kazu1) = (110 / 360) * (2 * Math.PI)
                End If
                If Kazu1 >= 30 And Kazu1 <= 59 Then
                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(Kazu0, Kazu1) = (70 / 360) * (2 * Math.PI)
                End If
                ch_Teki1_1_V6_Tw_Val0_0_1_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_1_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_1_stf(Kazu0, Kazu1) = 1

                ch_Teki1_1_V6_Tw_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_1_active(Kazu0, Kazu1) = 1
            End If
        End If

    End Sub


    ''' <summary>
    ''' The slots ie1, 10+ie1 up to 50+ie1 give three in the left half and three in the right.
    ''' Across ie1 = 0 to 9, each of the 60 slots is used exactly once.
    ''' </summary>
    Sub Put_Ptn_Teki1_1_V6_Tw_Val0_0_1(Kazu0 As Integer, ie1 As Integer)
        ' Volley ie1 fires only at count 5 + 5*ie1, so ie1 = 0 fires at 5 and ie1 = 9 at 50.
        If ch_Teki1_1_V6_Tw_Val0_0_1_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V6_Tw_Val0_0_1(Kazu0, 0 * 10 + ie1)
            PutTeki1_1_V6_Tw_Val0_0_1(Kazu0, 1 * 10 + ie1)
            PutTeki1_1_V6_Tw_Val0_0_1(Kazu0, 2 * 10 + ie1)
            PutTeki1_1_V6_Tw_Val0_0_1(Kazu0, 3 * 10 + ie1)
            PutTeki1_1_V6_Tw_Val0_0_1(Kazu0, 4 * 10 + ie1)
            PutTeki1_1_V6_Tw_Val0_0_1(Kazu0, 5 * 10 + ie1)

        End If
    End Sub


    Sub SetTeki1_1_V6_Tw_Val0_0_1(Kazu0 As Integer)

        ' For any other m_Back_No the counter neither advances nor fires, so it holds its value.
        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Then
            ' Because the counter is incremented before the check, the count seen is 1 on the
            ' first call after a reset.
            ch_Teki1_1_V6_Tw_Val0_0_1_cnt(Kazu0) += 1
            ' The values 5 + 5*ie1 are all distinct, so one call fires at most one volley of six.
            For ie1 = 0 To 9
                Put_Ptn_Teki1_1_V6_Tw_Val0_0_1(Kazu0, ie1)
            Next ie1

            ' When the counter reaches 300 it is reset after the check, and since no volley
            ' matches 300, the pattern repeats every 300 calls.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V6_Tw_Val0_0_1_cnt(Kazu0) >= 300 Then ch_Teki1_1_V6_Tw_Val0_0_1_cnt(Kazu0) = 0
            Else
                If ch_Teki1_1_V6_Tw_Val0_0_1_cnt(Kazu0) >= 300 Then
                    ch_Teki1_1_V6_Tw_Val0_0_1_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub


End Class
