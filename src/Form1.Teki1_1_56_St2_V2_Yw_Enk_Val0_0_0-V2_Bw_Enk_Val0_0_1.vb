' Runs three pools of 20 shots tied to enemy 56. Each pool has Init, Put, pattern and Set
' routines, and the Yw pool and the first Bw pool also have a Move routine. Init parks every slot
' and zeroes the pool's counter. While m_Back_No = 2, Set advances that counter and passes each
' index 0 to 9 to the pattern routine, which launches the slot pair ie and 10 + ie through Put
' when the counter equals 10 + 10 * ie. Put places slots 0 to 9 on one side of ch_Teki1_1_Px(56)
' and slots 10 to 19 mirrored on the other. Move turns, steps, frees and hit-tests the active
' slots against the box at ch_Jiki1_1_Px, ch_Jiki1_1_Py.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Tick counter for the Yw pool: Set raises it once per call and resets it at 180, and launches
    ''' happen only on values 10, 20, ..., 100, so the last 80 ticks of each cycle launch nothing.
    ''' </summary>
    Public ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_cnt As Integer

    ''' <summary>
    ''' Same 180-tick launch counter, for the first Bw pool.
    ''' </summary>
    Public ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_cnt As Integer

    ''' <summary>
    ''' Same counter for the second Bw pool; each pool counts on its own, so the three stay in step
    ''' only while all three Set routines are called on the same ticks.
    ''' </summary>
    Public ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_cnt As Integer


    ''' <summary>
    ''' Returns all 20 slots to the parked, inactive state and restarts the launch cycle; any shot
    ''' still in flight is dropped at once.
    ''' </summary>
    Public Sub InitTeki1_1_56_St2_V2_Yw_Enk_Val0_0_0()
        Dim ie As Integer

        For ie = 0 To 19

            ' Free slots are parked far to the right with zero speed. The Double result of the y
            ' expression is rounded to Integer, e.g. m_Screen_Height = 480 gives 235.
            ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_x(ie) = m_Screen_Width + 2550
            ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_y(ie) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dx(ie) = 0
            ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dy(ie) = 0
            ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dr(ie) = 0
            ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_drt(ie) = 0
            ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_acnt(ie) = 0
            ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_bonbon(ie) = 0
            ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_bonbon_cnt(ie) = 0
            ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_active(ie) = 0

        Next ie

        ' With the counter at zero, the first pair launches on the tenth Set call after this.
        ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_cnt = 0

    End Sub


    ''' <summary>
    ''' Launches slot Kazu1 only if it is free, so a shot still flying from the previous cycle keeps
    ''' its slot and that launch is skipped; a slot is reused only after Move or Init clears its
    ''' active flag.
    ''' </summary>
    Public Sub PutTeki1_1_56_St2_V2_Yw_Enk_Val0_0_0(ByVal Kazu1 As Integer)

        If ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_active(Kazu1) = 0 Then

            If Kazu1 >= 0 And Kazu1 <= 9 Then

                ' Left launch point is Px(56) - 155 minus the weighted sum 0.7*Rt1_2 + 3.6*Rt1_3 +
                ' 3*Rt1_4 + 5.7*Rt1_5, so larger Rt1 values push it toward smaller x; e.g. Px =
                ' 400 with all Rt1 values 0 gives 245.
                ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - (35 + 30) - (30 + 50) - 0.7 * ch_Teki1_1_Rt1_2(56) - 3.6 * ch_Teki1_1_Rt1_3(56) - 3 * ch_Teki1_1_Rt1_4(56) - 5.7 * ch_Teki1_1_Rt1_5(56) - 10
                ' Both sides use y = Py(56) - 27, since -24 - 27 - 47 + 36 + 35 sums to -27.
                ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - (5 + 14 + 5) - (5 + 14 + 8) - 47 + (5 + 31) + 35
                ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dx(Kazu1) = 8
                ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dy(Kazu1) = 8
                ' A heading of pi radians starts the shot toward smaller x, because Move steps by
                ' dx * Cos(dr) and dy * Sin(dr).
                ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dr(Kazu1) = 180 * Math.PI / 180

            End If

            If Kazu1 >= 10 And Kazu1 <= 19 Then

                ' Right launch point adds the same weighted sum instead: x = Px(56) + 175 + sum,
                ' e.g. 575 for Px = 400 and zero Rt1 values.
                ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - (35 + 30) + (30 + 50) + 0.7 * ch_Teki1_1_Rt1_2(56) + 3.6 * ch_Teki1_1_Rt1_3(56) + 3 * ch_Teki1_1_Rt1_4(56) + 5.7 * ch_Teki1_1_Rt1_5(56) + 160
                ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - (5 + 14 + 5) - (5 + 14 + 8) - 47 + (5 + 31) + 35
                ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dx(Kazu1) = 8
                ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dy(Kazu1) = 8
                ' Heading 0 starts the right-side shot toward larger x, the mirror of the left
                ' side's pi.
                ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dr(Kazu1) = 0 * Math.PI / 180

            End If

            ' Clearing drt restarts the turning schedule in Move, so every new shot begins with
            ' the sharp-turn phase.
            ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_active(Kazu1) = 1

        End If

    End Sub


    ''' <summary>
    ''' Launches pair ie and 10 + ie only on the tick where the counter equals 10 + 10 * ie; for ie
    ''' = 3 that is tick 40, so Set's ten calls space the ten pairs 10 ticks apart from tick 10 to
    ''' tick 100.
    ''' </summary>
    Public Sub Put_PtnTeki1_1_56_St2_V2_Yw_Enk_Val0_0_0(ByVal ie1 As Integer)

        If ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_cnt = 10 + 10 * ie1 Then

            PutTeki1_1_56_St2_V2_Yw_Enk_Val0_0_0(ie1)
            ' The partner 10 + ie is the mirrored right-side slot, so both sides launch on the
            ' same tick unless one of them is still active.
            PutTeki1_1_56_St2_V2_Yw_Enk_Val0_0_0(10 + ie1)

        End If

    End Sub


    ''' <summary>
    ''' Per-tick driver for the Yw pool; while m_Back_No differs from 2 it does not even count, so
    ''' the cycle pauses rather than restarts.
    ''' </summary>
    Public Sub SetTeki1_1_56_St2_V2_Yw_Enk_Val0_0_0()
        Dim ie As Integer

        If m_Back_No = 2 Then

            ' Counting before the pattern checks means the values tested run from 1 up to 180.
            ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_cnt += 1
            For ie = 0 To 9

                Put_PtnTeki1_1_56_St2_V2_Yw_Enk_Val0_0_0(ie)

            Next ie
            ' Resetting only after the launch checks lets tick 180 be tested too, so one cycle is
            ' exactly 180 Set calls.
            If ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_cnt >= 180 Then
                ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_cnt = 0
            End If

        End If

    End Sub


    ''' <summary>
    ''' Advances every active Yw shot by one tick: it steps the turn timer, bends the heading, moves
    ''' along it, frees the slot past the margin and then runs the hit test.
    ''' </summary>
    Public Sub MoveTeki1_1_56_St2_V2_Yw_Enk_Val0_0_0()
        Dim ie As Integer

        For ie = 0 To 19

            If ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_active(ie) = 1 Then

                ' drt counts ticks since launch or since the last wrap at 301 and selects the
                ' turning phase below.
                ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_drt(ie) += 1

                If ie >= 0 And ie <= 9 Then

                    ' Left shots turn -4.5 degrees a tick for 20 ticks, -90 in all, taking the
                    ' heading from 180 to 90 degrees, where Sin is 1 and all motion is toward
                    ' larger y.
                    If ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_drt(ie) >= 1 And ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_drt(ie) <= 20 Then
                        ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dr(ie) -= 4.5 * Math.PI / 180

                    End If

                    ' Then -1 degree a tick for 280 ticks; with a step of 8 this traces a curve of
                    ' radius about 8 * 180 / pi, roughly 458 pixels, against roughly 102 in the
                    ' sharp phase.
                    If ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_drt(ie) >= 21 And ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_drt(ie) <= 300 Then
                        ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dr(ie) -= 1 * Math.PI / 180

                    End If

                    ' Tick 301 applies no turn and sets drt back to 0, so the next tick starts
                    ' another sharp -90 degree phase; the 301-tick schedule repeats for as long as
                    ' the shot stays inside the margin.
                    If ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_drt(ie) >= 301 Then

                        ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_drt(ie) = 0

                    End If

                End If

                ' Right shots run the same schedule with the sign reversed; because they start at
                ' 0 rather than 180 degrees, a right slot's heading is 180 degrees minus that of a
                ' left slot at the same drt, a mirror image across a vertical line.
                If ie >= 10 And ie <= 19 Then

                    If ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_drt(ie) >= 1 And ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_drt(ie) <= 20 Then
                        ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dr(ie) += 4.5 * Math.PI / 180

                    End If

                    If ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_drt(ie) >= 21 And ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_drt(ie) <= 300 Then
                        ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dr(ie) += 1 * Math.PI / 180

                    End If

                    If ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_drt(ie) >= 301 Then

                        ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_drt(ie) = 0

                    End If

                End If

                ' CInt rounds each component to a whole pixel, so small components can vanish;
                ' e.g. at dr = 175.5 degrees x moves by CInt(-7.98) = -8 and y by CInt(0.63) = 1.
                ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_x(ie) += CInt(ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dx(ie) * Math.Cos(ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dr(ie)))
                ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_y(ie) += CInt(ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dy(ie) * Math.Sin(ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dr(ie)))

                ' Yw shots are freed 60 pixels past any edge, with m_Screen_Width and m_Screen_Height as the right and
                ' bottom limits.
                If ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_x(ie) <= -60 _
                    Or ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_x(ie) >= m_Screen_Width + 60 _
                    Or ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_y(ie) <= -60 _
                    Or ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_y(ie) >= m_Screen_Height + 60 Then

                    ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_x(ie) = m_Screen_Width + 2550
                    ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_y(ie) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dx(ie) = 0
                    ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dy(ie) = 0
                    ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_active(ie) = 0

                End If

                ' The hit test follows the edge check, and shots at x of 0 or less are never
                ' tested.
                If ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_x(ie) > 0 Then

                    ' Testing happens when ch_Jiki1_1_Active is 1 or ch_Jiki1_1_BonBon is still 0;
                    ' a hit here only sets BonBon to 1 and never clears it.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then

                        ' The point (x + 5, y + 5) must lie within Px + 20 to Px + 30 across and
                        ' Py + 30 to Py + 70 down, a 10 by 40 box; e.g. with Px = 100 a shot x
                        ' from 115 to 125 qualifies.
                        If ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_x(ie) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_x(ie) + 5 <= ch_Jiki1_1_Px + 30 Then

                            If ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_y(ie) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_y(ie) + 5 <= ch_Jiki1_1_Py + 70 Then

                                ch_Jiki1_1_BonBon = 1

                            End If

                        End If

                    End If

                End If


            End If

        Next ie

    End Sub


    ''' <summary>
    ''' Same parking and counter reset as the Yw Init, for the first Bw pool.
    ''' </summary>
    Public Sub InitTeki1_1_56_St2_V2_Bw_Enk_Val0_0_0()
        Dim ie As Integer

        For ie = 0 To 19

            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_x(ie) = m_Screen_Width + 2550
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_y(ie) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dx(ie) = 0
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dy(ie) = 0
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dr(ie) = 0
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_drt(ie) = 0
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_acnt(ie) = 0
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_bonbon(ie) = 0
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_bonbon_cnt(ie) = 0
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_active(ie) = 0

        Next ie

        ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_cnt = 0

    End Sub


    ''' <summary>
    ''' Same free-slot rule as the Yw Put, but both sides get heading 270 degrees rather than
    ''' opposed headings.
    ''' </summary>
    Public Sub PutTeki1_1_56_St2_V2_Bw_Enk_Val0_0_0(ByVal Kazu1 As Integer)

        If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_active(Kazu1) = 0 Then

            If Kazu1 >= 0 And Kazu1 <= 9 Then

                ' Left launch point is Px(56) - 60 minus 0.7*Rt1_2 + 3.6*Rt1_3 + 3*Rt1_4 +
                ' 1.3*Rt1_5, whose last weight differs from the Yw pool; e.g. Px = 400 and zero
                ' Rt1 values give 340.
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - (20 + 5) - (30 + 10) - 0.7 * ch_Teki1_1_Rt1_2(56) - 3.6 * ch_Teki1_1_Rt1_3(56) - 3 * ch_Teki1_1_Rt1_4(56) - 1.3 * ch_Teki1_1_Rt1_5(56) + (20 + 15) - (20 + 10)
                ' y = Py(56) - 156, from -24 - 27 - 47 - 48 - 10, which is 129 less than the Yw
                ' launch y.
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - (5 + 14 + 5) - (5 + 14 + 8) - 47 - (20 + 16 + 12) - 10
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dx(Kazu1) = 8
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dy(Kazu1) = 8
                ' At 270 degrees Cos is close to 0 and Sin is -1, so these shots start heading
                ' toward smaller y and the turn in Move bends them from there.
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dr(Kazu1) = 270 * Math.PI / 180

            End If

            If Kazu1 >= 10 And Kazu1 <= 19 Then

                ' Right launch point is Px(56) + 80 plus the same weighted sum, e.g. 480 for Px =
                ' 400 and zero Rt1 values, 140 more than the left slot.
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - (20 + 5) + (30 + 10) + 0.7 * ch_Teki1_1_Rt1_2(56) + 3.6 * ch_Teki1_1_Rt1_3(56) + 3 * ch_Teki1_1_Rt1_4(56) + 1.3 * ch_Teki1_1_Rt1_5(56) + (20 + 15) + (20 + 10)
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - (5 + 14 + 5) - (5 + 14 + 8) - 47 - (20 + 16 + 12) - 10
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dx(Kazu1) = 8
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dy(Kazu1) = 8
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dr(Kazu1) = 270 * Math.PI / 180

            End If

            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_active(Kazu1) = 1

        End If

    End Sub


    ''' <summary>
    ''' Same 10-tick stagger as the Yw pattern routine, driven by this pool's own counter.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0(ByVal ie1 As Integer)

        If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_cnt = 10 + 10 * ie1 Then

            PutTeki1_1_56_St2_V2_Bw_Enk_Val0_0_0(ie1)
            PutTeki1_1_56_St2_V2_Bw_Enk_Val0_0_0(10 + ie1)

        End If

    End Sub


    ''' <summary>
    ''' Same gating, counting and 180-tick cycle as the Yw Set.
    ''' </summary>
    Public Sub SetTeki1_1_56_St2_V2_Bw_Enk_Val0_0_0()
        Dim ie As Integer

        If m_Back_No = 2 Then

            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_cnt += 1
            For ie = 0 To 9

                Put_Ptn_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0(ie)

            Next ie
            If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_cnt >= 180 Then
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_cnt = 0
            End If

        End If

    End Sub


    ''' <summary>
    ''' Same per-tick update as the Yw Move, with a longer sharp turn and a wider margin across.
    ''' </summary>
    Public Sub MoveTeki1_1_56_St2_V2_Bw_Enk_Val0_0_0()
        Dim ie As Integer

        For ie = 0 To 19

            If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_active(ie) = 1 Then

                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_drt(ie) += 1

                If ie >= 0 And ie <= 9 Then

                    ' Here the sharp phase lasts 40 ticks, -180 degrees in all, turning a left
                    ' shot from 270 to 90 degrees so it reverses from decreasing to increasing y.
                    If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_drt(ie) >= 1 And ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_drt(ie) <= 40 Then
                        ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dr(ie) -= 4.5 * Math.PI / 180

                    End If

                    ' The slow phase covers ticks 41 to 300, 260 ticks at -1 degree each.
                    If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_drt(ie) >= 41 And ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_drt(ie) <= 300 Then
                        ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dr(ie) -= 1 * Math.PI / 180

                    End If

                    If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_drt(ie) >= 301 Then

                        ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_drt(ie) = 0

                    End If

                End If

                ' Right shots add the same angles, going from 270 to 450 degrees, which Cos and
                ' Sin treat as 90; both sides move alike along y and opposite ways along x.
                If ie >= 10 And ie <= 19 Then

                    If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_drt(ie) >= 1 And ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_drt(ie) <= 40 Then
                        ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dr(ie) += 4.5 * Math.PI / 180

                    End If

                    If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_drt(ie) >= 41 And ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_drt(ie) <= 300 Then
                        ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dr(ie) += 1 * Math.PI / 180

                    End If

                    If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_drt(ie) >= 301 Then

                        ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_drt(ie) = 0

                    End If

                End If

                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_x(ie) += CInt(ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dx(ie) * Math.Cos(ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dr(ie)))
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_y(ie) += CInt(ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dy(ie) * Math.Sin(ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dr(ie)))

                ' The margin across is 260 rather than 60, so these shots can travel further past
                ' the left and right edges before being freed, while the y limits match the Yw
                ' pool.
                If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_x(ie) <= -260 _
                    Or ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_x(ie) >= m_Screen_Width + 260 _
                    Or ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_y(ie) <= -60 _
                    Or ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_y(ie) >= m_Screen_Height + 60 Then

                    ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_x(ie) = m_Screen_Width + 2550
                    ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_y(ie) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dx(ie) = 0
                    ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dy(ie) = 0
                    ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_active(ie) = 0

                End If

                ' Same hit box and conditions as the Yw Move.
                If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_x(ie) > 0 Then

                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then

                        If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_x(ie) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_x(ie) + 5 <= ch_Jiki1_1_Px + 30 Then

                            If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_y(ie) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_y(ie) + 5 <= ch_Jiki1_1_Py + 70 Then

                                ch_Jiki1_1_BonBon = 1

                            End If

                        End If

                    End If

                End If


            End If

        Next ie

    End Sub


    ''' <summary>
    ''' Same parking and counter reset, for the second Bw pool.
    ''' </summary>
    Public Sub InitTeki1_1_56_St2_V2_Bw_Enk_Val0_0_1()
        Dim ie As Integer

        For ie = 0 To 19

            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_x(ie) = m_Screen_Width + 2550
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_y(ie) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dx(ie) = 0
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dy(ie) = 0
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dr(ie) = 0
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_drt(ie) = 0
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_acnt(ie) = 0
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_bonbon(ie) = 0
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_bonbon_cnt(ie) = 0
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_active(ie) = 0

        Next ie

        ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_cnt = 0

    End Sub


    ''' <summary>
    ''' Same free-slot rule and 270-degree headings as the first Bw Put; only the launch x differs.
    ''' </summary>
    Public Sub PutTeki1_1_56_St2_V2_Bw_Enk_Val0_0_1(ByVal Kazu1 As Integer)

        If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_active(Kazu1) = 0 Then

            If Kazu1 >= 0 And Kazu1 <= 9 Then

                ' The final + 30 replaces the first Bw pool's - 30, so the left x is Px(56) minus
                ' the weighted sum with no offset, 60 more than that pool's left slot; e.g. 400
                ' for Px = 400 and zero Rt1 values.
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(56) - (20 + 5) - (30 + 10) - 0.7 * ch_Teki1_1_Rt1_2(56) - 3.6 * ch_Teki1_1_Rt1_3(56) - 3 * ch_Teki1_1_Rt1_4(56) - 1.3 * ch_Teki1_1_Rt1_5(56) + (20 + 15) + (20 + 10)
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(56) - (5 + 14 + 5) - (5 + 14 + 8) - 47 - (20 + 16 + 12) - 10
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dx(Kazu1) = 8
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dy(Kazu1) = 8
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dr(Kazu1) = 270 * Math.PI / 180

            End If

            If Kazu1 >= 10 And Kazu1 <= 19 Then

                ' Right x is Px(56) + 20 plus the weighted sum, 60 less than the first Bw pool's
                ' right slot, so at the same y this pair starts inside the other pool's pair.
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(56) - (20 + 5) + (30 + 10) + 0.7 * ch_Teki1_1_Rt1_2(56) + 3.6 * ch_Teki1_1_Rt1_3(56) + 3 * ch_Teki1_1_Rt1_4(56) + 1.3 * ch_Teki1_1_Rt1_5(56) + (20 + 15) - (20 + 10)
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(56) - (5 + 14 + 5) - (5 + 14 + 8) - 47 - (20 + 16 + 12) - 10
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dx(Kazu1) = 8
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dy(Kazu1) = 8
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dr(Kazu1) = 270 * Math.PI / 180

            End If

            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_drt(Kazu1) = 0
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_acnt(Kazu1) = 0
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_bonbon(Kazu1) = 0
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_active(Kazu1) = 1

        End If

    End Sub


    ''' <summary>
    ''' Same 10-tick stagger, on this pool's own counter.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1(ByVal ie1 As Integer)

        If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_cnt = 10 + 10 * ie1 Then

            PutTeki1_1_56_St2_V2_Bw_Enk_Val0_0_1(ie1)
            PutTeki1_1_56_St2_V2_Bw_Enk_Val0_0_1(10 + ie1)

        End If

    End Sub


    ''' <summary>
    ''' Same gating and 180-tick cycle as the other Set routines.
    ''' </summary>
    Public Sub SetTeki1_1_56_St2_V2_Bw_Enk_Val0_0_1()
        Dim ie As Integer

        If m_Back_No = 2 Then

            ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_cnt += 1
            For ie = 0 To 9

                Put_Ptn_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1(ie)

            Next ie
            If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_cnt >= 180 Then
                ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_cnt = 0
            End If

        End If

    End Sub

End Class
