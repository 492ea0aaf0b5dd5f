' Draws two overlays onto a work bitmap that the caller supplies each frame, both timed by the
' form's m_GameTime frame counter and gated by the m_Back_No background number. DrawItem1_1 walks
' a grid of item slots, steps a per-slot 11-frame counter that opens and closes a two-half sprite,
' and spins the sprite on even-numbered backgrounds. DrawKirokuhyou1_1_1 plays a timed results
' table: six strips cut from PicKiroku0_1 enter one after another, shake while held, then leave in
' reverse order, while headings and record values are written over them in narrower windows. The
' table method also stores a computed total in m_Totalsuu, and each Graphics, Matrix, font and
' brush either method makes is disposed before it returns.
Option Strict On
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Runs once per frame and only acts when the item flag is 1 and m_GameTime is at least 201;
    ''' for each active slot it both advances the animation state and draws, so skipping a call
    ''' freezes the opening motion as well as hiding the item.
    ''' </summary>
    Public Sub DrawItem1_1(ByVal CanvasWork As Bitmap)
        ' アイテムは出るか？１－１０
        If m_Itemu_On = 1 Then
            ' 島の間の隕石
            If m_GameTime >= 201 Then
                Dim n As Integer
                ' n runs from 0 up to and including ch_Teki1_1_MAX, so every ch_Item1_1 array
                ' needs at least ch_Teki1_1_MAX + 1 rows.
                For n = 0 To Form1.ch_Teki1_1_MAX
                    Dim k As Integer
                    ' Nine slots per row, columns 0 to 8, so the arrays' second dimension must
                    ' reach index 8.
                    For k = 0 To 8 '-------------003
                        ' A slot is handled when either activity flag equals 1; any other value in
                        ' both leaves it neither animated nor drawn.
                        If ch_Item1_1_Active(n, k) = 1 Or ch_Item1_1_Active2(n, k) = 1 Then
                            ' Starting from 0 the phase counter steps 1, 2, … 11 and is then set
                            ' back to 0, giving an 11-frame cycle.
                            ch_Item1_1_acnt(n, k) += 1
                            If ch_Item1_1_acnt(n, k) >= 1 And ch_Item1_1_acnt(n, k) <= 5 Then
                                ' Frames 1 to 5 of the cycle push the split offset out by 2 each,
                                ' so from 0 it reaches 10.
                                ch_Item1_1_acn(n, k) += 2
                            End If
                            If ch_Item1_1_acnt(n, k) >= 6 And ch_Item1_1_acnt(n, k) <= 10 Then
                                ' Frames 6 to 10 pull it back by 2 each; the offset is never reset
                                ' directly and returns to its starting value only because both
                                ' phases have exactly five steps.
                                ch_Item1_1_acn(n, k) -= 2
                            End If
                            If ch_Item1_1_acnt(n, k) >= 11 Then
                                ' Frame 11 changes no offset and only restarts the cycle, so the
                                ' next call counts from 1 again.
                                ch_Item1_1_acnt(n, k) = 0
                            End If
                            ' Odd backgrounds 1, 3, 5 and 7 draw the item upright and even ones 2
                            ' to 8 draw it spinning; any other m_Back_No still advances the
                            ' counters above but draws nothing.
                            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
                                ' 地面の島
                                Dim tMatrix1 As New Matrix()
                                ' An angle of 0 leaves the matrix as the identity, so the draws
                                ' below land exactly at the slot's x, y; the pivot x+16, y+16 is
                                ' the centre of the 32-pixel sprite.
                                tMatrix1.RotateAt(0, New Point(ch_Item1_1_x(n, k) + 16, ch_Item1_1_y(n, k) + 16))
                                ' A new Graphics per slot keeps this transform from carrying over
                                ' to other slots or to later drawing on CanvasWork.
                                Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                                tGraphics1.Transform = tMatrix1
                                ' The full 32 by 32 base image is drawn first, so the two halves
                                ' below are painted over it.
                                tGraphics1.DrawImage(PicItem1_0.Image,
                                            New Rectangle(New Point(ch_Item1_1_x(n, k), ch_Item1_1_y(n, k)), New Size(32, 32)),
                                            New Rectangle(New Point(0, 0), New Size(32, 32)),
                                            GraphicsUnit.Pixel)
                                ' Top half of PicItem1_1, source rows 0 to 15, is lifted by the
                                ' current offset; at offset 10 it sits 10 pixels above the base.
                                tGraphics1.DrawImage(PicItem1_1.Image,
                                           New Rectangle(New Point(ch_Item1_1_x(n, k), ch_Item1_1_y(n, k) - ch_Item1_1_acn(n, k)), New Size(32, 16)),
                                           New Rectangle(New Point(0, 0), New Size(32, 16)),
                                           GraphicsUnit.Pixel)
                                ' Bottom half, source rows 16 to 31, is pushed down by the same
                                ' offset, so the halves part evenly; at offset 10 there is a
                                ' 20-pixel gap between them.
                                tGraphics1.DrawImage(PicItem1_1.Image,
                                           New Rectangle(New Point(ch_Item1_1_x(n, k), ch_Item1_1_y(n, k) + 16 + ch_Item1_1_acn(n, k)), New Size(32, 16)),
                                           New Rectangle(New Point(0, 16), New Size(32, 16)),
                                           GraphicsUnit.Pixel)
                                ' One Graphics and one Matrix are made per slot per frame, so both
                                ' are disposed here each time.
                                tGraphics1.Dispose()
                                tMatrix1.Dispose()
                            End If
                            If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                                ' 海面の島
                                Dim tMatrix2 As New Matrix()
                                ' The angle changes by 2 degrees per frame; GDI+ treats positive
                                ' angles as clockwise with y pointing down, so the minus sign
                                ' turns the item counter-clockwise. At m_GameTime 201 the angle is
                                ' -402, the same as -42.
                                tMatrix2.RotateAt(-2 * m_GameTime, New Point(ch_Item1_1_x(n, k) + 16, ch_Item1_1_y(n, k) + 16))
                                Dim tGraphics2 As Graphics = Graphics.FromImage(CanvasWork)
                                ' The transform applies to all three draws, so the base and both
                                ' parting halves turn together around the same centre.
                                tGraphics2.Transform = tMatrix2
                                tGraphics2.DrawImage(PicItem1_0.Image,
                                            New Rectangle(New Point(ch_Item1_1_x(n, k), ch_Item1_1_y(n, k)), New Size(32, 32)),
                                            New Rectangle(New Point(0, 0), New Size(32, 32)),
                                            GraphicsUnit.Pixel)
                                ' The offset is applied before the rotation, so the halves
                                ' separate along the sprite's own turning axis rather than
                                ' straight up and down on screen.
                                tGraphics2.DrawImage(PicItem1_1.Image,
                                           New Rectangle(New Point(ch_Item1_1_x(n, k), ch_Item1_1_y(n, k) - ch_Item1_1_acn(n, k)), New Size(32, 16)),
                                           New Rectangle(New Point(0, 0), New Size(32, 16)),
                                           GraphicsUnit.Pixel)
                                tGraphics2.DrawImage(PicItem1_1.Image,
                                           New Rectangle(New Point(ch_Item1_1_x(n, k), ch_Item1_1_y(n, k) + 16 + ch_Item1_1_acn(n, k)), New Size(32, 16)),
                                           New Rectangle(New Point(0, 16), New Size(32, 16)),
                                           GraphicsUnit.Pixel)
                                tGraphics2.Dispose()
                                tMatrix2.Dispose()
                            End If
                        End If
                    Next k
                Next n
            End If

        End If
    End Sub

    ''' <summary>
    ''' Shows the results table between frames 5282 and 5721. Each of six strips enters over 20
    ''' frames, holds, then leaves over 20 frames; strip i starts entering 20 frames after strip i-1
    ''' and finishes leaving 20 frames before it starts leaving, so the table builds downward and
    ''' clears from the bottom up without two strips ever moving at once.
    ''' </summary>
    Public Sub DrawKirokuhyou1_1_1(ByVal CanvasWork As Bitmap) ' 記録を得点table外にスクロールしながら出す――1-1-1
        ' Background 8, and any value outside 1 to 7, shows no table at all.
        If m_Back_No >= 1 And m_Back_No <= 7 Then

            '******外へスクロール******
            If m_GameTime >= 5282 And m_GameTime <= 5721 Then
                ' A new Random on every call gives fresh offsets each frame, which is what makes
                ' the held strips shake.
                Dim r1 As New Random()
                ' Each difference of two Next(10) values lies between -9 and 9, with values near 0
                ' most likely; n1 to n12 are x, y pairs for strips 1 to 6 in order.
                Dim n1 As Integer = r1.Next(10) - r1.Next(10)
                Dim n2 As Integer = r1.Next(10) - r1.Next(10)
                Dim n3 As Integer = r1.Next(10) - r1.Next(10)
                Dim n4 As Integer = r1.Next(10) - r1.Next(10)
                Dim n5 As Integer = r1.Next(10) - r1.Next(10)
                Dim n6 As Integer = r1.Next(10) - r1.Next(10)
                Dim n7 As Integer = r1.Next(10) - r1.Next(10)
                Dim n8 As Integer = r1.Next(10) - r1.Next(10)
                Dim n9 As Integer = r1.Next(10) - r1.Next(10)
                Dim n10 As Integer = r1.Next(10) - r1.Next(10)
                Dim n11 As Integer = r1.Next(10) - r1.Next(10)
                Dim n12 As Integer = r1.Next(10) - r1.Next(10)
                ' aKeisuu scales the table's image coordinates by 0.66: a 520 by 94 strip becomes
                ' 343 by 62 pixels, and a source top of 42 becomes 28.
                Dim aKeisuu As Double = 0.66
                ' Every strip's left edge is ax, plus at most its x shake offset.
                Dim ax As Integer = m_Screen_Width - 230
                ' Kiroku01.jpg
                If m_GameTime >= 5282 And m_GameTime <= 5301 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    ' Entering: the width grows by 27.5 units a frame while x drops by the same,
                    ' so the right edge stays near 343 + ax and the strip widens leftward,
                    ' squeezing the full 343-pixel source into the narrower rectangle. At 5282 the
                    ' width is 0; at 5292 x is 162 + ax and the width is 182.
                    tGraphics1.DrawImage(PicKiroku0_1.Image,
                                        New Rectangle(New Point(CInt(aKeisuu * (520 - 27.5 * (m_GameTime - 5282)) + ax + 0), CInt(aKeisuu * (0 + 42))), New Size(CInt(aKeisuu * (27.5 * (m_GameTime - 5282))), CInt(aKeisuu * 94))),
                                        New Rectangle(New Point(0, CInt(aKeisuu * (0 + 42))), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        GraphicsUnit.Pixel)
                    tGraphics1.Dispose()
                End If
                If m_GameTime >= 5302 And m_GameTime <= 5701 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    ' Holding from 5302 to 5701, the strip is drawn 1:1 at full size and only the
                    ' destination moves by n1 and n2; the source rectangle stays fixed.
                    tGraphics1.DrawImage(PicKiroku0_1.Image,
                                        New Rectangle(New Point(0 + n1 + ax, CInt(aKeisuu * (0 + 42) + n2)), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        New Rectangle(New Point(0, CInt(aKeisuu * (0 + 42))), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        GraphicsUnit.Pixel)
                    tGraphics1.Dispose()
                End If
                If m_GameTime >= 5702 And m_GameTime <= 5721 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    ' Leaving: x moves right by 27.5 units a frame and the width shrinks by the
                    ' same, so the strip collapses toward its right edge; at 5711 x is 163 + ax
                    ' and the width is 180.
                    tGraphics1.DrawImage(PicKiroku0_1.Image,
                                        New Rectangle(New Point(CInt(aKeisuu * (0 + 27.5 * (m_GameTime - 5702)) + ax), CInt(aKeisuu * (0 + 42))), New Size(CInt(aKeisuu * (520 - 27.5 * (m_GameTime - 5702))), CInt(aKeisuu * 94))),
                                        New Rectangle(New Point(0, CInt(aKeisuu * (0 + 42))), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        GraphicsUnit.Pixel)
                    tGraphics1.Dispose()
                End If
                ' Kiroku02.jpg    
                If m_GameTime >= 5302 And m_GameTime <= 5321 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    ' Even-numbered strips are anchored on the left instead: x stays at ax and
                    ' only the width grows, so strip 2 widens rightward; its source row 142 scales
                    ' to 94.
                    tGraphics1.DrawImage(PicKiroku0_1.Image,
                                        New Rectangle(New Point(0 + 0 + ax, CInt(aKeisuu * (0 + 142))), New Size(CInt(aKeisuu * (27.5 * (m_GameTime - 5302))), CInt(aKeisuu * 94))),
                                        New Rectangle(New Point(0, CInt(aKeisuu * (0 + 142))), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        GraphicsUnit.Pixel)
                    tGraphics1.Dispose()
                End If
                If m_GameTime >= 5322 And m_GameTime <= 5681 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    ' Strip 2 holds from 5322 to 5681, 20 frames shorter at each end than strip 1,
                    ' with its own shake pair n3, n4.
                    tGraphics1.DrawImage(PicKiroku0_1.Image,
                                        New Rectangle(New Point(0 + n3 + ax, CInt(aKeisuu * (0 + 142) + n4)), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        New Rectangle(New Point(0, CInt(aKeisuu * (0 + 142))), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        GraphicsUnit.Pixel)
                    tGraphics1.Dispose()
                End If
                If m_GameTime >= 5682 And m_GameTime <= 5701 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    ' Leaving keeps x at ax and shrinks the width, so strip 2 retracts toward the
                    ' left edge.
                    tGraphics1.DrawImage(PicKiroku0_1.Image,
                                        New Rectangle(New Point(0 + ax, CInt(aKeisuu * (0 + 142))), New Size(CInt(aKeisuu * (520 - 27.5 * (m_GameTime - 5682))), CInt(aKeisuu * 94))),
                                        New Rectangle(New Point(0, CInt(aKeisuu * (0 + 142))), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        GraphicsUnit.Pixel)
                    tGraphics1.Dispose()
                End If
                ' Kiroku03.jpg  
                If m_GameTime >= 5322 And m_GameTime <= 5341 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    ' Strip 3 repeats strip 1's right-anchored entry at source row 241, 159 after
                    ' scaling, starting 40 frames later.
                    tGraphics1.DrawImage(PicKiroku0_1.Image,
                                        New Rectangle(New Point(CInt(aKeisuu * (520 - 27.5 * (m_GameTime - 5322)) + ax + 0), CInt(aKeisuu * (0 + 241))), New Size(CInt(aKeisuu * (27.5 * (m_GameTime - 5322))), CInt(aKeisuu * 94))),
                                        New Rectangle(New Point(0, CInt(aKeisuu * (0 + 241))), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        GraphicsUnit.Pixel)
                    tGraphics1.Dispose()
                End If
                ' Strip 3 holds from 5342 to 5661 with shake pair n5, n6.
                If m_GameTime >= 5342 And m_GameTime <= 5661 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    tGraphics1.DrawImage(PicKiroku0_1.Image,
                                        New Rectangle(New Point(0 + n5 + ax, CInt(aKeisuu * (0 + 241) + n6)), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        New Rectangle(New Point(0, CInt(aKeisuu * (0 + 241))), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        GraphicsUnit.Pixel)
                    tGraphics1.Dispose()
                End If
                ' Strip 3 finishes leaving at 5681, the frame before strip 2 starts its own exit.
                If m_GameTime >= 5662 And m_GameTime <= 5681 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    tGraphics1.DrawImage(PicKiroku0_1.Image,
                                        New Rectangle(New Point(CInt(aKeisuu * (0 + 27.5 * (m_GameTime - 5662)) + ax), CInt(aKeisuu * (0 + 241))), New Size(CInt(aKeisuu * (520 - 27.5 * (m_GameTime - 5662))), CInt(aKeisuu * 94))),
                                        New Rectangle(New Point(0, CInt(aKeisuu * (0 + 241))), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        GraphicsUnit.Pixel)
                    tGraphics1.Dispose()
                End If
                ' Kiroku04.jpg    
                If m_GameTime >= 5342 And m_GameTime <= 5361 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    ' Strip 4 is left-anchored like strip 2, at source row 340, which scales to
                    ' 224.
                    tGraphics1.DrawImage(PicKiroku0_1.Image,
                                        New Rectangle(New Point(0 + 0 + ax, CInt(aKeisuu * (0 + 340))), New Size(CInt(aKeisuu * (27.5 * (m_GameTime - 5342))), CInt(aKeisuu * 94))),
                                        New Rectangle(New Point(0, CInt(aKeisuu * (0 + 340))), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        GraphicsUnit.Pixel)
                    tGraphics1.Dispose()
                End If
                ' Strip 4 holds from 5362 to 5641 with shake pair n7, n8.
                If m_GameTime >= 5362 And m_GameTime <= 5641 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    tGraphics1.DrawImage(PicKiroku0_1.Image,
                                        New Rectangle(New Point(0 + n7 + ax, CInt(aKeisuu * (0 + 340) + n8)), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        New Rectangle(New Point(0, CInt(aKeisuu * (0 + 340))), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        GraphicsUnit.Pixel)
                    tGraphics1.Dispose()
                End If
                If m_GameTime >= 5642 And m_GameTime <= 5661 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    tGraphics1.DrawImage(PicKiroku0_1.Image,
                                        New Rectangle(New Point(0 + ax, CInt(aKeisuu * (0 + 340))), New Size(CInt(aKeisuu * (520 - 27.5 * (m_GameTime - 5642))), CInt(aKeisuu * 94))),
                                        New Rectangle(New Point(0, CInt(aKeisuu * (0 + 340))), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        GraphicsUnit.Pixel)
                    tGraphics1.Dispose()
                End If
                ' Kiroku05.jpg  
                If m_GameTime >= 5362 And m_GameTime <= 5381 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    ' Strip 5 is right-anchored like strips 1 and 3, at source row 440, which
                    ' scales to 290.
                    tGraphics1.DrawImage(PicKiroku0_1.Image,
                                        New Rectangle(New Point(CInt(aKeisuu * (520 - 27.5 * (m_GameTime - 5362)) + ax + 0), CInt(aKeisuu * (0 + 440))), New Size(CInt(aKeisuu * (27.5 * (m_GameTime - 5362))), CInt(aKeisuu * 94))),
                                        New Rectangle(New Point(0, CInt(aKeisuu * (0 + 440))), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        GraphicsUnit.Pixel)
                    tGraphics1.Dispose()
                End If
                ' Strip 5 holds from 5382 to 5621 with shake pair n9, n10.
                If m_GameTime >= 5382 And m_GameTime <= 5621 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    tGraphics1.DrawImage(PicKiroku0_1.Image,
                                        New Rectangle(New Point(0 + n9 + ax, CInt(aKeisuu * (0 + 440) + n10)), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        New Rectangle(New Point(0, CInt(aKeisuu * (0 + 440))), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        GraphicsUnit.Pixel)
                    tGraphics1.Dispose()
                End If
                If m_GameTime >= 5622 And m_GameTime <= 5641 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    tGraphics1.DrawImage(PicKiroku0_1.Image,
                                        New Rectangle(New Point(CInt(aKeisuu * (0 + 27.5 * (m_GameTime - 5622)) + ax), CInt(aKeisuu * (0 + 440))), New Size(CInt(aKeisuu * (520 - 27.5 * (m_GameTime - 5622))), CInt(aKeisuu * 94))),
                                        New Rectangle(New Point(0, CInt(aKeisuu * (0 + 440))), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        GraphicsUnit.Pixel)
                    tGraphics1.Dispose()
                End If
                ' Kiroku06.jpg  
                If m_GameTime >= 5382 And m_GameTime <= 5401 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    ' Strip 6, left-anchored at source row 543 (358 after scaling), is the last to
                    ' enter, during 5382 to 5401.
                    tGraphics1.DrawImage(PicKiroku0_1.Image,
                                        New Rectangle(New Point(0 + 0 + ax, CInt(aKeisuu * (0 + 543))), New Size(CInt(aKeisuu * (27.5 * (m_GameTime - 5382))), CInt(aKeisuu * 94))),
                                        New Rectangle(New Point(0, CInt(aKeisuu * (0 + 543))), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        GraphicsUnit.Pixel)
                    tGraphics1.Dispose()
                End If
                ' Strip 6 has the shortest hold, 5402 to 5601, because it enters last and leaves
                ' first.
                If m_GameTime >= 5402 And m_GameTime <= 5601 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    tGraphics1.DrawImage(PicKiroku0_1.Image,
                                        New Rectangle(New Point(0 + n11 + ax, CInt(aKeisuu * (0 + 543) + n12)), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        New Rectangle(New Point(0, CInt(aKeisuu * (0 + 543))), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        GraphicsUnit.Pixel)
                    tGraphics1.Dispose()
                End If
                ' Strip 6's exit at 5602 to 5621 starts the clearing, before strip 5 leaves at
                ' 5622.
                If m_GameTime >= 5602 And m_GameTime <= 5621 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    tGraphics1.DrawImage(PicKiroku0_1.Image,
                                        New Rectangle(New Point(0 + ax, CInt(aKeisuu * (0 + 543))), New Size(CInt(aKeisuu * (520 - 27.5 * (m_GameTime - 5602))), CInt(aKeisuu * 94))),
                                        New Rectangle(New Point(0, CInt(aKeisuu * (0 + 543))), New Size(CInt(aKeisuu * 520), CInt(aKeisuu * 94))),
                                        GraphicsUnit.Pixel)
                    tGraphics1.Dispose()
                End If
            End If
            '******外へスクロールここまで******
            If m_GameTime >= 5301 And m_GameTime <= 5701 Then
                ' This must stay equal to the panel offset above, or the text and the panels
                ' separate. A m_Screen_Width of 230 puts the table's left edge at x 0.
                Dim ax As Integer = m_Screen_Width - 230
                ' The fonts and brushes are created on every frame from 5301 to 5701, even when a
                ' string's own window is closed, and are all disposed at the end.
                Dim aFont1 As New System.Drawing.Font("Geneva", 10, FontStyle.Bold)
                Dim aBrush1 As New SolidBrush(Color.Yellow)
                ' The text is placed 18 pixels in from ax with no shake offset, so it stays still
                ' while the strips under it jitter; y 35 lies inside strip 1, which spans 28 to
                ' 90.
                Dim aPoint1 As New Point(18 + ax, 35)
                ' Each heading shows while its strip is holding; headings 3 to 6 start one frame
                ' earlier, on their strip's last entering frame.
                If m_GameTime >= 5302 And m_GameTime <= 5701 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    tGraphics1.DrawString("1P SCORE", aFont1, aBrush1, aPoint1)
                    tGraphics1.Dispose()
                End If
                Dim aFont2 As New System.Drawing.Font("Geneva", 10, FontStyle.Bold)
                Dim aBrush2 As New SolidBrush(Color.Yellow)
                ' y 102 falls inside strip 2, which spans 94 to 156.
                Dim aPoint2 As New Point(18 + ax, 102)
                If m_GameTime >= 5322 And m_GameTime <= 5681 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    tGraphics1.DrawString("GEKITUI SUU", aFont2, aBrush2, aPoint2)
                    tGraphics1.Dispose()
                End If
                Dim aFont3 As New System.Drawing.Font("Geneva", 10, FontStyle.Bold)
                Dim aBrush3 As New SolidBrush(Color.Yellow)
                Dim aPoint3 As New Point(18 + ax, 168)
                If m_GameTime >= 5341 And m_GameTime <= 5661 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    tGraphics1.DrawString("SC+GEKITUI SUU ", aFont3, aBrush3, aPoint3)
                    tGraphics1.Dispose()
                End If
                Dim aFont4 As New System.Drawing.Font("Geneva", 10, FontStyle.Bold)
                Dim aBrush4 As New SolidBrush(Color.Yellow)
                Dim aPoint4 As New Point(18 + ax, 234)
                If m_GameTime >= 5361 And m_GameTime <= 5641 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    tGraphics1.DrawString("ITEM SUU ", aFont4, aBrush4, aPoint4)
                    tGraphics1.Dispose()
                End If
                Dim aFont5 As New System.Drawing.Font("Geneva", 10, FontStyle.Bold)
                Dim aBrush5 As New SolidBrush(Color.Yellow)
                Dim aPoint5 As New Point(18 + ax, 301)
                If m_GameTime >= 5381 And m_GameTime <= 5621 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    tGraphics1.DrawString("GAME COUNT SUU ", aFont5, aBrush5, aPoint5)
                    tGraphics1.Dispose()
                End If
                Dim aFont6 As New System.Drawing.Font("Geneva", 10, FontStyle.Bold)
                Dim aBrush6 As New SolidBrush(Color.Yellow)
                Dim aPoint6 As New Point(18 + ax, 368)
                If m_GameTime >= 5401 And m_GameTime <= 5601 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    tGraphics1.DrawString("TOTAL SUU ", aFont6, aBrush6, aPoint6)
                    tGraphics1.Dispose()
                End If
                ' aFont7, at size 8, draws all six value lines.
                Dim aFont7 As New System.Drawing.Font("Geneva", 8, FontStyle.Bold)
                Dim aFont8 As New System.Drawing.Font("Geneva", 12, FontStyle.Bold)
                Dim aBrush7 As New SolidBrush(Color.Yellow)
                ' Each value line sits about 31 pixels below its heading in the same strip: 66
                ' under 35, 132 under 102, and so on.
                Dim aPoint7 As New Point(18 + ax, 66)
                Dim aPoint8 As New Point(18 + ax, 132)
                Dim aPoint9 As New Point(18 + ax, 198)
                Dim aPoint10 As New Point(18 + ax, 265)
                Dim aPoint11 As New Point(18 + ax, 332)
                Dim aPoint12 As New Point(18 + ax, 400)
                ' kiroku1
                If m_GameTime >= 5311 And m_GameTime <= 5691 Then ' Score
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    ' Values appear 10 frames after their heading and vanish 10 frames before it,
                    ' here 5311 to 5691 against 5302 to 5701. Str puts a leading space before a
                    ' non-negative number, so two spaces follow the colon.
                    tGraphics1.DrawString("Kiroku01 : " + Str(m_Score), aFont7, aBrush7, aPoint7)
                    tGraphics1.Dispose()
                End If
                ' kiroku2
                If m_GameTime >= 5331 And m_GameTime <= 5671 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    ' The second line shows m_Gekituisuu unchanged.
                    tGraphics1.DrawString("Kiroku02 : " + Str(m_Gekituisuu), aFont7, aBrush7, aPoint8)
                    tGraphics1.Dispose()
                End If
                ' kiroku3
                If m_GameTime >= 5351 And m_GameTime <= 5651 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    ' This value includes the live frame counter, so it climbs by 1 on every frame
                    ' it is shown; with a score of 1000 and a count of 20 it reads 6371 at frame
                    ' 5351.
                    tGraphics1.DrawString("Kiroku03 : " + Str(m_Score + m_Gekituisuu + m_GameTime), aFont7, aBrush7, aPoint9)
                    tGraphics1.Dispose()
                End If
                ' kiroku4
                If m_GameTime >= 5371 And m_GameTime <= 5631 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    ' The fourth line shows m_Itemusuu unchanged.
                    tGraphics1.DrawString("Kiroku04 : " + Str(m_Itemusuu), aFont7, aBrush7, aPoint10)
                    tGraphics1.Dispose()
                End If
                ' kiroku5
                If m_GameTime >= 5391 And m_GameTime <= 5611 Then
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    ' m_GameTime times m_Back_No also grows every frame; on background 2 at frame
                    ' 5391 it is 10782.
                    tGraphics1.DrawString("Kiroku05 : " + Str(m_GameTime * m_Back_No), aFont7, aBrush7, aPoint11)
                    tGraphics1.Dispose()
                End If
                ' kiroku6
                If m_GameTime >= 5411 And m_GameTime <= 5591 Then
                    ' This method writes m_Totalsuu only during 5411 to 5591. It adds the five
                    ' values above, so m_Score and m_Gekituisuu are each counted twice: with score
                    ' 1000, count 20, items 3 and background 2 at frame 5411, it is 1000 + 20 +
                    ' 6431 + 3 + 10822 = 18276.
                    m_Totalsuu = m_Score + m_Gekituisuu + (m_Score + m_Gekituisuu + m_GameTime) + m_Itemusuu + (m_GameTime * m_Back_No)
                    Dim tGraphics1 As Graphics = Graphics.FromImage(CanvasWork)
                    tGraphics1.DrawString("Kiroku06 : " + Str(m_Totalsuu), aFont7, aBrush7, aPoint12)
                    tGraphics1.Dispose()
                End If
                ' Every font and brush made above is disposed here, once for each frame in which
                ' the text window is open.
                aFont1.Dispose()
                aFont2.Dispose()
                aFont3.Dispose()
                aFont4.Dispose()
                aFont5.Dispose()
                aFont6.Dispose()
                aFont7.Dispose()
                aFont8.Dispose()
                aBrush1.Dispose()
                aBrush2.Dispose()
                aBrush3.Dispose()
                aBrush4.Dispose()
                aBrush5.Dispose()
                aBrush6.Dispose()
                aBrush7.Dispose()
            End If

        End If
    End Sub
End Class
