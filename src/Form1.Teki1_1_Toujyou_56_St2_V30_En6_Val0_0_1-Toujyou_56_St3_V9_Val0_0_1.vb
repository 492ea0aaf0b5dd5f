' Drives several pools of enemy objects, each kept as parallel per-slot arrays on the form:
' position, per-axis speed, heading in radians, counters and an active flag. Init routines park
' every slot far to the right of the screen, clear its state and reset the pool's counter. Set
' routines raise a call counter while m_Back_No matches their scene and, at fixed counter values,
' call Put routines that fill inactive slots with a spawn point taken from
' ch_Teki1_1_Toujyou_Px/Py, a speed and a heading. Move routines step each active slot along its
' heading, park and deactivate it once it is 60 pixels past any screen edge, and set
' ch_Jiki1_1_BonBon to 1 when its point lands in a box around ch_Jiki1_1_Px/Py.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Call counter for the St2_V40 pattern. SetTeki1_1_Toujyou_56_St2_V40_Val0_0_0 adds 1 per call
	''' while m_Back_No = 2 and resets it after it reaches 200. Put_Ptn compares it with 5 + 5 *
	''' slot to time spawns in both the _0 and _1 pools.
	''' </summary>
	Public ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_cnt As Integer
	''' <summary>
	''' Reset to 0 by InitTeki1_1_Toujyou_56_St2_V40_Val0_0_1. Spawns in the _1 pool are timed by
	''' the _0 counter above, through Put_Ptn.
	''' </summary>
	Public ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_cnt As Integer
	''' <summary>
	''' Call counter for the St3_V9 pattern. It runs while m_Back_No is 3 or 5 and releases a group
	''' of nine slots at 10, 20, 50, 60, 90, 100, 130, 140, 170 and 180. It returns to 0 once it
	''' reaches 300.
	''' </summary>
	Public ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_cnt As Integer
	''' <summary>
	''' Reset to 0 by InitTeki1_1_Toujyou_56_St3_V9_Val0_0_1 together with that pool's 90 slots.
	''' </summary>
	Public ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_cnt As Integer

#Region "                 Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1"

    ' * ====================================================================================
    ' * Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1
    ' * Move
    ' * 
    ' * ====================================================================================
    ' */
    Sub MoveTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_1()
        ' Walks all 180 slots of this pool. Each active slot moves by the speeds and heading it
        ' already holds, then is retired if off screen, then is tested against the player box.
        Dim ie1 As Integer
        '----------------------------------
        '*　Teki を移動(Move)する。
        '----------------------------------
        For ie1 = 0 To 179
            ' Inactive slots are skipped entirely, so a parked slot neither moves nor takes part
            ' in the hit test.
            If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_active(ie1) = 1 Then
                '   もし Teki(ie1) が Active なら
                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_x(ie1) =
                    ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_x(ie1) +
                    CInt(ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_dx(ie1) *
                    System.Math.Cos(ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_dr(ie1)))

                ' dx scales the cosine and dy the sine of the same heading dr, so when dx = dy
                ' that value is the step length. Each axis is rounded to a whole pixel on its own.
                ' A component smaller than 0.5 is therefore dropped every frame, and the path can
                ' drift slightly from the exact heading.
                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_y(ie1) =
                    ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_y(ie1) +
                    CInt(ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_dy(ie1) *
                    System.Math.Sin(ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_dr(ie1)))

                '       「もし Teki(ie1).X が Teki の大きさを超えた位置まで
                '       　移動したら（つまり、窓の外）」
                If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_x(ie1) <= -60 _
                    Or ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_x(ie1) >= m_Screen_Width + 60 _
                    Or ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_y(ie1) <= -60 _
                    Or ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_y(ie1) >= m_Screen_Height + 60 Then
                    '       Teki(ie1) を消滅(Deactivate)する。
                    ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_x(ie1) = m_Screen_Width + 2550
                    ' Parked slots rest far to the right at m_Screen_Width + 2550. CInt of a Double halves
                    ' to even, so if m_Screen_Height were 481, (481 - 10) / 2 = 235.5 would give 236.
                    ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_y(ie1) = CInt((m_Screen_Height - 10) / 2)
                    ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_dx(ie1) = 0
                    ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_dy(ie1) = 0
                    ' With the flag at 0, later Move calls skip this slot until something fills it
                    ' and sets the flag back to 1.
                    ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_active(ie1) = 0 '    = 1( Active ) or 0( Deactive )
                End If
                '   ここで、Ｊｉｋｉとの「当たり判定」をする。
                If (ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_x(ie1) > 0) Then
                    ' Reached only for x > 0, so slots at or left of the left edge are never
                    ' tested. A slot parked just above also arrives here, with x = m_Screen_Width
                    ' + 2550. Because of the Or, a player with ch_Jiki1_1_Active = 1 is still
                    ' tested when BonBon is already 1.
                    If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                        ' Horizontal window: the enemy point x + 5 must lie in Px + 20 .. Px + 50,
                        ' both ends included. Example: with Px = 100, an enemy at x = 120 gives
                        ' 125, inside 120..150.
                        If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_x(ie1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_x(ie1) + 5 <= ch_Jiki1_1_Px + 50 Then
                            ' Vertical window: y + 5 must lie in Py + 30 .. Py + 70, both ends
                            ' included. Example: with Py = 200, an enemy at y = 230 gives 235,
                            ' inside 230..270. Together with the x example above, the player is
                            ' marked hit.
                            If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_y(ie1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_y(ie1) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ' Only the player flag changes. The enemy slot stays active and
                                ' keeps moving, so it can set the flag again on later frames while
                                ' it overlaps the box.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next ie1
    End Sub
#End Region


#Region "                 Teki1_1_Toujyou_56_St2_V40_Val0_0_0"

    ' * ====================================================================================
    ' * Teki1_1_Toujyou_56_St2_V40_Val0_0_0
    ' * 斜めに飛び交う
    ' * 
  ' * ====================================================================================
    ' */
  Sub InitTeki1_1_Toujyou_56_St2_V40_Val0_0_0()
    ' Puts all 40 slots into the parked, inactive state that Move leaves behind and resets the
    ' spawn counter, so the pattern starts over from slot 0.
    Dim i1 As Integer
    For i1 = 0 To 39
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_x(i1) = m_Screen_Width + 2550
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_y(i1) = CInt((m_Screen_Height - 10) / 2)
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_dx(i1) = 0
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_dy(i1) = 0
        ' Heading, animation and bonbon counters are cleared here too. Deactivation in Move clears
        ' only position, speeds and the flag.
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_dr(i1) = 0
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_drt(i1) = 0
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_acnt(i1) = 0
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_bonbon(i1) = 0
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_bonbon_cnt(i1) = 0
        '    = 1( Active ) or 0( Deactive )
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_active(i1) = 0
    Next i1
    ' With the counter back at 0, the next SetTeki call raises it to 1. Slot 0 is then released on
    ' the fifth call, when the counter reaches 5.
    ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_cnt = 0
  End Sub
  '/*
  ' * ====================================================================================
  ' * Teki1_1_Toujyou_56_St2_V40_Val0_0_0
  ' * 入れる
  ' * 
  ' * ====================================================================================
  ' */
  Sub PutTeki1_1_Toujyou_56_St2_V40_Val0_0_0(ByVal Kazu1 As Integer)
    '-------------------------------
    '*　DeActive なら入れる。
    '   Kazu1  敵コード。
    '-------------------------------
    If ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_active(Kazu1) = 0 Then
        '   位置
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_x(Kazu1) = ch_Teki1_1_Toujyou_Px(1) + 10 - 68
        ' Spawns 68 pixels left of ch_Teki1_1_Toujyou_Px(1) + 10. The _1 pool spawns 68 pixels
        ' right of that point at the same y, so paired slots start 136 pixels apart and mirror
        ' each other.
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_y(Kazu1) = ch_Teki1_1_Toujyou_Py(1) + 10
        '   ｘ方向の移動量、ｙ方向の移動量
        If Kazu1 >= 0 And Kazu1 <= 39 Then
            ' Equal dx and dy make every heading cover 14 pixels per frame before each axis is
            ' rounded.
            ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_dx(Kazu1) = 14
            ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_dy(Kazu1) = 14
        End If
        '   移動角度
        If Kazu1 >= 0 And Kazu1 <= 39 Then
            ' 4.71238898038469 is 3 * Math.PI / 2 (270 degrees), and each slot subtracts 9
            ' degrees, so the 40 slots cover a full circle in 9-degree steps. Slot 0 at 270
            ' degrees has sin -1, so y falls 14 per frame. Slot 10 is at 180 degrees, so x falls
            ' 14. Slot 20 is at 90 degrees, so y grows 14. Slot 30 is at 0 degrees, so x grows 14.
            ' Slot 39 ends at -81 degrees.
            ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_dr(Kazu1) = 4.71238898038469 - ((9 * Kazu1) * Math.PI / 180)
        End If
        '   補正時間
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_drt(Kazu1) = 0
        '   アニメーションカウンター
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_acnt(Kazu1) = 0
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_bonbon(Kazu1) = 0
        '    ボンボンカウンター
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_bonbon_cnt(Kazu1) = 0
        '    = 1( Active ) or 0( Deactive )
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_active(Kazu1) = 1
    End If
  End Sub
  '/*
  ' * ====================================================================================
  ' * Teki1_1_Toujyou_56_St2_V40_Val0_0_0
  ' * 入れる
  ' * 
  ' * ====================================================================================
  ' */
  Sub Put_Ptn_Teki1_1_Toujyou_56_St2_V40_Val0_0_0(ByVal ie1 As Integer)
    '----------------------------------------
    '*　Teki.Counter = 5 + 5*ie1 の時、Teki(ie1) を
    '   Active(Set) する。
    '----------------------------------------
    If ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_cnt = 5 + 5 * ie1 Then
        ' Slot ie1 is released when the counter equals 5 + 5 * ie1: slot 0 at 5, slot 1 at 10,
        ' slot 39 at 200. At most one slot matches on any call. The same index goes to both
        ' mirrored pools, and each Put fills it only if that pool's slot is inactive.
        PutTeki1_1_Toujyou_56_St2_V40_Val0_0_0(ie1)
        PutTeki1_1_Toujyou_56_St2_V40_Val0_0_1(ie1)
    End If
  End Sub
  '/*
  ' * ====================================================================================
  ' * Teki1_1_Toujyou_56_St2_V40_Val0_0_0
  ' * 入れるか判定
  ' * 
  ' * ====================================================================================
  ' */
  Sub SetTeki1_1_Toujyou_56_St2_V40_Val0_0_0()
    ' Counts calls only while m_Back_No = 2. On any other scene the counter keeps its value and
    ' nothing is released, so the pattern resumes where it stopped.
    Dim Kazu1 As Integer
    If m_Back_No = 2 Then
        '----------------------------------
        '*　Teki.Counter を加算する。
        '----------------------------------
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_cnt += 1
        '----------------------------------
        '*　For ループを使う。
        '----------------------------------
        For Kazu1 = 0 To 39
            '       Teki(Kazu1) を入れるか判定する。
            Put_Ptn_Teki1_1_Toujyou_56_St2_V40_Val0_0_0(Kazu1)
        Next Kazu1
        '----------------------------------
        '*  Teki.Counter が 200 以上なら Counter=0 にする。
        '----------------------------------
        If ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_cnt >= 200 Then
            ' The counter is raised before the loop and reset after it. Put_Ptn therefore still
            ' sees 200 and releases slot 39 before the reset. The next cycle runs through 1..200
            ' again, releasing one slot every 5 calls.
            ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_cnt = 0
        End If
    End If
  End Sub
  '/*
  ' * ====================================================================================
  ' * Teki1_1_Toujyou_56_St2_V40_Val0_0_0
  ' * Move
  ' * 
  ' * ====================================================================================
  ' */
  Sub MoveTeki1_1_Toujyou_56_St2_V40_Val0_0_0()
    ' Uses the same stepping, 60-pixel retirement and hit test as the 180-slot routine, over 40
    ' slots. The horizontal hit window here is narrower.
    Dim ie1 As Integer
    '----------------------------------
    '*　Teki を移動(Move)する。
    '----------------------------------
    For ie1 = 0 To 39
        If ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_active(ie1) = 1 Then
            '   もし Teki(ie1) が Active なら
            ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_x(ie1) = _
                ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_x(ie1) _
                + CInt(ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_dx(ie1) _
                * System.Math.Cos(ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_dr(ie1)))
            ' Slot 0 shows the rounding: cos(3 * Math.PI / 2) is about -1.8e-16, so 14 * cos is
            ' about -2.6e-15 and the x step becomes 0. The y step is CInt(14 * -1) = -14, so only
            ' y changes.
            ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_y(ie1) = _
                ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_y(ie1) _
                + CInt(ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_dy(ie1) _
                * System.Math.Sin(ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_dr(ie1)))
            '       「もし Teki(ie1).X が Teki の大きさを超えた位置まで
            '       　移動したら（つまり、窓の外）」
            If ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_x(ie1) <= -60 _
                Or ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_x(ie1) >= m_Screen_Width + 60 _
                Or ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_y(ie1) <= -60 _
                Or ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_y(ie1) >= m_Screen_Height + 60 Then
                '       Teki(ie1) を消滅(Deactivate)する。
                ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_x(ie1) = m_Screen_Width + 2550
                ' The off-screen test above uses a 60-pixel margin on every side and includes the
                ' boundary. With m_Screen_Width = 640, a slot is retired once x reaches 700, or
                ' once x drops to -60.
                ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_y(ie1) = CInt((m_Screen_Height - 10) / 2)
                ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_dx(ie1) = 0
                ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_dy(ie1) = 0
                ' Clearing the flag lets PutTeki1_1_Toujyou_56_St2_V40_Val0_0_0 fill this slot
                ' again, since it fills only slots whose flag is 0. If a slot is still on screen
                ' when its spawn time comes round, it is left as it is.
                ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_active(ie1) = 0 '    = 1( Active ) or 0( Deactive )
            End If
            '   ここで、Ｊｉｋｉとの「当たり判定」をする。
            If (ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_x(ie1) > 0) Then
                If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                    ' The horizontal window here is Px + 20 .. Px + 30, which is 10 pixels wide.
                    ' The 180-slot and St3_V9 routines use Px + 20 .. Px + 50, which is 30 pixels
                    ' wide. The vertical window is the same in all of them.
                    If ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_x(ie1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_x(ie1) + 5 <= ch_Jiki1_1_Px + 30 Then
                        If ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_y(ie1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_y(ie1) + 5 <= ch_Jiki1_1_Py + 70 Then
                            ch_Jiki1_1_BonBon = 1
                        End If
                    End If
                End If
            End If
        End If
    Next ie1
  End Sub
#End Region

#Region "                 Teki1_1_Toujyou_56_St2_V40_Val0_0_1"

    ' * ====================================================================================
    ' * Teki1_1_Toujyou_56_St2_V40_Val0_0_1
    ' * 斜めに飛び交う
    ' * 
  ' * ====================================================================================
    ' */
  Sub InitTeki1_1_Toujyou_56_St2_V40_Val0_0_1()
    ' Parks all 40 slots of the mirrored pool in the same state as the _0 init and resets this
    ' pool's own counter.
    Dim i1 As Integer
    For i1 = 0 To 39
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_x(i1) = m_Screen_Width + 2550
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_y(i1) = CInt((m_Screen_Height - 10) / 2)
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_dx(i1) = 0
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_dy(i1) = 0
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_dr(i1) = 0
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_drt(i1) = 0
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_acnt(i1) = 0
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_bonbon(i1) = 0
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_bonbon_cnt(i1) = 0
        '    = 1( Active ) or 0( Deactive )
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_active(i1) = 0
    Next i1
    ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_cnt = 0
  End Sub
  '/*
  ' * ====================================================================================
  ' * Teki1_1_Toujyou_56_St2_V40_Val0_0_1
  ' * 入れる
  ' * 
  ' * ====================================================================================
  ' */
  Sub PutTeki1_1_Toujyou_56_St2_V40_Val0_0_1(ByVal Kazu1 As Integer)
    '-------------------------------
    '*　DeActive なら入れる。
    '   Kazu1  敵コード。
    '-------------------------------
    If ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_active(Kazu1) = 0 Then
        '   位置
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_x(Kazu1) = ch_Teki1_1_Toujyou_Px(1) + 10 + 68
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_y(Kazu1) = ch_Teki1_1_Toujyou_Py(1) + 10
        '   ｘ方向の移動量、ｙ方向の移動量
        If Kazu1 >= 0 And Kazu1 <= 39 Then
            ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_dx(Kazu1) = 14
            ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_dy(Kazu1) = 14
        End If
        '   移動角度
        If Kazu1 >= 0 And Kazu1 <= 39 Then
            ' Mirrors the _0 heading by adding 9 degrees per slot to 270 degrees. Slot 10 reaches
            ' 360 degrees and moves +14 in x while its _0 twin moves -14. Slot 20 reaches 450
            ' degrees, the same direction as 90, so it moves +14 in y just like its twin.
            ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_dr(Kazu1) = 4.71238898038469 + ((9 * Kazu1) * Math.PI / 180)
        End If
        '   補正時間
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_drt(Kazu1) = 0
        '   アニメーションカウンター
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_acnt(Kazu1) = 0
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_bonbon(Kazu1) = 0
        '    ボンボンカウンター
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_bonbon_cnt(Kazu1) = 0
        '    = 1( Active ) or 0( Deactive )
        ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_active(Kazu1) = 1
    End If
  End Sub
  '/*
  ' * ====================================================================================
  ' * Teki1_1_Toujyou_56_St2_V40_Val0_0_1
  ' * Move
  ' * 
  ' * ====================================================================================
  ' */
  Sub MoveTeki1_1_Toujyou_56_St2_V40_Val0_0_1()
    ' Steps the mirrored pool exactly as the _0 Move routine does, including the 10-pixel-wide
    ' horizontal hit window.
    Dim ie1 As Integer
    '----------------------------------
    '*　Teki を移動(Move)する。
    '----------------------------------
    For ie1 = 0 To 39
        If ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_active(ie1) = 1 Then
            '   もし Teki(ie1) が Active なら
            ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_x(ie1) =
                ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_x(ie1) +
                CInt(ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_dx(ie1) *
                System.Math.Cos(ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_dr(ie1)))
            ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_y(ie1) =
                ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_y(ie1) +
                CInt(ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_dy(ie1) *
                System.Math.Sin(ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_dr(ie1)))
            '       「もし Teki(ie1).X が Teki の大きさを超えた位置まで
            '       　移動したら（つまり、窓の外）」
            If ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_x(ie1) <= -60 _
                Or ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_x(ie1) >= m_Screen_Width + 60 _
                Or ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_y(ie1) <= -60 _
                Or ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_y(ie1) >= m_Screen_Height + 60 Then
                '       Teki(ie1) を消滅(Deactivate)する。
                ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_x(ie1) = m_Screen_Width + 2550
                ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_y(ie1) = CInt((m_Screen_Height - 10) / 2)
                ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_dx(ie1) = 0
                ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_dy(ie1) = 0
                ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_active(ie1) = 0 '    = 1( Active ) or 0( Deactive )
            End If
            '   ここで、Ｊｉｋｉとの「当たり判定」をする。
            If (ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_x(ie1) > 0) Then
                If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                    If ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_x(ie1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_x(ie1) + 5 <= ch_Jiki1_1_Px + 30 Then
                        If ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_y(ie1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_y(ie1) + 5 <= ch_Jiki1_1_Py + 70 Then
                            ch_Jiki1_1_BonBon = 1
                        End If
                    End If
                End If
            End If
        End If
    Next ie1
  End Sub
#End Region


#Region "                 Teki1_1_Toujyou_56_St3_V9_Val0_0_0"

    ' * ====================================================================================
    ' * Teki1_1_Toujyou_56_St3_V9_Val0_0_0
    ' * 気球
    ' * 
  ' * ====================================================================================
    ' */
  Sub InitTeki1_1_Toujyou_56_St3_V9_Val0_0_0()
    ' Parks all 90 slots and clears stf, which PutTeki sets to 1 when it fills a slot. Resetting
    ' the counter means the first group appears on the tenth call made on scene 3 or 5.
    Dim i1 As Integer
    For i1 = 0 To 89
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_x(i1) = m_Screen_Width + 2550
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_y(i1) = CInt((m_Screen_Height - 10) / 2)
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dx(i1) = 0
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dy(i1) = 0
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dr(i1) = 0
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_drt(i1) = 0
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_acnt(i1) = 0
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_stf(i1) = 0
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_bonbon(i1) = 0
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_bonbon_cnt(i1) = 0
        '    = 1( Active ) or 0( Deactive )
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_active(i1) = 0
    Next i1
    ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_cnt = 0
  End Sub
  '/*
  ' * ====================================================================================
  ' * Teki1_1_Toujyou_56_St3_V9_Val0_0_0
  ' * 気球
  ' * 
  ' * ====================================================================================
  ' */
  Sub PutTeki1_1_Toujyou_56_St3_V9_Val0_0_0(ByVal Kazu1 As Integer)
    '-------------------------------
    '*　DeActive なら入れる。
    '   Kazu1  敵コード。
    '-------------------------------
    If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_active(Kazu1) = 0 Then
        '   位置
        '*　m_Back_No = 3 の場合
        If m_Back_No = 3 Then
            ' On scene 3 the spawn point is ch_Teki1_1_Toujyou_Px(2)/Py(2) shifted by 10 - 90 =
            ' -80 in x and 15 + 30 = +45 in y.
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_x(Kazu1) = ch_Teki1_1_Toujyou_Px(2) + 10 - 90
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_y(Kazu1) = ch_Teki1_1_Toujyou_Py(2) + 15 + 30
            '   ｘ方向の移動量、ｙ方向の移動量
            If Kazu1 >= 0 And Kazu1 <= 89 Then
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dx(Kazu1) = 10
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dy(Kazu1) = 10
            End If
        End If
        ' Scene 5 uses entry 4 of the same arrays with the same offsets and speed. On any other
        ' scene, position and speed are not assigned here and keep their parked values, speed 0.
        ' The slot is still made active in that case.
        If m_Back_No = 5 Then
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_x(Kazu1) = ch_Teki1_1_Toujyou_Px(4) + 10 - 90
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_y(Kazu1) = ch_Teki1_1_Toujyou_Py(4) + 15 + 30
            '   ｘ方向の移動量、ｙ方向の移動量
            If Kazu1 >= 0 And Kazu1 <= 89 Then
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dx(Kazu1) = 10
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dy(Kazu1) = 10
            End If
        End If
        '   移動角度
        If Kazu1 >= 0 And Kazu1 <= 8 Then
            ' Within each group of nine, the offset k runs from 0 to 8 and the heading is 10k - 40
            ' + 135 = 95 + 10k degrees, so each group fans over 95..175 degrees. At k = 0, 10 *
            ' cos 95 = -0.87 rounds to -1 and 10 * sin 95 = 9.96 rounds to 10. At k = 8 (175
            ' degrees), x moves -10 and y moves 0.87, which rounds to 1.
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dr(Kazu1) = ((10 * (Kazu1 - 0)) * Math.PI / 180) -
                                                              ((40 * Math.PI / 180) * 1.0) + (135 * Math.PI / 180)
        End If
        '* 2
        If Kazu1 >= 9 And Kazu1 <= 17 Then
            ' This block and the ones below repeat the same fan and change only the group start
            ' that k is measured from.
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dr(Kazu1) = ((10 * (Kazu1 - 9)) * Math.PI / 180) -
                                                              ((40 * Math.PI / 180) * 1.0) + (135 * Math.PI / 180)
        End If
        '* 3
        If Kazu1 >= 18 And Kazu1 <= 26 Then
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dr(Kazu1) = ((10 * (Kazu1 - 18)) * Math.PI / 180) -
                                                              ((40 * Math.PI / 180) * 1.0) + (135 * Math.PI / 180)
        End If
        '* 4
        If Kazu1 >= 27 And Kazu1 <= 35 Then
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dr(Kazu1) = ((10 * (Kazu1 - 27)) * Math.PI / 180) -
                                                              ((40 * Math.PI / 180) * 1.0) + (135 * Math.PI / 180)
        End If
        '* 5
        If Kazu1 >= 36 And Kazu1 <= 44 Then
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dr(Kazu1) = ((10 * (Kazu1 - 36)) * Math.PI / 180) -
                                                              ((40 * Math.PI / 180) * 1.0) + (135 * Math.PI / 180)
        End If
        '* 6
        If Kazu1 >= 45 And Kazu1 <= 53 Then
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dr(Kazu1) = ((10 * (Kazu1 - 45)) * Math.PI / 180) -
                                                              ((40 * Math.PI / 180) * 1.0) + (135 * Math.PI / 180)
        End If
        '* 7
        If Kazu1 >= 54 And Kazu1 <= 62 Then
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dr(Kazu1) = ((10 * (Kazu1 - 54)) * Math.PI / 180) -
                                                              ((40 * Math.PI / 180) * 1.0) + (135 * Math.PI / 180)
        End If
        '* 8
        If Kazu1 >= 63 And Kazu1 <= 71 Then
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dr(Kazu1) = ((10 * (Kazu1 - 63)) * Math.PI / 180) -
                                                              ((40 * Math.PI / 180) * 1.0) + (135 * Math.PI / 180)
        End If
        '* 9
        If Kazu1 >= 72 And Kazu1 <= 80 Then
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dr(Kazu1) = ((10 * (Kazu1 - 72)) * Math.PI / 180) -
                                                              ((40 * Math.PI / 180) * 1.0) + (135 * Math.PI / 180)
        End If
        '* 10
        If Kazu1 >= 81 And Kazu1 <= 89 Then
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dr(Kazu1) = ((10 * (Kazu1 - 81)) * Math.PI / 180) -
                                                              ((40 * Math.PI / 180) * 1.0) + (135 * Math.PI / 180)
        End If
        '   補正時間
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_drt(Kazu1) = 0
        '   アニメーションカウンター
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_acnt(Kazu1) = 0
        ' stf is set to 1 on every fill. Move does not reset it when it parks the slot, so it
        ' stays 1 after the slot retires.
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_stf(Kazu1) = 1
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_bonbon(Kazu1) = 0
        '    ボンボンカウンター
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_bonbon_cnt(Kazu1) = 0
        '    = 1( Active ) or 0( Deactive )
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_active(Kazu1) = 1
    End If
  End Sub
  '/*
  ' * ====================================================================================
  ' * Teki1_1_Toujyou_56_St3_V9_Val0_0_0
  ' * 入れるか判定
  ' * 
  ' * ====================================================================================
  ' */
  Sub SetTeki1_1_Toujyou_56_St3_V9_Val0_0_0()
    ' Runs only while m_Back_No is 3 or 5. On other scenes the counter holds its value, as in the
    ' St2 routine.
    Dim Kazu1 As Integer
    If m_Back_No = 3 Or m_Back_No = 5 Then
        '----------------------------------
        '*　Teki.Counter を加算する。
        '----------------------------------
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_cnt += 1
        '----------------------------------
        '*　For ループを使う。
        '----------------------------------
        If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_cnt = 10 Then
            ' Each release tries all nine slots of one group. PutTeki skips any slot still active
            ' from an earlier cycle, so a group can come out with fewer than nine.
            For Kazu1 = 0 To 8
                '       Teki(Kazu1) を入れるか判定する。
                PutTeki1_1_Toujyou_56_St3_V9_Val0_0_0(Kazu1)
            Next Kazu1
        End If
        '----------------------------------
        '*　For ループを使う。
        '----------------------------------
        If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_cnt = 20 Then
            For Kazu1 = 9 To 17
                '       Teki(Kazu1) を入れるか判定する。
                PutTeki1_1_Toujyou_56_St3_V9_Val0_0_0(Kazu1)
            Next Kazu1
        End If
        '----------------------------------
        '*　For ループを使う。
        '----------------------------------
        If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_cnt = 50 Then
            ' Groups come in pairs 10 calls apart, with 30 calls between pairs: 10/20, 50/60,
            ' 90/100, 130/140 and 170/180.
            For Kazu1 = 18 To 26
                '       Teki(Kazu1) を入れるか判定する。
                PutTeki1_1_Toujyou_56_St3_V9_Val0_0_0(Kazu1)
            Next Kazu1
        End If
        '----------------------------------
        '*　For ループを使う。
        '----------------------------------
        If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_cnt = 60 Then
            For Kazu1 = 27 To 35
                '       Teki(Kazu1) を入れるか判定する。
                PutTeki1_1_Toujyou_56_St3_V9_Val0_0_0(Kazu1)
            Next Kazu1
        End If
        '----------------------------------
        '*　For ループを使う。
        '----------------------------------
        If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_cnt = 90 Then
            For Kazu1 = 36 To 44
                '       Teki(Kazu1) を入れるか判定する。
                PutTeki1_1_Toujyou_56_St3_V9_Val0_0_0(Kazu1)
            Next Kazu1
        End If
        '----------------------------------
        '*　For ループを使う。
        '----------------------------------
        If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_cnt = 100 Then
            For Kazu1 = 45 To 53
                '       Teki(Kazu1) を入れるか判定する。
                PutTeki1_1_Toujyou_56_St3_V9_Val0_0_0(Kazu1)
            Next Kazu1
        End If
        '----------------------------------
        '*　For ループを使う。
        '----------------------------------
        If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_cnt = 130 Then
            For Kazu1 = 54 To 62
                '       Teki(Kazu1) を入れるか判定する。
                PutTeki1_1_Toujyou_56_St3_V9_Val0_0_0(Kazu1)
            Next Kazu1
        End If
        '----------------------------------
        '*　For ループを使う。
        '----------------------------------
        If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_cnt = 140 Then
            For Kazu1 = 63 To 71
                '       Teki(Kazu1) を入れるか判定する。
                PutTeki1_1_Toujyou_56_St3_V9_Val0_0_0(Kazu1)
            Next Kazu1
        End If
        '----------------------------------
        '*　For ループを使う。
        '----------------------------------
        If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_cnt = 170 Then
            For Kazu1 = 72 To 80
                '       Teki(Kazu1) を入れるか判定する。
                PutTeki1_1_Toujyou_56_St3_V9_Val0_0_0(Kazu1)
            Next Kazu1
        End If
        '----------------------------------
        '*　For ループを使う。
        '----------------------------------
        If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_cnt = 180 Then
            For Kazu1 = 81 To 89
                '       Teki(Kazu1) を入れるか判定する。
                PutTeki1_1_Toujyou_56_St3_V9_Val0_0_0(Kazu1)
            Next Kazu1
        End If
        '----------------------------------
        '*  Teki.Counter が 300 以上なら Counter=0 にする。
        '----------------------------------
        If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_cnt >= 300 Then
            ' After 180 the counter keeps rising with no releases until it reaches 300 and resets.
            ' Each cycle is therefore 300 calls, and the last 120 release nothing.
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_cnt = 0
        End If
    End If
  End Sub
  '/*
  ' * ====================================================================================
  ' * Teki1_1_Toujyou_56_St3_V9_Val0_0_0
  ' * Move
  ' * 
  ' * ====================================================================================
  ' */
  Sub MoveTeki1_1_Toujyou_56_St3_V9_Val0_0_0()
    ' Uses the same stepping, 60-pixel retirement and hit test over 90 slots, with the
    ' 30-pixel-wide window Px + 20 .. Px + 50.
    Dim ie1 As Integer
    '----------------------------------
    '*　Teki を移動(Move)する。
    '----------------------------------
    For ie1 = 0 To 89
        If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_active(ie1) = 1 Then
            '   もし Teki(ie1) が Active なら
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_x(ie1) = _
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_x(ie1) _
                + CInt(ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dx(ie1) _
                * System.Math.Cos(ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dr(ie1)))
            ' With speed 10 and headings of 95..175 degrees, y changes by +10 down to +1 and x by
            ' -1 down to -10 per frame. Example: k = 4 is 135 degrees, where 10 * sin = 7.07
            ' rounds to 7 and 10 * cos = -7.07 rounds to -7.
            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_y(ie1) = _
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_y(ie1) _
                + CInt(ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dy(ie1) _
                * System.Math.Sin(ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dr(ie1)))
            '       「もし Teki(ie1).X が Teki の大きさを超えた位置まで
            '       　移動したら（つまり、窓の外）」
            If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_x(ie1) <= -60 _
                Or ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_x(ie1) >= m_Screen_Width + 60 _
                Or ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_y(ie1) <= -60 _
                Or ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_y(ie1) >= m_Screen_Height + 60 Then
                '       Teki(ie1) を消滅(Deactivate)する。
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_x(ie1) = m_Screen_Width + 2550
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_y(ie1) = CInt((m_Screen_Height - 10) / 2)
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dx(ie1) = 0
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dy(ie1) = 0
                ' The heading and stf are left untouched here. PutTeki overwrites the heading the
                ' next time it fills the slot.
                ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_active(ie1) = 0 '    = 1( Active ) or 0( Deactive )
            End If
            '   ここで、Ｊｉｋｉとの「当たり判定」をする。
            If (ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_x(ie1) > 0) Then
                If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                    If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_x(ie1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_x(ie1) + 5 <= ch_Jiki1_1_Px + 50 Then
                        If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_y(ie1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_y(ie1) + 5 <= ch_Jiki1_1_Py + 70 Then
                            ch_Jiki1_1_BonBon = 1
                        End If
                    End If
                End If
            End If
        End If
    Next ie1
  End Sub
#End Region

#Region "                 Teki1_1_Toujyou_56_St3_V9_Val0_0_1"

    ' * ====================================================================================
    ' * Teki1_1_Toujyou_56_St3_V9_Val0_0_1
    ' * 気球
    ' * 
  ' * ====================================================================================
    ' */
  Sub InitTeki1_1_Toujyou_56_St3_V9_Val0_0_1()
    ' Parks the 90 slots of the St3_V9 _1 pool in the same state its _0 counterpart uses,
    ' including stf, and resets this pool's own counter.
    Dim i1 As Integer
    For i1 = 0 To 89
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_x(i1) = m_Screen_Width + 2550
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_y(i1) = CInt((m_Screen_Height - 10) / 2)
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dx(i1) = 0
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dy(i1) = 0
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dr(i1) = 0
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_drt(i1) = 0
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_acnt(i1) = 0
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_stf(i1) = 0
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_bonbon(i1) = 0
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_bonbon_cnt(i1) = 0
        '    = 1( Active ) or 0( Deactive )
        ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_active(i1) = 0
    Next i1
    ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_cnt = 0
  End Sub
#End Region

End Class
