' Draws the sprites of several slot pools onto the shared bitmap CanvasWork for one frame. The
' pools live in Form fields as parallel arrays (active, bonbon, x, y, and for some pools dr, stf,
' acnt), and only slots with active = 1 and bonbon = 0 are drawn. For the pools drawn without
' rotation, the slot index band picks the source cell and the destination size, and the sprite is
' centred on the stored x/y. For the rotating pools, the angle comes from dr in radians, and each
' sprite is centred on the rotation pivot (x+5, y+5) so it turns in place. The stf flag adds a
' one-draw overlay and is cleared after use, and the only other state written here is acnt.
Imports System.Math


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " 宣言 "


    ''' <summary>
    ''' Walks every (k, z) slot of a two-dimensional pool. The z band picks a growing square: 0–15
    ''' draws 20px from source x 80, 16–31 draws 40px from x 160, 32–47 draws 60px from x 240 of
    ''' PicZbak5bgg, and 48 up to the pool's upper bound draws 80px from x 400 of PicZbak5bsp. Every
    ''' source cell is 80x80, so only the last band draws at 1:1. For example, z = 20 at x = 100, y
    ''' = 50 draws into the rectangle (80, 30, 40, 40).
    ''' </summary>
    Sub Draw_Teki1_1_Bakuhatuen1_1_0(CanvasWork As Bitmap)

        ' Both upper bounds are inclusive, so the arrays need ch_Teki1_1_MAX + 1 rows and
        ' ch_Teki1_1_Bakuhatuen1_1_0_MAX + 1 columns.
        For k = 0 To ch_Teki1_1_MAX
            For z = 0 To ch_Teki1_1_Bakuhatuen1_1_0_MAX
                If ch_Teki1_1_Bakuhatuen1_1_0_active(k, z) = 1 Then
                    If ch_Teki1_1_Bakuhatuen1_1_0_bonbon(k, z) = 0 Then
                        ' Nothing in this pool is drawn while m_Back_No is below 1, even for
                        ' active slots.
                        If m_Back_No >= 1 Then
                            ' The z bands do not overlap, so each slot is drawn at most once, and
                            ' the subtracted offset is always half the destination size so the
                            ' square stays centred on x/y.
                            If z >= 0 And z <= 15 Then
                                ' A Graphics is created for each sprite and disposed straight
                                ' after the draw, so none stays attached to CanvasWork between
                                ' slots.
                                Dim gs As Graphics = Graphics.FromImage(CanvasWork)
                                gs.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(k, z) - 10, ch_Teki1_1_Bakuhatuen1_1_0_y(k, z) - 10), New Size(20, 20)), New Rectangle(80, 0, 80, 80), GraphicsUnit.Pixel)
                                gs.Dispose()
                            End If
                            If z >= 16 And z <= 31 Then
                                Dim gs As Graphics = Graphics.FromImage(CanvasWork)
                                gs.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(k, z) - 20, ch_Teki1_1_Bakuhatuen1_1_0_y(k, z) - 20), New Size(40, 40)), New Rectangle(160, 0, 80, 80), GraphicsUnit.Pixel)
                                gs.Dispose()
                            End If
                            If z >= 32 And z <= 47 Then
                                Dim gs As Graphics = Graphics.FromImage(CanvasWork)
                                gs.DrawImage(PicZbak5bgg.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(k, z) - 30, ch_Teki1_1_Bakuhatuen1_1_0_y(k, z) - 30), New Size(60, 60)), New Rectangle(240, 0, 80, 80), GraphicsUnit.Pixel)
                                gs.Dispose()
                            End If
                            ' The last band is closed by the pool's own upper bound rather than a
                            ' constant, so slots beyond 63 also take the 80px cell when that bound
                            ' is larger.
                            If z >= 48 And z <= ch_Teki1_1_Bakuhatuen1_1_0_MAX Then
                                Dim gs As Graphics = Graphics.FromImage(CanvasWork)
                                gs.DrawImage(PicZbak5bsp.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(k, z) - 40, ch_Teki1_1_Bakuhatuen1_1_0_y(k, z) - 40), New Size(80, 80)), New Rectangle(400, 0, 80, 80), GraphicsUnit.Pixel)
                                gs.Dispose()
                            End If

                        End If
                    End If

                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Works on a one-dimensional pool in bands of 40 slots. The 20/40/60/80px sequence from source
    ''' x 80/160/240/400 appears twice, for slots 0–159 and again from 160 to the upper bound.
    ''' Within each run the image alternates between PicZbak5b and PicZbak5bgg.
    ''' </summary>
    Sub Draw_Teki1_1_56_Bakuhatuen1_1_0(CanvasWork As Bitmap)

        For k = 0 To ch_Teki1_1_56_Bakuhatuen1_1_0_MAX

            If ch_Teki1_1_56_Bakuhatuen1_1_0_active(k) = 1 Then
                If ch_Teki1_1_56_Bakuhatuen1_1_0_bonbon(k) = 0 Then
                    If m_Back_No >= 1 Then
                        If k >= 0 And k <= 39 Then
                            Dim gs As Graphics = Graphics.FromImage(CanvasWork)
                            gs.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_56_Bakuhatuen1_1_0_x(k) - 10, ch_Teki1_1_56_Bakuhatuen1_1_0_y(k) - 10), New Size(20, 20)), New Rectangle(80, 0, 80, 80), GraphicsUnit.Pixel)
                            gs.Dispose()
                        End If
                        If k >= 40 And k <= 79 Then
                            Dim gs As Graphics = Graphics.FromImage(CanvasWork)
                            gs.DrawImage(PicZbak5bgg.Image, New Rectangle(New Point(ch_Teki1_1_56_Bakuhatuen1_1_0_x(k) - 20, ch_Teki1_1_56_Bakuhatuen1_1_0_y(k) - 20), New Size(40, 40)), New Rectangle(160, 0, 80, 80), GraphicsUnit.Pixel)
                            gs.Dispose()
                        End If
                        If k >= 80 And k <= 119 Then
                            Dim gs As Graphics = Graphics.FromImage(CanvasWork)
                            gs.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_56_Bakuhatuen1_1_0_x(k) - 30, ch_Teki1_1_56_Bakuhatuen1_1_0_y(k) - 30), New Size(60, 60)), New Rectangle(240, 0, 80, 80), GraphicsUnit.Pixel)
                            gs.Dispose()
                        End If
                        If k >= 120 And k <= 159 Then
                            Dim gs As Graphics = Graphics.FromImage(CanvasWork)
                            gs.DrawImage(PicZbak5bgg.Image, New Rectangle(New Point(ch_Teki1_1_56_Bakuhatuen1_1_0_x(k) - 40, ch_Teki1_1_56_Bakuhatuen1_1_0_y(k) - 40), New Size(80, 80)), New Rectangle(400, 0, 80, 80), GraphicsUnit.Pixel)
                            gs.Dispose()
                        End If

                        If k >= 160 And k <= 199 Then
                            Dim gs As Graphics = Graphics.FromImage(CanvasWork)
                            gs.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_56_Bakuhatuen1_1_0_x(k) - 10, ch_Teki1_1_56_Bakuhatuen1_1_0_y(k) - 10), New Size(20, 20)), New Rectangle(80, 0, 80, 80), GraphicsUnit.Pixel)
                            gs.Dispose()
                        End If
                        If k >= 200 And k <= 239 Then
                            Dim gs As Graphics = Graphics.FromImage(CanvasWork)
                            gs.DrawImage(PicZbak5bgg.Image, New Rectangle(New Point(ch_Teki1_1_56_Bakuhatuen1_1_0_x(k) - 20, ch_Teki1_1_56_Bakuhatuen1_1_0_y(k) - 20), New Size(40, 40)), New Rectangle(160, 0, 80, 80), GraphicsUnit.Pixel)
                            gs.Dispose()
                        End If
                        If k >= 240 And k <= 279 Then
                            Dim gs As Graphics = Graphics.FromImage(CanvasWork)
                            gs.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_56_Bakuhatuen1_1_0_x(k) - 30, ch_Teki1_1_56_Bakuhatuen1_1_0_y(k) - 30), New Size(60, 60)), New Rectangle(240, 0, 80, 80), GraphicsUnit.Pixel)
                            gs.Dispose()
                        End If
                        ' This last band runs to the pool's upper bound, so every slot from 280
                        ' upward draws the 80px cell.
                        If k >= 280 And k <= ch_Teki1_1_56_Bakuhatuen1_1_0_MAX Then
                            Dim gs As Graphics = Graphics.FromImage(CanvasWork)
                            gs.DrawImage(PicZbak5bgg.Image, New Rectangle(New Point(ch_Teki1_1_56_Bakuhatuen1_1_0_x(k) - 40, ch_Teki1_1_56_Bakuhatuen1_1_0_y(k) - 40), New Size(80, 80)), New Rectangle(400, 0, 80, 80), GraphicsUnit.Pixel)
                            gs.Dispose()
                        End If
                        ' Slots from 200 upward get a second, 200x200 sprite drawn after their
                        ' band sprite, so it lies on top of it. It is centred by the -100 offset,
                        ' so slot 250 at (300, 200) shows a 60px sprite under a 200px one at (200,
                        ' 100).
                        If k >= 200 And k <= ch_Teki1_1_56_Bakuhatuen1_1_0_MAX Then
                            Dim gs As Graphics = Graphics.FromImage(CanvasWork)
                            gs.DrawImage(PicZsBon_h9.Image, New Rectangle(New Point(ch_Teki1_1_56_Bakuhatuen1_1_0_x(k) - 100, ch_Teki1_1_56_Bakuhatuen1_1_0_y(k) - 100), New Size(200, 200)), New Rectangle(0, 0, 200, 200), GraphicsUnit.Pixel)
                            gs.Dispose()
                        End If

                    End If
                End If

            End If

        Next

    End Sub
    ''' <summary>
    ''' Uses the first four bands of the one-dimensional pool layout against its own arrays. The
    ''' loop is fixed at 0–159, so each of its arrays must hold at least 160 entries whatever their
    ''' declared bound.
    ''' </summary>
    Sub Draw_Teki1_1_56_Bakuhatuen1_1_1(CanvasWork As Bitmap)

        For k = 0 To 159

            If ch_Teki1_1_56_Bakuhatuen1_1_1_active(k) = 1 Then
                If ch_Teki1_1_56_Bakuhatuen1_1_1_bonbon(k) = 0 Then
                    If m_Back_No >= 1 Then
                        If k >= 0 And k <= 39 Then
                            Dim gs As Graphics = Graphics.FromImage(CanvasWork)
                            gs.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_56_Bakuhatuen1_1_1_x(k) - 10, ch_Teki1_1_56_Bakuhatuen1_1_1_y(k) - 10), New Size(20, 20)), New Rectangle(80, 0, 80, 80), GraphicsUnit.Pixel)
                            gs.Dispose()
                        End If
                        If k >= 40 And k <= 79 Then
                            Dim gs As Graphics = Graphics.FromImage(CanvasWork)
                            gs.DrawImage(PicZbak5bgg.Image, New Rectangle(New Point(ch_Teki1_1_56_Bakuhatuen1_1_1_x(k) - 20, ch_Teki1_1_56_Bakuhatuen1_1_1_y(k) - 20), New Size(40, 40)), New Rectangle(160, 0, 80, 80), GraphicsUnit.Pixel)
                            gs.Dispose()
                        End If
                        If k >= 80 And k <= 119 Then
                            Dim gs As Graphics = Graphics.FromImage(CanvasWork)
                            gs.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_56_Bakuhatuen1_1_1_x(k) - 30, ch_Teki1_1_56_Bakuhatuen1_1_1_y(k) - 30), New Size(60, 60)), New Rectangle(240, 0, 80, 80), GraphicsUnit.Pixel)
                            gs.Dispose()
                        End If
                        If k >= 120 And k <= 159 Then
                            Dim gs As Graphics = Graphics.FromImage(CanvasWork)
                            gs.DrawImage(PicZbak5bgg.Image, New Rectangle(New Point(ch_Teki1_1_56_Bakuhatuen1_1_1_x(k) - 40, ch_Teki1_1_56_Bakuhatuen1_1_1_y(k) - 40), New Size(80, 80)), New Rectangle(400, 0, 80, 80), GraphicsUnit.Pixel)
                            gs.Dispose()
                        End If

                    End If
                End If

            End If

        Next

    End Sub
    ''' <summary>
    ''' Has the same band layout and fixed 0–159 range as the routine above, applied to the _1_2
    ''' arrays, which also need at least 160 entries.
    ''' </summary>
    Sub Draw_Teki1_1_56_Bakuhatuen1_1_2(CanvasWork As Bitmap)

        For k = 0 To 159

            If ch_Teki1_1_56_Bakuhatuen1_1_2_active(k) = 1 Then
                If ch_Teki1_1_56_Bakuhatuen1_1_2_bonbon(k) = 0 Then
                    If m_Back_No >= 1 Then
                        If k >= 0 And k <= 39 Then
                            Dim gs As Graphics = Graphics.FromImage(CanvasWork)
                            gs.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_56_Bakuhatuen1_1_2_x(k) - 10, ch_Teki1_1_56_Bakuhatuen1_1_2_y(k) - 10), New Size(20, 20)), New Rectangle(80, 0, 80, 80), GraphicsUnit.Pixel)
                            gs.Dispose()
                        End If
                        If k >= 40 And k <= 79 Then
                            Dim gs As Graphics = Graphics.FromImage(CanvasWork)
                            gs.DrawImage(PicZbak5bgg.Image, New Rectangle(New Point(ch_Teki1_1_56_Bakuhatuen1_1_2_x(k) - 20, ch_Teki1_1_56_Bakuhatuen1_1_2_y(k) - 20), New Size(40, 40)), New Rectangle(160, 0, 80, 80), GraphicsUnit.Pixel)
                            gs.Dispose()
                        End If
                        If k >= 80 And k <= 119 Then
                            Dim gs As Graphics = Graphics.FromImage(CanvasWork)
                            gs.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_56_Bakuhatuen1_1_2_x(k) - 30, ch_Teki1_1_56_Bakuhatuen1_1_2_y(k) - 30), New Size(60, 60)), New Rectangle(240, 0, 80, 80), GraphicsUnit.Pixel)
                            gs.Dispose()
                        End If
                        If k >= 120 And k <= 159 Then
                            Dim gs As Graphics = Graphics.FromImage(CanvasWork)
                            gs.DrawImage(PicZbak5bgg.Image, New Rectangle(New Point(ch_Teki1_1_56_Bakuhatuen1_1_2_x(k) - 40, ch_Teki1_1_56_Bakuhatuen1_1_2_y(k) - 40), New Size(80, 80)), New Rectangle(400, 0, 80, 80), GraphicsUnit.Pixel)
                            gs.Dispose()
                        End If

                    End If
                End If

            End If

        Next

    End Sub


    ''' <summary>
    ''' Draws each of the 100 slots from the 40x40 cell of PicBsf0_1_Bkf01, shrunk by the shared
    ''' counter ch_Teki1_1_BonBon_Cnt(56).
    ''' </summary>
    Sub Draw_Teki1_1_56_BackFire1_1_0(CanvasWork As Bitmap)

        For k = 0 To 99

            If ch_Teki1_1_56_BackFire1_1_0_active(k) = 1 Then
                If ch_Teki1_1_56_BackFire1_1_0_bonbon(k) = 0 Then
                    If m_Back_No >= 1 Then

                        ' This range matches the whole loop, so every drawable slot takes this
                        ' branch.
                        If k >= 0 And k <= 99 Then
                            Dim gs As Graphics = Graphics.FromImage(CanvasWork)
                            ' The size loses 2 pixels per count and the origin moves 1 pixel per
                            ' count, so the centre stays at x/y. With a count of 5 at (100, 100)
                            ' the rectangle is (85, 85, 30, 30), and at a count of 20 the width
                            ' reaches zero.
                            gs.DrawImage(PicBsf0_1_Bkf01.Image, New Rectangle(New Point(ch_Teki1_1_56_BackFire1_1_0_x(k) - 20 + ch_Teki1_1_BonBon_Cnt(56), ch_Teki1_1_56_BackFire1_1_0_y(k) - 20 + ch_Teki1_1_BonBon_Cnt(56)), New Size(40 - 2 * ch_Teki1_1_BonBon_Cnt(56), 40 - 2 * ch_Teki1_1_BonBon_Cnt(56))), New Rectangle(0, 0, 40, 40), GraphicsUnit.Pixel)
                            gs.Dispose()
                        End If
                    End If

                End If

            End If

        Next

    End Sub
    ''' <summary>
    ''' Handles the two-dimensional V_Val1_1_0 pool. When m_Back_No is 100 or more, it only steps
    ''' the acnt counter. When m_Back_No is 1, it draws a rotated 46x46 sprite with an optional
    ''' overlay. These two conditions cannot both hold, so a single call either advances counters or
    ''' draws.
    ''' </summary>
    Sub DrawTeki1_1_V_Val1_1_0(CanvasWork As Bitmap)

        For i = 0 To ch_Teki1_1_MAX
            For k = 0 To ch_Teki1_1_V_Val1_1_0_MAX
                If ch_Teki1_1_V_Val1_1_0_active(i, k) = 1 Then
                    If ch_Teki1_1_V_Val1_1_0_bonbon(i, k) = 0 Then
                        If m_Back_No >= 100 Then
                            ' Together with the next line, this makes acnt cycle 0 to 10: a value
                            ' of 10 becomes 11 and is reset to 0. A negative value is left
                            ' unchanged, and a value above 11 is reset to 0 without being
                            ' incremented.
                            If ch_Teki1_1_V_Val1_1_0_acnt(i, k) >= 0 And ch_Teki1_1_V_Val1_1_0_acnt(i, k) <= 11 Then ch_Teki1_1_V_Val1_1_0_acnt(i, k) += 1
                            If ch_Teki1_1_V_Val1_1_0_acnt(i, k) >= 11 Then ch_Teki1_1_V_Val1_1_0_acnt(i, k) = 0
                        End If

                        If m_Back_No = 1 Then

                            Dim gs As Graphics
                            Dim mt As New System.Drawing.Drawing2D.Matrix()
                            ' The angle is dr converted from radians to degrees minus 90, rounded
                            ' to whole degrees by CInt. For example, dr = PI/2 gives 0 degrees (no
                            ' rotation) and dr = PI gives 90. The pivot is (x+5, y+5).
                            mt.RotateAt(CInt(-90 + ch_Teki1_1_V_Val1_1_0_dr(i, k) * 180 / PI), New Point(ch_Teki1_1_V_Val1_1_0_x(i, k) + 5, ch_Teki1_1_V_Val1_1_0_y(i, k) + 5))
                            gs = Graphics.FromImage(CanvasWork)
                            ' The transform is set before either draw, so the body and the overlay
                            ' turn together about the same pivot.
                            gs.Transform = mt
                            ' The 46px square placed at x-18 has its centre at x+5, y+5, the pivot
                            ' point, so the sprite rotates about its own middle.
                            gs.DrawImage(PicValh3_1_0.Image, New Rectangle(New Point(ch_Teki1_1_V_Val1_1_0_x(i, k) - 18, ch_Teki1_1_V_Val1_1_0_y(i, k) - 18), New Size(46, 46)), New Rectangle(0, 0, 46, 46), GraphicsUnit.Pixel)
                            If ch_Teki1_1_V_Val1_1_0_stf(i, k) = 1 Then
                                ' The overlay sits above the body in the rotated frame. Its 24x28
                                ' source is squeezed into an 18px-high destination. Because stf is
                                ' cleared right after, the overlay appears in one draw only, until
                                ' stf is set to 1 again.
                                gs.DrawImage(PicValh3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V_Val1_1_0_x(i, k) - 18 + 11, ch_Teki1_1_V_Val1_1_0_y(i, k) - 18 - 28), New Size(24, 18)), New Rectangle(0, 0, 24, 28), GraphicsUnit.Pixel)
                                ch_Teki1_1_V_Val1_1_0_stf(i, k) = 0
                            End If
                            ' The Graphics and the Matrix are both released on every slot, so each
                            ' slot's rotation starts from a fresh identity transform.
                            gs.Dispose()
                            mt.Dispose()

                        End If

                    End If

                End If
            Next
        Next

    End Sub
    ''' <summary>
    ''' Draws the V3_Val0_0_0 pool with a row range and images chosen by m_Back_No: rows 15–18 for
    ''' 1, rows 0–2 and 28–30 for 2, and row 40 for 4. Columns 0–29 are used in each case, so the
    ''' arrays need at least 41 rows and 30 columns. Any other m_Back_No value draws nothing.
    ''' </summary>
    Sub DrawTeki1_1_V3_Val0_0_0(CanvasWork As Bitmap)

        If m_Back_No = 1 Then
            For i = 15 To 18
                For k = 0 To 29
                    If ch_Teki1_1_V3_Val0_0_0_active(i, k) = 1 Then
                        If ch_Teki1_1_V3_Val0_0_0_bonbon(i, k) = 0 Then
                            If m_Back_No = 100 Then
                                If ch_Teki1_1_V3_Val0_0_0_acnt(i, k) >= 0 And ch_Teki1_1_V3_Val0_0_0_acnt(i, k) <= 11 Then ch_Teki1_1_V3_Val0_0_0_acnt(i, k) += 1
                                If ch_Teki1_1_V3_Val0_0_0_acnt(i, k) >= 11 Then ch_Teki1_1_V3_Val0_0_0_acnt(i, k) = 0
                            End If
                            If m_Back_No = 1 Then
                                Dim gs As Graphics
                                Dim mt As New System.Drawing.Drawing2D.Matrix()
                                ' This uses the same degree conversion and pivot as the pool
                                ' above. The 24x34 body placed at (x-7, y-12) is centred on (x+5,
                                ' y+5).
                                mt.RotateAt(CInt(-90 + ch_Teki1_1_V3_Val0_0_0_dr(i, k) * 180 / PI), New Point(ch_Teki1_1_V3_Val0_0_0_x(i, k) + 5, ch_Teki1_1_V3_Val0_0_0_y(i, k) + 5))
                                gs = Graphics.FromImage(CanvasWork)
                                gs.Transform = mt
                                gs.DrawImage(PicKtf0_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(i, k) - 7, ch_Teki1_1_V3_Val0_0_0_y(i, k) - 12), New Size(24, 34)), New Rectangle(0, 0, 24, 34), GraphicsUnit.Pixel)
                                If ch_Teki1_1_V3_Val0_0_0_stf(i, k) = 1 Then
                                    ' The 18x18 overlay at x-4 is horizontally centred on the
                                    ' pivot and sits 28 pixels above y. It shows for one draw
                                    ' because stf is cleared next.
                                    gs.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(i, k) - 4, ch_Teki1_1_V3_Val0_0_0_y(i, k) - 10 - 18), New Size(18, 18)), New Rectangle(0, 0, 18, 18), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V3_Val0_0_0_stf(i, k) = 0
                                End If
                                gs.Dispose()
                                mt.Dispose()

                            End If

                        End If

                    End If
                Next
            Next

        End If
        ' These m_Back_No checks are separate If blocks, but m_Back_No is not changed inside them,
        ' so at most one branch runs per call.
        If m_Back_No = 2 Then
            For i = 0 To 2
                For k = 0 To 29
                    If ch_Teki1_1_V3_Val0_0_0_active(i, k) = 1 Then
                        If ch_Teki1_1_V3_Val0_0_0_bonbon(i, k) = 0 Then
                            If m_Back_No = 2 Then

                                Dim gs As Graphics
                                Dim mt As New System.Drawing.Drawing2D.Matrix()
                                mt.RotateAt(CInt(-90 + ch_Teki1_1_V3_Val0_0_0_dr(i, k) * 180 / PI), New Point(ch_Teki1_1_V3_Val0_0_0_x(i, k) + 5, ch_Teki1_1_V3_Val0_0_0_y(i, k) + 5))
                                gs = Graphics.FromImage(CanvasWork)
                                gs.Transform = mt
                                ' The 34x52 body at (x-12, y-21) again has its centre on the pivot
                                ' (x+5, y+5).
                                gs.DrawImage(PicTeki1_0_12_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(i, k) - 12, ch_Teki1_1_V3_Val0_0_0_y(i, k) - 21), New Size(34, 52)), New Rectangle(0, 0, 34, 52), GraphicsUnit.Pixel)
                                If ch_Teki1_1_V3_Val0_0_0_stf(i, k) = 1 Then
                                    ' The 40x36 overlay at x-15 is centred horizontally on x+5.
                                    ' Rows 28–30 below reuse this same overlay image and position.
                                    gs.DrawImage(PicTeki1_0_12_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(i, k) - 15, ch_Teki1_1_V3_Val0_0_0_y(i, k) - 10 - 28), New Size(40, 36)), New Rectangle(0, 0, 40, 36), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V3_Val0_0_0_stf(i, k) = 0
                                End If
                                gs.Dispose()
                                mt.Dispose()

                            End If

                        End If

                    End If
                Next
            Next

            ' The second row range for m_Back_No = 2 shares the overlay but uses a narrower 20x38
            ' body. That body is placed at (x-5, y-14) so it stays centred on the pivot.
            For i = 28 To 30
                For k = 0 To 29
                    If ch_Teki1_1_V3_Val0_0_0_active(i, k) = 1 Then
                        If ch_Teki1_1_V3_Val0_0_0_bonbon(i, k) = 0 Then
                            If m_Back_No = 2 Then
                                Dim gs As Graphics
                                Dim mt As New System.Drawing.Drawing2D.Matrix()
                                mt.RotateAt(CInt(-90 + ch_Teki1_1_V3_Val0_0_0_dr(i, k) * 180 / PI), New Point(ch_Teki1_1_V3_Val0_0_0_x(i, k) + 5, ch_Teki1_1_V3_Val0_0_0_y(i, k) + 5))
                                gs = Graphics.FromImage(CanvasWork)
                                gs.Transform = mt
                                gs.DrawImage(PicKtk1_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(i, k) - 5, ch_Teki1_1_V3_Val0_0_0_y(i, k) - 14), New Size(20, 38)), New Rectangle(0, 0, 20, 38), GraphicsUnit.Pixel)
                                If ch_Teki1_1_V3_Val0_0_0_stf(i, k) = 1 Then
                                    gs.DrawImage(PicTeki1_0_12_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(i, k) - 15, ch_Teki1_1_V3_Val0_0_0_y(i, k) - 10 - 28), New Size(40, 36)), New Rectangle(0, 0, 40, 36), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V3_Val0_0_0_stf(i, k) = 0
                                End If
                                gs.Dispose()
                                mt.Dispose()
                            End If
                        End If
                    End If
                Next
            Next
        End If

        ' Only row 40 is drawn for m_Back_No = 4.
        If m_Back_No = 4 Then
            For i = 40 To 40
                For k = 0 To 29
                    If ch_Teki1_1_V3_Val0_0_0_active(i, k) = 1 Then
                        If ch_Teki1_1_V3_Val0_0_0_bonbon(i, k) = 0 Then
                            If m_Back_No = 4 Then
                                Dim gs As Graphics
                                Dim mt As New System.Drawing.Drawing2D.Matrix()
                                mt.RotateAt(CInt(-90 + ch_Teki1_1_V3_Val0_0_0_dr(i, k) * 180 / PI), New Point(ch_Teki1_1_V3_Val0_0_0_x(i, k) + 5, ch_Teki1_1_V3_Val0_0_0_y(i, k) + 5))
                                gs = Graphics.FromImage(CanvasWork)
                                gs.Transform = mt
                                ' The 64x42 body at (x-27, y-16) is centred on the pivot. The
                                ' 32x18 overlay drawn next, at x-11, is centred horizontally on
                                ' it.
                                gs.DrawImage(PicVal3_9_0.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(i, k) - 27, ch_Teki1_1_V3_Val0_0_0_y(i, k) - 16), New Size(64, 42)), New Rectangle(0, 0, 64, 42), GraphicsUnit.Pixel)
                                If ch_Teki1_1_V3_Val0_0_0_stf(i, k) = 1 Then
                                    gs.DrawImage(PicVal3_9_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(i, k) - 11, ch_Teki1_1_V3_Val0_0_0_y(i, k) - 10 - 18), New Size(32, 18)), New Rectangle(0, 0, 32, 18), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V3_Val0_0_0_stf(i, k) = 0
                                End If
                                gs.Dispose()
                                mt.Dispose()

                            End If

                        End If

                    End If
                Next
            Next

        End If

    End Sub

#End Region ' 宣言 

End Class
