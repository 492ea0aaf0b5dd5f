' Partial Form1 code that steps a grid of enemies kept in parallel arrays, indexed by row i0 (0 to
' ch_Teki1_1_MAX) and column i1 (0 to 39), and resets a second grid of such arrays. On each call,
' MoveTeki1_1_V4_Tw_Val0_0_0 does four things for every active slot: it advances a per-slot timer,
' bends the heading dr by a rate chosen from m_Back_No and the column group, moves x and y along
' that heading scaled by dx and dy, and then parks and deactivates the slot once it leaves the
' screen margin. It sets ch_Jiki1_1_BonBon when the slot's reference point falls in the player's
' box. The Val0 arrays must already hold active = 1 and a position, speeds and heading before this
' method moves anything. InitTeki1_1_V4_Tw_Val1_0_0 puts the Val1 arrays into the same parked,
' inactive state the cull step uses.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------
    '----------------------------------------------------------------------

    '===============================================================================
    '機能      :①Ｖ４の敵を移動する。Val0:行列
    '           ②敵が移動範囲外のとき終了する。
    '           ③ボムＯＦＦ(1)
    '           ④戦闘機に接触
    '           ⑤ボムＯＦＦ(2)かつボムＯＮ(3)
    '
    '引数      :なし
    '
    '戻り値    :なし
    '
    '機能説明  :
    '
    '備考      :
    '
    '===============================================================================
    Public Sub MoveTeki1_1_V4_Tw_Val0_0_0()

        Dim i0, i1 As Integer

        ' Every row and all 40 columns are visited on each call. The m_Back_No = 4 rules below
        ' test rows 19 to 21 and 46 to 48, so those rows only turn if ch_Teki1_1_MAX reaches them.
        For i0 = 0 To ch_Teki1_1_MAX
            For i1 = 0 To 39
                ' Only slots with active = 1 are touched. Any other value leaves the slot entirely
                ' alone, including its timer drt.
                If (ch_Teki1_1_V4_Tw_Val0_0_0_active(i0, i1) = 1) Then

                    '①Ｖ４の敵を移動する。Val0:行列
                    ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) += 1
                    ' m_Back_No selects a turning table, and the 40 columns form four groups of
                    ' ten with their own rate and sign. For a value other than 1, 2 or 4 no branch
                    ' matches, so dr stays fixed, the enemy flies in a straight line, and drt
                    ' keeps counting without ever being reset.
                    If (m_Back_No = 1) Then
                        If (i1 >= 0 And i1 <= 9) Then
                            ' The 1 to 10 and 11 to 200 ranges add the same step, so dr turns on
                            ' every tick from 1 through 200. For example, PI/225 per tick over 200
                            ' ticks gives 8π/9 radians (160 degrees) per cycle.
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 1 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 10) Then
                                ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) += (Math.PI / 225)
                            End If
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 11 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 200) Then
                                ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) += (Math.PI / 225)
                            End If
                            ' At 201 no turn is added and the timer drops to 0. The increment at
                            ' the top makes it 1 on the next call, so a cycle is 201 calls: 200
                            ' turning ticks and one straight tick.
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 201) Then ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) = 0
                        End If
                        ' Columns 10 to 19 use the same rate as columns 0 to 9 with the opposite
                        ' sign, so the two groups curve in mirror directions.
                        If (i1 >= 10 And i1 <= 19) Then
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 1 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 10) Then
                                ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) -= (Math.PI / 225)
                            End If
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 11 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 200) Then
                                ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) -= (Math.PI / 225)
                            End If
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 201) Then ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) = 0
                        End If
                        ' PI/112.5 is twice the rate of the first two groups: 200 ticks give 16π/9
                        ' radians (320 degrees) per cycle, with columns 30 to 39 turning the
                        ' opposite way.
                        If (i1 >= 20 And i1 <= 29) Then
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 1 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 10) Then
                                ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) += (Math.PI / 112.5)
                            End If
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 11 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 200) Then
                                ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) += (Math.PI / 112.5)
                            End If
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 201) Then ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) = 0
                        End If
                        If (i1 >= 30 And i1 <= 39) Then
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 1 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 10) Then
                                ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) -= (Math.PI / 112.5)
                            End If
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 11 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 200) Then
                                ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) -= (Math.PI / 112.5)
                            End If
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 201) Then ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) = 0
                        End If
                    End If
                    ' This background uses slower rates with the signs of the first two groups
                    ' reversed. PI/900 over 200 ticks gives 2π/9 (40 degrees), and the PI/360
                    ' groups from column 20 give 5π/9 (100 degrees).
                    If (m_Back_No = 2) Then
                        If (i1 >= 0 And i1 <= 9) Then
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 1 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 10) Then
                                ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) -= (Math.PI / 900)
                            End If
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 11 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 200) Then
                                ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) -= (Math.PI / 900)
                            End If
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 201) Then ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) = 0
                        End If
                        If (i1 >= 10 And i1 <= 19) Then
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 1 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 10) Then
                                ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) += (Math.PI / 900)
                            End If
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 11 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 200) Then
                                ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) += (Math.PI / 900)
                            End If
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 201) Then ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) = 0
                        End If
                        If (i1 >= 20 And i1 <= 29) Then
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 1 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 10) Then
                                ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) -= (Math.PI / 360)
                            End If
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 11 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 200) Then
                                ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) -= (Math.PI / 360)
                            End If
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 201) Then ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) = 0
                        End If
                        If (i1 >= 30 And i1 <= 39) Then
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 1 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 10) Then
                                ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) += (Math.PI / 360)
                            End If
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 11 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 200) Then
                                ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) += (Math.PI / 360)
                            End If
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 201) Then ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) = 0
                        End If
                    End If
                    ' Under m_Back_No = 4, only rows 19 to 21 and 46 to 48 turn. In rows 19 to 21,
                    ' the outer groups use PI/100, so 200 ticks make 2π, a full loop; the inner
                    ' groups use PI/225, giving 160 degrees.
                    If (m_Back_No = 4) Then
                        If (i0 >= 19 And i0 <= 21) Then
                            If (i1 >= 0 And i1 <= 9) Then
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 1 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 10) Then
                                    ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) += (Math.PI / 100)
                                End If
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 11 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 200) Then
                                    ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) += (Math.PI / 100)
                                End If
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 201) Then ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) = 0
                            End If
                            If (i1 >= 10 And i1 <= 19) Then
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 1 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 10) Then
                                    ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) += (Math.PI / 225)
                                End If
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 11 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 200) Then
                                    ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) += (Math.PI / 225)
                                End If
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 201) Then ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) = 0
                            End If
                            If (i1 >= 20 And i1 <= 29) Then
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 1 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 10) Then
                                    ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) -= (Math.PI / 225)
                                End If
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 11 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 200) Then
                                    ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) -= (Math.PI / 225)
                                End If
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 201) Then ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) = 0
                            End If
                            If (i1 >= 30 And i1 <= 39) Then
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 1 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 10) Then
                                    ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) -= (Math.PI / 100)
                                End If
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 11 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 200) Then
                                    ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) -= (Math.PI / 100)
                                End If
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 201) Then ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) = 0
                            End If
                        End If
                        ' In rows 46 to 48, the outer groups use PI/150, so 200 ticks give 4π/3
                        ' (240 degrees), and the inner groups use PI/300, giving 2π/3 (120
                        ' degrees).
                        If (i0 >= 46 And i0 <= 48) Then
                            If (i1 >= 0 And i1 <= 9) Then
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 1 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 10) Then
                                    ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) += (Math.PI / 150)
                                End If
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 11 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 200) Then
                                    ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) += (Math.PI / 150)
                                End If
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 201) Then ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) = 0
                            End If
                            If (i1 >= 10 And i1 <= 19) Then
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 1 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 10) Then
                                    ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) += (Math.PI / 300)
                                End If
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 11 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 200) Then
                                    ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) += (Math.PI / 300)
                                End If
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 201) Then ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) = 0
                            End If
                            If (i1 >= 20 And i1 <= 29) Then
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 1 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 10) Then
                                    ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) -= (Math.PI / 300)
                                End If
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 11 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 200) Then
                                    ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) -= (Math.PI / 300)
                                End If
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 201) Then ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) = 0
                            End If
                            If (i1 >= 30 And i1 <= 39) Then
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 1 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 10) Then
                                    ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) -= (Math.PI / 150)
                                End If
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 11 And ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) <= 200) Then
                                    ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1) -= (Math.PI / 150)
                                End If
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) >= 201) Then ch_Teki1_1_V4_Tw_Val0_0_0_drt(i0, i1) = 0
                            End If
                        End If
                    End If
                    ' Each component is rounded separately by CInt to the nearest integer, with
                    ' halves going to even. For example, dx = 4 and dr = π/3 give 4 × 0.5 = 2. A
                    ' component smaller than 0.5 in size rounds to 0, so slow slots can stall on
                    ' one axis at some headings. With dr = 0 the slot moves +dx in x and nothing
                    ' in y.
                    ch_Teki1_1_V4_Tw_Val0_0_0_x(i0, i1) += CInt(ch_Teki1_1_V4_Tw_Val0_0_0_dx(i0, i1) * Math.Cos(ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1)))
                    ' dx and dy scale the two axes independently, so unequal values stretch the
                    ' turning path along one axis. With dr = π/2 the slot moves +dy in y and
                    ' nothing in x.
                    ch_Teki1_1_V4_Tw_Val0_0_0_y(i0, i1) += CInt(ch_Teki1_1_V4_Tw_Val0_0_0_dy(i0, i1) * Math.Sin(ch_Teki1_1_V4_Tw_Val0_0_0_dr(i0, i1)))

                    '②敵が移動範囲外のとき終了する。
                    If (ch_Teki1_1_V4_Tw_Val0_0_0_x(i0, i1) <= -60 Or _
                        ch_Teki1_1_V4_Tw_Val0_0_0_x(i0, i1) >= m_Screen_Width + 60 Or _
                        ch_Teki1_1_V4_Tw_Val0_0_0_y(i0, i1) <= -60 Or _
                        ch_Teki1_1_V4_Tw_Val0_0_0_y(i0, i1) >= m_Screen_Height + 60) Then
                        ' Parks the slot at the same place InitTeki1_1_V4_Tw_Val1_0_0 uses. dr and
                        ' drt keep their last values. A slot made active again without a new x
                        ' would be culled on its next call, because m_Screen_Width + 2550 is past the m_Screen_Width +
                        ' 60 margin.
                        ch_Teki1_1_V4_Tw_Val0_0_0_x(i0, i1) = m_Screen_Width + 2550
                        ' / is floating division, so with m_Screen_Height = 480 this is CInt(235.0) = 235. An
                        ' odd m_Screen_Height gives a .5 value, which CInt rounds to the even integer.
                        ch_Teki1_1_V4_Tw_Val0_0_0_y(i0, i1) = CInt((m_Screen_Height - 10) / 2)
                        ' Clearing dx and dy means a slot reactivated without new speeds would not
                        ' move from the parked spot.
                        ch_Teki1_1_V4_Tw_Val0_0_0_dx(i0, i1) = 0
                        ch_Teki1_1_V4_Tw_Val0_0_0_dy(i0, i1) = 0
                        ' The slot is skipped from the next call on, but the contact test below
                        ' still runs this call, using the parked coordinates.
                        ch_Teki1_1_V4_Tw_Val0_0_0_active(i0, i1) = 0
                    End If

                    '③ボムＯＦＦ(1)
                    '④戦闘機に接触
                    '⑤ボムＯＦＦ(2)かつボムＯＮ(3)
                    If (ch_Teki1_1_V4_Tw_Val0_0_0_x(i0, i1) > 0) Then
                        ' The test runs when the player flag ch_Jiki1_1_Active is 1 or when
                        ' ch_Jiki1_1_BonBon is still 0. The enclosing x > 0 check leaves out slots
                        ' at or left of the screen's left edge.
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            ' Only the single point (x + 5, y + 5) is compared, against an
                            ' inclusive box from Px + 20 to Px + 50. For example, with Px = 100 a
                            ' hit needs x from 115 to 145.
                            If (ch_Teki1_1_V4_Tw_Val0_0_0_x(i0, i1) + 5 >= ch_Jiki1_1_Px + 20 And _
                                ch_Teki1_1_V4_Tw_Val0_0_0_x(i0, i1) + 5 <= ch_Jiki1_1_Px + 50) Then
                                ' The vertical range runs from Py + 30 to Py + 70. For example,
                                ' with Py = 200 a hit needs y from 225 to 265.
                                If (ch_Teki1_1_V4_Tw_Val0_0_0_y(i0, i1) + 5 >= ch_Jiki1_1_Py + 30 And _
                                    ch_Teki1_1_V4_Tw_Val0_0_0_y(i0, i1) + 5 <= ch_Jiki1_1_Py + 70) Then
                                    ' The flag is only ever set here, never cleared. Several slots
                                    ' hitting in one call just leave it at 1.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next i1
        Next i0
    End Sub

    '===============================================================================
    '機能      :①Ｖ４の敵を初期化する。Val1:行列(移動,爆発有)
    '
    '引数      :なし
    '
    '戻り値    :なし
    '
    '機能説明  :
    '
    '備考      :
    '
    '===============================================================================
    Public Sub InitTeki1_1_V4_Tw_Val1_0_0()

        Dim i0, i1 As Integer
        ' Only the Val1 arrays are written, not the Val0 arrays that MoveTeki1_1_V4_Tw_Val0_0_0
        ' reads. Every slot of every row ends inactive, parked, and with zero speed.
        For i0 = 0 To ch_Teki1_1_MAX
            For i1 = 0 To 39
                ' 2550 lies far beyond the +60 right margin that the move code culls at, so a
                ' parked position can never be mistaken for a visible one.
                ch_Teki1_1_V4_Tw_Val1_0_0_x(i0, i1) = m_Screen_Width + 2550 '敵のX座標(0～39)
                ' Floating division is followed by CInt. With m_Screen_Height = 480 this gives
                ' 235; an odd height produces a .5 value that rounds to even.
                ch_Teki1_1_V4_Tw_Val1_0_0_y(i0, i1) = CInt((m_Screen_Height - 10) / 2) '敵のY座標(0～39)
                ch_Teki1_1_V4_Tw_Val1_0_0_dx(i0, i1) = 0 '敵の移動量X(0～39)
                ch_Teki1_1_V4_Tw_Val1_0_0_dy(i0, i1) = 0 '敵の移動量Y(0～39)
                ' The heading and its timer are zeroed here, so a slot started from this state
                ' turns from angle 0 and reaches tick 1 on its first step. The cull path in the
                ' move code keeps both values instead.
                ch_Teki1_1_V4_Tw_Val1_0_0_dr(i0, i1) = 0 '敵の移動方向(ラジアン)(0～39)
                ch_Teki1_1_V4_Tw_Val1_0_0_drt(i0, i1) = 0 '敵の移動方向(ラジアン)タイマー(0～39)
                ' The animation counter, score switch, explosion flag and explosion counter are
                ' all cleared, so no leftover explosion or scoring state carries into the next
                ' activation.
                ch_Teki1_1_V4_Tw_Val1_0_0_acnt(i0, i1) = 0 '敵のアニメーションカウンタ(0～39)
                ch_Teki1_1_V4_Tw_Val1_0_0_stf(i0, i1) = 0 '敵の得点SW(0～39)
                ch_Teki1_1_V4_Tw_Val1_0_0_bonbon(i0, i1) = 0 '敵の爆発ＯＮ(0～39)
                ch_Teki1_1_V4_Tw_Val1_0_0_bonbon_cnt(i0, i1) = 0 '敵の爆発アニメーションカウンタ(0～39)
                ch_Teki1_1_V4_Tw_Val1_0_0_active(i0, i1) = 0 '敵の現在ＯＮ(1)(0～39)
            Next i1
            ' The per-row counter is cleared once per row, after its 40 columns, so this array is
            ' indexed by i0 alone up to ch_Teki1_1_MAX.
            ch_Teki1_1_V4_Tw_Val1_0_0_cnt(i0) = 0 '敵のカウンター
        Next i0
    End Sub

End Class
