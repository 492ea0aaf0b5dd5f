' Spawns and moves two sets of objects that start from an enemy's position, one set of 40 per
' enemy index and one of 20. Each slot is addressed as (Kazu0, Kazu1): Kazu0 picks the enemy entry
' whose ch_Teki1_1_Px/Py anchors the spawn, and Kazu1 picks the slot inside that enemy's set. Put*
' fills only a slot whose active flag is 0, choosing its offset from m_Back_No and the Kazu0
' range, and then sets the flag to 1. MoveTeki1_1_V40_Val0_0_1 advances every active 40-slot
' object, parks and frees it once it leaves the screen plus a 60-pixel margin, and sets
' ch_Jiki1_1_BonBon on contact with the own character. InitTeki1_1_V2_Yw_Val0_0_0 puts all 20-slot
' entries into that same parked, inactive state.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '   キャラクター

    '   自キャラクター


    '   敵キャラクター
    '   ch_Teki1_1
    '   ch_Teki1_1_V40_Val0_0_1
    '   ch_Teki1_1_V2_Yw_Val0_0_0

    Sub PutTeki1_1_V40_Val0_0_1(ByVal Kazu0 As Integer, _
        ByVal Kazu1 As Integer)
        ' A slot that is already active is left untouched, so calling this again for a live object
        ' does not restart it. When no stage/index branch below matches, x, y, dx and dy keep
        ' whatever the slot already held, and the slot is still marked active.
        If ch_Teki1_1_V40_Val0_0_1_active(Kazu0, Kazu1) = 0 Then
            ' Stage 4, enemies 46 to 48: the spawn point is a fixed offset of (Px + 109, Py - 24),
            ' and the Rt1_* terms play no part here.
            If m_Back_No = 4 And 46 <= Kazu0 And Kazu0 <= 48 Then
                ch_Teki1_1_V40_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 + 99
                ch_Teki1_1_V40_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 - 34
                If 0 <= Kazu1 And Kazu1 <= 39 Then
                    ch_Teki1_1_V40_Val0_0_1_dx(Kazu0, Kazu1) = 20
                    ch_Teki1_1_V40_Val0_0_1_dy(Kazu0, Kazu1) = 20
                End If
            End If
            ' Stage 5 has four separate Kazu0 ranges with their own offsets. Only one If can match
            ' a given Kazu0, so the order of the blocks has no effect.
            If m_Back_No = 5 Then
                If 19 <= Kazu0 And Kazu0 <= 21 Then
                    ' The constants reduce to Px + 65 + 0.6·Rt1_2 − Rt1_3 + 2.7·Rt1_4, and y
                    ' reduces to Py − 65.
                    ch_Teki1_1_V40_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 + 55 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) - ch_Teki1_1_Rt1_3(Kazu0) + 2.7 * ch_Teki1_1_Rt1_4(Kazu0) + 50
                    ch_Teki1_1_V40_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 24 - 35 - 66 + 50 + 20
                    If 0 <= Kazu1 And Kazu1 <= 39 Then
                        ch_Teki1_1_V40_Val0_0_1_dx(Kazu0, Kazu1) = 20
                        ch_Teki1_1_V40_Val0_0_1_dy(Kazu0, Kazu1) = 20
                    End If
                End If
                If 22 <= Kazu0 And Kazu0 <= 25 Then
                    ' Reduces to (Px + 97, Py − 99).
                    ch_Teki1_1_V40_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 110 + 120 + 87
                    ch_Teki1_1_V40_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 225 + 120 + 16
                    If 0 <= Kazu1 And Kazu1 <= 39 Then
                        ch_Teki1_1_V40_Val0_0_1_dx(Kazu0, Kazu1) = 20
                        ch_Teki1_1_V40_Val0_0_1_dy(Kazu0, Kazu1) = 20
                    End If
                End If
                If 41 <= Kazu0 And Kazu0 <= 45 Then
                    ' Reduces to x = Px + 35 + 4.6·Rt1_2 and y = Py − 9.
                    ch_Teki1_1_V40_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 + 4.6 * ch_Teki1_1_Rt1_2(Kazu0) + 20
                    ch_Teki1_1_V40_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 74 + 70
                    If 0 <= Kazu1 And Kazu1 <= 39 Then
                        ch_Teki1_1_V40_Val0_0_1_dx(Kazu0, Kazu1) = 20
                        ch_Teki1_1_V40_Val0_0_1_dy(Kazu0, Kazu1) = 20
                    End If
                End If
                If 46 <= Kazu0 And Kazu0 <= 48 Then
                    ' Reduces to x = Px + 35 + 1.3·Rt1_2 + 2.2·Rt1_3 and y = Py − 18.
                    ch_Teki1_1_V40_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 + 1.3 * ch_Teki1_1_Rt1_2(Kazu0) + 2.2 * ch_Teki1_1_Rt1_3(Kazu0) + 20
                    ch_Teki1_1_V40_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 23 - 35 + 45
                    If 0 <= Kazu1 And Kazu1 <= 39 Then
                        ch_Teki1_1_V40_Val0_0_1_dx(Kazu0, Kazu1) = 20
                        ch_Teki1_1_V40_Val0_0_1_dy(Kazu0, Kazu1) = 20
                    End If
                End If
            End If
            ' The 40 slots fan out in 9° steps starting at 270°, covering a full circle. For
            ' example, Kazu1 = 0 gives 270°, where cos is about 0 and sin is −1, so the object
            ' moves only in y by −20 per tick. Kazu1 = 10 gives 360°, so it moves +20 in x only.
            If 0 <= Kazu1 And Kazu1 <= 39 Then
                ch_Teki1_1_V40_Val0_0_1_dr(Kazu0, Kazu1) = 270 * Math.PI / 180 + _
                  9 * Kazu1 * Math.PI / 180
            End If
            ' The per-slot counters and the bonbon state are cleared so that a reused slot starts
            ' fresh. The active flag is set last, after every field is ready.
            ch_Teki1_1_V40_Val0_0_1_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V40_Val0_0_1_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V40_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V40_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V40_Val0_0_1_active(Kazu0, Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Walks every enemy index from 0 to ch_Teki1_1_MAX and each of its 40 slots, and processes
    ''' only the slots whose active flag is 1.
    ''' </summary>
    Sub MoveTeki1_1_V40_Val0_0_1()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer
        '   Teki1_1_V40_Val0_0_1
        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 39
                If ch_Teki1_1_V40_Val0_0_1_active(Kazu0, Kazu1) = 1 Then
                    ' The step is CInt(speed · cos(dr)), rounded to a whole number before it is
                    ' added. At 270°, cos is about −1.8e-16, so CInt gives 0 and the x step is
                    ' exactly 0.
                    ch_Teki1_1_V40_Val0_0_1_x(Kazu0, Kazu1) += _
                        CInt(ch_Teki1_1_V40_Val0_0_1_dx(Kazu0, Kazu1) * _
                        Math.Cos(ch_Teki1_1_V40_Val0_0_1_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_V40_Val0_0_1_y(Kazu0, Kazu1) += _
                        CInt(ch_Teki1_1_V40_Val0_0_1_dy(Kazu0, Kazu1) * _
                        Math.Sin(ch_Teki1_1_V40_Val0_0_1_dr(Kazu0, Kazu1)))
                    ' An object is freed once it passes 60 pixels beyond any screen edge. It is
                    ' moved to the same parked spot that InitTeki1_1_V2_Yw_Val0_0_0 uses, its
                    ' speed is zeroed and its slot is freed for the next Put call.
                    If ch_Teki1_1_V40_Val0_0_1_x(Kazu0, Kazu1) <= -60 Or _
                        ch_Teki1_1_V40_Val0_0_1_x(Kazu0, Kazu1) >= m_Screen_Width + 60 Or _
                        ch_Teki1_1_V40_Val0_0_1_y(Kazu0, Kazu1) <= -60 Or _
                        ch_Teki1_1_V40_Val0_0_1_y(Kazu0, Kazu1) >= m_Screen_Height + 60 Then
                        ch_Teki1_1_V40_Val0_0_1_x(Kazu0, Kazu1) = m_Screen_Width + 2550
                        ' "/" is floating division and the result is rounded on assignment. For
                        ' example, m_Screen_Height = 481 gives 235.5, which is stored as 236.
                        ch_Teki1_1_V40_Val0_0_1_y(Kazu0, Kazu1) = (m_Screen_Height - 10) / 2
                        ch_Teki1_1_V40_Val0_0_1_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V40_Val0_0_1_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V40_Val0_0_1_active(Kazu0, Kazu1) = 0
                    End If
                    ' This check still runs on an object parked just above. The parked x of
                    ' m_Screen_Width + 2550 passes this test, so the hit box below is what keeps a
                    ' parked object from counting.
                    If ch_Teki1_1_V40_Val0_0_1_x(Kazu0, Kazu1) > 0 Then
                        ' A hit is tested while the own character is active or while no hit is yet
                        ' recorded. Once set, ch_Jiki1_1_BonBon stays 1 here, and this code never
                        ' clears it.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The object's point (x + 5, y + 5) must fall inside a box of 10 by 40
                            ' relative to the own character. For example, with Px = 100 and Py =
                            ' 200, x + 5 must be in 120 to 130 and y + 5 in 230 to 270, so x must
                            ' be 115 to 125 and y 225 to 265.
                            If (ch_Teki1_1_V40_Val0_0_1_x(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Px + 20) And _
                             (ch_Teki1_1_V40_Val0_0_1_x(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Px + 30) Then
                                If (ch_Teki1_1_V40_Val0_0_1_y(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Py + 30) And _
                                 (ch_Teki1_1_V40_Val0_0_1_y(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Py + 70) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If
            Next Kazu1
        Next Kazu0

    End Sub

    ''' <summary>
    ''' Resets all 20 slots of every enemy index to inactive. Each one is parked at the off-screen
    ''' spot that MoveTeki1_1_V40_Val0_0_1 also uses, with zero speed and angle.
    ''' </summary>
    Sub InitTeki1_1_V2_Yw_Val0_0_0()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer
        '   Teki1_1_V2_Yw_Val0_0_0
        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 19
                ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) = m_Screen_Width + 2550
                ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) = (m_Screen_Height - 10) / 2
                ch_Teki1_1_V2_Yw_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Yw_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Yw_Val0_0_0_dr(Kazu0, Kazu1) = 0

                ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Yw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ' stf is 0 here and 1 after Put, so it separates slots that Put has set up from
                ' slots that are only reset.
                ch_Teki1_1_V2_Yw_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Yw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Yw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Yw_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next Kazu1

            ' The per-enemy counter cnt is reset only here. PutTeki1_1_V2_Yw_Val0_0_0 does not
            ' touch it.
            ch_Teki1_1_V2_Yw_Val0_0_0_cnt(Kazu0) = 0
        Next Kazu0

    End Sub

    ''' <summary>
    ''' Places one of 20 slots as a mirrored pair. Slots 0 to 9 take a left offset and slots 10 to
    ''' 19 take the matching right offset. In every stage/index case below, the two x formulas lie
    ''' symmetric around Px + 10, and the Rt1_* terms have opposite signs.
    ''' </summary>
    Sub PutTeki1_1_V2_Yw_Val0_0_0(ByVal Kazu0 As Integer, _
        ByVal Kazu1 As Integer)
        ' As in the 40-slot Put, an active slot is skipped. A Kazu1 outside 0 to 19 matches none
        ' of the position or angle branches.
        If ch_Teki1_1_V2_Yw_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' Stages 1 and 2 share one set of offsets.
            If m_Back_No = 1 Or _
             m_Back_No = 2 Then
                If 15 <= Kazu0 And _
                 Kazu0 <= 18 Then
                    If 0 <= Kazu1 And Kazu1 <= 9 Then
                        ' Reduces to x = Px − 55 − 0.7·Rt1_2 − 2.3·Rt1_3 for the left side and y =
                        ' Py + 12. The right side below gives Px + 75 plus the same Rt terms, and
                        ' the two sides average to Px + 10.
                        ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) = _
                         ch_Teki1_1_Px(Kazu0) - 15 - 30 - 0.7 * ch_Teki1_1_Rt1_2(Kazu0) - 2.3 * ch_Teki1_1_Rt1_3(Kazu0) - 10
                        ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) = _
                         ch_Teki1_1_Py(Kazu0) - 5 - 16 + 18 + 15
                    End If
                    If 10 <= Kazu1 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) = _
                         ch_Teki1_1_Px(Kazu0) - 15 + 30 + 0.7 * ch_Teki1_1_Rt1_2(Kazu0) + 2.3 * ch_Teki1_1_Rt1_3(Kazu0) + 60
                        ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) = _
                         ch_Teki1_1_Py(Kazu0) - 5 - 16 + 18 + 15
                    End If
                End If
                If 19 <= Kazu0 And Kazu0 <= 21 Then
                    If 0 <= Kazu1 And Kazu1 <= 9 Then
                        ' The left side is Px − 81 and the right side is Px + 101, each with the
                        ' 1.2·Rt1_2 + 2·Rt1_3 spread. y is Py + 4.
                        ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) = _
                         ch_Teki1_1_Px(Kazu0) - 10 - 25 - 1.2 * ch_Teki1_1_Rt1_2(Kazu0) - 20 - 2 * ch_Teki1_1_Rt1_3(Kazu0) - 16 - 10
                        ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) = _
                         ch_Teki1_1_Py(Kazu0) - 10 - 28 + 13 - 16 + 45
                    End If
                    If 10 <= Kazu1 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) = _
                         ch_Teki1_1_Px(Kazu0) - 10 + 25 + 1.2 * ch_Teki1_1_Rt1_2(Kazu0) + 20 + 2 * ch_Teki1_1_Rt1_3(Kazu0) + 50 - 4 + 20
                        ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) = _
                         ch_Teki1_1_Py(Kazu0) - 10 - 28 + 13 - 16 + 45
                    End If
                End If
                If 22 <= Kazu0 And Kazu0 <= 25 Then
                    If 0 <= Kazu1 And Kazu1 <= 9 Then
                        ' The left side is Px − 45 and the right side is Px + 65, each with the
                        ' Rt1_2, Rt1_3 and Rt1_4 spread. y is Py − 30.
                        ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) = _
                         ch_Teki1_1_Px(Kazu0) - 10 - 25 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 4.2 * ch_Teki1_1_Rt1_3(Kazu0) - 3.3 * ch_Teki1_1_Rt1_4(Kazu0) - 10
                        ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) = _
                         ch_Teki1_1_Py(Kazu0) - 10 - 22 - 18 - 25 + 45
                    End If
                    If 10 <= Kazu1 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) = _
                         ch_Teki1_1_Px(Kazu0) - 10 + 25 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 4.2 * ch_Teki1_1_Rt1_3(Kazu0) + 3.3 * ch_Teki1_1_Rt1_4(Kazu0) + 50
                        ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) = _
                         ch_Teki1_1_Py(Kazu0) - 10 - 22 - 18 - 25 + 45
                    End If
                End If
                If Kazu0 = 28 Then
                    If 0 <= Kazu1 And Kazu1 <= 9 Then
                        ' Enemy 28 has the widest pair: Px − 190 and Px + 210 plus the spread,
                        ' with y at Py − 104.
                        ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) = _
                         ch_Teki1_1_Px(Kazu0) - 80 - 95 - 0.6 * ch_Teki1_1_Rt1_2(Kazu0) - 0.8 * ch_Teki1_1_Rt1_3(Kazu0) + 90 - 105
                        ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) = _
                         ch_Teki1_1_Py(Kazu0) - 10 - 58 - 75 + 90 - 51
                    End If
                    If 10 <= Kazu1 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) = _
                         ch_Teki1_1_Px(Kazu0) - 80 + 95 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 0.8 * ch_Teki1_1_Rt1_3(Kazu0) + 90 + 105
                        ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) = _
                         ch_Teki1_1_Py(Kazu0) - 10 - 58 - 75 + 90 - 51
                    End If
                End If
            End If

            ' Stage 3 sets a position only for enemies 15 to 18. For example, with Rt1_2 = 10, the
            ' left side is Px − 95 − 17 = Px − 112 and the right side is Px + 115 + 17 = Px + 132,
            ' both at Py + 91.
            If m_Back_No = 3 Then
                If 15 <= Kazu0 And Kazu0 <= 18 Then
                    If 0 <= Kazu1 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) = _
                          ch_Teki1_1_Px(Kazu0) - 35 - 50 - 1.7 * ch_Teki1_1_Rt1_2(Kazu0) - 10
                        ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) = _
                         ch_Teki1_1_Py(Kazu0) - 30 + 44 + 57 + 20
                    End If
                    If 10 <= Kazu1 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) = _
                          ch_Teki1_1_Px(Kazu0) - 35 + 50 + 1.7 * ch_Teki1_1_Rt1_2(Kazu0) + 100
                        ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) = _
                         ch_Teki1_1_Py(Kazu0) - 30 + 44 + 57 + 20
                    End If
                End If
            End If

            ' Stage 4 uses the pair Px − 125 and Px + 145 at Py + 85 for enemies 19 to 21. For
            ' enemies 46 to 48 it uses Px − 67 and Px + 87 at Py + 9.
            If m_Back_No = 4 Then
                If 19 <= Kazu0 And Kazu0 <= 21 Then
                    If 0 <= Kazu1 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 50 - 65 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 10
                        ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 + 28 + 27 + 40
                    End If
                    If 10 <= Kazu1 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 50 + 65 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 130
                        ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 + 28 + 27 + 40
                    End If
                End If
                If 46 <= Kazu0 And Kazu0 <= 48 Then
                    If 0 <= Kazu1 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 - 50 - 1.6 * ch_Teki1_1_Rt1_2(Kazu0) - 4.5 * ch_Teki1_1_Rt1_3(Kazu0) - 3.7 * ch_Teki1_1_Rt1_4(Kazu0) + 45 - 27
                        ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 38 - 37 + 42 + 35 + 32
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 1.6 * ch_Teki1_1_Rt1_2(Kazu0) + 4.5 * ch_Teki1_1_Rt1_3(Kazu0) + 3.7 * ch_Teki1_1_Rt1_4(Kazu0) + 45 + 27
                        ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 38 - 37 + 42 + 35 + 32
                    End If
                End If
            End If

            ' In stage 5, enemies 15 to 18 are the only case where y depends on an Rt term
            ' (−4·Rt1_2). The x offsets, Px − 120 and Px + 140, have no spread.
            If m_Back_No = 5 Then
                If 15 <= Kazu0 And Kazu0 <= 18 Then
                    If 0 <= Kazu1 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) = _
                          ch_Teki1_1_Px(Kazu0) - 95 + 105 - 130
                        ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) = _
                         ch_Teki1_1_Py(Kazu0) - 5 - 190 + 40 - 4 * ch_Teki1_1_Rt1_2(Kazu0) + 105 - 18
                    End If
                    If 10 <= Kazu1 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) = _
                          ch_Teki1_1_Px(Kazu0) - 95 + 105 + 130
                        ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) = _
                         ch_Teki1_1_Py(Kazu0) - 5 - 190 + 40 - 4 * ch_Teki1_1_Rt1_2(Kazu0) + 105 - 18
                    End If
                End If
                If 19 <= Kazu0 And Kazu0 <= 21 Then
                    If 0 <= Kazu1 And Kazu1 <= 9 Then
                        ' Reduces to a left/right pair of Px − 110 and Px + 130 at Py + 62.
                        ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 - 50 - 3.1 * ch_Teki1_1_Rt1_3(Kazu0) - 2.3 * ch_Teki1_1_Rt1_4(Kazu0) + 45 - 70
                        ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 + 52 + 20
                    End If
                    If 10 <= Kazu1 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 3.1 * ch_Teki1_1_Rt1_3(Kazu0) + 2.3 * ch_Teki1_1_Rt1_4(Kazu0) + 45 + 70
                        ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 + 52 + 20
                    End If
                End If
                If 46 <= Kazu0 And Kazu0 <= 48 Then
                    If 0 <= Kazu1 And Kazu1 <= 9 Then
                        ' Reduces to a left/right pair of Px − 60 and Px + 80 at Py − 96.
                        ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 - 35 - 1.3 * ch_Teki1_1_Rt1_2(Kazu0) - 2.2 * ch_Teki1_1_Rt1_3(Kazu0) - 3.1 * ch_Teki1_1_Rt1_4(Kazu0) + 30 - 35
                        ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 23 - 35 - 28 + 30 - 35
                    End If
                    If 10 <= Kazu1 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Yw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 + 35 + 1.3 * ch_Teki1_1_Rt1_2(Kazu0) + 2.2 * ch_Teki1_1_Rt1_3(Kazu0) + 3.1 * ch_Teki1_1_Rt1_4(Kazu0) + 30 + 35
                        ch_Teki1_1_V2_Yw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 23 - 35 - 28 + 30 - 35
                    End If
                End If
            End If
            ' Speed is set apart from position. Every stage/index case that sets a position above
            ' also gets speed 15 here, except enemy 28 in stages other than 1 and 2.
            If m_Back_No = 1 Or _
             m_Back_No = 2 Then
                If 15 <= Kazu0 And Kazu0 <= 18 Then
                    ch_Teki1_1_V2_Yw_Val0_0_0_dx(Kazu0, Kazu1) = 15
                    ch_Teki1_1_V2_Yw_Val0_0_0_dy(Kazu0, Kazu1) = 15
                End If
                ' Enemies 46 to 48 get a speed in stages 1 and 2 even though no position branch
                ' for those stages covers them. Their x and y keep the slot's earlier values.
                If 19 <= Kazu0 And Kazu0 <= 21 Or _
                 22 <= Kazu0 And Kazu0 <= 25 Or _
                 Kazu0 = 28 Or _
                 46 <= Kazu0 And Kazu0 <= 48 Then
                    ch_Teki1_1_V2_Yw_Val0_0_0_dx(Kazu0, Kazu1) = 15
                    ch_Teki1_1_V2_Yw_Val0_0_0_dy(Kazu0, Kazu1) = 15
                End If
            End If
            If m_Back_No = 3 Then
                If 15 <= Kazu0 And Kazu0 <= 18 Then
                    ch_Teki1_1_V2_Yw_Val0_0_0_dx(Kazu0, Kazu1) = 15
                    ch_Teki1_1_V2_Yw_Val0_0_0_dy(Kazu0, Kazu1) = 15
                End If
            End If
            If m_Back_No = 4 Then
                If 19 <= Kazu0 And Kazu0 <= 21 Or _
                 Kazu0 >= 46 And Kazu0 <= 48 Then
                    ch_Teki1_1_V2_Yw_Val0_0_0_dx(Kazu0, Kazu1) = 15
                    ch_Teki1_1_V2_Yw_Val0_0_0_dy(Kazu0, Kazu1) = 15
                End If
            End If
            If m_Back_No = 5 Then
                If 15 <= Kazu0 And Kazu0 <= 18 Then
                    ch_Teki1_1_V2_Yw_Val0_0_0_dx(Kazu0, Kazu1) = 15
                    ch_Teki1_1_V2_Yw_Val0_0_0_dy(Kazu0, Kazu1) = 15
                End If
                If 19 <= Kazu0 And Kazu0 <= 21 Then
                    ch_Teki1_1_V2_Yw_Val0_0_0_dx(Kazu0, Kazu1) = 15
                    ch_Teki1_1_V2_Yw_Val0_0_0_dy(Kazu0, Kazu1) = 15
                End If
                If 46 <= Kazu0 And Kazu0 <= 48 Then
                    ch_Teki1_1_V2_Yw_Val0_0_0_dx(Kazu0, Kazu1) = 15
                    ch_Teki1_1_V2_Yw_Val0_0_0_dy(Kazu0, Kazu1) = 15
                End If
            End If
            ' Enemy 28 picks its angles without checking m_Back_No, so it always gets the
            ' 225°/315° pair. Stage 5 enemies 46 to 48 share that pair. Every other case uses 180°
            ' for slots 0 to 9 and 0° for slots 10 to 19.
            If Kazu0 = 28 Then
                If 0 <= Kazu1 And Kazu1 <= 9 Then
                    ch_Teki1_1_V2_Yw_Val0_0_0_dr(Kazu0, Kazu1) = 225 * Math.PI / 180
                End If
                If 10 <= Kazu1 And Kazu1 <= 19 Then
                    ch_Teki1_1_V2_Yw_Val0_0_0_dr(Kazu0, Kazu1) = 315 * Math.PI / 180
                End If
            ElseIf m_Back_No = 5 And 46 <= Kazu0 And Kazu0 <= 48 Then
                If 0 <= Kazu1 And Kazu1 <= 9 Then
                    ch_Teki1_1_V2_Yw_Val0_0_0_dr(Kazu0, Kazu1) = 225 * Math.PI / 180
                End If
                If 10 <= Kazu1 And Kazu1 <= 19 Then
                    ch_Teki1_1_V2_Yw_Val0_0_0_dr(Kazu0, Kazu1) = 315 * Math.PI / 180
                End If
            Else
                ' 180° for the left group and 0° for the right group point the pair in opposite x
                ' directions.
                If 0 <= Kazu1 And Kazu1 <= 9 Then
                    ch_Teki1_1_V2_Yw_Val0_0_0_dr(Kazu0, Kazu1) = 180 * Math.PI / 180
                End If
                If 10 <= Kazu1 And Kazu1 <= 19 Then
                    ch_Teki1_1_V2_Yw_Val0_0_0_dr(Kazu0, Kazu1) = 0
                End If
            End If
            ' Unlike the 40-slot Put, this one also sets stf to 1. The active flag is written
            ' last, after every other field.
            ch_Teki1_1_V2_Yw_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V2_Yw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V2_Yw_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V2_Yw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V2_Yw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V2_Yw_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub

End Class
