' Drives the shots and particle sets tied to enemy slot 56, each stored as parallel fixed-size
' arrays (position, speed, angle, timers, active flag) indexed by slot. While m_Back_No is 4,
' SetTeki advances a 40-slot turning pattern, and Put_Ptn spawns it four at a time through
' PutTeki. MoveTeki then steers each bullet, moves it, frees it off-screen and tests it against
' the ch_Jiki1_1 position. The backfire set and the three Bakuhatuen sets each pair an Init
' method, which parks every slot far off-screen with zero speed, with a Move method that refills
' free slots from enemy 56's position while a condition holds, then moves and frees them. Every
' spawner writes only into slots whose active flag is 0, so a live slot keeps its state until it
' is freed or re-initialised.
Partial Public Class Form1
    Inherits Form
    ''' <summary>
    ''' Counter for the Toujyou set; InitTeki1_1_Toujyou_56_St1_V5_Val0_0_0 zeroes it, and it is
    ''' separate from the ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_cnt that SetTeki advances.
    ''' </summary>
    Public ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_cnt As Integer

    ''' <summary>
    ''' Arms one pattern slot at a fixed offset from enemy 56, with speed 8 on each axis and a start
    ''' angle set by its group of ten. A slot that is still active is left untouched, so a spawn
    ''' that comes due while that slot is in flight is skipped.
    ''' </summary>
    Public Sub PutTeki1_1_56_St4_V4_Yw_Enk_Val0_0_0(Kazu1 As Integer)

        If ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_active(Kazu1) = 0 Then

            If Kazu1 >= 0 And Kazu1 <= 9 Then

                ' The offsets sum to (-287, -195) from enemy 56, and group 20-29 uses (+307,
                ' -195), so the two sit mirrored about Px + 10. An angle of 180 degrees gives cos
                ' -1, so the first step is x - 8.
                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 384 + 15 + 379 - 297
                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 50 - 183 + 114 - 118 + 42
                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dx(Kazu1) = 8
                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dy(Kazu1) = 8
                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dr(Kazu1) = 180 * Math.PI / 180

            End If

            If Kazu1 >= 10 And Kazu1 <= 19 Then

                ' The offsets sum to (-360, -38), and group 30-39 mirrors this at (+380, -38)
                ' about Px + 10. At 135 degrees, 8 * cos is -5.66 and 8 * sin is 5.66, which CInt
                ' in MoveTeki rounds to steps of -6 and +6.
                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 384 + 15 + 379 - 380 + 10
                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 50 - 183 + 114 + 57 + 24
                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dx(Kazu1) = 8
                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dy(Kazu1) = 8
                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dr(Kazu1) = 135 * Math.PI / 180

            End If

            If Kazu1 >= 20 And Kazu1 <= 29 Then

                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 384 + 15 + 379 + 297
                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 50 - 183 + 114 - 118 + 42
                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dx(Kazu1) = 8
                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dy(Kazu1) = 8
                ' An angle of 0 mirrors group 0-9's 180 degrees, and MoveTeki turns this group the
                ' opposite way, so the two paths stay symmetric.
                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dr(Kazu1) = 0 * Math.PI / 180

            End If

            If Kazu1 >= 30 And Kazu1 <= 39 Then

                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 384 + 15 + 379 + 380 - 10
                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 50 - 183 + 114 + 57 + 24
                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dx(Kazu1) = 8
                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dy(Kazu1) = 8
                ' 45 degrees mirrors group 10-19's 135 degrees about the vertical.
                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dr(Kazu1) = 45 * Math.PI / 180

            End If

            ' Clearing drt restarts MoveTeki's turning schedule at its fast phase, and active is
            ' set only after every other field is ready.
            ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_active(Kazu1) = 1

        End If

    End Sub
    ''' <summary>
    ''' Fires volley ie1 (0 to 9) when the shared count equals 10 + 10 * ie1, placing one bullet per
    ''' group in slots ie1, 10+ie1, 20+ie1 and 30+ie1. For example, ie1 = 3 fires at count 40 into
    ''' slots 3, 13, 23 and 33.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0(ie1 As Integer)

        If ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_cnt = 10 + 10 * ie1 Then

            PutTeki1_1_56_St4_V4_Yw_Enk_Val0_0_0(ie1)
            PutTeki1_1_56_St4_V4_Yw_Enk_Val0_0_0(10 + ie1)
            PutTeki1_1_56_St4_V4_Yw_Enk_Val0_0_0(20 + ie1)
            PutTeki1_1_56_St4_V4_Yw_Enk_Val0_0_0(30 + ie1)

        End If

    End Sub
    ''' <summary>
    ''' Advances the pattern count by one per call while m_Back_No is 4 and offers it to all ten
    ''' volleys; because the trigger counts are distinct, at most one volley fires per call.
    ''' </summary>
    Public Sub SetTeki1_1_56_St4_V4_Yw_Enk_Val0_0_0()

        Dim i1 As Integer

        If m_Back_No = 4 Then

            ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_cnt += 1

            For i1 = 0 To 9

                Put_Ptn_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0(i1)

            Next i1

            ' Wrapping at 180 gives a 180-call cycle: volleys at counts 10 through 100, then 80
            ' quiet calls. The call after the reset sees count 1, so count 0 never triggers a
            ' volley.
            If ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_cnt >= 180 Then ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_cnt = 0

        End If

    End Sub
    ''' <summary>
    ''' Steps every active pattern slot once: advances its turning timer, bends its angle, moves it
    ''' along that angle, frees it once off-screen, then checks it against ch_Jiki1_1.
    ''' </summary>
    Public Sub MoveTeki1_1_56_St4_V4_Yw_Enk_Val0_0_0()

        Dim tm1 As Integer

        For tm1 = 0 To 39

            '自機に対する当たり判定
            If ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_active(tm1) = 1 Then

                ' drt runs from 1 to 300; during the first 30 calls the bullet turns fast, and for
                ' the rest it turns 1 degree per call.
                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) += 1

                If tm1 >= 0 And tm1 <= 9 Then

                    ' Group 0-9 turns 3 degrees down per call for 30 calls, taking 180 to 90
                    ' degrees, then 1 degree per call. Group 20-29 below does the same upward from
                    ' 0 to 90, mirroring it.
                    If ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) >= 1 And
                        ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) <= 30 Then

                        ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dr(tm1) -= 3 * Math.PI / 180

                    End If

                    If ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) >= 31 And
                        ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) <= 300 Then

                        ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dr(tm1) -= 1 * Math.PI / 180

                    End If

                    ' At 301 the timer drops to 0 with no turn on this call, so the next call sees
                    ' 1 and the 30-call fast turn starts again.
                    If ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) >= 301 Then

                        ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) = 0

                    End If

                End If

                If tm1 >= 10 And tm1 <= 19 Then

                    ' Group 10-19 turns 2 degrees per call for 30 calls, going from 135 to 75
                    ' degrees, which mirrors group 30-39 going from 45 to 105.
                    If ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) >= 1 And
                        ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) <= 30 Then

                        ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dr(tm1) -= 2 * Math.PI / 180

                    End If

                    If ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) >= 31 And
                        ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) <= 300 Then

                        ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dr(tm1) -= 1 * Math.PI / 180

                    End If

                    If ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) >= 301 Then

                        ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) = 0

                    End If

                End If

                ' Same schedule as group 0-9 with the turn direction reversed.
                If tm1 >= 20 And tm1 <= 29 Then

                    If ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) >= 1 And
                        ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) <= 30 Then

                        ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dr(tm1) += 3 * Math.PI / 180

                    End If

                    If ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) >= 31 And
                        ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) <= 300 Then

                        ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dr(tm1) += 1 * Math.PI / 180

                    End If

                    If ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) >= 301 Then

                        ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) = 0

                    End If

                End If

                If tm1 >= 30 And tm1 <= 39 Then

                    If ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) >= 1 And
                        ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) <= 30 Then

                        ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dr(tm1) += 2 * Math.PI / 180

                    End If

                    If ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) >= 31 And
                        ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) <= 300 Then

                        ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dr(tm1) += 1 * Math.PI / 180

                    End If

                    If ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) >= 301 Then

                        ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(tm1) = 0

                    End If

                End If

                ' CInt rounds each step to a whole number. At 180 degrees, cos is -1 and sin is
                ' about 1.2e-16, giving steps of -8 and 0.
                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_x(tm1) = ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_x(tm1) +
                                                              CInt(ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dx(tm1) *
                                                              Math.Cos(ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dr(tm1)))
                ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_y(tm1) = ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_y(tm1) +
                                                              CInt(ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dy(tm1) *
                                                              Math.Sin(ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dr(tm1)))

                ' A bullet more than 60 px outside the m_Screen_Width by m_Screen_Height field is parked far right with
                ' zero speed and freed. PutTeki restores dx and dy to 8 on reuse.
                If ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_x(tm1) <= -60 Or ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_x(tm1) >= m_Screen_Width + 60 Or
                   ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_y(tm1) <= -60 Or ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_y(tm1) >= m_Screen_Height + 60 Then

                    ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_x(tm1) = m_Screen_Width + 2550
                    ' Halving m_Screen_Height - 10 centres the parked bullet vertically; for
                    ' example, a height of 500 gives 245.
                    ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_y(tm1) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dx(tm1) = 0
                    ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dy(tm1) = 0
                    ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_active(tm1) = 0

                End If

                ' Bullets at or left of x = 0 skip the hit test, but a bullet freed on this call
                ' is still tested at its parked position.
                If ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_x(tm1) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The bullet's point (x + 5, y + 5) hits when it lies 20 to 30 px right of
                        ' ch_Jiki1_1_Px and 30 to 70 px below ch_Jiki1_1_Py. For example, Px = 100
                        ' and Py = 200 need x in 115..125 and y in 225..265.
                        If ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_x(tm1) + 5 >= ch_Jiki1_1_Px + 20 And
                           ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_x(tm1) + 5 <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_y(tm1) + 5 >= ch_Jiki1_1_Py + 30 And
                               ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_y(tm1) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ' The hit only sets this flag; the bullet stays active and keeps
                                ' moving.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If

            End If

        Next tm1

    End Sub
    ''' <summary>
    ''' Parks all 100 backfire slots at (-2550, -3550) with zero speed and marks them free, so the
    ''' Move method refills each one on its next call while enemy 56 is active.
    ''' </summary>
    Public Sub InitTeki1_1_56_BackFire1_1_0()

        Dim i1 As Integer

        For i1 = 0 To 99

            ch_Teki1_1_56_BackFire1_1_0_x(i1) = -2550
            ch_Teki1_1_56_BackFire1_1_0_y(i1) = -3550
            ch_Teki1_1_56_BackFire1_1_0_dx(i1) = 0
            ch_Teki1_1_56_BackFire1_1_0_dy(i1) = 0
            ch_Teki1_1_56_BackFire1_1_0_active(i1) = 0

        Next i1

        ch_Teki1_1_56_BackFire1_1_0_cnt = 0

    End Sub
    ''' <summary>
    ''' Runs only while m_Back_No is 1. While enemy 56 is active, every free slot is refilled on the
    ''' same call, so the set stays full and a freed slot respawns on the next call. When enemy 56
    ''' is inactive, live slots keep moving until freed, and none are refilled.
    ''' </summary>
    Public Sub MoveTeki1_1_56_BackFire1_1_0()

        Dim i1 As Integer

        If m_Back_No = 1 Then

            ' A new Random is created on each call and shared by the spawn draws and the jitter
            ' draws.
            Dim tr1 As System.Random = New System.Random()

            For i1 = 0 To 99

                If ch_Teki1_1_Active(56) = 1 Then

                    If ch_Teki1_1_56_BackFire1_1_0_active(i1) = 0 And
                   ch_Teki1_1_Active(56) = 1 Then

                        ' Slots 0-49 spawn left of enemy 56 and slots 50-99 spawn right of it,
                        ' pushed outward by S = 2.2*Rt1_2 + 2.5*Rt1_3 + 2*Rt1_4 + 2*Rt1_5. This
                        ' gives x = Px - 65 - S or Px + 95 + S, mirrored about Px + 15; with S =
                        ' 0, the two sides are Px - 65 and Px + 95.
                        If i1 >= 0 And i1 <= 49 Then

                            ch_Teki1_1_56_BackFire1_1_0_x(i1) = ch_Teki1_1_Px(56) - 65 - 80 -
                                                                2.2 * ch_Teki1_1_Rt1_2(56) - 2.5 * ch_Teki1_1_Rt1_3(56) -
                                                                2 * ch_Teki1_1_Rt1_4(56) - 2 * ch_Teki1_1_Rt1_5(56) + 80

                            ' Both sides spawn on the row y = Py - 95.
                            ch_Teki1_1_56_BackFire1_1_0_y(i1) = ch_Teki1_1_Py(56) - 115 - 98 + 118

                        End If

                        If i1 >= 50 And i1 <= 99 Then

                            ch_Teki1_1_56_BackFire1_1_0_x(i1) = ch_Teki1_1_Px(56) - 65 + 80 +
                                                                2.2 * ch_Teki1_1_Rt1_2(56) + 2.5 * ch_Teki1_1_Rt1_3(56) +
                                                                2 * ch_Teki1_1_Rt1_4(56) + 2 * ch_Teki1_1_Rt1_5(56) + 80

                            ch_Teki1_1_56_BackFire1_1_0_y(i1) = ch_Teki1_1_Py(56) - 115 - 98 + 118

                        End If

                        ' dx falls in -2..2 and is most often 0; dy falls in 8..45 and is
                        ' subtracted each call, so every particle moves toward smaller y.
                        ch_Teki1_1_56_BackFire1_1_0_dx(i1) = tr1.Next(3) - tr1.Next(3)
                        ch_Teki1_1_56_BackFire1_1_0_dy(i1) = tr1.Next(38) + 8

                        ch_Teki1_1_56_BackFire1_1_0_active(i1) = 1

                    End If

                End If

                If ch_Teki1_1_56_BackFire1_1_0_active(i1) = 1 Then

                    ' An extra -2..2 jitter on each call makes the horizontal path wobble around
                    ' the spawn drift.
                    ch_Teki1_1_56_BackFire1_1_0_x(i1) += ch_Teki1_1_56_BackFire1_1_0_dx(i1) + tr1.Next(3) - tr1.Next(3)
                    ch_Teki1_1_56_BackFire1_1_0_y(i1) -= ch_Teki1_1_56_BackFire1_1_0_dy(i1)

                    If ch_Teki1_1_56_BackFire1_1_0_dx(i1) = 0 Then ch_Teki1_1_56_BackFire1_1_0_dx(i1) = 0
                    If ch_Teki1_1_56_BackFire1_1_0_dy(i1) = 0 Then ch_Teki1_1_56_BackFire1_1_0_dy(i1) = 20

                    ' Besides the 100 px screen margin, a particle is freed once y reaches Py -
                    ' 433, which is 338 px above its spawn row. With enemy 56 still, that takes 43
                    ' calls at dy 8 and 8 calls at dy 45, counting the move on the spawn call.
                    If ch_Teki1_1_56_BackFire1_1_0_x(i1) <= -100 Or
                       ch_Teki1_1_56_BackFire1_1_0_x(i1) >= m_Screen_Width + 100 Or
                       ch_Teki1_1_56_BackFire1_1_0_y(i1) <= -100 Or
                       ch_Teki1_1_56_BackFire1_1_0_y(i1) >= m_Screen_Height + 100 Or
                       ch_Teki1_1_56_BackFire1_1_0_y(i1) <= ch_Teki1_1_Py(56) - 115 - 98 - 220 Then

                        ch_Teki1_1_56_BackFire1_1_0_x(i1) = -2550
                        ch_Teki1_1_56_BackFire1_1_0_y(i1) = -3550
                        ch_Teki1_1_56_BackFire1_1_0_active(i1) = 0

                    End If

                End If

            Next i1

        End If

    End Sub
    ''' <summary>
    ''' The loop bound is inclusive, so ch_Teki1_1_56_Bakuhatuen1_1_0_MAX + 1 slots are reset.
    ''' </summary>
    Public Sub InitTeki1_1_56_Bakuhatuen1_1_0()

        Dim i1 As Integer

        For i1 = 0 To ch_Teki1_1_56_Bakuhatuen1_1_0_MAX

            ch_Teki1_1_56_Bakuhatuen1_1_0_x(i1) = -2550
            ch_Teki1_1_56_Bakuhatuen1_1_0_y(i1) = -3550
            ch_Teki1_1_56_Bakuhatuen1_1_0_dx(i1) = 0
            ch_Teki1_1_56_Bakuhatuen1_1_0_dy(i1) = 0
            ch_Teki1_1_56_Bakuhatuen1_1_0_active(i1) = 0

        Next i1

        ch_Teki1_1_56_Bakuhatuen1_1_0_cnt = 0

    End Sub
    ''' <summary>
    ''' Central burst at (Px + 15, Py + 15) of enemy 56. While ch_Teki1_1_BonBon_Cnt(56) is 15 to 20
    ''' and enemy 56 is active, every free slot is refilled each call. Outside that window, live
    ''' particles keep flying and are freed past a 100 px screen margin.
    ''' </summary>
    Public Sub MoveTeki1_1_56_Bakuhatuen1_1_0()

        Dim i1 As Integer
        Dim tr1 As System.Random = New System.Random()

        For i1 = 0 To ch_Teki1_1_56_Bakuhatuen1_1_0_MAX

            If ch_Teki1_1_BonBon_Cnt(56) >= 15 And ch_Teki1_1_BonBon_Cnt(56) <= 20 Then

                If ch_Teki1_1_56_Bakuhatuen1_1_0_active(i1) = 0 And
                   ch_Teki1_1_Active(56) = 1 Then

                    ch_Teki1_1_56_Bakuhatuen1_1_0_x(i1) = ch_Teki1_1_Px(56) + 15
                    ch_Teki1_1_56_Bakuhatuen1_1_0_y(i1) = ch_Teki1_1_Py(56) + 15
                    ' Each axis is a difference in -127..127, shifted by -8 toward up and left.
                    ch_Teki1_1_56_Bakuhatuen1_1_0_dx(i1) = tr1.Next(128) - tr1.Next(128) - 8
                    ch_Teki1_1_56_Bakuhatuen1_1_0_dy(i1) = tr1.Next(128) - tr1.Next(128) - 8
                    ch_Teki1_1_56_Bakuhatuen1_1_0_active(i1) = 1

                End If

            End If

            If ch_Teki1_1_56_Bakuhatuen1_1_0_active(i1) = 1 Then

                ' Each axis also gets jitter in -19..19 per call; for example, dx = 62 with draws
                ' 4 and 11 moves x by 55.
                ch_Teki1_1_56_Bakuhatuen1_1_0_x(i1) += ch_Teki1_1_56_Bakuhatuen1_1_0_dx(i1) + tr1.Next(20) - tr1.Next(20)
                ch_Teki1_1_56_Bakuhatuen1_1_0_y(i1) += ch_Teki1_1_56_Bakuhatuen1_1_0_dy(i1) + tr1.Next(20) - tr1.Next(20)

                If ch_Teki1_1_56_Bakuhatuen1_1_0_dx(i1) = 0 Then ch_Teki1_1_56_Bakuhatuen1_1_0_dx(i1) = 0
                ' A particle whose drawn dy came out 0 (the two draws differing by exactly 8) gets
                ' -20 after its first step, so from then on it moves 20 toward smaller y, plus
                ' jitter.
                If ch_Teki1_1_56_Bakuhatuen1_1_0_dy(i1) = 0 Then ch_Teki1_1_56_Bakuhatuen1_1_0_dy(i1) = -20

                If ch_Teki1_1_56_Bakuhatuen1_1_0_x(i1) <= -100 Or
                   ch_Teki1_1_56_Bakuhatuen1_1_0_x(i1) >= m_Screen_Width + 100 Or
                   ch_Teki1_1_56_Bakuhatuen1_1_0_y(i1) <= -100 Or
                   ch_Teki1_1_56_Bakuhatuen1_1_0_y(i1) >= m_Screen_Height + 100 Then

                    ch_Teki1_1_56_Bakuhatuen1_1_0_x(i1) = -2550
                    ch_Teki1_1_56_Bakuhatuen1_1_0_y(i1) = -3550
                    ch_Teki1_1_56_Bakuhatuen1_1_0_active(i1) = 0

                End If

            End If

        Next i1

    End Sub
    ''' <summary>
    ''' Parks all 160 slots of this burst set off-screen and zeroes its count.
    ''' </summary>
    Public Sub InitTeki1_1_56_Bakuhatuen1_1_1()

        Dim i1 As Integer

        For i1 = 0 To 159

            ch_Teki1_1_56_Bakuhatuen1_1_1_x(i1) = -2550
            ch_Teki1_1_56_Bakuhatuen1_1_1_y(i1) = -3550
            ch_Teki1_1_56_Bakuhatuen1_1_1_dx(i1) = 0
            ch_Teki1_1_56_Bakuhatuen1_1_1_dy(i1) = 0
            ch_Teki1_1_56_Bakuhatuen1_1_1_active(i1) = 0

        Next i1

        ch_Teki1_1_56_Bakuhatuen1_1_1_cnt = 0

    End Sub
    ''' <summary>
    ''' Uses the same burst scheme as Bakuhatuen1_1_0, but over 160 slots, for the earlier window
    ''' ch_Teki1_1_BonBon_Cnt(56) 5 to 14, centred 200 px left at (Px - 185, Py - 28).
    ''' </summary>
    Public Sub MoveTeki1_1_56_Bakuhatuen1_1_1()

        Dim i1 As Integer
        Dim tr1 As System.Random = New System.Random()

        For i1 = 0 To 159

            If ch_Teki1_1_BonBon_Cnt(56) >= 5 And ch_Teki1_1_BonBon_Cnt(56) <= 14 Then

                If ch_Teki1_1_56_Bakuhatuen1_1_1_active(i1) = 0 And
                   ch_Teki1_1_Active(56) = 1 Then

                    ch_Teki1_1_56_Bakuhatuen1_1_1_x(i1) = ch_Teki1_1_Px(56) + 15 - 200
                    ch_Teki1_1_56_Bakuhatuen1_1_1_y(i1) = ch_Teki1_1_Py(56) + 15 - 43
                    ch_Teki1_1_56_Bakuhatuen1_1_1_dx(i1) = tr1.Next(128) - tr1.Next(128) - 8
                    ch_Teki1_1_56_Bakuhatuen1_1_1_dy(i1) = tr1.Next(128) - tr1.Next(128) - 8
                    ch_Teki1_1_56_Bakuhatuen1_1_1_active(i1) = 1

                End If

            End If

            If ch_Teki1_1_56_Bakuhatuen1_1_1_active(i1) = 1 Then

                ch_Teki1_1_56_Bakuhatuen1_1_1_x(i1) += ch_Teki1_1_56_Bakuhatuen1_1_1_dx(i1) + tr1.Next(20) - tr1.Next(20)
                ch_Teki1_1_56_Bakuhatuen1_1_1_y(i1) += ch_Teki1_1_56_Bakuhatuen1_1_1_dy(i1) + tr1.Next(20) - tr1.Next(20)

                If ch_Teki1_1_56_Bakuhatuen1_1_1_dx(i1) = 0 Then ch_Teki1_1_56_Bakuhatuen1_1_1_dx(i1) = 0
                If ch_Teki1_1_56_Bakuhatuen1_1_1_dy(i1) = 0 Then ch_Teki1_1_56_Bakuhatuen1_1_1_dy(i1) = -20

                If ch_Teki1_1_56_Bakuhatuen1_1_1_x(i1) <= -100 Or
                   ch_Teki1_1_56_Bakuhatuen1_1_1_x(i1) >= m_Screen_Width + 100 Or
                   ch_Teki1_1_56_Bakuhatuen1_1_1_y(i1) <= -100 Or
                   ch_Teki1_1_56_Bakuhatuen1_1_1_y(i1) >= m_Screen_Height + 100 Then

                    ch_Teki1_1_56_Bakuhatuen1_1_1_x(i1) = -2550
                    ch_Teki1_1_56_Bakuhatuen1_1_1_y(i1) = -3550
                    ch_Teki1_1_56_Bakuhatuen1_1_1_active(i1) = 0

                End If

            End If

        Next i1

    End Sub
    Public Sub InitTeki1_1_56_Bakuhatuen1_1_2()

        Dim i1 As Integer

        For i1 = 0 To 159

            ch_Teki1_1_56_Bakuhatuen1_1_2_x(i1) = -2550
            ch_Teki1_1_56_Bakuhatuen1_1_2_y(i1) = -3550
            ch_Teki1_1_56_Bakuhatuen1_1_2_dx(i1) = 0
            ch_Teki1_1_56_Bakuhatuen1_1_2_dy(i1) = 0
            ch_Teki1_1_56_Bakuhatuen1_1_2_active(i1) = 0

        Next i1

        ch_Teki1_1_56_Bakuhatuen1_1_2_cnt = 0

    End Sub
    ''' <summary>
    ''' Mirrors Bakuhatuen1_1_1 in the same window, centred 200 px right at (Px + 215, Py - 28).
    ''' Together, the two side sets precede the central burst of Bakuhatuen1_1_0 at counts 15 to 20.
    ''' </summary>
    Public Sub MoveTeki1_1_56_Bakuhatuen1_1_2()

        Dim i1 As Integer
        Dim tr1 As System.Random = New System.Random()

        For i1 = 0 To 159

            If ch_Teki1_1_BonBon_Cnt(56) >= 5 And ch_Teki1_1_BonBon_Cnt(56) <= 14 Then

                If ch_Teki1_1_56_Bakuhatuen1_1_2_active(i1) = 0 And
                   ch_Teki1_1_Active(56) = 1 Then

                    ch_Teki1_1_56_Bakuhatuen1_1_2_x(i1) = ch_Teki1_1_Px(56) + 15 + 200
                    ch_Teki1_1_56_Bakuhatuen1_1_2_y(i1) = ch_Teki1_1_Py(56) + 15 - 43
                    ch_Teki1_1_56_Bakuhatuen1_1_2_dx(i1) = tr1.Next(128) - tr1.Next(128) - 8
                    ch_Teki1_1_56_Bakuhatuen1_1_2_dy(i1) = tr1.Next(128) - tr1.Next(128) - 8
                    ch_Teki1_1_56_Bakuhatuen1_1_2_active(i1) = 1

                End If

            End If

            If ch_Teki1_1_56_Bakuhatuen1_1_2_active(i1) = 1 Then

                ch_Teki1_1_56_Bakuhatuen1_1_2_x(i1) += ch_Teki1_1_56_Bakuhatuen1_1_2_dx(i1) + tr1.Next(20) - tr1.Next(20)
                ch_Teki1_1_56_Bakuhatuen1_1_2_y(i1) += ch_Teki1_1_56_Bakuhatuen1_1_2_dy(i1) + tr1.Next(20) - tr1.Next(20)

                If ch_Teki1_1_56_Bakuhatuen1_1_2_dx(i1) = 0 Then ch_Teki1_1_56_Bakuhatuen1_1_2_dx(i1) = 0
                If ch_Teki1_1_56_Bakuhatuen1_1_2_dy(i1) = 0 Then ch_Teki1_1_56_Bakuhatuen1_1_2_dy(i1) = -20

                If ch_Teki1_1_56_Bakuhatuen1_1_2_x(i1) <= -100 Or
                   ch_Teki1_1_56_Bakuhatuen1_1_2_x(i1) >= m_Screen_Width + 100 Or
                   ch_Teki1_1_56_Bakuhatuen1_1_2_y(i1) <= -100 Or
                   ch_Teki1_1_56_Bakuhatuen1_1_2_y(i1) >= m_Screen_Height + 100 Then

                    ch_Teki1_1_56_Bakuhatuen1_1_2_x(i1) = -2550
                    ch_Teki1_1_56_Bakuhatuen1_1_2_y(i1) = -3550
                    ch_Teki1_1_56_Bakuhatuen1_1_2_active(i1) = 0

                End If

            End If

        Next i1

    End Sub
    ''' <summary>
    ''' Resets all 50 Toujyou slots to the parking spot that MoveTeki uses for freed pattern
    ''' bullets. It clears motion, timers and flags, and zeroes the counter declared at the top of
    ''' this class.
    ''' </summary>
    Public Sub InitTeki1_1_Toujyou_56_St1_V5_Val0_0_0()

        Dim i1 As Integer

        For i1 = 0 To 49

            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_x(i1) = m_Screen_Width + 2550
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_y(i1) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dx(i1) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dy(i1) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dr(i1) = 0 * Math.PI / 180
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_drt(i1) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_acnt(i1) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_stf(i1) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_bonbon(i1) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_bonbon_cnt(i1) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_active(i1) = 0

        Next i1

        ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_cnt = 0

    End Sub
End Class
