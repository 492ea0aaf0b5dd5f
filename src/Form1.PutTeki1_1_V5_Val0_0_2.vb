' Initializes one slot of a two-dimensional moving-object table, indexed by a source (Kazu0) and a
' slot (Kazu1), but only while that slot's active flag is 0. The start point comes from the
' source's ch_Teki1_1_Px/Py plus constants and weighted ch_Teki1_1_Rt1_2/3/4 terms, chosen by
' m_Back_No (4 or 5) and the range Kazu0 falls in. The heading dr is then either aimed at
' ch_Jiki1_1_Px/Py offset by 30 or fixed, and fanned across groups of five slots. Headings must
' come after positions because the aimed headings read the x and y just stored. Last, counters are
' cleared and the active flag is raised.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Kazu0 selects the row of the ch_Teki1_1_Px/Py/Rt arrays and Kazu1 selects the slot. Speed
    ''' and heading are written only for Kazu1 from 0 to 49, and position only for the Kazu0 ranges
    ''' below that match the current m_Back_No. A pair outside those cases is still marked active,
    ''' with whatever x, y, dx, dy and dr values the arrays already hold.
    ''' </summary>
    Public Sub PutTeki1_1_V5_Val0_0_2(Kazu0 As Integer, Kazu1 As Integer)

        '敵の処理(このマップ専用)ela2

        If ch_Teki1_1_V5_Val0_0_2_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 4 Then
                ' Map 4, sources 41 to 45: the constants fold to x = Px + 60 + 0.6·Rt1_2 +
                ' 2.7·Rt1_3 + 9.7·Rt1_4 (−35+50+45) and y = Py + 28 (−10−32−123+93+100). For
                ' example, Px 100 with all three Rt terms at 0 gives x 160.
                If Kazu0 >= 41 And Kazu0 <= 45 Then
                    ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 2.7 * ch_Teki1_1_Rt1_3(Kazu0) + 9.7 * ch_Teki1_1_Rt1_4(Kazu0) + 45

                    ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 32 - 123 + 93 + 100
                End If
                ' Map 4, sources 46 to 48: x = Px + 93 plus 1.6, 4.5 and 3.7 times Rt1_2, Rt1_3
                ' and Rt1_4, and y = Py + 15 (−25−38−37+42+35+38).
                If Kazu0 >= 46 And Kazu0 <= 48 Then
                    ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 1.6 * ch_Teki1_1_Rt1_2(Kazu0) + 4.5 * ch_Teki1_1_Rt1_3(Kazu0) + 3.7 * ch_Teki1_1_Rt1_4(Kazu0) + 45 + 33

                    ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 38 - 37 + 42 + 35.0 + 38
                End If
                ' In map 4 the speed of 12 on both axes sits outside the source-range checks, so
                ' it is set for any Kazu0, even one that got no position above, whenever Kazu1 is
                ' 0 to 49.
                If Kazu1 >= 0 And Kazu1 <= 49 Then
                    ch_Teki1_1_V5_Val0_0_2_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_V5_Val0_0_2_dy(Kazu0, Kazu1) = 12
                End If

            End If
            If m_Back_No = 5 Then
                ' Map 5, sources 19 to 21: x = Px + 107 + 0.6·Rt1_2 + Rt1_3 + 2.7·Rt1_4 and y = Py
                ' − 50. Unlike map 4, speed is set inside each source range here, so a map-5
                ' source outside all four ranges gets no speed.
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 + 55 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + ch_Teki1_1_Rt1_3(Kazu0) + 2.7 * ch_Teki1_1_Rt1_4(Kazu0) + 50 + 42

                    ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 24 - 35 - 66 + 50.0 + 35

                    If Kazu1 >= 0 And Kazu1 <= 49 Then
                        ch_Teki1_1_V5_Val0_0_2_dx(Kazu0, Kazu1) = 12
                        ch_Teki1_1_V5_Val0_0_2_dy(Kazu0, Kazu1) = 12
                    End If
                End If
                ' Map 5, sources 22 to 25 use only Rt1_2: x = Px + 35 + 0.8·Rt1_2 and y = Py +
                ' 193.
                If Kazu0 >= 22 And Kazu0 <= 25 Then

                    ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(Kazu0) + 20

                    ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 + 83 + 120

                    If Kazu1 >= 0 And Kazu1 <= 49 Then
                        ch_Teki1_1_V5_Val0_0_2_dx(Kazu0, Kazu1) = 12
                        ch_Teki1_1_V5_Val0_0_2_dy(Kazu0, Kazu1) = 12
                    End If
                End If
                ' Map 5, sources 41 to 45 share the Px + 35 base with a 4.6·Rt1_2 term, and y = Py
                ' + 88 (−5−74+167).
                If Kazu0 >= 41 And Kazu0 <= 45 Then
                    ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 + 4.6 * ch_Teki1_1_Rt1_2(Kazu0) + 20

                    ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 74 + 167

                    If Kazu1 >= 0 And Kazu1 <= 49 Then
                        ch_Teki1_1_V5_Val0_0_2_dx(Kazu0, Kazu1) = 12
                        ch_Teki1_1_V5_Val0_0_2_dy(Kazu0, Kazu1) = 12
                    End If
                End If
                ' Map 5, sources 46 to 48: x = Px + 45 + 1.3·Rt1_2 + 2.2·Rt1_3 + 3.1·Rt1_4 and y =
                ' Py − 11.
                If Kazu0 >= 46 And Kazu0 <= 48 Then
                    ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 + 35 + 1.3 * ch_Teki1_1_Rt1_2(Kazu0) + 2.2 * ch_Teki1_1_Rt1_3(Kazu0) + 3.1 * ch_Teki1_1_Rt1_4(Kazu0) + 30

                    ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 23 - 35 - 28 + 80

                    If Kazu1 >= 0 And Kazu1 <= 49 Then
                        ch_Teki1_1_V5_Val0_0_2_dx(Kazu0, Kazu1) = 12
                        ch_Teki1_1_V5_Val0_0_2_dy(Kazu0, Kazu1) = 12
                    End If
                End If

            End If

            ' Headings come in a second pass because the aimed formulas read the x and y arrays
            ' written above. Computing them first would aim from the slot's previous stored
            ' position.
            If m_Back_No = 4 Then
                If Kazu0 >= 41 And Kazu0 <= 45 Then
                    ' Kazu1 splits into ten groups of five. Within a group the offset is 10° times
                    ' the position in the group minus 20°, so the five slots fan out at −20, −10,
                    ' 0, +10 and +20 degrees; for Kazu1 7 this gives 10·2−20 = 0°. The base angle
                    ' is π plus Atan2 of the point (x+5, y+5) minus the target (ch_Jiki1_1_Px+30,
                    ' ch_Jiki1_1_Py+30). Adding π turns the away-from-target angle into a
                    ' toward-target one.
                    If Kazu1 >= 0 And Kazu1 <= 4 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 0)* Math.PI / 180 - 20* Math.PI / 180 + 1.0* Math.PI + Math.Atan2 ((ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30),  (ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
                    If Kazu1 >= 5 And Kazu1 <= 9 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 5)* Math.PI / 180 - 20* Math.PI / 180 + 1.0* Math.PI + Math.Atan2 ((ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30),  (ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
                    If Kazu1 >= 10 And Kazu1 <= 14 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 10)* Math.PI / 180 - 20* Math.PI / 180 + 1.0* Math.PI + Math.Atan2 ((ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30),  (ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
                    If Kazu1 >= 15 And Kazu1 <= 19 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 15)* Math.PI / 180 - 20* Math.PI / 180 + 1.0* Math.PI + Math.Atan2 ((ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30),  (ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
                    If Kazu1 >= 20 And Kazu1 <= 24 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 20)* Math.PI / 180 - 20* Math.PI / 180 + 1.0* Math.PI + Math.Atan2 ((ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30),  (ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
                    If Kazu1 >= 25 And Kazu1 <= 29 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 25)* Math.PI / 180 - 20* Math.PI / 180 + 1.0* Math.PI + Math.Atan2 ((ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30),  (ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
                    If Kazu1 >= 30 And Kazu1 <= 34 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 30)* Math.PI / 180 - 20* Math.PI / 180 + 1.0* Math.PI + Math.Atan2 ((ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30),  (ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
                    If Kazu1 >= 35 And Kazu1 <= 39 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 35)* Math.PI / 180 - 20* Math.PI / 180 + 1.0* Math.PI + Math.Atan2 ((ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30),  (ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
                    If Kazu1 >= 40 And Kazu1 <= 44 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 40)* Math.PI / 180 - 20* Math.PI / 180 + 1.0* Math.PI + Math.Atan2 ((ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30),  (ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
                    ' Worked case: the point at (100,100) and the target at (200,100) give
                    ' Atan2(0, −100) = π, and π + π = 2π, which points along +x toward the target.
                    ' The aim is fixed from positions at the moment of this call.
                    If Kazu1 >= 45 And Kazu1 <= 49 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 45)* Math.PI / 180 - 20* Math.PI / 180 + 1.0* Math.PI + Math.Atan2 ((ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30),  (ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
                End If
                ' Map 4 sources 46 to 48 ignore the target and fan around a fixed 0.25π (45°), so
                ' the slots in each group head at 25°, 35°, 45°, 55° and 65°.
                If Kazu0 >= 46 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 4 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 0) * Math.PI / 180 - 20* Math.PI / 180 + 0.25* Math.PI
                    If Kazu1 >= 5 And Kazu1 <= 9 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 5) * Math.PI / 180 - 20* Math.PI / 180 + 0.25* Math.PI
                    If Kazu1 >= 10 And Kazu1 <= 14 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 10) * Math.PI / 180 - 20* Math.PI / 180 + 0.25* Math.PI
                    If Kazu1 >= 15 And Kazu1 <= 19 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 15) * Math.PI / 180 - 20* Math.PI / 180 + 0.25* Math.PI
                    If Kazu1 >= 20 And Kazu1 <= 24 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 20) * Math.PI / 180 - 20* Math.PI / 180 + 0.25* Math.PI
                    If Kazu1 >= 25 And Kazu1 <= 29 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 25) * Math.PI / 180 - 20* Math.PI / 180 + 0.25* Math.PI
                    If Kazu1 >= 30 And Kazu1 <= 34 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 30) * Math.PI / 180 - 20* Math.PI / 180 + 0.25* Math.PI
                    If Kazu1 >= 35 And Kazu1 <= 39 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 35) * Math.PI / 180 - 20* Math.PI / 180 + 0.25* Math.PI
                    If Kazu1 >= 40 And Kazu1 <= 44 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 40) * Math.PI / 180 - 20* Math.PI / 180 + 0.25* Math.PI
                    If Kazu1 >= 45 And Kazu1 <= 49 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 45) * Math.PI / 180 - 20* Math.PI / 180 + 0.25* Math.PI
                End If
            End If

            ' Map 5 uses the same two kinds of heading with different source ranges: 19 to 21
            ' fixed at 45°, 22 to 25 and 41 to 45 aimed, and 46 to 48 fixed at 70°.
            If m_Back_No = 5 Then
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    If Kazu1 >= 0 And Kazu1 <= 4 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 0) * Math.PI / 180 - 20* Math.PI / 180 + 0.25* Math.PI
                    If Kazu1 >= 5 And Kazu1 <= 9 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 5) * Math.PI / 180 - 20* Math.PI / 180 + 0.25* Math.PI
                    If Kazu1 >= 10 And Kazu1 <= 14 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 10) * Math.PI / 180 - 20* Math.PI / 180 + 0.25* Math.PI
                    If Kazu1 >= 15 And Kazu1 <= 19 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 15) * Math.PI / 180 - 20* Math.PI / 180 + 0.25* Math.PI
                    If Kazu1 >= 20 And Kazu1 <= 24 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 20) * Math.PI / 180 - 20* Math.PI / 180 + 0.25* Math.PI
                    If Kazu1 >= 25 And Kazu1 <= 29 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 25) * Math.PI / 180 - 20* Math.PI / 180 + 0.25* Math.PI
                    If Kazu1 >= 30 And Kazu1 <= 34 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 30) * Math.PI / 180 - 20* Math.PI / 180 + 0.25* Math.PI
                    If Kazu1 >= 35 And Kazu1 <= 39 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 35) * Math.PI / 180 - 20* Math.PI / 180 + 0.25* Math.PI
                    If Kazu1 >= 40 And Kazu1 <= 44 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 40) * Math.PI / 180 - 20* Math.PI / 180 + 0.25* Math.PI
                    If Kazu1 >= 45 And Kazu1 <= 49 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 45) * Math.PI / 180 - 20* Math.PI / 180 + 0.25* Math.PI
                End If
                ' Both 22–25 and 41–45 had x and y written in the map-5 position block, so this
                ' aim uses positions from this call. The formula is the same as the map-4 aimed
                ' block.
                If (Kazu0 >= 22 And Kazu0 <= 25) Or (Kazu0 >= 41 And Kazu0 <= 45) Then
                    If Kazu1 >= 0 And Kazu1 <= 4 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 0) * Math.PI / 180 - 20* Math.PI / 180 + 1.0* Math.PI + Math.Atan2 ((ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30),  (ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
                    If Kazu1 >= 5 And Kazu1 <= 9 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 5) * Math.PI / 180 - 20* Math.PI / 180 + 1.0* Math.PI + Math.Atan2 ((ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30),  (ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
                    If Kazu1 >= 10 And Kazu1 <= 14 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 10) * Math.PI / 180 - 20* Math.PI / 180 + 1.0* Math.PI + Math.Atan2 ((ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30),  (ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
                    If Kazu1 >= 15 And Kazu1 <= 19 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 15) * Math.PI / 180 - 20* Math.PI / 180 + 1.0* Math.PI + Math.Atan2 ((ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30),  (ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
                    If Kazu1 >= 20 And Kazu1 <= 24 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 20) * Math.PI / 180 - 20* Math.PI / 180 + 1.0* Math.PI + Math.Atan2 ((ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30),  (ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
                    If Kazu1 >= 25 And Kazu1 <= 29 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 25) * Math.PI / 180 - 20* Math.PI / 180 + 1.0* Math.PI + Math.Atan2 ((ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30),  (ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
                    If Kazu1 >= 30 And Kazu1 <= 34 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 30) * Math.PI / 180 - 20* Math.PI / 180 + 1.0* Math.PI + Math.Atan2 ((ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30),  (ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
                    If Kazu1 >= 35 And Kazu1 <= 39 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 35) * Math.PI / 180 - 20* Math.PI / 180 + 1.0* Math.PI + Math.Atan2 ((ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30),  (ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
                    If Kazu1 >= 40 And Kazu1 <= 44 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 40) * Math.PI / 180 - 20* Math.PI / 180 + 1.0* Math.PI + Math.Atan2 ((ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30),  (ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
                    If Kazu1 >= 45 And Kazu1 <= 49 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 45) * Math.PI / 180 - 20* Math.PI / 180 + 1.0* Math.PI + Math.Atan2 ((ch_Teki1_1_V5_Val0_0_2_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30),  (ch_Teki1_1_V5_Val0_0_2_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
                End If
                ' With a fixed base of 70°, each group of five covers 50° through 90° in 10°
                ' steps; for example, Kazu1 49 gives 10·4−20+70 = 90°.
                If Kazu0 >= 46 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 4 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 0)* Math.PI / 180 - 20* Math.PI / 180 + 70* Math.PI / 180
                    If Kazu1 >= 5 And Kazu1 <= 9 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 5)* Math.PI / 180 - 20* Math.PI / 180 + 70* Math.PI / 180
                    If Kazu1 >= 10 And Kazu1 <= 14 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 10)* Math.PI / 180 - 20* Math.PI / 180 + 70* Math.PI / 180
                    If Kazu1 >= 15 And Kazu1 <= 19 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 15)* Math.PI / 180 - 20* Math.PI / 180 + 70* Math.PI / 180
                    If Kazu1 >= 20 And Kazu1 <= 24 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 20)* Math.PI / 180 - 20* Math.PI / 180 + 70* Math.PI / 180
                    If Kazu1 >= 25 And Kazu1 <= 29 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 25)* Math.PI / 180 - 20* Math.PI / 180 + 70* Math.PI / 180
                    If Kazu1 >= 30 And Kazu1 <= 34 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 30)* Math.PI / 180 - 20* Math.PI / 180 + 70* Math.PI / 180
                    If Kazu1 >= 35 And Kazu1 <= 39 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 35)* Math.PI / 180 - 20* Math.PI / 180 + 70* Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 44 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 40)* Math.PI / 180 - 20* Math.PI / 180 + 70* Math.PI / 180
                    If Kazu1 >= 45 And Kazu1 <= 49 Then ch_Teki1_1_V5_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 45)* Math.PI / 180 - 20* Math.PI / 180 + 70* Math.PI / 180
                End If
            End If
            ' These resets run for every newly activated pair, whatever the map or source. A pair
            ' activated again after its active flag returns to 0 therefore starts with drt, acnt
            ' and both bonbon counters at zero.
            ch_Teki1_1_V5_Val0_0_2_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val0_0_2_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val0_0_2_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V5_Val0_0_2_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val0_0_2_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Raising active last closes the guard at the top, so this pair is not initialized
            ' again until something sets its active flag back to 0.
            ch_Teki1_1_V5_Val0_0_2_active(Kazu0, Kazu1) = 1
        End If

    End Sub

End Class
