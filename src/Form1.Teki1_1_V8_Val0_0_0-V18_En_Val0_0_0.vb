' Runs three families of enemy bullet patterns held in shared Form1 arrays, indexed by emitter and
' then by bullet slot. Set is called once per tick for an emitter. It advances that emitter's
' counter and releases groups of slots through Put at fixed counts. Move steps every active slot,
' parks any that leave the field, and tests the rest against the player's box. For the V8_1 and
' V18_En families, Put fills only a slot whose active flag is 0, and Init parks every slot and
' zeroes the counters. A hit sets ch_Jiki1_1_BonBon to 1, and nothing here clears it.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does anything only while m_Back_No is exactly 1. The emitter's counter releases six volleys
    ''' of eight slots, at counts 5, 10, 20, 25, 35 and 40. The counter wraps to 0 once it reaches
    ''' 300, so the same volleys repeat every 300 calls.
    ''' </summary>
    Public Sub SetTeki1_1_V8_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No = 1 Then
            ch_Teki1_1_V8_Val0_0_0_cnt(Kazu0) += 1
            If ch_Teki1_1_V8_Val0_0_0_cnt(Kazu0) = 5 Then
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 0)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 1)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 2)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 3)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 4)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 5)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 6)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 7)
            End If
            If ch_Teki1_1_V8_Val0_0_0_cnt(Kazu0) = 10 Then
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 8)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 9)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 10)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 11)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 12)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 13)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 14)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 15)
            End If
            If ch_Teki1_1_V8_Val0_0_0_cnt(Kazu0) = 20 Then
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 16)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 17)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 18)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 19)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 20)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 21)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 22)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 23)
            End If
            If ch_Teki1_1_V8_Val0_0_0_cnt(Kazu0) = 25 Then
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 24)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 25)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 26)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 27)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 28)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 29)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 30)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 31)
            End If
            If ch_Teki1_1_V8_Val0_0_0_cnt(Kazu0) = 35 Then
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 32)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 33)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 34)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 35)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 36)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 37)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 38)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 39)
            End If
            If ch_Teki1_1_V8_Val0_0_0_cnt(Kazu0) = 40 Then
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 40)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 41)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 42)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 43)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 44)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 45)
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, 46)
                ' The last slot of this volley is ch_Teki1_1_V8_Val0_0_0_MAX rather than a
                ' literal. Move loops j up to the same bound, so this slot is stepped too.
                Call PutTeki1_1_V8_Val0_0_0(Kazu0, ch_Teki1_1_V8_Val0_0_0_MAX)
            End If
            'mu mu mu mu mu
            If Kazu0 = 54 Or Kazu0 = 55 Then
                ' Both branches wrap at 300 in the same way, so emitters 54 and 55 cycle like any
                ' other.
                If ch_Teki1_1_V8_Val0_0_0_cnt(Kazu0) >= 300 Then ch_Teki1_1_V8_Val0_0_0_cnt(Kazu0) = 0
            Else
                'furee
                If ch_Teki1_1_V8_Val0_0_0_cnt(Kazu0) >= 300 Then ch_Teki1_1_V8_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' The outer loop starts at emitter 10, so slots of emitters 0 to 9 are neither moved nor
    ''' hit-tested here.
    ''' </summary>
    Public Sub MoveTeki1_1_V8_Val0_0_0()
        For i As Integer = 10 To ch_Teki1_1_MAX
            For j As Integer = 0 To ch_Teki1_1_V8_Val0_0_0_MAX
                ' Each active slot steps by dx*cos(dr) and dy*sin(dr), and CInt rounds each to the
                ' nearest integer, with halves going to the even value. For example, dx = 15 and
                ' dr = PI give cos = -1, so x drops by 15; sin(PI) is about 1e-16, which rounds to
                ' 0, so y stays put.
                If ch_Teki1_1_V8_Val0_0_0_active(i, j) = 1 Then
                    'Move
                    ch_Teki1_1_V8_Val0_0_0_x(i, j) += CInt(ch_Teki1_1_V8_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V8_Val0_0_0_dr(i, j)))
                    ch_Teki1_1_V8_Val0_0_0_y(i, j) += CInt(ch_Teki1_1_V8_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V8_Val0_0_0_dr(i, j)))
                    ' A bullet is parked once it is 60 or more past any edge of the 0..m_Screen_Width by
                    ' 0..m_Screen_Height field. Clearing active lets Put reuse the slot.
                    If ch_Teki1_1_V8_Val0_0_0_x(i, j) <= -60 Or ch_Teki1_1_V8_Val0_0_0_x(i, j) >= m_Screen_Width + 60 Or ch_Teki1_1_V8_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_V8_Val0_0_0_y(i, j) >= m_Screen_Height + 60 Then
                        ' The rest point is 2550 past the right limit at mid-height. With m_Screen_Height =
                        ' 480, (480 - 10) / 2 gives 235. The hit test below then runs on these
                        ' parked coordinates in the same tick.
                        ch_Teki1_1_V8_Val0_0_0_x(i, j) = m_Screen_Width + 2550
                        ch_Teki1_1_V8_Val0_0_0_y(i, j) = (m_Screen_Height - 10) / 2
                        ch_Teki1_1_V8_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_V8_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_V8_Val0_0_0_active(i, j) = 0
                    End If
                    'Jiki
                    If ch_Teki1_1_V8_Val0_0_0_x(i, j) > 0 Then
                        ' The test runs while the player is active or not yet hit. Once BonBon is
                        ' 1, it stays 1 as far as this code goes.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            'bonbon
                            If ch_Teki1_1_V8_Val0_0_0_x(i, j) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V8_Val0_0_0_x(i, j) + 5 <= ch_Jiki1_1_Px + 30 Then
                                ' Compares the bullet point (x+5, y+5) with a box inside the
                                ' player, edges included: x from Px+20 to Px+30 and y from Py+30
                                ' to Py+70. With Px = 100 and Py = 200, a bullet at (118, 230)
                                ' gives (123, 235), which is inside, so BonBon becomes 1.
                                If ch_Teki1_1_V8_Val0_0_0_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V8_Val0_0_0_y(i, j) + 5 <= ch_Jiki1_1_Py + 70 Then ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Resets all 36 slots (0 to 35) of every emitter from 0 to ch_Teki1_1_MAX. Each slot goes to
    ''' the rest point with motion and status zeroed, and each emitter's volley counter returns to
    ''' 0. Set counts from 0 and Put finds free slots only after this has run.
    ''' </summary>
    Public Sub InitTeki1_1_V8_1_Val0_0_0()
        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 35
                'Move
                ch_Teki1_1_V8_1_Val0_0_0_x(i, j) = m_Screen_Width + 2550
                ch_Teki1_1_V8_1_Val0_0_0_y(i, j) = (m_Screen_Height - 10) / 2
                ch_Teki1_1_V8_1_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_V8_1_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_V8_1_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_V8_1_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_V8_1_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_V8_1_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_V8_1_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V8_1_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V8_1_Val0_0_0_active(i, j) = 0
            Next
            ch_Teki1_1_V8_1_Val0_0_0_cnt(i) = 0
        Next
    End Sub

    Public Sub PutTeki1_1_V8_1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' A slot that is still active is left untouched, so calling Put on a live bullet does
        ' nothing and its volley goes out one bullet short.
        If ch_Teki1_1_V8_1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' Only emitters 56, 26 and 27 get a fresh start point. Any other emitter keeps the
            ' slot's last x and y, and the aim below is then computed from that point.
            If Kazu0 = 56 Then
                'Move
                ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
                ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10
            End If
            If Kazu0 = 26 Or Kazu0 = 27 Then
                'Move
                ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
                ' Emitters 26 and 27 launch 80 lower than emitter 56 relative to their own Px and
                ' Py.
                ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 80
            End If

            ' Slots 0 to 35 move up to 15 per tick on each axis, scaled by cos and sin of dr in
            ' Move.
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ch_Teki1_1_V8_1_Val0_0_0_dx(Kazu0, Kazu1) = 15
                ch_Teki1_1_V8_1_Val0_0_0_dy(Kazu0, Kazu1) = 15
            End If
            ' Atan2 of the bullet centre minus the player point (Px+30, Py+30) points from the
            ' player to the bullet, and adding PI turns it toward the player. Each group adds 20
            ' degrees per slot and subtracts half its span to centre the fan. Slots 0 to 7 span 0
            ' to 140 degrees, and 1.2217 rad is 70 degrees, giving offsets from -70 to +70 degrees
            ' around the aim line.
            If Kazu1 >= 0 And Kazu1 <= 7 Then ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 0) * Math.PI / 180 - 1.2217304763960306 + Math.PI + Math.Atan2((ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30)) 'Arai
            ' Slots 8 to 14 are seven slots spanning 120 degrees, and 1.0472 rad (60 degrees)
            ' centres them from -60 to +60. Each later group has one slot fewer and 10 degrees
            ' less subtracted.
            If Kazu1 >= 8 And Kazu1 <= 14 Then ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 8) * Math.PI / 180 - 1.0471975511965976 + Math.PI + Math.Atan2((ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30)) 'Arai
            If Kazu1 >= 15 And Kazu1 <= 20 Then ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 15) * Math.PI / 180 - 0.8726646259971648 + Math.PI + Math.Atan2((ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30)) 'Arai
            If Kazu1 >= 21 And Kazu1 <= 25 Then ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 21) * Math.PI / 180 - 0.6981317007977318 + Math.PI + Math.Atan2((ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30)) 'Arai
            If Kazu1 >= 26 And Kazu1 <= 29 Then ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 26) * Math.PI / 180 - 0.5235987755982988 + Math.PI + Math.Atan2((ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30)) 'Arai
            If Kazu1 >= 30 And Kazu1 <= 32 Then ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 30) * Math.PI / 180 - 0.3490658503988659 + Math.PI + Math.Atan2((ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30)) 'Arai
            If Kazu1 >= 33 And Kazu1 <= 34 Then ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 33) * Math.PI / 180 - 0.17453292519943295 + Math.PI + Math.Atan2((ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30)) 'Arai
            ' Slot 35 stands alone with no offset and flies straight at the player. Any Kazu1
            ' above 35 would also fall into this branch.
            If Kazu1 >= 35 Then ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 35) * Math.PI / 180 - 0 + Math.PI + Math.Atan2((ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30)) 'Arai
            ' drt restarts at 0, so the steering window in Move counts from this launch. stf is
            ' set to 1 and the hit fields are cleared.
            ch_Teki1_1_V8_1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V8_1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V8_1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V8_1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V8_1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V8_1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Acts only for emitters 26 and 27 while m_Back_No is at least 1. From count 10 to 80, every
    ''' 10 calls release the next group: 8, 7, 6, 5, 4, 3, 2 and then 1 slot. The 36 slots therefore
    ''' go out as narrowing fans, each aimed at where the player is at its own launch.
    ''' </summary>
    Public Sub SetTeki1_1_V8_1_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No >= 1 And (Kazu0 = 26 Or Kazu0 = 27) Then
            ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) += 1
            If m_Back_No >= 1 And ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) = 10 Then
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 0)
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 1)
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 2)
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 3)
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 4)
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 5)
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 6)
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 7)
            End If
            If m_Back_No >= 1 And ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) = 20 Then
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 8)
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 9)
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 10)
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 11)
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 12)
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 13)
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 14)
            End If
            If m_Back_No >= 1 And ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) = 30 Then
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 15)
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 16)
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 17)
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 18)
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 19)
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 20)
            End If
            If m_Back_No >= 1 And ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) = 40 Then
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 21)
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 22)
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 23)
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 24)
                Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 25)
            End If
            If m_Back_No >= 1 Then
                If ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) = 50 Then
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 26)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 27)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 28)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 29)
                End If
                If ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) = 60 Then
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 30)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 31)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 32)
                End If
                If ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) = 70 Then
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 33)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 34)
                End If
                If ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) = 80 Then Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 35)
            End If
            'mu mu mu mu mu
            If Kazu0 = 54 Or Kazu0 = 55 Then
                ' Both branches wrap at 300, so the eight-group sequence restarts every 300 calls.
                If ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) >= 300 Then ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) = 0
            Else
                'furee
                If ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) >= 300 Then ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike MoveTeki1_1_V8_Val0_0_0, this loop covers emitters from 0.
    ''' </summary>
    Public Sub MoveTeki1_1_V8_1_Val0_0_0()
        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 35
                If ch_Teki1_1_V8_1_Val0_0_0_active(i, j) = 1 Then
                    ' Applies only to emitter 56 while m_Back_No is 300. drt counts the Move calls
                    ' since launch.
                    If m_Back_No = 300 And i = 56 Then
                        ch_Teki1_1_V8_1_Val0_0_0_drt(i, j) += 1
                        ' On calls 41 to 70 after launch, the heading is recomputed every tick
                        ' toward (Px+25, Py+30). The bullet tracks the player for 30 ticks and
                        ' afterwards flies straight on its last heading.
                        If ch_Teki1_1_V8_1_Val0_0_0_drt(i, j) >= 41 And ch_Teki1_1_V8_1_Val0_0_0_drt(i, j) <= 70 Then ch_Teki1_1_V8_1_Val0_0_0_dr(i, j) = Math.PI + Math.Atan2(ch_Teki1_1_V8_1_Val0_0_0_y(i, j) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V8_1_Val0_0_0_x(i, j) + 5 - (ch_Jiki1_1_Px + 25))
                        ' Once drt reaches 71 it is held at 72 (it climbs
                        ' to 73 and is set back). The 41-70 window never opens again, so each
                        ' bullet turns only once in its flight.
                        If ch_Teki1_1_V8_1_Val0_0_0_drt(i, j) >= 71 Then ch_Teki1_1_V8_1_Val0_0_0_drt(i, j) = 72
                    End If
                    'Move
                    ch_Teki1_1_V8_1_Val0_0_0_x(i, j) += CInt(ch_Teki1_1_V8_1_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V8_1_Val0_0_0_dr(i, j)))
                    ' Stepping and CInt rounding match the V8 family. At speed 15, a slot with dr
                    ' = 0 gains 15 in x per tick.
                    ch_Teki1_1_V8_1_Val0_0_0_y(i, j) += CInt(ch_Teki1_1_V8_1_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V8_1_Val0_0_0_dr(i, j)))
                    ' A slot 60 or more past any edge goes to the rest point with active cleared,
                    ' which lets Put refill it.
                    If ch_Teki1_1_V8_1_Val0_0_0_x(i, j) <= -60 Or ch_Teki1_1_V8_1_Val0_0_0_x(i, j) >= m_Screen_Width + 60 Or ch_Teki1_1_V8_1_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_V8_1_Val0_0_0_y(i, j) >= m_Screen_Height + 60 Then
                        ch_Teki1_1_V8_1_Val0_0_0_x(i, j) = m_Screen_Width + 2550
                        ch_Teki1_1_V8_1_Val0_0_0_y(i, j) = (m_Screen_Height - 10) / 2
                        ch_Teki1_1_V8_1_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_V8_1_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_V8_1_Val0_0_0_active(i, j) = 0
                    End If
                    'Jiki
                    If ch_Teki1_1_V8_1_Val0_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            'bonbon
                            If ch_Teki1_1_V8_1_Val0_0_0_x(i, j) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V8_1_Val0_0_0_x(i, j) + 5 <= ch_Jiki1_1_Px + 30 Then
                                ' Uses the same point and box as the V8 family: (x+5, y+5) against
                                ' Px+20 to Px+30 and Py+30 to Py+70.
                                If ch_Teki1_1_V8_1_Val0_0_0_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V8_1_Val0_0_0_y(i, j) + 5 <= ch_Jiki1_1_Py + 70 Then ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Gives this family the same reset as the V8_1 Init: 36 parked, zeroed slots per emitter and a
    ''' counter of 0.
    ''' </summary>
    Public Sub InitTeki1_1_V18_En_Val0_0_0()
        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 35
                'Move
                ch_Teki1_1_V18_En_Val0_0_0_x(i, j) = m_Screen_Width + 2550
                ch_Teki1_1_V18_En_Val0_0_0_y(i, j) = (m_Screen_Height - 10) / 2
                ch_Teki1_1_V18_En_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_V18_En_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_V18_En_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_V18_En_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_V18_En_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_V18_En_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_V18_En_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V18_En_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V18_En_Val0_0_0_active(i, j) = 0
            Next
            ch_Teki1_1_V18_En_Val0_0_0_cnt(i) = 0
        Next
    End Sub

    Public Sub PutTeki1_1_V18_En_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' As in V8_1, only an inactive slot is filled. Here, though, every emitter gets a fresh
        ' start point at Px+10, Py+10.
        If ch_Teki1_1_V18_En_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            'Move
            ch_Teki1_1_V18_En_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
            ch_Teki1_1_V18_En_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10
            ' These bullets move up to 10 per tick, slower than the V8_1 fans at 15.
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ch_Teki1_1_V18_En_Val0_0_0_dx(Kazu0, Kazu1) = 10
                ch_Teki1_1_V18_En_Val0_0_0_dy(Kazu0, Kazu1) = 10
            End If
            ' Slots 0 to 17 form a full ring: 18 slots at 20 degree steps cover 360 degrees. Slot
            ' 0 is aimed at the player through Atan2 plus PI. Slot 9 lies 180 degrees from the aim
            ' and so flies directly away.
            If Kazu1 >= 0 And Kazu1 <= 17 Then ch_Teki1_1_V18_En_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 0) * Math.PI / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V18_En_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_En_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30)) 'Arai
            ' Slots 18 to 35 repeat the same ring. It is aimed from the emitter and player
            ' positions at the time of this later call.
            If Kazu1 >= 18 And Kazu1 <= 35 Then ch_Teki1_1_V18_En_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 18) * Math.PI / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V18_En_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_En_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30)) 'Arai
            ch_Teki1_1_V18_En_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_En_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_En_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_En_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_En_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_En_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Runs only while m_Back_No is 1, with count 10 firing the first ring and count 20 the second.
    ''' Emitters other than 54 and 55 are set to 2090 once they reach 2080. The next call makes
    ''' 2091, which is set back to 2090, so the counter never again equals 10 or 20 and the rings
    ''' fire only once.
    ''' </summary>
    Public Sub SetTeki1_1_V18_En_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No = 1 Then
            ch_Teki1_1_V18_En_Val0_0_0_cnt(Kazu0) += 1
            If ch_Teki1_1_V18_En_Val0_0_0_cnt(Kazu0) = 10 Then
                For i As Integer = 0 To 17
                    Call PutTeki1_1_V18_En_Val0_0_0(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V18_En_Val0_0_0_cnt(Kazu0) = 20 Then
                For i As Integer = 18 To 35
                    Call PutTeki1_1_V18_En_Val0_0_0(Kazu0, i)
                Next
            End If
            'mu mu mu mu mu
            If Kazu0 = 54 Or Kazu0 = 55 Then
                ' Emitters 54 and 55 wrap to 0 at 2080, so both rings repeat every 2080 calls.
                If ch_Teki1_1_V18_En_Val0_0_0_cnt(Kazu0) >= 2080 Then ch_Teki1_1_V18_En_Val0_0_0_cnt(Kazu0) = 0
            Else
                'furee
                If ch_Teki1_1_V18_En_Val0_0_0_cnt(Kazu0) >= 2080 Then ch_Teki1_1_V18_En_Val0_0_0_cnt(Kazu0) = 2090
            End If
        End If
    End Sub

End Class
