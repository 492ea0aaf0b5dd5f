' Spawns, steers and frees rows of 60 moving slots per emitter index, kept in parallel arrays
' indexed (emitter, slot). SetTeki1_1_V6_Bw_Val0_0_0 advances an emitter's counter and, through
' Put_Ptn_Teki1_1_V6_Bw_Val0_0_0, passes six slots at a time to PutTeki1_1_V6_Bw_Val0_0_0, which
' positions them relative to the emitter and marks them active. MoveTeki1_1_V6_Bw_Val0_0_0 turns
' and moves each active slot, frees those leaving the screen, and sets ch_Jiki1_1_BonBon on
' overlap with a box around ch_Jiki1_1_Px/Py. Offsets, turn rates and speeds depend on m_Back_No,
' and only values 2 and 4 spawn anything.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Activates slot Kazu1 of emitter Kazu0 only if it is inactive, so a slot still in flight is
    ''' not restarted. Slots form six groups of ten: slots 0-29 start on the emitter's left heading
    ''' 225 degrees and slots 30-59 start on its right heading 315 degrees, mirror images of each
    ''' other. For m_Back_No values other than 2 and 4 nothing changes.
    ''' </summary>
    Sub PutTeki1_1_V6_Bw_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If m_Back_No = 2 Then
            If ch_Teki1_1_V6_Bw_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
                ' Under m_Back_No 2, position and speed are assigned only for emitter index 28.
                If Kazu0 = 28 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' The constants reduce to Px - 130 - 0.2*Rt1_2 - 2.2*Rt1_3 - 8.6*Rt1_4;
                        ' with Px = 400 and all three Rt1 values 0, slots 0-9 start at x = 270,
                        ' slots 10-19 at 310 and slots 20-29 at 350.
                        ch_Teki1_1_V6_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 125 - 140 - 0.2 * ch_Teki1_1_Rt1_2(Kazu0) - 2.2 * ch_Teki1_1_Rt1_3(Kazu0) - 8.6 * ch_Teki1_1_Rt1_4(Kazu0) + 135
                        ' y reduces to Py - 134 for all six groups, so the groups differ only
                        ' horizontally.
                        ch_Teki1_1_V6_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 41 - 52 - 20 - 11
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V6_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 125 - 140 - 0.2 * ch_Teki1_1_Rt1_2(Kazu0) - 2.2 * ch_Teki1_1_Rt1_3(Kazu0) - 8.6 * ch_Teki1_1_Rt1_4(Kazu0) + 135 + 40
                        ch_Teki1_1_V6_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 41 - 52 - 20 - 11
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 29 Then
                        ch_Teki1_1_V6_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 125 - 140 - 0.2 * ch_Teki1_1_Rt1_2(Kazu0) - 2.2 * ch_Teki1_1_Rt1_3(Kazu0) - 8.6 * ch_Teki1_1_Rt1_4(Kazu0) + 135 + 80
                        ch_Teki1_1_V6_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 41 - 52 - 20 - 11
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 39 Then
                        ' Right-hand mirror: the Rt1 terms are added and the base becomes Px +
                        ' 150, with groups 40-49 and 50-59 stepping 40 and 80 pixels inward; with
                        ' Px = 400 and zero Rt1 values the three groups start at 550, 510 and 470.
                        ch_Teki1_1_V6_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 125 + 140 + 0.2 * ch_Teki1_1_Rt1_2(Kazu0) + 2.2 * ch_Teki1_1_Rt1_3(Kazu0) + 8.6 * ch_Teki1_1_Rt1_4(Kazu0) + 135
                        ch_Teki1_1_V6_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 41 - 52 - 20 - 11
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 49 Then
                        ch_Teki1_1_V6_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 125 + 140 + 0.2 * ch_Teki1_1_Rt1_2(Kazu0) + 2.2 * ch_Teki1_1_Rt1_3(Kazu0) + 8.6 * ch_Teki1_1_Rt1_4(Kazu0) + 135 - 40
                        ch_Teki1_1_V6_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 41 - 52 - 20 - 11
                    End If
                    If Kazu1 >= 50 And Kazu1 <= 59 Then
                        ch_Teki1_1_V6_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 125 + 140 + 0.2 * ch_Teki1_1_Rt1_2(Kazu0) + 2.2 * ch_Teki1_1_Rt1_3(Kazu0) + 8.6 * ch_Teki1_1_Rt1_4(Kazu0) + 135 - 80
                        ch_Teki1_1_V6_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 41 - 52 - 20 - 11
                    End If
                End If
                If Kazu0 = 28 Then
                    ' Speed 12 on both axes: at 225 degrees a frame moves CInt(12 * cos 225°) =
                    ' CInt(-8.49) = -8 pixels in x and likewise -8 in y.
                    ch_Teki1_1_V6_Bw_Val0_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_V6_Bw_Val0_0_0_dy(Kazu0, Kazu1) = 12
                End If

                ' Angles are stored in radians because MoveTeki1_1_V6_Bw_Val0_0_0 passes dr
                ' straight to Math.Cos and Math.Sin.
                If Kazu1 >= 0 And Kazu1 <= 29 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 225 * Math.PI / 180
                If Kazu1 >= 30 And Kazu1 <= 59 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 315 * Math.PI / 180

                ' drt restarts at 0 so the movement routine begins the sharp-turn phase on the
                ' next frame; the other per-slot fields are cleared for the new flight.
                ch_Teki1_1_V6_Bw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Bw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Bw_Val0_0_0_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V6_Bw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Bw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ' Setting active last makes the slot visible to MoveTeki1_1_V6_Bw_Val0_0_0 and
                ' blocks further spawns into it until the off-screen test frees it.
                ch_Teki1_1_V6_Bw_Val0_0_0_active(Kazu0, Kazu1) = 1
            End If
        End If
        ' The m_Back_No 4 variant uses emitters 41-45, only two starting points (one per half of
        ' the slots) and a higher origin.
        If m_Back_No = 4 Then
            If ch_Teki1_1_V6_Bw_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
                If Kazu0 >= 41 And Kazu0 <= 45 Then
                    If Kazu1 >= 0 And Kazu1 <= 29 Then
                        ' Reduces to Px - 190 - 0.6*Rt1_2 - 0.8*Rt1_3 for all of slots 0-29; y is
                        ' Py - 181 for both halves, 47 pixels above the m_Back_No 2 origin.
                        ch_Teki1_1_V6_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 - 100 - 0.6 * ch_Teki1_1_Rt1_2(Kazu0) - 0.8 * ch_Teki1_1_Rt1_3(Kazu0) + 95 - 100
                        ch_Teki1_1_V6_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 32 - 123 - 71 + 95.0 - 40
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 59 Then
                        ' Reduces to Px + 210 + 0.6*Rt1_2 + 0.8*Rt1_3, 400 pixels right of the
                        ' left point when the Rt1 values are zero.
                        ch_Teki1_1_V6_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 100 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 0.8 * ch_Teki1_1_Rt1_3(Kazu0) + 95 + 100
                        ch_Teki1_1_V6_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 32 - 123 - 71 + 95.0 - 40
                    End If
                End If
                If Kazu0 >= 41 And Kazu0 <= 45 Then
                    ' Initial speed 12 as in the m_Back_No 2 case; MoveTeki1_1_V6_Bw_Val0_0_0
                    ' raises it to 19 in the slow-turn phase.
                    ch_Teki1_1_V6_Bw_Val0_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_V6_Bw_Val0_0_0_dy(Kazu0, Kazu1) = 12
                End If

                If Kazu1 >= 0 And Kazu1 <= 29 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 225 * Math.PI / 180
                If Kazu1 >= 30 And Kazu1 <= 59 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 315 * Math.PI / 180

                ch_Teki1_1_V6_Bw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Bw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Bw_Val0_0_0_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V6_Bw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Bw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Bw_Val0_0_0_active(Kazu0, Kazu1) = 1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fires volley ie1 (0-9) when the emitter's counter equals 5 + 5*ie1, so volleys fall on
    ''' counts 5, 10, ..., 50. Each volley takes slot ie1 from each of the six groups; count 20
    ''' gives ie1 = 3 and slots 3, 13, 23, 33, 43 and 53.
    ''' </summary>
    Sub Put_Ptn_Teki1_1_V6_Bw_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_V6_Bw_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V6_Bw_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_V6_Bw_Val0_0_0(Kazu0, 10 + ie1)
            PutTeki1_1_V6_Bw_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V6_Bw_Val0_0_0(Kazu0, 30 + ie1)
            PutTeki1_1_V6_Bw_Val0_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_V6_Bw_Val0_0_0(Kazu0, 50 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Per-call driver for one emitter: advances its counter, tries all ten volley thresholds, then
    ''' wraps. The counter reaches 300 before the reset and restarts from 1 on the next call, so the
    ''' pattern repeats every 300 calls, with the ten volleys in the first 50 calls of each cycle.
    ''' </summary>
    Sub SetTeki1_1_V6_Bw_Val0_0_0(ByVal Kazu0 As Integer)

        If m_Back_No = 2 Or m_Back_No = 4 Then
            ch_Teki1_1_V6_Bw_Val0_0_0_cnt(Kazu0) += 1
            For I As Integer = 0 To 9
                ' The ten thresholds are distinct, so one call fires at most one volley of six
                ' slots.
                Put_Ptn_Teki1_1_V6_Bw_Val0_0_0(Kazu0, I)
            Next
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V6_Bw_Val0_0_0_cnt(Kazu0) >= 300 Then ch_Teki1_1_V6_Bw_Val0_0_0_cnt(Kazu0) = 0
            Else
                If ch_Teki1_1_V6_Bw_Val0_0_0_cnt(Kazu0) >= 300 Then ch_Teki1_1_V6_Bw_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Advances each active slot of each emitter by one frame. Each slot runs a repeating turn
    ''' program keyed on drt: frames 1-10 turn 13 degrees per frame, frames 11-200 turn slowly, and
    ''' at 201 drt resets to 0 so another sharp turn follows. Slots 0-29 turn by decreasing dr and
    ''' slots 30-59 by increasing it, so the two halves curve as mirror images.
    ''' </summary>
    Sub MoveTeki1_1_V6_Bw_Val0_0_0()
        Dim i As Integer
        For i = 0 To ch_Teki1_1_MAX
            Dim j As Integer
            For j = 0 To 59
                If ch_Teki1_1_V6_Bw_Val0_0_0_active(i, j) = 1 Then
                    ' drt is incremented before the checks, so the first frame after a spawn or
                    ' reset sees drt = 1.
                    ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) += 1
                    If m_Back_No = 2 Then
                        If j >= 0 And j <= 9 Then
                            ' Ten frames of 13 degrees make 130 degrees: a left slot starting at
                            ' 225 ends at 95 degrees and a right slot starting at 315 ends at 445
                            ' (85) degrees, so both halves swing round toward increasing y.
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 10 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) -= 13 * Math.PI / 180
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 200 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) -= 0.4 * Math.PI / 180
                            ' Frame 201 gets no turn; the reset makes the next call raise drt to 1
                            ' and repeat the sharp turn.
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 201 Then ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) = 0
                        End If
                        If j >= 10 And j <= 19 Then
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 10 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) -= 13 * Math.PI / 180
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 200 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) -= 0.4 * Math.PI / 180
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 201 Then ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) = 0
                        End If
                        If j >= 20 And j <= 29 Then
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 10 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) -= 13 * Math.PI / 180
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 200 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) -= 0.4 * Math.PI / 180
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 201 Then ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) = 0
                        End If
                        If j >= 30 And j <= 39 Then
                            ' Right half uses the same schedule with the sign reversed.
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 10 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) += 13 * Math.PI / 180
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 200 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) += 0.4 * Math.PI / 180
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 201 Then ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) = 0
                        End If
                        If j >= 40 And j <= 49 Then
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 10 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) += 13 * Math.PI / 180
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 200 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) += 0.4 * Math.PI / 180
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 201 Then ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) = 0
                        End If
                        If j >= 50 And j <= 59 Then
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 10 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) += 13 * Math.PI / 180
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 200 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) += 0.4 * Math.PI / 180
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 201 Then ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    ' Under m_Back_No 4 the slow phase also sets speed 19 on both axes, and its
                    ' turn rate grows with the group: 0.4, 1.0 and 1.6 degrees per frame
                    ' subtracted for groups 0-9, 10-19 and 20-29, and the same rates added for
                    ' groups 30-39, 40-49 and 50-59, so each volley fans into three curves per
                    ' side.
                    If m_Back_No = 4 Then
                        If j >= 0 And j <= 9 Then
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 10 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) -= 13 * Math.PI / 180
                            ' Over the 190 slow frames, 0.4 degrees adds up to 76 degrees, 1.0 to
                            ' 190 and 1.6 to 304, which separates the three groups.
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 200 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) -= 0.4 * Math.PI / 180 : ch_Teki1_1_V6_Bw_Val0_0_0_dx(i, j) = 19 : ch_Teki1_1_V6_Bw_Val0_0_0_dy(i, j) = 19
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 201 Then ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) = 0
                        End If
                        If j >= 10 And j <= 19 Then
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 10 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) -= 13 * Math.PI / 180
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 200 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) -= 1.0 * Math.PI / 180 : ch_Teki1_1_V6_Bw_Val0_0_0_dx(i, j) = 19 : ch_Teki1_1_V6_Bw_Val0_0_0_dy(i, j) = 19
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 201 Then ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) = 0
                        End If
                        If j >= 20 And j <= 29 Then
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 10 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) -= 13 * Math.PI / 180
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 200 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) -= 1.6 * Math.PI / 180 : ch_Teki1_1_V6_Bw_Val0_0_0_dx(i, j) = 19 : ch_Teki1_1_V6_Bw_Val0_0_0_dy(i, j) = 19
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 201 Then ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) = 0
                        End If
                        If j >= 30 And j <= 39 Then
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 10 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) += 13 * Math.PI / 180
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 200 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) += 0.4 * Math.PI / 180 : ch_Teki1_1_V6_Bw_Val0_0_0_dx(i, j) = 19 : ch_Teki1_1_V6_Bw_Val0_0_0_dy(i, j) = 19
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 201 Then ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) = 0
                        End If
                        If j >= 40 And j <= 49 Then
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 10 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) += 13 * Math.PI / 180
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 200 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) += 1.0 * Math.PI / 180 : ch_Teki1_1_V6_Bw_Val0_0_0_dx(i, j) = 19 : ch_Teki1_1_V6_Bw_Val0_0_0_dy(i, j) = 19
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 201 Then ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) = 0
                        End If
                        If j >= 50 And j <= 59 Then
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 10 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) += 13 * Math.PI / 180
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) <= 200 Then ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j) += 1.6 * Math.PI / 180 : ch_Teki1_1_V6_Bw_Val0_0_0_dx(i, j) = 19 : ch_Teki1_1_V6_Bw_Val0_0_0_dy(i, j) = 19
                            If ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) >= 201 Then ch_Teki1_1_V6_Bw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    ' CInt rounds to the nearest integer with ties to even; at speed 12 and 95
                    ' degrees the x step is CInt(-1.05) = -1 and the y step CInt(11.95) = 12.
                    ch_Teki1_1_V6_Bw_Val0_0_0_x(i, j) += CInt(ch_Teki1_1_V6_Bw_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j)))
                    ch_Teki1_1_V6_Bw_Val0_0_0_y(i, j) += CInt(ch_Teki1_1_V6_Bw_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, j)))

                    ' Leaving the area by more than 60 pixels on any side frees the slot. The
                    ' bullet is parked at m_Screen_Width + 2550 with zero speed and marked inactive, so
                    ' spawning can reuse it.
                    If ch_Teki1_1_V6_Bw_Val0_0_0_x(i, j) <= -60 Or ch_Teki1_1_V6_Bw_Val0_0_0_x(i, j) >= m_Screen_Width + 60 Or ch_Teki1_1_V6_Bw_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_V6_Bw_Val0_0_0_y(i, j) >= m_Screen_Height + 60 Then
                        ch_Teki1_1_V6_Bw_Val0_0_0_x(i, j) = m_Screen_Width + 2550
                        ch_Teki1_1_V6_Bw_Val0_0_0_y(i, j) = (m_Screen_Height - 10) / 2
                        ch_Teki1_1_V6_Bw_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_V6_Bw_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_V6_Bw_Val0_0_0_active(i, j) = 0
                    End If
                    ' Only slots with positive x are tested against the box.
                    If ch_Teki1_1_V6_Bw_Val0_0_0_x(i, j) > 0 Then
                        ' The test is skipped only when ch_Jiki1_1_Active is not 1 and
                        ' ch_Jiki1_1_BonBon is already non-zero.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The point (x + 5, y + 5) must fall inside the box from ch_Jiki1_1_Px
                            ' + 20 to + 50 and ch_Jiki1_1_Py + 30 to + 70, edges included; with
                            ' ch_Jiki1_1_Px = 100, x from 115 to 145 matches horizontally.
                            If ch_Teki1_1_V6_Bw_Val0_0_0_x(i, j) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V6_Bw_Val0_0_0_x(i, j) + 5 <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V6_Bw_Val0_0_0_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V6_Bw_Val0_0_0_y(i, j) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' A hit only sets the flag; the slot stays active and keeps
                                    ' moving.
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
    ''' Puts every slot of the Val1_0_0 arrays into the parked, stationary, inactive state the
    ''' off-screen test gives a freed Val0_0_0 slot, and zeroes each emitter's counter so its
    ''' schedule starts from the beginning.
    ''' </summary>
    Sub InitTeki1_1_V6_Bw_Val1_0_0()
        For I As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 59
                ch_Teki1_1_V6_Bw_Val1_0_0_x(I, j) = m_Screen_Width + 2550
                ch_Teki1_1_V6_Bw_Val1_0_0_y(I, j) = (m_Screen_Height - 10) / 2
                ch_Teki1_1_V6_Bw_Val1_0_0_dx(I, j) = 0
                ch_Teki1_1_V6_Bw_Val1_0_0_dy(I, j) = 0
                ch_Teki1_1_V6_Bw_Val1_0_0_dr(I, j) = 0
                ch_Teki1_1_V6_Bw_Val1_0_0_drt(I, j) = 0
                ch_Teki1_1_V6_Bw_Val1_0_0_acnt(I, j) = 0
                ch_Teki1_1_V6_Bw_Val1_0_0_stf(I, j) = 0
                ch_Teki1_1_V6_Bw_Val1_0_0_bonbon(I, j) = 0
                ch_Teki1_1_V6_Bw_Val1_0_0_bonbon_cnt(I, j) = 0
                ch_Teki1_1_V6_Bw_Val1_0_0_active(I, j) = 0
            Next
            ch_Teki1_1_V6_Bw_Val1_0_0_cnt(I) = 0
        Next

    End Sub

End Class
