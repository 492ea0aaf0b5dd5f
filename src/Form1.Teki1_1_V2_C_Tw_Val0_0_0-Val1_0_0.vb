' Drives a group of moving objects kept in per-index, per-slot arrays shared through Form1.
' SetTeki1_1_V2_C_Tw_Val0_0_0 raises a per-index counter and, through
' Put_Ptn_Teki1_1_V2_C_Tw_Val0_0_0, hands slot pairs (n, n + 10) to PutTeki1_1_V2_C_Tw_Val0_0_0 at
' fixed counter values. MoveTeki1_1_V2_C_Tw_Val0_0_0 then steps each active slot: it turns its
' heading dr one way for slots 0–9 and the other way for slots 10–19, depending on m_Back_No and
' the index, and moves x and y along that heading. It also parks slots that leave the screen and
' tests them against a box around ch_Jiki1_1_Px, ch_Jiki1_1_Py. InitTeki1_1_V2_C_Tw_Val1_0_0
' clears the matching Val1_0_0 arrays to the parked state.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	
''' <summary>
''' Fires pattern step ie1 only on the call where the index's counter equals 5 + 5 * ie1. It then
''' places slot ie1 and slot ie1 + 10, one from each half that MoveTeki1_1_V2_C_Tw_Val0_0_0 turns in
''' opposite directions. With ie1 = 3 this matches at count 20 and places slots 3 and 13; because
''' the test is equality, each step fires once per counter cycle.
''' </summary>
Public Sub Put_Ptn_Teki1_1_V2_C_Tw_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
    If ch_Teki1_1_V2_C_Tw_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
        PutTeki1_1_V2_C_Tw_Val0_0_0(Kazu0, ie1)
        PutTeki1_1_V2_C_Tw_Val0_0_0(Kazu0, 10 + ie1)
    End If

End Sub

''' <summary>
''' Advances the per-index counter once per call, but only while m_Back_No is 2 to 5; for any other
''' value nothing changes. Checking ie1 = 0 to 9 means counts 5, 10, ..., 50 each release one slot
''' pair, and counts 51 to 299 release nothing.
''' </summary>
Public Sub SetTeki1_1_V2_C_Tw_Val0_0_0(ByVal Kazu0 As Integer)

    If m_Back_No = 2 Or m_Back_No = 3 Or m_Back_No = 4 Or m_Back_No = 5 Then

        ch_Teki1_1_V2_C_Tw_Val0_0_0_cnt(Kazu0) += 1

        Dim i As Integer
        For i = 0 To 9
            Put_Ptn_Teki1_1_V2_C_Tw_Val0_0_0(Kazu0, i)
        Next i

        ' Both branches wrap at 300, so indexes 54 and 55 follow the same cycle as the rest. The
        ' reset runs after the pattern check: a counter reaching 300 becomes 0, the next call
        ' raises it to 1, and the first pair of the new cycle comes on the fifth call after the
        ' reset.
        If Kazu0 = 54 Or Kazu0 = 55 Then
            If ch_Teki1_1_V2_C_Tw_Val0_0_0_cnt(Kazu0) >= 300 Then
                ch_Teki1_1_V2_C_Tw_Val0_0_0_cnt(Kazu0) = 0
            End If
        Else
            If ch_Teki1_1_V2_C_Tw_Val0_0_0_cnt(Kazu0) >= 300 Then
                ch_Teki1_1_V2_C_Tw_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End If


End Sub

''' <summary>
''' Per-frame update for each slot 0–19 of each index 0 to ch_Teki1_1_MAX. Slots whose active flag
''' is not 1 are skipped entirely, hit test included.
''' </summary>
Public Sub MoveTeki1_1_V2_C_Tw_Val0_0_0()
    Dim i As Integer
    Dim ii As Integer
    For i = 0 To ch_Teki1_1_MAX
        For ii = 0 To 19
            If ch_Teki1_1_V2_C_Tw_Val0_0_0_active(i, ii) = 1 Then
                ' drt counts frames in the slot's turning cycle. The turning blocks below act
                ' while it is 1 to 200 and set it to 0 at 201, so that frame adds no turn and the
                ' next frame restarts at 1.
                ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) += 1

                ' And binds tighter than Or, so this applies to index 28 when m_Back_No is 2 or 3,
                ' and to indexes 15–18, 22–25 and 41–45 when m_Back_No is 4.
                If m_Back_No = 2 And i = 28 Or m_Back_No = 3 And i = 28 Or m_Back_No = 4 And ((i >= 15 And i <= 18) Or (i >= 22 And i <= 25) Or (i >= 41 And i <= 45)) Then
                    ' Slots 0–9 add the step to dr and slots 10–19 subtract it, so a pair placed
                    ' together by Put_Ptn curves in mirror image. The 1–10 and 11–200 ranges use
                    ' the same amount, so the turn is steady: 200 frames of 0.005235987755982988
                    ' change dr by about 1.047 radians.
                    If ii >= 0 And ii <= 9 Then
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 1 And ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) <= 10 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i, ii) += 0.005235987755982988
                        End If
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 11 And ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) <= 200 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i, ii) += 0.005235987755982988
                        End If
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 201 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) = 0
                        End If
                    End If
                    If ii >= 10 And ii <= 19 Then
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 1 And ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) <= 10 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i, ii) -= 0.005235987755982988
                        End If
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 11 And ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) <= 200 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i, ii) -= 0.005235987755982988
                        End If
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 201 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) = 0
                        End If
                    End If
                End If
                ' By the same precedence this reads m_Back_No = 3 Or (m_Back_No = 5 And index
                ' 15–18), so with m_Back_No 3 every index turns here. Index 28 then also gets the
                ' block above and turns by the sum of both steps. On the frame drt reaches 201,
                ' the first block has already set it to 0, so this block adds nothing.
                If m_Back_No = 3 Or m_Back_No = 5 And (i >= 15 And i <= 18) Then
                    If ii >= 0 And ii <= 9 Then
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 1 And ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) <= 10 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i, ii) += 0.003490658503988659
                        End If
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 11 And ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) <= 200 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i, ii) += 0.003490658503988659
                        End If
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 201 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) = 0
                        End If
                    End If
                    If ii >= 10 And ii <= 19 Then
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 1 And ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) <= 10 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i, ii) -= 0.003490658503988659
                        End If
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 11 And ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) <= 200 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i, ii) -= 0.003490658503988659
                        End If
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 201 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) = 0
                        End If
                    End If
                End If
                ' Only m_Back_No 5 uses the three blocks below, each with its own step for a
                ' different index range. The ranges don't overlap, so an index gets at most one of
                ' them; indexes 15–18 take the step of the block above instead.
                If m_Back_No = 5 And (i >= 19 And i <= 21) Then
                    If ii >= 0 And ii <= 9 Then
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 1 And ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) <= 10 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i, ii) += 0.020943951023931952
                        End If
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 11 And ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) <= 200 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i, ii) += 0.020943951023931952
                        End If
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 201 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) = 0
                        End If
                    End If
                    If ii >= 10 And ii <= 19 Then
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 1 And ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) <= 10 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i, ii) -= 0.020943951023931952
                        End If
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 11 And ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) <= 200 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i, ii) -= 0.020943951023931952
                        End If
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 201 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) = 0
                        End If
                    End If
                End If
                If m_Back_No = 5 And (i >= 41 And i <= 45) Then
                    If ii >= 0 And ii <= 9 Then
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 1 And ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) <= 10 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i, ii) += 0.017453292519943295
                        End If
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 11 And ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) <= 200 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i, ii) += 0.017453292519943295
                        End If
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 201 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) = 0
                        End If
                    End If
                    If ii >= 10 And ii <= 19 Then
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 1 And ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) <= 10 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i, ii) -= 0.017453292519943295
                        End If
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 11 And ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) <= 200 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i, ii) -= 0.017453292519943295
                        End If
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 201 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) = 0
                        End If
                    End If
                End If
                If m_Back_No = 5 And (i >= 46 And i <= 48) Then
                    If ii >= 0 And ii <= 9 Then
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 1 And ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) <= 10 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i, ii) += 0.013962634015954637
                        End If
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 11 And ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) <= 200 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i, ii) += 0.013962634015954637
                        End If
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 201 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) = 0
                        End If
                    End If
                    If ii >= 10 And ii <= 19 Then
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 1 And ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) <= 10 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i, ii) -= 0.013962634015954637
                        End If
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 11 And ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) <= 200 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i, ii) -= 0.013962634015954637
                        End If
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) >= 201 Then
                            ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(i, ii) = 0
                        End If
                    End If
                End If

                ' dx and dy scale cos and sin of dr separately, so dr = 0 moves x by dx and leaves
                ' y alone. CInt rounds each frame's move to a whole unit, so a component smaller
                ' than 0.5 is lost: dx = 2 with cos(dr) = 0.2 gives 0.4, which rounds to 0 and
                ' leaves x unchanged.
                ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i, ii) += CInt(ch_Teki1_1_V2_C_Tw_Val0_0_0_dx(i, ii) * Math.Cos(ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i, ii)))

                ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i, ii) += CInt(ch_Teki1_1_V2_C_Tw_Val0_0_0_dy(i, ii) * Math.Sin(ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i, ii)))

                ' Off screen means more than 60 outside 0..m_Screen_Width across or 0..m_Screen_Height down. The slot
                ' is parked at m_Screen_Width + 2550, well past that edge, with zero speed and active 0, so
                ' it is skipped until set active again.
                If ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i, ii) <= -60 Or ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i, ii) >= (m_Screen_Width + 60) Or ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i, ii) <= -60 Or ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i, ii) >= (m_Screen_Height + 60) Then
                    ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i, ii) = m_Screen_Width + 2550
                    ' / yields a Double and CInt rounds half to even: m_Screen_Height = 481 gives 235.5,
                    ' stored as 236.
                    ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i, ii) = CInt((m_Screen_Height - 10) / 2)
                    ch_Teki1_1_V2_C_Tw_Val0_0_0_dx(i, ii) = 0
                    ch_Teki1_1_V2_C_Tw_Val0_0_0_dy(i, ii) = 0
                    ch_Teki1_1_V2_C_Tw_Val0_0_0_active(i, ii) = 0
                End If
                ' A slot parked in this frame still passes x > 0, but its x of m_Screen_Width +
                ' 2550 lies far outside the box unless ch_Jiki1_1_Px is placed near there.
                If ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i, ii) > 0 Then
                    ' The box test runs when ch_Jiki1_1_Active is 1 or ch_Jiki1_1_BonBon is still
                    ' 0.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The point 5 right of and 5 below x, y must fall inside Px + 20 to Px +
                        ' 50 and Py + 30 to Py + 70, inclusive. With Px = 100 and Py = 200, x from
                        ' 115 to 145 and y from 225 to 265 hit, and ch_Jiki1_1_BonBon becomes 1.
                        ' The slot itself stays active and keeps moving.
                        If ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i, ii) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i, ii) + 5 <= ch_Jiki1_1_Px + 50 Then
                            If ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i, ii) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i, ii) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next ii
    Next i
End Sub
''' <summary>
''' Puts each slot of each Val1_0_0 index into the state Move parks Val0_0_0 slots in: x at
''' m_Screen_Width + 2550, y at the rounded middle, and zero speed, heading and timers. Its flags
''' and active are cleared too. Each index's counter is cleared once its twenty slots are done.
''' </summary>
Public Sub InitTeki1_1_V2_C_Tw_Val1_0_0()
    Dim i As Integer
    Dim ii As Integer
    For i = 0 To ch_Teki1_1_MAX
        For ii = 0 To 19
            ch_Teki1_1_V2_C_Tw_Val1_0_0_x(i, ii) = m_Screen_Width + 2550
            ch_Teki1_1_V2_C_Tw_Val1_0_0_y(i, ii) = CInt((m_Screen_Height - 10) / 2)
            ch_Teki1_1_V2_C_Tw_Val1_0_0_dx(i, ii) = 0
            ch_Teki1_1_V2_C_Tw_Val1_0_0_dy(i, ii) = 0
            ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, ii) = 0
            ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, ii) = 0
            ch_Teki1_1_V2_C_Tw_Val1_0_0_acnt(i, ii) = 0
            ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(i, ii) = 0
            ch_Teki1_1_V2_C_Tw_Val1_0_0_bonbon(i, ii) = 0
            ch_Teki1_1_V2_C_Tw_Val1_0_0_bonbon_cnt(i, ii) = 0
            ch_Teki1_1_V2_C_Tw_Val1_0_0_active(i, ii) = 0
        Next ii
        ch_Teki1_1_V2_C_Tw_Val1_0_0_cnt(i) = 0
    Next i
End Sub

End Class
