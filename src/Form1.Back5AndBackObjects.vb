' Animates the ending scene on background 7 from the global tick m_GameTime. MoveBack5_0_0 updates
' positions held in the ch_Back5_0_0_* arrays, and DrawBack5_0_0 paints from them, so Move should
' run before Draw on each tick. Slots have fixed roles: 0 is the scrolling backdrop, 1 the
' silhouette picked by m_Jiki_No, 2 and 3 the two lasers, and 4 the portrait. Each effect is
' switched on by tick windows between 201 and 3800. A second group of routines runs a pool of 40
' moving objects whose Active flag marks a slot as free (0), moving (1) or retired (2).
Imports System.Media
Imports System.Windows.Forms

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '-----------------------------------------------------------------------

    '//12.End　エンディング

    'EndScene


    Sub MoveBack5_0_0()
        ' Nothing moves unless background 7 is shown, so all slot state stays as it is.
        If m_Back_No = 7 Then
            'タイトルの効果
            If m_GameTime >= 201 Then
                ' The backdrop only slides down, 4 pixels per tick, and Px stays 0.
                ch_Back5_0_0_Dx(0) = 0
                ch_Back5_0_0_Dy(0) = 4
                ch_Back5_0_0_Px(0) = ch_Back5_0_0_Dx(0)
                ch_Back5_0_0_Py(0) += ch_Back5_0_0_Dy(0)
                ' Draw stacks four 600-pixel tiles from Py-1800 to Py, alternating two images, so
                ' the pattern repeats every 1200 pixels. Wrapping Py from 1200 to 0 therefore
                ' loops without a visible seam, e.g. Py goes 1196, 1200, then 0.
                If ch_Back5_0_0_Py(0) >= 1200 Then
                    ch_Back5_0_0_Px(0) = 0
                    ch_Back5_0_0_Py(0) = 0
                End If
            End If

            '街のシルエット
            If m_GameTime >= 402 And m_GameTime <= 999 Then
                ' These x values centre the silhouette on x 400, half the 800-wide backdrop: 189 +
                ' 422/2, 200 + 400/2 and 80 + 640/2 all give 400, matching the widths drawn in
                ' DrawBack5_0_0.
                If m_Jiki_No = 1 Then ch_Back5_0_0_Dx(1) = 189
                If m_Jiki_No = 2 Then ch_Back5_0_0_Dx(1) = 200
                If m_Jiki_No = 3 Then ch_Back5_0_0_Dx(1) = 80
                ' Rising 1 pixel per tick over ticks 402 to 999 lifts the silhouette 598 pixels
                ' from its start.
                ch_Back5_0_0_Dy(1) = -1
                ch_Back5_0_0_Px(1) = ch_Back5_0_0_Dx(1)
                ch_Back5_0_0_Py(1) += ch_Back5_0_0_Dy(1)
            End If

            'ビルのレーザー
            If m_GameTime >= 1201 And m_GameTime <= 1740 Then
                ' The lasers are drawn 402 wide, so x -201 and 599 put their centres at 0 and 800,
                ' the left and right edges of the backdrop. Both rise 1 pixel per tick for 540
                ' ticks.
                ch_Back5_0_0_Dx(2) = -201
                ch_Back5_0_0_Dy(2) = -1
                ch_Back5_0_0_Px(2) = ch_Back5_0_0_Dx(2)
                ch_Back5_0_0_Py(2) += ch_Back5_0_0_Dy(2)
                ch_Back5_0_0_Dx(3) = 599
                ch_Back5_0_0_Dy(3) = -1
                ch_Back5_0_0_Px(3) = ch_Back5_0_0_Dx(3)
                ch_Back5_0_0_Py(3) += ch_Back5_0_0_Dy(3)
            End If

            'Fading　エンディングの効果
            If m_GameTime >= 2001 And m_GameTime <= 2400 Then
                ' The offset is half the growing size drawn in DrawBack5_0_0, so the portrait
                ' grows about a fixed centre. At tick 2400 Px is m_Screen_Width/2 - 99.75, close to the
                ' fixed value used next.
                ch_Back5_0_0_Px(4) = CInt(m_Screen_Width / 2 - 0.25 * (m_GameTime - 2001))
                ch_Back5_0_0_Py(4) = CInt(m_Screen_Height / 2 - 0.525 * (m_GameTime - 2001))
            End If
            ' Ticks 2401 to 2500 hold the portrait centred at its full 200 by 420 size.
            If m_GameTime >= 2401 And m_GameTime <= 2500 Then
                ch_Back5_0_0_Px(4) = CInt((m_Screen_Width - 200) / 2)
                ch_Back5_0_0_Py(4) = CInt((m_Screen_Height - 420) / 2)
            End If
            If m_GameTime >= 2501 Then
                ' Cnt(4) runs an 81-tick cycle: counts 1 to 40 raise Cn(4) by one, 41 to 80 lower
                ' it by one, and 81 resets the count to 0 without touching Cn(4). The portrait
                ' therefore bobs 40 pixels down and back.
                ch_Back5_0_0_Cnt(4) += 1
                If ch_Back5_0_0_Cnt(4) >= 1 And ch_Back5_0_0_Cnt(4) <= 40 Then
                    ch_Back5_0_0_Cn(4) += 1
                End If
                If ch_Back5_0_0_Cnt(4) >= 41 And ch_Back5_0_0_Cnt(4) <= 80 Then
                    ch_Back5_0_0_Cn(4) -= 1
                End If
                If ch_Back5_0_0_Cnt(4) >= 81 Then ch_Back5_0_0_Cnt(4) = 0
                ch_Back5_0_0_Px(4) = CInt((m_Screen_Width - 200) / 2)
                ch_Back5_0_0_Py(4) = CInt((m_Screen_Height - 420) / 2 + ch_Back5_0_0_Cn(4))
            End If

            If m_GameTime >= 2601 Then
                ' The silhouette bobs the same way on a 101-tick cycle of 50 steps each way. Py is
                ' set to 2 plus the offset, which replaces the position left by the earlier rise.
                ch_Back5_0_0_Cnt(1) += 1
                If ch_Back5_0_0_Cnt(1) >= 1 And ch_Back5_0_0_Cnt(1) <= 50 Then
                    ch_Back5_0_0_Cn(1) += 1
                End If
                If ch_Back5_0_0_Cnt(1) >= 51 And ch_Back5_0_0_Cnt(1) <= 100 Then
                    ch_Back5_0_0_Cn(1) -= 1
                End If
                If ch_Back5_0_0_Cnt(1) >= 101 Then ch_Back5_0_0_Cnt(1) = 0
                ' DrawBack5_0_0 sets Px(1) again from m_Jiki_No before drawing, so the x used on
                ' screen comes from there.
                ch_Back5_0_0_Px(1) = 189
                ch_Back5_0_0_Py(1) = 2 + ch_Back5_0_0_Cn(1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Paints the ending layers back to front for ticks 201 to 3800: backdrop, silhouette, upright
    ''' lasers, portrait, then rotated lasers and the closing text, so each later layer covers the
    ''' earlier ones. Most positions come from MoveBack5_0_0, while the portrait size and the laser
    ''' angles are computed here.
    ''' </summary>
    Sub DrawBack5_0_0(CanvasWork As Bitmap)
        If m_Back_No = 7 Then
            'タイトルの効果
            If m_GameTime >= 201 And m_GameTime <= 3800 Then
                ' One Graphics serves every layer up to the portrait and is disposed after them.
                Dim gw As Graphics = Graphics.FromImage(CanvasWork)
                gw.DrawImage(PicBackEnd5_0_0.Image, ch_Back5_0_0_Px(0), ch_Back5_0_0_Py(0) - 1800, 800, 600)
                gw.DrawImage(PicBackEnd5_0_1.Image, ch_Back5_0_0_Px(0), ch_Back5_0_0_Py(0) - 1200, 800, 600)
                gw.DrawImage(PicBackEnd5_0_0.Image, ch_Back5_0_0_Px(0), ch_Back5_0_0_Py(0) - 600, 800, 600)
                gw.DrawImage(PicBackEnd5_0_1.Image, ch_Back5_0_0_Px(0), ch_Back5_0_0_Py(0), 800, 600)

                '街のシルエット
                If m_Jiki_No = 1 Then
                    ch_Back5_0_0_Px(1) = 189
                    gw.DrawImage(PicBackEnd5_0_2.Image, ch_Back5_0_0_Px(1), ch_Back5_0_0_Py(1), 211 * 2, 299 * 2)
                End If
                If m_Jiki_No = 2 Then
                    ch_Back5_0_0_Px(1) = 200
                    gw.DrawImage(PicBack1_0_0_Mk0_0_0.Image, ch_Back5_0_0_Px(1), ch_Back5_0_0_Py(1), 200 * 2, 300 * 2)
                End If
                If m_Jiki_No = 3 Then
                    ch_Back5_0_0_Px(1) = 80
                    gw.DrawImage(PicBack2_0_0_Mk0_0_0.Image, ch_Back5_0_0_Px(1), ch_Back5_0_0_Py(1), 320 * 2, 300 * 2)
                End If

                'ビルのレーザー
                If m_GameTime >= 1201 And m_GameTime <= 2600 Then
                    ' Ticks 1201 to 2600 show both lasers upright; from 2601 they are drawn
                    ' rotated instead.
                    gw.DrawImage(PicBackEnd5_0_3.Image, ch_Back5_0_0_Px(2), ch_Back5_0_0_Py(2), 201 * 2, 294 * 2)
                    gw.DrawImage(PicBackEnd5_0_3.Image, ch_Back5_0_0_Px(3), ch_Back5_0_0_Py(3), 201 * 2, 294 * 2)
                End If

                'Fading　エンディングの効果
                If m_Jiki_No = 1 Then
                    If m_GameTime >= 2001 And m_GameTime <= 2400 Then
                        ' The size grows with the tick, 0.5 wide and 1.05 tall per tick. At tick
                        ' 2201 it is 100 by 210, and MoveBack5_0_0 offsets Px and Py by half that
                        ' size.
                        gw.DrawImage(PicLayerCg14.Image, ch_Back5_0_0_Px(4), ch_Back5_0_0_Py(4), CInt(0.5 * (m_GameTime - 2001)), CInt(1.05 * (m_GameTime - 2001)))
                    End If
                    If m_GameTime >= 2401 Then
                        gw.DrawImage(PicLayerCg14.Image, ch_Back5_0_0_Px(4), ch_Back5_0_0_Py(4), 200, 420)
                    End If
                End If
                If m_Jiki_No = 2 Then
                    If m_GameTime >= 2001 And m_GameTime <= 2400 Then
                        gw.DrawImage(PicLayerCg15.Image, ch_Back5_0_0_Px(4), ch_Back5_0_0_Py(4), CInt(0.5 * (m_GameTime - 2001)), CInt(1.05 * (m_GameTime - 2001)))
                    End If
                    If m_GameTime >= 2401 Then
                        gw.DrawImage(PicLayerCg15.Image, ch_Back5_0_0_Px(4), ch_Back5_0_0_Py(4), 200, 420)
                    End If
                End If
                If m_Jiki_No = 3 Then
                    If m_GameTime >= 2001 And m_GameTime <= 2400 Then
                        gw.DrawImage(PicLayerCg16.Image, ch_Back5_0_0_Px(4), ch_Back5_0_0_Py(4), CInt(0.5 * (m_GameTime - 2001)), CInt(1.05 * (m_GameTime - 2001)))
                    End If
                    If m_GameTime >= 2401 Then
                        gw.DrawImage(PicLayerCg16.Image, ch_Back5_0_0_Px(4), ch_Back5_0_0_Py(4), 200, 420)
                    End If
                End If
                gw.Dispose()
            End If
            If m_GameTime >= 2601 And m_GameTime <= 3800 Then
                Dim g As Graphics
                ' Each laser gets its own Graphics and Matrix so that one rotation does not carry
                ' over to the other.
                Dim mx As New Drawing2D.Matrix
                '角度　ch_Back5_0_0_Px(2):回転基準X座標　ch_Back5_0_0_Py(2):回転基準Y座標
                mx.RotateAt(1 * (m_GameTime - 2601), New Point(ch_Back5_0_0_Px(2) + 201, ch_Back5_0_0_Py(2) + 588))
                g = Graphics.FromImage(CanvasWork)
                g.Transform = mx
                g.DrawImage(PicBackEnd5_0_3.Image, ch_Back5_0_0_Px(2), ch_Back5_0_0_Py(2), 201 * 2, 294 * 2)
                g.Dispose()
                mx.Dispose()

                Dim g2 As Graphics
                Dim mx2 As New Drawing2D.Matrix
                '角度　ch_Back5_0_0_Px(3):回転基準X座標　ch_Back5_0_0_Py(3):回転基準Y座標
                mx2.RotateAt(-1 * (m_GameTime - 2601), New Point(ch_Back5_0_0_Px(3) + 201, ch_Back5_0_0_Py(3) + 588))
                g2 = Graphics.FromImage(CanvasWork)
                g2.Transform = mx2
                g2.DrawImage(PicBackEnd5_0_3.Image, ch_Back5_0_0_Px(3), ch_Back5_0_0_Py(3), 201 * 2, 294 * 2)
                g2.Dispose()
                mx2.Dispose()
            End If

            'Thank you for playing this game.
            If m_GameTime >= 3601 And m_GameTime <= 3800 Then
                ' Passes 3600, one tick before this window opens, along with the text image.
                Draw_Text_2dCg1_1_1(CanvasWork, PicThankYou1_1.Image, 3600)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Parks every slot 0 to 39 off screen at (-2550, -3550) with zero speed and Active 0. This is
    ''' the only routine here that frees a slot retired with Active 2.
    ''' </summary>
    Sub InitBack_Ob_0_0_5()
        For bob0 = 0 To 39
            'Playerの位置
            ch_Back0_0_5_Ob_Px(bob0) = -2550
            ch_Back0_0_5_Ob_Py(bob0) = -3550
            'キャラの移動量
            ch_Back0_0_5_Ob_Dx(bob0) = 0
            ch_Back0_0_5_Ob_Dy(bob0) = 0
            'Active or Disactive
            ch_Back0_0_5_Ob_Active(bob0) = 0
        Next bob0
    End Sub

    ''' <summary>
    ''' Fills slot bob0 with a start position and a per-tick speed only when the slot is free. Calls
    ''' for a moving or retired slot are ignored, so a moving object cannot be restarted this way.
    ''' </summary>
    Sub PutBack_Ob_0_0_5(bob0 As Integer, PX As Integer, PY As Integer, MPX As Integer, MPY As Integer)
        If ch_Back0_0_5_Ob_Active(bob0) = 0 Then
            'Playerの位置
            ch_Back0_0_5_Ob_Px(bob0) = PX
            ch_Back0_0_5_Ob_Py(bob0) = PY
            'キャラの移動量
            ch_Back0_0_5_Ob_Dx(bob0) = MPX
            ch_Back0_0_5_Ob_Dy(bob0) = MPY
            'Active or Disactive
            ch_Back0_0_5_Ob_Active(bob0) = 1
        End If
    End Sub

    Sub MoveBack_Ob_0_0_5(bob0 As Integer)
        If ch_Back0_0_5_Ob_Active(bob0) = 1 Then
            ch_Back0_0_5_Ob_Px(bob0) += ch_Back0_0_5_Ob_Dx(bob0)
            ch_Back0_0_5_Ob_Py(bob0) += ch_Back0_0_5_Ob_Dy(bob0)

            ' Backgrounds 1 to 8 allow a wider band, -1480 to 2880, before retiring an object.
            ' Other backgrounds use -780 to m_Screen_Height.
            If m_Back_No >= 1 And m_Back_No <= 8 Then
                ' For example, on background 5 an object at Py 2870 with Dy 15 reaches 2885 and is
                ' retired.
                If ch_Back0_0_5_Ob_Py(bob0) <= -1480 Or ch_Back0_0_5_Ob_Py(bob0) >= 2880 Then
                    ch_Back0_0_5_Ob_Px(bob0) = -2550
                    'Playerの位置
                    ch_Back0_0_5_Ob_Py(bob0) = -3550
                    ' State 2 keeps PutBack_Ob_0_0_5 from reusing the slot until InitBack_Ob_0_0_5
                    ' runs again.
                    ch_Back0_0_5_Ob_Active(bob0) = 2
                End If
            Else
                If ch_Back0_0_5_Ob_Py(bob0) <= -780 Or ch_Back0_0_5_Ob_Py(bob0) >= m_Screen_Height Then
                    ch_Back0_0_5_Ob_Px(bob0) = -2550
                    'Playerの位置
                    ch_Back0_0_5_Ob_Py(bob0) = -3550
                    ' Here the slot goes straight back to free, so the next Put call can reuse it.
                    ch_Back0_0_5_Ob_Active(bob0) = 0
                End If
            End If
        End If
    End Sub

End Class
