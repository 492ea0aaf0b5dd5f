Option Explicit On

Imports System
Imports System.Drawing.Drawing2D
Imports System.Media


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '新規変数
    '新規変数 

    ''' <summary>
    ''' Draws this enemy set on stages 4 and 5 only; any other m_Back_No draws nothing. Only slots
    ''' with active = 1 and bonbon = 0 are drawn, so exploding slots are left to other code. Groups
    ''' are drawn in loop order, so later groups paint over earlier ones where they overlap.
    ''' </summary>
    Public Sub DrawTeki1_1_V18_108_En_Val0_0_1(CanvasWork As Bitmap)
        ' At most one stage block runs per call: nothing inside the loops assigns m_Back_No, so
        ' the stage 4 and stage 5 blocks cannot both draw. Within a group, j counts upward, so a
        ' higher slot paints over a lower one where they overlap.
        If m_Back_No = 4 Then
            ' Stage 4, groups 15 to 18, use the PicSt4_Ktf0_3_Val03 image.
            For i As Integer = 15 To 18 Step 1
                ' j covers all 108 slots of a group, 0 to 107, so the second bound of every
                ' V18_108 array must be at least 107. An unused slot costs only the active test.
                For j As Integer = 0 To 108 - 1
                    ' Only an exact 1 counts as active. A 0 or any other value skips the slot.
                    If ch_Teki1_1_V18_108_En_Val0_0_1_active(i, j) = 1 Then
                        ' Only bonbon exactly 0 is drawn. An active slot with any nonzero bonbon
                        ' is left out of this pass.
                        If ch_Teki1_1_V18_108_En_Val0_0_1_bonbon(i, j) = 0 Then
                            If m_Back_No = 4 Then

                                Dim g As Graphics
                                ' A new identity matrix is made for each sprite. RotateAt
                                ' multiplies into the existing matrix, so a reused matrix would
                                ' stack each angle onto the last. The angle is dr read as radians,
                                ' turned into degrees, shifted by -90 and rounded by CInt. For
                                ' example, dr = 1 gives 57.30 - 90 = -32.70, which rounds to -33.
                                Dim myMatrix011 As New Matrix
                                Dim i_x01 As Integer
                                Dim i_y01 As Integer

                                'go回転して描画する
                                myMatrix011.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_Val0_0_1_dr(i, j) * 180 / System.Math.PI), New Point(ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V18_108_En_Val0_0_1_y(i, j) + 5))
                                ' Each sprite gets its own Graphics, so one sprite's rotation
                                ' never carries over to the next.
                                g = Graphics.FromImage(CanvasWork)
                                ' From here every DrawImage on g goes through the rotation about
                                ' x+5, y+5. dr = π/2 gives 0 degrees, so the sprite is drawn
                                ' upright. dr = π gives 90, a quarter turn clockwise on screen.
                                g.Transform = myMatrix011
                                ' The destination rectangle is centred on the pivot. Left x-4 plus
                                ' half of 18 is x+5, and top y-16 plus half of 42 is y+5. If the
                                ' size changes, move the offset by half the change, or the sprite
                                ' swings around the pivot as it turns.
                                g.DrawImage(PicSt4_Ktf0_3_Val03.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) - 4, ch_Teki1_1_V18_108_En_Val0_0_1_y(i, j) - 16), New Size(18, 42)), New Rectangle(New Point(0, 0), New Size(18, 42)), GraphicsUnit.Pixel)


                                ' The marker is tested after the sprite is drawn, so it paints on
                                ' top of the sprite where the two overlap.
                                If ch_Teki1_1_V18_108_En_Val0_0_1_stf(i, j) = 1 Then
                                    ' The rotation is still set on g, so the marker turns with the
                                    ' sprite. Its left edge is x-7 (x-18+11). Its rows y-46 to
                                    ' y-28 sit above the sprite top at y-16. The 24x28 source is
                                    ' drawn into 24x18, so it is squashed vertically.
                                    g.DrawImage(PicValh3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) - 18 + 11, ch_Teki1_1_V18_108_En_Val0_0_1_y(i, j) - 18 - 28), New Size(24, 18)), New Rectangle(New Point(0, 0), New Size(24, 28)), GraphicsUnit.Pixel)
                                    ' The flag is cleared right after drawing, so each time stf is
                                    ' set to 1 the marker shows once. It is only cleared here, on
                                    ' an active, non-exploding slot. A flag on any other slot
                                    ' stays set until that slot is drawn.
                                    ch_Teki1_1_V18_108_En_Val0_0_1_stf(i, j) = 0
                                End If
                                ' g and the matrix are created and disposed inside the innermost
                                ' If, so a skipped slot allocates neither.
                                g.Dispose()
                                myMatrix011.Dispose()
                            End If

                        End If

                    End If

                Next

            Next

            ' 18+4 is 22, so stage 4 draws groups 22 to 25. Groups 19 to 21 are never drawn on
            ' this stage.
            For i As Integer = 18 + 4 To 25 Step 1
                ' The same 108-slot scan as the first group range, over groups 22 to 25.
                For j As Integer = 0 To 108 - 1
                    If ch_Teki1_1_V18_108_En_Val0_0_1_active(i, j) = 1 Then
                        If ch_Teki1_1_V18_108_En_Val0_0_1_bonbon(i, j) = 0 Then
                            If m_Back_No = 4 Then

                                Dim g As Graphics
                                Dim myMatrix011 As New Matrix
                                Dim i_x01 As Integer
                                Dim i_y01 As Integer

                                'go回転して描画する
                                myMatrix011.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_Val0_0_1_dr(i, j) * 180 / System.Math.PI), New Point(ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V18_108_En_Val0_0_1_y(i, j) + 5))
                                ' Each sprite again gets a fresh Graphics, so the transform set
                                ' for one slot never leaks into the next.
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = myMatrix011
                                ' The 20x32 image is centred the same way: x-5 plus 10 and y-11
                                ' plus 16 both land on the pivot at x+5, y+5. Source and
                                ' destination are both 20x32, so the sprite is not scaled.
                                g.DrawImage(PicSt4_Ktf2_4_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) - 5, ch_Teki1_1_V18_108_En_Val0_0_1_y(i, j) - 11), New Size(20, 32)), New Rectangle(New Point(0, 0), New Size(20, 32)), GraphicsUnit.Pixel)


                                ' The marker keeps the same offsets from x and y as in groups 15
                                ' to 18. Its place relative to the pivot therefore does not depend
                                ' on which sprite image the group uses.
                                If ch_Teki1_1_V18_108_En_Val0_0_1_stf(i, j) = 1 Then
                                    g.DrawImage(PicValh3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) - 18 + 11, ch_Teki1_1_V18_108_En_Val0_0_1_y(i, j) - 18 - 28), New Size(24, 18)), New Rectangle(New Point(0, 0), New Size(24, 28)), GraphicsUnit.Pixel)
                                    ' Clearing here means a slot in groups 22 to 25 also shows its
                                    ' marker on one drawn frame per setting of stf.
                                    ch_Teki1_1_V18_108_En_Val0_0_1_stf(i, j) = 0
                                End If
                                ' Disposed at the end of every drawn slot, before the next slot
                                ' builds its own Graphics and matrix.
                                g.Dispose()
                                myMatrix011.Dispose()
                            End If

                        End If

                    End If

                Next

            Next

            ' 18+4+24 is 46, so groups 46 to 48. This is the highest group read, so the first
            ' bound of every V18_108 array must reach 48.
            For i As Integer = 18 + 4 + 24 To 48 Step 1
                ' The same scan for groups 46 to 48, the last range drawn on stage 4.
                For j As Integer = 0 To 108 - 1
                    If ch_Teki1_1_V18_108_En_Val0_0_1_active(i, j) = 1 Then
                        If ch_Teki1_1_V18_108_En_Val0_0_1_bonbon(i, j) = 0 Then
                            If m_Back_No = 4 Then

                                Dim g As Graphics
                                Dim myMatrix011 As New Matrix
                                Dim i_x01 As Integer
                                Dim i_y01 As Integer

                                'go回転して描画する
                                myMatrix011.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_Val0_0_1_dr(i, j) * 180 / System.Math.PI), New Point(ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V18_108_En_Val0_0_1_y(i, j) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = myMatrix011
                                ' The 18x46 image is centred by x-4 plus 9 and y-18 plus 23, which
                                ' give the pivot x+5, y+5. The sprite turns in place about its
                                ' middle.
                                g.DrawImage(PicSt4_Ktf4_3_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) - 4, ch_Teki1_1_V18_108_En_Val0_0_1_y(i, j) - 18), New Size(18, 46)), New Rectangle(New Point(0, 0), New Size(18, 46)), GraphicsUnit.Pixel)


                                ' The same one-shot marker as the other stage 4 ranges, drawn
                                ' through the same rotation.
                                If ch_Teki1_1_V18_108_En_Val0_0_1_stf(i, j) = 1 Then
                                    g.DrawImage(PicValh3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) - 18 + 11, ch_Teki1_1_V18_108_En_Val0_0_1_y(i, j) - 18 - 28), New Size(24, 18)), New Rectangle(New Point(0, 0), New Size(24, 28)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V18_108_En_Val0_0_1_stf(i, j) = 0
                                End If
                                ' Disposed at the end of each drawn slot, as in the other ranges.
                                g.Dispose()
                                myMatrix011.Dispose()
                            End If

                        End If

                    End If

                Next

            Next

        End If


        ' Stage 5 draws only groups 19 to 21 and 46 to 48 from these arrays. Slots in groups 15 to
        ' 18 or 22 to 25 stay invisible on this stage even if active.
        If m_Back_No = 5 Then
            ' 15+4 is 19, so stage 5 draws groups 19 to 21 with the PicSt5_S_Ktf2_5_Val0_0 image.
            For i As Integer = 15 + 4 To 21 Step 1
                ' The full 108-slot scan of each group, as on stage 4.
                For j As Integer = 0 To 108 - 1
                    If ch_Teki1_1_V18_108_En_Val0_0_1_active(i, j) = 1 Then
                        If ch_Teki1_1_V18_108_En_Val0_0_1_bonbon(i, j) = 0 Then
                            If m_Back_No = 5 Then

                                Dim g As Graphics
                                Dim myMatrix011 As New Matrix
                                Dim i_x01 As Integer
                                Dim i_y01 As Integer

                                'go回転して描画する
                                myMatrix011.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_Val0_0_1_dr(i, j) * 180 / System.Math.PI), New Point(ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V18_108_En_Val0_0_1_y(i, j) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = myMatrix011
                                ' The 20x40 image is centred by x-5 plus 10 and y-15 plus 20. The
                                ' pivot stays the sprite's centre.
                                g.DrawImage(PicSt5_S_Ktf2_5_Val0_0.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) - 5, ch_Teki1_1_V18_108_En_Val0_0_1_y(i, j) - 15), New Size(20, 40)), New Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)


                                ' The stf flag is honoured on stage 5 with the same marker image
                                ' and position as on stage 4.
                                If ch_Teki1_1_V18_108_En_Val0_0_1_stf(i, j) = 1 Then
                                    g.DrawImage(PicValh3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) - 18 + 11, ch_Teki1_1_V18_108_En_Val0_0_1_y(i, j) - 18 - 28), New Size(24, 18)), New Rectangle(New Point(0, 0), New Size(24, 28)), GraphicsUnit.Pixel)
                                    ' Cleared after drawing, so the marker is one-shot on stage 5
                                    ' too.
                                    ch_Teki1_1_V18_108_En_Val0_0_1_stf(i, j) = 0
                                End If
                                g.Dispose()
                                myMatrix011.Dispose()
                            End If

                        End If

                    End If

                Next

            Next

            ' 21+4+21 is 46, so stage 5 also draws groups 46 to 48, with a larger 26x54 image.
            For i As Integer = 21 + 4 + 21 To 48 Step 1
                ' Groups 46 to 48 are read on both stage 4 and stage 5, with a different image on
                ' each stage.
                For j As Integer = 0 To 108 - 1
                    If ch_Teki1_1_V18_108_En_Val0_0_1_active(i, j) = 1 Then
                        If ch_Teki1_1_V18_108_En_Val0_0_1_bonbon(i, j) = 0 Then
                            If m_Back_No = 5 Then

                                Dim g As Graphics
                                Dim myMatrix011 As New Matrix
                                Dim i_x01 As Integer
                                Dim i_y01 As Integer

                                'go回転して描画する
                                myMatrix011.RotateAt(CInt(-90 + ch_Teki1_1_V18_108_En_Val0_0_1_dr(i, j) * 180 / System.Math.PI), New Point(ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V18_108_En_Val0_0_1_y(i, j) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = myMatrix011
                                ' x-8 plus 13 and y-22 plus 27 centre the 26x54 image on the
                                ' pivot. It therefore reaches further on every side than the 18x46
                                ' sprite stage 4 uses for these groups.
                                g.DrawImage(PicSt5_S_Ktf5_3_Val0_0.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) - 8, ch_Teki1_1_V18_108_En_Val0_0_1_y(i, j) - 22), New Size(26, 54)), New Rectangle(New Point(0, 0), New Size(26, 54)), GraphicsUnit.Pixel)


                                If ch_Teki1_1_V18_108_En_Val0_0_1_stf(i, j) = 1 Then
                                    g.DrawImage(PicValh3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_1_x(i, j) - 18 + 11, ch_Teki1_1_V18_108_En_Val0_0_1_y(i, j) - 18 - 28), New Size(24, 18)), New Rectangle(New Point(0, 0), New Size(24, 28)), GraphicsUnit.Pixel)
                                    ' Cleared here, so the marker for groups 46 to 48 on stage 5
                                    ' shows for one drawn frame.
                                    ch_Teki1_1_V18_108_En_Val0_0_1_stf(i, j) = 0
                                End If
                                g.Dispose()
                                ' Disposed at the end of each drawn slot, as in every other range.
                                myMatrix011.Dispose()
                            End If

                        End If

                    End If

                Next

            Next

        End If

    End Sub

    ''' <summary>
    ''' Draws the V36_Val0_0_0 enemies on stages 3, 4 and 5, 36 slots per group. Like the V18
    ''' method, it skips inactive and exploding slots.
    ''' </summary>
    Public Sub DrawTeki1_1_V36_Val0_0_0(CanvasWork As Bitmap)
        ' Unlike the V18 method, this one also handles stage 3. Here acnt picks an animation frame
        ' by shifting the source rectangle instead of the destination.
        If m_Back_No = 3 Then
            ' 31-3 to 31-1 means groups 28 to 30, the only groups drawn on stage 3.
            For i As Integer = 31 - 3 To 31 - 1 Step 1
                ' 36 slots per group, 0 to 35, so the second bound of the V36 arrays must reach
                ' 35.
                For j As Integer = 0 To 36 - 1
                    If ch_Teki1_1_V36_Val0_0_0_active(i, j) = 1 Then
                        If ch_Teki1_1_V36_Val0_0_0_bonbon(i, j) = 0 Then
                            If m_Back_No = 3 Then
                                If ch_Teki1_1_V36_Val0_0_0_acnt(i, j) >= 0 And ch_Teki1_1_V36_Val0_0_0_acnt(i, j) <= 11 Then
                                End If
                                ' Stage 3 wraps the frame counter so the source x offset stays
                                ' between 0 and 100. For example, acnt 11 is reset to 0 and draws
                                ' from x 0. The wrap happens before the draw below, so 11 itself
                                ' is never drawn.
                                If ch_Teki1_1_V36_Val0_0_0_acnt(i, j) >= 11 Then
                                    ' The wrap writes 0 back into the stored acnt, not just into
                                    ' the value used for drawing, so later reads of this slot see
                                    ' 0. Only 11 or more is reset; a negative acnt passes through
                                    ' unchanged.
                                    ch_Teki1_1_V36_Val0_0_0_acnt(i, j) = 0
                                End If
                            End If

                            ' The wrap above has already run. A non-negative acnt is therefore 0
                            ' to 10 here, giving a source x of 0 to 100.
                            If m_Back_No = 3 Then

                                Dim g As Graphics
                                Dim myMatrix011 As New Matrix
                                Dim i_x01 As Integer
                                Dim i_y01 As Integer

                                'go回転して描画する
                                myMatrix011.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(i, j) * 180 / System.Math.PI), New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V36_Val0_0_0_y(i, j) + 5))
                                ' A new Graphics per sprite, so the rotation below applies to this
                                ' slot alone.
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = myMatrix011
                                ' The source strip moves 10 px per acnt, so acnt 4 reads from x
                                ' 40. A frame is 26 px wide, wider than the step, so neighbouring
                                ' frames share columns.
                                g.DrawImage(PicKtk2_2_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 8, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 19), New Size(26, 48)), New Rectangle(New Point(10 * ch_Teki1_1_V36_Val0_0_0_acnt(i, j), 0), New Size(26, 48)), GraphicsUnit.Pixel)
                                ' g and the matrix are released per slot, inside the stage check,
                                ' so a skipped slot allocates nothing.
                                g.Dispose()
                                myMatrix011.Dispose()


                            End If

                        End If

                    End If

                Next

            Next

        End If


        ' Stage 4 uses three group ranges here. The first two match the V18 method's stage 4
        ' ranges, but the third is 41 to 45 instead of 46 to 48.
        If m_Back_No = 4 Then
            For i As Integer = 15 To 18 Step 1
                ' Each group in this range is scanned over its 36 slots.
                For j As Integer = 0 To 36 - 1
                    If ch_Teki1_1_V36_Val0_0_0_active(i, j) = 1 Then
                        If ch_Teki1_1_V36_Val0_0_0_bonbon(i, j) = 0 Then
                            If m_Back_No = 4 Then

                                Dim g As Graphics
                                Dim myMatrix011 As New Matrix
                                Dim i_x01 As Integer
                                Dim i_y01 As Integer

                                'go回転して描画する
                                myMatrix011.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(i, j) * 180 / System.Math.PI), New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V36_Val0_0_0_y(i, j) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                ' The same rotation about x+5, y+5 as every other sprite, with
                                ' angle dr in radians minus 90 degrees.
                                g.Transform = myMatrix011
                                ' Stages 4 and 5 use acnt as stored; this method does not wrap it
                                ' there. For the frame to stay inside the image, 10*acnt + 32 must
                                ' not pass the image width.
                                g.DrawImage(PicSt4_Ktf0_2_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 11, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 11), New Size(32, 32)), New Rectangle(New Point(10 * ch_Teki1_1_V36_Val0_0_0_acnt(i, j), 0), New Size(32, 32)), GraphicsUnit.Pixel)
                                g.Dispose()
                                myMatrix011.Dispose()


                            End If

                        End If

                    End If

                Next

            Next

            ' Stage 4 draws groups 22 to 25 with the tall 22x70 image. The top offset is -30
            ' because 35 minus 5 is 30.
            For i As Integer = 18 + 4 To 25 Step 1
                ' The same 36-slot scan for groups 22 to 25.
                For j As Integer = 0 To 36 - 1
                    If ch_Teki1_1_V36_Val0_0_0_active(i, j) = 1 Then
                        If ch_Teki1_1_V36_Val0_0_0_bonbon(i, j) = 0 Then
                            If m_Back_No = 4 Then

                                Dim g As Graphics
                                Dim myMatrix011 As New Matrix
                                Dim i_x01 As Integer
                                Dim i_y01 As Integer

                                'go回転して描画する
                                myMatrix011.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(i, j) * 180 / System.Math.PI), New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V36_Val0_0_0_y(i, j) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                ' The rotation is set before the tall sprite is drawn, so all 70
                                ' rows turn about the pivot.
                                g.Transform = myMatrix011
                                g.DrawImage(PicSt4_Ktf2_2_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 6, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 30), New Size(22, 70)), New Rectangle(New Point(10 * ch_Teki1_1_V36_Val0_0_0_acnt(i, j), 0), New Size(22, 70)), GraphicsUnit.Pixel)
                                ' Released right after the single draw, since no marker is drawn
                                ' for this set.
                                g.Dispose()
                                myMatrix011.Dispose()


                            End If

                        End If

                    End If

                Next

            Next

            ' 18+4+19 is 41, so groups 41 to 45. The first bound of the V36 arrays must reach 45.
            For i As Integer = 18 + 4 + 19 To 45 Step 1
                ' The same 36-slot scan for groups 41 to 45.
                For j As Integer = 0 To 36 - 1
                    If ch_Teki1_1_V36_Val0_0_0_active(i, j) = 1 Then
                        If ch_Teki1_1_V36_Val0_0_0_bonbon(i, j) = 0 Then
                            If m_Back_No = 4 Then

                                Dim g As Graphics
                                Dim myMatrix011 As New Matrix
                                Dim i_x01 As Integer
                                Dim i_y01 As Integer

                                'go回転して描画する
                                myMatrix011.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(i, j) * 180 / System.Math.PI), New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V36_Val0_0_0_y(i, j) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                ' The transform is fixed before the draw, because DrawImage uses
                                ' whatever transform g holds at the moment of the call.
                                g.Transform = myMatrix011
                                ' The top y-27 plus 32 is y+5, which keeps the sprite centred.
                                g.DrawImage(PicSt4_Ktf3_3_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 4, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 27), New Size(18, 64)), New Rectangle(New Point(10 * ch_Teki1_1_V36_Val0_0_0_acnt(i, j), 0), New Size(18, 64)), GraphicsUnit.Pixel)
                                g.Dispose()
                                myMatrix011.Dispose()


                            End If

                        End If

                    End If

                Next

            Next

        End If


        ' Stage 5 draws only groups 15 to 18 for this set. Active slots in any other group stay
        ' invisible on this stage.
        If m_Back_No = 5 Then
            ' Stage 5 draws only groups 15 to 18 for this set.
            For i As Integer = 15 To 18 Step 1
                For j As Integer = 0 To 36 - 1
                    If ch_Teki1_1_V36_Val0_0_0_active(i, j) = 1 Then
                        If ch_Teki1_1_V36_Val0_0_0_bonbon(i, j) = 0 Then
                            If m_Back_No = 5 Then

                                Dim g As Graphics
                                Dim myMatrix011 As New Matrix
                                Dim i_x01 As Integer
                                Dim i_y01 As Integer

                                'go回転して描画する
                                myMatrix011.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(i, j) * 180 / System.Math.PI), New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V36_Val0_0_0_y(i, j) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = myMatrix011
                                ' The 28x62 image is centred by x-9 plus 14 and y-26 plus 31. With
                                ' acnt 2 the source starts at x 20 and covers columns 20 to 47.
                                g.DrawImage(PicSt5_S_Ktf1_4_Val2_0.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 9, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 26), New Size(28, 62)), New Rectangle(New Point(10 * ch_Teki1_1_V36_Val0_0_0_acnt(i, j), 0), New Size(28, 62)), GraphicsUnit.Pixel)
                                ' Released per slot, as in the other stage blocks.
                                g.Dispose()
                                myMatrix011.Dispose()


                            End If

                        End If

                    End If

                Next

            Next

        End If


    End Sub

    ''' <summary>
    ''' This is the same drawing as DrawTeki1_1_V36_Val0_0_0, but it reads the V36_Val0_0_1 arrays.
    ''' Group ranges, images and offsets must change in both together.
    ''' </summary>
    Public Sub DrawTeki1_1_V36_Val0_0_1(CanvasWork As Bitmap)
        ' The stage 3 pass mirrors the other V36 method: groups 28 to 30 and the PicKtk2_2_Val01
        ' strip with the same destination offsets.
        If m_Back_No = 3 Then
            For i As Integer = 31 - 3 To 31 - 1 Step 1
                ' 36 slots per group, so the V36_Val0_0_1 arrays need the same bounds as the
                ' V36_Val0_0_0 arrays.
                For j As Integer = 0 To 36 - 1
                    If ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1 Then
                        If ch_Teki1_1_V36_Val0_0_1_bonbon(i, j) = 0 Then
                            If m_Back_No = 3 Then
                                If ch_Teki1_1_V36_Val0_0_1_acnt(i, j) >= 0 And ch_Teki1_1_V36_Val0_0_1_acnt(i, j) <= 11 Then
                                End If
                                ' Same stage 3 wrap as the other set: an acnt of 11 or more goes
                                ' back to 0 before the draw.
                                If ch_Teki1_1_V36_Val0_0_1_acnt(i, j) >= 11 Then
                                    ' Only this set's acnt is reset here. The V36_Val0_0_0
                                    ' counters wrap only when their own method runs.
                                    ch_Teki1_1_V36_Val0_0_1_acnt(i, j) = 0
                                End If
                            End If

                            ' The acnt read below has already been wrapped, so the frame is taken
                            ' from source x 0 to 100 unless acnt was negative.
                            If m_Back_No = 3 Then

                                Dim g As Graphics
                                Dim myMatrix011 As New Matrix
                                Dim i_x01 As Integer
                                Dim i_y01 As Integer

                                'go回転して描画する
                                myMatrix011.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / System.Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V36_Val0_0_1_y(i, j) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = myMatrix011
                                ' acnt 10 reads source columns 100 to 125, the highest frame
                                ' reachable on stage 3 after the wrap.
                                g.DrawImage(PicKtk2_2_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 8, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 19), New Size(26, 48)), New Rectangle(New Point(10 * ch_Teki1_1_V36_Val0_0_1_acnt(i, j), 0), New Size(26, 48)), GraphicsUnit.Pixel)
                                g.Dispose()
                                myMatrix011.Dispose()


                            End If

                        End If

                    End If

                Next

            Next

        End If


        ' The stage 4 ranges, 15 to 18, 22 to 25 and 41 to 45, match the other V36 method.
        If m_Back_No = 4 Then
            For i As Integer = 15 To 18 Step 1
                For j As Integer = 0 To 36 - 1
                    If ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1 Then
                        If ch_Teki1_1_V36_Val0_0_1_bonbon(i, j) = 0 Then
                            If m_Back_No = 4 Then

                                Dim g As Graphics
                                Dim myMatrix011 As New Matrix
                                Dim i_x01 As Integer
                                Dim i_y01 As Integer

                                'go回転して描画する
                                myMatrix011.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / System.Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V36_Val0_0_1_y(i, j) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = myMatrix011
                                ' The 32x32 frame is centred on the pivot by x-11 and y-11. The
                                ' frame comes from source x equal to 10 times acnt, and no wrap is
                                ' applied on this stage.
                                g.DrawImage(PicSt4_Ktf0_2_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 11, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 11), New Size(32, 32)), New Rectangle(New Point(10 * ch_Teki1_1_V36_Val0_0_1_acnt(i, j), 0), New Size(32, 32)), GraphicsUnit.Pixel)
                                g.Dispose()
                                myMatrix011.Dispose()


                            End If

                        End If

                    End If

                Next

            Next

            ' Groups 22 to 25 use the 22x70 image, as in the other set.
            For i As Integer = 18 + 4 To 25 Step 1
                For j As Integer = 0 To 36 - 1
                    If ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1 Then
                        If ch_Teki1_1_V36_Val0_0_1_bonbon(i, j) = 0 Then
                            If m_Back_No = 4 Then

                                Dim g As Graphics
                                Dim myMatrix011 As New Matrix
                                Dim i_x01 As Integer
                                Dim i_y01 As Integer

                                'go回転して描画する
                                myMatrix011.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / System.Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V36_Val0_0_1_y(i, j) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = myMatrix011
                                ' With acnt n the source rectangle spans columns 10n to 10n+21.
                                ' The destination top y-30 plus 35 puts the middle at the pivot.
                                g.DrawImage(PicSt4_Ktf2_2_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 6, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 30), New Size(22, 70)), New Rectangle(New Point(10 * ch_Teki1_1_V36_Val0_0_1_acnt(i, j), 0), New Size(22, 70)), GraphicsUnit.Pixel)
                                g.Dispose()
                                myMatrix011.Dispose()


                            End If

                        End If

                    End If

                Next

            Next

            ' Groups 41 to 45 are the highest V36 groups read on stage 4 by either method.
            For i As Integer = 18 + 4 + 19 To 45 Step 1
                For j As Integer = 0 To 36 - 1
                    If ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1 Then
                        If ch_Teki1_1_V36_Val0_0_1_bonbon(i, j) = 0 Then
                            If m_Back_No = 4 Then

                                Dim g As Graphics
                                Dim myMatrix011 As New Matrix
                                Dim i_x01 As Integer
                                Dim i_y01 As Integer

                                'go回転して描画する
                                myMatrix011.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / System.Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V36_Val0_0_1_y(i, j) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = myMatrix011
                                ' Same sizing rule as the other set: the height is
                                ' 64 and the -27 offset is half of it
                                ' minus 5.
                                g.DrawImage(PicSt4_Ktf3_3_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 4, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 27), New Size(18, 64)), New Rectangle(New Point(10 * ch_Teki1_1_V36_Val0_0_1_acnt(i, j), 0), New Size(18, 64)), GraphicsUnit.Pixel)
                                ' Disposed after the draw, so each slot's Graphics lives only for
                                ' that one sprite.
                                g.Dispose()
                                myMatrix011.Dispose()


                            End If

                        End If

                    End If

                Next

            Next

        End If


        ' Stage 5 draws only groups 15 to 18 from the V36_Val0_0_1 arrays, the same range as the
        ' other set.
        If m_Back_No = 5 Then
            For i As Integer = 15 To 18 Step 1
                For j As Integer = 0 To 36 - 1
                    If ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1 Then
                        If ch_Teki1_1_V36_Val0_0_1_bonbon(i, j) = 0 Then
                            If m_Back_No = 5 Then

                                Dim g As Graphics
                                Dim myMatrix011 As New Matrix
                                Dim i_x01 As Integer
                                Dim i_y01 As Integer

                                'go回転して描画する
                                myMatrix011.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / System.Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V36_Val0_0_1_y(i, j) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = myMatrix011
                                ' The same 28x62 frame and offsets as the other set. acnt 0 reads
                                ' source columns 0 to 27.
                                g.DrawImage(PicSt5_S_Ktf1_4_Val2_0.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 9, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 26), New Size(28, 62)), New Rectangle(New Point(10 * ch_Teki1_1_V36_Val0_0_1_acnt(i, j), 0), New Size(28, 62)), GraphicsUnit.Pixel)
                                ' The last per-slot release. Any active slot outside the drawn
                                ' ranges never reaches this code.
                                g.Dispose()
                                myMatrix011.Dispose()


                            End If

                        End If

                    End If

                Next

            Next

        End If


    End Sub
End Class
