' Spawns one projectile slot for an enemy, storing its start position, step sizes and heading in
' two-dimensional arrays indexed by enemy number and shot number, and then marking the slot
' active. The work runs only while the slot's active flag is 0, so a slot already in flight is
' left untouched. The background number decides which enemy-index ranges are handled, and each
' range has its own fixed offset from the enemy position. Position is written before heading
' because the aimed headings are computed from the shot's new position and from the player
' position read at that moment.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Kazu0 picks the enemy and is also matched against the ranges 19–21, 22–25, 41–45 and 46–48
    ''' to choose offsets and aiming; Kazu1 picks the shot slot and must lie in 0–49 for step size
    ''' and heading to be written. For background numbers other than 4 and 5, x, y, dx, dy and dr
    ''' keep whatever they held before, while the counters and the active flag at the end are still
    ''' reset and set.
    ''' </summary>
    Sub PutTeki1_1_V5_Val0_0_1(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        '-----------------------------------------------
        '-----画像種類別初期設定
        '-----イメージ表陣営(Val0)
        '-----通常機(1)敵軍(2)

        If ch_Teki1_1_V5_Val0_0_1_active(Kazu0, Kazu1) = 0 Then

            '0123456789012345678901234567890123456789012345678901234567890
            '         1         2         3         4         5         6

            '-----座標の設定

            If m_Back_No = 4 Then

                ' With background 4, enemies 41 to 45 start the shot at a literal offset that sums
                ' to -40 in x and +28 in y from the enemy position, before the Rt1 terms are
                ' applied.
                If Kazu0 >= 41 And Kazu0 <= 45 Then

                    ' The three Rt1 terms move x further in the negative direction, weighted 0.6,
                    ' 2.7 and 9.7; with all three at 0 and Px = 200, x = 200 - 35 - 50 + 45 = 160.
                    ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 - 50 - 0.6 * ch_Teki1_1_Rt1_2(Kazu0) - 2.7 * ch_Teki1_1_Rt1_3(Kazu0) - 9.7 * ch_Teki1_1_Rt1_4(Kazu0) + 45
                    ' -10 - 32 - 123 + 93 + 100 = 28, so y = Py + 28 regardless of the Rt1 terms.
                    ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 32 - 123 + 93 + 100

                End If

                ' Enemies 46 to 48 on background 4 use a different anchor: the literals sum to -73
                ' in x and +15 in y.
                If Kazu0 >= 46 And Kazu0 <= 48 Then

                    ' Rt1 weights here are 1.6, 4.5 and 3.7; with Px = 200, Rt1_2 = 10 and the
                    ' other two at 0, x = 200 - 73 - 16 = 111.
                    ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 - 50 - 1.6 * ch_Teki1_1_Rt1_2(Kazu0) - 4.5 * ch_Teki1_1_Rt1_3(Kazu0) - 3.7 * ch_Teki1_1_Rt1_4(Kazu0) + 45 - 33
                    ' -25 - 38 - 37 + 42 + 35 + 38 = 15, so y = Py + 15.
                    ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 38 - 37 + 42 + 35 + 38

                End If

                ' This step-size block sits outside the Kazu0 checks, so on background 4 any enemy
                ' index gets dx = dy = 12 whenever Kazu1 is 0 to 49, even if x and y were not
                ' assigned above.
                If Kazu1 >= 0 And Kazu1 <= 49 Then

                    ch_Teki1_1_V5_Val0_0_1_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_V5_Val0_0_1_dy(Kazu0, Kazu1) = 12

                End If

            End If

            ' On background 5 four enemy ranges are handled, and unlike background 4 each range
            ' writes its own step sizes inside its block, so an enemy outside all four gets no dx
            ' or dy here.
            If m_Back_No = 5 Then

                If Kazu0 >= 19 And Kazu0 <= 21 Then

                    ' Literals sum to -87 in x; the Rt1 weights are 0.6, 1 and 2.7.
                    ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 - 55 - 0.6 * ch_Teki1_1_Rt1_2(Kazu0) - 1 * ch_Teki1_1_Rt1_3(Kazu0) - 2.7 * ch_Teki1_1_Rt1_4(Kazu0) + 50 - 42
                    ' -10 - 24 - 35 - 66 + 50 + 35 = -50, so y = Py - 50.
                    ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 24 - 35 - 66 + 50 + 35

                    If Kazu1 >= 0 And Kazu1 <= 49 Then

                        ch_Teki1_1_V5_Val0_0_1_dx(Kazu0, Kazu1) = 12
                        ch_Teki1_1_V5_Val0_0_1_dy(Kazu0, Kazu1) = 12

                    End If

                End If

                If Kazu0 >= 22 And Kazu0 <= 25 Then

                    ' Only the first Rt1 term moves x here, weighted 0.8, and the literals sum to
                    ' -15.
                    ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(Kazu0) + 20
                    ' y = Py + 193, the largest vertical offset in this routine.
                    ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 + 83 + 120

                    If Kazu1 >= 0 And Kazu1 <= 49 Then

                        ch_Teki1_1_V5_Val0_0_1_dx(Kazu0, Kazu1) = 12
                        ch_Teki1_1_V5_Val0_0_1_dy(Kazu0, Kazu1) = 12

                    End If

                End If

                If Kazu0 >= 41 And Kazu0 <= 45 Then

                    ' Same x anchor of -15 as enemies 22 to 25 but with a weight of 4.6 on the
                    ' first Rt1 term; Rt1_2 = 5 gives x = Px - 15 - 23 = Px - 38.
                    ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 - 4.6 * ch_Teki1_1_Rt1_2(Kazu0) + 20
                    ' -5 - 74 + 167 = 88, so y = Py + 88.
                    ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 74 + 167

                    If Kazu1 >= 0 And Kazu1 <= 49 Then

                        ch_Teki1_1_V5_Val0_0_1_dx(Kazu0, Kazu1) = 12
                        ch_Teki1_1_V5_Val0_0_1_dy(Kazu0, Kazu1) = 12

                    End If

                End If

                If Kazu0 >= 46 And Kazu0 <= 48 Then

                    ' Literals sum to -25, with Rt1 weights 1.3, 2.2 and 3.1.
                    ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 - 35 - 1.3 * ch_Teki1_1_Rt1_2(Kazu0) - 2.2 * ch_Teki1_1_Rt1_3(Kazu0) - 3.1 * ch_Teki1_1_Rt1_4(Kazu0) + 30
                    ' -5 - 23 - 35 - 28 + 80 = -11, so y = Py - 11.
                    ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 23 - 35 - 28 + 80

                    If Kazu1 >= 0 And Kazu1 <= 49 Then

                        ch_Teki1_1_V5_Val0_0_1_dx(Kazu0, Kazu1) = 12
                        ch_Teki1_1_V5_Val0_0_1_dy(Kazu0, Kazu1) = 12

                    End If

                End If

            End If

            '-----角度の設定

            If m_Back_No = 4 Then

                ' Enemies 41 to 45 on background 4 are aimed at the player; all ten five-slot
                ' blocks below use one formula, where Kazu1 minus the block's first index gives a
                ' fan position from 0 to 4.
                If Kazu0 >= 41 And Kazu0 <= 45 Then

                    ' Fan position times 10 degrees, minus 20 degrees, gives offsets of -20, -10,
                    ' 0, +10 and +20 degrees around the aim line; Kazu1 = 7 falls in the 5–9 block
                    ' at position 2, so its offset is 0 and it flies straight along the aim line.
                    If Kazu1 >= 0 And Kazu1 <= 4 Then

                        ' Atan2 takes the vector from the player point (player Px + 30, Py + 30)
                        ' to the shot point (x + 5, y + 5), and adding Math.PI reverses it so the
                        ' heading points from shot to player. With shot point (105, 105) and
                        ' player point (105, 205), Atan2(-100, 0) = -Math.PI/2, plus Math.PI gives
                        ' Math.PI/2. The player position is read only here, so the heading is
                        ' fixed at spawn.
                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 0) * Math.PI / 180) - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))

                    End If

                    ' Each later block repeats the pattern for the next five Kazu1 values, so the
                    ' same five-shot fan appears ten times across slots 0 to 49.
                    If Kazu1 >= 5 And Kazu1 <= 9 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 5) * Math.PI / 180) - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))

                    End If

                    If Kazu1 >= 10 And Kazu1 <= 14 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 10) * Math.PI / 180) - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))

                    End If

                    If Kazu1 >= 15 And Kazu1 <= 19 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 15) * Math.PI / 180) - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))

                    End If

                    If Kazu1 >= 20 And Kazu1 <= 24 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 20) * Math.PI / 180) - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))

                    End If

                    If Kazu1 >= 25 And Kazu1 <= 29 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 25) * Math.PI / 180) - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))

                    End If

                    If Kazu1 >= 30 And Kazu1 <= 34 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 30) * Math.PI / 180) - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))

                    End If

                    If Kazu1 >= 35 And Kazu1 <= 39 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 35) * Math.PI / 180) - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))

                    End If

                    If Kazu1 >= 40 And Kazu1 <= 44 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 40) * Math.PI / 180) - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))

                    End If

                    ' This block ends at 49; a Kazu1 below 0 or above 49 matches no block and dr
                    ' keeps its earlier value.
                    If Kazu1 >= 45 And Kazu1 <= 49 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 45) * Math.PI / 180) - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))

                    End If

                End If

                ' Enemies 46 to 48 on background 4 are not aimed: the fan is centred on a fixed
                ' 135 degrees, giving 115, 125, 135, 145 and 155 degrees for fan positions 0 to 4.
                If Kazu0 >= 46 And Kazu0 <= 48 Then

                    If Kazu1 >= 0 And Kazu1 <= 4 Then

                        ' Kazu1 = 3 gives 30 - 20 + 135 = 145 degrees, converted to radians by the
                        ' Math.PI / 180 factor.
                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 0)) * Math.PI / 180 - (20 * Math.PI / 180) + (135 * Math.PI / 180)

                    End If

                    If Kazu1 >= 5 And Kazu1 <= 9 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 5)) * Math.PI / 180 - (20 * Math.PI / 180) + (135 * Math.PI / 180)

                    End If

                    If Kazu1 >= 10 And Kazu1 <= 14 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 10)) * Math.PI / 180 - (20 * Math.PI / 180) + (135 * Math.PI / 180)

                    End If

                    If Kazu1 >= 15 And Kazu1 <= 19 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 15)) * Math.PI / 180 - (20 * Math.PI / 180) + (135 * Math.PI / 180)

                    End If

                    If Kazu1 >= 20 And Kazu1 <= 24 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 20)) * Math.PI / 180 - (20 * Math.PI / 180) + (135 * Math.PI / 180)

                    End If

                    If Kazu1 >= 25 And Kazu1 <= 29 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 25)) * Math.PI / 180 - (20 * Math.PI / 180) + (135 * Math.PI / 180)

                    End If

                    If Kazu1 >= 30 And Kazu1 <= 34 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 30)) * Math.PI / 180 - (20 * Math.PI / 180) + (135 * Math.PI / 180)

                    End If

                    If Kazu1 >= 35 And Kazu1 <= 39 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 35)) * Math.PI / 180 - (20 * Math.PI / 180) + (135 * Math.PI / 180)

                    End If

                    If Kazu1 >= 40 And Kazu1 <= 44 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 40)) * Math.PI / 180 - (20 * Math.PI / 180) + (135 * Math.PI / 180)

                    End If

                    If Kazu1 >= 45 And Kazu1 <= 49 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 45)) * Math.PI / 180 - (20 * Math.PI / 180) + (135 * Math.PI / 180)

                    End If

                End If

            End If

            If m_Back_No = 5 Then

                ' On background 5, enemies 19 to 21 reuse the fixed 135-degree fan that enemies 46
                ' to 48 use on background 4, so they ignore the player position.
                If Kazu0 >= 19 And Kazu0 <= 21 Then

                    If Kazu1 >= 0 And Kazu1 <= 4 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 0)) * Math.PI / 180 - (20 * Math.PI / 180) + (135 * Math.PI / 180)

                    End If

                    If Kazu1 >= 5 And Kazu1 <= 9 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 5)) * Math.PI / 180 - (20 * Math.PI / 180) + (135 * Math.PI / 180)

                    End If

                    If Kazu1 >= 10 And Kazu1 <= 14 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 10)) * Math.PI / 180 - (20 * Math.PI / 180) + (135 * Math.PI / 180)

                    End If

                    If Kazu1 >= 15 And Kazu1 <= 19 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 15)) * Math.PI / 180 - (20 * Math.PI / 180) + (135 * Math.PI / 180)

                    End If

                    If Kazu1 >= 20 And Kazu1 <= 24 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 20)) * Math.PI / 180 - (20 * Math.PI / 180) + (135 * Math.PI / 180)

                    End If

                    If Kazu1 >= 25 And Kazu1 <= 29 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 25)) * Math.PI / 180 - (20 * Math.PI / 180) + (135 * Math.PI / 180)

                    End If

                    If Kazu1 >= 30 And Kazu1 <= 34 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 30)) * Math.PI / 180 - (20 * Math.PI / 180) + (135 * Math.PI / 180)

                    End If

                    If Kazu1 >= 35 And Kazu1 <= 39 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 35)) * Math.PI / 180 - (20 * Math.PI / 180) + (135 * Math.PI / 180)

                    End If

                    If Kazu1 >= 40 And Kazu1 <= 44 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 40)) * Math.PI / 180 - (20 * Math.PI / 180) + (135 * Math.PI / 180)

                    End If

                    If Kazu1 >= 45 And Kazu1 <= 49 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 45)) * Math.PI / 180 - (20 * Math.PI / 180) + (135 * Math.PI / 180)

                    End If

                End If

                ' Enemies 22 to 25 and 41 to 45 share the aimed fan on background 5, each starting
                ' from the position its own range computed above, so the two groups aim from
                ' different points at the same player point.
                If (Kazu0 >= 22 And Kazu0 <= 25) Or (Kazu0 >= 41 And Kazu0 <= 45) Then

                    If Kazu1 >= 0 And Kazu1 <= 4 Then

                        ' Same aimed formula as on background 4: reversed player-to-shot angle
                        ' plus the -20 to +20 degree fan offset.
                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 0) * Math.PI / 180) - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))

                    End If

                    If Kazu1 >= 5 And Kazu1 <= 9 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 5) * Math.PI / 180) - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))

                    End If

                    If Kazu1 >= 10 And Kazu1 <= 14 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 10) * Math.PI / 180) - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))

                    End If

                    If Kazu1 >= 15 And Kazu1 <= 19 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 15) * Math.PI / 180) - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))

                    End If

                    If Kazu1 >= 20 And Kazu1 <= 24 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 20) * Math.PI / 180) - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))

                    End If

                    If Kazu1 >= 25 And Kazu1 <= 29 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 25) * Math.PI / 180) - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))

                    End If

                    If Kazu1 >= 30 And Kazu1 <= 34 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 30) * Math.PI / 180) - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))

                    End If

                    If Kazu1 >= 35 And Kazu1 <= 39 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 35) * Math.PI / 180) - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))

                    End If

                    If Kazu1 >= 40 And Kazu1 <= 44 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 40) * Math.PI / 180) - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))

                    End If

                    If Kazu1 >= 45 And Kazu1 <= 49 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 45) * Math.PI / 180) - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))

                    End If

                End If

                ' Enemies 46 to 48 on background 5 get a fixed fan centred on 110 degrees, giving
                ' 90, 100, 110, 120 and 130 degrees.
                If Kazu0 >= 46 And Kazu0 <= 48 Then

                    If Kazu1 >= 0 And Kazu1 <= 4 Then

                        ' Kazu1 = 0 gives 0 - 20 + 110 = 90 degrees, which is Math.PI / 2 radians.
                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 0)) * Math.PI / 180 - (20 * Math.PI / 180) + (110 * Math.PI / 180)

                    End If

                    If Kazu1 >= 5 And Kazu1 <= 9 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 5)) * Math.PI / 180 - (20 * Math.PI / 180) + (110 * Math.PI / 180)

                    End If

                    If Kazu1 >= 10 And Kazu1 <= 14 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 10)) * Math.PI / 180 - (20 * Math.PI / 180) + (110 * Math.PI / 180)

                    End If

                    If Kazu1 >= 15 And Kazu1 <= 19 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 15)) * Math.PI / 180 - (20 * Math.PI / 180) + (110 * Math.PI / 180)

                    End If

                    If Kazu1 >= 20 And Kazu1 <= 24 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 20)) * Math.PI / 180 - (20 * Math.PI / 180) + (110 * Math.PI / 180)

                    End If

                    If Kazu1 >= 25 And Kazu1 <= 29 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 25)) * Math.PI / 180 - (20 * Math.PI / 180) + (110 * Math.PI / 180)

                    End If

                    If Kazu1 >= 30 And Kazu1 <= 34 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 30)) * Math.PI / 180 - (20 * Math.PI / 180) + (110 * Math.PI / 180)

                    End If

                    If Kazu1 >= 35 And Kazu1 <= 39 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 35)) * Math.PI / 180 - (20 * Math.PI / 180) + (110 * Math.PI / 180)

                    End If

                    If Kazu1 >= 40 And Kazu1 <= 44 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 40)) * Math.PI / 180 - (20 * Math.PI / 180) + (110 * Math.PI / 180)

                    End If

                    If Kazu1 >= 45 And Kazu1 <= 49 Then

                        ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 45)) * Math.PI / 180 - (20 * Math.PI / 180) + (110 * Math.PI / 180)

                    End If

                End If

            End If

            '-----その他の設定

            ch_Teki1_1_V5_Val0_0_1_drt(Kazu0, Kazu1) = 0
            ' These fields are reset whether or not any branch above matched, so a slot that is
            ' spawned again starts with its counters and flags at their initial values rather than
            ' those from its previous flight.
            ch_Teki1_1_V5_Val0_0_1_acnt(Kazu0, Kazu1) = 0
            ' stf starts at 1 for every newly spawned shot, the only field here set to a nonzero
            ' value besides the active flag.
            ch_Teki1_1_V5_Val0_0_1_stf(Kazu0, Kazu1) = 1

            ' Both bonbon fields start at 0 for each new shot, alongside drt and acnt.
            ch_Teki1_1_V5_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0

            ' Setting active to 1 last makes the guard at the top skip this slot on later calls,
            ' so calling again cannot reset a shot already in flight; the slot is spawned again
            ' only once its flag is back at 0.
            ch_Teki1_1_V5_Val0_0_1_active(Kazu0, Kazu1) = 1

        End If

    End Sub

End Class
