' Draws two effects anchored to the player position onto the shared work bitmap. One is a lock
' panel that grows open, splits into four quadrants that spread apart and come back together, then
' shrinks away. The other is a set of blade images spinning around a pivot just below that
' position. Both methods only read Form-level state (m_GameTime, ch_Jiki1_1_Px/Py,
' ch_Jiki1_1_Shot1_1_Py_St, ch_Jiki1_1_BonBon_Cnt, m_Back_No, m_Jiki_No and the on flags) and
' never change it. The motion therefore comes entirely from how those values differ between calls.
' DrawJikiLockPanel1_1_1 checks the panel flag and picks the panel image, then hands it to
' Draw_Ptn_JikiLockPanel1_1_1, which does all the placement maths.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws one frame of the panel from Img1, whose source rectangles assume a 160x120 picture cut
    ''' into four 80x60 quadrants. The intact panel's rectangle is anchored at (Px-55, Py-280).
    ''' Outside the three m_GameTime windows below, nothing is drawn.
    ''' </summary>
    Public Sub Draw_Ptn_JikiLockPanel1_1_1(CanvasWork As Bitmap, Img1 As Image)
        ' The Using block disposes the Graphics when the method ends, and every draw goes straight
        ' onto CanvasWork.
        Using g As Graphics = Graphics.FromImage(CanvasWork)
        ' Opening phase, with d = t-321 running from 0 to 79. The rectangle grows by 2 x 1.5 px
        ' per frame about the fixed centre (Px+25, Py-220), which is the centre of the full
        ' 160x120 panel. At t=321 it has zero size. At t=400 it is 158x118.5 at (Px-54,
        ' Py-279.25), one step short of the full panel drawn from t=401.
        If m_GameTime >= 321 And m_GameTime <= 400 Then
            g.DrawImage(Img1, ch_Jiki1_1_Px - 55 + 80 - (m_GameTime - 321), CSng(ch_Jiki1_1_Py - 280 + 60 - 0.75 * (m_GameTime - 321)), 2 * (m_GameTime - 321), CSng(1.5 * (m_GameTime - 321)))
        End If
        ' Hold phase, where ch_Jiki1_1_Shot1_1_Py_St picks the layout. A value of 0 draws the
        ' panel whole, 1..15 spreads the quadrants apart and 16..30 brings them back. Any other
        ' value draws nothing during this window.
        If m_GameTime >= 401 And m_GameTime <= 4900 Then
            ' Whole panel drawn at its full 160x120 size, with no source rectangle, so the
            ' complete image is scaled into it.
            If ch_Jiki1_1_Shot1_1_Py_St = 0 Then
                g.DrawImage(Img1,
                                                        ch_Jiki1_1_Px - 55,
                                                        ch_Jiki1_1_Py - 280,
                                                        160, 120)
            End If
            ' With n = St-1, the left pair moves 5n px left and the right pair 5n px right. The
            ' top pair rises 4n px and the bottom pair drops n px. At St=1, n=0 and the four
            ' source quadrants tile back into the intact 160x120 panel. At St=15, the pieces sit
            ' ±70 px out horizontally, with the top pair 56 px up and the bottom pair 14 px down.
            If ch_Jiki1_1_Shot1_1_Py_St >= 1 And ch_Jiki1_1_Shot1_1_Py_St <= 15 Then
                '左上
                g.DrawImage(Img1,
                                  New Rectangle(New Point(ch_Jiki1_1_Px - 55 - 5 * (ch_Jiki1_1_Shot1_1_Py_St - 1), ch_Jiki1_1_Py - 280 - 4 * (ch_Jiki1_1_Shot1_1_Py_St - 1)), New Size(80, 60)),
                                                        New Rectangle(New Point(0, 0), New Size(80, 60)),
                                                            GraphicsUnit.Pixel)
                '右上
                g.DrawImage(Img1,
                                  New Rectangle(New Point(ch_Jiki1_1_Px - 55 + 80 + 5 * (ch_Jiki1_1_Shot1_1_Py_St - 1), ch_Jiki1_1_Py - 280 - 4 * (ch_Jiki1_1_Shot1_1_Py_St - 1)), New Size(80, 60)),
                                                        New Rectangle(New Point(80, 0), New Size(80, 60)),
                                                            GraphicsUnit.Pixel)
                '左下
                g.DrawImage(Img1,
                                  New Rectangle(New Point(ch_Jiki1_1_Px - 55 - 5 * (ch_Jiki1_1_Shot1_1_Py_St - 1), ch_Jiki1_1_Py - 280 + 60 + (ch_Jiki1_1_Shot1_1_Py_St - 1)), New Size(80, 60)),
                                                        New Rectangle(New Point(0, 60), New Size(80, 60)),
                                                            GraphicsUnit.Pixel)
                '右下
                g.DrawImage(Img1,
                              New Rectangle(New Point(ch_Jiki1_1_Px - 55 + 80 + 5 * (ch_Jiki1_1_Shot1_1_Py_St - 1), ch_Jiki1_1_Py - 280 + 60 + (ch_Jiki1_1_Shot1_1_Py_St - 1)), New Size(80, 60)),
                                                    New Rectangle(New Point(80, 60), New Size(80, 60)),
                                                        GraphicsUnit.Pixel)
            End If
            ' Return movement, with m = St-15 from 1 to 15, measured from base offsets of ±65, -52
            ' (top) and +13 (bottom). At St=16 the left offset is -60, the top offset -48 and the
            ' bottom offset +12; from St=15 the horizontal offset steps from -70 to -60. At St=30
            ' the left and right offsets are +10 and -10, the top +8 and the bottom -2. So the
            ' pieces finish overlapping by 20 px across and 10 px down rather than exactly tiled.
            If ch_Jiki1_1_Shot1_1_Py_St >= 16 And ch_Jiki1_1_Shot1_1_Py_St <= 30 Then
                '左上
                g.DrawImage(Img1,
                                  New Rectangle(New Point(ch_Jiki1_1_Px - 55 - 65 + 5 * (ch_Jiki1_1_Shot1_1_Py_St - 15), ch_Jiki1_1_Py - 280 - 52 + 4 * (ch_Jiki1_1_Shot1_1_Py_St - 15)), New Size(80, 60)),
                                                        New Rectangle(New Point(0, 0), New Size(80, 60)),
                                                            GraphicsUnit.Pixel)
                '右上
                g.DrawImage(Img1,
                                  New Rectangle(New Point(ch_Jiki1_1_Px - 55 + 80 + 65 - 5 * (ch_Jiki1_1_Shot1_1_Py_St - 15), ch_Jiki1_1_Py - 280 - 52 + 4 * (ch_Jiki1_1_Shot1_1_Py_St - 15)), New Size(80, 60)),
                                                        New Rectangle(New Point(80, 0), New Size(80, 60)),
                                                            GraphicsUnit.Pixel)
                '左下
                g.DrawImage(Img1,
                                  New Rectangle(New Point(ch_Jiki1_1_Px - 55 - 65 + 5 * (ch_Jiki1_1_Shot1_1_Py_St - 15), ch_Jiki1_1_Py - 280 + 60 + 13 - (ch_Jiki1_1_Shot1_1_Py_St - 15)), New Size(80, 60)),
                                                        New Rectangle(New Point(0, 60), New Size(80, 60)),
                                                            GraphicsUnit.Pixel)
                '右下
                g.DrawImage(Img1,
                              New Rectangle(New Point(ch_Jiki1_1_Px - 55 + 80 + 65 - 5 * (ch_Jiki1_1_Shot1_1_Py_St - 15), ch_Jiki1_1_Py - 280 + 60 + 13 - (ch_Jiki1_1_Shot1_1_Py_St - 15)), New Size(80, 60)),
                                                    New Rectangle(New Point(80, 60), New Size(80, 60)),
                                                        GraphicsUnit.Pixel)
            End If
        End If
        ' Closing phase, with d = t-4901 from 0 to 79. The start offsets use St directly rather
        ' than St-1, so St=0 starts from the tiled panel. Each piece loses d px of width while its
        ' x shifts by 0.5d, which keeps its horizontal centre fixed. It loses 0.75d px of height
        ' while its y shifts by 0.75d, which keeps its bottom edge fixed. Under Option Strict Off
        ' these Double values are rounded to Integer for Point and Size, so at t=4980 the 1 x 0.75
        ' size becomes 1x1.
        If m_GameTime >= 4901 And m_GameTime <= 4980 Then
            '左上
            g.DrawImage(Img1,
                                  New Rectangle(New Point(ch_Jiki1_1_Px - 55 - 5 * ch_Jiki1_1_Shot1_1_Py_St + 0.5 * (m_GameTime - 4901), ch_Jiki1_1_Py - 280 - 4 * ch_Jiki1_1_Shot1_1_Py_St + 0.75 * (m_GameTime - 4901)), New Size(80 - (m_GameTime - 4901), 60 - 0.75 * (m_GameTime - 4901))),
                                                        New Rectangle(New Point(0, 0), New Size(80, 60)),
                                                            GraphicsUnit.Pixel)
            '右上
            g.DrawImage(Img1,
                                  New Rectangle(New Point(ch_Jiki1_1_Px - 55 + 80 + 5 * ch_Jiki1_1_Shot1_1_Py_St + 0.5 * (m_GameTime - 4901), ch_Jiki1_1_Py - 280 - 4 * ch_Jiki1_1_Shot1_1_Py_St + 0.75 * (m_GameTime - 4901)), New Size(80 - (m_GameTime - 4901), 60 - 0.75 * (m_GameTime - 4901))),
                                                        New Rectangle(New Point(80, 0), New Size(80, 60)),
                                                            GraphicsUnit.Pixel)
            '左下
            g.DrawImage(Img1,
                                  New Rectangle(New Point(ch_Jiki1_1_Px - 55 - 5 * ch_Jiki1_1_Shot1_1_Py_St + 0.5 * (m_GameTime - 4901), ch_Jiki1_1_Py - 280 + 60 + ch_Jiki1_1_Shot1_1_Py_St + 0.75 * (m_GameTime - 4901)), New Size(80 - (m_GameTime - 4901), 60 - 0.75 * (m_GameTime - 4901))),
                                                        New Rectangle(New Point(0, 60), New Size(80, 60)),
                                                            GraphicsUnit.Pixel)
            '右下
            g.DrawImage(Img1,
                              New Rectangle(New Point(ch_Jiki1_1_Px - 55 + 80 + 5 * ch_Jiki1_1_Shot1_1_Py_St + 0.5 * (m_GameTime - 4901), ch_Jiki1_1_Py - 280 + 60 + ch_Jiki1_1_Shot1_1_Py_St + 0.75 * (m_GameTime - 4901)), New Size(80 - (m_GameTime - 4901), 60 - 0.75 * (m_GameTime - 4901))),
                                                    New Rectangle(New Point(80, 60), New Size(80, 60)),
                                                        GraphicsUnit.Pixel)
        End If
        End Using
    End Sub
    ''' <summary>
    ''' Panel entry point. It draws only when m_Lock_Panel_On is 1, mapping m_Jiki_No 1, 2 and 3 to
    ''' PicLockPn1_1, PicLockPn2_1 and PicLockPn3_1. Any other number draws nothing, and at most one
    ''' branch can match.
    ''' </summary>
    Public Sub DrawJikiLockPanel1_1_1(CanvasWork As Bitmap)
        If m_Lock_Panel_On = 1 Then
            If m_Jiki_No = 1 Then
                Draw_Ptn_JikiLockPanel1_1_1(CanvasWork, PicLockPn1_1.Image)
            End If
            If m_Jiki_No = 2 Then
                Draw_Ptn_JikiLockPanel1_1_1(CanvasWork, PicLockPn2_1.Image)
            End If
            If m_Jiki_No = 3 Then
                Draw_Ptn_JikiLockPanel1_1_1(CanvasWork, PicLockPn3_1.Image)
            End If
        End If
    End Sub
#Region "ジキブレードサークル描画"
    ''' <summary>
    ''' Draws spinning blades only when m_Jiki_BladeCircle is 1 and ch_Jiki1_1_BonBon_Cnt is in
    ''' 1..21. m_Back_No sets the blade count: 1 or 4 gives one blade, 2 or 5 gives two and 3 gives
    ''' four; any other value draws none. m_Jiki_No 1..3 picks PicJiki1_Bc1_1, PicJiki2_Bc1_1 or
    ''' PicJiki3_Bc1_1, and other values draw nothing.
    ''' </summary>
    Public Sub Draw_Jiki1_1_BladeCircele1_1_1(CanvasWork As Bitmap)
        If m_Jiki_BladeCircle = 1 Then
            If m_Back_No = 1 Or m_Back_No = 4 Then
                ' The count range bounds the spin: 21 counts at 18 degrees each cover exactly one
                ' full turn.
                If ch_Jiki1_1_BonBon_Cnt >= 1 And ch_Jiki1_1_BonBon_Cnt <= 21 Then
                    If m_Jiki_No = 1 Then
                        '==========================================================================回転描画
                        Dim g1 As Graphics
                        ' Each blade gets its own Matrix, so one rotation never accumulates onto
                        ' another.
                        Dim g2 As Matrix = New Matrix()
                        ' The angle is 18*(cnt-1): cnt 1 gives 0, cnt 11 gives 180 and cnt 21
                        ' gives 360 degrees, ending where it started. The pivot (Px+25, Py+25)
                        ' stays fixed while the player position is unchanged.
                        g2.RotateAt(18 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                        g1 = Graphics.FromImage(CanvasWork)
                        ' Assigning Transform before DrawImage makes the rotation apply to this
                        ' draw; it affects only draws made through g1.
                        g1.Transform = g2
                        ' The 120x360 rectangle at (Px-35, Py-360) has its horizontal centre at
                        ' Px+25, lined up with the pivot. Its bottom edge sits at Py, 25 px above
                        ' the pivot, so at angle 0 the blade points straight up with its tip 385
                        ' px above the pivot.
                        g1.DrawImage(PicJiki1_Bc1_1.Image, ch_Jiki1_1_Px - 35, ch_Jiki1_1_Py - 360, 120, 360)
                        ' The Graphics and Matrix are released once the blade is drawn; the pixels
                        ' stay on CanvasWork.
                        g1.Dispose()
                        g2.Dispose()
                    End If
                    If m_Jiki_No = 2 Then
                        '==========================================================================回転描画
                        Dim g1 As Graphics
                        Dim g2 As Matrix = New Matrix()
                        g2.RotateAt(18 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                        g1 = Graphics.FromImage(CanvasWork)
                        g1.Transform = g2
                        g1.DrawImage(PicJiki2_Bc1_1.Image, ch_Jiki1_1_Px - 35, ch_Jiki1_1_Py - 360, 120, 360)
                        g1.Dispose()
                        g2.Dispose()
                    End If
                    If m_Jiki_No = 3 Then
                        '==========================================================================回転描画
                        Dim g1 As Graphics
                        Dim g2 As Matrix = New Matrix()
                        g2.RotateAt(18 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                        g1 = Graphics.FromImage(CanvasWork)
                        g1.Transform = g2
                        g1.DrawImage(PicJiki3_Bc1_1.Image, ch_Jiki1_1_Px - 35, ch_Jiki1_1_Py - 360, 120, 360)
                        g1.Dispose()
                        g2.Dispose()
                    End If
                End If
            End If
            ' Two blades share the pivot and the count: one at +18*(cnt-1) and its mirror at
            ' -18*(cnt-1). With screen y pointing down, a positive GDI+ angle turns clockwise, so
            ' the pair sweep in opposite directions. They coincide at cnt 1, 11 and 21.
            If m_Back_No = 2 Or m_Back_No = 5 Then
                If ch_Jiki1_1_BonBon_Cnt >= 1 And ch_Jiki1_1_BonBon_Cnt <= 21 Then
                    If m_Jiki_No = 1 Then
                        '==========================================================================回転描画
                        Dim g1 As Graphics
                        Dim g2 As Matrix = New Matrix()
                        g2.RotateAt(18 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                        g1 = Graphics.FromImage(CanvasWork)
                        g1.Transform = g2
                        g1.DrawImage(PicJiki1_Bc1_1.Image, ch_Jiki1_1_Px - 35, ch_Jiki1_1_Py - 360, 120, 360)
                        '--------------------------------------------------------------------------二面目
                        Dim g3 As Graphics
                        Dim g4 As Matrix = New Matrix()
                        ' The negated angle is what makes this blade the mirror image of the first
                        ' one's motion.
                        g4.RotateAt(-18 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                        g3 = Graphics.FromImage(CanvasWork)
                        g3.Transform = g4
                        g3.DrawImage(PicJiki1_Bc1_1.Image, ch_Jiki1_1_Px - 35, ch_Jiki1_1_Py - 360, 120, 360)
                        ' All four objects are disposed only after both blades are drawn, since g3
                        ' and g4 are still in use until the second DrawImage.
                        g1.Dispose()
                        g2.Dispose()
                        g3.Dispose()
                        g4.Dispose()
                    End If
                    ' Same two-blade layout as above, using the second player's blade image.
                    If m_Jiki_No = 2 Then
                        '==========================================================================回転描画
                        Dim g1 As Graphics
                        Dim g2 As Matrix = New Matrix()
                        g2.RotateAt(18 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                        g1 = Graphics.FromImage(CanvasWork)
                        g1.Transform = g2
                        g1.DrawImage(PicJiki2_Bc1_1.Image, ch_Jiki1_1_Px - 35, ch_Jiki1_1_Py - 360, 120, 360)
                        '--------------------------------------------------------------------------二面目
                        Dim g3 As Graphics
                        Dim g4 As Matrix = New Matrix()
                        g4.RotateAt(-18 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                        g3 = Graphics.FromImage(CanvasWork)
                        g3.Transform = g4
                        g3.DrawImage(PicJiki2_Bc1_1.Image, ch_Jiki1_1_Px - 35, ch_Jiki1_1_Py - 360, 120, 360)
                        g1.Dispose()
                        g2.Dispose()
                        g3.Dispose()
                        g4.Dispose()
                    End If
                    ' Same two-blade layout, using the third player's blade image.
                    If m_Jiki_No = 3 Then
                        '==========================================================================回転描画
                        Dim g1 As Graphics
                        Dim g2 As Matrix = New Matrix()
                        g2.RotateAt(18 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                        g1 = Graphics.FromImage(CanvasWork)
                        g1.Transform = g2
                        g1.DrawImage(PicJiki3_Bc1_1.Image, ch_Jiki1_1_Px - 35, ch_Jiki1_1_Py - 360, 120, 360)
                        '--------------------------------------------------------------------------二面目
                        Dim g3 As Graphics
                        Dim g4 As Matrix = New Matrix()
                        g4.RotateAt(-18 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                        g3 = Graphics.FromImage(CanvasWork)
                        g3.Transform = g4
                        g3.DrawImage(PicJiki3_Bc1_1.Image, ch_Jiki1_1_Px - 35, ch_Jiki1_1_Py - 360, 120, 360)
                        g1.Dispose()
                        g2.Dispose()
                        g3.Dispose()
                        g4.Dispose()
                    End If
                End If
            End If
            ' Four blades: the mirrored ±18 pair plus a second pair offset by ±135 degrees, each
            ' turning the same way as its partner in the first pair. At cnt 1 the angles are 0, 0,
            ' 135 and -135. At cnt 6 they are 90, -90, 225 and -225.
            If m_Back_No = 3 Then
                If ch_Jiki1_1_BonBon_Cnt >= 1 And ch_Jiki1_1_BonBon_Cnt <= 21 Then
                    If m_Jiki_No = 1 Then
                        '==========================================================================回転描画
                        Dim g1 As Graphics
                        Dim g2 As Matrix = New Matrix()
                        g2.RotateAt(18 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                        g1 = Graphics.FromImage(CanvasWork)
                        g1.Transform = g2
                        g1.DrawImage(PicJiki1_Bc1_1.Image, ch_Jiki1_1_Px - 35, ch_Jiki1_1_Py - 360, 120, 360)
                        '--------------------------------------------------------------------------二面目
                        Dim g3 As Graphics
                        Dim g4 As Matrix = New Matrix()
                        g4.RotateAt(-18 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                        g3 = Graphics.FromImage(CanvasWork)
                        g3.Transform = g4
                        g3.DrawImage(PicJiki1_Bc1_1.Image, ch_Jiki1_1_Px - 35, ch_Jiki1_1_Py - 360, 120, 360)
                        '--------------------------------------------------------------------------三面目
                        Dim g5 As Graphics
                        Dim g6 As Matrix = New Matrix()
                        ' The third blade starts 135 degrees clockwise of the first blade and then
                        ' keeps a constant 135-degree lead over it.
                        g6.RotateAt(135 + 18 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                        g5 = Graphics.FromImage(CanvasWork)
                        g5.Transform = g6
                        g5.DrawImage(PicJiki1_Bc1_1.Image, ch_Jiki1_1_Px - 35, ch_Jiki1_1_Py - 360, 120, 360)
                        '--------------------------------------------------------------------------四面目
                        Dim g7 As Graphics
                        Dim g8 As Matrix = New Matrix()
                        ' The fourth blade mirrors the third, starting at -135 and turning
                        ' counterclockwise with the second blade.
                        g8.RotateAt(-135 - 18 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                        g7 = Graphics.FromImage(CanvasWork)
                        g7.Transform = g8
                        g7.DrawImage(PicJiki1_Bc1_1.Image, ch_Jiki1_1_Px - 35, ch_Jiki1_1_Py - 360, 120, 360)
                        ' The eight objects are released only after all four blades have been
                        ' drawn onto CanvasWork.
                        g1.Dispose()
                        g2.Dispose()
                        g3.Dispose()
                        g4.Dispose()
                        g5.Dispose()
                        g6.Dispose()
                        g7.Dispose()
                        g8.Dispose()
                    End If
                    ' Same four-blade layout and angles, using the second player's blade image.
                    If m_Jiki_No = 2 Then
                        '==========================================================================回転描画
                        Dim g1 As Graphics
                        Dim g2 As Matrix = New Matrix()
                        g2.RotateAt(18 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                        g1 = Graphics.FromImage(CanvasWork)
                        g1.Transform = g2
                        g1.DrawImage(PicJiki2_Bc1_1.Image, ch_Jiki1_1_Px - 35, ch_Jiki1_1_Py - 360, 120, 360)
                        '--------------------------------------------------------------------------二面目
                        Dim g3 As Graphics
                        Dim g4 As Matrix = New Matrix()
                        g4.RotateAt(-18 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                        g3 = Graphics.FromImage(CanvasWork)
                        g3.Transform = g4
                        g3.DrawImage(PicJiki2_Bc1_1.Image, ch_Jiki1_1_Px - 35, ch_Jiki1_1_Py - 360, 120, 360)
                        '--------------------------------------------------------------------------三面目
                        Dim g5 As Graphics
                        Dim g6 As Matrix = New Matrix()
                        g6.RotateAt(135 + 18 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                        g5 = Graphics.FromImage(CanvasWork)
                        g5.Transform = g6
                        g5.DrawImage(PicJiki2_Bc1_1.Image, ch_Jiki1_1_Px - 35, ch_Jiki1_1_Py - 360, 120, 360)
                        '--------------------------------------------------------------------------四面目
                        Dim g7 As Graphics
                        Dim g8 As Matrix = New Matrix()
                        g8.RotateAt(-135 - 18 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                        g7 = Graphics.FromImage(CanvasWork)
                        g7.Transform = g8
                        g7.DrawImage(PicJiki2_Bc1_1.Image, ch_Jiki1_1_Px - 35, ch_Jiki1_1_Py - 360, 120, 360)
                        g1.Dispose()
                        g2.Dispose()
                        g3.Dispose()
                        g4.Dispose()
                        g5.Dispose()
                        g6.Dispose()
                        g7.Dispose()
                        g8.Dispose()
                    End If
                    ' Same four-blade layout and angles, using the third player's blade image.
                    If m_Jiki_No = 3 Then
                        '==========================================================================回転描画
                        Dim g1 As Graphics
                        Dim g2 As Matrix = New Matrix()
                        g2.RotateAt(18 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                        g1 = Graphics.FromImage(CanvasWork)
                        g1.Transform = g2
                        g1.DrawImage(PicJiki3_Bc1_1.Image, ch_Jiki1_1_Px - 35, ch_Jiki1_1_Py - 360, 120, 360)
                        '--------------------------------------------------------------------------二面目
                        Dim g3 As Graphics
                        Dim g4 As Matrix = New Matrix()
                        g4.RotateAt(-18 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                        g3 = Graphics.FromImage(CanvasWork)
                        g3.Transform = g4
                        g3.DrawImage(PicJiki3_Bc1_1.Image, ch_Jiki1_1_Px - 35, ch_Jiki1_1_Py - 360, 120, 360)
                        '--------------------------------------------------------------------------三面目
                        Dim g5 As Graphics
                        Dim g6 As Matrix = New Matrix()
                        g6.RotateAt(135 + 18 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                        g5 = Graphics.FromImage(CanvasWork)
                        g5.Transform = g6
                        g5.DrawImage(PicJiki3_Bc1_1.Image, ch_Jiki1_1_Px - 35, ch_Jiki1_1_Py - 360, 120, 360)
                        '--------------------------------------------------------------------------四面目
                        Dim g7 As Graphics
                        Dim g8 As Matrix = New Matrix()
                        g8.RotateAt(-135 - 18 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))
                        g7 = Graphics.FromImage(CanvasWork)
                        g7.Transform = g8
                        g7.DrawImage(PicJiki3_Bc1_1.Image, ch_Jiki1_1_Px - 35, ch_Jiki1_1_Py - 360, 120, 360)
                        g1.Dispose()
                        g2.Dispose()
                        g3.Dispose()
                        g4.Dispose()
                        g5.Dispose()
                        g6.Dispose()
                        g7.Dispose()
                        ' Once disposed, nothing is held between calls, and every frame builds its
                        ' Graphics and Matrix objects again from the current counters.
                        g8.Dispose()
                    End If
                End If
            End If
        End If
    End Sub
#End Region
End Class
