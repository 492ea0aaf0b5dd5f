' Runs enemy bullet streams kept in parallel per-slot arrays on the form: a 36-slot ring fired
' from spawn point 0 or 3 depending on m_Back_No, and two mirrored 70-slot fans fired from spawn
' point 1 while m_Back_No is 2. Slots share one lifecycle: Init parks a slot off to the right and
' clears it, Put arms an inactive slot with a start point, speed and heading, and Move steps every
' active slot, retires it past the screen margin and flags a player hit.
' SetTeki1_1_Toujyou_56_St2_V7_Val0_0_0 is a counter-driven schedule that arms the left fan in
' groups of seven. The arrays, the spawn-point tables ch_Teki1_1_Toujyou_Px/Py, the screen size
' and the player fields are all shared form state.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Call counter for the left-fan schedule. SetTeki1_1_Toujyou_56_St2_V7_Val0_0_0 raises it once
    ''' per call while m_Back_No is 2 and wraps it to zero at 300.
    ''' InitTeki1_1_Toujyou_56_St2_V7_Val0_0_0 clears it.
    ''' </summary>
    Public ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_cnt As Integer
    ''' <summary>
    ''' Counter for the right fan; InitTeki1_1_Toujyou_56_St2_V7_Val0_0_1 clears it to zero.
    ''' </summary>
    Public ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_cnt As Integer
    ''' <summary>
    ''' Arms ring slot Kazu1 (0 to 35) only if that slot is inactive, so a call on a live slot
    ''' changes nothing. With m_Back_No 1 the bullet starts 78 right of and 10 below spawn point 0
    ''' at speed 14. With m_Back_No 4 it starts 190 right of and 10 below spawn point 3 at speed 16.
    ''' </summary>
    Public Sub PutTeki1_1_Toujyou_56_St1_V36_Val0_0_1(Kazu1 As Integer)

        If ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_active(Kazu1) = 0 Then
            '位置
            If m_Back_No = 1 Then
                ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_x(Kazu1) = ch_Teki1_1_Toujyou_Px(0) + 10 + 68
                ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_y(Kazu1) = ch_Teki1_1_Toujyou_Py(0) + 10

                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_dx(Kazu1) = 7 * 2
                    ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_dy(Kazu1) = 7 * 2
                End If

            End If
            If m_Back_No = 4 Then
                ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_x(Kazu1) = ch_Teki1_1_Toujyou_Px(3) + 10 + 180
                ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_y(Kazu1) = ch_Teki1_1_Toujyou_Py(3) + 10

                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_dx(Kazu1) = 8 * 2
                    ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_dy(Kazu1) = 8 * 2
                End If
            End If

            ' Heading is 270 degrees plus 10 per slot, so the 36 slots cover a full circle in
            ' 10-degree steps. On screen, where y grows downward, slot 0 (270) moves straight up,
            ' slot 9 (360) right, slot 18 (450, the same as 90) down and slot 27 left.
            If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_dr(Kazu1) = (270 * Math.PI / 180) + (10 * (Kazu1 - 0)) * Math.PI / 180
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_drt(Kazu1) = 0

            ' Clears counters and flags left over from an earlier use of the slot. Setting active
            ' to 1 is what makes MoveTeki1_1_Toujyou_56_St1_V36_Val0_0_1 pick the slot up.
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_acnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_bonbon(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_active(Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Advances each active ring slot by one step per call, retires it past the margin and tests it
    ''' against the player.
    ''' </summary>
    Public Sub MoveTeki1_1_Toujyou_56_St1_V36_Val0_0_1()

        Dim i As Integer

        For i = 0 To 35
            If ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_active(i) = 1 Then
                ' The per-axis step is speed times cos or sin of the heading, rounded by CInt with
                ' banker's rounding, so paths are quantised. For example, slot 1 at speed 14 and
                ' 280 degrees moves by CInt(2.43) = 2 in x and CInt(-13.79) = -14 in y each call.
                ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_x(i) += CInt(ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_dx(i) * Math.Cos(ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_dr(i)))
                ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_y(i) += CInt(ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_dy(i) * Math.Sin(ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_dr(i)))

                ' A bullet is retired once it is 60 beyond any edge, meaning x outside -60 to
                ' m_Screen_Width+60 or y outside -60 to m_Screen_Height+60. Reaching either limit counts as outside.
                If ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_x(i) <= (0 - 60) Or ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_x(i) >= m_Screen_Width + 60 _
                    Or ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_y(i) <= (0 - 60) Or ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_y(i) >= m_Screen_Height + 60 Then

                    ' A retired bullet is parked far to the right of the play area with zero
                    ' speed, the same place Init uses. (m_Screen_Height - 10) / 2 is a Double that Option
                    ' Strict Off turns back into an Integer with banker's rounding. For example,
                    ' m_Screen_Height = 481 gives 235.5, which becomes 236.
                    ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_x(i) = m_Screen_Width + 2550
                    ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_y(i) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_dx(i) = 0
                    ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_dy(i) = 0
                    ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_active(i) = 0
                End If
                '表示中で
                If ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_x(i) > 0 Then
                    ' Reached for any x > 0. That includes a bullet parked earlier in this same
                    ' pass at m_Screen_Width + 2550. The test runs while ch_Jiki1_1_Active is 1 or
                    ' no hit is flagged yet. It only ever sets ch_Jiki1_1_BonBon to 1 and never
                    ' clears it.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        'オーラより右且つオーラより左
                        If ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_x(i) + 5 <= ch_Jiki1_1_Px + 30 Then
                            'オーラより下且つオーラより上
                            If ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_y(i) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ' A hit is flagged when the point (x + 5, y + 5) lies in the box
                                ' Px + 20 to Px + 30 by Py + 30 to Py + 70, edges included.
                                ' Example: with the player at (100, 200), a bullet with x from 115
                                ' to 125 and y from 225 to 265 hits.
                                ch_Jiki1_1_BonBon = 1
                            End If

                        End If
                    End If
                End If
            End If
        Next i

    End Sub

    ''' <summary>
    ''' This parks all 70 slots and clears the wave counter. m_Screen_Width and m_Screen_Height must already hold their
    ''' values, because the park position is derived from them.
    ''' </summary>
    Public Sub InitTeki1_1_Toujyou_56_St2_V7_Val0_0_0()

        Dim i As Integer

        For i = 0 To 69
            ' The park x, m_Screen_Width + 2550, lies far past the retire limit of m_Screen_Width
            ' + 60. With speed 0 and active 0 the slot stays there until
            ' PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0 arms it.
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_x(i) = m_Screen_Width + 2550
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_y(i) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dx(i) = 0
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dy(i) = 0
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dr(i) = 0
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_drt(i) = 0
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_acnt(i) = 0
            ' A parked slot has stf 0, and PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0 sets it to 1 when
            ' arming.
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_stf(i) = 0
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_bonbon(i) = 0
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_bonbon_cnt(i) = 0
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_active(i) = 0
        Next i
        ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_cnt = 0

    End Sub

    ''' <summary>
    ''' Arms left-fan slot Kazu1 only if it is inactive. With m_Back_No 2 the bullet starts 80 left
    ''' of and 45 below spawn point 1 at speed 10 on both axes. Its right-fan twin starts 100 right
    ''' of the point, so the two fans begin 180 apart horizontally.
    ''' </summary>
    Public Sub PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(Kazu1 As Integer)

        If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_active(Kazu1) = 0 Then
            '位置		
            If m_Back_No = 2 Then
                ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_x(Kazu1) = ch_Teki1_1_Toujyou_Px(1) + 10 - 45 * 2
                ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_y(Kazu1) = ch_Teki1_1_Toujyou_Py(1) + 15 + 30

                If Kazu1 >= 0 And Kazu1 <= 69 Then
                    ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dx(Kazu1) = 5 * 2
                    ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dy(Kazu1) = 5 * 2
                End If

            End If

            ' The ten range checks split slots 0 to 69 into groups of seven, matching the groups
            ' the schedule fires together. Within a group, the k-th slot (k from 0 to 6) gets
            ' heading 105 + 10k degrees, spreading 105 to 165 around 135, down and to the left.
            ' Example: slot 10 has k = 3 and 135 degrees, so it steps by CInt(-7.07) = -7 in x and
            ' +7 in y.
            If Kazu1 >= 0 And Kazu1 <= 6 Then ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dr(Kazu1) = (10 * (Kazu1 - 0) * Math.PI / 180) - (30 * Math.PI / 180) + (135 * Math.PI / 180)
            If Kazu1 >= 7 And Kazu1 <= 13 Then ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dr(Kazu1) = (10 * (Kazu1 - 7) * Math.PI / 180) - (30 * Math.PI / 180) + (135 * Math.PI / 180)
            If Kazu1 >= 14 And Kazu1 <= 20 Then ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dr(Kazu1) = (10 * (Kazu1 - 14) * Math.PI / 180) - (30 * Math.PI / 180) + (135 * Math.PI / 180)
            If Kazu1 >= 21 And Kazu1 <= 27 Then ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dr(Kazu1) = (10 * (Kazu1 - 21) * Math.PI / 180) - (30 * Math.PI / 180) + (135 * Math.PI / 180)
            If Kazu1 >= 28 And Kazu1 <= 34 Then ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dr(Kazu1) = (10 * (Kazu1 - 28) * Math.PI / 180) - (30 * Math.PI / 180) + (135 * Math.PI / 180)
            If Kazu1 >= 35 And Kazu1 <= 41 Then ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dr(Kazu1) = (10 * (Kazu1 - 35) * Math.PI / 180) - (30 * Math.PI / 180) + (135 * Math.PI / 180)
            If Kazu1 >= 42 And Kazu1 <= 48 Then ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dr(Kazu1) = (10 * (Kazu1 - 42) * Math.PI / 180) - (30 * Math.PI / 180) + (135 * Math.PI / 180)
            If Kazu1 >= 49 And Kazu1 <= 55 Then ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dr(Kazu1) = (10 * (Kazu1 - 49) * Math.PI / 180) - (30 * Math.PI / 180) + (135 * Math.PI / 180)
            If Kazu1 >= 56 And Kazu1 <= 62 Then ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dr(Kazu1) = (10 * (Kazu1 - 56) * Math.PI / 180) - (30 * Math.PI / 180) + (135 * Math.PI / 180)
            If Kazu1 >= 63 And Kazu1 <= 69 Then ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dr(Kazu1) = (10 * (Kazu1 - 63) * Math.PI / 180) - (30 * Math.PI / 180) + (135 * Math.PI / 180)

            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_acnt(Kazu1) = 0
            ' stf becomes 1 only when a slot is armed; the Init methods put it back to 0.
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_stf(Kazu1) = 1
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_active(Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Schedule for the left fan, active only while m_Back_No is 2. At counts 10, 20, 50, 60, 90,
    ''' 100, 130, 140, 170 and 180 it arms one group of seven slots, in order 0-6, 7-13 and so on up
    ''' to 63-69. That gives pairs of volleys ten calls apart with thirty calls between pairs.
    ''' </summary>
    Public Sub SetTeki1_1_Toujyou_56_St2_V7_Val0_0_0()

        If m_Back_No = 2 Then

            ' Put skips active slots, so a group whose bullets are still flying when its count
            ' comes round again is not re-fired that cycle.
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_cnt += 1

            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_cnt = 10 Then
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(0)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(1)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(2)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(3)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(4)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(5)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(6)
            End If

            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_cnt = 20 Then
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(7)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(8)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(9)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(10)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(11)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(12)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(13)
            End If

            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_cnt = 50 Then
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(14)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(15)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(16)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(17)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(18)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(19)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(20)
            End If

            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_cnt = 60 Then
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(21)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(22)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(23)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(24)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(25)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(26)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(27)
            End If


            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_cnt = 90 Then
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(28)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(29)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(30)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(31)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(32)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(33)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(34)
            End If

            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_cnt = 100 Then
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(35)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(36)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(37)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(38)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(39)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(40)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(41)
            End If

            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_cnt = 130 Then
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(42)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(43)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(44)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(45)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(46)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(47)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(48)
            End If

            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_cnt = 140 Then
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(49)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(50)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(51)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(52)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(53)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(54)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(55)
            End If

            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_cnt = 170 Then
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(56)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(57)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(58)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(59)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(60)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(61)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(62)
            End If

            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_cnt = 180 Then
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(63)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(64)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(65)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(66)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(67)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(68)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0(69)
            End If

            ' The counter wraps in the same call that reaches 300, so the next call sees 1 and the
            ' pattern repeats every 300 calls. When m_Back_No is not 2 the counter keeps its
            ' value.
            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_cnt >= 300 Then ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_cnt = 0
        End If

    End Sub

    ''' <summary>
    ''' Uses the same stepping, retiring and hit logic as the ring's Move, over 70 slots. Rounding
    ''' example: at speed 10, heading 105 degrees steps by CInt(-2.59) = -3 in x and CInt(9.66) = 10
    ''' in y. Heading 165 degrees steps by -10 and +3.
    ''' </summary>
    Public Sub MoveTeki1_1_Toujyou_56_St2_V7_Val0_0_0()

        Dim i As Integer

        For i = 0 To 69
            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_active(i) = 1 Then
                ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_x(i) += CInt(ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dx(i) * Math.Cos(ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dr(i)))
                ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_y(i) += CInt(ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dy(i) * Math.Sin(ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dr(i)))

                ' Uses the same 60-pixel margin as the ring stream, and the same park position as
                ' InitTeki1_1_Toujyou_56_St2_V7_Val0_0_0.
                If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_x(i) <= (0 - 60) Or ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_x(i) >= m_Screen_Width + 60 _
                        Or ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_y(i) <= (0 - 60) Or ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_y(i) >= m_Screen_Height + 60 Then

                    ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_x(i) = m_Screen_Width + 2550
                    ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_y(i) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dx(i) = 0
                    ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dy(i) = 0
                    ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_active(i) = 0
                End If
                '表示中で
                If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_x(i) > 0 Then
                    ' The hit test is gated the same way as the ring's: player active, or no hit
                    ' flagged yet.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        'オーラより右且つオーラより左
                        If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_x(i) + 5 <= ch_Jiki1_1_Px + 50 Then
                            'オーラより下且つオーラより上
                            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_y(i) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ' The fan hit box is wider than the ring's. Here x + 5 may lie
                                ' anywhere from Px + 20 to Px + 50, a span of 31 pixels inclusive
                                ' against 11. The vertical span is the same, Py + 30 to Py + 70.
                                ch_Jiki1_1_BonBon = 1
                            End If

                        End If
                    End If
                End If
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Parks all 70 right-fan slots and clears their counter, mirroring
    ''' InitTeki1_1_Toujyou_56_St2_V7_Val0_0_0. It has the same need for m_Screen_Width and
    ''' m_Screen_Height to be set first.
    ''' </summary>
    Public Sub InitTeki1_1_Toujyou_56_St2_V7_Val0_0_1()

        Dim i As Integer

        For i = 0 To 69
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_x(i) = m_Screen_Width + 2550
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_y(i) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dx(i) = 0
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dy(i) = 0
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dr(i) = 0
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_drt(i) = 0
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_acnt(i) = 0
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_stf(i) = 0
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_bonbon(i) = 0
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_bonbon_cnt(i) = 0
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_active(i) = 0
        Next i
        ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_cnt = 0

    End Sub

    ''' <summary>
    ''' Right-fan counterpart of PutTeki1_1_Toujyou_56_St2_V7_Val0_0_0. It arms slot Kazu1 only if
    ''' inactive, starting 100 right of and 45 below spawn point 1 at speed 10.
    ''' </summary>
    Public Sub PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(Kazu1 As Integer)

        If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_active(Kazu1) = 0 Then
            '位置		
            If m_Back_No = 2 Then
                ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_x(Kazu1) = ch_Teki1_1_Toujyou_Px(1) + 10 + 45 * 2
                ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_y(Kazu1) = ch_Teki1_1_Toujyou_Py(1) + 15 + 30

                If Kazu1 >= 0 And Kazu1 <= 69 Then
                    ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dx(Kazu1) = 5 * 2
                    ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dy(Kazu1) = 5 * 2
                End If

            End If

            ' Each group of seven gets headings 15 + 10k degrees, spreading 15 to 75 around 45,
            ' down and to the right. Slot k = 3 of a group at 45 degrees steps by +7 and +7, the
            ' horizontal mirror of the left fan's (-7, +7).
            If Kazu1 >= 0 And Kazu1 <= 6 Then ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 0) * Math.PI / 180) - (30 * Math.PI / 180) + (45 * Math.PI / 180)
            If Kazu1 >= 7 And Kazu1 <= 13 Then ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 7) * Math.PI / 180) - (30 * Math.PI / 180) + (45 * Math.PI / 180)
            If Kazu1 >= 14 And Kazu1 <= 20 Then ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 14) * Math.PI / 180) - (30 * Math.PI / 180) + (45 * Math.PI / 180)
            If Kazu1 >= 21 And Kazu1 <= 27 Then ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 21) * Math.PI / 180) - (30 * Math.PI / 180) + (45 * Math.PI / 180)
            If Kazu1 >= 28 And Kazu1 <= 34 Then ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 28) * Math.PI / 180) - (30 * Math.PI / 180) + (45 * Math.PI / 180)
            If Kazu1 >= 35 And Kazu1 <= 41 Then ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 35) * Math.PI / 180) - (30 * Math.PI / 180) + (45 * Math.PI / 180)
            If Kazu1 >= 42 And Kazu1 <= 48 Then ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 42) * Math.PI / 180) - (30 * Math.PI / 180) + (45 * Math.PI / 180)
            If Kazu1 >= 49 And Kazu1 <= 55 Then ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 49) * Math.PI / 180) - (30 * Math.PI / 180) + (45 * Math.PI / 180)
            If Kazu1 >= 56 And Kazu1 <= 62 Then ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 56) * Math.PI / 180) - (30 * Math.PI / 180) + (45 * Math.PI / 180)
            If Kazu1 >= 63 And Kazu1 <= 69 Then ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dr(Kazu1) = (10 * (Kazu1 - 63) * Math.PI / 180) - (30 * Math.PI / 180) + (45 * Math.PI / 180)


            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_drt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_acnt(Kazu1) = 0
            ' As in the left fan, stf marks an armed slot and is reset to 0 by
            ' InitTeki1_1_Toujyou_56_St2_V7_Val0_0_1.
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_stf(Kazu1) = 1
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_bonbon(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_active(Kazu1) = 1
        End If

    End Sub

End Class
