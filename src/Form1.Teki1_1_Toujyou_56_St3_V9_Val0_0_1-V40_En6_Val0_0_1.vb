' Spawns, moves and hit-tests three groups of enemy bullets. Each group keeps its per-slot state
' in parallel arrays indexed by slot: position, speed, angle, flags and an active flag. Each call
' to a group's Set routine, while m_Back_No is 3 or 5, advances that group's counter. At fixed
' counts, Set has Put arm a block of slots as a fan or a ring, placed at an offset from the
' emitter point at index 2 or 4 of ch_Teki1_1_Toujyou_Px/Py. Move steps each active slot along its
' angle, retires it once it is 60 pixels past the screen, and sets ch_Jiki1_1_BonBon when a
' bullet's point lands in the player's box. The Init routines park every slot off-screen and
' inactive and zero the counter, so the wave schedule starts from its first wave.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Counts Set calls for the first 240-slot group while m_Back_No is 3 or 5. Set fires waves at
    ''' fixed values and wraps the count to 0 at 300; Init clears it.
    ''' </summary>
    Public ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_cnt As Integer
    ''' <summary>
    ''' Counts Set calls for the second 240-slot group on the same schedule, and is wrapped and
    ''' cleared the same way.
    ''' </summary>
    Public ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_cnt As Integer

    ''' <summary>
    ''' Arms slot Kazu1 of the 90-slot group only if its active flag is 0. A bullet still in flight
    ''' is never overwritten; its wave just has one bullet fewer. Kazu1 indexes the arrays directly,
    ''' so it must lie in 0 to 89.
    ''' </summary>
    Sub PutTeki1_1_Toujyou_56_St3_V9_Val0_0_1(ByVal Kazu1 As Integer)
        If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_active(Kazu1) = 0 Then
            ' The spawn point follows the emitter at index 2 when m_Back_No is 3 and at index 4
            ' when it is 5, shifted 100 right and 45 down. For example, Px(2) = 200 and Py(2) =
            ' 100 give x = 300 and y = 145. Set calls Put only for these two values.
            If m_Back_No = 3 Then
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_x(Kazu1) = ch_Teki1_1_Toujyou_Px(2) + 10 + 90
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_y(Kazu1) = ch_Teki1_1_Toujyou_Py(2) + 15 + 30
                ' Both speeds are 10. Move scales dx by the cosine of dr and dy by its sine, so
                ' every step is about 10 pixels long whatever the angle.
                If Kazu1 >= 0 And Kazu1 <= 90 - 1 Then
                    ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dx(Kazu1) = 10
                    ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dy(Kazu1) = 10
                End If
            End If
            If m_Back_No = 5 Then
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_x(Kazu1) = ch_Teki1_1_Toujyou_Px(4) + 10 + 90
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_y(Kazu1) = ch_Teki1_1_Toujyou_Py(4) + 15 + 30
                If Kazu1 >= 0 And Kazu1 <= 90 - 1 Then
                    ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dx(Kazu1) = 10
                    ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dy(Kazu1) = 10
                End If
            End If
            ' Each 9-slot block matches one wave from Set and gets the same fan: 10 degrees times
            ' the slot's place in its block, minus 40, plus 45. That gives 5 to 85 degrees in
            ' 10-degree steps, stored in radians. Slot 12 is place 3 of block 9 to 17, so its
            ' angle is 30 - 40 + 45 = 35 degrees.
            If Kazu1 >= 0 And Kazu1 <= 9 - 1 Then
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 0)) * Math.PI / 180 - 40 * Math.PI / 180 + 45 * Math.PI / 180
            End If
            If Kazu1 >= 9 And Kazu1 <= 18 - 1 Then
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 9)) * Math.PI / 180 - 40 * Math.PI / 180 + 45 * Math.PI / 180
            End If
            If Kazu1 >= 18 And Kazu1 <= 27 - 1 Then
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 18)) * Math.PI / 180 - 40 * Math.PI / 180 + 45 * Math.PI / 180
            End If
            If Kazu1 >= 27 And Kazu1 <= 36 - 1 Then
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 27)) * Math.PI / 180 - 40 * Math.PI / 180 + 45 * Math.PI / 180
            End If
            If Kazu1 >= 36 And Kazu1 <= 45 - 1 Then
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 36)) * Math.PI / 180 - 40 * Math.PI / 180 + 45 * Math.PI / 180
            End If
            If Kazu1 >= 45 And Kazu1 <= 54 - 1 Then
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 45)) * Math.PI / 180 - 40 * Math.PI / 180 + 45 * Math.PI / 180
            End If
            If Kazu1 >= 54 And Kazu1 <= 63 - 1 Then
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 54)) * Math.PI / 180 - 40 * Math.PI / 180 + 45 * Math.PI / 180
            End If
            If Kazu1 >= 63 And Kazu1 <= 72 - 1 Then
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 63)) * Math.PI / 180 - 40 * Math.PI / 180 + 45 * Math.PI / 180
            End If
            If Kazu1 >= 72 And Kazu1 <= 81 - 1 Then
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 72)) * Math.PI / 180 - 40 * Math.PI / 180 + 45 * Math.PI / 180
            End If
            If Kazu1 >= 81 And Kazu1 <= 90 - 1 Then
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 81)) * Math.PI / 180 - 40 * Math.PI / 180 + 45 * Math.PI / 180
            End If
            ' Clears the per-slot fields that Move does not read and sets stf to 1. The active
            ' flag is set last; it makes Move process the slot and makes later Put calls skip it
            ' until the bullet is retired.
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_drt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_acnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_stf(Kazu1) = 1
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_bonbon(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_active(Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Does nothing unless m_Back_No is 3 or 5, so the counter holds on other values. Ten waves of
    ''' 9 bullets fire at counts 10, 20, 50, 60, 90, 100, 130, 140, 170 and 180. Each wave fills its
    ''' own slot block, so the 90 slots are used in order and no two waves share a slot.
    ''' </summary>
    Sub SetTeki1_1_Toujyou_56_St3_V9_Val0_0_1()
        If m_Back_No = 3 Or m_Back_No = 5 Then
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_cnt += 1
            If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_cnt = 10 Then
                For i As Integer = 0 To 9 - 1
                    PutTeki1_1_Toujyou_56_St3_V9_Val0_0_1(i)
                Next
            End If
            If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_cnt = 20 Then
                For i As Integer = 9 To 18 - 1
                    PutTeki1_1_Toujyou_56_St3_V9_Val0_0_1(i)
                Next
            End If
            If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_cnt = 50 Then
                For i As Integer = 18 To 27 - 1
                    PutTeki1_1_Toujyou_56_St3_V9_Val0_0_1(i)
                Next
            End If
            If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_cnt = 60 Then
                For i As Integer = 27 To 36 - 1
                    PutTeki1_1_Toujyou_56_St3_V9_Val0_0_1(i)
                Next
            End If
            If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_cnt = 90 Then
                For i As Integer = 36 To 45 - 1
                    PutTeki1_1_Toujyou_56_St3_V9_Val0_0_1(i)
                Next
            End If
            If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_cnt = 100 Then
                For i As Integer = 45 To 54 - 1
                    PutTeki1_1_Toujyou_56_St3_V9_Val0_0_1(i)
                Next
            End If
            If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_cnt = 130 Then
                For i As Integer = 54 To 63 - 1
                    PutTeki1_1_Toujyou_56_St3_V9_Val0_0_1(i)
                Next
            End If
            If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_cnt = 140 Then
                For i As Integer = 63 To 72 - 1
                    PutTeki1_1_Toujyou_56_St3_V9_Val0_0_1(i)
                Next
            End If
            If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_cnt = 170 Then
                For i As Integer = 72 To 81 - 1
                    PutTeki1_1_Toujyou_56_St3_V9_Val0_0_1(i)
                Next
            End If
            If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_cnt = 180 Then
                For i As Integer = 81 To 90 - 1
                    PutTeki1_1_Toujyou_56_St3_V9_Val0_0_1(i)
                Next
            End If

            ' Wrapping at 300 restarts the schedule, because the next call makes the count 1. The
            ' waves therefore repeat every 300 calls, and any slot still active from the last
            ' cycle is skipped by Put.
            If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_cnt >= 300 Then
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_cnt = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Advances each active slot of the 90-slot group by one step, retires slots that have left the
    ''' screen, and tests the remaining ones against the player.
    ''' </summary>
    Sub MoveTeki1_1_Toujyou_56_St3_V9_Val0_0_1()
        For i As Integer = 0 To 90 - 1
            If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_active(i) = 1 Then

                ' The step is rounded by CInt before it is added. At dr = 5 degrees with dx = dy =
                ' 10, the step is CInt(9.96) = 10 in x and CInt(0.87) = 1 in y. The same rounded
                ' step repeats on every call, so the path follows the rounded direction, not the
                ' exact angle.
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_x(i) += CInt(ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dx(i) * Math.Cos(ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dr(i)))
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_y(i) += CInt(ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dy(i) * Math.Sin(ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dr(i)))

                ' A bullet is dropped only once it is 60 or more pixels past an edge of the m_Screen_Width
                ' by m_Screen_Height area. It is then parked far to the right with zero speed and marked
                ' inactive, which frees the slot for Put.
                If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_x(i) <= -60 Or ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_x(i) >= m_Screen_Width + 60 Or ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_y(i) <= -60 Or ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_y(i) >= m_Screen_Height + 60 Then
                    ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_x(i) = m_Screen_Width + 2550
                    ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_y(i) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dx(i) = 0
                    ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dy(i) = 0
                    ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_active(i) = 0
                End If

                ' Only bullets with x above 0 are tested. The test takes the bullet's point (x +
                ' 5, y + 5) and checks it against a box 20 to 50 pixels right of ch_Jiki1_1_Px and
                ' 30 to 70 pixels below ch_Jiki1_1_Py, edges included. It runs when
                ' ch_Jiki1_1_Active is 1 or ch_Jiki1_1_BonBon is still 0. With Px = 100 and Py =
                ' 200, a hit needs x from 115 to 145 and y from 225 to 265. A hit only sets
                ' ch_Jiki1_1_BonBon; the bullet stays active.
                If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_x(i) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_x(i) + 5 <= ch_Jiki1_1_Px + 50 Then
                            If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_y(i) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Puts all 240 slots of the first 240-slot group into the parked state Move uses for retired
    ''' bullets: far right of the screen, at height (m_Screen_Height - 10) / 2, with zero speed. It
    ''' also zeroes the angle and flags and marks every slot inactive. Clearing the counter makes
    ''' Set start again from its first wave.
    ''' </summary>
    Sub InitTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_0()
        For i As Integer = 0 To 240 - 1
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_x(i) = m_Screen_Width + 2550
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_y(i) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dx(i) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dy(i) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dr(i) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_drt(i) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_acnt(i) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_stf(i) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_bonbon(i) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_bonbon_cnt(i) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_active(i) = 0
        Next
        ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_cnt = 0
    End Sub

    ''' <summary>
    ''' Arms one inactive slot of the first 240-slot group. Its spawn point is 110 left of and 15
    ''' above the emitter point (index 2 for m_Back_No 3, index 4 for 5). With Px = 200 and Py = 100
    ''' the ring starts at x = 90, y = 85.
    ''' </summary>
    Sub PutTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_0(ByVal Kazu1 As Integer)
        If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_active(Kazu1) = 0 Then
            If m_Back_No = 3 Then
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_x(Kazu1) = ch_Teki1_1_Toujyou_Px(2) + 10 - 120
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_y(Kazu1) = ch_Teki1_1_Toujyou_Py(2) + 15 - 30
                If Kazu1 >= 0 And Kazu1 <= 240 - 1 Then
                    ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dx(Kazu1) = 10
                    ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dy(Kazu1) = 10
                End If
            End If
            If m_Back_No = 5 Then
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_x(Kazu1) = ch_Teki1_1_Toujyou_Px(4) + 10 - 120
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_y(Kazu1) = ch_Teki1_1_Toujyou_Py(4) + 15 - 30
                If Kazu1 >= 0 And Kazu1 <= 240 - 1 Then
                    ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dx(Kazu1) = 10
                    ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dy(Kazu1) = 10
                End If
            End If
            ' Each 40-slot block forms a full ring. The angle is 9 degrees times the slot's place
            ' in its block, minus 175, plus 135, so it runs from -40 to 311 degrees in 9-degree
            ' steps and covers all 360 degrees. At place 0, dr is -40 degrees and Move's step is
            ' CInt(7.66) = 8 in x and CInt(-6.43) = -6 in y.
            If Kazu1 >= 0 And Kazu1 <= 40 - 1 Then
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dr(Kazu1) = (9 * (Kazu1 - 0)) * Math.PI / 180 - 175 * Math.PI / 180 + 135 * Math.PI / 180
            End If
            If Kazu1 >= 40 And Kazu1 <= 80 - 1 Then
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dr(Kazu1) = (9 * (Kazu1 - 40)) * Math.PI / 180 - 175 * Math.PI / 180 + 135 * Math.PI / 180
            End If
            If Kazu1 >= 80 And Kazu1 <= 120 - 1 Then
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dr(Kazu1) = (9 * (Kazu1 - 80)) * Math.PI / 180 - 175 * Math.PI / 180 + 135 * Math.PI / 180
            End If
            If Kazu1 >= 120 And Kazu1 <= 160 - 1 Then
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dr(Kazu1) = (9 * (Kazu1 - 120)) * Math.PI / 180 - 175 * Math.PI / 180 + 135 * Math.PI / 180
            End If
            If Kazu1 >= 160 And Kazu1 <= 200 - 1 Then
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dr(Kazu1) = (9 * (Kazu1 - 160)) * Math.PI / 180 - 175 * Math.PI / 180 + 135 * Math.PI / 180
            End If
            If Kazu1 >= 200 And Kazu1 <= 240 - 1 Then
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dr(Kazu1) = (9 * (Kazu1 - 200)) * Math.PI / 180 - 175 * Math.PI / 180 + 135 * Math.PI / 180
            End If
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_stf(Kazu1) = 1
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_active(Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Like the 90-slot Set, this does nothing unless m_Back_No is 3 or 5. Six rings of 40 fire in
    ''' pairs five counts apart, at 10 and 15, 50 and 55, and 90 and 95. Each ring fills its own
    ''' 40-slot block, so all 240 slots are armed once per 300-count cycle if they are free.
    ''' </summary>
    Sub SetTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_0()
        If m_Back_No = 3 Or m_Back_No = 5 Then
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_cnt += 1
            If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_cnt = 10 Then
                For i As Integer = 0 To 40 - 1
                    PutTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_0(i)
                Next
            End If
            If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_cnt = 15 Then
                For i As Integer = 40 To 80 - 1
                    PutTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_0(i)
                Next
            End If
            If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_cnt = 50 Then
                For i As Integer = 80 To 120 - 1
                    PutTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_0(i)
                Next
            End If
            If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_cnt = 55 Then
                For i As Integer = 120 To 160 - 1
                    PutTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_0(i)
                Next
            End If
            If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_cnt = 90 Then
                For i As Integer = 160 To 200 - 1
                    PutTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_0(i)
                Next
            End If
            If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_cnt = 95 Then
                For i As Integer = 200 To 240 - 1
                    PutTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_0(i)
                Next
            End If

            ' Wraps at 300 exactly as the 90-slot group does, so these rings repeat every 300
            ' calls.
            If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_cnt >= 300 Then
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_cnt = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same stepping, 60-pixel off-screen retirement and player hit test as the 90-slot
    ''' group, over all 240 slots. A retired slot keeps its old dr, which Put overwrites when the
    ''' slot is next armed.
    ''' </summary>
    Sub MoveTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_0()
        For i As Integer = 0 To 240 - 1
            If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_active(i) = 1 Then

                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_x(i) += CInt(ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dx(i) * Math.Cos(ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dr(i)))
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_y(i) += CInt(ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dy(i) * Math.Sin(ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dr(i)))

                If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_x(i) <= -60 Or ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_x(i) >= m_Screen_Width + 60 Or ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_y(i) <= -60 Or ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_y(i) >= m_Screen_Height + 60 Then
                    ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_x(i) = m_Screen_Width + 2550
                    ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_y(i) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dx(i) = 0
                    ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dy(i) = 0
                    ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_active(i) = 0
                End If

                If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_x(i) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_x(i) + 5 <= ch_Jiki1_1_Px + 50 Then
                            If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_y(i) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Parks and clears the second 240-slot group the same way. Zeroing its counter makes its Set
    ''' routine restart from the count-10 wave.
    ''' </summary>
    Sub InitTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_1()
        For i As Integer = 0 To 240 - 1
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_x(i) = m_Screen_Width + 2550
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_y(i) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dx(i) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dy(i) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dr(i) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_drt(i) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_acnt(i) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_stf(i) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_bonbon(i) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_bonbon_cnt(i) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_active(i) = 0
        Next
        ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_cnt = 0
    End Sub

    ''' <summary>
    ''' Arms an inactive slot of the second 240-slot group. Its spawn point is 130 right of and 15
    ''' above the emitter point, the mirror of the first group's 110-left offset. With Px = 200 and
    ''' Py = 100 it starts at x = 330, y = 85.
    ''' </summary>
    Sub PutTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_1(ByVal Kazu1 As Integer)
        If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_active(Kazu1) = 0 Then
            If m_Back_No = 3 Then
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_x(Kazu1) = ch_Teki1_1_Toujyou_Px(2) + 10 + 120
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_y(Kazu1) = ch_Teki1_1_Toujyou_Py(2) + 15 - 30
                If Kazu1 >= 0 And Kazu1 <= 240 - 1 Then
                    ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dx(Kazu1) = 10
                    ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dy(Kazu1) = 10
                End If
            End If
            If m_Back_No = 5 Then
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_x(Kazu1) = ch_Teki1_1_Toujyou_Px(4) + 10 + 120
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_y(Kazu1) = ch_Teki1_1_Toujyou_Py(4) + 15 - 30
                If Kazu1 >= 0 And Kazu1 <= 240 - 1 Then
                    ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dx(Kazu1) = 10
                    ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dy(Kazu1) = 10
                End If
            End If
            ' The angle is 9 degrees times the place in the block, minus 175, plus 45. That gives
            ' -130 to 221 degrees, the same full ring as the first group turned 90 degrees. At
            ' place 0 the step is CInt(-6.43) = -6 in x and CInt(-7.66) = -8 in y.
            If Kazu1 >= 0 And Kazu1 <= 40 - 1 Then
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dr(Kazu1) = (9 * (Kazu1 - 0)) * Math.PI / 180 - 175 * Math.PI / 180 + 45 * Math.PI / 180
            End If
            If Kazu1 >= 40 And Kazu1 <= 80 - 1 Then
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dr(Kazu1) = (9 * (Kazu1 - 40)) * Math.PI / 180 - 175 * Math.PI / 180 + 45 * Math.PI / 180
            End If
            If Kazu1 >= 80 And Kazu1 <= 120 - 1 Then
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dr(Kazu1) = (9 * (Kazu1 - 80)) * Math.PI / 180 - 175 * Math.PI / 180 + 45 * Math.PI / 180
            End If
            If Kazu1 >= 120 And Kazu1 <= 160 - 1 Then
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dr(Kazu1) = (9 * (Kazu1 - 120)) * Math.PI / 180 - 175 * Math.PI / 180 + 45 * Math.PI / 180
            End If
            If Kazu1 >= 160 And Kazu1 <= 200 - 1 Then
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dr(Kazu1) = (9 * (Kazu1 - 160)) * Math.PI / 180 - 175 * Math.PI / 180 + 45 * Math.PI / 180
            End If
            If Kazu1 >= 200 And Kazu1 <= 240 - 1 Then
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dr(Kazu1) = (9 * (Kazu1 - 200)) * Math.PI / 180 - 175 * Math.PI / 180 + 45 * Math.PI / 180
            End If
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_drt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_acnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_stf(Kazu1) = 1
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_bonbon(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_active(Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Uses the same counts (10, 15, 50, 55, 90, 95) as the first 240-slot group. If both Set
    ''' routines are called on the same ticks, the two rings on either side of the emitter fire
    ''' together.
    ''' </summary>
    Sub SetTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_1()
        If m_Back_No = 3 Or m_Back_No = 5 Then
            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_cnt += 1
            If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_cnt = 10 Then
                For i As Integer = 0 To 40 - 1
                    PutTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_1(i)
                Next
            End If
            If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_cnt = 15 Then
                For i As Integer = 40 To 80 - 1
                    PutTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_1(i)
                Next
            End If
            If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_cnt = 50 Then
                For i As Integer = 80 To 120 - 1
                    PutTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_1(i)
                Next
            End If
            If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_cnt = 55 Then
                For i As Integer = 120 To 160 - 1
                    PutTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_1(i)
                Next
            End If
            If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_cnt = 90 Then
                For i As Integer = 160 To 200 - 1
                    PutTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_1(i)
                Next
            End If
            If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_cnt = 95 Then
                For i As Integer = 200 To 240 - 1
                    PutTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_1(i)
                Next
            End If

            ' Wraps at 300, restarting this group's six-ring schedule on the next call.
            If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_cnt >= 300 Then
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_cnt = 0
            End If
        End If
    End Sub

End Class
