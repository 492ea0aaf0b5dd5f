' Runs three pools of moving objects that start around entry 56 of the ch_Teki1_1 position arrays
' and curve as they fall: a 20-slot V2 _0_0_0 pool that is only moved here, a 20-slot V2 _0_1 pool
' and a 40-slot V4 pool. For the last two, a per-frame Set call advances a frame counter, Put_Ptn
' fires at every tenth count from 10 to 100, and Put fills free slots with a start point, speed 8
' and heading pi/2. Move turns each active slot's heading and steps it by CInt of speed times cos
' or sin. It parks a slot off screen once it passes a 60-pixel margin, and sets ch_Jiki1_1_BonBon
' to 1 when the slot touches the ch_Jiki1_1 box. Init must run before the first Set so counters
' and slots start from zero. All state is held in Form1 fields, including m_Back_No and the screen
' size.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Frame counter of the V2 _0_1 pattern. Each SetTeki1_1_56_St1_V2_Tw_Enk_Val0_0_1 call adds
    ''' one and cycles it from 1 to 180, and Put_Ptn compares it with 10 + 10 * ie1.
    ''' </summary>
    Public ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_cnt As Integer
    ''' <summary>
    ''' Same kind of frame counter for the V4 _0_0_0 pattern, cycled from 1 to 180 by
    ''' SetTeki1_1_56_St1_V4_Tw_Enk_Val0_0_0.
    ''' </summary>
    Public ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_cnt As Integer
    Public Sub MoveTeki1_1_56_St1_V2_Tw_Enk_Val0_0_0()
        Dim i As Integer
        For i = 0 To 19
            If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_active(i) = 1 Then
                ' drt counts frames in a 201-frame turn cycle. Frames 1 to 200 change the heading;
                ' the frame that reaches 201 only resets it to 0. The next call then starts again
                ' at 1, so turning pauses for one frame in every 201.
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_drt(i) += 1

                ' Slots 0 to 9 turn with increasing dr and slots 10 to 19 with decreasing dr, so
                ' the two halves curve as mirror images. Starting from pi/2, 200 steps of 0.00698
                ' reach about 2.967 radians on one side and about 0.175 on the other.
                If i >= 0 And i <= 9 Then
                    If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_drt(i) <= 200 Then ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dr(i) += 0.006981317007977318
                    If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_drt(i) >= 201 Then ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_drt(i) = 0
                End If
                If i >= 10 And i <= 19 Then
                    If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_drt(i) <= 200 Then ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dr(i) -= 0.006981317007977318
                    If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_drt(i) >= 201 Then ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_drt(i) = 0
                End If
                ' Each axis is rounded on its own by CInt. At dr = pi/2 with speed 8, cos is about
                ' 6e-17, so x moves 0 and y moves +8. At dr of about 2.967, x moves CInt(-7.88) =
                ' -8 and y moves CInt(1.39) = 1.
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_x(i) += CInt(ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dx(i) * Math.Cos(ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dr(i)))
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_y(i) += CInt(ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dy(i) * Math.Sin(ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dr(i)))
                ' A slot that gets 60 pixels or more past any screen edge is freed. It is parked
                ' at m_Screen_Width + 2550 at mid-height with zero speed and active = 0, which
                ' lets Put launch it again.
                If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_x(i) <= -60 Or ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_x(i) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_y(i) <= -60 Or ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_y(i) >= m_Screen_Height + 60 Then
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_x(i) = m_Screen_Width + 2550
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_y(i) = CInt((m_Screen_Height - 10) / 2)
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dx(i) = 0
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dy(i) = 0
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_active(i) = 0
                End If
                If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_x(i) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The point (x + 5, y + 5) must fall in a 10 by 40 box with its corner at
                        ' (ch_Jiki1_1_Px + 20, ch_Jiki1_1_Py + 30). For example, with Px = 100 and
                        ' Py = 200, x from 115 to 125 and y from 225 to 265 count as a hit.
                        If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_x(i) + 5 <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_y(i) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ' A hit only sets the flag and leaves the slot active, so the same
                                ' slot can match again on later frames.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Parks all 20 slots of the V2 _0_1 pool at the off-screen rest point with zero speed, heading
    ''' and timers, and marks them inactive. It also zeroes the pattern counter, so the next Set
    ''' call sees count 1.
    ''' </summary>
    Public Sub InitTeki1_1_56_St1_V2_Tw_Enk_Val0_0_1()
        For i = 0 To 19
            ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_x(i) = m_Screen_Width + 2550
            ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_y(i) = CInt((m_Screen_Height - 10) / 2)
            ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dx(i) = 0
            ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dy(i) = 0
            ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dr(i) = 0
            ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_drt(i) = 0
            ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_acnt(i) = 0
            ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_bonbon(i) = 0
            ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_bonbon_cnt(i) = 0
            ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_active(i) = 0
        Next
        ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_cnt = 0
    End Sub

    ''' <summary>
    ''' Launches slot Kazu1 of the V2 _0_1 pool only when m_Back_No is 1 or 5 and the slot is free;
    ''' a busy slot is skipped rather than restarted. In both layouts the left slot (0 to 9) and the
    ''' right slot (10 to 19) sit the same distance from Px(56) + 10.
    ''' </summary>
    Public Sub PutTeki1_1_56_St1_V2_Tw_Enk_Val0_0_1(ByVal Kazu1 As Integer)
        If m_Back_No = 1 Then
            If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_active(Kazu1) = 0 Then
                If Kazu1 >= 0 And Kazu1 <= 9 Then
                    ' With m_Back_No = 1 the pair starts 144 pixels apart: left at Px(56) - 62 and
                    ' right at Px(56) + 82, both at Py(56) + 71.
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(56) + 10 - 72
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(56) - 115 + 186
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dx(Kazu1) = 8
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dy(Kazu1) = 8
                    ' Heading pi/2 with dx = dy = 8 makes the first Move step go straight down by
                    ' 8 pixels.
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dr(Kazu1) = 1.57079632679489666#
                End If
                If Kazu1 >= 10 And Kazu1 <= 19 Then
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(56) + 10 + 72
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(56) - 115 + 186
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dx(Kazu1) = 8
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dy(Kazu1) = 8
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dr(Kazu1) = 1.57079632679489666#
                End If
                ' Clearing drt makes the turn cycle start at frame 1 on the next Move.
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_drt(Kazu1) = 0
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_acnt(Kazu1) = 0
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_bonbon(Kazu1) = 0
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_bonbon_cnt(Kazu1) = 0
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_active(Kazu1) = 1

            End If
        End If
        If m_Back_No = 5 Then
            If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_active(Kazu1) = 0 Then
                If Kazu1 >= 0 And Kazu1 <= 9 Then
                    ' With m_Back_No = 5 the gap grows with ch_Teki1_1_Rt1_2(56). Left x is Px(56)
                    ' - 10 - 0.4 * Rt1_2, right x is Px(56) + 30 + 0.4 * Rt1_2, and y is Py(56) +
                    ' 88. For Rt1_2 = 50 that gives Px - 30 and Px + 50.
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(56) - 5 - 20 - 0.4 * ch_Teki1_1_Rt1_2(56) + 15
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(56) - 10 + 28 + 70
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dx(Kazu1) = 8
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dy(Kazu1) = 8
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dr(Kazu1) = 1.57079632679489666#
                End If
                If Kazu1 >= 10 And Kazu1 <= 19 Then
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(56) - 5 + 20 + 0.4 * ch_Teki1_1_Rt1_2(56) + 15
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(56) - 10 + 28 + 70
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dx(Kazu1) = 8
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dy(Kazu1) = 8
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dr(Kazu1) = 1.57079632679489666#
                End If
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_drt(Kazu1) = 0
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_acnt(Kazu1) = 0
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_bonbon(Kazu1) = 0
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_bonbon_cnt(Kazu1) = 0
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_active(Kazu1) = 1

            End If
        End If
    End Sub

    ''' <summary>
    ''' Launches the pair ie1 and 10 + ie1 only on the call where the counter equals 10 + 10 * ie1.
    ''' For ie1 = 3 that is count 40, which launches slots 3 and 13.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1(ByVal ie1 As Integer)
        If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_cnt = 10 + 10 * ie1 Then
            PutTeki1_1_56_St1_V2_Tw_Enk_Val0_0_1(ie1)
            PutTeki1_1_56_St1_V2_Tw_Enk_Val0_0_1(10 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Meant to be called once per frame. Each call raises the counter and then offers every ie1
    ''' from 0 to 9 to Put_Ptn, so at most one pair is launched per call and up to ten pairs over
    ''' counts 10 to 100.
    ''' </summary>
    Public Sub SetTeki1_1_56_St1_V2_Tw_Enk_Val0_0_1()
        If m_Back_No = 1 Or m_Back_No = 5 Then
            ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_cnt += 1

            For i = 0 To 9
                Put_Ptn_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1(i)
            Next
            ' 90 + 30 * 3 = 180, so the pattern repeats every 180 calls, and counts 101 to 180
            ' launch nothing. A slot still in flight from the previous cycle is not relaunched,
            ' because Put requires it to be inactive.
            If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_cnt >= 90 + 30 * 3 Then
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_cnt = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same per-frame step as the V2 _0_0_0 pool, but it turns 0.01396 radians per frame, twice
    ''' that rate. The heading therefore reaches pi (0 for slots 10 to 19), where motion is purely
    ''' sideways, after about 113 frames.
    ''' </summary>
    Public Sub MoveTeki1_1_56_St1_V2_Tw_Enk_Val0_0_1()
        Dim i As Integer
        For i = 0 To 19
            If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_active(i) = 1 Then
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_drt(i) += 1

                If i >= 0 And i <= 9 Then
                    ' Example for slot 0: after 50 frames dr is about 2.269. Move then steps x by
                    ' CInt(8 * -0.643) = -5 and y by CInt(8 * 0.766) = 6.
                    If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_drt(i) >= 1 And ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_drt(i) <= 200 Then ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dr(i) += 0.013962634015954637
                    If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_drt(i) >= 201 Then ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_drt(i) = 0
                End If
                If i >= 10 And i <= 19 Then
                    If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_drt(i) >= 1 And ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_drt(i) <= 200 Then ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dr(i) -= 0.013962634015954637
                    If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_drt(i) >= 201 Then ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_drt(i) = 0
                End If
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_x(i) += CInt(ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dx(i) * Math.Cos(ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dr(i)))
                ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_y(i) += CInt(ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dy(i) * Math.Sin(ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dr(i)))
                ' Once the heading has turned past horizontal, sin is negative and y decreases. A
                ' slot can therefore leave through the top as well as the sides or the bottom.
                If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_x(i) <= -60 Or ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_x(i) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_y(i) <= -60 Or ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_y(i) >= m_Screen_Height + 60 Then
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_x(i) = m_Screen_Width + 2550
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_y(i) = CInt((m_Screen_Height - 10) / 2)
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dx(i) = 0
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dy(i) = 0
                    ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_active(i) = 0
                End If
                If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_x(i) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_x(i) + 5 <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_y(i) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Resets all 40 slots of the V4 pool to the off-screen rest point, inactive with cleared
    ''' timers, and zeroes its counter so the next Set call sees count 1.
    ''' </summary>
    Public Sub InitTeki1_1_56_St1_V4_Tw_Enk_Val0_0_0()
        For i = 0 To 39
            ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_x(i) = m_Screen_Width + 2550
            ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_y(i) = CInt((m_Screen_Height - 10) / 2)
            ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dx(i) = 0
            ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dy(i) = 0
            ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dr(i) = 0
            ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_drt(i) = 0
            ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_acnt(i) = 0
            ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_bonbon(i) = 0
            ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_bonbon_cnt(i) = 0
            ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_active(i) = 0
        Next
        ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_cnt = 0
    End Sub

    ''' <summary>
    ''' Launches slot Kazu1 of the V4 pool if it is free. It has no m_Back_No check of its own. All
    ''' four groups start at Py(56) + 141, heading down at speed 8.
    ''' </summary>
    Public Sub PutTeki1_1_56_St1_V4_Tw_Enk_Val0_0_0(ByVal Kazu1 As Integer)
        If ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_active(Kazu1) = 0 Then
            If Kazu1 >= 0 And Kazu1 <= 9 Then
                ' Let k = 2.2 * Rt1_2 + 2.5 * Rt1_3 + 2 * Rt1_4 + 2 * Rt1_5 of entry 56. The four
                ' groups then start at Px(56) - 115 - k, Px(56) - 25 - k, Px(56) + 45 + k and
                ' Px(56) + 135 + k, mirror images about Px(56) + 10. For k = 0 those offsets are
                ' -115, -25, 45 and 135.
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 65 - 80 - 2.2 * ch_Teki1_1_Rt1_2(56) - 2.5 * ch_Teki1_1_Rt1_3(56) - 2 * ch_Teki1_1_Rt1_4(56) - 2 * ch_Teki1_1_Rt1_5(56) + 75 - 45
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 115 - 98 + 354
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dr(Kazu1) = 1.57079632679489666#
            End If
            If Kazu1 >= 10 And Kazu1 <= 19 Then
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 65 - 80 - 2.2 * ch_Teki1_1_Rt1_2(56) - 2.5 * ch_Teki1_1_Rt1_3(56) - 2 * ch_Teki1_1_Rt1_4(56) - 2 * ch_Teki1_1_Rt1_5(56) + 75 + 45
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 115 - 98 + 354
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dr(Kazu1) = 1.57079632679489666#
            End If
            If Kazu1 >= 20 And Kazu1 <= 29 Then
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 65 + 80 + 2.2 * ch_Teki1_1_Rt1_2(56) + 2.5 * ch_Teki1_1_Rt1_3(56) + 2 * ch_Teki1_1_Rt1_4(56) + 2 * ch_Teki1_1_Rt1_5(56) + 75 - 45
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 115 - 98 + 354
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dr(Kazu1) = 1.57079632679489666#
            End If
            If Kazu1 >= 30 And Kazu1 <= 39 Then
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 65 + 80 + 2.2 * ch_Teki1_1_Rt1_2(56) + 2.5 * ch_Teki1_1_Rt1_3(56) + 2 * ch_Teki1_1_Rt1_4(56) + 2 * ch_Teki1_1_Rt1_5(56) + 75 + 45
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 115 - 98 + 354
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dx(Kazu1) = 8
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dy(Kazu1) = 8
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dr(Kazu1) = 1.57079632679489666#
            End If
            ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_active(Kazu1) = 1

        End If
    End Sub

    ''' <summary>
    ''' Each match of 10 + 10 * ie1 launches one slot from each group of ten: ie1, 10 + ie1, 20 +
    ''' ie1 and 30 + ie1.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0(ByVal ie1 As Integer)
        If ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_cnt = 10 + 10 * ie1 Then
            PutTeki1_1_56_St1_V4_Tw_Enk_Val0_0_0(ie1)
            PutTeki1_1_56_St1_V4_Tw_Enk_Val0_0_0(10 + ie1)
            PutTeki1_1_56_St1_V4_Tw_Enk_Val0_0_0(20 + ie1)
            PutTeki1_1_56_St1_V4_Tw_Enk_Val0_0_0(30 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Runs the V4 pattern only while m_Back_No is 1, on the same 180-call cycle as the V2 _0_1
    ''' pattern. While m_Back_No has any other value, the counter keeps its value and nothing
    ''' launches.
    ''' </summary>
    Public Sub SetTeki1_1_56_St1_V4_Tw_Enk_Val0_0_0()
        If m_Back_No = 1 Then
            ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_cnt += 1

            For i = 0 To 9
                Put_Ptn_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0(i)
            Next
            If ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_cnt >= 90 + 30 * 3 Then
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_cnt = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Steps the 40-slot V4 pool. Groups 0 to 19 turn with increasing dr, so cos goes negative and
    ''' x drifts smaller. Groups 20 to 39 turn with decreasing dr, so x drifts larger and the two
    ''' sides spread apart.
    ''' </summary>
    Public Sub MoveTeki1_1_56_St1_V4_Tw_Enk_Val0_0_0()
        Dim i As Integer
        For i = 0 To 39
            If ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_active(i) = 1 Then
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_drt(i) += 1

                If i >= 0 And i <= 9 Then
                    If ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_drt(i) <= 200 Then ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dr(i) += 0.013962634015954637
                    If ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_drt(i) >= 201 Then ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_drt(i) = 0
                End If
                If i >= 10 And i <= 19 Then
                    If ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_drt(i) <= 200 Then ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dr(i) += 0.013962634015954637
                    If ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_drt(i) >= 201 Then ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_drt(i) = 0
                End If
                If i >= 20 And i <= 29 Then
                    If ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_drt(i) <= 200 Then ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dr(i) -= 0.013962634015954637
                    If ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_drt(i) >= 201 Then ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_drt(i) = 0
                End If
                If i >= 30 And i <= 39 Then
                    If ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_drt(i) <= 200 Then ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dr(i) -= 0.013962634015954637
                    If ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_drt(i) >= 201 Then ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_drt(i) = 0
                End If
                ' Same CInt-rounded step as the V2 pools. Both speed components stay at 8 until
                ' the slot is parked.
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_x(i) += CInt(ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dx(i) * Math.Cos(ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dr(i)))
                ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_y(i) += CInt(ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dy(i) * Math.Sin(ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dr(i)))
                ' Same 60-pixel margin and parking as the V2 pools, which frees the slot for the
                ' next launch of its index.
                If ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_x(i) <= -60 Or ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_x(i) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_y(i) <= -60 Or ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_y(i) >= m_Screen_Height + 60 Then
                    ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_x(i) = m_Screen_Width + 2550
                    ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_y(i) = CInt((m_Screen_Height - 10) / 2)
                    ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dx(i) = 0
                    ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dy(i) = 0
                    ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_active(i) = 0
                End If
                ' Same 10 by 40 hit box, offset (20, 30) from ch_Jiki1_1_Px and ch_Jiki1_1_Py, as
                ' in the V2 pools.
                If ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_x(i) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_x(i) + 5 <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_y(i) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next
    End Sub

End Class
