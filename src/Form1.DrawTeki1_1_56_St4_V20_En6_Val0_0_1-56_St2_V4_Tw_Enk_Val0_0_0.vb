' Draws several pools of rotated enemy sprites onto the bitmap passed in as CanvasWork, one public
' Sub per pool. Each Sub walks fixed-size parallel arrays (active, bonbon, dr, x, y and, in the
' first Sub, stf), and for each entry whose active is 1 and bonbon is 0 it builds a rotation about
' the sprite's centre, opens a Graphics on the bitmap, draws an image 1:1, then disposes both
' objects. m_Back_No chooses which image is used, or whether the pool is drawn at all; values with
' no matching branch draw nothing. Each call paints over what is already on CanvasWork, so the
' order in which callers invoke these Subs decides which pools appear on top.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region "Method"

    'Teki1_1_56_St4_V20_En6_Val0_0_1
    Public Sub DrawTeki1_1_56_St4_V20_En6_Val0_0_1(ByVal CanvasWork As Bitmap)

        ' Runs only when m_Back_No is 4, and the later branch handles 5, so at most one of the two
        ' loops runs per call; any other value leaves CanvasWork and the stf flags untouched by
        ' this method.
        If m_Back_No = 4 Then

            '0番
            For j = 0 To 119
                ' Entries are visited from 0 to 119, so a higher index paints over a lower one
                ' where sprites overlap. Only an active value of exactly 1 lets an entry through;
                ' 0 or any other value skips it.
                If ch_Teki1_1_56_St4_V20_En6_Val0_0_1_active(j) = 1 Then
                    ' An active entry is still skipped unless its bonbon value is 0, so both flags
                    ' must agree before the body or its floating text is drawn.
                    If ch_Teki1_1_56_St4_V20_En6_Val0_0_1_bonbon(j) = 0 Then


                        '*****************************************************
                        '敵本体の描画
                        '
                        'ここで敵機を描画する
                        '*****************************************************

                        Dim g As Drawing.Graphics
                        ' RotateAt takes degrees: dr is treated as radians, converted, offset by
                        ' -90 and rounded to a whole degree by CInt. For example dr = π/2 gives
                        ' -90 + 90 = 0 (no rotation), dr = 0 gives -90, and dr = π gives 90. The
                        ' pivot (x+5, y+5) is the centre of the 20×42 destination below, since
                        ' (x-5)+10 = x+5 and (y-16)+21 = y+5, so the sprite turns in place instead
                        ' of swinging around a corner.
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        '描画先の中心に点(X,Y)が来るようにする
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dr(j) * 180 / Math.PI), New Point(ch_Teki1_1_56_St4_V20_En6_Val0_0_1_x(j) + 5, ch_Teki1_1_56_St4_V20_En6_Val0_0_1_y(j) + 5))

                        ' A fresh Graphics is opened for every drawn entry, so each entry's
                        ' rotation is set on a new object and cannot carry over to the next index.
                        g = Drawing.Graphics.FromImage(CanvasWork)

                        'マトリックスを設定
                        g.Transform = mtx

                        '敵本体の描画
                        g.DrawImage(PicBsf3_4_Val04.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V20_En6_Val0_0_1_x(j) - 5, ch_Teki1_1_56_St4_V20_En6_Val0_0_1_y(j) - 16), New Size(20, 42)), New Rectangle(New Point(0, 0), New Size(20, 42)), GraphicsUnit.Pixel)

                        'フローティングテキスト Val01
                        If ch_Teki1_1_56_St4_V20_En6_Val0_0_1_stf(j) = 1 Then
                            ' Drawn under the same transform, so the text turns with the body
                            ' about the same pivot. Its 36×38 box at (x-13, y-42) is centred at
                            ' (x+5, y-23), which is 28 pixels above the body's centre before
                            ' rotation.
                            g.DrawImage(PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V20_En6_Val0_0_1_x(j) - 13, ch_Teki1_1_56_St4_V20_En6_Val0_0_1_y(j) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                            ' Resetting stf right after drawing shows the text for a single call.
                            ' The reset happens only when this entry was actually drawn, so an
                            ' inactive entry, a nonzero bonbon or a non-matching m_Back_No leaves
                            ' stf at 1 and the text appears on a later call once the entry
                            ' qualifies.
                            ch_Teki1_1_56_St4_V20_En6_Val0_0_1_stf(j) = 0
                        End If
                        ' Releasing the Graphics before the next index means each entry's drawing
                        ' object lives only inside this block.
                        g.Dispose()
                        ' The matrix is also created per entry, so it is released on every pass
                        ' rather than once after the loop.
                        mtx.Dispose()

                    End If
                End If 'active
            Next j
        End If 'ルート分岐
        '-----------------------------------------------------------
        '-----------------------------------------------------------
        If m_Back_No = 5 Then

            '0番
            For j = 0 To 119
                ' Same flag rules and 0–119 range as the m_Back_No = 4 branch; only the body image
                ' and its box change.
                If ch_Teki1_1_56_St4_V20_En6_Val0_0_1_active(j) = 1 Then
                    If ch_Teki1_1_56_St4_V20_En6_Val0_0_1_bonbon(j) = 0 Then


                        '*****************************************************
                        '敵本体の描画
                        '
                        'ここで敵機を描画する
                        '*****************************************************

                        Dim g As Drawing.Graphics
                        ' Same angle formula and pivot as the other branch. The wider 24×42 box at
                        ' (x-7, y-16) is still centred on (x+5, y+5), since -7 + 12 = 5 and -16 +
                        ' 21 = 5.
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        '描画先の中心に点(X,Y)が来るようにする
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dr(j) * 180 / Math.PI), New Point(ch_Teki1_1_56_St4_V20_En6_Val0_0_1_x(j) + 5, ch_Teki1_1_56_St4_V20_En6_Val0_0_1_y(j) + 5))


                        g = Drawing.Graphics.FromImage(CanvasWork)

                        'マトリックスを設定
                        g.Transform = mtx

                        '敵本体の描画
                        g.DrawImage(PicBsf1_6_Val01.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V20_En6_Val0_0_1_x(j) - 7, ch_Teki1_1_56_St4_V20_En6_Val0_0_1_y(j) - 16), New Size(24, 42)), New Rectangle(New Point(0, 0), New Size(24, 42)), GraphicsUnit.Pixel)

                        'フローティングテキスト Val01
                        If ch_Teki1_1_56_St4_V20_En6_Val0_0_1_stf(j) = 1 Then
                            ' Same text image, box and offset as the m_Back_No = 4 branch, so the
                            ' text sits in the same place whichever image the body uses.
                            g.DrawImage(PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V20_En6_Val0_0_1_x(j) - 13, ch_Teki1_1_56_St4_V20_En6_Val0_0_1_y(j) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                            ' Cleared here under the same conditions as in the first branch, so
                            ' the text shows for one call per time stf is set to 1.
                            ch_Teki1_1_56_St4_V20_En6_Val0_0_1_stf(j) = 0
                        End If
                        ' Per-entry release, as in the first branch.
                        g.Dispose()
                        mtx.Dispose()

                    End If
                End If
            Next j
        End If 'ルート分岐

    End Sub
    'Teki1_1_56_V36_Val0_0_0
    Public Sub DrawTeki1_1_56_V36_Val0_0_0(ByVal CanvasWork As Bitmap)

        'X[0]~[35]

        If m_Back_No = 2 Then

            '0番
            For j = 0 To 35
                ' This pool has 36 entries, so its active, bonbon, dr, x and y arrays must have
                ' indices up to 35. The loop counter j has no local declaration, which under
                ' Option Explicit On means it belongs to an enclosing scope and is left at one
                ' past the bound (36) when the loop ends.
                If ch_Teki1_1_56_V36_Val0_0_0_active(j) = 1 Then
                    If ch_Teki1_1_56_V36_Val0_0_0_bonbon(j) = 0 Then

                        '*****************************************************
                        '敵本体の描画
                        '
                        'ここで敵機を描画する
                        '*****************************************************

                        Dim g As Drawing.Graphics
                        ' The 34×32 box at (x-12, y-11) has centre (x-12+17, y-11+16) = (x+5,
                        ' y+5), matching this pivot.
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        '描画先の中心に点(X,Y)が来るようにする
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_56_V36_Val0_0_0_dr(j) * 180 / Math.PI), New Point(ch_Teki1_1_56_V36_Val0_0_0_x(j) + 5, ch_Teki1_1_56_V36_Val0_0_0_y(j) + 5))

                        ' Opened per entry, like the other Subs, so no transform is shared between
                        ' indices.
                        g = Drawing.Graphics.FromImage(CanvasWork)

                        'マトリックスを設定
                        g.Transform = mtx

                        '敵本体の描画
                        g.DrawImage(PicBsf1_5_Val04.Image, New Rectangle(New Point(ch_Teki1_1_56_V36_Val0_0_0_x(j) - 12, ch_Teki1_1_56_V36_Val0_0_0_y(j) - 11), New Size(34, 32)), New Rectangle(New Point(0, 0), New Size(34, 32)), GraphicsUnit.Pixel)
                        ' Released before the next entry is processed.
                        g.Dispose()
                        mtx.Dispose()

                    End If
                End If 'active
            Next j
        End If 'ルート分岐
        '-----------------------------------------------------------
        '-----------------------------------------------------------
        If m_Back_No = 5 Then

            '0番
            For j = 0 To 35
                ' For m_Back_No = 5 the same 36 entries are drawn with a different image in a
                ' taller box; only 2 and 5 draw this pool.
                If ch_Teki1_1_56_V36_Val0_0_0_active(j) = 1 Then
                    If ch_Teki1_1_56_V36_Val0_0_0_bonbon(j) = 0 Then

                        '*****************************************************
                        '敵本体の描画
                        '
                        'ここで敵機を描画する
                        '*****************************************************

                        Dim g As Drawing.Graphics
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        '描画先の中心に点(X,Y)が来るようにする
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_56_V36_Val0_0_0_dr(j) * 180 / Math.PI), New Point(ch_Teki1_1_56_V36_Val0_0_0_x(j) + 5, ch_Teki1_1_56_V36_Val0_0_0_y(j) + 5))

                        ' The 28×50 box placed at (x-9, y-20) is centred at (x-9+14, y-20+25) =
                        ' (x+5, y+5), so the taller image still rotates in place.
                        g = Drawing.Graphics.FromImage(CanvasWork)

                        'マトリックスを設定
                        g.Transform = mtx

                        '敵本体の描画
                        g.DrawImage(PicSt5_S_Ktf6_7_Val0_0.Image, New Rectangle(New Point(ch_Teki1_1_56_V36_Val0_0_0_x(j) - 9, ch_Teki1_1_56_V36_Val0_0_0_y(j) - 20), New Size(28, 50)), New Rectangle(New Point(0, 0), New Size(28, 50)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()

                    End If
                End If 'active
            Next j
        End If 'ルート分岐

    End Sub
    'Teki1_1_56_V36_Val0_0_1
    Public Sub DrawTeki1_1_56_V36_Val0_0_1(ByVal CanvasWork As Bitmap)

        'X[0]~[35]

        If m_Back_No = 2 Then

            '0番
            For j = 0 To 35
                ' Reads the Val0_0_1 arrays but uses the same images, boxes and m_Back_No values
                ' (2 and 5) as DrawTeki1_1_56_V36_Val0_0_0, so entries of the two pools look
                ' identical on screen.
                If ch_Teki1_1_56_V36_Val0_0_1_active(j) = 1 Then
                    If ch_Teki1_1_56_V36_Val0_0_1_bonbon(j) = 0 Then


                        '*****************************************************
                        '敵本体の描画
                        '
                        'ここで敵機を描画する
                        '*****************************************************

                        Dim g As Drawing.Graphics
                        ' Same formula: a whole-degree angle from dr, pivot at (x+5, y+5), which
                        ' is the centre of the 34×32 box drawn below.
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        '描画先の中心に点(X,Y)が来るようにする
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_56_V36_Val0_0_1_dr(j) * 180 / Math.PI), New Point(ch_Teki1_1_56_V36_Val0_0_1_x(j) + 5, ch_Teki1_1_56_V36_Val0_0_1_y(j) + 5))

                        g = Drawing.Graphics.FromImage(CanvasWork)

                        'マトリックスを設定
                        g.Transform = mtx

                        '敵本体の描画
                        g.DrawImage(PicBsf1_5_Val04.Image, New Rectangle(New Point(ch_Teki1_1_56_V36_Val0_0_1_x(j) - 12, ch_Teki1_1_56_V36_Val0_0_1_y(j) - 11), New Size(34, 32)), New Rectangle(New Point(0, 0), New Size(34, 32)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()

                    End If
                End If 'active
            Next j
        End If 'ルート分岐
        '-----------------------------------------------------------
        '-----------------------------------------------------------
        If m_Back_No = 5 Then

            '0番
            For j = 0 To 35
                If ch_Teki1_1_56_V36_Val0_0_1_active(j) = 1 Then
                    ' Only entries with active = 1 and bonbon = 0 are drawn for m_Back_No = 5; the
                    ' box matches the other pool's m_Back_No = 5 case.
                    If ch_Teki1_1_56_V36_Val0_0_1_bonbon(j) = 0 Then


                        '*****************************************************
                        '敵本体の描画
                        '
                        'ここで敵機を描画する
                        '*****************************************************

                        Dim g As Drawing.Graphics
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        '描画先の中心に点(X,Y)が来るようにする
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_56_V36_Val0_0_1_dr(j) * 180 / Math.PI), New Point(ch_Teki1_1_56_V36_Val0_0_1_x(j) + 5, ch_Teki1_1_56_V36_Val0_0_1_y(j) + 5))

                        g = Drawing.Graphics.FromImage(CanvasWork)

                        'マトリックスを設定
                        g.Transform = mtx

                        '敵本体の描画
                        g.DrawImage(PicSt5_S_Ktf6_7_Val0_0.Image, New Rectangle(New Point(ch_Teki1_1_56_V36_Val0_0_1_x(j) - 9, ch_Teki1_1_56_V36_Val0_0_1_y(j) - 20), New Size(28, 50)), New Rectangle(New Point(0, 0), New Size(28, 50)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()

                    End If
                End If 'active
            Next j
        End If 'ルート分岐

    End Sub
    'Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0
    Public Sub DrawTeki1_1_56_St1_V2_Tw_Enk_Val0_0_0(ByVal CanvasWork As Bitmap)

        ' A 20-entry pool drawn only for m_Back_No 1 or 5; its arrays must have indices up to 19.
        If m_Back_No = 1 Then

            '0番
            For j = 0 To 19
                If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_active(j) = 1 Then
                    If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_bonbon(j) = 0 Then


                        '*****************************************************
                        '敵本体の描画
                        '
                        'ここで敵機を描画する
                        '*****************************************************

                        Dim g As Drawing.Graphics
                        ' The 40×44 box at (x-15, y-17) has centre (x-15+20, y-17+22) = (x+5,
                        ' y+5), so the pivot lands on the sprite's middle.
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        '描画先の中心に点(X,Y)が来るようにする
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dr(j) * 180 / Math.PI), New Point(ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_x(j) + 5, ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_y(j) + 5))

                        ' Opened per drawn entry, so entries skipped by either flag never create a
                        ' Graphics.
                        g = Drawing.Graphics.FromImage(CanvasWork)

                        'マトリックスを設定
                        g.Transform = mtx

                        '敵本体の描画
                        g.DrawImage(PicBsf0_0_Val01.Image, New Rectangle(New Point(ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_x(j) - 15, ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_y(j) - 17), New Size(40, 44)), New Rectangle(New Point(0, 0), New Size(40, 44)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()

                    End If
                End If 'active
            Next j
        End If 'ルート分岐
        '-----------------------------------------------------------
        '-----------------------------------------------------------
        If m_Back_No = 5 Then

            '0番
            For j = 0 To 19
                ' Same flag rules for m_Back_No = 5, with a narrower image.
                If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_active(j) = 1 Then
                    If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_bonbon(j) = 0 Then


                        '*****************************************************
                        '敵本体の描画
                        '
                        'ここで敵機を描画する
                        '*****************************************************

                        Dim g As Drawing.Graphics
                        ' The 22×42 box at (x-6, y-16) has centre (x-6+11, y-16+21) = (x+5, y+5).
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        '描画先の中心に点(X,Y)が来るようにする
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dr(j) * 180 / Math.PI), New Point(ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_x(j) + 5, ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_y(j) + 5))

                        g = Drawing.Graphics.FromImage(CanvasWork)

                        'マトリックスを設定
                        g.Transform = mtx

                        '敵本体の描画
                        g.DrawImage(PicSt5_S_Ktf6_1_Val0_0.Image, New Rectangle(New Point(ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_x(j) - 6, ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_y(j) - 16), New Size(22, 42)), New Rectangle(New Point(0, 0), New Size(22, 42)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()

                    End If
                End If 'active
            Next j
        End If 'ルート分岐

    End Sub
    'Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1
    Public Sub DrawTeki1_1_56_St1_V2_Tw_Enk_Val0_0_1(ByVal CanvasWork As Bitmap)

        ' Same structure as the Val0_0_0 Sub above. For m_Back_No = 1 it uses its own image in a
        ' 32×42 box, while for 5 it uses the same image and 22×42 box as Val0_0_0.
        If m_Back_No = 1 Then

            '0番
            For j = 0 To 19
                If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_active(j) = 1 Then
                    If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_bonbon(j) = 0 Then


                        '*****************************************************
                        '敵本体の描画
                        '
                        'ここで敵機を描画する
                        '*****************************************************

                        Dim g As Drawing.Graphics
                        ' Pivot matches the 32×42 box at (x-11, y-16): x-11+16 = x+5 and y-16+21 =
                        ' y+5.
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        '描画先の中心に点(X,Y)が来るようにする
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dr(j) * 180 / Math.PI), New Point(ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_x(j) + 5, ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_y(j) + 5))


                        g = Drawing.Graphics.FromImage(CanvasWork)

                        'マトリックスを設定
                        g.Transform = mtx

                        '敵本体の描画
                        g.DrawImage(PicBsf0_0_Val02.Image, New Rectangle(New Point(ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_x(j) - 11, ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_y(j) - 16), New Size(32, 42)), New Rectangle(New Point(0, 0), New Size(32, 42)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()

                    End If
                End If 'active
            Next j
        End If 'ルート分岐
        '-----------------------------------------------------------
        '-----------------------------------------------------------
        If m_Back_No = 5 Then

            '0番
            For j = 0 To 19
                If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_active(j) = 1 Then
                    If ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_bonbon(j) = 0 Then


                        '*****************************************************
                        '敵本体の描画
                        '
                        'ここで敵機を描画する
                        '*****************************************************

                        Dim g As Drawing.Graphics
                        ' Same pivot and angle rule; the 22×42 box drawn below is centred on (x+5,
                        ' y+5).
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        '描画先の中心に点(X,Y)が来るようにする
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dr(j) * 180 / Math.PI), New Point(ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_x(j) + 5, ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_y(j) + 5))


                        g = Drawing.Graphics.FromImage(CanvasWork)

                        'マトリックスを設定
                        g.Transform = mtx

                        '敵本体の描画
                        g.DrawImage(PicSt5_S_Ktf6_1_Val0_0.Image, New Rectangle(New Point(ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_x(j) - 6, ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_y(j) - 16), New Size(22, 42)), New Rectangle(New Point(0, 0), New Size(22, 42)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()

                    End If
                End If 'active
            Next j
        End If 'ルート分岐

    End Sub
    'Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0
    Public Sub DrawTeki1_1_56_St1_V4_Tw_Enk_Val0_0_0(ByVal CanvasWork As Bitmap)

        '0番
        For j = 0 To 39

            ' Unlike the Subs above, m_Back_No is tested inside the loop after both flags, so all
            ' 40 entries' flags are read on every call even when nothing is drawn. Only m_Back_No
            ' = 1 draws this pool.
            If ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_active(j) = 1 Then
                If ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_bonbon(j) = 0 Then
                    ' Any value other than 1 skips the drawing for this entry while the loop still
                    ' runs through to index 39.
                    If m_Back_No = 1 Then

                        '*****************************************************
                        '敵本体の描画
                        '
                        'ここで敵機を描画する
                        '*****************************************************

                        Dim g As Drawing.Graphics
                        ' The 36×50 box at (x-13, y-20) has centre (x-13+18, y-20+25) = (x+5,
                        ' y+5).
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        '描画先の中心に点(X,Y)が来るようにする
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dr(j) * 180 / Math.PI), New Point(ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_x(j) + 5, ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_y(j) + 5))

                        g = Drawing.Graphics.FromImage(CanvasWork)

                        'マトリックスを設定
                        g.Transform = mtx

                        '敵本体の描画
                        g.DrawImage(PicBsf0_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_x(j) - 13, ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_y(j) - 20), New Size(36, 50)), New Rectangle(New Point(0, 0), New Size(36, 50)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()

                    End If
                End If
            End If 'active

        Next j

    End Sub
    'Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0
    Public Sub DrawTeki1_1_56_St1_V2_Yw_Enk_Val0_0_0(ByVal CanvasWork As Bitmap)

        '0番
        For j = 0 To 19

            ' A 20-entry pool with the m_Back_No test inside the loop, as in the previous Sub;
            ' only m_Back_No = 1 draws it.
            If ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_active(j) = 1 Then
                If ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_bonbon(j) = 0 Then
                    If m_Back_No = 1 Then

                        '*****************************************************
                        '敵本体の描画
                        '
                        'ここで敵機を描画する
                        '*****************************************************

                        Dim g As Drawing.Graphics
                        ' The 32×40 box at (x-11, y-15) is centred at (x-11+16, y-15+20) = (x+5,
                        ' y+5).
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        '描画先の中心に点(X,Y)が来るようにする
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dr(j) * 180 / Math.PI), New Point(ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_x(j) + 5, ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_y(j) + 5))

                        g = Drawing.Graphics.FromImage(CanvasWork)

                        'マトリックスを設定
                        g.Transform = mtx

                        '敵本体の描画
                        g.DrawImage(PicBsf0_1_Val03.Image, New Rectangle(New Point(ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_x(j) - 11, ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_y(j) - 15), New Size(32, 40)), New Rectangle(New Point(0, 0), New Size(32, 40)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()

                    End If
                End If
            End If 'active

        Next j

    End Sub
    'Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0
    Public Sub DrawTeki1_1_56_St1_V8_Yw_Enk_Val0_0_0(ByVal CanvasWork As Bitmap)

        ' An 80-entry pool drawn for m_Back_No 1 or 5; its arrays need indices up to 79.
        If m_Back_No = 1 Then

            '0番
            For j = 0 To 79
                If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_active(j) = 1 Then
                    If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_bonbon(j) = 0 Then


                        '*****************************************************
                        '敵本体の描画
                        '
                        'ここで敵機を描画する
                        '*****************************************************

                        Dim g As Drawing.Graphics
                        ' The 46×46 box at (x-18, y-18) is centred at (x-18+23, y-18+23) = (x+5,
                        ' y+5), so this square sprite rotates about its middle.
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        '描画先の中心に点(X,Y)が来るようにする
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(j) * 180 / Math.PI), New Point(ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_x(j) + 5, ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_y(j) + 5))

                        g = Drawing.Graphics.FromImage(CanvasWork)

                        'マトリックスを設定
                        g.Transform = mtx

                        '敵本体の描画
                        g.DrawImage(PicBsf0_1_Val02.Image, New Rectangle(New Point(ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_x(j) - 18, ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_y(j) - 18), New Size(46, 46)), New Rectangle(New Point(0, 0), New Size(46, 46)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()

                    End If
                End If 'active
            Next j
        End If 'ルート分岐
        '-----------------------------------------------------------
        '-----------------------------------------------------------
        If m_Back_No = 5 Then

            '0番
            For j = 0 To 79
                ' For m_Back_No = 5 the same 80 entries use a narrow 20×46 image instead.
                If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_active(j) = 1 Then
                    If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_bonbon(j) = 0 Then


                        '*****************************************************
                        '敵本体の描画
                        '
                        'ここで敵機を描画する
                        '*****************************************************

                        Dim g As Drawing.Graphics
                        ' The 20×46 box at (x-5, y-18) has centre (x-5+10, y-18+23) = (x+5, y+5).
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        '描画先の中心に点(X,Y)が来るようにする
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(j) * 180 / Math.PI), New Point(ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_x(j) + 5, ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_y(j) + 5))

                        g = Drawing.Graphics.FromImage(CanvasWork)

                        'マトリックスを設定
                        g.Transform = mtx

                        '敵本体の描画
                        g.DrawImage(PicSt5_S_Ktf6_4_Val0_0.Image, New Rectangle(New Point(ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_x(j) - 5, ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_y(j) - 18), New Size(20, 46)), New Rectangle(New Point(0, 0), New Size(20, 46)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()

                    End If
                End If 'active
            Next j
        End If 'ルート分岐

    End Sub
    'Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1
    Public Sub DrawTeki1_1_56_St1_V8_Yw_Enk_Val0_0_1(ByVal CanvasWork As Bitmap)

        ' Only m_Back_No = 5 draws this pool; any other value returns without reading its arrays.
        If m_Back_No = 5 Then

            '0番
            For j = 0 To 79
                If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_active(j) = 1 Then
                    If ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_bonbon(j) = 0 Then


                        '*****************************************************
                        '敵本体の描画
                        '
                        'ここで敵機を描画する
                        '*****************************************************

                        Dim g As Drawing.Graphics
                        ' The 26×48 box at (x-8, y-19) has centre (x-8+13, y-19+24) = (x+5, y+5),
                        ' matching this pivot.
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        '描画先の中心に点(X,Y)が来るようにする
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dr(j) * 180 / Math.PI), New Point(ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_x(j) + 5, ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_y(j) + 5))

                        g = Drawing.Graphics.FromImage(CanvasWork)

                        'マトリックスを設定
                        g.Transform = mtx

                        '敵本体の描画
                        g.DrawImage(PicSt5_S_Ktf6_6_Val0_0.Image, New Rectangle(New Point(ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_x(j) - 8, ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_y(j) - 19), New Size(26, 48)), New Rectangle(New Point(0, 0), New Size(26, 48)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()

                    End If
                End If 'active
            Next j
        End If 'ルート分岐

    End Sub
    'Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0
    Public Sub DrawTeki1_1_56_St2_V2_Tw_Enk_Val0_0_0(ByVal CanvasWork As Bitmap)

        '0番
        For j = 0 To 19

            ' A 20-entry pool with the m_Back_No test inside the loop; only m_Back_No = 2 draws
            ' it.
            If ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_active(j) = 1 Then
                If ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_bonbon(j) = 0 Then
                    ' Any other m_Back_No skips drawing for this entry while the loop keeps going
                    ' to 19.
                    If m_Back_No = 2 Then

                        '*****************************************************
                        '敵本体の描画
                        '
                        'ここで敵機を描画する
                        '*****************************************************

                        Dim g As Drawing.Graphics
                        ' Both images drawn below share the 16×36 box at (x-3, y-13), centred at
                        ' (x-3+8, y-13+18) = (x+5, y+5), so one pivot fits either image.
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        '描画先の中心に点(X,Y)が来るようにする
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_dr(j) * 180 / Math.PI), New Point(ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_x(j) + 5, ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_y(j) + 5))

                        g = Drawing.Graphics.FromImage(CanvasWork)

                        'マトリックスを設定
                        g.Transform = mtx

                        '敵本体の描画
                        'x[0]~[9][10]~[19]
                        If j >= 0 And j <= 9 Then
                            ' Entries 0–9 draw one image and entries 10–19 draw another at the
                            ' same size and offset, so the two halves of the pool differ only in
                            ' picture.
                            g.DrawImage(PicBsf1_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_x(j) - 3, ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_y(j) - 13), New Size(16, 36)), New Rectangle(New Point(0, 0), New Size(16, 36)), GraphicsUnit.Pixel)
                        End If
                        ' Because j stays within 0–19 here, exactly one of the two range tests
                        ' matches for each drawn entry.
                        If j >= 10 And j <= 19 Then
                            g.DrawImage(PicBsf1_1_Val02.Image, New Rectangle(New Point(ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_x(j) - 3, ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_y(j) - 13), New Size(16, 36)), New Rectangle(New Point(0, 0), New Size(16, 36)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mtx.Dispose()

                    End If
                End If
            End If 'active

        Next j

    End Sub
    'Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0
    Public Sub DrawTeki1_1_56_St2_V4_Tw_Enk_Val0_0_0(ByVal CanvasWork As Bitmap)

        'X[0]~[39]
        '0番
        For j = 0 To 39

            ' A 40-entry pool with the m_Back_No test inside the loop; only m_Back_No = 2 draws
            ' it.
            If ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_active(j) = 1 Then
                If ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_bonbon(j) = 0 Then
                    If m_Back_No = 2 Then

                        '*****************************************************
                        '敵本体の描画
                        '
                        'ここで敵機を描画する
                        '*****************************************************

                        Dim g As Drawing.Graphics
                        ' The 22×42 box drawn below at (x-6, y-16) is centred at (x+5, y+5), the
                        ' pivot set here.
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        '描画先の中心に点(X,Y)が来るようにする
                        mtx.RotateAt(CInt(-90 + ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dr(j) * 180 / Math.PI), New Point(ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_x(j) + 5, ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_y(j) + 5))

                        g = Drawing.Graphics.FromImage(CanvasWork)

                        'マトリックスを設定
                        g.Transform = mtx

                        '敵本体の描画
                        g.DrawImage(PicBsf1_5_Val01.Image, New Rectangle(New Point(ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_x(j) - 6, ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_y(j) - 16), New Size(22, 42)), New Rectangle(New Point(0, 0), New Size(22, 42)), GraphicsUnit.Pixel)
                        ' Released per entry, as in every other Sub, before the loop moves to the
                        ' next index.
                        g.Dispose()
                        mtx.Dispose()

                    End If
                End If
            End If 'active

        Next j

    End Sub
#End Region
End Class
