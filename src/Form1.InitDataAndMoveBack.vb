' Resets the game's shared Form1 state for a new run, and advances the scrolling background layers
' once per tick. InitData1_1 zeroes the background scroll offsets and places the player, its 70
' shot slots and every enemy slot at fixed start values. It then hands the rest of the reset to
' many Init helpers. Each MoveBack routine checks m_Back_No to decide whether its layer set is in
' use, adds a per-layer speed Dy to each Py, and wraps Py at a multiple of m_Screen_Height. Speeds
' come from m_Back_Speed_Level plus ramps tied to m_GameTime windows, and some x offsets are read
' from the player's x, so all of these routines work on the same shared fields.
Option Explicit On

Imports System
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Resets state in a fixed order: background offsets and layer arrays first, then the player
    ''' and its shot slots, then every enemy slot and the enemy helpers, and last the items, the
    ''' game-over counter and the staff roll. Only the Py of the main background layers is reset
    ''' here. Their Px, Dx and Dy are left untouched, and the MoveBack routines recompute Dy on
    ''' every tick.
    ''' </summary>
    Public Sub InitData1_1()
        ' The Py of the five ch_Back0_0 offsets goes back to 0, the same value that layers 0 to 3
        ' wrap to in MoveBack0_0_0.
        ch_Back0_0_0_Py = 0
        ch_Back0_0_1_Py = 0
        ch_Back0_0_2_Py = 0
        ch_Back0_0_3_Py = 0
        ch_Back0_0_4_Py = 0

        ' The four MoveBack4_0_0 layers restart at 0. Layer 3 later wraps to -600 instead, so only
        ' its first pass starts at 0.
        ch_Back4_0_0_Py = 0
        ch_Back4_0_1_Py = 0
        ch_Back4_0_2_Py = 0
        ch_Back4_0_3_Py = 0

        ' These reset the per-index arrays that MoveBack3_0_0_Oku_Scr01_1 and
        ' MoveBack5_0_0_Oku_Scr01_1 add speed into each tick, so every row restarts from y 0.
        InitBack3_0_0_Oku_Scr01_1()
        InitBack5_0_0_Oku_Scr01_1()

        ' InitBack5_0_0 places four fixed pieces and clears their counters.
        InitBack5_0_0()
        InitBack_Ob_0_0_5()

        'àêśŒčžê²č
        ch_Jiki1_1_Px = -5550
        ' MoveBack0_0_0 and MoveBack4_0_0 read ch_Jiki1_1_Px for their player-tracking layer. With
        ' this start x of -5550, that layer's x starts 2775 to the right of where it would sit
        ' with the player at x 0.
        ch_Jiki1_1_Py = -6550
        ch_Jiki1_1_Dx = 0
        ch_Jiki1_1_Dy = 0
        ch_Jiki1_1_Sx1_1 = 0
        ch_Jiki1_1_Sx1_2 = 0
        ch_Jiki1_1_Sy1_1 = 0
        ch_Jiki1_1_Sy1_2 = 0
        ch_Jiki1_1_Acnt = 0
        ch_Jiki1_1_Acn = 0
        ch_Jiki1_1_BkfCt1_1 = 0
        ch_Jiki1_1_BkfCnt1_1 = 0

        ch_Jiki1_1_BonBon = 0
        ch_Jiki1_1_BonBon_Cnt = 0

        ' The player starts switched on, unlike the shot and enemy slots below, which all start
        ' with Active 0.
        ch_Jiki1_1_Active = 1

        'ž³ééŒčžê
        For nIndex As Integer = 0 To 69
            ' Shot slots 0 to 69 make 70 in total, so every shot array needs at least 70 elements.
            ' Each slot starts inactive at (-5550, -5550) with no speed.
            ch_Jiki1_1_Shot1_1_Px(nIndex) = -5550
            ch_Jiki1_1_Shot1_1_Py(nIndex) = -5550
            ch_Jiki1_1_Shot1_1_Dx(nIndex) = 0
            ch_Jiki1_1_Shot1_1_Dy(nIndex) = 0
            ch_Jiki1_1_Shot1_1_Drt(nIndex) = 0
            ch_Jiki1_1_Shot1_1_Dr(nIndex) = 0
            ch_Jiki1_1_Shot1_1_Active(nIndex) = 0

            ch_Jiki1_1_Shot1_1_Acnt(nIndex) = 0
            ch_Jiki1_1_Shot1_1_Stf(nIndex) = 0
            ' The inclusive bound means the second dimension of Stb must hold ch_Teki1_1_MAX + 1
            ' entries, one per enemy slot, matching the enemy loop below. Every shot-and-enemy
            ' pair is cleared to 0.
            For nTeki As Integer = 0 To ch_Teki1_1_MAX
                ch_Jiki1_1_Shot1_1_Stb(nIndex, nTeki) = 0
            Next
        Next
        ch_Jiki1_1_Shot1_1_Py_Ft = 0
        ch_Jiki1_1_Shot1_1_Py_St = 0

        InitJiki1_1_Stb1_1_Shot1_1()
        InitJiki1_1_Ray1_1()
        InitJiki1_1_Stb1_1_RayShot1_1()
        InitJiki1_1_Lock1_1()
        InitJiki1_1_Bakuhatuen1_1_0()

        ' This runs before the slot loop below, so any enemy slot field that the loop also sets
        ' ends up with the loop's value.
        InitTeki1_1_56_Toujyou()
        '"˜AŒč‚Ì–³“G‚Ì‰IŒč‚Ì‰Šú‰»
        For nIndex As Integer = 0 To ch_Teki1_1_MAX
            ' Every enemy slot starts inactive at one shared point: x is (m_Screen_Width - 30) / 2, e.g. 120
            ' when m_Screen_Width is 270, and y is -8550.
            ch_Teki1_1_Px(nIndex) = ((m_Screen_Width - 30) / 2)
            ch_Teki1_1_Py(nIndex) = -8550
            ch_Teki1_1_Dx(nIndex) = 0
            ch_Teki1_1_Dy(nIndex) = 0
            ch_Teki1_1_BonBon(nIndex) = 0
            ch_Teki1_1_BonBon_Cnt(nIndex) = 0
            ch_Teki1_1_Active(nIndex) = 0
            ch_Teki1_1_Mrt1_1(nIndex) = 0
            ch_Teki1_1_Mr1_1(nIndex) = 0
            ch_Teki1_1_Drt1_1(nIndex) = 0
            ch_Teki1_1_Dr1_1(nIndex) = 0
            ch_Teki1_1_Drt1_1(nIndex) = 0
            ch_Teki1_1_Dr1_1(nIndex) = 0

            ch_Teki1_1_Rt1_1(nIndex) = 0
            ch_Teki1_1_Rot1_1(nIndex) = 0
            ch_Teki1_1_Rt1_2(nIndex) = 0
            ch_Teki1_1_Rot1_2(nIndex) = 0
            ch_Teki1_1_Rt1_3(nIndex) = 0
            ch_Teki1_1_Rot1_3(nIndex) = 0
            ch_Teki1_1_Rt1_4(nIndex) = 0
            ch_Teki1_1_Rt1_5(nIndex) = 0
            ch_Teki1_1_Rt1_6(nIndex) = 0
            ch_Teki1_1_Rt1_7(nIndex) = 0
            ch_Teki1_1_Rt1_8(nIndex) = 0
            ch_Teki1_1_Rt1_9(nIndex) = 0

            ch_Teki1_1_Sxyt1_1(nIndex) = 0

            ch_Teki1_1_Sx1_1(nIndex) = 0
            ch_Teki1_1_Sx1_2(nIndex) = 0
            ch_Teki1_1_Sy1_1(nIndex) = 0
            ch_Teki1_1_Sy1_2(nIndex) = 0
            ch_Teki1_1_BkfCt1_1(nIndex) = 0
            ch_Teki1_1_BkfCnt1_1(nIndex) = 0
        Next
        ' The enemy helpers run after every slot is cleared, so any values they write into those
        ' slot arrays are not overwritten here.
        InitTeki1_1_Bakuhatuen1_1_0()
        InitTeki1_1_V_Val1_1_0()
        InitTeki1_1_V3_Val0_0_0()
        InitTeki1_1_V3_Val0_0_1()
        InitTeki1_1_V3_Val0_0_2()
        InitTeki1_1_V4_Val0_0_0()
        InitTeki1_1_V5_Val0_0_0()
        InitTeki1_1_V5_Val0_0_1()
        InitTeki1_1_V5_Val0_0_2()
        InitTeki1_1_V6_Val0_0_0()
        InitTeki1_1_V8_Val0_0_0()
        InitTeki1_1_V8_1_Val0_0_0()

        InitTeki1_1_V18_En_Val0_0_0()
        InitTeki1_1_V18_108_En_Val0_0_0()
        InitTeki1_1_V18_108_En_Val0_0_1()

        InitTeki1_1_V2_C_Tw_Val0_0_0()
        InitTeki1_1_V2_C_Tw_Val1_0_0()

        InitTeki1_1_V2_Tw_Val0_0_0()
        InitTeki1_1_V2_Tw_Val1_0_0()
        InitTeki1_1_V4_Tw_Val0_0_0()
        InitTeki1_1_V4_Tw_Val1_0_0()
        InitTeki1_1_V4_Tw_Val2_0_0()
        InitTeki1_1_V6_Tw_Val0_0_0()
        InitTeki1_1_V6_Tw_Val0_0_1()
        InitTeki1_1_V6_Tw_Val0_0_2()
        InitTeki1_1_V8_Tw_Val0_0_0()
        InitTeki1_1_V10_Tw_Val0_0_0()
        InitTeki1_1_V12_Tw_Val0_0_0()

        InitTeki1_1_V2_Yw_Val0_0_0()
        InitTeki1_1_V6_Yw_Val0_0_0()

        InitTeki1_1_V36_Val0_0_0()
        InitTeki1_1_V36_Val0_0_1()
        InitTeki1_1_V40_Val0_0_0()
        InitTeki1_1_V40_Val0_0_1()

        InitTeki1_1_V2_Bw_Val0_0_0()
        InitTeki1_1_V6_Bw_Val0_0_0()
        InitTeki1_1_V6_Bw_Val1_0_0()


        InitTeki1_1_56_BackFire1_1_0()
        InitTeki1_1_56_Bakuhatuen1_1_0()
        InitTeki1_1_56_Bakuhatuen1_1_1()
        InitTeki1_1_56_Bakuhatuen1_1_2()

        '# ‚UÍ@ŒûŒ“@‹ó‘â   
        InitTeki1_1_56_St1_V2_Tw_Enk_Val0_0_0()
        InitTeki1_1_56_St1_V2_Tw_Enk_Val0_0_1()
        InitTeki1_1_56_St1_V4_Tw_Enk_Val0_0_0()
        InitTeki1_1_56_St1_V2_Yw_Enk_Val0_0_0()

        InitTeki1_1_56_St1_V8_Yw_Enk_Val0_0_0()
        InitTeki1_1_56_St1_V8_Yw_Enk_Val0_0_1()

        '«@SO2
        InitTeki1_1_56_St2_V2_Tw_Enk_Val0_0_0()
        InitTeki1_1_56_St2_V4_Tw_Enk_Val0_0_0()
        InitTeki1_1_56_St2_V6_Tw_Enk_Val0_0_0()

        InitTeki1_1_56_V36_Val0_0_0()
        InitTeki1_1_56_V36_Val0_0_1()

        InitTeki1_1_56_St2_V2_Yw_Enk_Val0_0_0()

        InitTeki1_1_56_St2_V2_Bw_Enk_Val0_0_0()
        InitTeki1_1_56_St2_V2_Bw_Enk_Val0_0_1()

        '«@SO3
        InitTeki1_1_56_St3_V2_Tw_Enk_Val0_0_0()

        InitTeki1_1_56_St3_V2_Bw_Enk_Val1_0_0()
        InitTeki1_1_56_St3_V2_Bw_Enk_Val2_0_0()
        InitTeki1_1_56_St3_V2_Bw_Enk_Val3_0_0()

        InitTeki1_1_56_St3_V6_Tw_Enk_Val0_0_0()
        InitTeki1_1_56_St3_V6_Tw_Enk_Val1_0_0()
        InitTeki1_1_56_St3_V36_Val0_0_0()
        InitTeki1_1_56_St3_V36_Val0_0_1()

        '«@SO4
        InitTeki1_1_56_St4_V2_Yw_Enk_Val0_0_0()

        InitTeki1_1_56_St4_V2_Tw_Enk_Val0_0_0()
        InitTeki1_1_56_St4_V2_Tw_Enk_Val1_0_0()
        InitTeki1_1_56_St4_V2_Tw_Enk_Val2_0_0()
        InitTeki1_1_56_St4_V2_Tw_Enk_Val3_0_0()
        InitTeki1_1_56_St4_V3_Val0_0_0()
        InitTeki1_1_56_St4_V3_Val0_0_1()
        InitTeki1_1_56_St4_V4_Tw_Enk_Val0_0_0()
        InitTeki1_1_56_St4_V20_En6_Val0_0_0()
        InitTeki1_1_56_St4_V20_En6_Val0_0_1()
        InitTeki1_1_56_St4_V36_Val0_0_0()
        InitTeki1_1_56_St4_V36_Val0_0_1()
        InitTeki1_1_56_St4_V4_Yw_Enk_Val0_0_0()

        InitTeki1_1_Toujyou_56_St1_V5_Val0_0_0()
        InitTeki1_1_Toujyou_56_St1_V5_Val0_0_1()

        InitTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_0()
        InitTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_1()

        InitTeki1_1_Toujyou_56_St1_V36_Val0_0_0()
        InitTeki1_1_Toujyou_56_St1_V36_Val0_0_1()

        InitTeki1_1_Toujyou_56_St2_V7_Val0_0_0()
        InitTeki1_1_Toujyou_56_St2_V7_Val0_0_1()

        InitTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_0()
        InitTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_1()
        InitTeki1_1_Toujyou_56_St2_V40_Val0_0_0()
        InitTeki1_1_Toujyou_56_St2_V40_Val0_0_1()
        InitTeki1_1_Toujyou_56_St3_V9_Val0_0_0()
        InitTeki1_1_Toujyou_56_St3_V9_Val0_0_1()

        InitTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_0()
        InitTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_1()
        InitTeki1_1_Toujyou_56_St3_V60_Val0_0_0()
        InitTeki1_1_Toujyou_56_St3_V60_Val0_0_1()

        InitItem1_1()


        ' The game-over counter restarts at 0 for the new run.
        ch_GameOver_Scnt = 0

        '"˜AŒč‚Ì‚Æ‚Ç‚·`ˆêŒŽ
        ch_StaffRoll1_1_Px = -2550
        ' The staff roll starts at (-2550, 5500) with no speed, so it stays put until other code
        ' gives it a Dx or Dy.
        ch_StaffRoll1_1_Py = 5500
        ch_StaffRoll1_1_Dx = 0
        ch_StaffRoll1_1_Dy = 0

    End Sub

    ''' <summary>
    ''' Advances the four layers used when m_Back_No is 0 to 3. Each layer's base speed is 2, 4, 6
    ''' or 3 plus m_Back_Speed_Level. From m_GameTime 2501 to 4100, an extra 0.02 per tick since
    ''' 2501 is added, reaching 31.98 at 4100, and at 4101 the speed drops straight back to its
    ''' base. With m_Back_Speed_Level 1, layer 0 moves 3 per tick before 2501, 13 at 3001 and 34.98
    ''' at 4100.
    ''' </summary>
    Public Sub MoveBack0_0_0()
        If m_Back_No >= 0 And m_Back_No <= 3 Then
            ' While m_GameTime is 0 or below, no layer moves and each Py keeps its last value.
            If m_GameTime >= 1 Then
                If m_GameTime >= 2501 And m_GameTime <= 4100 Then
                    ch_Back0_0_0_Dx = 0
                    ch_Back0_0_0_Dy = 2 + m_Back_Speed_Level + 0.02 * (m_GameTime - 2501)
                    '!!â‰4501
                    If m_Back_No >= 1 Or m_Back_No = 40 Then
                        ch_Back0_0_0_Px = 0
                        '!!!2500èI>4500ó‘•
                    End If
                    If m_Back_No = 20 Or m_Back_No = 30 Or m_Back_No = 50 Or m_Back_No = 60 Or m_Back_No = 70 Then
                        ch_Back0_0_0_Px = 0
                    End If
                    ch_Back0_0_0_Py += ch_Back0_0_0_Dy

                    ' The wrap resets to 0 rather than subtracting m_Screen_Height, so any overshoot is
                    ' dropped. With a speed of 5 and Py at m_Screen_Height - 2, the next tick gives m_Screen_Height + 3,
                    ' and that becomes 0, not 3.
                    If ch_Back0_0_0_Py >= m_Screen_Height Then
                        ch_Back0_0_0_Py = 0
                    End If
                Else
                    ch_Back0_0_0_Dx = 0
                    ch_Back0_0_0_Dy = 2 + m_Back_Speed_Level
                    '!!â‰4501
                    If m_Back_No >= 1 Or m_Back_No = 40 Then
                        ch_Back0_0_0_Px = 0
                        '!!!2500èI>4500ó‘•
                    End If
                    If m_Back_No = 20 Or m_Back_No = 30 Or m_Back_No = 50 Or m_Back_No = 60 Or m_Back_No = 70 Then
                        ch_Back0_0_0_Px = 0
                    End If
                    ch_Back0_0_0_Py += ch_Back0_0_0_Dy

                    If ch_Back0_0_0_Py >= m_Screen_Height Then
                        ch_Back0_0_0_Py = 0
                    End If
                End If

                If m_GameTime >= 2501 And m_GameTime <= 4100 Then
                    ch_Back0_0_1_Dx = 0
                    ' Layer 1 has base speed 4, twice that of layer 0, so it laps the screen about
                    ' twice as often.
                    ch_Back0_0_1_Dy = 4 + m_Back_Speed_Level + 0.02 * (m_GameTime - 2501)

                    If m_Back_No >= 50 And m_Back_No <= 70 Then
                        ch_Back0_0_1_Px = ((m_Screen_Width - 100) / 2)
                    Else
                        ' Px takes Dx, which was just set to 0, so this layer sits at x 0.
                        ch_Back0_0_1_Px = ch_Back0_0_1_Dx
                    End If

                    ch_Back0_0_1_Py += ch_Back0_0_1_Dy
                    If ch_Back0_0_1_Py >= m_Screen_Height Then
                        ch_Back0_0_1_Py = 0
                    End If
                Else
                    ch_Back0_0_1_Dx = 0
                    ch_Back0_0_1_Dy = 4 + m_Back_Speed_Level

                    If m_Back_No >= 50 And m_Back_No <= 70 Then
                        ch_Back0_0_1_Px = ((m_Screen_Width - 100) / 2)
                    Else
                        ch_Back0_0_1_Px = ch_Back0_0_1_Dx
                    End If

                    ch_Back0_0_1_Py += ch_Back0_0_1_Dy
                    If ch_Back0_0_1_Py >= m_Screen_Height Then
                        ch_Back0_0_1_Py = 0
                    End If
                End If

                If m_GameTime >= 2501 And m_GameTime <= 4100 Then
                    ch_Back0_0_2_Dx = 0
                    ch_Back0_0_2_Dy = 6 + m_Back_Speed_Level + 0.02 * (m_GameTime - 2501)

                    If m_Back_No >= 5 And m_Back_No <= 7 Then
                        ch_Back0_0_2_Px = ((m_Screen_Width - 100) / 2)
                    Else
                        ch_Back0_0_2_Px = ch_Back0_0_2_Dx
                    End If

                    ch_Back0_0_2_Py += ch_Back0_0_2_Dy

                    ' This layer wraps only after four m_Screen_Height heights, so its loop is four times as
                    ' long as the others.
                    If ch_Back0_0_2_Py >= m_Screen_Height * 4 Then
                        ch_Back0_0_2_Py = 0
                    End If
                Else
                    ch_Back0_0_2_Dx = 0
                    ch_Back0_0_2_Dy = 6 + m_Back_Speed_Level

                    If m_Back_No >= 5 And m_Back_No <= 7 Then
                        ch_Back0_0_2_Px = ((m_Screen_Width - 100) / 2)
                    Else
                        ch_Back0_0_2_Px = ch_Back0_0_2_Dx
                    End If

                    ch_Back0_0_2_Py += ch_Back0_0_2_Dy

                    ' The four-height loop is long: with m_Screen_Height 600 and a speed of 6, one
                    ' pass takes 2400 / 6 = 400 ticks.
                    If ch_Back0_0_2_Py >= m_Screen_Height * 4 Then
                        ch_Back0_0_2_Py = 0
                    End If
                End If

                If m_GameTime >= 2501 And m_GameTime <= 4100 Then
                    ' Layer 3 never sets its Dx here, so when the tracking formula is not used,
                    ' its Px is whatever ch_Back0_0_3_Dx already holds.
                    ch_Back0_0_3_Dy = 3 + m_Back_Speed_Level + 0.02 * (m_GameTime - 2501)

                    If m_Back_No = 1 Or m_Back_No = 2 Then
                        ' This layer follows the player sideways at half rate in the opposite
                        ' direction: each pixel the player moves right shifts the layer half a
                        ' pixel left. The fixed part is ((m_Screen_Width - 800) / 2) + 185. While the player
                        ' is still at its start x of -5550, the player term adds 2775.
                        ch_Back0_0_3_Px = (((m_Screen_Width - 800) / 2) - ch_Jiki1_1_Px / 2) + (100 + 25) + 60
                    Else
                        ch_Back0_0_3_Px = ch_Back0_0_3_Dx
                    End If

                    ch_Back0_0_3_Py += ch_Back0_0_3_Dy

                    If ch_Back0_0_3_Py >= m_Screen_Height Then
                        ch_Back0_0_3_Py = 0
                    End If
                Else
                    ' Outside the 2501 to 4100 window the speed is 3 plus m_Back_Speed_Level,
                    ' whatever the time.
                    ch_Back0_0_3_Dy = 3 + m_Back_Speed_Level

                    If m_Back_No = 1 Or m_Back_No = 2 Then
                        ch_Back0_0_3_Px = (((m_Screen_Width - 800) / 2) - ch_Jiki1_1_Px / 2) + (100 + 25) + 60
                    Else
                        ch_Back0_0_3_Px = ch_Back0_0_3_Dx
                    End If

                    ch_Back0_0_3_Py += ch_Back0_0_3_Dy

                    If ch_Back0_0_3_Py >= m_Screen_Height Then
                        ch_Back0_0_3_Py = 0
                    End If
                End If
            End If
        End If

    End Sub
    '#####################################################################
    Public Sub MoveBack4_0_0()
        ' Advances the four layers used when m_Back_No is 4 or 5. It uses the same m_GameTime gate
        ' and 2501 to 4100 ramp as MoveBack0_0_0, but the base speeds are 2, 4, 6 and 8. With
        ' m_Back_Speed_Level 0 at m_GameTime 4100, the speeds are 33.98, 35.98, 37.98 and 39.98
        ' per tick.
        If m_Back_No = 4 Or m_Back_No = 5 Then
            If m_GameTime >= 1 Then

                If m_GameTime >= 2501 And m_GameTime <= 4100 Then
                    ch_Back4_0_0_Dx = 0
                    ch_Back4_0_0_Dy = 2 + m_Back_Speed_Level + 0.02 * (m_GameTime - 2501)
                    '!!â‰4501
                    If m_Back_No >= 1 Or m_Back_No = 40 Then
                        ch_Back4_0_0_Px = 0
                        '!!!2500èI>4500ó‘•
                    End If
                    If m_Back_No = 20 Or m_Back_No = 30 Or m_Back_No = 50 Or m_Back_No = 60 Or m_Back_No = 70 Then
                        ch_Back4_0_0_Px = 0
                    End If
                    ch_Back4_0_0_Py += ch_Back4_0_0_Dy

                    If ch_Back4_0_0_Py >= m_Screen_Height Then
                        ch_Back4_0_0_Py = 0
                    End If
                Else
                    ch_Back4_0_0_Dx = 0
                    ch_Back4_0_0_Dy = 2 + m_Back_Speed_Level
                    '!!â‰4501
                    If m_Back_No >= 1 Or m_Back_No = 40 Then
                        ch_Back4_0_0_Px = 0
                        '!!!2500èI>4500ó‘•
                    End If
                    If m_Back_No = 20 Or m_Back_No = 30 Or m_Back_No = 50 Or m_Back_No = 60 Or m_Back_No = 70 Then
                        ch_Back4_0_0_Px = 0
                    End If
                    ch_Back4_0_0_Py += ch_Back4_0_0_Dy

                    If ch_Back4_0_0_Py >= m_Screen_Height Then
                        ch_Back4_0_0_Py = 0
                    End If
                End If

                If m_GameTime >= 2501 And m_GameTime <= 4100 Then
                    ch_Back4_0_1_Dx = 0
                    ch_Back4_0_1_Dy = 4 + m_Back_Speed_Level + 0.02 * (m_GameTime - 2501)

                    If m_Back_No >= 50 And m_Back_No <= 70 Then
                        ch_Back4_0_1_Px = ((m_Screen_Width - 100) / 2)
                    Else
                        ch_Back4_0_1_Px = ch_Back4_0_1_Dx
                    End If

                    ch_Back4_0_1_Py += ch_Back4_0_1_Dy
                    If ch_Back4_0_1_Py >= m_Screen_Height Then
                        ch_Back4_0_1_Py = 0
                    End If
                Else
                    ch_Back4_0_1_Dx = 0
                    ch_Back4_0_1_Dy = 4 + m_Back_Speed_Level

                    If m_Back_No >= 50 And m_Back_No <= 70 Then
                        ch_Back4_0_1_Px = ((m_Screen_Width - 100) / 2)
                    Else
                        ch_Back4_0_1_Px = ch_Back4_0_1_Dx
                    End If

                    ch_Back4_0_1_Py += ch_Back4_0_1_Dy
                    If ch_Back4_0_1_Py >= m_Screen_Height Then
                        ch_Back4_0_1_Py = 0
                    End If
                End If

                If m_GameTime >= 2501 And m_GameTime <= 4100 Then
                    ch_Back4_0_2_Dx = 0
                    ch_Back4_0_2_Dy = 6 + m_Back_Speed_Level + 0.02 * (m_GameTime - 2501)

                    ' Layer 2 always takes x 0 from its Dx and wraps after one screen height,
                    ' unlike layer 2 in MoveBack0_0_0, which loops over four.
                    ch_Back4_0_2_Px = ch_Back4_0_2_Dx

                    ch_Back4_0_2_Py += ch_Back4_0_2_Dy

                    If ch_Back4_0_2_Py >= m_Screen_Height Then
                        ch_Back4_0_2_Py = 0
                    End If
                Else
                    ch_Back4_0_2_Dx = 0
                    ch_Back4_0_2_Dy = 6 + m_Back_Speed_Level


                    ch_Back4_0_2_Px = ch_Back4_0_2_Dx


                    ch_Back4_0_2_Py += ch_Back4_0_2_Dy

                    If ch_Back4_0_2_Py >= m_Screen_Height Then
                        ch_Back4_0_2_Py = 0
                    End If
                End If

                If m_GameTime >= 2501 And m_GameTime <= 4100 Then
                    ch_Back4_0_3_Dx = 0
                    ch_Back4_0_3_Dy = 8 + m_Back_Speed_Level + 0.02 * (m_GameTime - 2501)

                    If m_Back_No = 1 Or m_Back_No = 2 Then
                        ch_Back4_0_3_Px = (((m_Screen_Width - 800) / 2) - ch_Jiki1_1_Px / 2) + (100 + 25) + 60
                    Else
                        ch_Back4_0_3_Px = ch_Back4_0_3_Dx
                    End If

                    ch_Back4_0_3_Py += ch_Back4_0_3_Dy

                    ' The fastest layer wraps after two m_Screen_Height heights and restarts at -600, so it
                    ' comes back in from above rather than at 0.
                    If ch_Back4_0_3_Py >= m_Screen_Height * 2 Then
                        ch_Back4_0_3_Py = -600
                    End If
                Else
                    ch_Back4_0_3_Dx = 0
                    ch_Back4_0_3_Dy = 8 + m_Back_Speed_Level

                    If m_Back_No = 1 Or m_Back_No = 2 Then
                        ch_Back4_0_3_Px = (((m_Screen_Width - 800) / 2) - ch_Jiki1_1_Px / 2) + (100 + 25) + 60
                    Else
                        ch_Back4_0_3_Px = ch_Back4_0_3_Dx
                    End If

                    ch_Back4_0_3_Py += ch_Back4_0_3_Dy

                    If ch_Back4_0_3_Py >= m_Screen_Height * 2 Then
                        ' Each pass covers about 2 * m_Screen_Height + 600. With m_Screen_Height
                        ' 600 and speed 10, that is 1800 units, about 180 ticks.
                        ch_Back4_0_3_Py = -600
                    End If
                End If
            End If
        End If

    End Sub
    '#####################################################################
    Public Sub InitBack3_0_0_Oku_Scr01_1()
        ' Clears the five entries that MoveBack3_0_0_Oku_Scr01_1 walks. Its loop bound of 4 must
        ' stay equal to the one there.
        For nIndex As Integer = 0 To 4
            ch_Back3_0_0_Oku_Scr01_1_Px(nIndex) = 0
            ch_Back3_0_0_Oku_Scr01_1_Py(nIndex) = 0
            ch_Back3_0_0_Oku_Scr01_1_Dx(nIndex) = 0
            ch_Back3_0_0_Oku_Scr01_1_Dy(nIndex) = 0
        Next

    End Sub

    ''' <summary>
    ''' Moves five rows when m_Back_No is 3. Each row has its own speed 2 * (nIndex + 2), that is 4,
    ''' 6, 8, 10 and 12. The extra speed follows m_GameTime: none up to 2300, a ramp of 0.02 per
    ''' tick from 2301 to 3300 that reaches 19.98, then 19.98 plus a second ramp from 3301 to 4300
    ''' that reaches 39.96, then none again from 4301 to 6800. Row 0 therefore moves 4 per tick at
    ''' 2300, 23.98 at 3300 and 3301, and 43.96 at 4300.
    ''' </summary>
    Public Sub MoveBack3_0_0_Oku_Scr01_1()
        If m_Back_No = 3 Then
            For nIndex As Integer = 0 To 4
                ch_Back3_0_0_Oku_Scr01_1_Dx(nIndex) = 0
                ch_Back3_0_0_Oku_Scr01_1_Dy(nIndex) = 2 * (nIndex + 2)


                If m_Back_No = 6 Or m_Back_No = 7 Or m_Back_No = 8 Then
                    ch_Back3_0_0_Oku_Scr01_1_Dx(nIndex) = 0
                End If
                '§Œä900ˆ—
                If m_Back_No = 900 Or m_Back_No = 1000 Then
                    ch_Back3_0_0_Oku_Scr01_1_Dx(nIndex) = -(1 / 2) * (ch_Jiki1_1_Py + 25 - 360)
                End If
                '!!â‰201@Šp@0
                If m_GameTime >= -201 And m_GameTime <= 23 * 100 Then
                    ch_Back3_0_0_Oku_Scr01_1_Px(nIndex) = ch_Back3_0_0_Oku_Scr01_1_Dx(nIndex)
                    ch_Back3_0_0_Oku_Scr01_1_Py(nIndex) += ch_Back3_0_0_Oku_Scr01_1_Dy(nIndex)
                End If
                '23>33
                If m_GameTime >= 23 * 100 + 1 And m_GameTime <= 33 * 100 Then
                    ch_Back3_0_0_Oku_Scr01_1_Px(nIndex) = ch_Back3_0_0_Oku_Scr01_1_Dx(nIndex)
                    ' At 2301 the added term is 0, so the speed carries on from the first window
                    ' without a step.
                    ch_Back3_0_0_Oku_Scr01_1_Py(nIndex) += (ch_Back3_0_0_Oku_Scr01_1_Dy(nIndex) + (0.02 * (m_GameTime - 2301)))
                End If
                '33>43@Šp|90
                If m_GameTime >= 33 * 100 + 1 And m_GameTime <= 43 * 100 Then
                    ch_Back3_0_0_Oku_Scr01_1_Px(nIndex) = ch_Back3_0_0_Oku_Scr01_1_Dx(nIndex)
                    ' The constant 19.98 is the first ramp's final value, so the speed is
                    ' continuous from 3300 to 3301 and only drops at 4301.
                    ch_Back3_0_0_Oku_Scr01_1_Py(nIndex) += (ch_Back3_0_0_Oku_Scr01_1_Dy(nIndex) + 19.98 + (0.02 * (m_GameTime - 3301)))
                End If
                '43>68@Šp|180
                If m_GameTime >= 43 * 100 + 1 And m_GameTime <= 68 * 100 Then
                    ch_Back3_0_0_Oku_Scr01_1_Px(nIndex) = ch_Back3_0_0_Oku_Scr01_1_Dx(nIndex)
                    ch_Back3_0_0_Oku_Scr01_1_Py(nIndex) += ch_Back3_0_0_Oku_Scr01_1_Dy(nIndex)
                End If

                ' On a wrap, Py goes back to 0 and Dx is cleared. Any overshoot past m_Screen_Height is
                ' dropped.
                If ch_Back3_0_0_Oku_Scr01_1_Py(nIndex) >= m_Screen_Height Then
                    ch_Back3_0_0_Oku_Scr01_1_Dx(nIndex) = 0
                    ch_Back3_0_0_Oku_Scr01_1_Py(nIndex) = 0
                End If
            Next
        End If
    End Sub
    '#####################################################################
    Public Sub InitBack5_0_0_Oku_Scr01_1()
        ' Clears the eight entries that MoveBack5_0_0_Oku_Scr01_1 walks. Both loop bounds are 7
        ' and must stay in step.
        For nIndex As Integer = 0 To 7
            ch_Back5_0_0_Oku_Scr01_1_Px(nIndex) = 0
            ch_Back5_0_0_Oku_Scr01_1_Py(nIndex) = 0
            ch_Back5_0_0_Oku_Scr01_1_Dx(nIndex) = 0
            ch_Back5_0_0_Oku_Scr01_1_Dy(nIndex) = 0
        Next

    End Sub

    ''' <summary>
    ''' Uses the same per-row motion and m_GameTime windows as MoveBack3_0_0_Oku_Scr01_1, but for
    ''' m_Back_No 4 or 5 and over eight rows, whose base speeds run from 4 to 18 in steps of 2. At
    ''' m_GameTime 4300, row 7 moves 18 + 39.96 = 57.96 per tick.
    ''' </summary>
    Public Sub MoveBack5_0_0_Oku_Scr01_1()
        If m_Back_No = 4 Or m_Back_No = 5 Then
            For nIndex As Integer = 0 To 7
                ch_Back5_0_0_Oku_Scr01_1_Dx(nIndex) = 0
                ch_Back5_0_0_Oku_Scr01_1_Dy(nIndex) = 2 * (nIndex + 2) 'ºÒÝÄº°Ñ

                If m_Back_No = 6 Or m_Back_No = 7 Or m_Back_No = 8 Then
                    ch_Back5_0_0_Oku_Scr01_1_Dx(nIndex) = 0
                End If
                '§Œä900ˆ—
                If m_Back_No = 900 Or m_Back_No = 1000 Then
                    ch_Back5_0_0_Oku_Scr01_1_Dx(nIndex) = -(1 / 2) * (ch_Jiki1_1_Py + 25 - 360)
                End If
                '!!â‰201@Šp@0
                If m_GameTime >= -201 And m_GameTime <= 23 * 100 Then
                    ch_Back5_0_0_Oku_Scr01_1_Px(nIndex) = ch_Back5_0_0_Oku_Scr01_1_Dx(nIndex)
                    ch_Back5_0_0_Oku_Scr01_1_Py(nIndex) += ch_Back5_0_0_Oku_Scr01_1_Dy(nIndex)
                End If
                '23>33
                If m_GameTime >= 23 * 100 + 1 And m_GameTime <= 33 * 100 Then
                    ch_Back5_0_0_Oku_Scr01_1_Px(nIndex) = ch_Back5_0_0_Oku_Scr01_1_Dx(nIndex)
                    ch_Back5_0_0_Oku_Scr01_1_Py(nIndex) += (ch_Back5_0_0_Oku_Scr01_1_Dy(nIndex) + (0.02 * (m_GameTime - 2301)))
                End If
                '33>43@Šp|90
                If m_GameTime >= 33 * 100 + 1 And m_GameTime <= 43 * 100 Then
                    ch_Back5_0_0_Oku_Scr01_1_Px(nIndex) = ch_Back5_0_0_Oku_Scr01_1_Dx(nIndex)
                    ch_Back5_0_0_Oku_Scr01_1_Py(nIndex) += (ch_Back5_0_0_Oku_Scr01_1_Dy(nIndex) + 19.98 + (0.02 * (m_GameTime - 3301)))
                End If
                '43>68@Šp|180
                If m_GameTime >= 43 * 100 + 1 And m_GameTime <= 68 * 100 Then
                    ch_Back5_0_0_Oku_Scr01_1_Px(nIndex) = ch_Back5_0_0_Oku_Scr01_1_Dx(nIndex)
                    ch_Back5_0_0_Oku_Scr01_1_Py(nIndex) += ch_Back5_0_0_Oku_Scr01_1_Dy(nIndex)
                End If

                ' Each row wraps on its own, so rows with different speeds drift apart and each
                ' restarts at 0 with its Dx cleared.
                If ch_Back5_0_0_Oku_Scr01_1_Py(nIndex) >= m_Screen_Height Then
                    ch_Back5_0_0_Oku_Scr01_1_Dx(nIndex) = 0
                    ch_Back5_0_0_Oku_Scr01_1_Py(nIndex) = 0
                End If
            Next
        End If
    End Sub
    '#####################################################################
    Public Sub InitBack5_0_0()
        ' Sets four fixed pieces, all with zero speed. Slot 0 is at the origin and slots 1 to 3
        ' are at y 600. Slot 1 is at x 189, which is 390 right of slot 2 and 410 left of slot 3.
        ch_Back5_0_0_Px(0) = 0
        ch_Back5_0_0_Py(0) = 0
        ch_Back5_0_0_Dx(0) = 0
        ch_Back5_0_0_Dy(0) = 0

        ch_Back5_0_0_Px(1) = 189
        ch_Back5_0_0_Py(1) = 600
        ch_Back5_0_0_Dx(1) = 0
        ch_Back5_0_0_Dy(1) = 0

        ch_Back5_0_0_Px(2) = -201
        ch_Back5_0_0_Py(2) = 600
        ch_Back5_0_0_Dx(2) = 0
        ch_Back5_0_0_Dy(2) = 0

        ch_Back5_0_0_Px(3) = 599
        ch_Back5_0_0_Py(3) = 600
        ch_Back5_0_0_Dx(3) = 0
        ch_Back5_0_0_Dy(3) = 0

        ' The counter loop covers five slots, one more than the four placed above, so Cnt and Cn
        ' need at least five elements.
        For nIndex As Integer = 0 To 4
            ch_Back5_0_0_Cnt(nIndex) = 0
            ch_Back5_0_0_Cn(nIndex) = 0
        Next

    End Sub

End Class
