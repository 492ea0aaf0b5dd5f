' Spawns, steers and hit-tests enemy shots for two shot families, V8 and V10. Each spawner row
' Kazu0 has its own tick counter and a grid of shot slots: 80 per row for V8 and 100 for V10. The
' slots are held in parallel arrays for position, speed, heading, turn timer and flags. The Set
' routines are called once per tick for a spawner; through the Put_Ptn routines they release one
' volley every five ticks from tick 5 to tick 50, and the cycle repeats every 300 ticks. The Put
' routines act only when the background number matches (2 for V8, 3 or 5 for V10) and place each
' slot relative to the spawner's Px/Py and Rt values. MoveTeki1_1_V8 then turns, moves, retires
' and hit-tests every live V8 slot, and InitTeki1_1_V10 parks all V10 slots.
Partial Public Class Form1
    Inherits Form




    'Teki1_1


    'V8
    Public Sub PutTeki1_1_V8_Tw_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)

        ' Spawning happens only while background 2 is current, and a slot that is still live is
        ' left untouched, so when a column is re-fired before its shot has left the screen, that
        ' slot is skipped.
        If m_Back_No = 2 Then
            If ch_Teki1_1_V8_Tw_Val0_0_0_active(Kazu0, Kazu1) = 0 Then


                '天蓋
                If (Kazu0 >= 22 And Kazu0 <= 25) Then
                    ' Slots 0-39 sit left of the spawner by Rt1_2 and slots 40-79 sit right of it,
                    ' and each half is split into groups of ten nudged sideways by -6, +6, -24 and
                    ' +24. With Px 300 and Rt1_2 10, slot 5 lands at 300-25-40-10+35-6 = 254 and
                    ' slot 45 at 300-25+40+10+35-6 = 354. The y value is Py+97 for every group.
                    If (Kazu1 >= 0 And Kazu1 <= 9) Then
                        ch_Teki1_1_V8_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 1.0 * ch_Teki1_1_Rt1_2(Kazu0) + 35 - 6
                        ch_Teki1_1_V8_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 42 + 80
                    End If
                    If (Kazu1 >= 10 And Kazu1 <= 19) Then
                        ch_Teki1_1_V8_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 1.0 * ch_Teki1_1_Rt1_2(Kazu0) + 35 + 6
                        ch_Teki1_1_V8_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 42 + 80
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 29) Then
                        ch_Teki1_1_V8_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 1.0 * ch_Teki1_1_Rt1_2(Kazu0) + 35 - 24
                        ch_Teki1_1_V8_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 42 + 80
                    End If
                    If (Kazu1 >= 30 And Kazu1 <= 39) Then
                        ch_Teki1_1_V8_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 1.0 * ch_Teki1_1_Rt1_2(Kazu0) + 35 + 24
                        ch_Teki1_1_V8_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 42 + 80
                    End If
                    If (Kazu1 >= 40 And Kazu1 <= 49) Then
                        ' The right half mirrors the left: the 40 offset and the Rt1_2 term change
                        ' sign, so the two halves spread further apart as Rt1_2 grows.
                        ch_Teki1_1_V8_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 1.0 * ch_Teki1_1_Rt1_2(Kazu0) + 35 - 6
                        ch_Teki1_1_V8_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 42 + 80
                    End If
                    If (Kazu1 >= 50 And Kazu1 <= 59) Then
                        ch_Teki1_1_V8_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 1.0 * ch_Teki1_1_Rt1_2(Kazu0) + 35 + 6
                        ch_Teki1_1_V8_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 42 + 80
                    End If
                    If (Kazu1 >= 60 And Kazu1 <= 69) Then
                        ch_Teki1_1_V8_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 1.0 * ch_Teki1_1_Rt1_2(Kazu0) + 35 - 24
                        ch_Teki1_1_V8_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 42 + 80
                    End If
                    If (Kazu1 >= 70 And Kazu1 <= 79) Then
                        ch_Teki1_1_V8_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 1.0 * ch_Teki1_1_Rt1_2(Kazu0) + 35 + 24
                        ch_Teki1_1_V8_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 42 + 80
                    End If

                End If


                '移動        -π/2～π/2  　　π/2～3/2π
                If (Kazu0 >= 22 And Kazu0 <= 25) Then
                    ' Speed 10 on each axis; the move routine multiplies these by cos and sin of
                    ' the heading, so a shot advances about 10 pixels per tick.
                    ch_Teki1_1_V8_Tw_Val0_0_0_dx(Kazu0, Kazu1) = 10
                    ch_Teki1_1_V8_Tw_Val0_0_0_dy(Kazu0, Kazu1) = 10
                End If

                ' Every slot starts at heading π/2, where cos is 0 and sin is 1, so it moves
                ' straight down the screen. The halves only diverge later, through the turn
                ' direction each group gets in the move routine.
                If (Kazu1 >= 0 And Kazu1 <= 39) Then ch_Teki1_1_V8_Tw_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI / 2
                If (Kazu1 >= 40 And Kazu1 <= 79) Then ch_Teki1_1_V8_Tw_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI / 2
                ' Clearing drt restarts the turn timer, so the first move tick sees drt = 1 and
                ' begins turning at once.
                ch_Teki1_1_V8_Tw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V8_Tw_Val0_0_0_acnt(Kazu0, Kazu1) = 0

                'フラグ
                ch_Teki1_1_V8_Tw_Val0_0_0_stf(Kazu0, Kazu1) = 1

                'ボンバー
                ch_Teki1_1_V8_Tw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ' stf is set and the bomb fields are cleared for every fresh slot; MoveTeki1_1_V8
                ' reads none of them and goes only by active.
                ch_Teki1_1_V8_Tw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

                '状態
                ch_Teki1_1_V8_Tw_Val0_0_0_active(Kazu0, Kazu1) = 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fires one volley when the spawner's counter equals 5 + 5*ie1. For example, ie1 = 3 fires on
    ''' tick 20 and places slots 3, 13, 23 … 73, one from each group of ten, so each volley covers
    ''' every side and nudge combination.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_V8_Tw_Val0_0_0(Kazu0 As Integer, ie1 As Integer)
        If ch_Teki1_1_V8_Tw_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V8_Tw_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_V8_Tw_Val0_0_0(Kazu0, 10 + ie1)
            PutTeki1_1_V8_Tw_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V8_Tw_Val0_0_0(Kazu0, 30 + ie1)
            PutTeki1_1_V8_Tw_Val0_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_V8_Tw_Val0_0_0(Kazu0, 50 + ie1)
            PutTeki1_1_V8_Tw_Val0_0_0(Kazu0, 60 + ie1)
            PutTeki1_1_V8_Tw_Val0_0_0(Kazu0, 70 + ie1)

        End If
    End Sub

    Public Sub SetTeki1_1_V8_Tw_Val0_0_0(Kazu0 As Integer)

        ' Call once per tick per spawner. The counter is bumped before the volley check, so the
        ' volley for ie1 = 0 fires on the 5th call and the one for ie1 = 9 on the 50th. Nothing
        ' more fires until the counter wraps.
        If m_Back_No = 2 Then
            ch_Teki1_1_V8_Tw_Val0_0_0_cnt(Kazu0) += 1
            'ユニット
            For ie1 As Integer = 0 To 9 Step 1
                Put_Ptn_Teki1_1_V8_Tw_Val0_0_0(Kazu0, ie1)
            Next
            '2
            If (Kazu0 = 54 Or Kazu0 = 55) Then
                '0
                If ch_Teki1_1_V8_Tw_Val0_0_0_cnt(Kazu0) >= 300 Then ch_Teki1_1_V8_Tw_Val0_0_0_cnt(Kazu0) = 0
            Else
                ' Both branches wrap the same way. When the counter reaches 300 it is set to 0, so
                ' the next call sees 1 and the volley cycle repeats every 300 calls.
                If ch_Teki1_1_V8_Tw_Val0_0_0_cnt(Kazu0) >= 300 Then ch_Teki1_1_V8_Tw_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

    End Sub
    ''' <summary>
    ''' Visits every V8 slot of every row from 0 to ch_Teki1_1_MAX, and for each live one turns it,
    ''' moves it, retires it if it is off-screen and tests it against the player box. For that, the
    ''' arrays need at least ch_Teki1_1_MAX+1 rows of 80 slots.
    ''' </summary>
    Public Sub MoveTeki1_1_V8_Tw_Val0_0_0()
        For ie2 As Integer = 0 To ch_Teki1_1_MAX Step 1
            For ie1 As Integer = 0 To 79 Step 1

                If ch_Teki1_1_V8_Tw_Val0_0_0_active(ie2, ie1) = 1 Then

                    '移動
                    ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) += 1
                    If (ie1 >= 0 And ie1 <= 9) Then
                        ' While turning, drt runs from 1 to 200; the tick that reaches 201 only
                        ' resets it to 0, without turning, which gives a 201-tick cycle. The 1-10
                        ' and 11-200 windows use the same rate, so together they act as one
                        ' window. Groups 0-9 turn +0.2° per tick, taking the heading from 90° to
                        ' 130° over 200 ticks.
                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 1 And ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) <= 10 Then ch_Teki1_1_V8_Tw_Val0_0_0_dr(ie2, ie1) += Math.PI / 180 * 0.2

                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 11 And ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) <= 200 Then ch_Teki1_1_V8_Tw_Val0_0_0_dr(ie2, ie1) += Math.PI / 180 * 0.2
                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 201 Then ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) = 0

                    End If
                    If (ie1 >= 10 And ie1 <= 19) Then
                        ' Groups 10-19 turn -0.2° per tick, the mirror of groups 0-9.
                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 1 And ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) <= 10 Then ch_Teki1_1_V8_Tw_Val0_0_0_dr(ie2, ie1) -= Math.PI / 180 * 0.2

                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 11 And ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) <= 200 Then ch_Teki1_1_V8_Tw_Val0_0_0_dr(ie2, ie1) -= Math.PI / 180 * 0.2
                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 201 Then ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) = 0

                    End If
                    If (ie1 >= 20 And ie1 <= 29) Then
                        ' Groups 20-29 and 30-39 turn three times as fast, ±0.6° per tick. After
                        ' 100 ticks at +0.6° the heading is 150°, which gives 10*cos = -8.66 and
                        ' 10*sin = 5, so the step becomes (-9, +5).
                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 1 And ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) <= 10 Then ch_Teki1_1_V8_Tw_Val0_0_0_dr(ie2, ie1) += Math.PI / 180 * 0.6

                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 11 And ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) <= 200 Then ch_Teki1_1_V8_Tw_Val0_0_0_dr(ie2, ie1) += Math.PI / 180 * 0.6
                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 201 Then ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) = 0

                    End If
                    If (ie1 >= 30 And ie1 <= 39) Then
                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 1 And ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) <= 10 Then ch_Teki1_1_V8_Tw_Val0_0_0_dr(ie2, ie1) -= Math.PI / 180 * 0.6

                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 11 And ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) <= 200 Then ch_Teki1_1_V8_Tw_Val0_0_0_dr(ie2, ie1) -= Math.PI / 180 * 0.6
                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 201 Then ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) = 0

                    End If

                    If (ie1 >= 40 And ie1 <= 49) Then
                        ' Slots 40-79 repeat the turn pattern of slots 0-39, so left-half and
                        ' right-half shots in the same group position bend the same way.
                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 1 And ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) <= 10 Then ch_Teki1_1_V8_Tw_Val0_0_0_dr(ie2, ie1) += Math.PI / 180 * 0.2

                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 11 And ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) <= 200 Then ch_Teki1_1_V8_Tw_Val0_0_0_dr(ie2, ie1) += Math.PI / 180 * 0.2
                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 201 Then ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) = 0

                    End If
                    If (ie1 >= 50 And ie1 <= 59) Then
                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 1 And ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) <= 10 Then ch_Teki1_1_V8_Tw_Val0_0_0_dr(ie2, ie1) -= Math.PI / 180 * 0.2

                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 11 And ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) <= 200 Then ch_Teki1_1_V8_Tw_Val0_0_0_dr(ie2, ie1) -= Math.PI / 180 * 0.2
                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 201 Then ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) = 0

                    End If
                    If (ie1 >= 60 And ie1 <= 69) Then
                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 1 And ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) <= 10 Then ch_Teki1_1_V8_Tw_Val0_0_0_dr(ie2, ie1) += Math.PI / 180 * 0.6

                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 11 And ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) <= 200 Then ch_Teki1_1_V8_Tw_Val0_0_0_dr(ie2, ie1) += Math.PI / 180 * 0.6
                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 201 Then ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) = 0

                    End If
                    If (ie1 >= 70 And ie1 <= 79) Then
                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 1 And ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) <= 10 Then ch_Teki1_1_V8_Tw_Val0_0_0_dr(ie2, ie1) -= Math.PI / 180 * 0.6

                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 11 And ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) <= 200 Then ch_Teki1_1_V8_Tw_Val0_0_0_dr(ie2, ie1) -= Math.PI / 180 * 0.6
                        If ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) >= 201 Then ch_Teki1_1_V8_Tw_Val0_0_0_drt(ie2, ie1) = 0

                    End If


                    ' CInt rounds each step to the nearest integer, with halves going to the even
                    ' one. Near 90° the x step therefore stays 0 until 10*cos exceeds 0.5, about
                    ' 2.9° off vertical; at 0.2° per tick that takes roughly 15 ticks.
                    ch_Teki1_1_V8_Tw_Val0_0_0_x(ie2, ie1) += CInt(ch_Teki1_1_V8_Tw_Val0_0_0_dx(ie2, ie1) * Math.Cos(ch_Teki1_1_V8_Tw_Val0_0_0_dr(ie2, ie1)))
                    ch_Teki1_1_V8_Tw_Val0_0_0_y(ie2, ie1) += CInt(ch_Teki1_1_V8_Tw_Val0_0_0_dy(ie2, ie1) * Math.Sin(ch_Teki1_1_V8_Tw_Val0_0_0_dr(ie2, ie1)))

                    '検証
                    If (ch_Teki1_1_V8_Tw_Val0_0_0_x(ie2, ie1) <= -60 Or ch_Teki1_1_V8_Tw_Val0_0_0_x(ie2, ie1) >= (m_Screen_Width + 60) Or ch_Teki1_1_V8_Tw_Val0_0_0_y(ie2, ie1) <= -60 Or ch_Teki1_1_V8_Tw_Val0_0_0_y(ie2, ie1) >= (m_Screen_Height + 60)) Then
                        ' A shot is retired once its position is 60 pixels beyond any screen edge.
                        ' It is parked far to the right, its speed is zeroed and it is marked
                        ' inactive, which frees the slot for the next PutTeki1_1_V8 call.
                        ch_Teki1_1_V8_Tw_Val0_0_0_x(ie2, ie1) = m_Screen_Width + 2550
                        ch_Teki1_1_V8_Tw_Val0_0_0_y(ie2, ie1) = (m_Screen_Height - 10) / 2
                        ch_Teki1_1_V8_Tw_Val0_0_0_dx(ie2, ie1) = 0
                        ch_Teki1_1_V8_Tw_Val0_0_0_dy(ie2, ie1) = 0
                        ch_Teki1_1_V8_Tw_Val0_0_0_active(ie2, ie1) = 0
                    End If

                    '接触--------------------
                    If ch_Teki1_1_V8_Tw_Val0_0_0_x(ie2, ie1) > 0 Then

                        ' The hit test runs if the player is active or BonBon is still 0. It
                        ' offsets the shot point by (5,5) and checks it against the box
                        ' Px+20..Px+50 by Py+30..Py+70. Example: with the player at (100,200), a
                        ' shot at (120,240) tests the point (125,245), which falls inside, so
                        ' BonBon becomes 1. The shot stays active after a hit.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            '=================================================
                            'N87 ▼▼▼ main
                            If (ch_Teki1_1_V8_Tw_Val0_0_0_x(ie2, ie1) + 5 >= ch_Jiki1_1_Px + 20) And (ch_Teki1_1_V8_Tw_Val0_0_0_x(ie2, ie1) + 5 <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_V8_Tw_Val0_0_0_y(ie2, ie1) + 5 >= ch_Jiki1_1_Py + 30) And (ch_Teki1_1_V8_Tw_Val0_0_0_y(ie2, ie1) + 5 <= ch_Jiki1_1_Py + 70) Then
                                    '接触
                                    ch_Jiki1_1_BonBon = 1

                                End If
                            End If
                        End If
                    End If


                End If

            Next ie1
        Next ie2


    End Sub


    ' --------------------V10
    Public Sub InitTeki1_1_V10_Tw_Val0_0_0()
        ' Parks every V10 slot of every row at the same off-screen position MoveTeki1_1_V8 uses
        ' for a retired shot, and zeroes the per-row counters. The cleared active flags are what
        ' let the first background 3 volleys spawn.
        For ie2 As Integer = 0 To ch_Teki1_1_MAX Step 1
            For ie1 As Integer = 0 To 99 Step 1

                ch_Teki1_1_V10_Tw_Val0_0_0_x(ie2, ie1) = m_Screen_Width + 2550
                ch_Teki1_1_V10_Tw_Val0_0_0_y(ie2, ie1) = (m_Screen_Height - 10) / 2
                ch_Teki1_1_V10_Tw_Val0_0_0_dx(ie2, ie1) = 0
                ch_Teki1_1_V10_Tw_Val0_0_0_dy(ie2, ie1) = 0
                ch_Teki1_1_V10_Tw_Val0_0_0_dr(ie2, ie1) = 0
                ch_Teki1_1_V10_Tw_Val0_0_0_drt(ie2, ie1) = 0
                ch_Teki1_1_V10_Tw_Val0_0_0_acnt(ie2, ie1) = 0
                ch_Teki1_1_V10_Tw_Val0_0_0_stf(ie2, ie1) = 0
                ch_Teki1_1_V10_Tw_Val0_0_0_bonbon(ie2, ie1) = 0
                ch_Teki1_1_V10_Tw_Val0_0_0_bonbon_cnt(ie2, ie1) = 0
                ch_Teki1_1_V10_Tw_Val0_0_0_active(ie2, ie1) = 0
            Next

            ch_Teki1_1_V10_Tw_Val0_0_0_cnt(ie2) = 0
        Next

    End Sub

    Public Sub PutTeki1_1_V10_Tw_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)

        ' In background 3, the same spawn-only-if-inactive rule applies as for V8, but the slots
        ' split into two halves of 50 with no per-group nudge.
        If m_Back_No = 3 Then
            If ch_Teki1_1_V10_Tw_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

                '天蓋
                If (Kazu0 >= 22 And Kazu0 <= 25) Then
                    ' The left half works out to x = Px - 169 - Rt1_2 - 3.2*Rt1_3 - 7.8*Rt1_4,
                    ' since the two Rt1_4 terms add up. The right half is Px + 189 plus the same
                    ' terms, and y is Py + 107 for both. With all Rt values 0 and Px 400, the
                    ' halves start at x 231 and 589.
                    If (Kazu1 >= 0 And Kazu1 <= 49) Then
                        ch_Teki1_1_V10_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 - 100 - (1 * ch_Teki1_1_Rt1_2(Kazu0)) - (3.2 * ch_Teki1_1_Rt1_3(Kazu0)) - (2.5 * ch_Teki1_1_Rt1_4(Kazu0)) - (5.3 * ch_Teki1_1_Rt1_4(Kazu0)) - 4 + 20
                        ch_Teki1_1_V10_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 17 - 32 + 29 - 44 - 59 + 240
                    End If
                    If (Kazu1 >= 50 And Kazu1 <= 99) Then
                        ch_Teki1_1_V10_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 100 + (1 * ch_Teki1_1_Rt1_2(Kazu0)) + (3.2 * ch_Teki1_1_Rt1_3(Kazu0)) + (2.5 * ch_Teki1_1_Rt1_4(Kazu0)) + (5.3 * ch_Teki1_1_Rt1_4(Kazu0)) + 200 - 46 + 20
                        ch_Teki1_1_V10_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 17 - 32 + 29 - 44 - 59 + 240
                    End If

                End If


                '移動        -π/2～π/2  　　π/2～3/2π
                If (Kazu0 >= 22 And Kazu0 <= 25) Then
                    ch_Teki1_1_V10_Tw_Val0_0_0_dx(Kazu0, Kazu1) = 10
                    ch_Teki1_1_V10_Tw_Val0_0_0_dy(Kazu0, Kazu1) = 10
                End If

                ' Both halves start heading straight down, as in V8.
                If (Kazu1 >= 0 And Kazu1 <= 49) Then ch_Teki1_1_V10_Tw_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI / 2
                If (Kazu1 >= 50 And Kazu1 <= 99) Then ch_Teki1_1_V10_Tw_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI / 2
                ch_Teki1_1_V10_Tw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V10_Tw_Val0_0_0_acnt(Kazu0, Kazu1) = 0

                'フラグ
                ch_Teki1_1_V10_Tw_Val0_0_0_stf(Kazu0, Kazu1) = 1

                'ボンバー
                ch_Teki1_1_V10_Tw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V10_Tw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

                '状態
                ch_Teki1_1_V10_Tw_Val0_0_0_active(Kazu0, Kazu1) = 1
            End If
        End If


        ' The background 5 branch has no active check, so each call rewrites the slot and restarts
        ' a shot that is still in flight. It also places shots for rows 41-45 instead of 22-25.
        If m_Back_No = 5 Then

            'ナガレオトシ
            '77  46,4  79  47,4  80  45,4  43,4 左
            If (Kazu0 >= 41 And Kazu0 <= 45) Then
                ' The left half starts at x = Px - 65 - 4*Rt1_2 - 8.4*Rt1_3, the right half at Px
                ' + 85 plus the same terms, and both at y = Py + 84.
                If (Kazu1 >= 0 And Kazu1 <= 49) Then
                    ch_Teki1_1_V10_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 - 75 - (4 * ch_Teki1_1_Rt1_2(Kazu0)) - (8.4 * ch_Teki1_1_Rt1_3(Kazu0)) + 70
                    ch_Teki1_1_V10_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 138 + 32 + 195.0
                End If
                If (Kazu1 >= 50 And Kazu1 <= 99) Then
                    ch_Teki1_1_V10_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 + 75 + (4 * ch_Teki1_1_Rt1_2(Kazu0)) + (8.4 * ch_Teki1_1_Rt1_3(Kazu0)) + 70
                    ch_Teki1_1_V10_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 138 + 32 + 195.0
                End If
            End If


            '移動        -π/2～π/2  　　π/2～3/2π
            If (Kazu0 >= 41 And Kazu0 <= 45) Then
                ch_Teki1_1_V10_Tw_Val0_0_0_dx(Kazu0, Kazu1) = 10
                ch_Teki1_1_V10_Tw_Val0_0_0_dy(Kazu0, Kazu1) = 10
            End If

            ' These are diagonal starts: the left half heads at 135° and the right half at 45°.
            ' With speed 10, CInt gives steps of (-7, +7) and (+7, +7), so the halves move apart
            ' while they descend.
            If (Kazu1 >= 0 And Kazu1 <= 49) Then ch_Teki1_1_V10_Tw_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI / 4 * 3
            If (Kazu1 >= 50 And Kazu1 <= 99) Then ch_Teki1_1_V10_Tw_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI / 4
            ch_Teki1_1_V10_Tw_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V10_Tw_Val0_0_0_acnt(Kazu0, Kazu1) = 0

            'フラグ
            ch_Teki1_1_V10_Tw_Val0_0_0_stf(Kazu0, Kazu1) = 1

            'ボンバー
            ch_Teki1_1_V10_Tw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V10_Tw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

            '状態
            ch_Teki1_1_V10_Tw_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub

    Public Sub Put_Ptn_Teki1_1_V10_Tw_Val0_0_0(Kazu0 As Integer, ie1 As Integer)
        ' Same volley timing as V8, but ten slots per volley, from ie1 to 90+ie1, five in each
        ' half. For ie1 = 0 on tick 5, those are slots 0 to 40 on the left and 50 to 90 on the
        ' right.
        If ch_Teki1_1_V10_Tw_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V10_Tw_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_V10_Tw_Val0_0_0(Kazu0, 10 + ie1)
            PutTeki1_1_V10_Tw_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V10_Tw_Val0_0_0(Kazu0, 30 + ie1)
            PutTeki1_1_V10_Tw_Val0_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_V10_Tw_Val0_0_0(Kazu0, 50 + ie1)
            PutTeki1_1_V10_Tw_Val0_0_0(Kazu0, 60 + ie1)
            PutTeki1_1_V10_Tw_Val0_0_0(Kazu0, 70 + ie1)
            PutTeki1_1_V10_Tw_Val0_0_0(Kazu0, 80 + ie1)
            PutTeki1_1_V10_Tw_Val0_0_0(Kazu0, 90 + ie1)
        End If
    End Sub

    Public Sub SetTeki1_1_V10_Tw_Val0_0_0(Kazu0 As Integer)

        ' The counter runs in both background 3 and background 5, and PutTeki1_1_V10 decides which
        ' placement rule applies. With the same wrap at 300 as V8, a ten-volley burst fills the
        ' first 50 calls of every 300.
        If m_Back_No = 3 Or m_Back_No = 5 Then
            ch_Teki1_1_V10_Tw_Val0_0_0_cnt(Kazu0) += 1
            'ユニット
            For ie1 As Integer = 0 To 9 Step 1
                Put_Ptn_Teki1_1_V10_Tw_Val0_0_0(Kazu0, ie1)
            Next
            '2
            If (Kazu0 = 54 Or Kazu0 = 55) Then
                '0
                If ch_Teki1_1_V10_Tw_Val0_0_0_cnt(Kazu0) >= 300 Then ch_Teki1_1_V10_Tw_Val0_0_0_cnt(Kazu0) = 0
            Else
                If ch_Teki1_1_V10_Tw_Val0_0_0_cnt(Kazu0) >= 300 Then ch_Teki1_1_V10_Tw_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

    End Sub

End Class
