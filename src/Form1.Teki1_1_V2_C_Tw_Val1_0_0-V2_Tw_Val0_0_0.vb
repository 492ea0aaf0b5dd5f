' Drives two groups of enemy bullet arrays on the form. Each array is indexed by shooter i, from 0
' to ch_Teki1_1_MAX, and by bullet slot n, from 0 to 19. MoveTeki1_1_V2_C_Tw_Val1_0_0 is a
' per-frame step: for each active slot it advances a turn counter, bends the heading by a rate
' chosen from m_Back_No and the shooter index, and moves the bullet along that heading. It then
' retires the bullet once it is 60 pixels past any edge, and flags the player as hit when the
' bullet enters the player's box. InitTeki1_1_V2_Tw_Val0_0_0 puts every slot of the
' _V2_Tw_Val0_0_0 arrays, a separate set from those the move routine updates, into the same
' parked, inactive state that retirement uses. Both routines read the form's screen size fields,
' and every array they touch must span at least ch_Teki1_1_MAX by 19.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Teki
    'Teki1_1_V2_C--------------------------------
    '--------------------------------------------
    '
    'Teki1_1_V2------------------------------------------
    '------------------------------------------------------

    Public Sub MoveTeki1_1_V2_C_Tw_Val1_0_0()
        Dim i, n As Integer
        For i = 0 To ch_Teki1_1_MAX Step 1
            For n = 0 To 19 Step 1
                ' Only slots whose active flag is exactly 1 are processed; any other slot keeps
                ' its stored values untouched this frame.
                If ch_Teki1_1_V2_C_Tw_Val1_0_0_active(i, n) = 1 Then

                    ' drt counts frames since its last reset and is bumped before any branch reads
                    ' it, so after a reset to 0 the next frame sees 1 and the turning window 1 to
                    ' 200 starts over, giving 201 frames per cycle with 200 of them turning. When
                    ' m_Back_No is not 3, 4 or 5, or the shooter index falls outside every range
                    ' below, nothing resets drt and dr never changes, so the bullet flies
                    ' straight.
                    ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) += 1
                    ' Stage 3 applies one rule to every shooter: slots 0 to 9 turn one way and
                    ' slots 10 to 19 the other way at 0.6 degrees per frame, giving two mirrored
                    ' fans of ten. dr is in radians, so 0.6 * PI / 180 is about 0.01047 per frame,
                    ' and a full 200-frame window adds 120 degrees.
                    If m_Back_No = 3 Then
                        If n >= 0 And n <= 9 Then
                            ' The 1 to 10 and 11 to 200 windows add the same amount, so together
                            ' they act as one turning span from 1 to 200.
                            If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 1 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 10 Then
                                ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) += 0.6 * Math.PI / 180
                            End If
                            If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 11 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 200 Then
                                ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) += 0.6 * Math.PI / 180
                            End If
                            ' Reaching 201 resets the counter and skips turning for that frame; dr
                            ' itself is kept, so the next cycle bends on from the current heading
                            ' instead of from the launch angle.
                            If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 201 Then
                                ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) = 0
                            End If
                        End If
                        ' Mirror half of the fan: the same windows with the opposite sign.
                        If n >= 10 And n <= 19 Then
                            If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 1 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 10 Then
                                ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) -= 0.6 * Math.PI / 180
                            End If
                            If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 11 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 200 Then
                                ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) -= 0.6 * Math.PI / 180
                            End If
                            If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 201 Then
                                ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) = 0
                            End If
                        End If
                    End If

                    '敵クラス当たり動作
                    If m_Back_No = 4 Then
                        ' In stage 4, shooters 15 to 18 turn in the reverse sense from the other
                        ' groups: slots 0 to 9 decrease dr and slots 10 to 19 increase it. The
                        ' rate is 0.8 degrees per frame, or 160 degrees per 200-frame window.
                        If i >= 15 And i <= 18 Then
                            If n >= 0 And n <= 9 Then
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 1 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 10 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) -= 0.800 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 11 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 200 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) -= 0.800 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 201 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) = 0
                                End If
                            End If
                            If n >= 10 And n <= 19 Then
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 1 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 10 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) += 0.800 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 11 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 200 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) += 0.800 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 201 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) = 0
                                End If
                            End If
                        End If
                        ' And binds tighter than Or in Visual Basic, so this reads as three index
                        ' ranges: 22 to 25, 41 to 45 and 46 to 48. Together with 15 to 18, these
                        ' are the only stage-4 shooters that turn; the rest fly straight with a
                        ' growing drt.
                        If i >= 22 And i <= 25 Or i >= 41 And i <= 45 Or i >= 46 And i <= 48 Then
                            If n >= 0 And n <= 9 Then
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 1 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 10 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) += 0.800 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 11 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 200 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) += 0.800 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 201 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) = 0
                                End If
                            End If
                            If n >= 10 And n <= 19 Then
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 1 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 10 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) -= 0.800 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 11 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 200 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) -= 0.800 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 201 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) = 0
                                End If
                            End If
                        End If
                    End If


                    '敵クラス組み合わせ
                    If m_Back_No = 5 Then
                        ' Stage 5 gives each shooter group its own rate while keeping the split of
                        ' slots 0 to 9 positive and 10 to 19 negative. The rates are 0.8 degrees
                        ' for shooters 15 to 18, 2.0 for 19 to 21, and 1.7 for both 41 to 45 and
                        ' 46 to 48.
                        If i >= 15 And i <= 18 Then
                            If n >= 0 And n <= 9 Then
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 1 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 10 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) += 0.800 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 11 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 200 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) += 0.800 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 201 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) = 0
                                End If
                            End If
                            If n >= 10 And n <= 19 Then
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 1 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 10 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) -= 0.800 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 11 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 200 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) -= 0.800 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 201 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) = 0
                                End If
                            End If
                        End If

                        ' At 2.0 degrees per frame, a full 200-frame window turns 400 degrees, so
                        ' these bullets swing past a full circle before the counter resets.
                        If i >= 19 And i <= 21 Then
                            If n >= 0 And n <= 9 Then
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 1 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 10 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) += 2.0 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 11 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 200 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) += 2.0 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 201 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) = 0
                                End If
                            End If
                            If n >= 10 And n <= 19 Then
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 1 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 10 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) -= 2.0 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 11 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 200 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) -= 2.0 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 201 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) = 0
                                End If
                            End If
                        End If

                        ' At 1.7 degrees per frame, one window turns 340 degrees.
                        If i >= 41 And i <= 45 Then
                            If n >= 0 And n <= 9 Then
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 1 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 10 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) += 1.7 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 11 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 200 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) += 1.7 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 201 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) = 0
                                End If
                            End If
                            If n >= 10 And n <= 19 Then
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 1 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 10 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) -= 1.7 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 11 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 200 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) -= 1.7 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 201 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) = 0
                                End If
                            End If
                        End If

                        ' Same rate and sense as shooters 41 to 45; the two ranges are tested
                        ' separately but behave alike in this stage.
                        If i >= 46 And i <= 48 Then
                            If n >= 0 And n <= 9 Then
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 1 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 10 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) += 1.7 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 11 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 200 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) += 1.7 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 201 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) = 0
                                End If
                            End If
                            If n >= 10 And n <= 19 Then
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 1 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 10 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) -= 1.7 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 11 And ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) <= 200 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n) -= 1.7 * Math.PI / 180
                                End If
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) >= 201 Then
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(i, n) = 0
                                End If
                            End If
                        End If
                    End If


                    ' The step is split per axis: dx scales the cosine and dy scales the sine, so
                    ' unequal dx and dy stretch the path into an ellipse-like curve instead of a
                    ' circle. CInt rounds each step to the nearest integer, with ties going to the
                    ' even value, before it is added to the position.
                    ch_Teki1_1_V2_C_Tw_Val1_0_0_x(i, n) += CInt(ch_Teki1_1_V2_C_Tw_Val1_0_0_dx(i, n) * Math.Cos(ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n)))
                    ' Rounding can swallow a small component. With dy = 5 and dr = 0.6 degrees, 5
                    ' * sin(0.01047) is about 0.052, which rounds to 0. y therefore stays put
                    ' until dy * sin(dr) reaches about 0.5, which for dy = 5 happens near dr = 5.7
                    ' degrees.
                    ch_Teki1_1_V2_C_Tw_Val1_0_0_y(i, n) += CInt(ch_Teki1_1_V2_C_Tw_Val1_0_0_dy(i, n) * Math.Sin(ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(i, n)))

                    ' The 60-pixel margin past each edge lets a bullet leave the view completely
                    ' before it is retired. m_Screen_Width bounds x and m_Screen_Height bounds y.
                    If ch_Teki1_1_V2_C_Tw_Val1_0_0_x(i, n) <= -60 Or ch_Teki1_1_V2_C_Tw_Val1_0_0_x(i, n) >= m_Screen_Width + 60 Or _
                        ch_Teki1_1_V2_C_Tw_Val1_0_0_y(i, n) <= -60 Or ch_Teki1_1_V2_C_Tw_Val1_0_0_y(i, n) >= m_Screen_Height + 60 Then
                        ' Retirement parks the bullet 850 * 3 = 2550 pixels past the screen width,
                        ' which also lies well beyond the 60-pixel retirement margin.
                        ch_Teki1_1_V2_C_Tw_Val1_0_0_x(i, n) = m_Screen_Width + (850 * 3)
                        ' Example: m_Screen_Height = 480 gives 470 / 2 = 235; m_Screen_Height = 481 gives 235.5, which
                        ' rounds to 236.
                        ch_Teki1_1_V2_C_Tw_Val1_0_0_y(i, n) = CInt((m_Screen_Height - 10) / 2)
                        ' Zeroing dx, dy and active stops the slot from moving and keeps it out of
                        ' processing on later frames; dr and drt keep their values in this
                        ' routine.
                        ch_Teki1_1_V2_C_Tw_Val1_0_0_dx(i, n) = 0
                        ch_Teki1_1_V2_C_Tw_Val1_0_0_dy(i, n) = 0
                        ch_Teki1_1_V2_C_Tw_Val1_0_0_active(i, n) = 0
                    End If

                    ' The hit test runs only while x is positive, so a bullet at or left of x = 0
                    ' never hits. It also runs on the frame the bullet is retired, against the
                    ' parked position.
                    If ch_Teki1_1_V2_C_Tw_Val1_0_0_x(i, n) > 0 Then
                        ' The test is made when the player is active or has not already been hit.
                        ' A hit only sets ch_Jiki1_1_BonBon to 1; the bullet stays active and
                        ' keeps flying.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The bullet's point is its position offset by 5 on each axis. That
                            ' point is tested against a box 30 wide, from Px + 20 to Px + 50, and
                            ' 40 tall, from Py + 30 to Py + 70, with every bound inclusive.
                            ' Example: with Px = 100 and Py = 200, a bullet hits for x from 115 to
                            ' 145 and y from 225 to 265.
                            If ch_Teki1_1_V2_C_Tw_Val1_0_0_x(i, n) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V2_C_Tw_Val1_0_0_x(i, n) + 5 <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_y(i, n) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V2_C_Tw_Val1_0_0_y(i, n) + 5 <= ch_Jiki1_1_Py + 70 Then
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
    ''' Resets the _V2_Tw_Val0_0_0 arrays for every shooter and slot. The move routine in this class
    ''' reads the _V2_C_Tw_Val1_0_0 arrays instead, so this routine leaves those untouched.
    ''' </summary>
    Public Sub InitTeki1_1_V2_Tw_Val0_0_0()
        Dim i, n As Integer
        For i = 0 To ch_Teki1_1_MAX Step 1
            For n = 0 To 19 Step 1
                ' Each slot starts in the same parked state that the move routine uses on
                ' retirement: x sits 2550 pixels past the right edge, y sits near the vertical
                ' centre, and velocity is zero.
                ch_Teki1_1_V2_Tw_Val0_0_0_x(i, n) = m_Screen_Width + (850 * 3)
                ch_Teki1_1_V2_Tw_Val0_0_0_y(i, n) = CInt((m_Screen_Height - 10) / 2)
                ch_Teki1_1_V2_Tw_Val0_0_0_dx(i, n) = 0
                ch_Teki1_1_V2_Tw_Val0_0_0_dy(i, n) = 0
                ' Heading and turn counter both start at 0, so a slot that is launched without
                ' setting them begins aimed along positive x at the start of a turning cycle.
                ch_Teki1_1_V2_Tw_Val0_0_0_dr(i, n) = 0
                ch_Teki1_1_V2_Tw_Val0_0_0_drt(i, n) = 0
                ch_Teki1_1_V2_Tw_Val0_0_0_acnt(i, n) = 0
                ch_Teki1_1_V2_Tw_Val0_0_0_stf(i, n) = 0
                ch_Teki1_1_V2_Tw_Val0_0_0_bonbon(i, n) = 0
                ch_Teki1_1_V2_Tw_Val0_0_0_bonbon_cnt(i, n) = 0
                ' Clearing active last in the slot does not change the result, since nothing
                ' inside this loop reads it; a cleared slot is skipped by any routine that checks
                ' the flag.
                ch_Teki1_1_V2_Tw_Val0_0_0_active(i, n) = 0
            Next
            ' The per-shooter counter is cleared once for each shooter, after all 20 of that
            ' shooter's slots have been reset.
            ch_Teki1_1_V2_Tw_Val0_0_0_cnt(i) = 0
        Next
    End Sub
End Class
