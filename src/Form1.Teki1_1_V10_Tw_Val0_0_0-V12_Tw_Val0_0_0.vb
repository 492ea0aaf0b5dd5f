' Drives two sets of enemy bullet slots kept in shared two-dimensional arrays, indexed first by
' enemy number and then by slot. MoveTeki1_1_V10_Tw_Val0_0_0 advances the active V10 bullets on
' each call: it turns each bullet's heading by a step chosen from its slot group, moves the bullet
' along that heading, retires it once it passes the screen margin, and flags a player hit. The V12
' routines handle spawning. InitTeki1_1_V12_Tw_Val0_0_0 parks and clears every slot,
' SetTeki1_1_V12_Tw_Val0_0_0 advances a per-enemy counter, Put_Ptn_Teki1_1_V12_Tw_Val0_0_0 fires a
' twelve-bullet volley when that counter reaches a trigger value, and PutTeki1_1_V12_Tw_Val0_0_0
' places and arms one slot. Init has to run before the first Set so that the counters and active
' flags start at zero.
Imports System.Security.Cryptography
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Tab
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.StartPanel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps every active V10 bullet once, so it is meant to be called once per frame. Position,
    ''' heading, turn timer and hit state all live in the shared arrays, so the effect builds up
    ''' over calls.
    ''' </summary>
    Public Sub MoveTeki1_1_V10_Tw_Val0_0_0()
        Dim i As Integer
        Dim j As Integer
        ' Covers every enemy index from 0 to ch_Teki1_1_MAX and 100 slots each, which is ten
        ' groups of ten slots.
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 99
                ' Inactive slots are skipped entirely, so parked bullets neither turn, move nor
                ' collide.
                If (ch_Teki1_1_V10_Tw_Val0_0_0_active(i, j) = 1) Then
                    ' drt counts calls since the last reset. It is incremented before the range
                    ' checks, so the first active call sees 1.
                    ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) += 1
                    ' The two ranges below apply the same step, so from drt 1 to 200 the heading
                    ' turns on every call. At 201 the counter returns to 0 with no turn, and the
                    ' next call sees 1 again. This gives a 201-call cycle with 200 turning calls.
                    ' Group 0 turns clockwise by 0.2 degrees per call, which is 40 degrees per
                    ' cycle.
                    If (j >= 0 And j <= 9) Then
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) <= 10) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_dr(i, j) -= 0.2 * Math.PI / 180
                        End If
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) <= 200) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_dr(i, j) -= 0.2 * Math.PI / 180
                        End If
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 201) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    ' Group 1 uses 0.4 degrees per call, which is 80 degrees per cycle.
                    If (j >= 10 And j <= 19) Then
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) <= 10) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_dr(i, j) -= 0.4 * Math.PI / 180
                        End If
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) <= 200) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_dr(i, j) -= 0.4 * Math.PI / 180
                        End If
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 201) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    ' Group 2 uses 0.6 degrees per call, which is 120 degrees per cycle.
                    If (j >= 20 And j <= 29) Then
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) <= 10) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_dr(i, j) -= 0.6 * Math.PI / 180
                        End If
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) <= 200) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_dr(i, j) -= 0.6 * Math.PI / 180
                        End If
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 201) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    ' Group 3 uses 0.8 degrees per call, which is 160 degrees per cycle.
                    If (j >= 30 And j <= 39) Then
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) <= 10) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_dr(i, j) -= 0.8 * Math.PI / 180
                        End If
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) <= 200) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_dr(i, j) -= 0.8 * Math.PI / 180
                        End If
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 201) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    ' Group 4 uses 1 degree per call, which is 200 degrees per cycle, so these
                    ' bullets curl the most.
                    If (j >= 40 And j <= 49) Then
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) <= 10) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_dr(i, j) -= 1 * Math.PI / 180
                        End If
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) <= 200) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_dr(i, j) -= 1 * Math.PI / 180
                        End If
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 201) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    ' Groups 5 to 9 mirror groups 0 to 4 by adding to the heading instead of
                    ' subtracting. Slots j and j+50 therefore turn by equal amounts in opposite
                    ' directions.
                    If (j >= 50 And j <= 59) Then
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) <= 10) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_dr(i, j) += 0.2 * Math.PI / 180
                        End If
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) <= 200) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_dr(i, j) += 0.2 * Math.PI / 180
                        End If
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 201) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    If (j >= 60 And j <= 69) Then
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) <= 10) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_dr(i, j) += 0.4 * Math.PI / 180
                        End If
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) <= 200) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_dr(i, j) += 0.4 * Math.PI / 180
                        End If
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 201) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    If (j >= 70 And j <= 79) Then
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) <= 10) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_dr(i, j) += 0.6 * Math.PI / 180
                        End If
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) <= 200) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_dr(i, j) += 0.6 * Math.PI / 180
                        End If
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 201) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    If (j >= 80 And j <= 89) Then
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) <= 10) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_dr(i, j) += 0.8 * Math.PI / 180
                        End If
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) <= 200) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_dr(i, j) += 0.8 * Math.PI / 180
                        End If
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 201) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    If (j >= 90 And j <= 99) Then
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) <= 10) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_dr(i, j) += 1 * Math.PI / 180
                        End If
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) <= 200) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_dr(i, j) += 1 * Math.PI / 180
                        End If
                        If (ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) >= 201) Then
                            ch_Teki1_1_V10_Tw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    ' The x step is rounded by CInt on each call, not accumulated as a fraction.
                    ' With dx = 10 and a heading of 60 degrees, 10 times 0.5 adds 5. At 90 degrees
                    ' the cosine is only about 6e-17, so the x step rounds to 0.
                    ch_Teki1_1_V10_Tw_Val0_0_0_x(i, j) += CInt(ch_Teki1_1_V10_Tw_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V10_Tw_Val0_0_0_dr(i, j)))
                    ' The y step uses dy with the sine. With dy = 10 and a heading of 60 degrees,
                    ' 8.66 rounds to 9. A positive sine increases y.
                    ch_Teki1_1_V10_Tw_Val0_0_0_y(i, j) += CInt(ch_Teki1_1_V10_Tw_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V10_Tw_Val0_0_0_dr(i, j)))

                    ' A bullet more than 60 pixels past any edge of the 0..m_Screen_Width by 0..m_Screen_Height area is
                    ' parked far to the right, stopped and made inactive, which frees its slot for
                    ' reuse.
                    If (ch_Teki1_1_V10_Tw_Val0_0_0_x(i, j) <= -60 Or ch_Teki1_1_V10_Tw_Val0_0_0_x(i, j) >= m_Screen_Width + 60 Or
                        ch_Teki1_1_V10_Tw_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_V10_Tw_Val0_0_0_y(i, j) >= m_Screen_Height + 60) Then
                        ' This parks the bullet at the same off-screen x that
                        ' InitTeki1_1_V12_Tw_Val0_0_0 uses. drt and dr are left as they are.
                        ch_Teki1_1_V10_Tw_Val0_0_0_x(i, j) = m_Screen_Width + 2550
                        ' (m_Screen_Height - 10) / 2 is floating division and CInt rounds half to even. For
                        ' example, m_Screen_Height = 480 gives 235, and 481 gives 236 (235.5 rounds to 236).
                        ch_Teki1_1_V10_Tw_Val0_0_0_y(i, j) = CInt((m_Screen_Height - 10) / 2)
                        ' Zeroing both speeds stops the bullet. Clearing the active flag
                        ' afterwards makes later calls skip the slot.
                        ch_Teki1_1_V10_Tw_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_V10_Tw_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_V10_Tw_Val0_0_0_active(i, j) = 0

                    End If
                    ' The hit test only considers bullets with positive x.
                    If (ch_Teki1_1_V10_Tw_Val0_0_0_x(i, j) > 0) Then
                        ' The test runs while the player active flag is 1 or while no hit has been
                        ' recorded. VB's Or evaluates both operands here.
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            ' The bullet's reference point (x+5, y+5) must fall inside a box
                            ' offset from the player position. Horizontally that box runs from
                            ' Px+20 to Px+50, so Px = 100 accepts x from 115 to 145.
                            If (ch_Teki1_1_V10_Tw_Val0_0_0_x(i, j) + 5 >= ch_Jiki1_1_Px + 30 - 10 And
                                ch_Teki1_1_V10_Tw_Val0_0_0_x(i, j) + 5 <= ch_Jiki1_1_Px + 30 + 20) Then
                                ' Vertically the box runs from Py+30 to Py+70, so Py = 200 accepts
                                ' y from 225 to 265.
                                If (ch_Teki1_1_V10_Tw_Val0_0_0_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 And
                                    ch_Teki1_1_V10_Tw_Val0_0_0_y(i, j) + 5 <= ch_Jiki1_1_Py + 70) Then
                                    ' Only the player flag is set. The bullet stays active and
                                    ' keeps moving. Several bullets hitting in the same call
                                    ' simply set the same value again.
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
    ''' Resets every V12 slot for every enemy to a parked, motionless, inactive state and zeroes
    ''' each enemy's volley counter.
    ''' </summary>
    Public Sub InitTeki1_1_V12_Tw_Val0_0_0()
        Dim i As Integer
        Dim j As Integer
        For i = 0 To ch_Teki1_1_MAX
            ' V12 uses 120 slots per enemy, which is twelve groups of ten, compared with 100 slots
            ' for V10.
            For j = 0 To 119
                ' The parked x and the centred y match the values MoveTeki1_1_V10_Tw_Val0_0_0
                ' assigns when it retires a bullet.
                ch_Teki1_1_V12_Tw_Val0_0_0_x(i, j) = m_Screen_Width + 2550
                ch_Teki1_1_V12_Tw_Val0_0_0_y(i, j) = CInt((m_Screen_Height - 10) / 2)
                ch_Teki1_1_V12_Tw_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_V12_Tw_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_V12_Tw_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_V12_Tw_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_V12_Tw_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V12_Tw_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V12_Tw_Val0_0_0_active(i, j) = 0
            Next
            ' Zeroing the counter makes SetTeki1_1_V12_Tw_Val0_0_0 start its cycle from the
            ' beginning, so the first volley comes on its fifth call.
            ch_Teki1_1_V12_Tw_Val0_0_0_cnt(i) = 0
        Next
    End Sub

    ''' <summary>
    ''' Arms one V12 slot (Kazu0, Kazu1) with a start position, speed and heading taken from the
    ''' enemy's position and its three Rt1 values.
    ''' </summary>
    Public Sub PutTeki1_1_V12_Tw_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)
        ' Nothing happens unless m_Back_No is 2.
        If (m_Back_No = 2) Then
            ' An occupied slot is never overwritten. If a volley reaches a slot whose bullet is
            ' still alive, that one bullet is skipped.
            If (ch_Teki1_1_V12_Tw_Val0_0_0_active(Kazu0, Kazu1) = 0) Then
                ' Only enemies 22 to 25 receive a start position. For any other Kazu0, the slot
                ' keeps its current x and y but is still armed below.
                If (Kazu0 >= 22 And Kazu0 <= 25) Then
                    If (Kazu1 >= 0 And Kazu1 <= 9) Then
                        ' The constants add up to Px - 30 minus the weighted sum 1.8*Rt1_2 +
                        ' 3*Rt1_3 + 5.8*Rt1_4, which gives a left-hand base. The group offset is
                        ' then added. With Px = 300 and all Rt values 0, the base is 270 and this
                        ' group starts at 267.
                        ch_Teki1_1_V12_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 1.8 * ch_Teki1_1_Rt1_2(Kazu0) - 3 * ch_Teki1_1_Rt1_3(Kazu0) - 5.8 * ch_Teki1_1_Rt1_4(Kazu0) + 35 - 3
                        ' The y constants add up to Py + 182. Every group shares this row.
                        ch_Teki1_1_V12_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 27 - 23 + 17 + 240
                    End If
                    ' Across groups 0 to 5, the offsets -3, +3, -9, +9, -15 and +15 spread the six
                    ' left-hand groups symmetrically about the left base.
                    If (Kazu1 >= 10 And Kazu1 <= 19) Then
                        ch_Teki1_1_V12_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 1.8 * ch_Teki1_1_Rt1_2(Kazu0) - 3 * ch_Teki1_1_Rt1_3(Kazu0) - 5.8 * ch_Teki1_1_Rt1_4(Kazu0) + 35 + 3
                        ch_Teki1_1_V12_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 27 - 23 + 17 + 240
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 29) Then
                        ch_Teki1_1_V12_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 1.8 * ch_Teki1_1_Rt1_2(Kazu0) - 3 * ch_Teki1_1_Rt1_3(Kazu0) - 5.8 * ch_Teki1_1_Rt1_4(Kazu0) + 35 - 9
                        ch_Teki1_1_V12_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 27 - 23 + 17 + 240
                    End If
                    If (Kazu1 >= 30 And Kazu1 <= 39) Then
                        ch_Teki1_1_V12_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 1.8 * ch_Teki1_1_Rt1_2(Kazu0) - 3 * ch_Teki1_1_Rt1_3(Kazu0) - 5.8 * ch_Teki1_1_Rt1_4(Kazu0) + 35 + 9
                        ch_Teki1_1_V12_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 27 - 23 + 17 + 240
                    End If
                    If (Kazu1 >= 40 And Kazu1 <= 49) Then
                        ch_Teki1_1_V12_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 1.8 * ch_Teki1_1_Rt1_2(Kazu0) - 3 * ch_Teki1_1_Rt1_3(Kazu0) - 5.8 * ch_Teki1_1_Rt1_4(Kazu0) + 35 - 15
                        ch_Teki1_1_V12_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 27 - 23 + 17 + 240
                    End If
                    If (Kazu1 >= 50 And Kazu1 <= 59) Then
                        ch_Teki1_1_V12_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 1.8 * ch_Teki1_1_Rt1_2(Kazu0) - 3 * ch_Teki1_1_Rt1_3(Kazu0) - 5.8 * ch_Teki1_1_Rt1_4(Kazu0) + 35 + 15
                        ch_Teki1_1_V12_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 27 - 23 + 17 + 240
                    End If
                    If (Kazu1 >= 60 And Kazu1 <= 69) Then
                        ' Groups 6 to 11 mirror the left side. The base is Px + 50 plus the same
                        ' weighted Rt sum, so larger Rt values push the two sides apart. With Px =
                        ' 300 and all Rt values 0, this group starts at 347.
                        ch_Teki1_1_V12_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 1.8 * ch_Teki1_1_Rt1_2(Kazu0) + 3 * ch_Teki1_1_Rt1_3(Kazu0) + 5.8 * ch_Teki1_1_Rt1_4(Kazu0) + 35 - 3
                        ch_Teki1_1_V12_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 27 - 23 + 17 + 240
                    End If
                    If (Kazu1 >= 70 And Kazu1 <= 79) Then
                        ch_Teki1_1_V12_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 1.8 * ch_Teki1_1_Rt1_2(Kazu0) + 3 * ch_Teki1_1_Rt1_3(Kazu0) + 5.8 * ch_Teki1_1_Rt1_4(Kazu0) + 35 + 3
                        ch_Teki1_1_V12_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 27 - 23 + 17 + 240
                    End If
                    If (Kazu1 >= 80 And Kazu1 <= 89) Then
                        ch_Teki1_1_V12_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 1.8 * ch_Teki1_1_Rt1_2(Kazu0) + 3 * ch_Teki1_1_Rt1_3(Kazu0) + 5.8 * ch_Teki1_1_Rt1_4(Kazu0) + 35 - 9
                        ch_Teki1_1_V12_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 27 - 23 + 17 + 240
                    End If
                    If (Kazu1 >= 90 And Kazu1 <= 99) Then
                        ch_Teki1_1_V12_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 1.8 * ch_Teki1_1_Rt1_2(Kazu0) + 3 * ch_Teki1_1_Rt1_3(Kazu0) + 5.8 * ch_Teki1_1_Rt1_4(Kazu0) + 35 + 9
                        ch_Teki1_1_V12_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 27 - 23 + 17 + 240
                    End If
                    If (Kazu1 >= 100 And Kazu1 <= 109) Then
                        ch_Teki1_1_V12_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 1.8 * ch_Teki1_1_Rt1_2(Kazu0) + 3 * ch_Teki1_1_Rt1_3(Kazu0) + 5.8 * ch_Teki1_1_Rt1_4(Kazu0) + 35 - 15
                        ch_Teki1_1_V12_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 27 - 23 + 17 + 240
                    End If
                    If (Kazu1 >= 110 And Kazu1 <= 119) Then
                        ch_Teki1_1_V12_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 1.8 * ch_Teki1_1_Rt1_2(Kazu0) + 3 * ch_Teki1_1_Rt1_3(Kazu0) + 5.8 * ch_Teki1_1_Rt1_4(Kazu0) + 35 + 15
                        ch_Teki1_1_V12_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 27 - 23 + 17 + 240
                    End If
                End If





                ' Speed is set only for enemies 22 to 25. Other enemies keep whatever dx and dy
                ' the slot already holds.
                If (Kazu0 >= 22 And Kazu0 <= 25) Then
                    ch_Teki1_1_V12_Tw_Val0_0_0_dx(Kazu0, Kazu1) = 10
                    ch_Teki1_1_V12_Tw_Val0_0_0_dy(Kazu0, Kazu1) = 10
                End If

                ' Both halves of the slot range get the same 90 degree heading, which is pi/2
                ' radians. A slot index outside 0 to 119 would keep its old heading.
                If (Kazu1 >= 0 And Kazu1 <= 59) Then
                    ch_Teki1_1_V12_Tw_Val0_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
                End If
                If (Kazu1 >= 60 And Kazu1 <= 119) Then
                    ch_Teki1_1_V12_Tw_Val0_0_0_dr(Kazu0, Kazu1) = 90 * Math.PI / 180
                End If


                ' The turn timer and the other per-bullet counters and flags are restarted so the
                ' new bullet does not inherit state from a retired one.
                ch_Teki1_1_V12_Tw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V12_Tw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V12_Tw_Val0_0_0_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V12_Tw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V12_Tw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ' The slot is marked active last, after all of its fields have been filled in.
                ch_Teki1_1_V12_Tw_Val0_0_0_active(Kazu0, Kazu1) = 1
            End If
        End If
    End Sub


    ''' <summary>
    ''' Fires volley number ie1 for enemy Kazu0 when the enemy's counter reaches that volley's
    ''' trigger value.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_V12_Tw_Val0_0_0(Kazu0 As Integer, ie1 As Integer)
        ' The trigger is 5 + 5*ie1. So ie1 = 0 fires at count 5, and ie1 = 9 fires at count 50.
        If (ch_Teki1_1_V12_Tw_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1) Then

            ' One bullet goes into each of the twelve slot groups, at slots ie1, 10+ie1, and so on
            ' up to 110+ie1. That places six bullets on the left and six on the right. For
            ' example, ie1 = 3 fires at count 20 into slots 3, 13, and so on up to 113.
            PutTeki1_1_V12_Tw_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_V12_Tw_Val0_0_0(Kazu0, 10 + ie1)
            PutTeki1_1_V12_Tw_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V12_Tw_Val0_0_0(Kazu0, 30 + ie1)
            PutTeki1_1_V12_Tw_Val0_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_V12_Tw_Val0_0_0(Kazu0, 50 + ie1)
            PutTeki1_1_V12_Tw_Val0_0_0(Kazu0, 60 + ie1)
            PutTeki1_1_V12_Tw_Val0_0_0(Kazu0, 70 + ie1)
            PutTeki1_1_V12_Tw_Val0_0_0(Kazu0, 80 + ie1)
            PutTeki1_1_V12_Tw_Val0_0_0(Kazu0, 90 + ie1)
            PutTeki1_1_V12_Tw_Val0_0_0(Kazu0, 100 + ie1)
            PutTeki1_1_V12_Tw_Val0_0_0(Kazu0, 110 + ie1)
        End If

    End Sub

    ''' <summary>
    ''' Advances enemy Kazu0's V12 counter once per call and fires whichever volley matches the new
    ''' count.
    ''' </summary>
    Public Sub SetTeki1_1_V12_Tw_Val0_0_0(Kazu0 As Integer)
        Dim ie1 As Integer
        If (m_Back_No = 2) Then
            ' The counter is incremented before the check, so after a reset to 0 the first volley
            ' comes on the fifth call.
            ch_Teki1_1_V12_Tw_Val0_0_0_cnt(Kazu0) += 1
            ' The ten trigger values are all different, so at most one volley fires per call. The
            ' volleys land on counts 5, 10, and so on up to 50.
            For ie1 = 0 To 9
                Put_Ptn_Teki1_1_V12_Tw_Val0_0_0(Kazu0, ie1)
            Next

            ' Both branches reset at the same threshold. The counter reaches 300, is set to 0, and
            ' the next call sees 1. This gives a 300-call cycle: ten volleys fired five calls
            ' apart, then a pause until count 300. Each cycle fires into the same 120 slots again.
            If (Kazu0 = 54 Or Kazu0 = 55) Then
                If (ch_Teki1_1_V12_Tw_Val0_0_0_cnt(Kazu0) >= 200 + 50 + 50) Then
                    ch_Teki1_1_V12_Tw_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                If (ch_Teki1_1_V12_Tw_Val0_0_0_cnt(Kazu0) >= 200 + 50 + 50) Then
                    ch_Teki1_1_V12_Tw_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

End Class
