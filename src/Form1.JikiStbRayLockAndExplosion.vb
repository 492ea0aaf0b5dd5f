' Advances and resets the player's homing ray, its lock-on markers and three spark or smoke
' effects. All of their state lives in Form1 arrays indexed by the enemy slot k. The Init routines
' park every element at large negative coordinates with zero velocity and cleared flags, and each
' call of a Move or Put routine advances everything one step. MoveJiki1_1_Ray1_1 launches one
' segment per step from the player and steers it toward enemy k with Atan2. On a hit it sets
' ch_Teki1_1_BonBon and zeroes the matching ch_Jiki1_1_Stb1_1_RayShot1_1_Active sparks, so
' MoveJiki1_1_Stb1_1_RayShot1_1 respawns them at that enemy, while PutJiki1_1_Lock1_1 reads
' ch_Teki1_1_BonBon to decide whether a marker may start.
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "初期化"

    ''' <summary>
    ''' Parks all 70 groups of 8 sparks for every enemy slot at (-2550, -3550) with zero velocity
    ''' and Active 0, so none is drawn at the screen origin before it spawns.
    ''' </summary>
    Sub InitJiki1_1_Stb1_1_Shot1_1()
        'Jiki1_1_Stb1_1_Shot1_1初期化
        For k = 0 To ch_Teki1_1_MAX
            For a = 0 To 69
                For i = 0 To 7
                    ch_Jiki1_1_Stb1_1_Shot1_1_Px(k, a, i) = -2550
                    ch_Jiki1_1_Stb1_1_Shot1_1_Py(k, a, i) = -3550
                    ch_Jiki1_1_Stb1_1_Shot1_1_Dx(k, a, i) = 0  '弾の角度傾斜
                    ch_Jiki1_1_Stb1_1_Shot1_1_Dy(k, a, i) = 0
                    ch_Jiki1_1_Stb1_1_Shot1_1_Active(k, a, i) = 0
                    ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(k, a, i) = 0
                Next i
            Next a
        Next k

    End Sub

    ''' <summary>
    ''' An idle spark spawns only while the group flag ch_Jiki1_1_Shot1_1_Stb(a, k) is 1; note that
    ''' this flag is indexed (a, k), while the spark arrays are indexed (k, a, i).
    ''' </summary>
    Sub MoveJiki1_1_Stb1_1_Shot1_1()
        Dim rnd0 As New System.Random()

        For k = 0 To ch_Teki1_1_MAX
            For a = 0 To 69
                For i = 0 To 7
                    If ch_Jiki1_1_Stb1_1_Shot1_1_Active(k, a, i) = 0 And _
                        ch_Jiki1_1_Shot1_1_Stb(a, k) = 1 Then

                        ch_Jiki1_1_Stb1_1_Shot1_1_Px(k, a, i) = ch_Teki1_1_Px(k) + 15
                        ch_Jiki1_1_Stb1_1_Shot1_1_Py(k, a, i) = ch_Teki1_1_Py(k) + 15
                        ' Next(20) returns 0 to 19, so each component lies in -23 to 15 and leans
                        ' negative; for example, draws of 3 and 12 give 3 - 12 - 4 = -13.
                        ch_Jiki1_1_Stb1_1_Shot1_1_Dx(k, a, i) = (rnd0.Next(20) - rnd0.Next(20)) - 4
                        ch_Jiki1_1_Stb1_1_Shot1_1_Dy(k, a, i) = (rnd0.Next(20) - rnd0.Next(20)) - 4
                        ch_Jiki1_1_Stb1_1_Shot1_1_Active(k, a, i) = 1
                        ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(k, a, i) = 0
                    End If

                    If ch_Jiki1_1_Stb1_1_Shot1_1_Active(k, a, i) = 1 Then
                        ch_Jiki1_1_Stb1_1_Shot1_1_Px(k, a, i) += ch_Jiki1_1_Stb1_1_Shot1_1_Dx(k, a, i)
                        ch_Jiki1_1_Stb1_1_Shot1_1_Py(k, a, i) += ch_Jiki1_1_Stb1_1_Shot1_1_Dy(k, a, i)
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Dx(k, a, i) = 0 Then ch_Jiki1_1_Stb1_1_Shot1_1_Dx(k, a, i) = 0
                        ' This test runs after the move, so a spark that spawned with dy 0 first
                        ' keeps its y and then moves 20 px toward smaller y on every later step.
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Dy(k, a, i) = 0 Then ch_Jiki1_1_Stb1_1_Shot1_1_Dy(k, a, i) = -20
                        ' These sparks are dropped 100 px beyond WG1366 by HG768, not the m_Screen_Width by
                        ' m_Screen_Height area the rays use.
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Px(k, a, i) <= -100 Or ch_Jiki1_1_Stb1_1_Shot1_1_Px(k, a, i) >= WG1366 + 100 Or ch_Jiki1_1_Stb1_1_Shot1_1_Py(k, a, i) <= -100 Or ch_Jiki1_1_Stb1_1_Shot1_1_Py(k, a, i) >= HG768 + 100 Then

                            ch_Jiki1_1_Stb1_1_Shot1_1_Px(k, a, i) = -2550
                            ch_Jiki1_1_Stb1_1_Shot1_1_Py(k, a, i) = -3550
                            ' When one spark of a group leaves, the flag for the whole (a, k)
                            ' group is cleared, so its idle sparks stop spawning, including those
                            ' later in this same pass, while its already active sparks fly on
                            ' until they leave too.
                            ch_Jiki1_1_Shot1_1_Stb(a, k) = 0
                            ch_Jiki1_1_Stb1_1_Shot1_1_Active(k, a, i) = 0
                        End If
                    End If
                Next i
            Next a
        Next k

    End Sub

    'Ray1_1
    Sub InitJiki1_1_Ray1_1()
        'sp_bl_1y_Ray2_ww1初期化

        For j = 0 To ch_Teki1_1_MAX
            ' Each ray has 21 segments, indexed 0 to 20, one ray per enemy slot j.
            For i = 0 To 20
                sp_bl_1y_Ray2_ww1_x(j, i) = -2550
                sp_bl_1y_Ray2_ww1_y(j, i) = -3550
                sp_bl_1y_Ray2_ww1_active(j, i) = 0
                bl_Ray2_ww1_Dr(j, i) = 0
                bl_Ray2_ww1_Dr2(j, i) = 0
                bl_Ray2_ww1_D_Mt(j, i) = 0
                bl_Ray2_ww1_dx(j, i) = 0
                bl_Ray2_ww1_dy(j, i) = 0
                sp_bl_1y_Ray2_ww1_rot(j, i) = 0
                bl_Ray2_ww1_D_Mv(j, i) = 0
            Next
            bl_Ray2_ww1_Set_Active(j) = 0   '自機レーザー発射動作判定(0=非発射、1=発射中、2=発射後)
            ' St is the step counter that MoveJiki1_1_Ray1_1 counts up; together with Set_Active 0
            ' it lets the ray be armed again.
            bl_Ray2_ww1_St(j) = 0
            bl_Ray2_ww1_On(j) = 0
            ch_jiki1_Ray2_ww1_x(j) = -2550
            ch_jiki1_Ray2_ww1_y(j) = -3550
            bl_Ray2_ww1_Suugi100(j) = 0
            bl_Ray2_ww1_Suugi100_2(j) = 0
        Next j

    End Sub

    ''' <summary>
    ''' Does nothing unless m_Laser_On is 1. It then makes three passes over slots 0 to 57: arm idle
    ''' rays, launch one segment per step, and then steer and move the launched segments.
    ''' </summary>
    Sub MoveJiki1_1_Ray1_1()
        If m_Laser_On = 1 Then
            '自機レーザー移動処理の準備、(発射中)
            For k = 0 To 57
                ' A ray arms only when its enemy's y is at least 30 and the ray is idle. A
                ' finished ray is left at Set_Active 2, which within this code returns to 0 only
                ' through InitJiki1_1_Ray1_1.
                If ch_Teki1_1_Py(k) >= 30 And bl_Ray2_ww1_Set_Active(k) = 0 Then
                    ' Even slots take their anchor 10 px right of the player and odd slots 40 px
                    ' right, both 50 px down, so paired rays leave from two points.
                    If k = 0 Or k = 2 Or k = 4 Or k = 6 Or k = 8 Or k = 10 Or k = 12 Or k = 14 Or k = 16 Or k = 18 Or k = 20 Or k = 22 Or k = 24 Or k = 26 Or k = 28 Or k = 30 Or k = 32 Or k = 34 Or k = 36 Or k = 38 Or k = 40 Or k = 42 Or k = 44 Or k = 46 Or k = 48 Or k = 50 Or k = 52 Or k = 54 Or k = 56 Then
                        ch_jiki1_Ray2_ww1_x(k) = ch_Jiki1_1_Px + 10
                        ch_jiki1_Ray2_ww1_y(k) = ch_Jiki1_1_Py + 50
                    End If
                    If k = 1 Or k = 3 Or k = 5 Or k = 7 Or k = 9 Or k = 11 Or k = 13 Or k = 15 Or k = 17 Or k = 19 Or k = 21 Or k = 23 Or k = 25 Or k = 27 Or k = 29 Or k = 31 Or k = 33 Or k = 35 Or k = 37 Or k = 39 Or k = 41 Or k = 43 Or k = 45 Or k = 47 Or k = 49 Or k = 51 Or k = 53 Or k = 55 Or k = 57 Then
                        ch_jiki1_Ray2_ww1_x(k) = ch_Jiki1_1_Px + 40
                        ch_jiki1_Ray2_ww1_y(k) = ch_Jiki1_1_Py + 50
                    End If

                    ' St starts negative as a launch delay, because the next pass adds 1 per call;
                    ' -15 gives 15 calls before segment 0 launches at St 0, and slots 56 and 57
                    ' wait 720.
                    If k >= 29 And k <= 40 Then
                        bl_Ray2_ww1_St(k) = -205
                    ElseIf k >= 51 And k <= 54 Then
                        bl_Ray2_ww1_St(k) = -25
                    ElseIf k = 55 Then
                        bl_Ray2_ww1_St(k) = -115
                    ElseIf k = 56 Then  '羽用
                        bl_Ray2_ww1_St(k) = -720
                    ElseIf k = 57 Then  '羽用
                        bl_Ray2_ww1_St(k) = -720
                    Else
                        bl_Ray2_ww1_St(k) = -15
                    End If
                    bl_Ray2_ww1_Set_Active(k) = 1
                End If
            Next k

            For k = 0 To 57
                If bl_Ray2_ww1_Set_Active(k) = 1 Then
                    bl_Ray2_ww1_St(k) = bl_Ray2_ww1_St(k) + 1
                    ' At St 0 the anchor is taken again from the player's current position, since
                    ' the player may have moved during the delay, and segments 0 to 19 are stacked
                    ' there so that unlaunched segments sit at the muzzle.
                    If bl_Ray2_ww1_St(k) = 0 Then   '_0
                        If k = 0 Or k = 2 Or k = 4 Or k = 6 Or k = 8 Or k = 10 Or k = 12 Or k = 14 Or k = 16 Or k = 18 Or k = 20 Or k = 22 Or k = 24 Or k = 26 Or k = 28 Or k = 30 Or k = 32 Or k = 34 Or k = 36 Or k = 38 Or k = 40 Or k = 42 Or k = 44 Or k = 46 Or k = 48 Or k = 50 Or k = 52 Or k = 54 Or k = 56 Then
                            ch_jiki1_Ray2_ww1_x(k) = ch_Jiki1_1_Px + 10
                            ch_jiki1_Ray2_ww1_y(k) = ch_Jiki1_1_Py + 50
                        End If
                        If k = 1 Or k = 3 Or k = 5 Or k = 7 Or k = 9 Or k = 11 Or k = 13 Or k = 15 Or k = 17 Or k = 19 Or k = 21 Or k = 23 Or k = 25 Or k = 27 Or k = 29 Or k = 31 Or k = 33 Or k = 35 Or k = 37 Or k = 39 Or k = 41 Or k = 43 Or k = 45 Or k = 47 Or k = 49 Or k = 51 Or k = 53 Or k = 55 Or k = 57 Then
                            ch_jiki1_Ray2_ww1_x(k) = ch_Jiki1_1_Px + 40
                            ch_jiki1_Ray2_ww1_y(k) = ch_Jiki1_1_Py + 50
                        End If
                        For j = 0 To 19
                            sp_bl_1y_Ray2_ww1_x(k, j) = ch_jiki1_Ray2_ww1_x(k) + 1
                            sp_bl_1y_Ray2_ww1_y(k, j) = ch_jiki1_Ray2_ww1_y(k) + 1
                        Next j
                    End If
                    ' Segment St is launched while St is 0 to 20, so segment n leaves n steps
                    ' after segment 0; once St passes 20, no more segments launch.
                    If bl_Ray2_ww1_St(k) >= 0 And bl_Ray2_ww1_St(k) <= 20 Then
                        sp_bl_1y_Ray2_ww1_x(k, bl_Ray2_ww1_St(k)) = ch_jiki1_Ray2_ww1_x(k) + 1
                        sp_bl_1y_Ray2_ww1_y(k, bl_Ray2_ww1_St(k)) = ch_jiki1_Ray2_ww1_y(k) + 1
                        bl_Ray2_ww1_Dr(k, bl_Ray2_ww1_St(k)) = Math.PI
                        ' Dr2 is the bearing from the segment to the enemy centre (Px+15, Py+15),
                        ' and adding Dr = π points the segment straight away from the enemy at
                        ' first; for an enemy due right, Dr2 is 0 and the heading is π, to the
                        ' left.
                        bl_Ray2_ww1_Dr2(k, bl_Ray2_ww1_St(k)) = Math.Atan2(ch_Teki1_1_Py(k) + 15 - _
                        sp_bl_1y_Ray2_ww1_y(k, bl_Ray2_ww1_St(k)), _
                        ch_Teki1_1_Px(k) + 15 - _
                        sp_bl_1y_Ray2_ww1_x(k, bl_Ray2_ww1_St(k)))
                        ' D_Mt is the heading in degrees used as the sprite rotation; for example,
                        ' π + 0 gives 180.
                        bl_Ray2_ww1_D_Mt(k, bl_Ray2_ww1_St(k)) = _
                        (bl_Ray2_ww1_Dr(k, bl_Ray2_ww1_St(k)) + _
                        bl_Ray2_ww1_Dr2(k, bl_Ray2_ww1_St(k))) * _
                        (180 / Math.PI)
                        sp_bl_1y_Ray2_ww1_rot(k, bl_Ray2_ww1_St(k)) = _
                            bl_Ray2_ww1_D_Mt(k, bl_Ray2_ww1_St(k))
                        bl_Ray2_ww1_dx(k, bl_Ray2_ww1_St(k)) = 0
                        bl_Ray2_ww1_dy(k, bl_Ray2_ww1_St(k)) = 0
                        bl_Ray2_ww1_D_Mv(k, bl_Ray2_ww1_St(k)) = 0
                        sp_bl_1y_Ray2_ww1_active(k, bl_Ray2_ww1_St(k)) = 1
                    End If
                End If
            Next k
            '-----------------------------------
            For k = 0 To 57
                ' This pass covers segments 0 to 19 only, so segment 20, although marked active
                ' above, is never moved here.
                For j = 0 To 19
                    If sp_bl_1y_Ray2_ww1_active(k, j) = 1 Then
                        ' The curving window is 21 steps, St = j to j+20, and it includes the
                        ' launch step, because the launch pass runs earlier in the same call.
                        If bl_Ray2_ww1_St(k) >= 0 + j And bl_Ray2_ww1_St(k) <= 20 + j Then
                            ' Odd slots plus 56 turn one way and even slots plus 57 the other way,
                            ' by 0.1208... rad per step. Over 21 steps this totals about 2.537
                            ' rad, so Dr ends near 0.604 or 5.679, still about 0.60 rad off the
                            ' direct bearing.
                            If k = 1 Or k = 3 Or k = 5 Or k = 7 Or k = 9 Or k = 11 Or k = 13 Or k = 15 Or k = 17 Or k = 19 Or k = 21 Or k = 23 Or k = 25 Or k = 27 Or k = 29 Or k = 31 Or k = 33 Or k = 35 Or k = 37 Or k = 39 Or k = 41 Or k = 43 Or k = 45 Or k = 47 Or k = 49 Or k = 51 Or k = 53 Or k = 55 Or k = 56 Then
                                bl_Ray2_ww1_Dr(k, j) = bl_Ray2_ww1_Dr(k, j) + -0.1208304866765305    '121.sqlより取得
                            End If
                            If k = 0 Or k = 2 Or k = 4 Or k = 6 Or k = 8 Or k = 10 Or k = 12 Or k = 14 Or k = 16 Or k = 18 Or k = 20 Or k = 22 Or k = 24 Or k = 26 Or k = 28 Or k = 30 Or k = 32 Or k = 34 Or k = 36 Or k = 38 Or k = 40 Or k = 42 Or k = 44 Or k = 46 Or k = 48 Or k = 50 Or k = 52 Or k = 54 Or k = 57 Then
                                bl_Ray2_ww1_Dr(k, j) = bl_Ray2_ww1_Dr(k, j) + 0.1208304866765305   '121.sqlより取得
                            End If
                            ' Dr2 is recomputed every step, so the heading follows the enemy's
                            ' current position with Dr as a turning offset.
                            bl_Ray2_ww1_Dr2(k, j) = Math.Atan2(ch_Teki1_1_Py(k) + 15 - _
                            sp_bl_1y_Ray2_ww1_y(k, j), _
                            ch_Teki1_1_Px(k) + 15 - _
                            sp_bl_1y_Ray2_ww1_x(k, j))
                            bl_Ray2_ww1_D_Mt(k, j) = _
                            (bl_Ray2_ww1_Dr(k, j) + _
                            bl_Ray2_ww1_Dr2(k, j)) * _
                             (180 / Math.PI)
                            sp_bl_1y_Ray2_ww1_rot(k, j) = _
                            bl_Ray2_ww1_D_Mt(k, j)
                            ' Both m_Back_No branches set the same 10 by 13 velocity. For any
                            ' other m_Back_No, dx and dy keep their earlier values, which are 0
                            ' right after launch, so such a segment stays still.
                            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
                                bl_Ray2_ww1_dx(k, j) = 10 * _
                                Math.Cos(bl_Ray2_ww1_Dr(k, j) + _
                                bl_Ray2_ww1_Dr2(k, j))
                                bl_Ray2_ww1_dy(k, j) = 13 * _
                                Math.Sin(bl_Ray2_ww1_Dr(k, j) + _
                                   bl_Ray2_ww1_Dr2(k, j))
                            End If
                            If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                                bl_Ray2_ww1_dx(k, j) = 10 * _
                                Math.Cos(bl_Ray2_ww1_Dr(k, j) + _
                                bl_Ray2_ww1_Dr2(k, j))
                                bl_Ray2_ww1_dy(k, j) = 13 * _
                                Math.Sin(bl_Ray2_ww1_Dr(k, j) + _
                                   bl_Ray2_ww1_Dr2(k, j))
                            End If
                            sp_bl_1y_Ray2_ww1_x(k, j) += bl_Ray2_ww1_dx(k, j)
                            sp_bl_1y_Ray2_ww1_y(k, j) += bl_Ray2_ww1_dy(k, j)
                        End If
                        ' After the window Dr stays fixed, but Dr2 still tracks the enemy and the
                        ' speed rises to 16 by 23.
                        If bl_Ray2_ww1_St(k) >= 21 + j Then
                            bl_Ray2_ww1_Dr2(k, j) = Math.Atan2(ch_Teki1_1_Py(k) + 15 - _
                            sp_bl_1y_Ray2_ww1_y(k, j), _
                            ch_Teki1_1_Px(k) + 15 - _
                            sp_bl_1y_Ray2_ww1_x(k, j))
                            bl_Ray2_ww1_D_Mt(k, j) = _
                            (bl_Ray2_ww1_Dr(k, j) + _
                            bl_Ray2_ww1_Dr2(k, j)) * _
                             (180 / Math.PI)
                            sp_bl_1y_Ray2_ww1_rot(k, j) = _
                            bl_Ray2_ww1_D_Mt(k, j)
                            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
                                bl_Ray2_ww1_dx(k, j) = 16 * _
                                Math.Cos(bl_Ray2_ww1_Dr(k, j) + _
                                bl_Ray2_ww1_Dr2(k, j))
                                bl_Ray2_ww1_dy(k, j) = 23 * _
                                Math.Sin(bl_Ray2_ww1_Dr(k, j) + _
                                   bl_Ray2_ww1_Dr2(k, j))
                            End If
                            If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                                bl_Ray2_ww1_dx(k, j) = 16 * _
                                Math.Cos(bl_Ray2_ww1_Dr(k, j) + _
                                bl_Ray2_ww1_Dr2(k, j))
                                bl_Ray2_ww1_dy(k, j) = 23 * _
                                Math.Sin(bl_Ray2_ww1_Dr(k, j) + _
                                   bl_Ray2_ww1_Dr2(k, j))
                            End If
                            sp_bl_1y_Ray2_ww1_x(k, j) += bl_Ray2_ww1_dx(k, j)
                            sp_bl_1y_Ray2_ww1_y(k, j) += bl_Ray2_ww1_dy(k, j)
                        End If
                        ' Only segments 1 to 16 test hits and screen exit, so segments 0 and 17 to
                        ' 19 never end themselves.
                        If j >= 1 And j <= 16 Then
                            ' The hit box is strict: x within ±10 of the enemy centre and y from 5
                            ' to 20 below it; an enemy at (100, 200) accepts x from 106 to 124 and
                            ' y from 221 to 234.
                            If sp_bl_1y_Ray2_ww1_x(k, j) > _
                                ch_Teki1_1_Px(k) + 15 - 10 And _
                                sp_bl_1y_Ray2_ww1_x(k, j) < _
                                ch_Teki1_1_Px(k) + 15 + 10 And _
                                sp_bl_1y_Ray2_ww1_y(k, j) > _
                                ch_Teki1_1_Py(k) + 15 + 5 And _
                                sp_bl_1y_Ray2_ww1_y(k, j) < _
                                ch_Teki1_1_Py(k) + 15 + 20 Then
                                ' Active 2 drops the segment from this pass, and zeroing the eight
                                ' sparks at (k, j) makes MoveJiki1_1_Stb1_1_RayShot1_1 respawn
                                ' them at the enemy on its next call.
                                sp_bl_1y_Ray2_ww1_active(k, j) = 2
                                For i = 0 To 7
                                    ch_Jiki1_1_Stb1_1_RayShot1_1_Active(k, j, i) = 0
                                Next i
                                sp_bl_1y_Ray2_ww1_rot(k, j) = 0
                                ' The ray ends only if segment 16 is also inside the box at that
                                ' moment, and then it sets ch_Teki1_1_BonBon, which stops
                                ' PutJiki1_1_Lock1_1 from starting a new marker.
                                If sp_bl_1y_Ray2_ww1_x(k, 16) > _
                                    ch_Teki1_1_Px(k) + 15 - 10 And _
                                    sp_bl_1y_Ray2_ww1_x(k, 16) < _
                                    ch_Teki1_1_Px(k) + 15 + 10 And _
                                    sp_bl_1y_Ray2_ww1_y(k, 16) > _
                                    ch_Teki1_1_Py(k) + 15 + 5 And _
                                    sp_bl_1y_Ray2_ww1_y(k, 16) < _
                                    ch_Teki1_1_Py(k) + 15 + 20 Then
                                    ch_Teki1_1_BonBon(k) = 1
                                    sp_bl_1y_Ray2_ww1_active(k, 16) = 2
                                    bl_Ray2_ww1_Set_Active(k) = 2
                                    ' With Set_Active 2, St is no longer counted up, and -1000
                                    ' fails both St >= j and St >= 21 + j, so every segment still
                                    ' active freezes where it is.
                                    bl_Ray2_ww1_St(k) = -1000
                                    sp_bl_1y_Ray2_ww1_rot(k, 20) = 0
                                End If
                            End If
                            ' The exit margin is 800 px around m_Screen_Width by m_Screen_Height.
                            If sp_bl_1y_Ray2_ww1_x(k, j) > _
                              m_Screen_Width + 800 Or _
                                sp_bl_1y_Ray2_ww1_x(k, j) < -800 Or _
                                sp_bl_1y_Ray2_ww1_y(k, j) > _
                                m_Screen_Height + 800 Or _
                                sp_bl_1y_Ray2_ww1_y(k, j) < -800 Then
                                sp_bl_1y_Ray2_ww1_active(k, j) = 2
                                sp_bl_1y_Ray2_ww1_rot(k, j) = 0
                                ' The ray ends only when segment 19, which launches late, is also
                                ' beyond that margin.
                                If sp_bl_1y_Ray2_ww1_x(k, 19) > _
                                  m_Screen_Width + 800 Or _
                                    sp_bl_1y_Ray2_ww1_x(k, 19) < -800 Or _
                                    sp_bl_1y_Ray2_ww1_y(k, 19) > _
                                    m_Screen_Height + 800 Or _
                                    sp_bl_1y_Ray2_ww1_y(k, 19) < -800 Then
                                    sp_bl_1y_Ray2_ww1_active(k, 19) = 2
                                    bl_Ray2_ww1_Set_Active(k) = 2
                                    bl_Ray2_ww1_St(k) = -1000
                                    sp_bl_1y_Ray2_ww1_rot(k, 20) = 0
                                End If
                            End If
                        End If
                    End If
                Next j
            Next k
        End If
    End Sub

    ''' <summary>
    ''' Parks every marker at (-5550, 5550) with both counters at 0 and the marker hidden.
    ''' </summary>
    Sub InitJiki1_1_Lock1_1()
        For k = 0 To ch_Teki1_1_MAX
            ch_Jiki1_1_Lock1_1_x(k) = -5550     '座標
            ch_Jiki1_1_Lock1_1_y(k) = 5550
            ch_Jiki1_1_Lock1_1_cnt(k) = 0       '先行ｶｳﾝﾄ
            ch_Jiki1_1_Lock1_1_cn(k) = 0
            ch_Jiki1_1_Lock1_1_Active(k) = 0    '表示ﾌｧｰ
        Next k
    End Sub

    Sub PutJiki1_1_Lock1_1()
        For k = 0 To ch_Teki1_1_MAX

            ' The marker shows only while the enemy centre lies in x 0 to m_Screen_Width - 30 and y 30 to
            ' m_Screen_Height + 72; leaving that box hides it but keeps cnt and cn.
            If ch_Teki1_1_Px(k) + 15 >= 0 And _
                ch_Teki1_1_Px(k) + 15 <= m_Screen_Width - 30 And _
                ch_Teki1_1_Py(k) + 15 >= 30 And _
                ch_Teki1_1_Py(k) + 15 <= m_Screen_Height + 72 Then
                ' ch_Teki1_1_BonBon only blocks a marker from starting; a marker that is already
                ' active keeps running after its enemy gets ch_Teki1_1_BonBon = 1.
                If ch_Jiki1_1_Lock1_1_Active(k) = 0 And _
                    ch_Teki1_1_BonBon(k) = 0 Then   '画面内のとき
                    ch_Jiki1_1_Lock1_1_x(k) = ch_Teki1_1_Px(k) + 15     '座標
                    ch_Jiki1_1_Lock1_1_y(k) = ch_Teki1_1_Py(k) + 15
                    ch_Jiki1_1_Lock1_1_cnt(k) = 0       '先行ｶｳﾝﾄ
                    ch_Jiki1_1_Lock1_1_cn(k) = 0
                    ch_Jiki1_1_Lock1_1_Active(k) = 1    '表示ﾌｧｰ
                End If
                If ch_Jiki1_1_Lock1_1_Active(k) = 1 Then
                    ch_Jiki1_1_Lock1_1_x(k) = ch_Teki1_1_Px(k) + 15     '座標
                    ch_Jiki1_1_Lock1_1_y(k) = ch_Teki1_1_Py(k) + 15
                    If ch_Jiki1_1_Lock1_1_cnt(k) >= 0 And _
                        ch_Jiki1_1_Lock1_1_cnt(k) <= 61 Then
                        ch_Jiki1_1_Lock1_1_cnt(k) += 1  '先行ｶｳﾝﾄ
                    End If
                    ' cn rises by 1 for cnt 1 to 21, holds at 21 for cnt 22 to 30, falls back to 0
                    ' for cnt 31 to 51, and holds at 0 until cnt reaches 61.
                    If ch_Jiki1_1_Lock1_1_cnt(k) >= 1 And _
                        ch_Jiki1_1_Lock1_1_cnt(k) <= 21 Then
                        ch_Jiki1_1_Lock1_1_cn(k) += 1
                    End If
                    If ch_Jiki1_1_Lock1_1_cnt(k) >= 31 And _
                        ch_Jiki1_1_Lock1_1_cnt(k) <= 51 Then
                        ch_Jiki1_1_Lock1_1_cn(k) -= 1
                    End If
                    ' cnt reaches 61 every 61 steps while the marker stays active, adding 2 + k
                    ' each time; slot 3 adds 5 per cycle.
                    If ch_Jiki1_1_Lock1_1_cnt(k) >= 61 Then
                        m_Score += 2 + k
                        ch_Jiki1_1_Lock1_1_cn(k) = 0
                        ch_Jiki1_1_Lock1_1_cnt(k) = 0
                    End If
                End If
            Else
                ch_Jiki1_1_Lock1_1_x(k) = -5550     '座標
                ch_Jiki1_1_Lock1_1_y(k) = 5550
                ch_Jiki1_1_Lock1_1_Active(k) = 0    '表示ﾌｧｰ
            End If
        Next k
    End Sub

    ''' <summary>
    ''' Parks 22 slots of 8 sparks for each enemy with Active 0, so every one of them spawns on the
    ''' first move call.
    ''' </summary>
    Sub InitJiki1_1_Stb1_1_RayShot1_1()
        '初期化
        For k = 0 To ch_Teki1_1_MAX
            For i = 0 To 21
                For j = 0 To 7
                    ch_Jiki1_1_Stb1_1_RayShot1_1_Px(k, i, j) = -2550  'X座標
                    ch_Jiki1_1_Stb1_1_RayShot1_1_Py(k, i, j) = -3550  'Y座標
                    ch_Jiki1_1_Stb1_1_RayShot1_1_Dx(k, i, j) = 0
                    'X移動量
                    ch_Jiki1_1_Stb1_1_RayShot1_1_Dy(k, i, j) = 0
                    'Y移動量
                    ch_Jiki1_1_Stb1_1_RayShot1_1_Active(k, i, j) = 0
                    'アクティブフラグ（0=動作していない、1=動作中）
                    ch_Jiki1_1_Stb1_1_RayShot1_1_Sxyct(k, i, j) = 0
                    '0移動する|１移動しない
                Next j          '添字を増やす
            Next i      '添字を増やす
        Next k

    End Sub

    ''' <summary>
    ''' Only enemy slots 0 to 55 are updated. Active 0 means spawn now, and Active 2 means done; a
    ''' spark at 2 stays put until MoveJiki1_1_Ray1_1 zeroes it on a hit.
    ''' </summary>
    Sub MoveJiki1_1_Stb1_1_RayShot1_1()
        '0移動する|１移動しない
        Dim rnd1 As New System.Random()

        For k = 0 To 55
            For i = 0 To 21
                For j = 0 To 7
                    If ch_Jiki1_1_Stb1_1_RayShot1_1_Active(k, i, j) = 0 Then
                        ch_Jiki1_1_Stb1_1_RayShot1_1_Px(k, i, j) = ch_Teki1_1_Px(k) + 15
                        ' Sparks start 15 px right of and 25 px below the enemy's Px, Py.
                        ch_Jiki1_1_Stb1_1_RayShot1_1_Py(k, i, j) = ch_Teki1_1_Py(k) + 25
                        ' As with the other sparks, each component lies in -23 to 15.
                        ch_Jiki1_1_Stb1_1_RayShot1_1_Dx(k, i, j) = _
                                                        (rnd1.Next(20) - rnd1.Next(20)) - 4
                        ch_Jiki1_1_Stb1_1_RayShot1_1_Dy(k, i, j) = _
                                                        (rnd1.Next(20) - rnd1.Next(20)) - 4
                        ch_Jiki1_1_Stb1_1_RayShot1_1_Active(k, i, j) = 1
                        ch_Jiki1_1_Stb1_1_RayShot1_1_Sxyct(k, i, j) = 0   '0移動する|１移動しない

                    End If
                    '--------------------------------------------
                    If ch_Jiki1_1_Stb1_1_RayShot1_1_Active(k, i, j) = 1 Then
                        ch_Jiki1_1_Stb1_1_RayShot1_1_Px(k, i, j) += ch_Jiki1_1_Stb1_1_RayShot1_1_Dx(k, i, j)
                        ch_Jiki1_1_Stb1_1_RayShot1_1_Py(k, i, j) += ch_Jiki1_1_Stb1_1_RayShot1_1_Dy(k, i, j)
                        ' This runs after the move, so a dx from -4 to 0 is used once and then
                        ' becomes -20; a spawn dx of -2 moves -2 and then -20 on each later step.
                        If ch_Jiki1_1_Stb1_1_RayShot1_1_Dx(k, i, j) >= -4 And ch_Jiki1_1_Stb1_1_RayShot1_1_Dx(k, i, j) <= 0 Then ch_Jiki1_1_Stb1_1_RayShot1_1_Dx(k, i, j) = -20
                        If ch_Jiki1_1_Stb1_1_RayShot1_1_Dy(k, i, j) = 0 Then ch_Jiki1_1_Stb1_1_RayShot1_1_Dy(k, i, j) = 0
                        If ch_Jiki1_1_Stb1_1_RayShot1_1_Px(k, i, j) <= -100 Or _
                                ch_Jiki1_1_Stb1_1_RayShot1_1_Px(k, i, j) >= m_Screen_Width + 100 Or _
                                ch_Jiki1_1_Stb1_1_RayShot1_1_Py(k, i, j) <= -100 Or _
                                ch_Jiki1_1_Stb1_1_RayShot1_1_Py(k, i, j) >= m_Screen_Height + 100 Then
                            ch_Jiki1_1_Stb1_1_RayShot1_1_Px(k, i, j) = -2550  'X座標
                            ch_Jiki1_1_Stb1_1_RayShot1_1_Py(k, i, j) = -3550  'Y座標
                            ' Using 2 rather than 0 keeps the spark from respawning at the enemy
                            ' on the next call.
                            ch_Jiki1_1_Stb1_1_RayShot1_1_Active(k, i, j) = 2
                        End If
                    End If
                Next j
            Next i
        Next k
    End Sub
    '-----------------------------------

    Sub InitJiki1_1_Bakuhatuen1_1_0()
        'Jiki1_kuma_c_Bakuhatuen1_1_0初期化
        For k = 0 To ch_Jiki1_1_Bakuhatuen1_1_0_MAX

            ' Parks every puff at (-2550, -3550), with zero velocity and inactive.
            ch_Jiki1_1_Bakuhatuen1_1_0_x(k) = -2550         'X座標
            ch_Jiki1_1_Bakuhatuen1_1_0_y(k) = -3550          'Y座標
            ch_Jiki1_1_Bakuhatuen1_1_0_dx(k) = 0   'X移動量
            ch_Jiki1_1_Bakuhatuen1_1_0_dy(k) = 0   'Y移動量
            ch_Jiki1_1_Bakuhatuen1_1_0_active(k) = 0
            'アクティブフラグ（0=動作していない、1=動作中）

        Next k

        ch_Jiki1_1_Bakuhatuen1_1_0_cnt = 0
    End Sub

    ''' <summary>
    ''' Puffs spawn only while ch_Jiki1_1_BonBon_Cnt is 10 to 40 and ch_Jiki1_1_Active is at least
    ''' 2; both values are set outside these routines.
    ''' </summary>
    Sub MoveJiki1_1_Bakuhatuen1_1_0()
        Dim rnd5 As New System.Random()

        For k = 0 To ch_Jiki1_1_Bakuhatuen1_1_0_MAX
            If ch_Jiki1_1_BonBon_Cnt >= 10 And _
                ch_Jiki1_1_BonBon_Cnt <= 40 Then
                If ch_Jiki1_1_Bakuhatuen1_1_0_active(k) = 0 _
                And ch_Jiki1_1_Active >= 2 Then

                    ' Puffs start 25 px right of and 30 px below the player's Px, Py.
                    ch_Jiki1_1_Bakuhatuen1_1_0_x(k) = ch_Jiki1_1_Px + 25
                    ch_Jiki1_1_Bakuhatuen1_1_0_y(k) = ch_Jiki1_1_Py + 30
                    ' Each component ranges from -63 - 8 to 63 - 8.
                    ch_Jiki1_1_Bakuhatuen1_1_0_dx(k) = _
                    (rnd5.Next(64) - _
                    rnd5.Next(64)) - 8
                    ch_Jiki1_1_Bakuhatuen1_1_0_dy(k) = _
                    (rnd5.Next(64) - _
                    rnd5.Next(64)) - 8
                    ch_Jiki1_1_Bakuhatuen1_1_0_active(k) = 1
                End If
            End If

            If ch_Jiki1_1_Bakuhatuen1_1_0_active(k) = 1 Then
                ' Each step adds the stored velocity plus new jitter of -19 to 19 per axis,
                ' without changing dx or dy; for example, dx 10 with draws of 5 and 17 moves -2.
                ch_Jiki1_1_Bakuhatuen1_1_0_x(k) += _
                (ch_Jiki1_1_Bakuhatuen1_1_0_dx(k) + _
                rnd5.Next(20) - rnd5.Next(20))
                ch_Jiki1_1_Bakuhatuen1_1_0_y(k) += _
                (ch_Jiki1_1_Bakuhatuen1_1_0_dy(k) + _
                rnd5.Next(20) - rnd5.Next(20))

                If ch_Jiki1_1_Bakuhatuen1_1_0_dx(k) = 0 Then
                    ch_Jiki1_1_Bakuhatuen1_1_0_dx(k) = 0
                End If
                If ch_Jiki1_1_Bakuhatuen1_1_0_dy(k) = 0 Then
                    ' A dy of 0 becomes -20 only after this step's move.
                    ch_Jiki1_1_Bakuhatuen1_1_0_dy(k) = -20
                End If

                ' A puff that leaves is set back to 0, so while the spawn window still holds, its
                ' slot respawns at the player on the next call, because the spawn test comes first
                ' in the loop.
                If ch_Jiki1_1_Bakuhatuen1_1_0_x(k) <= -100 Or _
                    ch_Jiki1_1_Bakuhatuen1_1_0_x(k) >= m_Screen_Width + 100 Or _
                    ch_Jiki1_1_Bakuhatuen1_1_0_y(k) <= -100 Or _
                    ch_Jiki1_1_Bakuhatuen1_1_0_y(k) >= m_Screen_Height + 100 Then
                    ch_Jiki1_1_Bakuhatuen1_1_0_x(k) = -2550         'X座標
                    ch_Jiki1_1_Bakuhatuen1_1_0_y(k) = -3550         'Y座標
                    ch_Jiki1_1_Bakuhatuen1_1_0_active(k) = 0
                    'アクティブフラグ（0=動作していない、1=動作中）
                End If
            End If
        Next k
    End Sub
    '-----------------------------------

#End Region

End Class
