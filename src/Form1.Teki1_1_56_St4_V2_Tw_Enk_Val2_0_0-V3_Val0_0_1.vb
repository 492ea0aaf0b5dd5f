' Drives pools of moving objects tied to ch_Teki1_1 entry 56 while m_Back_No is 4, each pool held
' as parallel per-slot arrays (x, y, dx, dy, dr, drt, active and so on) on the form. Init parks
' every slot far right and zeroes the pool's counter. Set advances that counter and, at fixed
' counts, calls Put to launch idle slots near ch_Teki1_1_Px(56) and ch_Teki1_1_Py(56). Move steps
' each active slot along its direction, deactivates it once it leaves the screen by 60 pixels, and
' sets ch_Jiki1_1_BonBon to 1 when it overlaps the ch_Jiki1_1 box. Init has to run before Set and
' Move, which then share the arrays and counter on every call.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Schedule counter for the Val3_0_0 pool; Set adds 1 per call and returns it to 0 after 180,
    ''' so launches repeat on a 180-call cycle.
    ''' </summary>
    Public ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_cnt As Integer

    ''' <summary>
    ''' Moves the 20 Val2_0_0 slots: slots 0-9 and 10-19 turn their direction in opposite senses,
    ''' then each slot steps along dr, is parked when off screen, and is tested against the
    ''' ch_Jiki1_1 box.
    ''' </summary>
    Public Sub MoveTeki1_1_56_St4_V2_Tw_Enk_Val2_0_0()
        Dim i_mtk As Integer

        For i_mtk = 0 To 19
            If ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_active(i_mtk) = 1 Then
                ' drt counts calls since the last reset; it selects whether this call turns the
                ' direction.
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_drt(i_mtk) += 1

                If (i_mtk >= 0 And i_mtk <= 9) Then
                    If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_drt(i_mtk) >= 1 And ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_drt(i_mtk) <= 200) Then
                        ' Slots 0-9 add to dr and slots 10-19 subtract the same step, so the two
                        ' halves curve in mirror image; 200 turning steps add up to about 5.585
                        ' radians.
                        ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_dr(i_mtk) += 0.027925268031909273
                    End If

                    ' When drt reaches 201 it returns to 0, so that call does not turn and the
                    ' next call starts again at 1: one call in every 201 goes straight.
                    If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_drt(i_mtk) >= 201) Then
                        ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_drt(i_mtk) = 0
                    End If
                End If

                If (i_mtk >= 10 And i_mtk <= 19) Then
                    If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_drt(i_mtk) >= 1 And ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_drt(i_mtk) <= 200) Then
                        ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_dr(i_mtk) -= 0.027925268031909273
                    End If

                    If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_drt(i_mtk) >= 201) Then
                        ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_drt(i_mtk) = 0
                    End If
                End If

                ' CInt rounds each step to whole pixels; with dx = dy = 8 and dr = π/2 the step is
                ' x += 0, y += 8.
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_x(i_mtk) += CInt(ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_dx(i_mtk) * Math.Cos(ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_dr(i_mtk)))
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_y(i_mtk) += CInt(ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_dy(i_mtk) * Math.Sin(ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_dr(i_mtk)))
                ' The margin of 60 pixels lets a slot leave the screen fully before it is parked;
                ' the reset copies Init's parked position, but dr and drt keep their values until
                ' Put sets them again.
                If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_x(i_mtk) <= -60 Or ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_x(i_mtk) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_y(i_mtk) <= -60 Or ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_y(i_mtk) >= m_Screen_Height + 60) Then
                    ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_x(i_mtk) = m_Screen_Width + 2550
                    ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_y(i_mtk) = CInt((m_Screen_Height - 10) / 2)
                    ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_dx(i_mtk) = 0
                    ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_dy(i_mtk) = 0
                    ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_active(i_mtk) = 0
                End If

                ' Only slots with x > 0 are tested; a slot parked on this call reaches the test at
                ' m_Screen_Width + 2550.
                If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_x(i_mtk) > 0) Then
                    ' The test runs while ch_Jiki1_1_Active is 1, or otherwise only while
                    ' ch_Jiki1_1_BonBon is still 0.
                    If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                        ' The point (x + 5, y + 5) must fall inside a box 10 pixels wide (Px + 20
                        ' to Px + 30) and 40 pixels tall (Py + 30 to Py + 70); a hit only sets the
                        ' flag and leaves the slot moving.
                        If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_x(i_mtk) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_x(i_mtk) + 5 <= ch_Jiki1_1_Px + 30) Then
                            If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_y(i_mtk) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_y(i_mtk) + 5 <= ch_Jiki1_1_Py + 70) Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Parks all 20 slots off to the right and resets the schedule. It must run before Set or Move.
    ''' With m_Screen_Height = 481, y is CInt(235.5) = 236.
    ''' </summary>
    Public Sub InitTeki1_1_56_St4_V2_Tw_Enk_Val3_0_0()
        Dim i_itk As Integer

        For i_itk = 0 To 19
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_x(i_itk) = m_Screen_Width + 2550
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_y(i_itk) = CInt((m_Screen_Height - 10) / 2)
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_dx(i_itk) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_dy(i_itk) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_dr(i_itk) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_drt(i_itk) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_acnt(i_itk) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_bonbon(i_itk) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_bonbon_cnt(i_itk) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_active(i_itk) = 0
        Next

        ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_cnt = 0
    End Sub

    ''' <summary>
    ''' Launches slot Kazu1 of the Val3_0_0 pool; slots 0-9 start left of ch_Teki1_1_Px(56) and
    ''' slots 10-19 start at the mirrored point on the right.
    ''' </summary>
    Public Sub PutTeki1_1_56_St4_V2_Tw_Enk_Val3_0_0(ByVal Kazu1 As Integer)
        ' A slot that is still active is left alone, so a call for a busy slot does nothing.
        If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_active(Kazu1) = 0) Then
            If (Kazu1 >= 0 And Kazu1 <= 9) Then
                ' Example: with Px(56) = 400 and all three Rt1 values 0, the left slot starts at x
                ' = 400 - 55 - 70 + 65 = 340 and the right slot at 400 - 55 + 70 + 65 = 480;
                ' larger Rt1 values spread the pair further apart.
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_x(Kazu1) = CInt(ch_Teki1_1_Px(56) - 55 - 70 - ch_Teki1_1_Rt1_2(56) * 2.5 - ch_Teki1_1_Rt1_3(56) * 3.9 - ch_Teki1_1_Rt1_4(56) * 3 + 65)
                ' The constants add up to Py(56) + 193, for both halves.
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 50 - 49 - 48 + 340
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_dx(Kazu1) = 8
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_dy(Kazu1) = 8
                ' dr = π/2 makes the first step straight down (y grows by 8); Move then bends
                ' slots 0-9 toward growing x and slots 10-19 toward shrinking x.
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_dr(Kazu1) = Math.PI / 2
            End If

            If (Kazu1 >= 10 And Kazu1 <= 19) Then
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_x(Kazu1) = CInt(ch_Teki1_1_Px(56) - 55 + 70 + ch_Teki1_1_Rt1_2(56) * 2.5 + ch_Teki1_1_Rt1_3(56) * 3.9 + ch_Teki1_1_Rt1_4(56) * 3 + 65)
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 50 - 49 - 48 + 340
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_dx(Kazu1) = 8
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_dy(Kazu1) = 8
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_dr(Kazu1) = Math.PI / 2
            End If

            ' drt is reset so the turning cycle in Move starts fresh for each launch.
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_drt(Kazu1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_active(Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Launches the pair ie1 and 10 + ie1 when the counter matches that pair's turn.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0(ByVal ie1 As Integer)
        ' For ie1 = 0 to 9 this matches counts 10, 20, ... 100, so the ten mirrored pairs come out
        ' ten calls apart.
        If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_cnt = 10 + 10 * ie1) Then
            PutTeki1_1_56_St4_V2_Tw_Enk_Val3_0_0(ie1)
            PutTeki1_1_56_St4_V2_Tw_Enk_Val3_0_0(10 + ie1)
        End If

    End Sub

    ''' <summary>
    ''' Runs the Val3_0_0 schedule only while m_Back_No is 4; with any other value the counter stays
    ''' where it is.
    ''' </summary>
    Public Sub SetTeki1_1_56_St4_V2_Tw_Enk_Val3_0_0()
        Dim i_stk As Integer

        If (m_Back_No = 4) Then
            ' Counting up before the checks means that, after Init or a reset, the first matching
            ' count is 10.
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_cnt += 1

            For i_stk = 0 To 9
                Put_Ptn_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0(i_stk)
            Next

            ' The reset comes after the launch checks; counts 101 to 180 launch nothing, so each
            ' cycle ends with a gap of 80 calls.
            If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_cnt >= 180) Then
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_cnt = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves the 20 Val3_0_0 slots in the same way as the Val2_0_0 move, but with a smaller turn
    ''' step whose sign is reversed between the halves.
    ''' </summary>
    Public Sub MoveTeki1_1_56_St4_V2_Tw_Enk_Val3_0_0()
        Dim i_mtk As Integer

        For i_mtk = 0 To 19
            If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_active(i_mtk) = 1) Then
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_drt(i_mtk) += 1

                If (i_mtk >= 0 And i_mtk <= 9) Then
                    If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_drt(i_mtk) >= 1 And ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_drt(i_mtk) <= 200) Then
                        ' Slots 0-9 lose about 3.840 radians of direction over 200 turning steps,
                        ' and slots 10-19 gain the same amount.
                        ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_dr(i_mtk) -= 0.019198621771937627
                    End If

                    If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_drt(i_mtk) >= 201) Then
                        ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_drt(i_mtk) = 0
                    End If
                End If

                If (i_mtk >= 10 And i_mtk <= 19) Then
                    If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_drt(i_mtk) >= 1 And ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_drt(i_mtk) <= 200) Then
                        ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_dr(i_mtk) += 0.019198621771937627
                    End If

                    If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_drt(i_mtk) >= 201) Then
                        ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_drt(i_mtk) = 0
                    End If
                End If

                ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_x(i_mtk) += CInt(ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_dx(i_mtk) * Math.Cos(ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_dr(i_mtk)))
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_y(i_mtk) += CInt(ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_dy(i_mtk) * Math.Sin(ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_dr(i_mtk)))
                If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_x(i_mtk) <= -60 Or ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_x(i_mtk) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_y(i_mtk) <= -60 Or ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_y(i_mtk) >= m_Screen_Height + 60) Then
                    ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_x(i_mtk) = m_Screen_Width + 2550
                    ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_y(i_mtk) = CInt((m_Screen_Height - 10) / 2)
                    ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_dx(i_mtk) = 0
                    ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_dy(i_mtk) = 0
                    ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_active(i_mtk) = 0
                End If

                If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_x(i_mtk) > 0) Then
                    If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                        ' Same hit test as above: a 10 by 40 box checked at the point x + 5, y +
                        ' 5.
                        If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_x(i_mtk) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_x(i_mtk) + 5 <= ch_Jiki1_1_Px + 30) Then
                            If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_y(i_mtk) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_y(i_mtk) + 5 <= ch_Jiki1_1_Py + 70) Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' Schedule counter for the 30-slot V3_Val0_0_0 pool; it cycles over 300 calls.
    ''' </summary>
    Public ch_Teki1_1_56_St4_V3_Val0_0_0_cnt As Integer

    ''' <summary>
    ''' Parks all 30 slots and clears their state, including stf, then restarts the schedule from 0.
    ''' </summary>
    Public Sub InitTeki1_1_56_St4_V3_Val0_0_0()
        Dim i_itk As Integer

        For i_itk = 0 To 30 - 1
            ch_Teki1_1_56_St4_V3_Val0_0_0_x(i_itk) = m_Screen_Width + 2550
            ch_Teki1_1_56_St4_V3_Val0_0_0_y(i_itk) = CInt((m_Screen_Height - 10) / 2)
            ch_Teki1_1_56_St4_V3_Val0_0_0_dx(i_itk) = 0
            ch_Teki1_1_56_St4_V3_Val0_0_0_dy(i_itk) = 0
            ch_Teki1_1_56_St4_V3_Val0_0_0_dr(i_itk) = 0
            ch_Teki1_1_56_St4_V3_Val0_0_0_drt(i_itk) = 0
            ch_Teki1_1_56_St4_V3_Val0_0_0_acnt(i_itk) = 0
            ch_Teki1_1_56_St4_V3_Val0_0_0_stf(i_itk) = 0
            ch_Teki1_1_56_St4_V3_Val0_0_0_bonbon(i_itk) = 0
            ch_Teki1_1_56_St4_V3_Val0_0_0_bonbon_cnt(i_itk) = 0
            ch_Teki1_1_56_St4_V3_Val0_0_0_active(i_itk) = 0
        Next

        ch_Teki1_1_56_St4_V3_Val0_0_0_cnt = 0
    End Sub

    ''' <summary>
    ''' Launches one V3_Val0_0_0 slot in a fan of three; the slot's position within its group of
    ''' three sets its angle.
    ''' </summary>
    Public Sub PutTeki1_1_56_St4_V3_Val0_0_0(ByVal Kazu1 As Integer)
        If (ch_Teki1_1_56_St4_V3_Val0_0_0_active(Kazu1) = 0) Then
            ' Position and speed are set only when m_Back_No is 4; otherwise x, y, dx and dy keep
            ' whatever values the slot held.
            If (m_Back_No = 4) Then
                ' This reduces to Px(56) - 42 - Rt1_2(56) * 2.5, and y to Py(56) + 23; every slot
                ' starts from that single point.
                ch_Teki1_1_56_St4_V3_Val0_0_0_x(Kazu1) = CInt(ch_Teki1_1_Px(56) - 50 - 65 - ch_Teki1_1_Rt1_2(56) * 2.5 + 60 + 13)
                ch_Teki1_1_56_St4_V3_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 50 - 49 + 60 + 62

                If (Kazu1 >= 0 And Kazu1 <= 29) Then
                    ch_Teki1_1_56_St4_V3_Val0_0_0_dx(Kazu1) = 10
                    ch_Teki1_1_56_St4_V3_Val0_0_0_dy(Kazu1) = 10
                End If
            End If

            ' The angle is 55, 65 or 75 degrees, converted to radians, for the first, second or
            ' third slot of each group; the blocks below repeat this for slots 3 to 29.
            If (Kazu1 >= 0 And Kazu1 <= 2) Then
                ch_Teki1_1_56_St4_V3_Val0_0_0_dr(Kazu1) = (10 * (Kazu1 - 0)) * Math.PI / 180 - (10 * Math.PI / 180) + (65.00 * Math.PI / 180)
            End If

            If (Kazu1 >= 3 And Kazu1 <= 5) Then
                ch_Teki1_1_56_St4_V3_Val0_0_0_dr(Kazu1) = (10 * (Kazu1 - 3)) * Math.PI / 180 - (10 * Math.PI / 180) + (65.00 * Math.PI / 180)
            End If

            If (Kazu1 >= 6 And Kazu1 <= 8) Then
                ch_Teki1_1_56_St4_V3_Val0_0_0_dr(Kazu1) = (10 * (Kazu1 - 6)) * Math.PI / 180 - (10 * Math.PI / 180) + (65.00 * Math.PI / 180)
            End If

            If (Kazu1 >= 9 And Kazu1 <= 11) Then
                ch_Teki1_1_56_St4_V3_Val0_0_0_dr(Kazu1) = (10 * (Kazu1 - 9)) * Math.PI / 180 - (10 * Math.PI / 180) + (65.00 * Math.PI / 180)
            End If

            If (Kazu1 >= 12 And Kazu1 <= 14) Then
                ch_Teki1_1_56_St4_V3_Val0_0_0_dr(Kazu1) = (10 * (Kazu1 - 12)) * Math.PI / 180 - (10 * Math.PI / 180) + (65.00 * Math.PI / 180)
            End If

            If (Kazu1 >= 15 And Kazu1 <= 17) Then
                ch_Teki1_1_56_St4_V3_Val0_0_0_dr(Kazu1) = (10 * (Kazu1 - 15)) * Math.PI / 180 - (10 * Math.PI / 180) + (65.00 * Math.PI / 180)
            End If

            If (Kazu1 >= 18 And Kazu1 <= 20) Then
                ch_Teki1_1_56_St4_V3_Val0_0_0_dr(Kazu1) = (10 * (Kazu1 - 18)) * Math.PI / 180 - (10 * Math.PI / 180) + (65.00 * Math.PI / 180)
            End If

            If (Kazu1 >= 21 And Kazu1 <= 23) Then
                ch_Teki1_1_56_St4_V3_Val0_0_0_dr(Kazu1) = (10 * (Kazu1 - 21)) * Math.PI / 180 - (10 * Math.PI / 180) + (65.00 * Math.PI / 180)
            End If

            If (Kazu1 >= 24 And Kazu1 <= 26) Then
                ch_Teki1_1_56_St4_V3_Val0_0_0_dr(Kazu1) = (10 * (Kazu1 - 24)) * Math.PI / 180 - (10 * Math.PI / 180) + (65.00 * Math.PI / 180)
            End If

            If (Kazu1 >= 27 And Kazu1 <= 29) Then
                ch_Teki1_1_56_St4_V3_Val0_0_0_dr(Kazu1) = (10 * (Kazu1 - 27)) * Math.PI / 180 - (10 * Math.PI / 180) + (65.00 * Math.PI / 180)
            End If

            ch_Teki1_1_56_St4_V3_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_56_St4_V3_Val0_0_0_acnt(Kazu1) = 0
            ' stf is 1 for a launched slot and 0 after Init.
            ch_Teki1_1_56_St4_V3_Val0_0_0_stf(Kazu1) = 1
            ch_Teki1_1_56_St4_V3_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_56_St4_V3_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_56_St4_V3_Val0_0_0_active(Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Launches V3_Val0_0_0 volleys of three while m_Back_No is 4; each count from 10 to 180 uses
    ''' its own three slots, and that slot group is skipped if it is still active.
    ''' </summary>
    Public Sub SetTeki1_1_56_St4_V3_Val0_0_0()

        If (m_Back_No = 4) Then
            ch_Teki1_1_56_St4_V3_Val0_0_0_cnt += 1

            ' Volleys come at counts 10, 20, 50, 60, 90, 100, 130, 140, 170 and 180: pairs ten
            ' apart, with 30 calls between one pair and the next.
            If (ch_Teki1_1_56_St4_V3_Val0_0_0_cnt = 10) Then
                PutTeki1_1_56_St4_V3_Val0_0_0(0)
                PutTeki1_1_56_St4_V3_Val0_0_0(1)
                PutTeki1_1_56_St4_V3_Val0_0_0(2)
            End If

            If (ch_Teki1_1_56_St4_V3_Val0_0_0_cnt = 20) Then
                PutTeki1_1_56_St4_V3_Val0_0_0(3)
                PutTeki1_1_56_St4_V3_Val0_0_0(4)
                PutTeki1_1_56_St4_V3_Val0_0_0(5)
            End If

            If (ch_Teki1_1_56_St4_V3_Val0_0_0_cnt = 50) Then
                PutTeki1_1_56_St4_V3_Val0_0_0(6)
                PutTeki1_1_56_St4_V3_Val0_0_0(7)
                PutTeki1_1_56_St4_V3_Val0_0_0(8)
            End If

            If (ch_Teki1_1_56_St4_V3_Val0_0_0_cnt = 60) Then
                PutTeki1_1_56_St4_V3_Val0_0_0(9)
                PutTeki1_1_56_St4_V3_Val0_0_0(10)
                PutTeki1_1_56_St4_V3_Val0_0_0(11)
            End If

            If (ch_Teki1_1_56_St4_V3_Val0_0_0_cnt = 90) Then
                PutTeki1_1_56_St4_V3_Val0_0_0(12)
                PutTeki1_1_56_St4_V3_Val0_0_0(13)
                PutTeki1_1_56_St4_V3_Val0_0_0(14)
            End If

            If (ch_Teki1_1_56_St4_V3_Val0_0_0_cnt = 100) Then
                PutTeki1_1_56_St4_V3_Val0_0_0(15)
                PutTeki1_1_56_St4_V3_Val0_0_0(16)
                PutTeki1_1_56_St4_V3_Val0_0_0(17)
            End If

            If (ch_Teki1_1_56_St4_V3_Val0_0_0_cnt = 130) Then
                PutTeki1_1_56_St4_V3_Val0_0_0(18)
                PutTeki1_1_56_St4_V3_Val0_0_0(19)
                PutTeki1_1_56_St4_V3_Val0_0_0(20)
            End If

            If (ch_Teki1_1_56_St4_V3_Val0_0_0_cnt = 140) Then
                PutTeki1_1_56_St4_V3_Val0_0_0(21)
                PutTeki1_1_56_St4_V3_Val0_0_0(22)
                PutTeki1_1_56_St4_V3_Val0_0_0(23)
            End If

            If (ch_Teki1_1_56_St4_V3_Val0_0_0_cnt = 170) Then
                PutTeki1_1_56_St4_V3_Val0_0_0(24)
                PutTeki1_1_56_St4_V3_Val0_0_0(25)
                PutTeki1_1_56_St4_V3_Val0_0_0(26)
            End If

            If (ch_Teki1_1_56_St4_V3_Val0_0_0_cnt = 180) Then
                PutTeki1_1_56_St4_V3_Val0_0_0(27)
                PutTeki1_1_56_St4_V3_Val0_0_0(28)
                PutTeki1_1_56_St4_V3_Val0_0_0(29)
            End If

            ' Counts 181 to 299 launch nothing, and the cycle then starts again from 0.
            If (ch_Teki1_1_56_St4_V3_Val0_0_0_cnt >= 300) Then
                ch_Teki1_1_56_St4_V3_Val0_0_0_cnt = 0
            End If

        End If
    End Sub

    ''' <summary>
    ''' V3 slots do not turn: each call adds the same rounded step; with dx = dy = 10 the steps are
    ''' (6, 8) at 55 degrees, (4, 9) at 65 and (3, 10) at 75.
    ''' </summary>
    Public Sub MoveTeki1_1_56_St4_V3_Val0_0_0()

        Dim i_mtk As Integer

        For i_mtk = 0 To 30 - 1

            If (ch_Teki1_1_56_St4_V3_Val0_0_0_active(i_mtk) = 1) Then
                ch_Teki1_1_56_St4_V3_Val0_0_0_x(i_mtk) += CInt(ch_Teki1_1_56_St4_V3_Val0_0_0_dx(i_mtk) * Math.Cos(ch_Teki1_1_56_St4_V3_Val0_0_0_dr(i_mtk)))
                ch_Teki1_1_56_St4_V3_Val0_0_0_y(i_mtk) += CInt(ch_Teki1_1_56_St4_V3_Val0_0_0_dy(i_mtk) * Math.Sin(ch_Teki1_1_56_St4_V3_Val0_0_0_dr(i_mtk)))
                If (ch_Teki1_1_56_St4_V3_Val0_0_0_x(i_mtk) <= -60 Or ch_Teki1_1_56_St4_V3_Val0_0_0_x(i_mtk) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St4_V3_Val0_0_0_y(i_mtk) <= -60 Or ch_Teki1_1_56_St4_V3_Val0_0_0_y(i_mtk) >= m_Screen_Height + 60) Then
                    ch_Teki1_1_56_St4_V3_Val0_0_0_x(i_mtk) = m_Screen_Width + 2550
                    ch_Teki1_1_56_St4_V3_Val0_0_0_y(i_mtk) = CInt((m_Screen_Height - 10) / 2)
                    ch_Teki1_1_56_St4_V3_Val0_0_0_dx(i_mtk) = 0
                    ch_Teki1_1_56_St4_V3_Val0_0_0_dy(i_mtk) = 0
                    ch_Teki1_1_56_St4_V3_Val0_0_0_active(i_mtk) = 0
                End If

                If (ch_Teki1_1_56_St4_V3_Val0_0_0_x(i_mtk) > 0) Then
                    If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                        ' This box is 30 pixels wide (Px + 20 to Px + 50), wider than the 10-pixel
                        ' box of the Val2 and Val3 pools.
                        If (ch_Teki1_1_56_St4_V3_Val0_0_0_x(i_mtk) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St4_V3_Val0_0_0_x(i_mtk) + 5 <= ch_Jiki1_1_Px + 50) Then
                            If (ch_Teki1_1_56_St4_V3_Val0_0_0_y(i_mtk) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St4_V3_Val0_0_0_y(i_mtk) + 5 <= ch_Jiki1_1_Py + 70) Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If

        Next

    End Sub

    ''' <summary>
    ''' Schedule counter for the second 30-slot V3 pool; only Init sets it here.
    ''' </summary>
    Public ch_Teki1_1_56_St4_V3_Val0_0_1_cnt As Integer

    ''' <summary>
    ''' Parks all 30 V3_Val0_0_1 slots in the same way as the V3_Val0_0_0 Init and sets its counter
    ''' to 0.
    ''' </summary>
    Public Sub InitTeki1_1_56_St4_V3_Val0_0_1()
        Dim i_itk As Integer

        For i_itk = 0 To 30 - 1
            ch_Teki1_1_56_St4_V3_Val0_0_1_x(i_itk) = m_Screen_Width + 2550
            ch_Teki1_1_56_St4_V3_Val0_0_1_y(i_itk) = CInt((m_Screen_Height - 10) / 2)
            ch_Teki1_1_56_St4_V3_Val0_0_1_dx(i_itk) = 0
            ch_Teki1_1_56_St4_V3_Val0_0_1_dy(i_itk) = 0
            ch_Teki1_1_56_St4_V3_Val0_0_1_dr(i_itk) = 0
            ch_Teki1_1_56_St4_V3_Val0_0_1_drt(i_itk) = 0
            ch_Teki1_1_56_St4_V3_Val0_0_1_acnt(i_itk) = 0
            ch_Teki1_1_56_St4_V3_Val0_0_1_stf(i_itk) = 0
            ch_Teki1_1_56_St4_V3_Val0_0_1_bonbon(i_itk) = 0
            ch_Teki1_1_56_St4_V3_Val0_0_1_bonbon_cnt(i_itk) = 0
            ch_Teki1_1_56_St4_V3_Val0_0_1_active(i_itk) = 0
        Next

        ch_Teki1_1_56_St4_V3_Val0_0_1_cnt = 0
    End Sub
End Class
