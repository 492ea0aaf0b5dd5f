' Spawns, steers and retires two groups of twenty homing shots that leave from either side of
' enemy 56 while m_Back_No is 3, and resets a third group of sixty slots. Each group keeps its
' state in parallel per-slot arrays (x, y, dx, dy, dr, drt, active and others) shared across the
' partial Form1 class. Each frame, Set advances a shared counter and calls Put_Ptn, which launches
' one left/right pair through Put into inactive slots. Move then turns each active shot by its
' phase timer, steps it, parks it once it leaves the field, and flags the player when it touches
' the player's hit box.
Option Strict Off
Option Explicit On


Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Launch clock for the Val2 group. Set raises it by one per call while m_Back_No is 3, and it
    ''' returns to 0 once it reaches 180, so Put_Ptn sees the values 1 to 180 in each cycle.
    ''' </summary>
    Public ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_cnt As Integer
    ''' <summary>
    ''' Launch clock for the Val3 group. InitTeki1_1_56_St3_V2_Bw_Enk_Val3_0_0 clears it, and it
    ''' cycles through 1 to 180 the same way as the Val2 clock.
    ''' </summary>
    Public ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_cnt As Integer
    ''' <summary>
    ''' Counter for the sixty-slot V6 group; in this file it is only cleared, by
    ''' InitTeki1_1_56_St3_V6_Tw_Enk_Val0_0_0.
    ''' </summary>
    Public ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_cnt As Integer

    ''' <summary>
    ''' Arms slot Kazu1 only if it is idle, so a repeat call on a shot still in flight changes
    ''' nothing. Slots 0 to 9 start left of enemy 56 and slots 10 to 19 start right of it; any other
    ''' index gets only the reset and activation steps at the end.
    ''' </summary>
    Public Sub PutTeki1_1_56_St3_V2_Bw_Enk_Val2_0_0(ByVal Kazu1 As Integer)
        If (ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_active(Kazu1) = 0) Then
            If (0 <= Kazu1 And Kazu1 <= 9) Then
                ' The left start is Px - 40 minus a weighted sum of Rt1_2..Rt1_4, and the right
                ' start is Px + 60 plus that sum, mirrored about Px + 10. For example, with Px(56)
                ' = 300, Rt1_2 = 10 and the rest 0, the left shot starts at 252 and the right one
                ' at 368.
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_x(Kazu1) = CInt(ch_Teki1_1_Px(56) - 35 - 50 - (0.8 * ch_Teki1_1_Rt1_2(56)) - (3.3 * ch_Teki1_1_Rt1_3(56)) - (5.8 * ch_Teki1_1_Rt1_4(56)) + 45)
                ' Both sides start at the same height, Py(56) - 107.
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 22 - 28 - 37 - 10
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dx(Kazu1) = 8
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dy(Kazu1) = 8
                ' The sine of 3π/2 is -1 and the cosine rounds to 0, so Move first shifts y by -8
                ' per frame with no change in x.
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dr(Kazu1) = 3 * PI / 2 ' 下向き
            End If
            If (10 <= Kazu1 And Kazu1 <= 19) Then
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_x(Kazu1) = CInt(ch_Teki1_1_Px(56) - 35 + 50 + (0.8 * ch_Teki1_1_Rt1_2(56)) + (3.3 * ch_Teki1_1_Rt1_3(56)) + (5.8 * ch_Teki1_1_Rt1_4(56)) + 45)
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 22 - 28 - 37 - 10
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dx(Kazu1) = 8
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dy(Kazu1) = 8
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dr(Kazu1) = 3 * PI / 2 ' 下向き
            End If
            ' Restarting drt at 0 makes Move run the straight phase again from its first frame,
            ' even for a slot that was parked in the middle of a turn.
            ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_drt(Kazu1) = 0
            ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_active(Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Pair ie1 fires when the clock equals 10 + 10·ie1, so pairs 0 to 9 leave at counts 10, 20, …
    ''' 100, followed by a gap until the clock wraps at 180.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0(ByVal ie1 As Integer)
        If (ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_cnt = (10 + (10 * ie1))) Then
            PutTeki1_1_56_St3_V2_Bw_Enk_Val2_0_0(ie1)
            PutTeki1_1_56_St3_V2_Bw_Enk_Val2_0_0(10 + ie1)
        End If
    End Sub

    Public Sub SetTeki1_1_56_St3_V2_Bw_Enk_Val2_0_0()
        ' Outside m_Back_No 3 the clock freezes, so launches resume from the same count when that
        ' background returns.
        If (m_Back_No = 3) Then
            ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_cnt += 1
            Dim ie1 As Integer
            For ie1 = 0 To 9
                Put_Ptn_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0(ie1)
            Next
            ' Resetting at 180 rather than 179 means the first call after the wrap sees count 1,
            ' so each cycle spans 180 calls.
            If (ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_cnt >= 180) Then
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_cnt = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Steers and moves every active slot of the Val2 group once per call. Its phase timer drt
    ''' splits the path into a straight start, a fast half turn and a slow curl, then starts over.
    ''' </summary>
    Public Sub MoveTeki1_1_56_St3_V2_Bw_Enk_Val2_0_0()
        ' 敵キャラクタの移動

        Dim Kazu1 As Integer

        For Kazu1 = 0 To 19
            If (ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_active(Kazu1) = 1) Then
                ' drt counts frames since launch. Frames 1 to 8 hold the launch heading, 9 to 38
                ' turn fast, 39 to 200 turn slowly, and 201 restarts the cycle.
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_drt(Kazu1) += 1
                '===================================================
                If (0 <= Kazu1 And Kazu1 <= 9) Then
                    If (1 <= ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_drt(Kazu1) And ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_drt(Kazu1) <= 8) Then ' 下向き
                        ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dr(Kazu1) = 3 * PI / 2
                    End If
                    If (9 <= ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_drt(Kazu1) And ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_drt(Kazu1) <= 38) Then
                        ' π/30 (6°) per frame over 30 frames adds up to a turn of π, taking dr
                        ' from 3π/2 to about π/2.
                        ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dr(Kazu1) -= 0.1 * PI / 3
                    End If
                    If (39 <= ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_drt(Kazu1) And ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_drt(Kazu1) <= 200) Then
                        ' One degree per frame for 162 frames adds another 162° of turn in the
                        ' same direction.
                        ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dr(Kazu1) -= 1 * PI / 180
                    End If
                    If (201 <= ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_drt(Kazu1)) Then
                        ' On this frame dr is left as it is, and on the next frame drt becomes 1,
                        ' which snaps the heading back to 3π/2.
                        ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_drt(Kazu1) = 0
                    End If
                End If
                If (10 <= Kazu1 And Kazu1 <= 19) Then
                    If (1 <= ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_drt(Kazu1) And ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_drt(Kazu1) <= 8) Then ' 下向き
                        ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dr(Kazu1) = 3 * PI / 2
                    End If
                    If (9 <= ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_drt(Kazu1) And ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_drt(Kazu1) <= 38) Then
                        ' The right-hand slots add where the left ones subtract, so the two shots
                        ' of a pair curve as mirror images.
                        ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dr(Kazu1) += 0.1 * PI / 3
                    End If
                    If (39 <= ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_drt(Kazu1) And ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_drt(Kazu1) <= 200) Then
                        ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dr(Kazu1) += 1 * PI / 180
                    End If
                    If (201 <= ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_drt(Kazu1)) Then
                        ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_drt(Kazu1) = 0
                    End If
                End If
                '===================================================
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_x(Kazu1) += CInt(ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dx(Kazu1) * Cos(ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dr(Kazu1)))
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_y(Kazu1) += CInt(ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dy(Kazu1) * Sin(ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dr(Kazu1)))
                ' Leaving the band from -60 to m_Screen_Width + 60 in x, or -160 to m_Screen_Height + 60 in y, parks
                ' the bullet far right of the field. This frees its slot for a later Put call.
                If (ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_x(Kazu1) <= -60 Or ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_x(Kazu1) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_y(Kazu1) <= -160 Or ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_y(Kazu1) >= m_Screen_Height + 60) Then
                    ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_x(Kazu1) = m_Screen_Width + 2550
                    ' CInt rounds halves to even, so an odd m_Screen_Height - 10 gives the even neighbour;
                    ' 475 / 2 = 237.5 becomes 238.
                    ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_y(Kazu1) = CInt((m_Screen_Height - 10) / 2)
                    ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dx(Kazu1) = 0
                    ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dy(Kazu1) = 0
                    ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_active(Kazu1) = 0
                End If
                ' The hit test samples the point (x + 5, y + 5) against a box from Px + 20 to Px +
                ' 30 and from Py + 30 to Py + 70 around the player. With the player at (100, 200),
                ' x must lie in 115..125 and y in 225..265.
                If (ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_x(Kazu1) > 0) Then
                    ' The test runs while the player is active or not yet hit. Once BonBon is 1
                    ' and Active is not 1, shots pass through.
                    If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                        If (ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_x(Kazu1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_x(Kazu1) + 5 <= ch_Jiki1_1_Px + 30) Then
                            If (ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_y(Kazu1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_y(Kazu1) + 5 <= ch_Jiki1_1_Py + 70) Then
                                ' A hit only raises the player's flag; the shot keeps flying and
                                ' stays active.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next Kazu1
    End Sub

    ''' <summary>
    ''' Returns all twenty Val3 slots to the parked, idle state and restarts their launch clock, so
    ''' the first pair leaves ten Set calls after this.
    ''' </summary>
    Public Sub InitTeki1_1_56_St3_V2_Bw_Enk_Val3_0_0()
        Dim Kazu1 As Integer
        For Kazu1 = 0 To 19
            ' The parked position is far to the right of the field, and dx and dy are zero, so the
            ' slot holds still until Put rearms it.
            ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_x(Kazu1) = m_Screen_Width + 2550
            ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_y(Kazu1) = CInt((m_Screen_Height - 10) / 2)
            ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dx(Kazu1) = 0
            ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dy(Kazu1) = 0
            ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dr(Kazu1) = 0
            ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_drt(Kazu1) = 0
            ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_active(Kazu1) = 0
        Next Kazu1
        ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_cnt = 0
    End Sub

    Public Sub PutTeki1_1_56_St3_V2_Bw_Enk_Val3_0_0(ByVal Kazu1 As Integer)
        If (ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_active(Kazu1) = 0) Then
            If (0 <= Kazu1 And Kazu1 <= 9) Then
                ' This has the same mirrored layout as the Val2 group, but with an extra Rt1_5
                ' term and a different base: the left start is Px - 30 minus the sum and the right
                ' start is Px + 50 plus it. For example, with Px(56) = 300, Rt1_5 = 10 and the
                ' rest 0, the shots start at 203 and 417.
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_x(Kazu1) = CInt(ch_Teki1_1_Px(56) - 25 - 40 - (0.8 * ch_Teki1_1_Rt1_2(56)) - (3.3 * ch_Teki1_1_Rt1_3(56)) - (5.8 * ch_Teki1_1_Rt1_4(56)) - (6.7 * ch_Teki1_1_Rt1_5(56)) + 35)
                ' Val3 shots start 70 pixels higher than Val2 shots, at Py(56) - 177.
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 22 - 28 - 37 - 70 - 10
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dx(Kazu1) = 8
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dy(Kazu1) = 8
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dr(Kazu1) = 3 * PI / 2 ' 下向き
            End If
            If (10 <= Kazu1 And Kazu1 <= 19) Then
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_x(Kazu1) = CInt(ch_Teki1_1_Px(56) - 25 + 40 + (0.8 * ch_Teki1_1_Rt1_2(56)) + (3.3 * ch_Teki1_1_Rt1_3(56)) + (5.8 * ch_Teki1_1_Rt1_4(56)) + (6.7 * ch_Teki1_1_Rt1_5(56)) + 35)
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 10 - 22 - 28 - 37 - 70 - 10
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dx(Kazu1) = 8
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dy(Kazu1) = 8
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dr(Kazu1) = 3 * PI / 2 ' 下向き
            End If
            ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_drt(Kazu1) = 0
            ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_active(Kazu1) = 1
        End If
    End Sub

    Public Sub Put_Ptn_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0(ByVal ie1 As Integer)
        ' The launch counts 10 to 100 match the Val2 schedule, so if both clocks are started
        ' together, both groups fire their pairs on the same frames.
        If (ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_cnt = (10 + (10 * ie1))) Then
            PutTeki1_1_56_St3_V2_Bw_Enk_Val3_0_0(ie1)
            PutTeki1_1_56_St3_V2_Bw_Enk_Val3_0_0(10 + ie1)
        End If
    End Sub

    Public Sub SetTeki1_1_56_St3_V2_Bw_Enk_Val3_0_0()
        If (m_Back_No = 3) Then
            ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_cnt += 1
            Dim ie1 As Integer
            For ie1 = 0 To 9
                Put_Ptn_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0(ie1)
            Next
            If (ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_cnt >= 180) Then
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_cnt = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' This uses the same phase timings, turn rates, exit band and hit box as the Val2 mover,
    ''' applied to the Val3 arrays.
    ''' </summary>
    Public Sub MoveTeki1_1_56_St3_V2_Bw_Enk_Val3_0_0()
        ' 敵キャラクタの移動

        Dim Kazu1 As Integer

        For Kazu1 = 0 To 19
            If (ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_active(Kazu1) = 1) Then
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_drt(Kazu1) += 1
                '===================================================
                If (0 <= Kazu1 And Kazu1 <= 9) Then
                    If (1 <= ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_drt(Kazu1) And ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_drt(Kazu1) <= 8) Then ' 下向き
                        ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dr(Kazu1) = 3 * PI / 2
                    End If
                    If (9 <= ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_drt(Kazu1) And ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_drt(Kazu1) <= 38) Then
                        ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dr(Kazu1) -= 0.1 * PI / 3
                    End If
                    If (39 <= ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_drt(Kazu1) And ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_drt(Kazu1) <= 200) Then
                        ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dr(Kazu1) -= 1 * PI / 180
                    End If
                    If (201 <= ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_drt(Kazu1)) Then
                        ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_drt(Kazu1) = 0
                    End If
                End If
                If (10 <= Kazu1 And Kazu1 <= 19) Then
                    If (1 <= ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_drt(Kazu1) And ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_drt(Kazu1) <= 8) Then ' 下向き
                        ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dr(Kazu1) = 3 * PI / 2
                    End If
                    If (9 <= ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_drt(Kazu1) And ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_drt(Kazu1) <= 38) Then
                        ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dr(Kazu1) += 0.1 * PI / 3
                    End If
                    If (39 <= ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_drt(Kazu1) And ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_drt(Kazu1) <= 200) Then
                        ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dr(Kazu1) += 1 * PI / 180
                    End If
                    If (201 <= ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_drt(Kazu1)) Then
                        ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_drt(Kazu1) = 0
                    End If
                End If
                '===================================================
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_x(Kazu1) += CInt(ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dx(Kazu1) * Cos(ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dr(Kazu1)))
                ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_y(Kazu1) += CInt(ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dy(Kazu1) * Sin(ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dr(Kazu1)))
                ' Slots that leave the band are parked and marked idle, which makes them available
                ' to Put again.
                If (ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_x(Kazu1) <= -60 Or ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_x(Kazu1) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_y(Kazu1) <= -160 Or ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_y(Kazu1) >= m_Screen_Height + 60) Then
                    ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_x(Kazu1) = m_Screen_Width + 2550
                    ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_y(Kazu1) = CInt((m_Screen_Height - 10) / 2)
                    ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dx(Kazu1) = 0
                    ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dy(Kazu1) = 0
                    ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_active(Kazu1) = 0
                End If
                If (ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_x(Kazu1) > 0) Then
                    If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                        If (ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_x(Kazu1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_x(Kazu1) + 5 <= ch_Jiki1_1_Px + 30) Then
                            If (ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_y(Kazu1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_y(Kazu1) + 5 <= ch_Jiki1_1_Py + 70) Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next Kazu1
    End Sub

    ''' <summary>
    ''' Clears the sixty slots of the V6 group to the same parked, idle state used by the other
    ''' groups.
    ''' </summary>
    Public Sub InitTeki1_1_56_St3_V6_Tw_Enk_Val0_0_0()
        Dim Kazu1 As Integer

        For Kazu1 = 0 To 59
            ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_x(Kazu1) = m_Screen_Width + 2550
            ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_y(Kazu1) = CInt((m_Screen_Height - 10) / 2)
            ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dx(Kazu1) = 0
            ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dy(Kazu1) = 0
            ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(Kazu1) = 0
            ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_active(Kazu1) = 0
        Next Kazu1
        ' Restarting this counter at 0 puts the V6 group's schedule back at its start.
        ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_cnt = 0
    End Sub


End Class
