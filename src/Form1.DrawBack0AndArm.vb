' Paints tiled, scrolling background layers and a pair of rotating arm sprites onto a bitmap the
' caller passes in. Draw_Back0_0_0 is the entry point and works only for background numbers 0 and
' 1. It draws the parent tile layer, then the child sprites chosen by m_GameTime, then the
' scrolling branch pieces, then the arms. Before drawing the arms it calls Move_Back_Arm0_0_0 to
' set their positions, and Draw_Back_Arm0_0_0 reads those positions back. Each later draw paints
' over earlier ones, so call order sets the layering, and all routines share state through form
' fields such as m_Back_No, m_GameTime, the scroll origins below and the ch_Back5_0_0 arrays.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scroll origins (P) and deltas (D) of the background layers; this file only reads the
    ''' Back4_0_0, Back0_0_1, Back0_0_2 and Back0_0_3 positions, as top-left anchors for repeated
    ''' tiles.
    ''' </summary>
    Public ch_Back0_0_1_Px, ch_Back0_0_1_Py As Integer
    Public ch_Back0_0_2_Px, ch_Back0_0_2_Py As Integer
    Public ch_Back0_0_3_Px, ch_Back0_0_3_Py As Integer
    Public ch_Back4_0_0_Px, ch_Back4_0_0_Py As Integer
    Public ch_Back0_0_0_Px, ch_Back0_0_0_Py, ch_Back0_0_4_Py As Integer
    Public ch_Back0_0_0_Dx, ch_Back0_0_0_Dy, ch_Back0_0_1_Dx, ch_Back0_0_1_Dy As Integer
    Public ch_Back0_0_2_Dx, ch_Back0_0_2_Dy, ch_Back0_0_3_Dx, ch_Back0_0_3_Dy As Integer
    Public ch_Back4_0_0_Dx, ch_Back4_0_0_Dy, ch_Back4_0_1_Px, ch_Back4_0_1_Py As Integer
    Public ch_Back4_0_1_Dx, ch_Back4_0_1_Dy, ch_Back4_0_2_Dx, ch_Back4_0_2_Dy As Integer
    Public ch_Back4_0_3_Dx, ch_Back4_0_3_Dy As Integer

    ''' <summary>
    ''' Builds two 400-wide columns, each four 300-high rows tall, from an image at least 800x600:
    ''' the left column takes source x 0–400, the right takes 400–800, and rows alternate the top
    ''' and bottom halves of the source.
    ''' </summary>
    Public Sub Ptn_DrawBack4_0_0(ByVal CanvasWork As Bitmap, ByVal Img As Image)

        '1P
        Dim g0_0 As Graphics
        g0_0 = System.Drawing.Graphics.FromImage(CanvasWork)
        ' Rows at Py-600, Py-300, Py and Py+300 repeat the 600-high source twice, so the seam
        ' stays continuous as Py scrolls; e.g. Py=150 puts tiles at -450, -150, 150 and 450,
        ' covering -450 to 750.
        g0_0.DrawImage(Img, _
                       New Rectangle(New Point(ch_Back4_0_0_Px, ch_Back4_0_0_Py - 600), New Size(400, 300)), _
                       New Rectangle(New Point(0, 0), New Size(400, 300)), _
                       GraphicsUnit.Pixel)
        g0_0.Dispose()

        Dim g0_1 As Graphics
        g0_1 = System.Drawing.Graphics.FromImage(CanvasWork)
        g0_1.DrawImage(Img, _
                       New Rectangle(New Point(ch_Back4_0_0_Px, ch_Back4_0_0_Py - 300), New Size(400, 300)), _
                       New Rectangle(New Point(0, 300), New Size(400, 300)), _
                       GraphicsUnit.Pixel)
        g0_1.Dispose()

        Dim g0_2 As Graphics
        g0_2 = System.Drawing.Graphics.FromImage(CanvasWork)
        g0_2.DrawImage(Img, _
                       New Rectangle(New Point(ch_Back4_0_0_Px, ch_Back4_0_0_Py), New Size(400, 300)), _
                       New Rectangle(New Point(0, 0), New Size(400, 300)), _
                       GraphicsUnit.Pixel)
        g0_2.Dispose()

        Dim g0_3 As Graphics
        g0_3 = System.Drawing.Graphics.FromImage(CanvasWork)
        g0_3.DrawImage(Img, _
                       New Rectangle(New Point(ch_Back4_0_0_Px, ch_Back4_0_0_Py + 300), New Size(400, 300)), _
                       New Rectangle(New Point(0, 300), New Size(400, 300)), _
                       GraphicsUnit.Pixel)
        g0_3.Dispose()


        '2P
        Dim g1_0 As Graphics
        g1_0 = System.Drawing.Graphics.FromImage(CanvasWork)
        ' Same four-row stack shifted 400 right, using the right half of the source so the two
        ' columns join edge to edge.
        g1_0.DrawImage(Img, _
                       New Rectangle(New Point(ch_Back4_0_0_Px + 400, ch_Back4_0_0_Py - 600), New Size(400, 300)), _
                       New Rectangle(New Point(400, 0), New Size(400, 300)), _
                       GraphicsUnit.Pixel)
        g1_0.Dispose()

        Dim g1_1 As Graphics
        g1_1 = System.Drawing.Graphics.FromImage(CanvasWork)
        g1_1.DrawImage(Img, _
                       New Rectangle(New Point(ch_Back4_0_0_Px + 400, ch_Back4_0_0_Py - 300), New Size(400, 300)), _
                       New Rectangle(New Point(400, 300), New Size(400, 300)), _
                       GraphicsUnit.Pixel)
        g1_1.Dispose()

        Dim g1_2 As Graphics
        g1_2 = System.Drawing.Graphics.FromImage(CanvasWork)
        g1_2.DrawImage(Img, _
                       New Rectangle(New Point(ch_Back4_0_0_Px + 400, ch_Back4_0_0_Py), New Size(400, 300)), _
                       New Rectangle(New Point(400, 0), New Size(400, 300)), _
                       GraphicsUnit.Pixel)
        g1_2.Dispose()

        Dim g1_3 As Graphics
        g1_3 = System.Drawing.Graphics.FromImage(CanvasWork)
        g1_3.DrawImage(Img, _
                       New Rectangle(New Point(ch_Back4_0_0_Px + 400, ch_Back4_0_0_Py + 300), New Size(400, 300)), _
                       New Rectangle(New Point(400, 300), New Size(400, 300)), _
                       GraphicsUnit.Pixel)
        g1_3.Dispose()


    End Sub

    ''' <summary>
    ''' Unlike Ptn_DrawBack4_0_0, this uses the whole-image DrawImage overload, so Img is scaled
    ''' into every 400x300 cell. The cells form a 4x4 grid covering 1600x1200 pixels from (Px-400,
    ''' Py-600). One Graphics object serves all sixteen draws.
    ''' </summary>
    Public Sub Ptn_DrawBack0_0_0_a(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        Dim g As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)

        ' Column at Px-400, so the grid also covers the area left of the anchor while it scrolls
        ' right.
        g.DrawImage(Img, ch_Back0_0_3_Px - 400, ch_Back0_0_3_Py - 600, 400, 300)
        g.DrawImage(Img, ch_Back0_0_3_Px - 400, ch_Back0_0_3_Py - 300, 400, 300)
        g.DrawImage(Img, ch_Back0_0_3_Px - 400, ch_Back0_0_3_Py, 400, 300)
        g.DrawImage(Img, ch_Back0_0_3_Px - 400, ch_Back0_0_3_Py + 300, 400, 300)

        g.DrawImage(Img, ch_Back0_0_3_Px, ch_Back0_0_3_Py - 600, 400, 300)
        g.DrawImage(Img, ch_Back0_0_3_Px + 400, ch_Back0_0_3_Py - 600, 400, 300)
        g.DrawImage(Img, ch_Back0_0_3_Px, ch_Back0_0_3_Py - 300, 400, 300)
        g.DrawImage(Img, ch_Back0_0_3_Px + 400, ch_Back0_0_3_Py - 300, 400, 300)

        g.DrawImage(Img, ch_Back0_0_3_Px, ch_Back0_0_3_Py, 400, 300)
        g.DrawImage(Img, ch_Back0_0_3_Px + 400, ch_Back0_0_3_Py, 400, 300)
        g.DrawImage(Img, ch_Back0_0_3_Px, ch_Back0_0_3_Py + 300, 400, 300)
        g.DrawImage(Img, ch_Back0_0_3_Px + 400, ch_Back0_0_3_Py + 300, 400, 300)

        ' Fourth column at Px+800 completes the grid's right side.
        g.DrawImage(Img, ch_Back0_0_3_Px + 400 + 400, ch_Back0_0_3_Py - 600, 400, 300)
        g.DrawImage(Img, ch_Back0_0_3_Px + 400 + 400, ch_Back0_0_3_Py - 300, 400, 300)
        g.DrawImage(Img, ch_Back0_0_3_Px + 400 + 400, ch_Back0_0_3_Py, 400, 300)
        g.DrawImage(Img, ch_Back0_0_3_Px + 400 + 400, ch_Back0_0_3_Py + 300, 400, 300)

        g.Dispose()
    End Sub

    ''' <summary>
    ''' Pins both arms to fixed spots while background 0 or 1 is active and m_GameTime is between 1
    ''' and 800. The values are reset on every call, so any other change to these entries is
    ''' overwritten each frame in that window. Draw_Back_Arm0_0_0 reads them right after.
    ''' </summary>
    Public Sub Move_Back_Arm0_0_0()

        If m_Back_No = 0 Or m_Back_No = 1 Then
            If m_GameTime >= 1 And m_GameTime <= 800 Then
                ' Left arm at (-201, 60); with the 201/588 pivot offsets used in drawing, it
                ' pivots about (0, 648).
                ch_Back5_0_0_Dx(2) = -201
                ch_Back5_0_0_Dy(2) = 60
                ch_Back5_0_0_Px(2) = ch_Back5_0_0_Dx(2)
                ch_Back5_0_0_Py(2) = ch_Back5_0_0_Dy(2)
                ' Right arm sits 800 further right, at (599, 60), so its pivot is (800, 648),
                ' mirroring the left arm.
                ch_Back5_0_0_Dx(3) = 599
                ch_Back5_0_0_Dy(3) = 60
                ch_Back5_0_0_Px(3) = ch_Back5_0_0_Dx(3)
                ch_Back5_0_0_Py(3) = ch_Back5_0_0_Dy(3)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Draws both arms from the same 402x588 image, each rotated about its bottom-centre (P + 201,
    ''' P + 588). A new Matrix and Graphics are made and disposed per arm so one arm's transform
    ''' never affects the other's draw. Nothing is drawn outside times 1–800.
    ''' </summary>
    Public Sub Draw_Back_Arm0_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No = 0 Or m_Back_No = 1 Then

            If m_GameTime >= 1 And m_GameTime <= 600 Then

                '左腕
                Dim g0_2_0 As Graphics
                Dim mtrx0_2_0 As New System.Drawing.Drawing2D.Matrix
                ' From 1 to 600 the arms are held still, tilted 30 degrees in opposite directions.
                mtrx0_2_0.RotateAt(30, New Point(ch_Back5_0_0_Px(2) + 201, ch_Back5_0_0_Py(2) + 588))
                g0_2_0 = System.Drawing.Graphics.FromImage(CanvasWork)
                g0_2_0.Transform = mtrx0_2_0
                g0_2_0.DrawImage(PicBackEnd5_0_3.Image, ch_Back5_0_0_Px(2), ch_Back5_0_0_Py(2), 402, 588)
                g0_2_0.Dispose()
                mtrx0_2_0.Dispose()


                '右腕
                Dim g0_3_0 As Graphics
                Dim mtrx0_3_0 As New System.Drawing.Drawing2D.Matrix
                mtrx0_3_0.RotateAt(-30, New Point(ch_Back5_0_0_Px(3) + 201, ch_Back5_0_0_Py(3) + 588))
                g0_3_0 = System.Drawing.Graphics.FromImage(CanvasWork)
                g0_3_0.Transform = mtrx0_3_0
                g0_3_0.DrawImage(PicBackEnd5_0_3.Image, ch_Back5_0_0_Px(3), ch_Back5_0_0_Py(3), 402, 588)
                g0_3_0.Dispose()
                mtrx0_3_0.Dispose()

            End If

            ' From 601 to 800 each arm turns 1 degree per tick toward the other side. At 631 both
            ' are at 0 (upright), and at 800 the left reaches 30-199 = -169 and the right +169.
            If m_GameTime >= 601 And m_GameTime <= 800 Then

                '左腕
                Dim g0_2_0 As Graphics
                Dim mtrx0_2_0 As New System.Drawing.Drawing2D.Matrix
                mtrx0_2_0.RotateAt(30 - 1 * (m_GameTime - 601), New Point(ch_Back5_0_0_Px(2) + 201, ch_Back5_0_0_Py(2) + 588))
                g0_2_0 = System.Drawing.Graphics.FromImage(CanvasWork)
                g0_2_0.Transform = mtrx0_2_0
                g0_2_0.DrawImage(PicBackEnd5_0_3.Image, ch_Back5_0_0_Px(2), ch_Back5_0_0_Py(2), 402, 588)
                g0_2_0.Dispose()
                mtrx0_2_0.Dispose()


                '右腕
                Dim g0_3_0 As Graphics
                Dim mtrx0_3_0 As New System.Drawing.Drawing2D.Matrix
                ' Mirror of the left arm's formula with the signs swapped, so the two stay
                ' symmetric about the vertical.
                mtrx0_3_0.RotateAt(-30 + 1 * (m_GameTime - 601), New Point(ch_Back5_0_0_Px(3) + 201, ch_Back5_0_0_Py(3) + 588))
                g0_3_0 = System.Drawing.Graphics.FromImage(CanvasWork)
                g0_3_0.Transform = mtrx0_3_0
                g0_3_0.DrawImage(PicBackEnd5_0_3.Image, ch_Back5_0_0_Px(3), ch_Back5_0_0_Py(3), 402, 588)
                g0_3_0.Dispose()
                mtrx0_3_0.Dispose()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Top-level background painter for numbers 0 and 1, run once m_GameTime reaches 1 and
    ''' m_Back_Object_Level is 0 or more. Layer order is: parent tiles, timed child sprites,
    ''' scrolling branch pieces, then the arms last so they sit on top of everything.
    ''' </summary>
    Public Sub Draw_Back0_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No = 0 Or m_Back_No = 1 Then
            If m_GameTime >= 1 Then


                ' The shared Graphics g serves only the branch-piece draws further down. The
                ' helper calls and the timed sprites open their own Graphics on the same bitmap.
                If m_Back_Object_Level >= 0 Then
                    Dim g As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)


                    '親背景レイヤー(Lv0のスクロールする背景)描画
                    If m_Back_No = 0 Or m_Back_No = 1 Then
                        ' Parent tiles go first because every later draw in this method paints
                        ' over them.
                        Ptn_DrawBack0_0_0(CanvasWork, PicBack0_0_0.Image)
                        Ptn_DrawBack0_0_0_a(CanvasWork, PicBack0_0_0_a.Image)

                    End If


                    'ストーリー進行
                    If m_GameTime >= 1 And m_GameTime <= 600 Then

                        '子のスクロール(親と合わせて動く背景)描画
                        Dim ge0_w_d_1 As Graphics
                        ' Order inside this block matters: the lower piece at (202,326), then the
                        ' vertical piece at (354,0), then the 422x600 mask over both, then the
                        ' upper piece at (202,226) on top of the mask.
                        ge0_w_d_1 = System.Drawing.Graphics.FromImage(CanvasWork)
                        ge0_w_d_1.DrawImage(PicBack0_0_0_Waka_D_1_0_0.Image, 202, 326, 396, 160)
                        ge0_w_d_1.Dispose()

                        '子のスクロールに隠れて見えなくなる物　描画
                        Dim ge0_branch_3 As Graphics
                        ge0_branch_3 = System.Drawing.Graphics.FromImage(CanvasWork)
                        ge0_branch_3.DrawImage(PicBack0_0_0_Bou0_0_3.Image, 354, 0, 92, 600)
                        ge0_branch_3.Dispose()
                        Dim ge0_msk As Graphics
                        ge0_msk = System.Drawing.Graphics.FromImage(CanvasWork)
                        ge0_msk.DrawImage(PicBack0_0_0_Mk0_0_0.Image, 189, 0, 422, 600)
                        ge0_msk.Dispose()

                        '子のスクロール(親と合わせて動く背景)描画
                        Dim ge0_w_u_1 As Graphics
                        ge0_w_u_1 = System.Drawing.Graphics.FromImage(CanvasWork)
                        ge0_w_u_1.DrawImage(PicBack0_0_0_Waka_U_1_0_0.Image, 202, 226, 396, 160)
                        ge0_w_u_1.Dispose()


                    End If

                    ' Same four sprites in the same order, each slid down 2 pixels per tick. At
                    ' 751 they are 300 lower, and at 900 they are 598 lower. After 900 none of
                    ' them is drawn.
                    If m_GameTime >= 601 And m_GameTime <= 900 Then
                        '子のスクロール(親と合わせて動く背景)描画
                        Dim ge0_w_d_1 As Graphics
                        ge0_w_d_1 = System.Drawing.Graphics.FromImage(CanvasWork)
                        ' The shared 2*(m_GameTime-601) offset keeps all four sprites moving
                        ' together, so they stay aligned with each other.
                        ge0_w_d_1.DrawImage(PicBack0_0_0_Waka_D_1_0_0.Image, 202, 326 + 2 * (m_GameTime - 601), 396, 160)
                        ge0_w_d_1.Dispose()
                        '子のスクロールに隠れて見えなくなる物　描画
                        Dim ge0_branch_3 As Graphics
                        ge0_branch_3 = System.Drawing.Graphics.FromImage(CanvasWork)
                        ge0_branch_3.DrawImage(PicBack0_0_0_Bou0_0_3.Image, 354, 0 + 2 * (m_GameTime - 601), 92, 600)
                        ge0_branch_3.Dispose()
                        Dim ge0_msk As Graphics
                        ge0_msk = System.Drawing.Graphics.FromImage(CanvasWork)
                        ge0_msk.DrawImage(PicBack0_0_0_Mk0_0_0.Image, 189, 0 + 2 * (m_GameTime - 601), 422, 600)
                        ge0_msk.Dispose()

                        '子のスクロール(親と合わせて動く背景)描画
                        Dim ge0_w_u_1 As Graphics
                        ge0_w_u_1 = System.Drawing.Graphics.FromImage(CanvasWork)
                        ge0_w_u_1.DrawImage(PicBack0_0_0_Waka_U_1_0_0.Image, 202, 226 + 2 * (m_GameTime - 601), 396, 160)
                        ge0_w_u_1.Dispose()
                    End If



                    '枝用移動分岐物
                    g.DrawImage(PicBack0_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 1200, 404, 164)
                    ' Two columns of lower pieces 800 apart, each 404 wide and centred on Px and
                    ' on Px+800. Four rows, 300 apart from Py-1200 to Py-300, keep the column
                    ' filled as Py scrolls.
                    g.DrawImage(PicBack0_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 900, 404, 164)
                    g.DrawImage(PicBack0_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 600, 404, 164)
                    g.DrawImage(PicBack0_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 300, 404, 164)
                    g.DrawImage(PicBack0_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 1200, 404, 164)
                    g.DrawImage(PicBack0_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 900, 404, 164)
                    g.DrawImage(PicBack0_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 600, 404, 164)
                    g.DrawImage(PicBack0_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 300, 404, 164)


                    '枝用左移動分岐物
                    g.DrawImage(PicBack0_0_0_Bou0_0_1.Image, ch_Back0_0_1_Px, ch_Back0_0_1_Py - 600, 46, 600)
                    ' A 46-wide, 600-high bar drawn twice (at Py-600 and Py) so it tiles
                    ' vertically without a gap.
                    g.DrawImage(PicBack0_0_0_Bou0_0_1.Image, ch_Back0_0_1_Px, ch_Back0_0_1_Py, 46, 600)

                    '枝用右移動分岐物
                    g.DrawImage(PicBack0_0_0_Bou0_0_2.Image, ch_Back0_0_1_Px + 754, ch_Back0_0_1_Py - 600, 46, 600)
                    ' The right bar starts at Px+754, so its right edge lands at Px+800, matching
                    ' the 800-pixel spacing of the other pieces.
                    g.DrawImage(PicBack0_0_0_Bou0_0_2.Image, ch_Back0_0_1_Px + 754, ch_Back0_0_1_Py, 46, 600)

                    '放射状軌道物
                    g.DrawImage(PicBack0_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 90 - 1200, 404, 164)
                    ' Upper pieces use the same grid as the lower ones but sit 90 pixels higher.
                    ' They are drawn after the bars, so they cover the bars where the two overlap.
                    g.DrawImage(PicBack0_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 90 - 900, 404, 164)
                    g.DrawImage(PicBack0_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 90 - 600, 404, 164)
                    g.DrawImage(PicBack0_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 90 - 300, 404, 164)
                    g.DrawImage(PicBack0_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 90 - 1200, 404, 164)
                    g.DrawImage(PicBack0_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 90 - 900, 404, 164)
                    g.DrawImage(PicBack0_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 90 - 600, 404, 164)
                    g.DrawImage(PicBack0_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 90 - 300, 404, 164)

                    '腕の移動
                    Move_Back_Arm0_0_0()

                    '腕の描画
                    Draw_Back_Arm0_0_0(CanvasWork)


                    ' g is disposed only after the arm routines have run. Those routines use their
                    ' own Graphics objects, so they do not depend on g.
                    g.Dispose()
                End If

            End If


        End If


    End Sub

#Region "「Form1.Designer.vb」で定義されていたもの"
#End Region

End Class
