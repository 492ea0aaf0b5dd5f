' Runs three pools of moving objects launched from the position of ch_Teki1_1 entry 56: the V2
' pool has 20 slots, and the V8 and V8_1 pools have 80 each, stored in parallel per-slot arrays
' for position, step size, heading, turn timer and an active flag. Init parks and deactivates
' every slot and zeroes the pool's wave counter. Set advances the counter on each call and,
' through Put_Ptn and Put, arms idle slots at fixed counter values. Move then turns, advances,
' retires and hit-tests each active slot. Launch points are read from ch_Teki1_1_Px/Py and the
' Rt1_* values at index 56 when a slot is armed, so a slot starts wherever that entry is at that
' moment.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Wave counter for the V2 pool: Set increments it before Put_Ptn tests it, waves fire at 10,
    ''' 20, ..., 100, and it returns to 0 on reaching 180, so the pattern repeats every 180 Set
    ''' calls made while m_Back_No is 1.
    ''' </summary>
    Public ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_cnt As Integer
    ''' <summary>
    ''' Same role for the V8 pool, advanced only while m_Back_No is 1 or 5.
    ''' </summary>
    Public ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_cnt As Integer
    ''' <summary>
    ''' Counter for the V8_1 pool, zeroed by InitTeki1_1_56_St1_V8_Yw_Enk_Val0_0_1.
    ''' </summary>
    Public ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_cnt As Integer

    ''' <summary>
    ''' Parks all 20 slots at x = m_Screen_Width + 2550, mid-height and inactive, then zeroes the wave
    ''' counter, so the first wave comes on the tenth Set call.
    ''' </summary>
    Sub InitTeki1_1_56_St1_V2_Yw_Enk_Val0_0_0()

        For cnt As Integer = 0 To 19
            ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_x(cnt) = m_Screen_Width + 2550
            ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_y(cnt) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dx(cnt) = 0
            ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dy(cnt) = 0
            ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dr(cnt) = 0
            ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_drt(cnt) = 0
            ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_acnt(cnt) = 0
            ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_bonbon(cnt) = 0
            ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_bonbon_cnt(cnt) = 0
            ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_active(cnt) = 0
        Next cnt

        ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_cnt = 0

    End Sub

    ''' <summary>
    ''' Arms slot Kazu1 only if it is idle, so a slot still in flight when its wave comes round
    ''' again is skipped rather than restarted. Slots 0 to 9 start left of the launch point and
    ''' slots 10 to 19 mirror them on the right, with positive Rt1_* values pushing the two points
    ''' further apart. With every Rt1_* at 0, left x is Px(56) - 140, right x is Px(56) + 160, and
    ''' both start at y = Py(56) - 41.
    ''' </summary>
    Sub PutTeki1_1_56_St1_V2_Yw_Enk_Val0_0_0(ByVal Kazu1 As Integer)

        If ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_active(Kazu1) = 0 Then
            If Kazu1 >= 0 And Kazu1 <= 9 Then
                ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 65 - 80 - 2.2 * ch_Teki1_1_Rt1_2(56) - 2.5 * ch_Teki1_1_Rt1_3(56) - 2 * ch_Teki1_1_Rt1_4(56) - 2 * ch_Teki1_1_Rt1_5(56) + 75 - 70
                ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 115 - 98 + 172
                ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dx(Kazu1) = 8
                ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dy(Kazu1) = 8
                ' 3.9269908169872414 rad is 5π/4 (225°), where Cos and Sin are both negative, so
                ' the left group starts by decreasing both x and y.
                ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dr(Kazu1) = 3.9269908169872414
            End If
            If Kazu1 >= 10 And Kazu1 <= 19 Then
                ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 65 + 80 + 2.2 * ch_Teki1_1_Rt1_2(56) + 2.5 * ch_Teki1_1_Rt1_3(56) + 2 * ch_Teki1_1_Rt1_4(56) + 2 * ch_Teki1_1_Rt1_5(56) + 75 + 70
                ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 115 - 98 + 172
                ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dx(Kazu1) = 8
                ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dy(Kazu1) = 8
                ' 5.497787143782138 rad is 7π/4 (315°): x increases while y decreases, mirroring
                ' the left group.
                ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dr(Kazu1) = 5.497787143782138
            End If
            ' These are cleared on each activation because Move leaves dr and drt as they were
            ' when it retires a slot.
            ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_active(Kazu1) = 1

        End If

    End Sub


    ''' <summary>
    ''' Called for ie1 = 0 to 9 on each Set call, and only the ie1 whose trigger value 10 + 10 * ie1
    ''' equals the counter fires, so at most one wave fires per call. Each wave pairs left slot ie1
    ''' with right slot 10 + ie1. Example: counter 30 fires ie1 = 2 and arms slots 2 and 12.
    ''' </summary>
    Sub Put_Ptn_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0(ByVal ie1 As Integer)

        If ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_cnt = 10 + 10 * ie1 Then
            Call PutTeki1_1_56_St1_V2_Yw_Enk_Val0_0_0(ie1)
            Call PutTeki1_1_56_St1_V2_Yw_Enk_Val0_0_0(10 + ie1)
        End If

    End Sub

    ''' <summary>
    ''' Does nothing unless m_Back_No is 1, so in other backgrounds the counter keeps its value.
    ''' Because the reset comes after the wave check, the value 180 is seen once, and the next call
    ''' reads 1 again.
    ''' </summary>
    Sub SetTeki1_1_56_St1_V2_Yw_Enk_Val0_0_0()

        If m_Back_No = 1 Then
            ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_cnt = ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_cnt + 1
            For cnt As Integer = 0 To 9
                Call Put_Ptn_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0(cnt)
            Next cnt
            If ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_cnt >= 180 Then
                ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_cnt = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each active slot takes one step per call. Its timer drt advances, its heading dr turns at
    ''' its group's rate, and it moves along dr. It is then retired if it has gone 60 or more beyond
    ''' the screen, and finally it is hit-tested.
    ''' </summary>
    Sub MoveTeki1_1_56_St1_V2_Yw_Enk_Val0_0_0()

        For cnt As Integer = 0 To 19

            If ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_active(cnt) = 1 Then

                ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_drt(cnt) = ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_drt(cnt) + 1

                ' The left group decreases dr by 7° (0.12217304763960307 rad) per step for drt 1
                ' to 20, 140° in all, then by 1° per step for drt 21 to 300. At drt 301 no turn is
                ' applied and drt returns to 0, so the sharp turn starts again on the next call.
                If cnt >= 0 And cnt <= 9 Then
                    If ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_drt(cnt) >= 1 And ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_drt(cnt) <= 20 Then
                        ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dr(cnt) = ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dr(cnt) - 0.12217304763960307
                    End If
                    If ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_drt(cnt) >= 21 And ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_drt(cnt) <= 300 Then
                        ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dr(cnt) = ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dr(cnt) - 0.017453292519943295
                    End If
                    If ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_drt(cnt) >= 301 Then
                        ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_drt(cnt) = 0
                    End If
                End If
                ' The right group applies the same rates with increasing dr, so the two groups
                ' curve as mirror images.
                If cnt >= 10 And cnt <= 19 Then
                    If ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_drt(cnt) >= 1 And ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_drt(cnt) <= 20 Then
                        ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dr(cnt) = ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dr(cnt) + 0.12217304763960307
                    End If
                    If ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_drt(cnt) >= 21 And ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_drt(cnt) <= 300 Then
                        ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dr(cnt) = ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dr(cnt) + 0.017453292519943295
                    End If
                    If ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_drt(cnt) >= 301 Then
                        ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_drt(cnt) = 0
                    End If
                End If

                ' CInt rounds each step to a whole number (ties to even). Example: a left slot's
                ' first step uses dr = 225° - 7° = 218°, giving CInt(8 × -0.788) = -6 in x and
                ' CInt(8 × -0.616) = -5 in y.
                ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_x(cnt) = ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_x(cnt) + CInt(ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dx(cnt) * Math.Cos(ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dr(cnt)))
                ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_y(cnt) = ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_y(cnt) + CInt(ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dy(cnt) * Math.Sin(ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dr(cnt)))

                ' Retiring parks the slot where Init does and clears its active flag, so Put can
                ' arm it again.
                If ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_x(cnt) <= -60 Or ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_x(cnt) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_y(cnt) <= -60 Or ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_y(cnt) >= m_Screen_Height + 60 Then
                    ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_x(cnt) = m_Screen_Width + 2550
                    ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_y(cnt) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dx(cnt) = 0
                    ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dy(cnt) = 0
                    ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_active(cnt) = 0
                End If

                ' Slots with x <= 0 are not tested, and the test runs while ch_Jiki1_1_Active is 1
                ' or ch_Jiki1_1_BonBon is still 0. A hit is the point (x + 5, y + 5) falling
                ' inside the 10 by 40 box from (Px + 20, Py + 30) to (Px + 30, Py + 70) of
                ' ch_Jiki1_1. A hit sets ch_Jiki1_1_BonBon to 1 and leaves the slot active.
                If ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_x(cnt) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_x(cnt) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_x(cnt) + 5 <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_y(cnt) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_y(cnt) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If

            End If

        Next cnt

    End Sub


    ''' <summary>
    ''' Parks and deactivates all 80 slots as the V2 Init does and zeroes the V8 counter, so the
    ''' first V8 wave arms on the tenth Set call made while m_Back_No is 1 or 5.
    ''' </summary>
    Sub InitTeki1_1_56_St1_V8_Yw_Enk_Val0_0_0()

        For cnt As Integer = 0 To 79
            ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_x(cnt) = m_Screen_Width + 2550
            ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_y(cnt) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dx(cnt) = 0
            ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dy(cnt) = 0
            ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(cnt) = 0
            ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) = 0
            ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_acnt(cnt) = 0
            ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_bonbon(cnt) = 0
            ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_bonbon_cnt(cnt) = 0
            ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_active(cnt) = 0
        Next cnt

        ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_cnt = 0

    End Sub

    ''' <summary>
    ''' The launch point depends on m_Back_No. For 1, with every Rt1_* at 0, left slots (0 to 39)
    ''' start at Px(56) - 120 and right slots (40 to 79) start at Px(56) + 140, both at Py(56) +
    ''' 103. For 5, the formula uses only Rt1_2 to Rt1_4 and gives Px(56) - 30 and Px(56) + 50 at
    ''' Py(56) + 148. Any other m_Back_No leaves the slot untouched.
    ''' </summary>
    Sub PutTeki1_1_56_St1_V8_Yw_Enk_Val0_0_0(ByVal Kazu1 As Integer)

        If m_Back_No = 1 Then
            If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_active(Kazu1) = 0 Then
                If Kazu1 >= 0 And Kazu1 <= 39 Then
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 65 - 80 - 2.2 * ch_Teki1_1_Rt1_2(56) - 2.5 * ch_Teki1_1_Rt1_3(56) - 2 * ch_Teki1_1_Rt1_4(56) - 2 * ch_Teki1_1_Rt1_5(56) + 75 - 50
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 115 - 98 + 316
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ' Heading π/2 starts the slot moving straight along +y: CInt(8 × Cos(π/2)) is
                    ' 0 and CInt(8 × Sin(π/2)) is 8.
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(Kazu1) = Math.PI / 2
                End If
                If Kazu1 >= 40 And Kazu1 <= 79 Then
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 65 + 80 + 2.2 * ch_Teki1_1_Rt1_2(56) + 2.5 * ch_Teki1_1_Rt1_3(56) + 2 * ch_Teki1_1_Rt1_4(56) + 2 * ch_Teki1_1_Rt1_5(56) + 75 + 50
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 115 - 98 + 316
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(Kazu1) = Math.PI / 2
                End If
                ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(Kazu1) = 0
                ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_acnt(Kazu1) = 0
                ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_bonbon(Kazu1) = 0
                ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_bonbon_cnt(Kazu1) = 0
                ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_active(Kazu1) = 1

            End If
        End If

        If m_Back_No = 5 Then
            If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_active(Kazu1) = 0 Then
                If Kazu1 >= 0 And Kazu1 <= 39 Then
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 25 - 40 - 0.9 * ch_Teki1_1_Rt1_2(56) - 2.3 * ch_Teki1_1_Rt1_3(56) - 3.2 * ch_Teki1_1_Rt1_4(56) + 35
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 36 - 55 + 53 + 196
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(Kazu1) = Math.PI / 2
                End If
                If Kazu1 >= 40 And Kazu1 <= 79 Then
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 25 + 40 + 0.9 * ch_Teki1_1_Rt1_2(56) + 2.3 * ch_Teki1_1_Rt1_3(56) + 3.2 * ch_Teki1_1_Rt1_4(56) + 35
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 36 - 55 + 53 + 196
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dx(Kazu1) = 8
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dy(Kazu1) = 8
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(Kazu1) = Math.PI / 2
                End If
                ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(Kazu1) = 0
                ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_acnt(Kazu1) = 0
                ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_bonbon(Kazu1) = 0
                ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_bonbon_cnt(Kazu1) = 0
                ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_active(Kazu1) = 1

            End If
        End If

    End Sub

    ''' <summary>
    ''' Each wave arms eight slots, one from each block of ten (ie1, 10 + ie1, ..., 70 + ie1). Four
    ''' of them start from the left point and four from the right, and each of the eight turns at a
    ''' different rate in Move. Example: counter 10 fires ie1 = 0 and arms slots 0, 10, 20, ..., 70.
    ''' </summary>
    Sub Put_Ptn_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0(ByVal ie1 As Integer)

        If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_cnt = 10 + ie1 * 10 Then
            Call PutTeki1_1_56_St1_V8_Yw_Enk_Val0_0_0(ie1)
            Call PutTeki1_1_56_St1_V8_Yw_Enk_Val0_0_0(10 + ie1)
            Call PutTeki1_1_56_St1_V8_Yw_Enk_Val0_0_0(20 + ie1)
            Call PutTeki1_1_56_St1_V8_Yw_Enk_Val0_0_0(30 + ie1)
            Call PutTeki1_1_56_St1_V8_Yw_Enk_Val0_0_0(40 + ie1)
            Call PutTeki1_1_56_St1_V8_Yw_Enk_Val0_0_0(50 + ie1)
            Call PutTeki1_1_56_St1_V8_Yw_Enk_Val0_0_0(60 + ie1)
            Call PutTeki1_1_56_St1_V8_Yw_Enk_Val0_0_0(70 + ie1)
        End If

    End Sub

    ''' <summary>
    ''' Uses the same counter cycle as the V2 Set, with waves at 10 to 100 and a period of 180, but
    ''' runs in back 1 or 5. Put therefore tests m_Back_No again to choose the launch formula.
    ''' </summary>
    Sub SetTeki1_1_56_St1_V8_Yw_Enk_Val0_0_0()

        If m_Back_No = 1 Or m_Back_No = 5 Then
            ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_cnt = ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_cnt + 1
            For cnt As Integer = 0 To 9
                Call Put_Ptn_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0(cnt)
            Next cnt
            If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_cnt >= 180 Then
                ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_cnt = 0
            End If
        End If

    End Sub

    Sub MoveTeki1_1_56_St1_V8_Yw_Enk_Val0_0_0()

        For cnt As Integer = 0 To 79

            If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_active(cnt) = 1 Then

                ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) = ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) + 1

                ' Blocks 0 to 39 increase dr by 0.5°, 1°, 1.5° and 2° per step, and blocks 40 to
                ' 79 use the same rates negated. Turning applies for drt 1 to 200, giving totals
                ' of 100°, 200°, 300° and 400°, and at drt 201 the timer resets and the cycle
                ' repeats. From π/2, a larger dr makes the x step negative, so left-launched slots
                ' start curving left and right-launched ones start curving right.
                If cnt >= 0 And cnt <= 9 Then
                    If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) >= 1 And ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) <= 200 Then
                        ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(cnt) = ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(cnt) + 0.008726646259971648
                    End If
                    If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) >= 201 Then
                        ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) = 0
                    End If
                End If
                If cnt >= 10 And cnt <= 19 Then
                    If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) >= 1 And ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) <= 200 Then
                        ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(cnt) = ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(cnt) + 0.017453292519943295
                    End If
                    If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) >= 201 Then
                        ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) = 0
                    End If
                End If
                If cnt >= 20 And cnt <= 29 Then
                    If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) >= 1 And ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) <= 200 Then
                        ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(cnt) = ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(cnt) + 0.02617993877991494
                    End If
                    If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) >= 201 Then
                        ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) = 0
                    End If
                End If
                If cnt >= 30 And cnt <= 39 Then
                    If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) >= 1 And ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) <= 200 Then
                        ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(cnt) = ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(cnt) + 0.03490658503988659
                    End If
                    If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) >= 201 Then
                        ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) = 0
                    End If
                End If
                If cnt >= 40 And cnt <= 49 Then
                    If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) >= 1 And ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) <= 200 Then
                        ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(cnt) = ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(cnt) - 0.008726646259971648
                    End If
                    If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) >= 201 Then
                        ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) = 0
                    End If
                End If
                If cnt >= 50 And cnt <= 59 Then
                    If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) >= 1 And ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) <= 200 Then
                        ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(cnt) = ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(cnt) - 0.017453292519943295
                    End If
                    If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) >= 201 Then
                        ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) = 0
                    End If
                End If
                If cnt >= 60 And cnt <= 69 Then
                    If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) >= 1 And ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) <= 200 Then
                        ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(cnt) = ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(cnt) - 0.02617993877991494
                    End If
                    If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) >= 201 Then
                        ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) = 0
                    End If
                End If
                If cnt >= 70 And cnt <= 79 Then
                    If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) >= 1 And ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) <= 200 Then
                        ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(cnt) = ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(cnt) - 0.03490658503988659
                    End If
                    If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) >= 201 Then
                        ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(cnt) = 0
                    End If
                End If

                ' Rounding delays sideways motion for the slowest turners. In block 0 to 9, the
                ' seventh step (93.5°) gives an x step of CInt(-0.49) = 0, and only the eighth
                ' step (94°) gives -1.
                ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_x(cnt) = ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_x(cnt) + CInt(ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dx(cnt) * Math.Cos(ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(cnt)))
                ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_y(cnt) = ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_y(cnt) + CInt(ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dy(cnt) * Math.Sin(ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(cnt)))

                ' Same retirement rule and parking spot as the V2 pool, freeing the slot for Put.
                If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_x(cnt) <= -60 Or ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_x(cnt) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_y(cnt) <= -60 Or ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_y(cnt) >= m_Screen_Height + 60 Then
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_x(cnt) = m_Screen_Width + 2550
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_y(cnt) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dx(cnt) = 0
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dy(cnt) = 0
                    ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_active(cnt) = 0
                End If

                ' Same hit box and conditions as the V2 pool, and a hit leaves the slot active.
                If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_x(cnt) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_x(cnt) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_x(cnt) + 5 <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_y(cnt) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_y(cnt) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If

            End If

        Next cnt

    End Sub


    ''' <summary>
    ''' Resets the V8_1 pool to the same parked, idle state as the V8 Init and zeroes its own
    ''' counter.
    ''' </summary>
    Sub InitTeki1_1_56_St1_V8_Yw_Enk_Val0_0_1()

        For cnt As Integer = 0 To 79
            ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_x(cnt) = m_Screen_Width + 2550
            ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_y(cnt) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dx(cnt) = 0
            ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dy(cnt) = 0
            ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dr(cnt) = 0
            ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(cnt) = 0
            ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_acnt(cnt) = 0
            ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_bonbon(cnt) = 0
            ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_bonbon_cnt(cnt) = 0
            ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_active(cnt) = 0
        Next cnt

        ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_cnt = 0

    End Sub

End Class
