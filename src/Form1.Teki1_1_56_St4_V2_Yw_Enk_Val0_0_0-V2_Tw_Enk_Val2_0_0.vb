' Spawns, moves and hit-tests curving bullets fired from the enemy at index 56 of the ch_Teki1_1
' arrays, in families of 20 slots each. Slots 0-9 and 10-19 form mirrored halves: a pair is
' launched together and then turns in opposite directions. Per frame, each Tw family's Set
' advances its counter while m_Back_No = 4 and calls Put_Ptn, which calls Put to launch a pair at
' fixed counts. Each Move steps active slots, parks any slot that leaves the screen margin, and
' sets ch_Jiki1_1_BonBon when a bullet enters the player's hit box. Init parks every slot of a
' family and zeroes its counter, returning it to idle.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Spawn-schedule counter for the Val0 family. Set increments it, Put_Ptn compares it with 10,
    ''' 20 … 100, Set wraps it to 0 at 180, and Init zeroes it.
    ''' </summary>
    Public ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_cnt As Integer
    ''' <summary>
    ''' Spawn-schedule counter for the Val1 family, kept by that family's Init and Set in the same
    ''' way.
    ''' </summary>
    Public ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_cnt As Integer
    ''' <summary>
    ''' Spawn-schedule counter for the Val2 family, kept by that family's Init and Set in the same
    ''' way.
    ''' </summary>
    Public ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_cnt As Integer

#Region "Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0"
    ''' <summary>
    ''' For each active slot, this advances the turn timer, turns the heading, steps the position,
    ''' parks the slot if it is past the margin, and then runs the hit test. Inactive slots are
    ''' skipped entirely.
    ''' </summary>
    Public Sub MoveTeki1_1_56_St4_V2_Yw_Enk_Val0_0_0()

        For i1 As Integer = 0 To 19
            If ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_active(i1) = 1 Then

                ' drt is incremented before the range checks, so a freshly reset timer sees 1 on
                ' its first frame.
                ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_drt(i1) += 1

                If i1 >= 0 And i1 <= 9 Then
                    ' Slots 0-9 turn 3° per frame for timer values 1..20 (60° in total), then 1°
                    ' per frame for 21..300 (280°), giving 340° per cycle. At 301 no range
                    ' matches, so the heading holds for that frame. The reset to 0 then restarts
                    ' the 3° phase on the next frame, making one cycle 301 frames.
                    If ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_drt(i1) >= 1 And ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_drt(i1) <= 20 Then
                        ' Degrees are converted to radians here because Math.Cos and Math.Sin take
                        ' radians.
                        ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dr(i1) -= 3 * Math.PI / 180
                    End If
                    If ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_drt(i1) >= 21 And ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_drt(i1) <= 300 Then
                        ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dr(i1) -= 1 * Math.PI / 180
                    End If
                    If ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_drt(i1) >= 301 Then

                        ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_drt(i1) = 0
                    End If
                End If
                If i1 >= 10 And i1 <= 19 Then
                    ' Slots 10-19 use the same timing with the sign reversed, so they turn by the
                    ' mirror-image amounts.
                    If ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_drt(i1) >= 1 And ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_drt(i1) <= 20 Then
                        ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dr(i1) += 3 * Math.PI / 180
                    End If
                    If ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_drt(i1) >= 21 And ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_drt(i1) <= 300 Then
                        ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dr(i1) += 1 * Math.PI / 180
                    End If
                    If ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_drt(i1) >= 301 Then

                        ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_drt(i1) = 0
                    End If
                End If

                ' Each axis moves by its own speed times the cosine or sine of the heading,
                ' rounded by CInt (which rounds halves to even) before it is added. Example: with
                ' a speed of 8 and a heading of 93°, 8 × cos 93° ≈ −0.42, which rounds to 0, so x
                ' does not move that frame. Any component under 0.5 in magnitude is lost each
                ' frame.
                ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_x(i1) += CInt(ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dx(i1) * Math.Cos(ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dr(i1)))
                ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_y(i1) += CInt(ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dy(i1) * Math.Sin(ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dr(i1)))

                ' The limits leave a 60 px margin outside 0..m_Screen_Width and 0..m_Screen_Height; a bullet is retired
                ' only beyond that margin.
                If ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_x(i1) <= -60 Or ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_x(i1) >= m_Screen_Width + 60 Or _
                ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_y(i1) <= -60 Or ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_y(i1) >= m_Screen_Height + 60 Then
                    ' The parked x of m_Screen_Width + 2550 lies far past the m_Screen_Width + 60 limit, and the
                    ' speeds are zeroed so a parked slot does not drift.
                    ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_x(i1) = m_Screen_Width + 50 * 51
                    ' The vertical park point is mid-screen. The "/" operator is floating
                    ' division, and the result is converted implicitly, which Option Strict Off
                    ' permits.
                    ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_y(i1) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dx(i1) = 0
                    ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dy(i1) = 0
                    ' Clearing active stops Move from updating this slot on later frames.
                    ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_active(i1) = 0
                End If

                ' The hit test runs only while x is positive, and only if ch_Jiki1_1_Active = 1 or
                ' ch_Jiki1_1_BonBon = 0. The point (x+5, y+5) must lie inside a 10-wide by 40-tall
                ' box, from Px+20 to Px+30 and from Py+30 to Py+70, with edges included. Example:
                ' with ch_Jiki1_1_Px = 100, an x from 115 to 125 passes the horizontal check.
                If ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_x(i1) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If (ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_x(i1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_x(i1) + 5 <= ch_Jiki1_1_Px + 30) Then
                            If (ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_y(i1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_y(i1) + 5 <= ch_Jiki1_1_Py + 70) Then
                                ' The flag is only ever set to 1 here. Further hits in the same
                                ' frame leave it at 1.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If

            End If
        Next

    End Sub
#End Region

#Region "Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0"
    ''' <summary>
    ''' Parks all 20 slots and zeroes their speeds, heading, timers and flags. It also resets the
    ''' spawn counter, so the next Set call starts the schedule at 1.
    ''' </summary>
    Public Sub InitTeki1_1_56_St4_V2_Tw_Enk_Val0_0_0()
        For i1 As Integer = 0 To 19
            ' The parked x of m_Screen_Width + 2550 lies past the m_Screen_Width + 60 retirement
            ' limit used by Move.
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_x(i1) = m_Screen_Width + 50 * 51
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_y(i1) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_dx(i1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_dy(i1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_dr(i1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_drt(i1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_acnt(i1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_bonbon(i1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_bonbon_cnt(i1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_active(i1) = 0
        Next
        ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_cnt = 0
    End Sub

    ''' <summary>
    ''' Launches one slot, but only if it is inactive. A bullet still in flight is never restarted,
    ''' so that scheduled launch is simply skipped.
    ''' </summary>
    Public Sub PutTeki1_1_56_St4_V2_Tw_Enk_Val0_0_0(ByVal Kazu1 As Integer)

        If ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_active(Kazu1) = 0 Then

            If Kazu1 >= 0 And Kazu1 <= 9 Then
                ' Slots 0-9 start at Px(56) + 2 (−25 + 35 − 8) and slots 10-19 at Px(56) + 18.
                ' Each pair is 16 px apart, centred on Px(56) + 10, and both start at Py(56) +
                ' 128.
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 25 + 35.0 - 2 * 4
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 50 + 78 + 100

                ' The speed is 8 on each axis with a heading of 90°. Here cos is about 6e-17, so 8
                ' × cos rounds to 0 while 8 × sin = 8, and the first Move step is +8 in y only.
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_dx(Kazu1) = 2 * 4
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_dy(Kazu1) = 2 * 4
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_dr(Kazu1) = 90 * Math.PI / 180
            End If
            If Kazu1 >= 10 And Kazu1 <= 19 Then
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 25 + 35.0 + 2 * 4
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 50 + 78 + 100

                ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_dx(Kazu1) = 2 * 4
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_dy(Kazu1) = 2 * 4
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_dr(Kazu1) = 90 * Math.PI / 180
            End If

            ' Resetting drt to 0 makes the first Move frame begin the turn phase at timer value 1.
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_active(Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Pattern index ie1 fires when the counter equals 10 + 10 × ie1, so ie1 = 0 fires at 10 and
    ''' ie1 = 9 at 100. Each firing launches slot ie1 and its mirror slot 10 + ie1.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0(ByVal ie1 As Integer)

        If ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_cnt = 10 + 10 * ie1 Then
            PutTeki1_1_56_St4_V2_Tw_Enk_Val0_0_0(ie1)
            PutTeki1_1_56_St4_V2_Tw_Enk_Val0_0_0(10 + ie1)
        End If

    End Sub

    ''' <summary>
    ''' Acts only while m_Back_No = 4. The counter is incremented before the patterns are checked,
    ''' so it runs from 1 to 180 before wrapping to 0. In each 180-call cycle, pairs launch at
    ''' counts 10, 20 … 100, followed by 80 calls with no launches. While m_Back_No differs from 4
    ''' the counter holds its value, so the schedule resumes from where it paused.
    ''' </summary>
    Public Sub SetTeki1_1_56_St4_V2_Tw_Enk_Val0_0_0()
        If m_Back_No = 4 Then
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_cnt += 1
            For i1 As Integer = 0 To 9
                Put_Ptn_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0(i1)
            Next
            ' 60 × 3 = 180 calls per cycle.
            If ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_cnt >= 60 * 3 Then
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_cnt = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same step, park and hit pipeline as the Yw Move, but with a single turn phase.
    ''' </summary>
    Public Sub MoveTeki1_1_56_St4_V2_Tw_Enk_Val0_0_0()

        For i1 As Integer = 0 To 19
            If ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_active(i1) = 1 Then

                ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_drt(i1) += 1

                If i1 >= 0 And i1 <= 9 Then
                    ' Slots 0-9 turn +1.5° per frame for timer values 1..200 (300° in total). At
                    ' 201 the heading holds and the timer resets, giving a 201-frame cycle.
                    ' Example: starting from 90°, after 60 frames the heading is 180°, so each
                    ' step is CInt(8 × cos 180°) = −8 in x and 0 in y.
                    If ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_drt(i1) >= 1 And ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_drt(i1) <= 200 Then
                        ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_dr(i1) += 1.5 * Math.PI / 180
                    End If
                    If ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_drt(i1) >= 201 Then

                        ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_drt(i1) = 0
                    End If
                End If
                If i1 >= 10 And i1 <= 19 Then
                    If ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_drt(i1) >= 1 And ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_drt(i1) <= 200 Then
                        ' This is the mirror of the branch above: after 60 frames the heading is
                        ' 0°, so each step is +8 in x.
                        ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_dr(i1) -= 1.5 * Math.PI / 180
                    End If
                    If ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_drt(i1) >= 201 Then

                        ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_drt(i1) = 0
                    End If
                End If

                ' The same CInt rounding applies, so small components vanish each frame.
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_x(i1) += CInt(ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_dx(i1) * Math.Cos(ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_dr(i1)))
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_y(i1) += CInt(ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_dy(i1) * Math.Sin(ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_dr(i1)))

                ' A slot is retired only beyond the 60 px margin. Parking it with active = 0 is
                ' what lets Put launch this slot again.
                If ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_x(i1) <= -60 Or ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_x(i1) >= m_Screen_Width + 60 Or _
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_y(i1) <= -60 Or ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_y(i1) >= m_Screen_Height + 60 Then
                    ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_x(i1) = m_Screen_Width + 50 * 51
                    ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_y(i1) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_dx(i1) = 0
                    ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_dy(i1) = 0
                    ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_active(i1) = 0
                End If

                ' Uses the same player hit box and gating as the Yw Move.
                If ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_x(i1) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_x(i1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_x(i1) + 5 <= ch_Jiki1_1_Px + 30) Then
                            If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_y(i1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_y(i1) + 5 <= ch_Jiki1_1_Py + 70) Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If

            End If
        Next

    End Sub
#End Region

#Region "Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0"
    ''' <summary>
    ''' Parks every Val1 slot and zeroes its state and its spawn counter, exactly as the Val0 Init
    ''' does.
    ''' </summary>
    Public Sub InitTeki1_1_56_St4_V2_Tw_Enk_Val1_0_0()
        For i1 As Integer = 0 To 19
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_x(i1) = m_Screen_Width + 50 * 51
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_y(i1) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_dx(i1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_dy(i1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_dr(i1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_drt(i1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_acnt(i1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_bonbon(i1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_bonbon_cnt(i1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_active(i1) = 0
        Next
        ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_cnt = 0
    End Sub

    ''' <summary>
    ''' Follows the same launch rules as the Val0 Put; only the spawn point differs.
    ''' </summary>
    Public Sub PutTeki1_1_56_St4_V2_Tw_Enk_Val1_0_0(ByVal Kazu1 As Integer)

        If ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_active(Kazu1) = 0 Then

            If Kazu1 >= 0 And Kazu1 <= 9 Then
                ' Slots 0-9 start at x = Px(56) − 50 + 60 − 42 = Px(56) − 32, and slots 10-19 at
                ' Px(56) + 52. That is 84 px apart, centred on Px(56) + 10, with y = Py(56) + 52.
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 50 + 3.0 * 20 - 3.5 * 12
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 50 + 102

                ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_dx(Kazu1) = 2 * 4
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_dy(Kazu1) = 2 * 4
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_dr(Kazu1) = 90 * Math.PI / 180
            End If
            If Kazu1 >= 10 And Kazu1 <= 19 Then
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 50 + 3.0 * 20 + 3.5 * 12
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 50 + 102

                ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_dx(Kazu1) = 2 * 4
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_dy(Kazu1) = 2 * 4
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_dr(Kazu1) = 90 * Math.PI / 180
            End If

            ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_drt(Kazu1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_active(Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Uses the same count-based schedule as Val0: pairs at counts 10 through 100.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0(ByVal ie1 As Integer)

        If ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_cnt = 10 + 10 * ie1 Then
            PutTeki1_1_56_St4_V2_Tw_Enk_Val1_0_0(ie1)
            PutTeki1_1_56_St4_V2_Tw_Enk_Val1_0_0(10 + ie1)
        End If

    End Sub

    ''' <summary>
    ''' Has the same m_Back_No = 4 gate and 180-call cycle as Val0, but its own counter, so each
    ''' family's schedule advances independently.
    ''' </summary>
    Public Sub SetTeki1_1_56_St4_V2_Tw_Enk_Val1_0_0()
        If m_Back_No = 4 Then
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_cnt += 1
            For i1 As Integer = 0 To 9
                Put_Ptn_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0(i1)
            Next
            If ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_cnt >= 60 * 3 Then
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_cnt = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like the Val0 Move but turns at 1.6° per frame.
    ''' </summary>
    Public Sub MoveTeki1_1_56_St4_V2_Tw_Enk_Val1_0_0()

        For i1 As Integer = 0 To 19
            If ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_active(i1) = 1 Then

                ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_drt(i1) += 1

                If i1 >= 0 And i1 <= 9 Then
                    ' 200 × 1.6 = 320° per 201-frame cycle. From 90°, the heading reaches about
                    ' 180° after 56 frames (56 × 1.6 = 89.6°).
                    If ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_drt(i1) >= 1 And ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_drt(i1) <= 200 Then
                        ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_dr(i1) += 1.6 * Math.PI / 180
                    End If
                    If ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_drt(i1) >= 201 Then

                        ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_drt(i1) = 0
                    End If
                End If
                If i1 >= 10 And i1 <= 19 Then
                    If ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_drt(i1) >= 1 And ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_drt(i1) <= 200 Then
                        ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_dr(i1) -= 1.6 * Math.PI / 180
                    End If
                    If ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_drt(i1) >= 201 Then

                        ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_drt(i1) = 0
                    End If
                End If

                ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_x(i1) += CInt(ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_dx(i1) * Math.Cos(ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_dr(i1)))
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_y(i1) += CInt(ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_dy(i1) * Math.Sin(ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_dr(i1)))

                ' Retires the slot beyond the 60 px margin and parks it, freeing it for Put.
                If ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_x(i1) <= -60 Or ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_x(i1) >= m_Screen_Width + 60 Or _
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_y(i1) <= -60 Or ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_y(i1) >= m_Screen_Height + 60 Then
                    ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_x(i1) = m_Screen_Width + 50 * 51
                    ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_y(i1) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_dx(i1) = 0
                    ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_dy(i1) = 0
                    ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_active(i1) = 0
                End If

                ' Uses the same player hit box and gating as the other Move routines.
                If ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_x(i1) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_x(i1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_x(i1) + 5 <= ch_Jiki1_1_Px + 30) Then
                            If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_y(i1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_y(i1) + 5 <= ch_Jiki1_1_Py + 70) Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If

            End If
        Next

    End Sub
#End Region

#Region "Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0"
    ''' <summary>
    ''' Parks every Val2 slot and zeroes its state and its spawn counter, as the other Init routines
    ''' do.
    ''' </summary>
    Public Sub InitTeki1_1_56_St4_V2_Tw_Enk_Val2_0_0()
        For i1 As Integer = 0 To 19
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_x(i1) = m_Screen_Width + 50 * 51
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_y(i1) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_dx(i1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_dy(i1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_dr(i1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_drt(i1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_acnt(i1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_bonbon(i1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_bonbon_cnt(i1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_active(i1) = 0
        Next
        ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_cnt = 0
    End Sub

    ''' <summary>
    ''' Follows the same launch rules as the other Put routines; the spawn x also depends on three
    ''' per-enemy values.
    ''' </summary>
    Public Sub PutTeki1_1_56_St4_V2_Tw_Enk_Val2_0_0(ByVal Kazu1 As Integer)

        If ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_active(Kazu1) = 0 Then

            If Kazu1 >= 0 And Kazu1 <= 9 Then
                ' With S = 2.5 × Rt1_2(56) + 3.9 × Rt1_3(56) + 3 × Rt1_4(56), slots 0-9 start at
                ' Px(56) − 60 − S and slots 10-19 at Px(56) + 80 + S. The pair stays centred on
                ' Px(56) + 10 and spreads wider as S grows; with S = 0 they start at Px − 60 and
                ' Px + 80.
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 55 - 35 * 2 - 2.5 * ch_Teki1_1_Rt1_2(56) - 3.9 * ch_Teki1_1_Rt1_3(56) - 1 * 3 * ch_Teki1_1_Rt1_4(56) + 65
                ' −50 − 49 − 48 + 307 = +160, so both halves start at Py(56) + 160.
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 50 - 49 - 48 + 307

                ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_dx(Kazu1) = 2 * 4
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_dy(Kazu1) = 2 * 4
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_dr(Kazu1) = 90 * Math.PI / 180
            End If
            If Kazu1 >= 10 And Kazu1 <= 19 Then
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 55 + 35 * 2 + 2.5 * ch_Teki1_1_Rt1_2(56) + 3.9 * ch_Teki1_1_Rt1_3(56) + 1 * 3 * ch_Teki1_1_Rt1_4(56) + 65
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 50 - 49 - 48 + 307

                ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_dx(Kazu1) = 2 * 4
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_dy(Kazu1) = 2 * 4
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_dr(Kazu1) = 90 * Math.PI / 180
            End If

            ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_drt(Kazu1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_active(Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Uses the same schedule as the other families: the pair ie1 and 10 + ie1 at count 10 + 10 ×
    ''' ie1.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0(ByVal ie1 As Integer)

        If ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_cnt = 10 + 10 * ie1 Then
            PutTeki1_1_56_St4_V2_Tw_Enk_Val2_0_0(ie1)
            PutTeki1_1_56_St4_V2_Tw_Enk_Val2_0_0(10 + ie1)
        End If

    End Sub

    ''' <summary>
    ''' Has the same m_Back_No = 4 gate and 180-call wrap, driving the Val2 counter.
    ''' </summary>
    Public Sub SetTeki1_1_56_St4_V2_Tw_Enk_Val2_0_0()
        If m_Back_No = 4 Then
            ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_cnt += 1
            For i1 As Integer = 0 To 9
                Put_Ptn_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0(i1)
            Next
            If ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_cnt >= 60 * 3 Then
                ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_cnt = 0
            End If
        End If
    End Sub
#End Region

End Class
