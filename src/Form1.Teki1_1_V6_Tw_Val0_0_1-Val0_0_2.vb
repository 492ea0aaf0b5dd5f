' Updates one set of bullets every frame and resets a second set. MoveTeki1_1_V6_Tw_Val0_0_1
' visits each active slot of each p. It advances the slot's turn timer, bends its heading by a
' fixed amount chosen by m_Back_No and the slot's band of ten, and then moves it. It parks the
' slot once it leaves the screen and sets ch_Jiki1_1_BonBon when the bullet lands in the box
' around ch_Jiki1_1_Px/Py. InitTeki1_1_V6_Tw_Val0_0_2 puts every slot of set 2 into the same
' parked, zeroed state that the mover uses for a finished bullet. Both methods share the per-slot
' arrays on Form1 and the screen-size fields.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form





    ''' <summary>
    ''' Per-frame update of set 1. Each slot runs timer, turn, move, park and hit test in that
    ''' order, so a slot parked this frame still goes through the hit test afterwards. Slots whose
    ''' active flag is not 1 are left untouched.
    ''' </summary>
    Public Sub MoveTeki1_1_V6_Tw_Val0_0_1()
        Dim p As Integer
        Dim i As Integer
        ' p runs from 0 to ch_Teki1_1_MAX inclusive and i from 0 to 59. The arrays therefore need
        ' at least ch_Teki1_1_MAX + 1 rows and 60 columns, or the loop throws
        ' IndexOutOfRangeException.
        For p = 0 To ch_Teki1_1_MAX
            For i = 0 To 59
                If ch_Teki1_1_V6_Tw_Val0_0_1_active(p, i) = 1 Then
                    ' drt counts frames for the turn cycle. A slot that starts with drt = 0 reads
                    ' 1 after this increment, so it falls into the first turning range on its very
                    ' first active frame.
                    ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) += 1
                    ' With m_Back_No = 1, only p = 28 turns, because the range 28 to 28 holds a
                    ' single value. Every other p keeps the heading it already has.
                    If m_Back_No = 1 Then
                        If p >= 28 And p <= 28 Then

                            ' The 60 slots form six bands of ten. In this mode, bands 0-9, 10-19
                            ' and 20-29 turn by +0.8, +1.3 and +1.8 degrees per frame, and bands
                            ' 30-59 mirror them with negative turns. Multiplying by Math.PI / 180
                            ' converts degrees to radians, so 0.8 degrees adds about 0.01396 to
                            ' dr.
                            If i >= 0 And i <= 9 Then
                                ' The 1..10 range and the 11..200 range add the same amount, so
                                ' the turn rate is constant through the whole cycle. For example,
                                ' at 1.3 degrees per frame a slot has turned 260 degrees after 200
                                ' frames.
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 10 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += 0.8 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 200 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += 0.8 * Math.PI / 180
                                End If
                                ' When drt reaches 201, neither turning range matches, so that
                                ' frame adds no turn and the timer is reset to 0. The next frame's
                                ' increment makes it 1 again, which gives a 201-frame cycle with
                                ' 200 turning frames. dr itself is not reset, so the curve
                                ' continues across cycles.
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 201 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) = 0
                                End If
                            End If
                            ' Each band test sees only the i it was given, so at most one band
                            ' runs per slot.
                            If i >= 10 And i <= 19 Then
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 10 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += 1.3 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 200 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += 1.3 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 201 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) = 0
                                End If
                            End If
                            If i >= 20 And i <= 29 Then
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 10 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += 1.8 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 200 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += 1.8 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 201 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) = 0
                                End If
                            End If
                            ' Bands 30-59 use the same magnitudes as bands 0-29 with the sign
                            ' flipped, so slot i and slot i + 30 curve in opposite directions at
                            ' the same rate.
                            If i >= 30 And i <= 39 Then
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 10 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += -0.8 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 200 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += -0.8 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 201 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) = 0
                                End If
                            End If
                            If i >= 40 And i <= 49 Then
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 10 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += -1.3 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 200 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += -1.3 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 201 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) = 0
                                End If
                            End If
                            If i >= 50 And i <= 59 Then
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 10 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += -1.8 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 200 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += -1.8 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 201 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) = 0
                                End If
                            End If

                        End If
                    End If
                    ' Mode 3 has no p filter, so every p turns. Its rates are -0.2, -0.8 and -1.4
                    ' degrees for bands 0-29, and +0.2, +0.8 and +1.4 for bands 30-59. The signs
                    ' are reversed compared with mode 1.
                    If m_Back_No = 3 Then
                        ' Example: slot 5 with dr = 0 reaches about -0.0349 radians (-2 degrees)
                        ' after ten frames at -0.2 degrees each.
                        If i >= 0 And i <= 9 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 10 Then
                                ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += -0.2 * Math.PI / 180
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 200 Then
                                ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += -0.2 * Math.PI / 180
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 201 Then
                                ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) = 0
                            End If
                        End If
                        If i >= 10 And i <= 19 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 10 Then
                                ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += -0.8 * Math.PI / 180
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 200 Then
                                ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += -0.8 * Math.PI / 180
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 201 Then
                                ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) = 0
                            End If
                        End If
                        If i >= 20 And i <= 29 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 10 Then
                                ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += -1.4 * Math.PI / 180
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 200 Then
                                ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += -1.4 * Math.PI / 180
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 201 Then
                                ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) = 0
                            End If
                        End If
                        If i >= 30 And i <= 39 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 10 Then
                                ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += 0.2 * Math.PI / 180
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 200 Then
                                ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += 0.2 * Math.PI / 180
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 201 Then
                                ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) = 0
                            End If
                        End If
                        If i >= 40 And i <= 49 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 10 Then
                                ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += 0.8 * Math.PI / 180
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 200 Then
                                ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += 0.8 * Math.PI / 180
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 201 Then
                                ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) = 0
                            End If
                        End If
                        If i >= 50 And i <= 59 Then
                            If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 10 Then
                                ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += 1.4 * Math.PI / 180
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 200 Then
                                ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += 1.4 * Math.PI / 180
                            End If
                            If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 201 Then
                                ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) = 0
                            End If
                        End If
                    End If
                    ' Mode 5 turns only p values 46, 47 and 48, at +0.2, +1 and +1.8 degrees for
                    ' bands 0-29 and the negatives for bands 30-59. Any m_Back_No other than 1, 3
                    ' or 5 adds no turn, but the timer still counts and resets.
                    If m_Back_No = 5 Then
                        ' The three mode checks are separate Ifs on the same field, so exactly one
                        ' of them, or none, applies in a frame.
                        If p >= 46 And p <= 48 Then
                            If i >= 0 And i <= 9 Then
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 10 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += 0.2 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 200 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += 0.2 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 201 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) = 0
                                End If
                            End If
                            If i >= 10 And i <= 19 Then
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 10 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += 1 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 200 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += 1 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 201 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) = 0
                                End If
                            End If
                            If i >= 20 And i <= 29 Then
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 10 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += 1.8 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 200 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += 1.8 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 201 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) = 0
                                End If
                            End If
                            If i >= 30 And i <= 39 Then
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 10 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += -0.2 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 200 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += -0.2 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 201 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) = 0
                                End If
                            End If
                            If i >= 40 And i <= 49 Then
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 10 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += -1 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 200 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += -1 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 201 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) = 0
                                End If
                            End If
                            If i >= 50 And i <= 59 Then
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 1 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 10 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += -1.8 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 11 And ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) <= 200 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i) += -1.8 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) >= 201 Then
                                    ch_Teki1_1_V6_Tw_Val0_0_1_drt(p, i) = 0
                                End If
                            End If
                        End If
                    End If

                    ' x and y move by dx·cos(dr) and dy·sin(dr), and each step is rounded
                    ' separately by CInt, half to even. Small components therefore vanish.
                    ' Example: with dx = dy = 4 and dr = 0.8 degrees, x gains 4, but 4 · 0.01396 ≈
                    ' 0.056 rounds to 0, so y stays still. y only starts to move once sin(dr) ≥
                    ' 0.125, which is about 7.2 degrees.
                    ch_Teki1_1_V6_Tw_Val0_0_1_x(p, i) += CInt(ch_Teki1_1_V6_Tw_Val0_0_1_dx(p, i) * Math.Cos(ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i)))
                    ch_Teki1_1_V6_Tw_Val0_0_1_y(p, i) += CInt(ch_Teki1_1_V6_Tw_Val0_0_1_dy(p, i) * Math.Sin(ch_Teki1_1_V6_Tw_Val0_0_1_dr(p, i)))
                    ' The removal test allows a 60-pixel margin on every side. Example: with
                    ' m_Screen_Width = 640, a slot is parked once x ≤ -60 or x ≥ 700, even if its
                    ' heading would bring it back.
                    If ch_Teki1_1_V6_Tw_Val0_0_1_x(p, i) <= 0 - 60 Or ch_Teki1_1_V6_Tw_Val0_0_1_x(p, i) >= m_Screen_Width + 60 Or ch_Teki1_1_V6_Tw_Val0_0_1_y(p, i) <= 0 - 60 Or ch_Teki1_1_V6_Tw_Val0_0_1_y(p, i) >= m_Screen_Height + 60 Then
                        ' Parks the bullet far right and vertically centred, stopped and inactive.
                        ' With m_Screen_Height = 480 the y is (480 - 10) / 2 = 235. The init routine uses the
                        ' same spot.
                        ch_Teki1_1_V6_Tw_Val0_0_1_x(p, i) = (m_Screen_Width + (2550 * 1))
                        ch_Teki1_1_V6_Tw_Val0_0_1_y(p, i) = (m_Screen_Height - 10) / 2
                        ch_Teki1_1_V6_Tw_Val0_0_1_dx(p, i) = 0
                        ch_Teki1_1_V6_Tw_Val0_0_1_dy(p, i) = 0
                        ch_Teki1_1_V6_Tw_Val0_0_1_active(p, i) = 0
                    End If
                    ' Slots with x ≤ 0 skip the hit test. The parked x of m_Screen_Width + 2550 is
                    ' positive, so a slot parked this frame still reaches the box test.
                    If ch_Teki1_1_V6_Tw_Val0_0_1_x(p, i) > 0 Then
                        ' The condition uses Or, so the test runs when ch_Jiki1_1_Active is 1 or
                        ' when ch_Jiki1_1_BonBon is still 0; either one is enough.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The bullet's point is taken as (x + 5, y + 5). The box spans Px + 20
                            ' to Px + 50 horizontally and Py + 30 to Py + 70 vertically, both
                            ' inclusive. Example: with Px = 100, x = 115 gives 120 and is inside,
                            ' while x = 114 gives 119 and is outside.
                            If (ch_Teki1_1_V6_Tw_Val0_0_1_x(p, i) + 5) >= (ch_Jiki1_1_Px + 20) And (ch_Teki1_1_V6_Tw_Val0_0_1_x(p, i) + 5) <= (ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_V6_Tw_Val0_0_1_y(p, i) + 5) >= (ch_Jiki1_1_Py + 30) And (ch_Teki1_1_V6_Tw_Val0_0_1_y(p, i) + 5) <= (ch_Jiki1_1_Py + 70) Then

                                    ' A hit only sets the flag to 1. The bullet stays active and
                                    ' keeps moving, so it can match again on later frames while it
                                    ' stays inside the box.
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
    ''' Resets every slot of set 2 to the parked, inactive state and clears each p's counter. The
    ''' arrays must be allocated first. m_Screen_Width and m_Screen_Height must already hold their values, because the
    ''' park position is computed from them.
    ''' </summary>
    Public Sub InitTeki1_1_V6_Tw_Val0_0_2()
        Dim p As Integer
        Dim i As Integer
        For p = 0 To ch_Teki1_1_MAX
            For i = 0 To 59
                ' The park x is m_Screen_Width + 2550, far beyond the 60-pixel removal margin.
                ' With a width of 640 it is 3190. The set-1 mover writes this same position when a
                ' bullet leaves the screen.
                ch_Teki1_1_V6_Tw_Val0_0_2_x(p, i) = (m_Screen_Width + (2550 * 1))
                ' "/" divides as Double, and the assignment rounds to Integer with halves going to
                ' even. m_Screen_Height = 481 gives 235.5, which rounds to 236.
                ch_Teki1_1_V6_Tw_Val0_0_2_y(p, i) = (m_Screen_Height - 10) / 2
                ch_Teki1_1_V6_Tw_Val0_0_2_dx(p, i) = 0
                ch_Teki1_1_V6_Tw_Val0_0_2_dy(p, i) = 0
                ' dr and drt start at zero, so the heading and the turn timer begin from a clean
                ' state.
                ch_Teki1_1_V6_Tw_Val0_0_2_dr(p, i) = 0.0
                ch_Teki1_1_V6_Tw_Val0_0_2_drt(p, i) = 0
                ' These per-slot counters and flags are zeroed together with the motion fields, so
                ' no value from an earlier use carries over into the slot's next use.
                ch_Teki1_1_V6_Tw_Val0_0_2_acnt(p, i) = 0
                ch_Teki1_1_V6_Tw_Val0_0_2_stf(p, i) = 0
                ch_Teki1_1_V6_Tw_Val0_0_2_bonbon(p, i) = 0
                ch_Teki1_1_V6_Tw_Val0_0_2_bonbon_cnt(p, i) = 0
                ' Setting active to 0 marks the slot as unused. In the set-1 mover above, any slot
                ' whose flag is not 1 is skipped entirely.
                ch_Teki1_1_V6_Tw_Val0_0_2_active(p, i) = 0
            Next
            ' cnt has one entry per p rather than per slot, so it is cleared once for each p,
            ' after all 60 of its slots have been reset.
            ch_Teki1_1_V6_Tw_Val0_0_2_cnt(p) = 0
        Next
    End Sub
End Class
