' Enemy shots for the form, in two families, each kept in parallel arrays indexed by enemy number
' (Kazu0) and shot slot (Kazu1). Each call to a Set routine advances that enemy's counter, and at
' fixed counts it fires a volley of slots through the matching Put routine. Put places an inactive
' slot relative to the enemy's position and marks it active. The Move routine turns each active
' shot's heading over time, steps it, parks it once it leaves the field, and raises the ship's hit
' flag on contact. m_Back_No decides which families and enemies take part, and Init must run
' before the first volley so that every V6 slot starts inactive and parked.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "  ColorName ( いろいろな色名 ) "

    '-----------------------------
    'Teki1-1 ( Teki1-1 )
    '-----------------------------
    'Val0_0_0

    'V2_Yw_Val0_0_0(Wing/y/Walk)

    Public Sub SetTeki1_1_V2_Yw_Val0_0_0(ByVal Kazu0 As Integer)
        ' Runs only for backgrounds 1, 3, 4 and 5. At counts 5, 10, …, 50 it fires slot n and slot
        ' n + 10, where n = count / 5 - 1; for example, count 20 fires slots 3 and 13. Slots 0-9
        ' and 10-19 are the halves that MoveTeki1_1_V2_Yw_Val0_0_0 turns in opposite directions,
        ' so each volley is a mirrored pair.
        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 4 Or m_Back_No = 5 Then
            ch_Teki1_1_V2_Yw_Val0_0_0_cnt(Kazu0) += 1
            If ch_Teki1_1_V2_Yw_Val0_0_0_cnt(Kazu0) = 5 Then PutTeki1_1_V2_Yw_Val0_0_0(Kazu0, 0) : PutTeki1_1_V2_Yw_Val0_0_0(Kazu0, 10)
            If ch_Teki1_1_V2_Yw_Val0_0_0_cnt(Kazu0) = 10 Then PutTeki1_1_V2_Yw_Val0_0_0(Kazu0, 1) : PutTeki1_1_V2_Yw_Val0_0_0(Kazu0, 11)
            If ch_Teki1_1_V2_Yw_Val0_0_0_cnt(Kazu0) = 15 Then PutTeki1_1_V2_Yw_Val0_0_0(Kazu0, 2) : PutTeki1_1_V2_Yw_Val0_0_0(Kazu0, 12)
            If ch_Teki1_1_V2_Yw_Val0_0_0_cnt(Kazu0) = 20 Then PutTeki1_1_V2_Yw_Val0_0_0(Kazu0, 3) : PutTeki1_1_V2_Yw_Val0_0_0(Kazu0, 13)
            If ch_Teki1_1_V2_Yw_Val0_0_0_cnt(Kazu0) = 25 Then PutTeki1_1_V2_Yw_Val0_0_0(Kazu0, 4) : PutTeki1_1_V2_Yw_Val0_0_0(Kazu0, 14)
            If ch_Teki1_1_V2_Yw_Val0_0_0_cnt(Kazu0) = 30 Then PutTeki1_1_V2_Yw_Val0_0_0(Kazu0, 5) : PutTeki1_1_V2_Yw_Val0_0_0(Kazu0, 15)
            If ch_Teki1_1_V2_Yw_Val0_0_0_cnt(Kazu0) = 35 Then PutTeki1_1_V2_Yw_Val0_0_0(Kazu0, 6) : PutTeki1_1_V2_Yw_Val0_0_0(Kazu0, 16)
            If ch_Teki1_1_V2_Yw_Val0_0_0_cnt(Kazu0) = 40 Then PutTeki1_1_V2_Yw_Val0_0_0(Kazu0, 7) : PutTeki1_1_V2_Yw_Val0_0_0(Kazu0, 17)
            If ch_Teki1_1_V2_Yw_Val0_0_0_cnt(Kazu0) = 45 Then PutTeki1_1_V2_Yw_Val0_0_0(Kazu0, 8) : PutTeki1_1_V2_Yw_Val0_0_0(Kazu0, 18)
            If ch_Teki1_1_V2_Yw_Val0_0_0_cnt(Kazu0) = 50 Then PutTeki1_1_V2_Yw_Val0_0_0(Kazu0, 9) : PutTeki1_1_V2_Yw_Val0_0_0(Kazu0, 19)
            ' For every enemy, 54 and 55 included, the counter returns to 0 once it reaches 300.
            ' The next call then sees 1, so the ten volleys repeat every 300 calls and calls 51 to
            ' 300 are quiet.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V2_Yw_Val0_0_0_cnt(Kazu0) >= 300 Then ch_Teki1_1_V2_Yw_Val0_0_0_cnt(Kazu0) = 0
            Else
                If ch_Teki1_1_V2_Yw_Val0_0_0_cnt(Kazu0) >= 300 Then ch_Teki1_1_V2_Yw_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each call is one step for every active V2 shot: turn the heading dr according to the timer
    ''' drt, move along dr, park the shot if it has gone off the field, then test it against the
    ''' ship.
    ''' </summary>
    Public Sub MoveTeki1_1_V2_Yw_Val0_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 19
                If ch_Teki1_1_V2_Yw_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    ' drt counts the steps since the shot was fired or since the timer last
                    ' wrapped, and the turning schedule below is keyed on it.
                    ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) += 1
                    ' Enemy 28 takes this branch on any background. For steps 1-16 the shot turns
                    ' by 2π/40 (9°) per step, 144° in all. For steps 17-200 it turns by 2π/600
                    ' (0.6°) per step, another 110.4°. Slots 0-9 subtract and slots 10-19 add, so
                    ' the two halves curve as mirror images.
                    If Kazu0 = 28 Then
                        If Kazu1 >= 0 And Kazu1 <= 9 Then
                            If ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 16 Then ch_Teki1_1_V2_Yw_Val0_0_0_dr(Kazu0, Kazu1) -= (Math.PI * 2 / 40)
                            If ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 17 And ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 200 Then ch_Teki1_1_V2_Yw_Val0_0_0_dr(Kazu0, Kazu1) -= (Math.PI * 2 / 600)
                            ' At 201 the timer only wraps to 0 and no turn is made on that step.
                            ' The next step reads 1, so the fast-turn phase repeats every 201
                            ' steps for as long as the shot lives.
                            If ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 201 Then ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                        End If
                        If Kazu1 >= 10 And Kazu1 <= 19 Then
                            If ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 16 Then ch_Teki1_1_V2_Yw_Val0_0_0_dr(Kazu0, Kazu1) += (Math.PI * 2 / 40)
                            If ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 17 And ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 200 Then ch_Teki1_1_V2_Yw_Val0_0_0_dr(Kazu0, Kazu1) += (Math.PI * 2 / 600)
                            If ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 201 Then ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                        End If
                    ElseIf m_Back_No = 5 And (Kazu0 >= 46 And Kazu0 <= 48) Then
                        ' Reached only on background 5 for enemies 46-48. For steps 1-20 the shot
                        ' turns by a fixed 0.11344640137963143 radians per step, then by 2° per
                        ' step through step 200, with the same wrap at 201.
                        If Kazu1 >= 0 And Kazu1 <= 9 Then
                            If ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 20 Then ch_Teki1_1_V2_Yw_Val0_0_0_dr(Kazu0, Kazu1) -= 0.11344640137963143
                            If ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 21 And ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 200 Then ch_Teki1_1_V2_Yw_Val0_0_0_dr(Kazu0, Kazu1) -= (Math.PI * 2 / 360) * 2
                            If ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 201 Then ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                        End If
                        If Kazu1 >= 10 And Kazu1 <= 19 Then
                            If ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 20 Then ch_Teki1_1_V2_Yw_Val0_0_0_dr(Kazu0, Kazu1) += 0.11344640137963143
                            If ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 21 And ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 200 Then ch_Teki1_1_V2_Yw_Val0_0_0_dr(Kazu0, Kazu1) += (Math.PI * 2 / 360) * 2
                            If ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 201 Then ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                        End If
                    Else
                        ' Every other enemy: 9° per step for steps 1-10 (90° in all), then 2° per
                        ' step for steps 11-200, which is 190 × 2° = 380°. The shot therefore
                        ' sweeps more than a full circle before the timer wraps.
                        If Kazu1 >= 0 And Kazu1 <= 9 Then
                            If ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 10 Then ch_Teki1_1_V2_Yw_Val0_0_0_dr(Kazu0, Kazu1) -= (Math.PI * 2 / 40)
                            If ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 11 And ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 200 Then ch_Teki1_1_V2_Yw_Val0_0_0_dr(Kazu0, Kazu1) -= (Math.PI * 2 / 360) * 2
                            If ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 201 Then ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0 '0か1
                        End If
                        If Kazu1 >= 10 And Kazu1 <= 19 Then
                            If ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 10 Then ch_Teki1_1_V2_Yw_Val0_0_0_dr(Kazu0, Kazu1) += (Math.PI * 2 / 40)
                            If ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 11 And ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) <= 200 Then ch_Teki1_1_V2_Yw_Val0_0_0_dr(Kazu0, Kazu1) += (Math.PI * 2 / 360) * 2
                            If ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) >= 201 Then ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0 '0か1
                        End If
                    End If
                    ' dx and dy scale the cosine and sine parts separately, and CInt rounds each
                    ' step to whole pixels. For example, dx = dy = 10 and dr = 0.9π give x +=
                    ' CInt(-9.51) = -10 and y += CInt(3.09) = 3.
                    ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) += CInt(ch_Teki1_1_V2_Yw_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V2_Yw_Val0_0_0_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) += CInt(ch_Teki1_1_V2_Yw_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V2_Yw_Val0_0_0_dr(Kazu0, Kazu1)))
                    ' A shot is kept until it is more than 60 pixels past any edge of the 0..m_Screen_Width
                    ' by 0..m_Screen_Height field.
                    If ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) <= 0 - 60 Or ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) >= m_Screen_Width + 60 Or ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) <= 0 - 60 Or ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) >= m_Screen_Height + 60 Then
                        ' A dead shot is parked far to the right (m_Screen_Width + 2550) at mid-height and
                        ' its speed is zeroed. The hit test below needs active = 1, so a parked
                        ' shot can never hit the ship.
                        ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) = m_Screen_Width + 30 * 85
                        ' Dividing with / gives a Double, which is rounded when stored in the
                        ' Integer. For example, m_Screen_Height = 480 gives 235.
                        ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) = (m_Screen_Height - 10) / 2
                        ch_Teki1_1_V2_Yw_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V2_Yw_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V2_Yw_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If
                    ' A shot whose x is 0 or less skips the ship test on this step.
                    If ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) > 0 Then '変身体と味方の本体が重なった時に本体が消失してしまう

                        ' The test runs while ch_Jiki1_1_Active is 1 or while ch_Jiki1_1_BonBon is
                        ' still 0.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The shot's point (x + 5, y + 5) must fall inside the box from Px +
                            ' 20 to Px + 50 and from Py + 30 to Py + 70, edges included. For
                            ' example, with Px = 100, a shot x from 115 to 145 is inside
                            ' horizontally.
                            If ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' Only the ship's flag is set. The shot is not deactivated
                                    ' here, so it keeps moving.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next 'Kazu1
        Next 'Kazu0
    End Sub

    'V6_Yw_Val0_0_0(Wing/y/Walk)

    Public Sub InitTeki1_1_V6_Yw_Val0_0_0()
        ' Puts all 60 slots of every enemy into the same parked state that
        ' MoveTeki1_1_V2_Yw_Val0_0_0 uses for dead shots, with no speed and all timers and flags
        ' cleared. Because PutTeki1_1_V6_Yw_Val0_0_0 only fills inactive slots, this makes every
        ' slot available.
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 59
                ch_Teki1_1_V6_Yw_Val0_0_0_x(Kazu0, Kazu1) = m_Screen_Width + 30 * 85
                ch_Teki1_1_V6_Yw_Val0_0_0_y(Kazu0, Kazu1) = (m_Screen_Height - 10) / 2
                ch_Teki1_1_V6_Yw_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Yw_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Yw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Yw_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Yw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Yw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Yw_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next 'Kazu1
            ' With the counter back at 0, the next SetTeki1_1_V6_Yw_Val0_0_0 call reads 1 and the
            ' volley schedule starts over.
            ch_Teki1_1_V6_Yw_Val0_0_0_cnt(Kazu0) = 0
        Next 'Kazu0
    End Sub

    ''' <summary>
    ''' Acts only on backgrounds 2 and 3, and only on an inactive slot. Calling it again for a live
    ''' slot changes nothing.
    ''' </summary>
    Public Sub PutTeki1_1_V6_Yw_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If m_Back_No = 2 Then
            If ch_Teki1_1_V6_Yw_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
                If Kazu0 >= 15 And Kazu0 <= 18 Then
                    If Kazu1 >= 0 And Kazu1 <= 29 Then
                        ' Works out to x = Px - 145 - 1.3·Rt1_2 - 7.8·Rt1_3 - 0.4·Rt1_4 and y = Py
                        ' - 101. The right-hand point below is Px + 165 plus the same terms, so
                        ' with all Rt terms 0 the two spawn points sit at Px - 145 and Px + 165,
                        ' mirrored about Px + 10.
                        ch_Teki1_1_V6_Yw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 65 - 2 * 40 - 1.3 * ch_Teki1_1_Rt1_2(Kazu0) - 2 * 3.9 * ch_Teki1_1_Rt1_3(Kazu0) - 0.4 * ch_Teki1_1_Rt1_4(Kazu0)
                        ch_Teki1_1_V6_Yw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 36 - 30 - 26 - 29 + 35
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 59 Then
                        ch_Teki1_1_V6_Yw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 65 + 2 * 40 + 1.3 * ch_Teki1_1_Rt1_2(Kazu0) + 2 * 3.9 * ch_Teki1_1_Rt1_3(Kazu0) + 0.4 * ch_Teki1_1_Rt1_4(Kazu0) + 160 - 2 * 5
                        ch_Teki1_1_V6_Yw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 36 - 30 - 26 - 29 + 35
                    End If
                End If
                If Kazu0 >= 15 And Kazu0 <= 18 Then
                    ch_Teki1_1_V6_Yw_Val0_0_0_dx(Kazu0, Kazu1) = 2 * 5
                    ch_Teki1_1_V6_Yw_Val0_0_0_dy(Kazu0, Kazu1) = 2 * 5
                End If
                ' A heading of π gives cos = -1, so slots 0-29 start toward smaller x. A heading
                ' of 0 sends slots 30-59 toward larger x, each away from the side it was placed
                ' on.
                If Kazu1 >= 0 And Kazu1 <= 29 Then ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
                If Kazu1 >= 30 And Kazu1 <= 59 Then ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Yw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ' Every per-shot counter and flag is cleared and stf is set to 1 before active
                ' goes to 1, so a reused slot carries nothing over from its last flight.
                ch_Teki1_1_V6_Yw_Val0_0_0_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V6_Yw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Yw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Yw_Val0_0_0_active(Kazu0, Kazu1) = 1
            End If
        End If


        If m_Back_No = 3 Then
            If ch_Teki1_1_V6_Yw_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    If Kazu1 >= 0 And Kazu1 <= 29 Then
                        ' Rt1_4 is scaled twice (3.9 and 5.4, 9.3 in all), giving x = Px - 165 -
                        ' 0.8·Rt1_2 - 4.1·Rt1_3 - 9.3·Rt1_4 and y = Py + 6. The right point is Px
                        ' + 185 plus the same terms, again mirrored about Px + 10.
                        ch_Teki1_1_V6_Yw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 - 3 * 30 - 0.8 * ch_Teki1_1_Rt1_2(Kazu0) - 4.1 * ch_Teki1_1_Rt1_3(Kazu0) - 3.9 * ch_Teki1_1_Rt1_4(Kazu0) - 5.4 * ch_Teki1_1_Rt1_4(Kazu0)
                        ch_Teki1_1_V6_Yw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 26 - 37 + 10 + 24 + 40
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 59 Then
                        ch_Teki1_1_V6_Yw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 + 3 * 30 + 0.8 * ch_Teki1_1_Rt1_2(Kazu0) + 4.1 * ch_Teki1_1_Rt1_3(Kazu0) + 3.9 * ch_Teki1_1_Rt1_4(Kazu0) + 5.4 * ch_Teki1_1_Rt1_4(Kazu0) + 180 - 2 * 5
                        ch_Teki1_1_V6_Yw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 26 - 37 + 10 + 24 + 40
                    End If
                End If
                If Kazu0 >= 22 And Kazu0 <= 25 Then
                    If Kazu1 >= 0 And Kazu1 <= 29 Then
                        ' Left point x = Px - 85 - 1.8·Rt1_2 and right point x = Px + 105 +
                        ' 1.8·Rt1_2, both at y = Py + 107, so they are mirrored about Px + 10.
                        ch_Teki1_1_V6_Yw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 - 50 - 1.8 * ch_Teki1_1_Rt1_2(Kazu0)
                        ch_Teki1_1_V6_Yw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 + 43 + 54 + 20
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 59 Then
                        ch_Teki1_1_V6_Yw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 1.8 * ch_Teki1_1_Rt1_2(Kazu0) + 2 * 50 - 2 * 5
                        ch_Teki1_1_V6_Yw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 + 43 + 54 + 20
                    End If
                End If
                ' Only the enemies placed above get a speed of 10 on both axes.
                If (Kazu0 >= 19 And Kazu0 <= 21) Or (Kazu0 >= 22 And Kazu0 <= 25) Then
                    ch_Teki1_1_V6_Yw_Val0_0_0_dx(Kazu0, Kazu1) = 2 * 5
                    ch_Teki1_1_V6_Yw_Val0_0_0_dy(Kazu0, Kazu1) = 2 * 5
                End If
                If Kazu1 >= 0 And Kazu1 <= 29 Then ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
                If Kazu1 >= 30 And Kazu1 <= 59 Then ch_Teki1_1_V6_Yw_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Yw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Yw_Val0_0_0_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V6_Yw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Yw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Yw_Val0_0_0_active(Kazu0, Kazu1) = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on backgrounds 2 and 3. At counts 5, 10, …, 50 it fires six slots, n, n + 10, …, n +
    ''' 50, where n = count / 5 - 1. For example, count 15 fires 2, 12 and 22 on the left and 32, 42
    ''' and 52 on the right. All 60 slots have been issued by count 50. A slot still alive from the
    ''' previous cycle is skipped by the Put routine rather than reissued.
    ''' </summary>
    Public Sub SetTeki1_1_V6_Yw_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No = 2 Or m_Back_No = 3 Then
            ch_Teki1_1_V6_Yw_Val0_0_0_cnt(Kazu0) += 1
            If ch_Teki1_1_V6_Yw_Val0_0_0_cnt(Kazu0) = 5 Then PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 0) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 10) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 20) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 30) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 40) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 50)
            If ch_Teki1_1_V6_Yw_Val0_0_0_cnt(Kazu0) = 10 Then PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 1) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 11) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 21) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 31) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 41) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 51)
            If ch_Teki1_1_V6_Yw_Val0_0_0_cnt(Kazu0) = 15 Then PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 2) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 12) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 22) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 32) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 42) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 52)
            If ch_Teki1_1_V6_Yw_Val0_0_0_cnt(Kazu0) = 20 Then PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 3) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 13) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 23) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 33) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 43) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 53)
            If ch_Teki1_1_V6_Yw_Val0_0_0_cnt(Kazu0) = 25 Then PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 4) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 14) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 24) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 34) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 44) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 54)
            If ch_Teki1_1_V6_Yw_Val0_0_0_cnt(Kazu0) = 30 Then PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 5) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 15) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 25) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 35) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 45) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 55)
            If ch_Teki1_1_V6_Yw_Val0_0_0_cnt(Kazu0) = 35 Then PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 6) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 16) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 26) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 36) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 46) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 56)
            If ch_Teki1_1_V6_Yw_Val0_0_0_cnt(Kazu0) = 40 Then PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 7) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 17) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 27) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 37) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 47) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 57)
            If ch_Teki1_1_V6_Yw_Val0_0_0_cnt(Kazu0) = 45 Then PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 8) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 18) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 28) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 38) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 48) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 58)
            If ch_Teki1_1_V6_Yw_Val0_0_0_cnt(Kazu0) = 50 Then PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 9) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 19) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 29) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 39) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 49) : PutTeki1_1_V6_Yw_Val0_0_0(Kazu0, 59)
            ' As in the V2 routine, every enemy's counter returns to 0 at 300, so the volleys
            ' repeat every 300 calls.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V6_Yw_Val0_0_0_cnt(Kazu0) >= 300 Then ch_Teki1_1_V6_Yw_Val0_0_0_cnt(Kazu0) = 0
            Else
                If ch_Teki1_1_V6_Yw_Val0_0_0_cnt(Kazu0) >= 300 Then ch_Teki1_1_V6_Yw_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub
#End Region  'Consts-Variables

End Class
