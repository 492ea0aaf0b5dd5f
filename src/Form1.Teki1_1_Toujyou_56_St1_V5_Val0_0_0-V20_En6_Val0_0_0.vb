' Fires two mirrored fans of bullets from the point held in ch_Teki1_1_Toujyou_Px(0) and
' ch_Teki1_1_Toujyou_Py(0), moves them each frame, retires them once they leave the play area and
' flags a hit on the player. Each fan keeps 50 slots in parallel arrays indexed 0 to 49. A Set
' routine counts calls while m_Back_No is 1 and, at ten set counts, hands groups of five slots to
' its Put routine, which aims and activates them. The Move routine then steps every active slot
' along its angle, parks it far to the right once it is out of bounds, and sets ch_Jiki1_1_BonBon
' when the bullet's point lands in the player's box. Init routines return a pool to parked,
' zeroed, inactive slots and clear its counter, and one of them does this for a separate 120-slot
' pool.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Volley counter for the right fan's Set routine. It runs from 1 to 300 before wrapping, and
    ''' InitTeki1_1_Toujyou_56_St1_V5_Val0_0_1 clears it.
    ''' </summary>
    Public ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_cnt As Integer
    ''' <summary>
    ''' Counter for the 120-slot V20_En6 pool, which its Init routine at the end of this file sets
    ''' to zero.
    ''' </summary>
    Public ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_cnt As Integer

    ''' <summary>
    ''' Aims and activates slot Kazu1 of the left fan. The call does nothing when the slot is still
    ''' active, so a scheduled slot whose bullet from the previous cycle is still flying is skipped,
    ''' not restarted.
    ''' </summary>
    Sub PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(Kazu1 As Integer)
        If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_active(Kazu1) = 0) Then
            ' Position and speed are assigned only while m_Back_No is 1, the same gate the Set
            ' routine uses before it calls here.
            If (m_Back_No = 1) Then
                ' The launch point is 80 left of the emitter position (10 - 90) and 45 below it.
                ' The right fan uses +100, so the two fans start 180 apart across.
                ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_x(Kazu1) = ch_Teki1_1_Toujyou_Px(0) + 10 - 90
                ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_y(Kazu1) = ch_Teki1_1_Toujyou_Py(0) + 15 + 30
                ' Both speed components are 10, so each frame the Move routine shifts a bullet by
                ' about 10 along its angle, split by Cos into x and by Sin into y.
                If (Kazu1 >= 0 And Kazu1 <= 49) Then
                    ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dx(Kazu1) = 10
                    ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dy(Kazu1) = 10
                End If
            End If
            ' Each group of five gets angles 20 degrees apart, centred on 135 degrees. The
            ' position within the group (0 to 4) times 20, minus 40, plus 135 gives 95, 115, 135,
            ' 155 and 175 degrees, then converted to radians. For Kazu1 = 7: 20*(7-5) = 40, and 40
            ' - 40 + 135 = 135 degrees, about 2.356 radians. All of these decrease x and increase
            ' y. The ten lines differ only in the group base that is subtracted.
            If (Kazu1 >= 0 And Kazu1 <= 4) Then ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dr(Kazu1) = (20 * (Kazu1 - 0)) * Math.PI / 180 - (40 * Math.PI / 180) + (135 * Math.PI / 180)
            If (Kazu1 >= 5 And Kazu1 <= 9) Then ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dr(Kazu1) = (20 * (Kazu1 - 5)) * Math.PI / 180 - (40 * Math.PI / 180) + (135 * Math.PI / 180)
            If (Kazu1 >= 10 And Kazu1 <= 14) Then ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dr(Kazu1) = (20 * (Kazu1 - 10)) * Math.PI / 180 - (40 * Math.PI / 180) + (135 * Math.PI / 180)
            If (Kazu1 >= 15 And Kazu1 <= 19) Then ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dr(Kazu1) = (20 * (Kazu1 - 15)) * Math.PI / 180 - (40 * Math.PI / 180) + (135 * Math.PI / 180)
            If (Kazu1 >= 20 And Kazu1 <= 24) Then ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dr(Kazu1) = (20 * (Kazu1 - 20)) * Math.PI / 180 - (40 * Math.PI / 180) + (135 * Math.PI / 180)
            If (Kazu1 >= 25 And Kazu1 <= 29) Then ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dr(Kazu1) = (20 * (Kazu1 - 25)) * Math.PI / 180 - (40 * Math.PI / 180) + (135 * Math.PI / 180)
            If (Kazu1 >= 30 And Kazu1 <= 34) Then ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dr(Kazu1) = (20 * (Kazu1 - 30)) * Math.PI / 180 - (40 * Math.PI / 180) + (135 * Math.PI / 180)
            If (Kazu1 >= 35 And Kazu1 <= 39) Then ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dr(Kazu1) = (20 * (Kazu1 - 35)) * Math.PI / 180 - (40 * Math.PI / 180) + (135 * Math.PI / 180)
            If (Kazu1 >= 40 And Kazu1 <= 44) Then ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dr(Kazu1) = (20 * (Kazu1 - 40)) * Math.PI / 180 - (40 * Math.PI / 180) + (135 * Math.PI / 180)
            If (Kazu1 >= 45 And Kazu1 <= 49) Then ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dr(Kazu1) = (20 * (Kazu1 - 45)) * Math.PI / 180 - (40 * Math.PI / 180) + (135 * Math.PI / 180)
            ' Clears the turn, counter and bonbon fields for a fresh shot and sets stf to 1.
            ' Setting active to 1 last is what makes the Move routine step this slot and makes
            ' later Put calls for it do nothing.
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_stf(Kazu1) = 1
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_active(Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Volley scheduler for the left fan, meant to be called once per frame. While m_Back_No is 1
    ''' it advances the counter. At counts 10, 20, 50, 60, 90, 100, 130, 140, 170 and 180 it puts
    ''' the next block of five slots (0-4, 5-9 and so on), giving pairs of volleys ten calls apart
    ''' with thirty calls between pairs. When m_Back_No is anything else the counter stays frozen.
    ''' </summary>
    Sub SetTeki1_1_Toujyou_56_St1_V5_Val0_0_0()
        If (m_Back_No = 1) Then
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_cnt += 1
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_cnt = 10) Then
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(0)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(1)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(2)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(3)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(4)
            End If
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_cnt = 20) Then
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(5)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(6)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(7)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(8)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(9)
            End If
            ' Each block reuses the same five slots every cycle, so a volley here can fire fewer
            ' than five bullets if some of those slots are still active.
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_cnt = 50) Then
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(10)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(11)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(12)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(13)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(14)
            End If
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_cnt = 60) Then
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(15)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(16)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(17)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(18)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(19)
            End If
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_cnt = 90) Then
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(20)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(21)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(22)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(23)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(24)
            End If
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_cnt = 100) Then
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(25)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(26)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(27)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(28)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(29)
            End If
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_cnt = 130) Then
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(30)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(31)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(32)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(33)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(34)
            End If
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_cnt = 140) Then
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(35)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(36)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(37)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(38)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(39)
            End If
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_cnt = 170) Then
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(40)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(41)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(42)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(43)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(44)
            End If
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_cnt = 180) Then
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(45)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(46)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(47)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(48)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_0(49)
            End If
            ' After 180 nothing fires until the count reaches 300 and returns to 0. The next call
            ' makes it 1, so the whole pattern repeats every 300 calls and the first volley comes
            ' on the tenth call after the wrap.
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_cnt >= 300) Then
                ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_cnt = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Advances every active slot of the left fan by one frame, retires it once it is out of
    ''' bounds, and tests it against the player's hit box.
    ''' </summary>
    Sub MoveTeki1_1_Toujyou_56_St1_V5_Val0_0_0()
        Dim i As Integer
        For i = 0 To 49 Step +1
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_active(i) = 1) Then
                ' CInt rounds each step to a whole number, with halves going to the even value. At
                ' 135 degrees, 10*Cos = -7.07 gives -7 in x and 10*Sin = 7.07 gives 7 in y. At 95
                ' degrees, x moves by -1 per frame (-0.87 rounds) and y by 10 (9.96 rounds).
                ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_x(i) += CInt(ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dx(i) * Math.Cos(ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dr(i))) '移動
                ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_y(i) += CInt(ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dy(i) * Math.Sin(ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dr(i))) '移動
                ' A bullet is dropped once it is 60 or more past any edge, with m_Screen_Width and m_Screen_Height as
                ' the far bounds. This lets it leave the view fully before it is removed.
                If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_x(i) <= -60 Or ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_x(i) >= (m_Screen_Width + 60) Or ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_y(i) <= -60 Or ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_y(i) >= (m_Screen_Height + 60)) Then
                    ' A retired slot is parked 2550 past the right edge and near the vertical
                    ' middle with zero speed, the same state the Init routines set, so a later Put
                    ' can reuse it.
                    ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_x(i) = (m_Screen_Width + 2550)
                    ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_y(i) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dx(i) = 0
                    ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dy(i) = 0
                    ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_active(i) = 0
                End If
                ' Only bullets with x above 0 are tested, and only while ch_Jiki1_1_Active is 1 or
                ' ch_Jiki1_1_BonBon is still 0.
                If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_x(i) > 0) Then
                    If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                        ' The bullet's point is taken 5 right and 5 below its x,y. It must fall
                        ' inside the player box from Px+20 to Px+50 across and from Py+30 to Py+70
                        ' down, with both ends included. With Px = 100, a bullet at x = 115 gives
                        ' 120, which sits on the left boundary and counts, while x = 146 gives 151
                        ' and misses.
                        If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_x(i) + 5 <= ch_Jiki1_1_Px + 50) Then
                            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_y(i) + 5 <= ch_Jiki1_1_Py + 70) Then
                                ' This line only sets the flag. The bullet stays active and keeps
                                ' moving, so on later frames it can match again, which just sets
                                ' the same value.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns all 50 slots of the right fan to the parked, motionless, inactive state that the
    ''' Move routine gives retired bullets, with every per-bullet field at zero. Clearing the
    ''' counter restarts the volley schedule from count 0.
    ''' </summary>
    Sub InitTeki1_1_Toujyou_56_St1_V5_Val0_0_1()
        Dim j As Integer
        For j = 0 To 49 Step +1
            ' Parking at m_Screen_Width + 2550 puts the slot far past the m_Screen_Width + 60
            ' bound the Move routine uses for retirement.
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_x(j) = (m_Screen_Width + 2550)
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_y(j) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dx(j) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dy(j) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dr(j) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_drt(j) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_acnt(j) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_stf(j) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_bonbon(j) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_bonbon_cnt(j) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_active(j) = 0
        Next
        ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_cnt = 0
    End Sub

    ''' <summary>
    ''' Right-fan counterpart of the left fan's Put routine. It keeps the same inactive-slot check,
    ''' speeds and stf and active setup, but launches 100 right of the emitter (10 + 90) and centres
    ''' the fan on 45 degrees.
    ''' </summary>
    Sub PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(Kazu1 As Integer)
        If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_active(Kazu1) = 0) Then
            If (m_Back_No = 1) Then
                ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_x(Kazu1) = ch_Teki1_1_Toujyou_Px(0) + 10 + 90
                ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_y(Kazu1) = ch_Teki1_1_Toujyou_Py(0) + 15 + 30
                If (Kazu1 >= 0 And Kazu1 <= 49) Then
                    ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dx(Kazu1) = 10
                    ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dy(Kazu1) = 10
                End If
            End If
            ' Angles come out as 5, 25, 45, 65 and 85 degrees for positions 0 to 4 of each group.
            ' For example, Kazu1 = 12 gives 20*2 - 40 + 45 = 45 degrees. All of these increase
            ' both x and y, mirroring the left fan's 95 to 175 degrees about the vertical.
            If (Kazu1 >= 0 And Kazu1 <= 4) Then ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dr(Kazu1) = (20 * (Kazu1 - 0)) * Math.PI / 180 - (40 * Math.PI / 180) + (45 * Math.PI / 180)
            If (Kazu1 >= 5 And Kazu1 <= 9) Then ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dr(Kazu1) = (20 * (Kazu1 - 5)) * Math.PI / 180 - (40 * Math.PI / 180) + (45 * Math.PI / 180)
            If (Kazu1 >= 10 And Kazu1 <= 14) Then ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dr(Kazu1) = (20 * (Kazu1 - 10)) * Math.PI / 180 - (40 * Math.PI / 180) + (45 * Math.PI / 180)
            If (Kazu1 >= 15 And Kazu1 <= 19) Then ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dr(Kazu1) = (20 * (Kazu1 - 15)) * Math.PI / 180 - (40 * Math.PI / 180) + (45 * Math.PI / 180)
            If (Kazu1 >= 20 And Kazu1 <= 24) Then ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dr(Kazu1) = (20 * (Kazu1 - 20)) * Math.PI / 180 - (40 * Math.PI / 180) + (45 * Math.PI / 180)
            If (Kazu1 >= 25 And Kazu1 <= 29) Then ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dr(Kazu1) = (20 * (Kazu1 - 25)) * Math.PI / 180 - (40 * Math.PI / 180) + (45 * Math.PI / 180)
            If (Kazu1 >= 30 And Kazu1 <= 34) Then ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dr(Kazu1) = (20 * (Kazu1 - 30)) * Math.PI / 180 - (40 * Math.PI / 180) + (45 * Math.PI / 180)
            If (Kazu1 >= 35 And Kazu1 <= 39) Then ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dr(Kazu1) = (20 * (Kazu1 - 35)) * Math.PI / 180 - (40 * Math.PI / 180) + (45 * Math.PI / 180)
            If (Kazu1 >= 40 And Kazu1 <= 44) Then ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dr(Kazu1) = (20 * (Kazu1 - 40)) * Math.PI / 180 - (40 * Math.PI / 180) + (45 * Math.PI / 180)
            If (Kazu1 >= 45 And Kazu1 <= 49) Then ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dr(Kazu1) = (20 * (Kazu1 - 45)) * Math.PI / 180 - (40 * Math.PI / 180) + (45 * Math.PI / 180)
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_drt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_acnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_stf(Kazu1) = 1
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_bonbon(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_active(Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Same schedule as the left fan's Set routine, with its own counter. When both are called each
    ''' frame with m_Back_No at 1, the two fans fire in step at counts 10, 20, 50 and so on up to
    ''' 180.
    ''' </summary>
    Sub SetTeki1_1_Toujyou_56_St1_V5_Val0_0_1()
        If (m_Back_No = 1) Then
            ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_cnt += 1
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_cnt = 10) Then
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(0)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(1)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(2)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(3)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(4)
            End If
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_cnt = 20) Then
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(5)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(6)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(7)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(8)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(9)
            End If
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_cnt = 50) Then
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(10)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(11)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(12)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(13)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(14)
            End If
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_cnt = 60) Then
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(15)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(16)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(17)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(18)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(19)
            End If
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_cnt = 90) Then
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(20)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(21)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(22)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(23)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(24)
            End If
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_cnt = 100) Then
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(25)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(26)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(27)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(28)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(29)
            End If
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_cnt = 130) Then
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(30)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(31)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(32)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(33)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(34)
            End If
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_cnt = 140) Then
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(35)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(36)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(37)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(38)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(39)
            End If
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_cnt = 170) Then
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(40)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(41)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(42)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(43)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(44)
            End If
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_cnt = 180) Then
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(45)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(46)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(47)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(48)
                PutTeki1_1_Toujyou_56_St1_V5_Val0_0_1(49)
            End If
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_cnt >= 300) Then
                ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_cnt = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same stepping, retirement and hit test as the left fan's Move routine, applied to the right
    ''' fan's arrays. At 45 degrees a bullet moves +7 in x and +7 in y per frame after CInt
    ''' rounding.
    ''' </summary>
    Sub MoveTeki1_1_Toujyou_56_St1_V5_Val0_0_1()
        Dim i As Integer
        For i = 0 To 49 Step +1
            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_active(i) = 1) Then
                ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_x(i) += CInt(ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dx(i) * Math.Cos(ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dr(i))) '移動
                ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_y(i) += CInt(ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dy(i) * Math.Sin(ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dr(i))) '移動
                If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_x(i) <= -60 Or ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_x(i) >= (m_Screen_Width + 60) Or ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_y(i) <= -60 Or ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_y(i) >= (m_Screen_Height + 60)) Then
                    ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_x(i) = (m_Screen_Width + 2550)
                    ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_y(i) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dx(i) = 0
                    ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dy(i) = 0
                    ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_active(i) = 0
                End If
                ' Uses the same player box and gate as the left fan, so a bullet from either fan
                ' sets the same ch_Jiki1_1_BonBon flag.
                If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_x(i) > 0) Then
                    If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                        If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_x(i) + 5 <= ch_Jiki1_1_Px + 50) Then
                            If (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_y(i) + 5 <= ch_Jiki1_1_Py + 70) Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same reset as the 50-slot Init, but over 120 slots (0 to 119) of the V20_En6 arrays. It also
    ''' clears the counter declared at the top of this class.
    ''' </summary>
    Sub InitTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_0()
        Dim j As Integer
        For j = 0 To 119 Step +1
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_x(j) = (m_Screen_Width + 2550)
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_y(j) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dx(j) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dy(j) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dr(j) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_drt(j) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_acnt(j) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_stf(j) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_bonbon(j) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_bonbon_cnt(j) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_active(j) = 0
        Next
        ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_cnt = 0
    End Sub

End Class
