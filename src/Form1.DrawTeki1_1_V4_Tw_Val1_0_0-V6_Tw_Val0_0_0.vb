Imports System.Drawing.Imaging
Imports System.Media

Partial Public Class Form1

    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Draws the Val1 enemies of stages 4 and 5 onto CanvasWork; other stage numbers draw nothing.
    ''' It reads the Val1 arrays with i up to 48 and j up to 39, so every Val1 array needs at least
    ''' those upper bounds. The only state it changes is stf.
    ''' </summary>
    Sub DrawTeki1_1_V4_Tw_Val1_0_0(ByVal CanvasWork As Bitmap)


        ' g and m are reassigned for each enemy that passes the tests and are disposed before the
        ' loop moves on. At most one Graphics and one Matrix from these two variables are open at
        ' any moment.
        Dim g As System.Drawing.Graphics
        Dim m As System.Drawing.Drawing2D.Matrix

        ' Stage 4 draws groups 19-21, then 22-25, then 46-48, so a later group is painted over an
        ' earlier one where they overlap.
        If Me.m_Back_No = 4 Then

            ' Groups 19-21 all use the 24x46 sprite. i picks the group and j the member, and both
            ' index the same two-dimensional Val1 arrays (active, bonbon, x, y, dr, stf).
            For i = 19 To 21

                ' Every member 0-39 of the group is visited on each call. The flag tests inside
                ' decide which members reach the canvas.
                For j = 0 To 39

                    ' Only active exactly 1 and bonbon exactly 0 let an enemy be drawn; any other
                    ' value skips it with no error.
                    If Me.ch_Teki1_1_V4_Tw_Val1_0_0_active(i, j) = 1 Then
                        If Me.ch_Teki1_1_V4_Tw_Val1_0_0_bonbon(i, j) = 0 Then

                            ' This test repeats the loop's stage and group range. When a group
                            ' range changes, change both, or the added rows are skipped.
                            If Me.m_Back_No = 4 And i >= 19 And i <= 21 Then


                                '描画用キャンパスを生成

                                m = New System.Drawing.Drawing2D.Matrix()
                                ' The heading in dr is in radians and is turned into whole
                                ' degrees, with CInt rounding to the nearest integer. The -90
                                ' offset means a heading of π/2 draws the image unrotated, 0 gives
                                ' -90 degrees and π gives +90 degrees. The pivot (x+5, y+5) is the
                                ' centre of every sprite rectangle in these methods, so the sprite
                                ' spins in place around its own middle.
                                m.RotateAt(CInt(-90 + Me.ch_Teki1_1_V4_Tw_Val1_0_0_dr(i, j) * 180 / Math.PI), New Point(Me.ch_Teki1_1_V4_Tw_Val1_0_0_x(i, j) + 5, Me.ch_Teki1_1_V4_Tw_Val1_0_0_y(i, j) + 5))


                                ' Each enemy gets its own Graphics on CanvasWork, which starts
                                ' with the identity transform. One enemy's rotation therefore
                                ' never carries over to the next.
                                g = System.Drawing.Graphics.FromImage(CanvasWork)

                                ' Transform must be set before the first DrawImage. Both the body
                                ' and the flash then go through the rotation; a draw made before
                                ' this line would land unrotated.
                                g.Transform = m

                                ' Destination and source rectangles are the same size, so the
                                ' image is drawn 1:1 from its top-left corner. The offsets -7 and
                                ' -18 with size 24x46 put its centre at x-7+12 = x+5 and y-18+23 =
                                ' y+5, on the pivot. Changing offset or size without keeping that
                                ' centre makes the sprite swing around the pivot instead of
                                ' turning in place.
                                g.DrawImage(Me.PicSt4_Ktf1_9_Val01.Image, New System.Drawing.Rectangle(New Point(Me.ch_Teki1_1_V4_Tw_Val1_0_0_x(i, j) - 7, Me.ch_Teki1_1_V4_Tw_Val1_0_0_y(i, j) - 18), New System.Drawing.Size(24, 46)), New System.Drawing.Rectangle(New Point(0, 0), New System.Drawing.Size(24, 46)), GraphicsUnit.Pixel)

                                ' The flash uses the same rotated Graphics and is drawn after the
                                ' body, so it lies over the sprite and turns with it. Its 18x18
                                ' box starts at (x-4, y-28), so its centre (x+5, y-19) sits 24
                                ' pixels above the pivot before rotation. Clearing stf after
                                ' drawing makes the flash last one frame; it shows again only when
                                ' stf is set back to 1. An enemy that is skipped is not drawn and
                                ' keeps stf at 1 until it is drawn.
                                If Me.ch_Teki1_1_V4_Tw_Val1_0_0_stf(i, j) = 1 Then
                                    '敵が星形の場合、スターフラッシュで描く
                                    g.DrawImage(Me.PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(Me.ch_Teki1_1_V4_Tw_Val1_0_0_x(i, j) - 4, Me.ch_Teki1_1_V4_Tw_Val1_0_0_y(i, j) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)

                                    '消す
                                    Me.ch_Teki1_1_V4_Tw_Val1_0_0_stf(i, j) = 0
                                End If
                                ' The Graphics is released only after this enemy's body and
                                ' optional flash are on CanvasWork. What was drawn stays in the
                                ' bitmap after disposal.
                                g.Dispose()
                                ' The matrix is released after the Graphics that used it. A new
                                ' one is built for the next enemy, because each enemy has its own
                                ' angle and pivot.
                                m.Dispose()

                            End If


                        End If
                    End If


                Next j
            Next i

            ' Groups 22-25 are drawn after 19-21 with the 32x28 image. It is wider than tall,
            ' unlike the other Val1 sprites of stage 4.
            For i = 22 To 25

                ' Same 0-39 member range as the first loop. All Val1 groups share the same arrays,
                ' so only i tells the groups apart.
                For j = 0 To 39

                    If Me.ch_Teki1_1_V4_Tw_Val1_0_0_active(i, j) = 1 Then
                        If Me.ch_Teki1_1_V4_Tw_Val1_0_0_bonbon(i, j) = 0 Then

                            If Me.m_Back_No = 4 And i >= 22 And i <= 25 Then


                                '描画用キャンパスを生成

                                m = New System.Drawing.Drawing2D.Matrix()
                                ' Worked angles: a heading of π/4 gives CInt(-90 + 45) = -45
                                ' degrees. A heading of 0.1 gives -90 + 5.73 = -84.27, which
                                ' becomes -84.
                                m.RotateAt(CInt(-90 + Me.ch_Teki1_1_V4_Tw_Val1_0_0_dr(i, j) * 180 / Math.PI), New Point(Me.ch_Teki1_1_V4_Tw_Val1_0_0_x(i, j) + 5, Me.ch_Teki1_1_V4_Tw_Val1_0_0_y(i, j) + 5))


                                ' Graphics.FromImage throws for a bitmap with an indexed pixel
                                ' format. CanvasWork must therefore be a bitmap that GDI+ can draw
                                ' onto.
                                g = System.Drawing.Graphics.FromImage(CanvasWork)

                                ' RotateAt turns clockwise on screen for a positive angle, because
                                ' the y axis points down. The -90 offset therefore turns a zero
                                ' heading a quarter turn counter-clockwise.
                                g.Transform = m

                                ' The 32x28 box at (x-11, y-9) centres on x-11+16 = x+5 and y-9+14
                                ' = y+5. That is the pivot, so this wide sprite also spins in
                                ' place.
                                g.DrawImage(Me.PicSt4_Ktf2_3_Val02.Image, New System.Drawing.Rectangle(New Point(Me.ch_Teki1_1_V4_Tw_Val1_0_0_x(i, j) - 11, Me.ch_Teki1_1_V4_Tw_Val1_0_0_y(i, j) - 9), New System.Drawing.Size(32, 28)), New System.Drawing.Rectangle(New Point(0, 0), New System.Drawing.Size(32, 28)), GraphicsUnit.Pixel)

                                ' The flash box is the same in every loop of both methods: (x-4,
                                ' y-28) at 18x18. A flash therefore sits at the same spot relative
                                ' to the pivot, whatever body is under it.
                                If Me.ch_Teki1_1_V4_Tw_Val1_0_0_stf(i, j) = 1 Then
                                    '敵が星形の場合、スターフラッシュで描く
                                    g.DrawImage(Me.PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(Me.ch_Teki1_1_V4_Tw_Val1_0_0_x(i, j) - 4, Me.ch_Teki1_1_V4_Tw_Val1_0_0_y(i, j) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)

                                    '消す
                                    Me.ch_Teki1_1_V4_Tw_Val1_0_0_stf(i, j) = 0
                                End If
                                ' Disposal runs for every enemy that was drawn, with or without a
                                ' flash, so an iteration leaves no open Graphics behind.
                                g.Dispose()
                                m.Dispose()

                            End If


                        End If
                    End If


                Next j
            Next i

            ' Groups 46-48 are painted last in stage 4, over groups 19-25. The same indexes are
            ' drawn again in stage 5 below, there with other images.
            For i = 46 To 48

                For j = 0 To 39

                    If Me.ch_Teki1_1_V4_Tw_Val1_0_0_active(i, j) = 1 Then
                        If Me.ch_Teki1_1_V4_Tw_Val1_0_0_bonbon(i, j) = 0 Then

                            If Me.m_Back_No = 4 And i >= 46 And i <= 48 Then


                                ' g2 and m2 are declared inside this If block, so each drawn enemy
                                ' gets fresh variables. They play the same roles as g and m in the
                                ' loops above.
                                Dim g2 As System.Drawing.Graphics
                                Dim m2 As System.Drawing.Drawing2D.Matrix

                                '描画用キャンパスを生成

                                m2 = New System.Drawing.Drawing2D.Matrix()
                                ' The pivot is (x+5, y+5) again, and the 18x38 box below is
                                ' centred on it.
                                m2.RotateAt(CInt(-90 + Me.ch_Teki1_1_V4_Tw_Val1_0_0_dr(i, j) * 180 / Math.PI), New Point(Me.ch_Teki1_1_V4_Tw_Val1_0_0_x(i, j) + 5, Me.ch_Teki1_1_V4_Tw_Val1_0_0_y(i, j) + 5))


                                g2 = System.Drawing.Graphics.FromImage(CanvasWork)

                                g2.Transform = m2

                                ' The 18x38 box at (x-4, y-14) has its centre at x-4+9 = x+5 and
                                ' y-14+19 = y+5.
                                g2.DrawImage(Me.PicSt4_Ktf4_1_Val02.Image, New System.Drawing.Rectangle(New Point(Me.ch_Teki1_1_V4_Tw_Val1_0_0_x(i, j) - 4, Me.ch_Teki1_1_V4_Tw_Val1_0_0_y(i, j) - 14), New System.Drawing.Size(18, 38)), New System.Drawing.Rectangle(New Point(0, 0), New System.Drawing.Size(18, 38)), GraphicsUnit.Pixel)

                                ' Before rotation the flash spans x-4 to x+14 and y-28 to y-10. It
                                ' covers the same columns as this 18-wide body and overlaps the
                                ' body's top rows y-14 to y-10.
                                If Me.ch_Teki1_1_V4_Tw_Val1_0_0_stf(i, j) = 1 Then
                                    '敵が星形の場合、スターフラッシュで描く
                                    g2.DrawImage(Me.PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(Me.ch_Teki1_1_V4_Tw_Val1_0_0_x(i, j) - 4, Me.ch_Teki1_1_V4_Tw_Val1_0_0_y(i, j) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)

                                    '消す
                                    Me.ch_Teki1_1_V4_Tw_Val1_0_0_stf(i, j) = 0
                                End If
                                g2.Dispose()
                                m2.Dispose()

                            End If


                        End If
                    End If


                Next j
            Next i

        End If

        ' Stage 5 handles only groups 46-48, so groups 19-25 are not drawn by this method in that
        ' stage. m_Back_No is not changed here, so at most one of the two stage blocks runs in a
        ' call.
        If Me.m_Back_No = 5 Then

            ' The group range 46-48 matches the stage 4 loop. The same group indexes get a
            ' different image once the stage changes.
            For i = 46 To 48

                For j = 0 To 39

                    ' Stage 5 reads the same Val1 active, bonbon and stf entries as stage 4. What
                    ' groups 46-48 hold decides the drawing in both stages.
                    If Me.ch_Teki1_1_V4_Tw_Val1_0_0_active(i, j) = 1 Then
                        If Me.ch_Teki1_1_V4_Tw_Val1_0_0_bonbon(i, j) = 0 Then

                            If Me.m_Back_No = 5 And i >= 46 And i <= 48 Then


                                Dim g2 As System.Drawing.Graphics
                                Dim m2 As System.Drawing.Drawing2D.Matrix

                                '描画用キャンパスを生成

                                m2 = New System.Drawing.Drawing2D.Matrix()
                                m2.RotateAt(CInt(-90 + Me.ch_Teki1_1_V4_Tw_Val1_0_0_dr(i, j) * 180 / Math.PI), New Point(Me.ch_Teki1_1_V4_Tw_Val1_0_0_x(i, j) + 5, Me.ch_Teki1_1_V4_Tw_Val1_0_0_y(i, j) + 5))


                                g2 = System.Drawing.Graphics.FromImage(CanvasWork)

                                ' The transform is set before the image is chosen by j, so
                                ' whichever band image is drawn is rotated the same way.
                                g2.Transform = m2

                                ' In stage 5 the image alternates every ten members. j 0-9 and
                                ' 20-29 use the 26x54 image at (x-8, y-22), and j 10-19 and 30-39
                                ' use the 26x48 image at (x-8, y-19). Both centre on (x+5, y+5),
                                ' and each j from 0 to 39 falls in exactly one band.
                                If j >= 0 And j <= 9 Then
                                    ' Example j = 5: the 26x54 box spans x-8 to x+18 and y-22 to
                                    ' y+32, which puts its centre at (x+5, y+5).
                                    g2.DrawImage(Me.PicSt5_S_Ktf5_1_Val2_0.Image, New System.Drawing.Rectangle(New Point(Me.ch_Teki1_1_V4_Tw_Val1_0_0_x(i, j) - 8, Me.ch_Teki1_1_V4_Tw_Val1_0_0_y(i, j) - 22), New System.Drawing.Size(26, 54)), New System.Drawing.Rectangle(New Point(0, 0), New System.Drawing.Size(26, 54)), GraphicsUnit.Pixel)
                                End If

                                ' Example j = 12: it is not in 0-9 but is in 10-19, so the 26x48
                                ' image is drawn. Its box spans y-19 to y+29.
                                If j >= 10 And j <= 19 Then
                                    g2.DrawImage(Me.PicSt5_S_Ktf5_1_Val3_0.Image, New System.Drawing.Rectangle(New Point(Me.ch_Teki1_1_V4_Tw_Val1_0_0_x(i, j) - 8, Me.ch_Teki1_1_V4_Tw_Val1_0_0_y(i, j) - 19), New System.Drawing.Size(26, 48)), New System.Drawing.Rectangle(New Point(0, 0), New System.Drawing.Size(26, 48)), GraphicsUnit.Pixel)
                                End If

                                ' Example j = 25: it falls here and draws the same 26x54 image as
                                ' 0-9, so members 20-29 look like members 0-9.
                                If j >= 20 And j <= 29 Then
                                    g2.DrawImage(Me.PicSt5_S_Ktf5_1_Val2_0.Image, New System.Drawing.Rectangle(New Point(Me.ch_Teki1_1_V4_Tw_Val1_0_0_x(i, j) - 8, Me.ch_Teki1_1_V4_Tw_Val1_0_0_y(i, j) - 22), New System.Drawing.Size(26, 54)), New System.Drawing.Rectangle(New Point(0, 0), New System.Drawing.Size(26, 54)), GraphicsUnit.Pixel)
                                End If

                                ' j = 39, the last member visited, falls in this band and draws
                                ' the 26x48 image.
                                If j >= 30 And j <= 39 Then
                                    g2.DrawImage(Me.PicSt5_S_Ktf5_1_Val3_0.Image, New System.Drawing.Rectangle(New Point(Me.ch_Teki1_1_V4_Tw_Val1_0_0_x(i, j) - 8, Me.ch_Teki1_1_V4_Tw_Val1_0_0_y(i, j) - 19), New System.Drawing.Size(26, 48)), New System.Drawing.Rectangle(New Point(0, 0), New System.Drawing.Size(26, 48)), GraphicsUnit.Pixel)
                                End If

                                ' The flash is drawn after whichever band image was chosen, so it
                                ' covers the top of the body. With the 26x48 body (from y-19) it
                                ' overlaps 9 rows up to y-10; with the 26x54 body (from y-22) it
                                ' overlaps 12 rows.
                                If Me.ch_Teki1_1_V4_Tw_Val1_0_0_stf(i, j) = 1 Then
                                    '敵が星形の場合、スターフラッシュで描く
                                    g2.DrawImage(Me.PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(Me.ch_Teki1_1_V4_Tw_Val1_0_0_x(i, j) - 4, Me.ch_Teki1_1_V4_Tw_Val1_0_0_y(i, j) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)

                                    '消す
                                    Me.ch_Teki1_1_V4_Tw_Val1_0_0_stf(i, j) = 0
                                End If
                                g2.Dispose()
                                m2.Dispose()

                            End If


                        End If
                    End If


                Next j
            Next i

        End If

    End Sub

    ''' <summary>
    ''' Draws the Val2 enemies only in stage 4, groups 46-48 and members 0-39. Each uses the 20x56
    ''' image, whose centre x-5+10, y-23+28 lands on (x+5, y+5).
    ''' </summary>
    Sub DrawTeki1_1_V4_Tw_Val2_0_0(ByVal CanvasWork As Bitmap)


        ' Same per-enemy create, draw and dispose cycle for g and m as in the Val1 method.
        Dim g As System.Drawing.Graphics
        Dim m As System.Drawing.Drawing2D.Matrix

        ' Only stage 4 draws Val2. Any other m_Back_No returns without touching CanvasWork or any
        ' stf entry.
        If Me.m_Back_No = 4 Then


            ' Val2 has its own arrays, indexed here by group 46-48 and member 0-39. Those arrays
            ' need the same upper bounds as the Val1 ones.
            For i = 46 To 48

                For j = 0 To 39

                    ' Val2 enemies are gated by their own active and bonbon arrays, independent of
                    ' the Val1 flags at the same i and j.
                    If Me.ch_Teki1_1_V4_Tw_Val2_0_0_active(i, j) = 1 Then
                        If Me.ch_Teki1_1_V4_Tw_Val2_0_0_bonbon(i, j) = 0 Then

                            If Me.m_Back_No = 4 And i >= 46 And i <= 48 Then


                                '描画用キャンパスを生成

                                m = New System.Drawing.Drawing2D.Matrix()
                                ' Example: a heading of 3π/2 gives -90 + 270 = 180 degrees, so the
                                ' 20x56 sprite is drawn upside down about (x+5, y+5).
                                m.RotateAt(CInt(-90 + Me.ch_Teki1_1_V4_Tw_Val2_0_0_dr(i, j) * 180 / Math.PI), New Point(Me.ch_Teki1_1_V4_Tw_Val2_0_0_x(i, j) + 5, Me.ch_Teki1_1_V4_Tw_Val2_0_0_y(i, j) + 5))


                                g = System.Drawing.Graphics.FromImage(CanvasWork)

                                g.Transform = m

                                g.DrawImage(Me.PicSt4_Ktf4_5_Val02.Image, New System.Drawing.Rectangle(New Point(Me.ch_Teki1_1_V4_Tw_Val2_0_0_x(i, j) - 5, Me.ch_Teki1_1_V4_Tw_Val2_0_0_y(i, j) - 23), New System.Drawing.Size(20, 56)), New System.Drawing.Rectangle(New Point(0, 0), New System.Drawing.Size(20, 56)), GraphicsUnit.Pixel)

                                ' Only Val2 stf entries are cleared here. The Val1 entries at the
                                ' same indexes are left to the Val1 method.
                                If Me.ch_Teki1_1_V4_Tw_Val2_0_0_stf(i, j) = 1 Then
                                    '敵が星形の場合、スターフラッシュで描く
                                    g.DrawImage(Me.PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(Me.ch_Teki1_1_V4_Tw_Val2_0_0_x(i, j) - 4, Me.ch_Teki1_1_V4_Tw_Val2_0_0_y(i, j) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)

                                    '消す
                                    Me.ch_Teki1_1_V4_Tw_Val2_0_0_stf(i, j) = 0
                                End If
                                g.Dispose()
                                m.Dispose()

                            End If


                        End If
                    End If


                Next j
            Next i

        End If

    End Sub

    ''' <summary>
    ''' Draws the V6 enemies for stages 1 to 5, each stage with its own group ranges and image. j
    ''' runs 0-59 and i reaches 45, so every V6 array needs at least those upper bounds.
    ''' </summary>
    Sub DrawTeki1_1_V6_Tw_Val0_0_0(ByVal CanvasWork As Bitmap)


        ' g and m are shared by all five stage blocks below; each drawn enemy creates and disposes
        ' its own pair.
        Dim g As System.Drawing.Graphics
        Dim m As System.Drawing.Drawing2D.Matrix

        ' The stage blocks are separate Ifs on m_Back_No. A value outside 1-5 matches none of
        ' them, and the call draws nothing.
        If Me.m_Back_No = 1 Then


            ' Stage 1 draws only V6 groups 28-30, with the 32x42 image.
            For i = 28 To 30

                For j = 0 To 59

                    If Me.ch_Teki1_1_V6_Tw_Val0_0_0_active(i, j) = 1 Then
                        If Me.ch_Teki1_1_V6_Tw_Val0_0_0_bonbon(i, j) = 0 Then

                            If Me.m_Back_No = 1 And i >= 28 And i <= 30 Then


                                '描画用キャンパスを生成

                                m = New System.Drawing.Drawing2D.Matrix()
                                ' Example: x = 100 and y = 200 put the pivot at (105, 205), and
                                ' every pixel of the sprite turns around that point.
                                m.RotateAt(CInt(-90 + Me.ch_Teki1_1_V6_Tw_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(Me.ch_Teki1_1_V6_Tw_Val0_0_0_x(i, j) + 5, Me.ch_Teki1_1_V6_Tw_Val0_0_0_y(i, j) + 5))


                                g = System.Drawing.Graphics.FromImage(CanvasWork)

                                g.Transform = m

                                ' The 32x42 box at (x-11, y-16) centres on x-11+16 = x+5 and
                                ' y-16+21 = y+5.
                                g.DrawImage(Me.PicKtk0_3_Val02.Image, New System.Drawing.Rectangle(New Point(Me.ch_Teki1_1_V6_Tw_Val0_0_0_x(i, j) - 11, Me.ch_Teki1_1_V6_Tw_Val0_0_0_y(i, j) - 16), New System.Drawing.Size(32, 42)), New System.Drawing.Rectangle(New Point(0, 0), New System.Drawing.Size(32, 42)), GraphicsUnit.Pixel)

                                ' With y = 200, the flash runs from 172 to 190 before rotation and
                                ' the body starts at 184. The flash therefore covers the body's
                                ' top 6 rows.
                                If Me.ch_Teki1_1_V6_Tw_Val0_0_0_stf(i, j) = 1 Then
                                    '敵が星形の場合、スターフラッシュで描く
                                    g.DrawImage(Me.PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(Me.ch_Teki1_1_V6_Tw_Val0_0_0_x(i, j) - 4, Me.ch_Teki1_1_V6_Tw_Val0_0_0_y(i, j) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)

                                    '消す
                                    Me.ch_Teki1_1_V6_Tw_Val0_0_0_stf(i, j) = 0
                                End If
                                g.Dispose()
                                m.Dispose()

                            End If


                        End If
                    End If


                Next j
            Next i

        End If

        ' Stage 2 draws groups 15-18 with the 16x40 image, the narrowest sprite in this method.
        If Me.m_Back_No = 2 Then


            ' Groups 15-18 are drawn again in stages 3 and 4 with other images, so the image
            ' follows the stage, not the group.
            For i = 15 To 18

                For j = 0 To 59

                    If Me.ch_Teki1_1_V6_Tw_Val0_0_0_active(i, j) = 1 Then
                        If Me.ch_Teki1_1_V6_Tw_Val0_0_0_bonbon(i, j) = 0 Then

                            If Me.m_Back_No = 2 And i >= 15 And i <= 18 Then


                                '描画用キャンパスを生成

                                m = New System.Drawing.Drawing2D.Matrix()
                                m.RotateAt(CInt(-90 + Me.ch_Teki1_1_V6_Tw_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(Me.ch_Teki1_1_V6_Tw_Val0_0_0_x(i, j) + 5, Me.ch_Teki1_1_V6_Tw_Val0_0_0_y(i, j) + 5))


                                g = System.Drawing.Graphics.FromImage(CanvasWork)

                                g.Transform = m

                                ' The 16x40 box at (x-3, y-15) centres on x-3+8 = x+5 and y-15+20
                                ' = y+5. The flash, from x-4 to x+14, reaches one pixel past this
                                ' body (x-3 to x+13) on each side.
                                g.DrawImage(Me.PicKtf3_7_Val01.Image, New System.Drawing.Rectangle(New Point(Me.ch_Teki1_1_V6_Tw_Val0_0_0_x(i, j) - 3, Me.ch_Teki1_1_V6_Tw_Val0_0_0_y(i, j) - 15), New System.Drawing.Size(16, 40)), New System.Drawing.Rectangle(New Point(0, 0), New System.Drawing.Size(16, 40)), GraphicsUnit.Pixel)

                                If Me.ch_Teki1_1_V6_Tw_Val0_0_0_stf(i, j) = 1 Then
                                    '敵が星形の場合、スターフラッシュで描く
                                    g.DrawImage(Me.PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(Me.ch_Teki1_1_V6_Tw_Val0_0_0_x(i, j) - 4, Me.ch_Teki1_1_V6_Tw_Val0_0_0_y(i, j) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)

                                    '消す
                                    Me.ch_Teki1_1_V6_Tw_Val0_0_0_stf(i, j) = 0
                                End If
                                g.Dispose()
                                m.Dispose()

                            End If


                        End If
                    End If


                Next j
            Next i

        End If

        ' Stage 3 draws groups 15-18 before 28-30, so sprites of groups 28-30 cover those of 15-18
        ' where they meet.
        If Me.m_Back_No = 3 Then


            ' In stage 3 groups 15-18 use the 20x38 image rather than the stage 2 one.
            For i = 15 To 18

                For j = 0 To 59

                    If Me.ch_Teki1_1_V6_Tw_Val0_0_0_active(i, j) = 1 Then
                        If Me.ch_Teki1_1_V6_Tw_Val0_0_0_bonbon(i, j) = 0 Then

                            If Me.m_Back_No = 3 And i >= 15 And i <= 18 Then


                                '描画用キャンパスを生成

                                m = New System.Drawing.Drawing2D.Matrix()
                                m.RotateAt(CInt(-90 + Me.ch_Teki1_1_V6_Tw_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(Me.ch_Teki1_1_V6_Tw_Val0_0_0_x(i, j) + 5, Me.ch_Teki1_1_V6_Tw_Val0_0_0_y(i, j) + 5))


                                g = System.Drawing.Graphics.FromImage(CanvasWork)

                                g.Transform = m

                                ' The 20x38 box at (x-5, y-14) centres on x-5+10 = x+5 and y-14+19
                                ' = y+5.
                                g.DrawImage(Me.PicKtf6_4_Val01.Image, New System.Drawing.Rectangle(New Point(Me.ch_Teki1_1_V6_Tw_Val0_0_0_x(i, j) - 5, Me.ch_Teki1_1_V6_Tw_Val0_0_0_y(i, j) - 14), New System.Drawing.Size(20, 38)), New System.Drawing.Rectangle(New Point(0, 0), New System.Drawing.Size(20, 38)), GraphicsUnit.Pixel)

                                If Me.ch_Teki1_1_V6_Tw_Val0_0_0_stf(i, j) = 1 Then
                                    '敵が星形の場合、スターフラッシュで描く
                                    g.DrawImage(Me.PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(Me.ch_Teki1_1_V6_Tw_Val0_0_0_x(i, j) - 4, Me.ch_Teki1_1_V6_Tw_Val0_0_0_y(i, j) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)

                                    '消す
                                    Me.ch_Teki1_1_V6_Tw_Val0_0_0_stf(i, j) = 0
                                End If
                                g.Dispose()
                                m.Dispose()

                            End If


                        End If
                    End If


                Next j
            Next i

            ' Groups 28-30 use the 22x46 image here, not the 32x42 one they get in stage 1.
            For i = 28 To 30

                For j = 0 To 59

                    If Me.ch_Teki1_1_V6_Tw_Val0_0_0_active(i, j) = 1 Then
                        If Me.ch_Teki1_1_V6_Tw_Val0_0_0_bonbon(i, j) = 0 Then

                            If Me.m_Back_No = 3 And i >= 28 And i <= 30 Then


                                '描画用キャンパスを生成

                                m = New System.Drawing.Drawing2D.Matrix()
                                m.RotateAt(CInt(-90 + Me.ch_Teki1_1_V6_Tw_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(Me.ch_Teki1_1_V6_Tw_Val0_0_0_x(i, j) + 5, Me.ch_Teki1_1_V6_Tw_Val0_0_0_y(i, j) + 5))


                                g = System.Drawing.Graphics.FromImage(CanvasWork)

                                g.Transform = m

                                ' The 22x46 box at (x-6, y-18) centres on x-6+11 = x+5 and y-18+23
                                ' = y+5.
                                g.DrawImage(Me.PicKtk2_6_Val01.Image, New System.Drawing.Rectangle(New Point(Me.ch_Teki1_1_V6_Tw_Val0_0_0_x(i, j) - 6, Me.ch_Teki1_1_V6_Tw_Val0_0_0_y(i, j) - 18), New System.Drawing.Size(22, 46)), New System.Drawing.Rectangle(New Point(0, 0), New System.Drawing.Size(22, 46)), GraphicsUnit.Pixel)

                                If Me.ch_Teki1_1_V6_Tw_Val0_0_0_stf(i, j) = 1 Then
                                    '敵が星形の場合、スターフラッシュで描く
                                    g.DrawImage(Me.PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(Me.ch_Teki1_1_V6_Tw_Val0_0_0_x(i, j) - 4, Me.ch_Teki1_1_V6_Tw_Val0_0_0_y(i, j) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)

                                    '消す
                                    Me.ch_Teki1_1_V6_Tw_Val0_0_0_stf(i, j) = 0
                                End If
                                g.Dispose()
                                m.Dispose()

                            End If


                        End If
                    End If


                Next j
            Next i

        End If

        ' In stage 4 this method draws only groups 15-18. The Val1 and Val2 methods also draw
        ' their own groups in stage 4 onto the CanvasWork they are given.
        If Me.m_Back_No = 4 Then


            ' Groups 15-18 in stage 4 use the 24x54 image.
            For i = 15 To 18

                For j = 0 To 59

                    If Me.ch_Teki1_1_V6_Tw_Val0_0_0_active(i, j) = 1 Then
                        If Me.ch_Teki1_1_V6_Tw_Val0_0_0_bonbon(i, j) = 0 Then

                            If Me.m_Back_No = 4 And i >= 15 And i <= 18 Then


                                '描画用キャンパスを生成

                                m = New System.Drawing.Drawing2D.Matrix()
                                m.RotateAt(CInt(-90 + Me.ch_Teki1_1_V6_Tw_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(Me.ch_Teki1_1_V6_Tw_Val0_0_0_x(i, j) + 5, Me.ch_Teki1_1_V6_Tw_Val0_0_0_y(i, j) + 5))


                                g = System.Drawing.Graphics.FromImage(CanvasWork)

                                g.Transform = m

                                ' The 24x54 box at (x-7, y-22) centres on x-7+12 = x+5 and y-22+27
                                ' = y+5.
                                g.DrawImage(Me.PicSt4_Ktf0_3_Val01.Image, New System.Drawing.Rectangle(New Point(Me.ch_Teki1_1_V6_Tw_Val0_0_0_x(i, j) - 7, Me.ch_Teki1_1_V6_Tw_Val0_0_0_y(i, j) - 22), New System.Drawing.Size(24, 54)), New System.Drawing.Rectangle(New Point(0, 0), New System.Drawing.Size(24, 54)), GraphicsUnit.Pixel)

                                If Me.ch_Teki1_1_V6_Tw_Val0_0_0_stf(i, j) = 1 Then
                                    '敵が星形の場合、スターフラッシュで描く
                                    g.DrawImage(Me.PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(Me.ch_Teki1_1_V6_Tw_Val0_0_0_x(i, j) - 4, Me.ch_Teki1_1_V6_Tw_Val0_0_0_y(i, j) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)

                                    '消す
                                    Me.ch_Teki1_1_V6_Tw_Val0_0_0_stf(i, j) = 0
                                End If
                                g.Dispose()
                                m.Dispose()

                            End If


                        End If
                    End If


                Next j
            Next i

        End If

        ' Stage 5 draws groups 41-45 with the 26x68 image. At five groups, this is the widest
        ' group range in this method.
        If Me.m_Back_No = 5 Then


            For i = 41 To 45

                For j = 0 To 59

                    If Me.ch_Teki1_1_V6_Tw_Val0_0_0_active(i, j) = 1 Then
                        If Me.ch_Teki1_1_V6_Tw_Val0_0_0_bonbon(i, j) = 0 Then

                            If Me.m_Back_No = 5 And i >= 41 And i <= 45 Then


                                '描画用キャンパスを生成

                                m = New System.Drawing.Drawing2D.Matrix()
                                ' Example: a heading of -π/2 gives -90 - 90 = -180 degrees, which
                                ' shows the same picture as +180.
                                m.RotateAt(CInt(-90 + Me.ch_Teki1_1_V6_Tw_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(Me.ch_Teki1_1_V6_Tw_Val0_0_0_x(i, j) + 5, Me.ch_Teki1_1_V6_Tw_Val0_0_0_y(i, j) + 5))


                                g = System.Drawing.Graphics.FromImage(CanvasWork)

                                g.Transform = m

                                ' The tall 26x68 image at (x-8, y-29) still centres on the pivot:
                                ' x-8+13 = x+5 and y-29+34 = y+5.
                                g.DrawImage(Me.PicSt5_S_Ktf4_5_Val0_0.Image, New System.Drawing.Rectangle(New Point(Me.ch_Teki1_1_V6_Tw_Val0_0_0_x(i, j) - 8, Me.ch_Teki1_1_V6_Tw_Val0_0_0_y(i, j) - 29), New System.Drawing.Size(26, 68)), New System.Drawing.Rectangle(New Point(0, 0), New System.Drawing.Size(26, 68)), GraphicsUnit.Pixel)

                                ' The 26x68 body spans x-8 to x+18 and y-29 to y+39. The flash box
                                ' (x-4 to x+14, y-28 to y-10) lies wholly inside it, over its
                                ' upper part.
                                If Me.ch_Teki1_1_V6_Tw_Val0_0_0_stf(i, j) = 1 Then
                                    '敵が星形の場合、スターフラッシュで描く
                                    g.DrawImage(Me.PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(Me.ch_Teki1_1_V6_Tw_Val0_0_0_x(i, j) - 4, Me.ch_Teki1_1_V6_Tw_Val0_0_0_y(i, j) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)

                                    '消す
                                    Me.ch_Teki1_1_V6_Tw_Val0_0_0_stf(i, j) = 0
                                End If
                                g.Dispose()
                                m.Dispose()

                            End If


                        End If
                    End If


                Next j
            Next i

        End If

    End Sub

End Class
