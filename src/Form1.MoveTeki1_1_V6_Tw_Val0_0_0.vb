' Advances a grid of enemy bullets by one step per call: each active bullet at (ii, jj), with ii
' up to ch_Teki1_1_MAX and jj from 0 to 59, ticks its own counter drt, turns its heading dr by a
' rate picked from m_Back_No, ii and the group of ten that jj falls in, then moves x and y along
' that heading. Bullets that drift 60 pixels past the screen are parked and switched off, and the
' rest are tested against the ship's box, setting ch_Jiki1_1_BonBon to 1 on a hit. All state is
' held in Form1 arrays indexed by (ii, jj), and this method never sets active to 1 or gives a
' bullet speed, so it only moves bullets whose slots already hold those values. Every turn rate
' and the 200-step turning cycle are counted in calls of this method.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both loops use inclusive upper bounds, so every array here needs at least ch_Teki1_1_MAX + 1
    ''' rows and 60 columns.
    ''' </summary>
    Sub MoveTeki1_1_V6_Tw_Val0_0_0()

        For ii As Integer = 0 To ch_Teki1_1_MAX
            ' Columns fall into six groups of ten, and each mode block below gives every group its
            ' own turn rate; in modes 1 to 5 the rates of columns 30–59 mirror those of 0–29 with
            ' the opposite sign.
            For jj As Integer = 0 To 59

                ' An active value other than 1, including the 0 written by parking, skips the
                ' counter, the turn, the move and the hit test for that slot.
                If ch_Teki1_1_V6_Tw_Val0_0_0_active(ii, jj) = 1 Then
                    ' The counter is bumped before the rate checks, so a counter left at 0 reads 1
                    ' on this call and turning starts at once. Values 1 to 200 turn the bullet;
                    ' 201 turns nothing and resets to 0, so each cycle is 201 calls long, with one
                    ' unturned step between cycles.
                    ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) += 1

                    'Move 
                    If m_Back_No = 1 Then  'RETRO                
                        ' Mode 1 turns only row 28. Its groups turn by π/300, π/200 and π/150
                        ' radians per call (0.6°, 0.9° and 1.2°), positive for columns 0 to 29 and
                        ' negative for 30 to 59, so the two halves curve in mirrored directions.
                        If ii = 28 Then
                            If jj >= 0 And jj <= 9 Then
                                ' The 1–10 and 11–200 checks add the same step here, so together
                                ' they act as one test for a counter from 1 to 200. Over a full
                                ' cycle a column 0–9 bullet turns 200 × π/300 = 2π/3 radians, or
                                ' 120°, from this block alone.
                                If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 0.5 * Math.PI / 150
                                If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 0.5 * Math.PI / 150
                                If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                            End If
                            If jj >= 10 And jj <= 19 Then
                                If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 0.75 * Math.PI / 150
                                If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 0.75 * Math.PI / 150
                                If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                            End If
                            If jj >= 20 And jj <= 29 Then
                                If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 1 * Math.PI / 150
                                If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 1 * Math.PI / 150
                                If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                            End If
                            If jj >= 30 And jj <= 39 Then
                                If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 0.5 * Math.PI / 150
                                If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 0.5 * Math.PI / 150
                                If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                            End If
                            If jj >= 40 And jj <= 49 Then
                                If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 0.75 * Math.PI / 150
                                If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 0.75 * Math.PI / 150
                                If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                            End If
                            If jj >= 50 And jj <= 59 Then
                                If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= Math.PI / 150
                                If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= Math.PI / 150
                                If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                            End If
                        End If


                    End If

                    ' Mode 2 applies to every row, turning columns 0–29 negatively and 30–59
                    ' positively by 0.2°, 0.5° and 0.8° per call for each group of ten. This block
                    ' is not part of the If/ElseIf chain below, so that chain also runs for modes
                    ' 1 and 2 and its Else turn is added on top of this one.
                    If m_Back_No = 2 Then  'JyunBi

                        If jj >= 0 And jj <= 9 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 0.2 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 0.2 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If

                        If jj >= 10 And jj <= 19 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 0.5 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 0.5 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If

                        If jj >= 20 And jj <= 29 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 0.8 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 0.8 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If

                        If jj >= 30 And jj <= 39 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 0.2 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 0.2 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If

                        If jj >= 40 And jj <= 49 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 0.5 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 0.5 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If

                        If jj >= 50 And jj <= 59 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 0.8 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 0.8 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If

                    End If


                    ' Only row 28 in mode 3 takes this branch; other rows in mode 3, every row in
                    ' modes 1 and 2, and any mode outside 1 to 5 fall to the Else. For mode 1, row
                    ' 28 therefore gets both steps, e.g. column 5 turns 0.6° + 1.2° = 1.8° per
                    ' call.
                    If m_Back_No = 3 And ii = 28 Then  'Powerful

                        If jj >= 0 And jj <= 9 Then
                            ' A fast start: counter 1–15 turns 6° per call, 15 × 6 = 90° in all,
                            ' then 16–200 turns 1° per call for 185° more, 275° per cycle. Columns
                            ' 0–29 turn negatively and 30–59 positively, all groups at the same
                            ' rates.
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 15 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 6 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 16 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 1 * Math.PI / 180
                            ' Because the counter returns to 0 here, the 6° burst comes back every
                            ' 201 calls rather than happening once.
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If

                        If jj >= 10 And jj <= 19 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 15 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 6 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 16 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 1 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If

                        If jj >= 20 And jj <= 29 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 15 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 6 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 16 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 1 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If

                        If jj >= 30 And jj <= 39 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 15 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 6 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 16 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 1 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If

                        If jj >= 40 And jj <= 49 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 15 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 6 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 16 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 1 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If

                        If jj >= 50 And jj <= 59 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 15 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 6 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 16 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 1 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If

                    ElseIf m_Back_No = 4 Or m_Back_No = 5 Then  'SHO
                        ' Modes 4 and 5 share these rates for every row: 0.3°, 0.7° and 1.1° per
                        ' call, positive for columns 0–29 and negative for 30–59.
                        If jj >= 0 And jj <= 9 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 0.3 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 0.3 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If

                        If jj >= 10 And jj <= 19 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 0.7 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 0.7 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If

                        If jj >= 20 And jj <= 29 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 1.1 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 1.1 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If

                        If jj >= 30 And jj <= 39 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 0.3 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 0.3 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If

                        If jj >= 40 And jj <= 49 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 0.7 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 0.7 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If

                        If jj >= 50 And jj <= 59 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 1.1 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 1.1 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If
                    Else

                        ' Default turns: columns 0–9 turn +1.2° and 50–59 turn −1.2° per call,
                        ' while the four middle groups alternate +0.2°, −0.2°, +0.2°, −0.2° across
                        ' columns 10–49. Over 200 turning calls the outer groups turn 240° and the
                        ' middle ones 40°.
                        If jj >= 0 And jj <= 9 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 1.2 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 1.2 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If

                        If jj >= 10 And jj <= 19 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 0.2 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 0.2 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If

                        If jj >= 20 And jj <= 29 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 0.2 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 0.2 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If

                        If jj >= 30 And jj <= 39 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 0.2 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) += 0.2 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If

                        If jj >= 40 And jj <= 49 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 0.2 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 0.2 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If

                        If jj >= 50 And jj <= 59 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 10 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 1.2 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) <= 200 Then ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj) -= 1.2 * Math.PI / 180
                            If ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) >= 201 Then ch_Teki1_1_V6_Tw_Val0_0_0_drt(ii, jj) = 0
                        End If
                    End If

                    ' The step uses dx with cos and dy with sin separately, so unequal dx and dy
                    ' give a path that is not a fixed speed along dr. CInt rounds each step to the
                    ' nearest whole pixel, with halves going to the even number: dx = 3 at dr =
                    ' π/3 gives 3 × 0.5 = 1.5, which becomes 2, and a product smaller than 0.5 in
                    ' size moves the bullet nothing on that axis.
                    ch_Teki1_1_V6_Tw_Val0_0_0_x(ii, jj) += CInt(ch_Teki1_1_V6_Tw_Val0_0_0_dx(ii, jj) * Math.Cos(ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj)))
                    ' With positive dy, a heading between 0 and π makes sin positive and so
                    ' increases y; headings keep growing or shrinking without wrapping, which cos
                    ' and sin accept at any size.
                    ch_Teki1_1_V6_Tw_Val0_0_0_y(ii, jj) += CInt(ch_Teki1_1_V6_Tw_Val0_0_0_dy(ii, jj) * Math.Sin(ch_Teki1_1_V6_Tw_Val0_0_0_dr(ii, jj)))

                    ' Parking happens after the move and before the hit test. A bullet 60 or more
                    ' pixels past any edge of the area from 0 to m_Screen_Width and 0 to m_Screen_Height is moved away
                    ' before it is tested against the ship.
                    If ch_Teki1_1_V6_Tw_Val0_0_0_x(ii, jj) <= -60 Or ch_Teki1_1_V6_Tw_Val0_0_0_x(ii, jj) >= m_Screen_Width + 60 Or
                   ch_Teki1_1_V6_Tw_Val0_0_0_y(ii, jj) <= -60 Or ch_Teki1_1_V6_Tw_Val0_0_0_y(ii, jj) >= m_Screen_Height + 60 Then
                        ' The hit test below still runs on this frame for a parked bullet. Its x
                        ' of m_Screen_Width + 2550 falls inside the ship box only if ch_Jiki1_1_Px lies
                        ' between m_Screen_Width + 2505 and m_Screen_Width + 2535. For y, m_Screen_Height = 481 gives CInt(471 /
                        ' 2) = CInt(235.5) = 236.
                        ch_Teki1_1_V6_Tw_Val0_0_0_x(ii, jj) = m_Screen_Width + 2550
                        ch_Teki1_1_V6_Tw_Val0_0_0_y(ii, jj) = CInt((m_Screen_Height - 10) / 2)
                        ' With speed zeroed and the active flag cleared, the check at the top
                        ' skips this slot on later calls, so the parked x and y stay as written
                        ' here.
                        ch_Teki1_1_V6_Tw_Val0_0_0_dx(ii, jj) = 0
                        ch_Teki1_1_V6_Tw_Val0_0_0_dy(ii, jj) = 0
                        ch_Teki1_1_V6_Tw_Val0_0_0_active(ii, jj) = 0
                    End If

                    'Hit Jiki
                    If ch_Teki1_1_V6_Tw_Val0_0_0_x(ii, jj) > 0 Then
                        ' Runs when the ship is active or no hit is recorded yet; with
                        ' ch_Jiki1_1_Active = 1 the test runs even after BonBon is already 1,
                        ' which only writes 1 again. The enclosing x > 0 check means a bullet at
                        ' or left of x = 0 is never tested.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The bullet's point x + 5, y + 5 is tested against a 30 by 40 box
                            ' offset from the ship position, with every bound inclusive. Example:
                            ' Px = 100 needs x + 5 from 120 to 150, so x from 115 to 145.
                            If ch_Teki1_1_V6_Tw_Val0_0_0_x(ii, jj) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V6_Tw_Val0_0_0_x(ii, jj) + 5 <= ch_Jiki1_1_Px + 50 Then
                                ' With Py = 200, y + 5 must be from 230 to 270, so y from 225 to
                                ' 265.
                                If ch_Teki1_1_V6_Tw_Val0_0_0_y(ii, jj) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V6_Tw_Val0_0_0_y(ii, jj) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' A hit only sets the flag; the bullet stays active and keeps
                                    ' moving, so it can set the flag again on later calls while it
                                    ' still overlaps the box.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If   'active=1

            Next jj

        Next ii

    End Sub
End Class
