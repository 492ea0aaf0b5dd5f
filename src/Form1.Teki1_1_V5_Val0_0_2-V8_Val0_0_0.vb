' Keeps pools of moving points in class-level arrays indexed by (shooter, slot), with one launch
' counter per shooter. A Set method is called with a shooter index and raises that shooter's
' counter, and at fixed counts it asks the matching Put method to launch a batch of slots. Put
' takes an idle slot and places it just below the shooter's ch_Teki1_1_Px/Py position. It gives
' the slot a speed and a direction aimed at the ch_Jiki1_1 point plus a fan offset, then marks it
' active. Move advances every active slot along its direction, parks and idles slots that go 60
' pixels past the screen edge, and sets ch_Jiki1_1_BonBon to 1 when a slot overlaps the ch_Jiki1_1
' box. Init returns all slots and counters to that parked, idle state.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form



''' <summary>
''' Raises shooter Kazu0's counter once per call, only while m_Back_No is 4 or 5, and hands out
''' slots 0 to 49 in ten batches of five, one batch at each count 10, 20, ..., 100. For example,
''' count 30 launches slots 10 to 14. Nothing is launched between counts 100 and 2080.
''' </summary>
Public Sub SetTeki1_1_V5_Val0_0_2(ByVal Kazu0 As Integer)
    '//** 移項 **
    If m_Back_No = 4 Or m_Back_No = 5 Then
        '---設定----------------------------------------------------------------------------------
        ch_Teki1_1_V5_Val0_0_2_cnt(Kazu0) += 1
        ' Each test reads the counter just after the increment, so a batch fires once each time
        ' the counter passes through that value.
        If ch_Teki1_1_V5_Val0_0_2_cnt(Kazu0) = 10 Then
            PutTeki1_1_V5_Val0_0_2(Kazu0, 0)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 1)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 2)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 3)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 4)
        End If
        If ch_Teki1_1_V5_Val0_0_2_cnt(Kazu0) = 20 Then
            PutTeki1_1_V5_Val0_0_2(Kazu0, 5)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 6)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 7)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 8)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 9)
        End If
        If ch_Teki1_1_V5_Val0_0_2_cnt(Kazu0) = 30 Then
            PutTeki1_1_V5_Val0_0_2(Kazu0, 10)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 11)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 12)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 13)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 14)
        End If
        If ch_Teki1_1_V5_Val0_0_2_cnt(Kazu0) = 40 Then
            PutTeki1_1_V5_Val0_0_2(Kazu0, 15)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 16)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 17)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 18)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 19)
        End If
        If ch_Teki1_1_V5_Val0_0_2_cnt(Kazu0) = 50 Then
            PutTeki1_1_V5_Val0_0_2(Kazu0, 20)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 21)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 22)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 23)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 24)
        End If
        If ch_Teki1_1_V5_Val0_0_2_cnt(Kazu0) = 60 Then
            PutTeki1_1_V5_Val0_0_2(Kazu0, 25)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 26)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 27)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 28)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 29)
        End If
        If ch_Teki1_1_V5_Val0_0_2_cnt(Kazu0) = 70 Then
            PutTeki1_1_V5_Val0_0_2(Kazu0, 30)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 31)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 32)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 33)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 34)
        End If
        If ch_Teki1_1_V5_Val0_0_2_cnt(Kazu0) = 80 Then
            PutTeki1_1_V5_Val0_0_2(Kazu0, 35)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 36)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 37)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 38)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 39)
        End If
        If ch_Teki1_1_V5_Val0_0_2_cnt(Kazu0) = 90 Then
            PutTeki1_1_V5_Val0_0_2(Kazu0, 40)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 41)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 42)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 43)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 44)
        End If
        If ch_Teki1_1_V5_Val0_0_2_cnt(Kazu0) = 100 Then
            PutTeki1_1_V5_Val0_0_2(Kazu0, 45)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 46)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 47)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 48)
            PutTeki1_1_V5_Val0_0_2(Kazu0, 49)
        End If

        '-----------------------------
        If Kazu0 = 54 Or Kazu0 = 55 Then
            ' For shooters 54 and 55 the counter wraps to 0 at 2080, so the next call makes it 1
            ' and the ten batches repeat every 2080 calls.
            If ch_Teki1_1_V5_Val0_0_2_cnt(Kazu0) >= 2080 Then ch_Teki1_1_V5_Val0_0_2_cnt(Kazu0) = 0
            '--------------
        Else
            ' Other shooters are held at 2090: each later call raises it to 2091, which is still
            ' at least 2080 and is put back to 2090, so the counter never again equals 10 to 100
            ' and no further batches are released.
            If ch_Teki1_1_V5_Val0_0_2_cnt(Kazu0) >= 2080 Then
                ch_Teki1_1_V5_Val0_0_2_cnt(Kazu0) = 2090 '発生やめ
            End If
        End If
    End If
End Sub

''' <summary>
''' Steps every active slot (0 to 49) of every shooter once. The step is CInt(dx*Cos(dr)) in x and
''' CInt(dy*Sin(dr)) in y, each rounded to the nearest integer with halves to even. With dx = dy =
''' 14 and dr = 40 degrees in radians, the slot moves CInt(10.72) = 11 in x and CInt(9.0) = 9 in y.
''' </summary>
Public Sub MoveTeki1_1_V5_Val0_0_2()
    Dim t1 As Integer
    Dim t2 As Integer
    For t1 = 0 To ch_Teki1_1_MAX
        For t2 = 0 To 49
            If ch_Teki1_1_V5_Val0_0_2_active(t1, t2) = 1 Then
                '---------------------------------------------------------------
                ch_Teki1_1_V5_Val0_0_2_x(t1, t2) += CInt(ch_Teki1_1_V5_Val0_0_2_dx(t1, t2) * System.Math.Cos(ch_Teki1_1_V5_Val0_0_2_dr(t1, t2)))
                ' dr is not changed here, so a slot keeps the direction it was launched with and
                ' travels in a straight line at a fixed rounded step.
                ch_Teki1_1_V5_Val0_0_2_y(t1, t2) += CInt(ch_Teki1_1_V5_Val0_0_2_dy(t1, t2) * System.Math.Sin(ch_Teki1_1_V5_Val0_0_2_dr(t1, t2)))
                '------------------------------------------------------------------
                If ch_Teki1_1_V5_Val0_0_2_x(t1, t2) <= -60 Or ch_Teki1_1_V5_Val0_0_2_x(t1, t2) >= m_Screen_Width + 60 Or ch_Teki1_1_V5_Val0_0_2_y(t1, t2) <= -60 Or ch_Teki1_1_V5_Val0_0_2_y(t1, t2) >= m_Screen_Height + 60 Then
                    '----------------------------------------------------------------------------------------
                    ch_Teki1_1_V5_Val0_0_2_x(t1, t2) = m_Screen_Width + 2550 '（^^ゞ(右下画面外待機)
                    ' (m_Screen_Height - 10) / 2 is a Double and is rounded to the nearest integer on
                    ' assignment, with halves going to even. The parked x of m_Screen_Width + 2550 lies far
                    ' beyond the right-hand exit margin.
                    ch_Teki1_1_V5_Val0_0_2_y(t1, t2) = (m_Screen_Height - 10) / 2
                    '----
                    ch_Teki1_1_V5_Val0_0_2_dx(t1, t2) = 0 '0にすることが大事!
                    ' The slot is parked and idled on the same call that takes it past the margin,
                    ' which frees it for reuse: PutTeki1_1_V6_Val0_0_0 and PutTeki1_1_V8_Val0_0_0
                    ' only refill a slot whose active flag is 0.
                    ch_Teki1_1_V5_Val0_0_2_dy(t1, t2) = 0 '0にすることが大事!
                    '----
                    ch_Teki1_1_V5_Val0_0_2_active(t1, t2) = 0 '●ココでゼッタイに画面表示を0にする!
                End If
                '-----------------------------------------------------------------------------
                'キャラ[自機]との当たり判定
                '-----------------------------------------------------------------------------
                If ch_Teki1_1_V5_Val0_0_2_x(t1, t2) > 0 Then
                    ' The hit test runs when ch_Jiki1_1_Active is 1 or ch_Jiki1_1_BonBon is still
                    ' 0.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The slot's point (x+5, y+5) must lie in the box Px+20..Px+50 by
                        ' Py+30..Py+70, bounds included. With Px = 100 and Py = 200, a hit needs x
                        ' from 115 to 145 and y from 225 to 265.
                        If ch_Teki1_1_V5_Val0_0_2_x(t1, t2) + 5 >= ch_Jiki1_1_Px + 20 And _
                           ch_Teki1_1_V5_Val0_0_2_x(t1, t2) + 5 <= ch_Jiki1_1_Px + 50 Then
                            If ch_Teki1_1_V5_Val0_0_2_y(t1, t2) + 5 >= ch_Jiki1_1_Py + 30 And _
                               ch_Teki1_1_V5_Val0_0_2_y(t1, t2) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ' Only the flag is set; the slot stays active and keeps moving,
                                ' and nothing in this method clears the flag again.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next t2
    Next t1
End Sub
''' <summary>
''' Parks all 36 slots (0 to 35) of every shooter at the same off-screen point Move uses, and clears
''' speed, angle and the other per-slot fields. It marks every slot idle and zeroes each shooter's
''' launch counter, so the next SetTeki1_1_V6_Val0_0_0 call starts counting at 1.
''' </summary>
Public Sub InitTeki1_1_V6_Val0_0_0()
    Dim t1 As Integer
    Dim t2 As Integer
    For t1 = 0 To ch_Teki1_1_MAX
        For t2 = 0 To 35
            ch_Teki1_1_V6_Val0_0_0_x(t1, t2) = m_Screen_Width + 2550 '（^^ゞ(右下画面外待機)
            ch_Teki1_1_V6_Val0_0_0_y(t1, t2) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_V6_Val0_0_0_dx(t1, t2) = 0 '0にすることが大事!
            ch_Teki1_1_V6_Val0_0_0_dy(t1, t2) = 0 '0にすることが大事!
            ch_Teki1_1_V6_Val0_0_0_dr(t1, t2) = 0.0 '0にすることが大事!
            ch_Teki1_1_V6_Val0_0_0_drt(t1, t2) = 0
            ch_Teki1_1_V6_Val0_0_0_acnt(t1, t2) = 0
            ch_Teki1_1_V6_Val0_0_0_stf(t1, t2) = 0
            ch_Teki1_1_V6_Val0_0_0_bonbon(t1, t2) = 0
            ch_Teki1_1_V6_Val0_0_0_bonbon_cnt(t1, t2) = 0 '動作カウンタ
            ch_Teki1_1_V6_Val0_0_0_active(t1, t2) = 0 '●ココでゼッタイに画面表示を0にする!
        Next t2
        ch_Teki1_1_V6_Val0_0_0_cnt(t1) = 0
    Next t1
End Sub
''' <summary>
''' Launches slot Kazu1 of shooter Kazu0, but only for shooters 9 and 13 when m_Back_No is 1, or
''' shooters 7 to 56 when m_Back_No is 2. Any other call changes nothing.
''' </summary>
Public Sub PutTeki1_1_V6_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
    If (m_Back_No = 1 And (Kazu0 = 9 Or Kazu0 = 13)) Or (m_Back_No = 2 And (Kazu0 >= 7 And Kazu0 <= 56)) Then
        ' A slot still in flight is left alone, so a batch that comes round while earlier slots
        ' are on screen launches only the idle ones.
        If ch_Teki1_1_V6_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' The start point is 10 right of and 60 below the shooter position. It must be written
            ' before the angle below, which is measured from this new point.
            ch_Teki1_1_V6_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
            ch_Teki1_1_V6_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 50
            '-------------------------------------------------------------------------
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ch_Teki1_1_V6_Val0_0_0_dx(Kazu0, Kazu1) = 14
                ch_Teki1_1_V6_Val0_0_0_dy(Kazu0, Kazu1) = 14
            End If
            ' Slots come in six groups of six. Within a group, k = Kazu1 minus the group start
            ' gives an offset of 20k - 50 degrees, that is -50, -30, -10, 10, 30, 50 around the
            ' aim. Atan2 of (slot point minus (Px+25, Py+30)) points from that point to the slot,
            ' and adding (2π)*2/4 = π turns it to point from the slot toward it. Example: slot
            ' point (105, 105) and target (105, 205) give Atan2(-100, 0) = -π/2, plus π is π/2, so
            ' k = 0 gets 40 degrees.
            If Kazu1 >= 0 And Kazu1 <= 5 Then ch_Teki1_1_V6_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 0) * Math.PI / _
            180.0 - (50 * Math.PI / 180.0) + (Math.PI * 2.0) * 2 / 4.0 + System.Math.Atan2(((ch_Teki1_1_V6_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30)), ((ch_Teki1_1_V6_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
            If Kazu1 >= 6 And Kazu1 <= 11 Then ch_Teki1_1_V6_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 6) * Math.PI / _
            180.0 - (50 * Math.PI / 180.0) + (Math.PI * 2.0) * 2 / 4.0 + System.Math.Atan2(((ch_Teki1_1_V6_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30)), ((ch_Teki1_1_V6_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
            If Kazu1 >= 12 And Kazu1 <= 17 Then ch_Teki1_1_V6_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 12) * Math.PI / _
            180.0 - (50 * Math.PI / 180.0) + (Math.PI * 2.0) * 2 / 4.0 + System.Math.Atan2(((ch_Teki1_1_V6_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30)), ((ch_Teki1_1_V6_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
            If Kazu1 >= 18 And Kazu1 <= 23 Then ch_Teki1_1_V6_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 18) * Math.PI / _
            180.0 - (50 * Math.PI / 180.0) + (Math.PI * 2.0) * 2 / 4.0 + System.Math.Atan2(((ch_Teki1_1_V6_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30)), ((ch_Teki1_1_V6_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
            If Kazu1 >= 24 And Kazu1 <= 29 Then ch_Teki1_1_V6_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 24) * Math.PI / _
            180.0 - (50 * Math.PI / 180.0) + (Math.PI * 2.0) * 2 / 4.0 + System.Math.Atan2(((ch_Teki1_1_V6_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30)), ((ch_Teki1_1_V6_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
            If Kazu1 >= 30 And Kazu1 <= 35 Then ch_Teki1_1_V6_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 30) * Math.PI / _
            180.0 - (50 * Math.PI / 180.0) + (Math.PI * 2.0) * 2 / 4.0 + System.Math.Atan2(((ch_Teki1_1_V6_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30)), ((ch_Teki1_1_V6_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
            '-------------------------------------------------------------------------
            ch_Teki1_1_V6_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V6_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V6_Val0_0_0_stf(Kazu0, Kazu1) = 1 '出現モード=1( [フレーム数][番号] )
            ch_Teki1_1_V6_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V6_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V6_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End If
End Sub
''' <summary>
''' Runs only while m_Back_No is 1 or 2 and releases the six groups at counts 5, 10, 20, 25, 35 and
''' 40: slots 0-5 at count 5, 6-11 at count 10, and so on up to 30-35 at count 40.
''' PutTeki1_1_V6_Val0_0_0 then filters shooters further by m_Back_No.
''' </summary>
Public Sub SetTeki1_1_V6_Val0_0_0(ByVal Kazu0 As Integer)
    '//** 移項 **
    If m_Back_No = 1 Or m_Back_No = 2 Then
        '---設定----------------------------------------------------------------------------------
        ch_Teki1_1_V6_Val0_0_0_cnt(Kazu0) += 1
        If ch_Teki1_1_V6_Val0_0_0_cnt(Kazu0) = 5 Then
            PutTeki1_1_V6_Val0_0_0(Kazu0, 0)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 1)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 2)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 3)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 4)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 5)
        End If
        If ch_Teki1_1_V6_Val0_0_0_cnt(Kazu0) = 10 Then
            PutTeki1_1_V6_Val0_0_0(Kazu0, 6)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 7)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 8)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 9)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 10)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 11)
        End If
        If ch_Teki1_1_V6_Val0_0_0_cnt(Kazu0) = 20 Then
            PutTeki1_1_V6_Val0_0_0(Kazu0, 12)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 13)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 14)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 15)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 16)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 17)
        End If
        If ch_Teki1_1_V6_Val0_0_0_cnt(Kazu0) = 25 Then
            PutTeki1_1_V6_Val0_0_0(Kazu0, 18)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 19)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 20)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 21)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 22)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 23)
        End If
        If ch_Teki1_1_V6_Val0_0_0_cnt(Kazu0) = 35 Then
            PutTeki1_1_V6_Val0_0_0(Kazu0, 24)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 25)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 26)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 27)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 28)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 29)
        End If
        If ch_Teki1_1_V6_Val0_0_0_cnt(Kazu0) = 40 Then
            PutTeki1_1_V6_Val0_0_0(Kazu0, 30)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 31)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 32)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 33)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 34)
            PutTeki1_1_V6_Val0_0_0(Kazu0, 35)
        End If
        '-----------------------------
        If Kazu0 = 54 Or Kazu0 = 55 Then
            ' Both branches wrap at 300, so every shooter repeats the six fans every 300 calls.
            ' The counter reaches 300, is set back to 0, and the following call makes it 1.
            If ch_Teki1_1_V6_Val0_0_0_cnt(Kazu0) >= 300 Then ch_Teki1_1_V6_Val0_0_0_cnt(Kazu0) = 0
            '--------------
        Else
            If ch_Teki1_1_V6_Val0_0_0_cnt(Kazu0) >= 300 Then
                ch_Teki1_1_V6_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End If
End Sub
''' <summary>
''' Same stepping, screen-exit parking and hit test as MoveTeki1_1_V5_Val0_0_2, over slots 0 to 35.
''' </summary>
Public Sub MoveTeki1_1_V6_Val0_0_0()
    Dim t1 As Integer
    Dim t2 As Integer
    For t1 = 0 To ch_Teki1_1_MAX
        For t2 = 0 To 35
            If ch_Teki1_1_V6_Val0_0_0_active(t1, t2) = 1 Then
                '---------------------------------------------------------------
                ch_Teki1_1_V6_Val0_0_0_x(t1, t2) += CInt(ch_Teki1_1_V6_Val0_0_0_dx(t1, t2) * System.Math.Cos(ch_Teki1_1_V6_Val0_0_0_dr(t1, t2)))
                ch_Teki1_1_V6_Val0_0_0_y(t1, t2) += CInt(ch_Teki1_1_V6_Val0_0_0_dy(t1, t2) * System.Math.Sin(ch_Teki1_1_V6_Val0_0_0_dr(t1, t2)))
                '------------------------------------------------------------------
                If ch_Teki1_1_V6_Val0_0_0_x(t1, t2) <= -60 Or ch_Teki1_1_V6_Val0_0_0_x(t1, t2) >= m_Screen_Width + 60 Or ch_Teki1_1_V6_Val0_0_0_y(t1, t2) <= -60 Or ch_Teki1_1_V6_Val0_0_0_y(t1, t2) >= m_Screen_Height + 60 Then
                    '----------------------------------------------------------------------------------------
                    ch_Teki1_1_V6_Val0_0_0_x(t1, t2) = m_Screen_Width + 2550 '（^^ゞ(右下画面外待機)
                    ch_Teki1_1_V6_Val0_0_0_y(t1, t2) = (m_Screen_Height - 10) / 2
                    '----
                    ch_Teki1_1_V6_Val0_0_0_dx(t1, t2) = 0 '0にすることが大事!
                    ch_Teki1_1_V6_Val0_0_0_dy(t1, t2) = 0 '0にすることが大事!
                    '----
                    ch_Teki1_1_V6_Val0_0_0_active(t1, t2) = 0 '●ココでゼッタイに画面表示を0にする!
                End If
                '-----------------------------------------------------------------------------
                'キャラ[自機]との当たり判定
                '-----------------------------------------------------------------------------
                If ch_Teki1_1_V6_Val0_0_0_x(t1, t2) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The box is narrower in x than in MoveTeki1_1_V5_Val0_0_2: x+5 must be
                        ' from Px+20 to Px+30, 10 wide instead of 30, while y keeps Py+30 to
                        ' Py+70. With Px = 100, a hit needs x from 115 to 125.
                        If ch_Teki1_1_V6_Val0_0_0_x(t1, t2) + 5 >= ch_Jiki1_1_Px + 20 And _
                           ch_Teki1_1_V6_Val0_0_0_x(t1, t2) + 5 <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_V6_Val0_0_0_y(t1, t2) + 5 >= ch_Jiki1_1_Py + 30 And _
                               ch_Teki1_1_V6_Val0_0_0_y(t1, t2) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next t2
    Next t1
End Sub
''' <summary>
''' Same reset as InitTeki1_1_V6_Val0_0_0, except that the slot range runs up to
''' ch_Teki1_1_V8_Val0_0_0_MAX instead of 35.
''' </summary>
Public Sub InitTeki1_1_V8_Val0_0_0()
    Dim t1 As Integer
    Dim t2 As Integer
    For t1 = 0 To ch_Teki1_1_MAX
        For t2 = 0 To ch_Teki1_1_V8_Val0_0_0_MAX
            ch_Teki1_1_V8_Val0_0_0_x(t1, t2) = m_Screen_Width + 2550 '（^^ゞ(右下画面外待機)
            ch_Teki1_1_V8_Val0_0_0_y(t1, t2) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_V8_Val0_0_0_dx(t1, t2) = 0 '0にすることが大事!
            ch_Teki1_1_V8_Val0_0_0_dy(t1, t2) = 0 '0にすることが大事!
            ch_Teki1_1_V8_Val0_0_0_dr(t1, t2) = 0.0 '0にすることが大事!
            ch_Teki1_1_V8_Val0_0_0_drt(t1, t2) = 0
            ch_Teki1_1_V8_Val0_0_0_acnt(t1, t2) = 0
            ch_Teki1_1_V8_Val0_0_0_stf(t1, t2) = 0
            ch_Teki1_1_V8_Val0_0_0_bonbon(t1, t2) = 0
            ch_Teki1_1_V8_Val0_0_0_bonbon_cnt(t1, t2) = 0 '動作カウンタ
            ch_Teki1_1_V8_Val0_0_0_active(t1, t2) = 0 '●ココでゼッタイに画面表示を0にする!
        Next t2
        ch_Teki1_1_V8_Val0_0_0_cnt(t1) = 0
    Next t1
End Sub
Public Sub PutTeki1_1_V8_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
    ' Only shooters 10 and 14 launch, and there is no m_Back_No test. The start point is 10 right
    ' of and 75 below the shooter position, and both speeds are 15.
    If Kazu0 = 10 Or Kazu0 = 14 Then
        If ch_Teki1_1_V8_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ch_Teki1_1_V8_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
            ch_Teki1_1_V8_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 65
            '-------------------------------------------------------------------------
            If Kazu1 >= 0 And Kazu1 <= ch_Teki1_1_V8_Val0_0_0_MAX Then
                ch_Teki1_1_V8_Val0_0_0_dx(Kazu0, Kazu1) = 15
                ch_Teki1_1_V8_Val0_0_0_dy(Kazu0, Kazu1) = 15
            End If
            ' Groups are eight wide, with offsets of 20k - 70 degrees: -70, -50, -30, -10, 10, 30,
            ' 50, 70. This makes an eight-way fan symmetric about the aim, which is computed as in
            ' PutTeki1_1_V6_Val0_0_0. For example, k = 3 gives -10 degrees.
            If Kazu1 >= 0 And Kazu1 <= 7 Then ch_Teki1_1_V8_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 0) * Math.PI / _
            180.0 - (70 * Math.PI / 180.0) + (Math.PI * 2.0) * 2 / 4.0 + System.Math.Atan2(((ch_Teki1_1_V8_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30)), ((ch_Teki1_1_V8_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
            If Kazu1 >= 8 And Kazu1 <= 15 Then ch_Teki1_1_V8_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 8) * Math.PI / _
            180.0 - (70 * Math.PI / 180.0) + (Math.PI * 2.0) * 2 / 4.0 + System.Math.Atan2(((ch_Teki1_1_V8_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30)), ((ch_Teki1_1_V8_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
            If Kazu1 >= 16 And Kazu1 <= 23 Then ch_Teki1_1_V8_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 16) * Math.PI / _
            180.0 - (70 * Math.PI / 180.0) + (Math.PI * 2.0) * 2 / 4.0 + System.Math.Atan2(((ch_Teki1_1_V8_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30)), ((ch_Teki1_1_V8_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
            If Kazu1 >= 24 And Kazu1 <= 31 Then ch_Teki1_1_V8_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 24) * Math.PI / _
            180.0 - (70 * Math.PI / 180.0) + (Math.PI * 2.0) * 2 / 4.0 + System.Math.Atan2(((ch_Teki1_1_V8_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30)), ((ch_Teki1_1_V8_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
            If Kazu1 >= 32 And Kazu1 <= 39 Then ch_Teki1_1_V8_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 32) * Math.PI / _
            180.0 - (70 * Math.PI / 180.0) + (Math.PI * 2.0) * 2 / 4.0 + System.Math.Atan2(((ch_Teki1_1_V8_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30)), ((ch_Teki1_1_V8_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
            ' The last group runs from slot 40 up to ch_Teki1_1_V8_Val0_0_0_MAX, and its offsets
            ' rise by 20 degrees per index from -70 at slot 40.
            If Kazu1 >= 40 And Kazu1 <= ch_Teki1_1_V8_Val0_0_0_MAX Then ch_Teki1_1_V8_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 40) * Math.PI / _
            180.0 - (70 * Math.PI / 180.0) + (Math.PI * 2.0) * 2 / 4.0 + System.Math.Atan2(((ch_Teki1_1_V8_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30)), ((ch_Teki1_1_V8_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
            '-------------------------------------------------------------------------
            ch_Teki1_1_V8_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V8_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V8_Val0_0_0_stf(Kazu0, Kazu1) = 1 '出現モード=1( [フレーム数][番号] )
            ch_Teki1_1_V8_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V8_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V8_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End If
End Sub
End Class
