Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '描画メソッド
    '------------------------------------------------------------------------------------

    ''' <summary>
    ''' Draws every craft whose active flag is 1 and bonbon flag is 0 onto CanvasWork, choosing slot
    ''' groups and sprites by m_Back_No. Any value other than 3, 4 or 5 draws nothing. The six
    ''' arrays must already be allocated, with a first index reaching 48 and a second reaching 19,
    ''' and every PictureBox used must hold an image, or the call throws.
    ''' </summary>
    Public Sub DrawTeki1_1_V2_C_Tw_Val1_0_0(ByVal CanvasWork As Bitmap)

        '---------------------------------------------------------------------[Sta]Tpt
        If m_Back_No = 3 Then
            ' In stage 3 only the slot groups 19 to 21 and 28 to 30 are drawn, each with its own
            ' sprite. Groups drawn later paint over earlier ones where they overlap.
            For ch = 19 To 21
                ' Each group holds 20 slots, 0 to 19, and every slot is tested on every call.
                ' Within a stage the order is ch ascending, then n ascending, so a later slot
                ' paints over an earlier one where two crafts overlap.
                For n = 0 To 19
                    ' Every array is read at the same (ch, n) index, so one slot's active, bonbon,
                    ' x, y, dr and stf values all describe one craft. Only the exact value 1
                    ' counts as active; 0 or any other value skips the slot and leaves its stf
                    ' flag as it is.
                    If ch_Teki1_1_V2_C_Tw_Val1_0_0_active(ch, n) = 1 Then
                        ' Any nonzero bonbon value skips both the sprite and the flash, so a craft
                        ' in that state is not drawn by this method at all.
                        If ch_Teki1_1_V2_C_Tw_Val1_0_0_bonbon(ch, n) = 0 Then
                            ' Given the enclosing stage test and the loop bounds, this condition
                            ' always holds here. If the loop range is widened, this range must be
                            ' widened too, or the added slots are passed over without any error.
                            If m_Back_No = 3 And (ch >= 19 And ch <= 21) Then

                                ' The matrix starts as the identity, and RotateAt folds in only a
                                ' rotation about the pivot, so the sprite is turned but never
                                ' scaled or sheared.
                                Dim rot As New System.Drawing.Drawing2D.Matrix
                                ' The angle is the heading in radians turned into degrees, less
                                ' 90, and CInt rounds it to a whole degree. A heading of π/2 gives
                                ' 0, so the sprite is drawn as stored. A heading of 1.0 gives -90
                                ' + 57.30 = -32.70, which rounds to -33. The pivot (x + 5, y + 5)
                                ' is the centre of every sprite rectangle in this method, so the
                                ' craft turns in place.
                                rot.RotateAt(CInt(-90 + ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(ch, n) * 180 / Math.PI), New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) + 5, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) + 5))

                                ' A new Graphics is taken for each craft, so one craft's rotation
                                ' never carries over to the next craft drawn onto the same canvas.
                                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                ' From here on every DrawImage call on g is rotated about the
                                ' pivot. That is why the destination rectangles can be written in
                                ' plain, unrotated coordinates around the craft's x and y.
                                g.Transform = rot

                                ' Each destination offset is five minus half the sprite size: 5 -
                                ' 24 / 2 = -7 and 5 - 36 / 2 = -13. This centres the 24 x 36
                                ' sprite on the pivot. If the size changes, the offsets must
                                ' change with it, or the craft swings off centre when rotated.
                                g.DrawImage(Me.PicKtf7_2_Val01.Image, _
                                New Rectangle((New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) - 7, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) - 13)), (New Size(24, 36))), _
                                New Rectangle(New Point(0, 0), New Size(24, 36)), GraphicsUnit.Pixel)

                                '---------------------------------------------------------------------[Sta]被弾・爆発
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(ch, n) = 1 Then

                                    ' The flash is drawn through the same rotated transform, so it
                                    ' turns with the craft. It spans x - 4 to x + 14, centred on x
                                    ' + 5 like the sprite. It spans y - 28 to y - 10, so its lower
                                    ' edge sits 15 pixels above the pivot in the sprite's own
                                    ' frame.
                                    g.DrawImage(Me.PicVal3_1_0_stf1_0.Image, _
                                    New Rectangle((New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) - 4, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) - 10 - 18)), (New Size(18, 18))), _
                                    New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)

                                    ' Clearing the flag here makes the flash last for a single
                                    ' drawn frame per hit. The flag is cleared only on this path,
                                    ' so a craft flagged while inactive or exploding keeps the
                                    ' flag until it is next drawn.
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(ch, n) = 0

                                End If
                                ' The Graphics is released once for each drawn craft. This matters
                                ' because stage 3 alone can reach 120 slots, six groups of 20, in
                                ' a single call.
                                g.Dispose()
                                ' The matrix is released after g, the last object that used it in
                                ' this iteration.
                                rot.Dispose()
                                '--------------------------------------------------------------------------------
                            End If
                        End If
                    End If
                Next
            Next

            ' This second stage-3 group runs after the first has finished, so any of its crafts
            ' that overlaps a craft from slots 19 to 21 ends up on top.
            For ch = 28 To 30
                For n = 0 To 19
                    If ch_Teki1_1_V2_C_Tw_Val1_0_0_active(ch, n) = 1 Then
                        If ch_Teki1_1_V2_C_Tw_Val1_0_0_bonbon(ch, n) = 0 Then
                            ' As in the first group, this range check is always met inside this
                            ' loop. It only has to stay in step with the loop bounds.
                            If m_Back_No = 3 And (ch >= 28 And ch <= 30) Then

                                ' The Matrix and the Graphics are created only for slots that pass
                                ' all three tests, so a skipped slot costs nothing beyond the
                                ' array reads.
                                Dim rot As New System.Drawing.Drawing2D.Matrix
                                ' CInt rounds a half to the even neighbour, so an angle that works
                                ' out to exactly 0.5 degrees becomes 0 and 1.5 becomes 2. A
                                ' heading of π gives -90 + 180 = 90, a quarter turn clockwise on
                                ' screen because y grows downward. Adding 2π to a heading adds 360
                                ' degrees, so the craft is drawn the same.
                                rot.RotateAt(CInt(-90 + ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(ch, n) * 180 / Math.PI), New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) + 5, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) + 5))

                                ' FromImage draws straight into the CanvasWork bitmap passed in,
                                ' so the caller's bitmap holds the drawn crafts once this method
                                ' returns.
                                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                g.Transform = rot

                                ' The 28 x 54 sprite uses offsets 5 - 28 / 2 = -9 and 5 - 54 / 2 =
                                ' -22, which follows the same pivot rule as every sprite here.
                                g.DrawImage(Me.PicKtk2_1_Val02.Image, _
                                New Rectangle((New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) - 9, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) - 22)), (New Size(28, 54))), _
                                New Rectangle(New Point(0, 0), New Size(28, 54)), GraphicsUnit.Pixel)

                                '---------------------------------------------------------------------[Sta]被弾・爆発
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(ch, n) = 1 Then

                                    ' The flash rectangle is the same in every group, whatever the
                                    ' sprite size. For this sprite the top edge sits 27 pixels
                                    ' above the pivot (y - 22), while the flash runs from 33 to 15
                                    ' pixels above it. So the flash overlaps the top of the sprite
                                    ' by 12 pixels and sticks out 6 pixels past it.
                                    g.DrawImage(Me.PicVal3_1_0_stf1_0.Image, _
                                    New Rectangle((New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) - 4, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) - 10 - 18)), (New Size(18, 18))), _
                                    New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)

                                    ' Only an stf value of exactly 1 shows the flash and is reset.
                                    ' Any other nonzero value is neither drawn nor cleared here.
                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(ch, n) = 0

                                End If
                                g.Dispose()
                                rot.Dispose()
                                '--------------------------------------------------------------------------------
                            End If
                        End If
                    End If
                Next
            Next
        End If
        '---------------------------------------------------------------------[End]Tpt

        '---------------------------------------------------------------------[Sta]Pch
        If m_Back_No = 4 Then
            ' In stage 4 four groups are drawn in this order: 15 to 18, 22 to 25, 41 to 45, then
            ' 46 to 48. Later groups paint over earlier ones.
            For ch = 15 To 18
                ' Stage 4 covers 16 ch values of 20 slots each, so up to 320 crafts, against 120
                ' in stage 3.
                For n = 0 To 19
                    If ch_Teki1_1_V2_C_Tw_Val1_0_0_active(ch, n) = 1 Then
                        If ch_Teki1_1_V2_C_Tw_Val1_0_0_bonbon(ch, n) = 0 Then
                            ' This check always holds within this loop, as in stage 3, and must be
                            ' kept in step with the loop bounds.
                            If m_Back_No = 4 And (ch >= 15 And ch <= 18) Then

                                Dim rot As New System.Drawing.Drawing2D.Matrix
                                rot.RotateAt(CInt(-90 + ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(ch, n) * 180 / Math.PI), New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) + 5, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) + 5))

                                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                g.Transform = rot

                                ' For the 24 x 52 sprite the offsets are 5 - 12 = -7 and 5 - 26 =
                                ' -21.
                                g.DrawImage(Me.PicSt4_Ktf0_3_Val02.Image, _
                                New Rectangle((New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) - 7, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) - 21)), (New Size(24, 52))), _
                                New Rectangle(New Point(0, 0), New Size(24, 52)), GraphicsUnit.Pixel)

                                '---------------------------------------------------------------------[Sta]被弾・爆発
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(ch, n) = 1 Then

                                    ' Here the sprite's top edge is 26 pixels above the pivot. The
                                    ' flash, 33 to 15 pixels above it, therefore overlaps the
                                    ' sprite's top by 11 pixels and extends 7 past it.
                                    g.DrawImage(Me.PicVal3_1_0_stf1_0.Image, _
                                    New Rectangle((New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) - 4, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) - 10 - 18)), (New Size(18, 18))), _
                                    New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)

                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(ch, n) = 0

                                End If
                                g.Dispose()
                                rot.Dispose()
                                '--------------------------------------------------------------------------------
                            End If
                        End If
                    End If
                Next
            Next

            ' The order of the four stage-4 loops decides which crafts appear on top. Reordering
            ' them changes the picture wherever crafts from different groups overlap.
            For ch = 22 To 25
                For n = 0 To 19
                    If ch_Teki1_1_V2_C_Tw_Val1_0_0_active(ch, n) = 1 Then
                        If ch_Teki1_1_V2_C_Tw_Val1_0_0_bonbon(ch, n) = 0 Then
                            If m_Back_No = 4 And (ch >= 22 And ch <= 25) Then

                                Dim rot As New System.Drawing.Drawing2D.Matrix
                                rot.RotateAt(CInt(-90 + ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(ch, n) * 180 / Math.PI), New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) + 5, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) + 5))

                                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                g.Transform = rot

                                ' The 26 x 58 sprite gives offsets 5 - 13 = -8 and 5 - 29 = -24.
                                g.DrawImage(Me.PicSt4_Ktf2_1_Val02.Image, _
                                New Rectangle((New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) - 8, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) - 24)), (New Size(26, 58))), _
                                New Rectangle(New Point(0, 0), New Size(26, 58)), GraphicsUnit.Pixel)

                                '---------------------------------------------------------------------[Sta]被弾・爆発
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(ch, n) = 1 Then

                                    ' The sprite's top is 29 pixels above the pivot, so the flash
                                    ' reaching 33 above sticks out by 4 pixels.
                                    g.DrawImage(Me.PicVal3_1_0_stf1_0.Image, _
                                    New Rectangle((New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) - 4, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) - 10 - 18)), (New Size(18, 18))), _
                                    New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)

                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(ch, n) = 0

                                End If
                                g.Dispose()
                                rot.Dispose()
                                '--------------------------------------------------------------------------------
                            End If
                        End If
                    End If
                Next
            Next

            ' Slots 41 to 45 form the only five-wide group in this method, giving up to 100 crafts
            ' for this one sprite.
            For ch = 41 To 45
                For n = 0 To 19
                    If ch_Teki1_1_V2_C_Tw_Val1_0_0_active(ch, n) = 1 Then
                        If ch_Teki1_1_V2_C_Tw_Val1_0_0_bonbon(ch, n) = 0 Then
                            If m_Back_No = 4 And (ch >= 41 And ch <= 45) Then

                                Dim rot As New System.Drawing.Drawing2D.Matrix
                                rot.RotateAt(CInt(-90 + ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(ch, n) * 180 / Math.PI), New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) + 5, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) + 5))

                                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                g.Transform = rot

                                ' This sprite is 66 x 72, the largest here. Its offsets are 5 - 33
                                ' = -28 and 5 - 36 = -31, which keep it centred on the pivot.
                                g.DrawImage(Me.PicSt4_Ktf3_2_Val01.Image, _
                                New Rectangle((New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) - 28, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) - 31)), (New Size(66, 72))), _
                                New Rectangle(New Point(0, 0), New Size(66, 72)), GraphicsUnit.Pixel)

                                '---------------------------------------------------------------------[Sta]被弾・爆発
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(ch, n) = 1 Then

                                    ' For the 66 x 72 sprite the top edge lies 36 pixels above the
                                    ' pivot and the sides lie 33 pixels either side of it. The
                                    ' flash, 33 to 15 pixels above the pivot and 9 pixels either
                                    ' side, therefore falls entirely inside the sprite's
                                    ' rectangle.
                                    g.DrawImage(Me.PicVal3_1_0_stf1_0.Image, _
                                    New Rectangle((New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) - 4, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) - 10 - 18)), (New Size(18, 18))), _
                                    New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)

                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(ch, n) = 0

                                End If
                                g.Dispose()
                                rot.Dispose()
                                '--------------------------------------------------------------------------------
                            End If
                        End If
                    End If
                Next
            Next

            ' This last stage-4 group is drawn after the other three, so its crafts cover all
            ' other stage-4 crafts where they overlap.
            For ch = 46 To 48
                For n = 0 To 19
                    If ch_Teki1_1_V2_C_Tw_Val1_0_0_active(ch, n) = 1 Then
                        If ch_Teki1_1_V2_C_Tw_Val1_0_0_bonbon(ch, n) = 0 Then
                            If m_Back_No = 4 And (ch >= 46 And ch <= 48) Then

                                Dim rot As New System.Drawing.Drawing2D.Matrix
                                rot.RotateAt(CInt(-90 + ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(ch, n) * 180 / Math.PI), New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) + 5, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) + 5))

                                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                g.Transform = rot

                                ' The 38 x 52 sprite gives offsets 5 - 19 = -14 and 5 - 26 = -21.
                                g.DrawImage(Me.PicSt4_Ktf4_5_Val01.Image, _
                                New Rectangle((New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) - 14, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) - 21)), (New Size(38, 52))), _
                                New Rectangle(New Point(0, 0), New Size(38, 52)), GraphicsUnit.Pixel)

                                '---------------------------------------------------------------------[Sta]被弾・爆発
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(ch, n) = 1 Then

                                    g.DrawImage(Me.PicVal3_1_0_stf1_0.Image, _
                                    New Rectangle((New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) - 4, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) - 10 - 18)), (New Size(18, 18))), _
                                    New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)

                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(ch, n) = 0

                                End If
                                g.Dispose()
                                rot.Dispose()
                                '--------------------------------------------------------------------------------
                            End If
                        End If
                    End If
                Next
            Next
        End If
        '---------------------------------------------------------------------[End]Pch

        '---------------------------------------------------------------------[Sta]Sch
        If m_Back_No = 5 Then
            ' Stage 5 reuses slot numbers that stage 4 also draws, but with different sprites, so
            ' the same ch index stands for a different craft in each stage.
            For ch = 15 To 18
                ' The three stage blocks test the same m_Back_No, and nothing in this method
                ' changes it, so at most one block runs in a call.
                For n = 0 To 19
                    If ch_Teki1_1_V2_C_Tw_Val1_0_0_active(ch, n) = 1 Then
                        If ch_Teki1_1_V2_C_Tw_Val1_0_0_bonbon(ch, n) = 0 Then
                            ' Unlike stages 3 and 4, this inner test checks only the stage and not
                            ' the slot range. It holds for every slot the loop reaches, so no
                            ' range has to be kept in step with the loop bounds.
                            If m_Back_No = 5 Then

                                Dim rot As New System.Drawing.Drawing2D.Matrix
                                rot.RotateAt(CInt(-90 + ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(ch, n) * 180 / Math.PI), New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) + 5, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) + 5))

                                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                g.Transform = rot

                                ' The 22 x 48 sprite gives offsets 5 - 11 = -6 and 5 - 24 = -19.
                                g.DrawImage(Me.PicSt5_S_Ktf1_4_Val0_0.Image, _
                                New Rectangle((New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) - 6, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) - 19)), (New Size(22, 48))), _
                                New Rectangle(New Point(0, 0), New Size(22, 48)), GraphicsUnit.Pixel)

                                '---------------------------------------------------------------------[Sta]被弾・爆発
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(ch, n) = 1 Then

                                    g.DrawImage(Me.PicVal3_1_0_stf1_0.Image, _
                                    New Rectangle((New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) - 4, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) - 10 - 18)), (New Size(18, 18))), _
                                    New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)

                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(ch, n) = 0

                                End If
                                g.Dispose()
                                rot.Dispose()
                                '--------------------------------------------------------------------------------
                            End If
                        End If
                    End If
                Next
            Next

            ' Slots 19 to 21 are also drawn in stage 3, with a different sprite. Here they come
            ' second, after 15 to 18, so they paint over that group.
            For ch = 19 To 21
                For n = 0 To 19
                    If ch_Teki1_1_V2_C_Tw_Val1_0_0_active(ch, n) = 1 Then
                        If ch_Teki1_1_V2_C_Tw_Val1_0_0_bonbon(ch, n) = 0 Then
                            If m_Back_No = 5 Then

                                Dim rot As New System.Drawing.Drawing2D.Matrix
                                rot.RotateAt(CInt(-90 + ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(ch, n) * 180 / Math.PI), New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) + 5, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) + 5))

                                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                ' The sprite drawn next is 30 pixels wide, so its x offset is 5 -
                                ' 30 / 2 = -10.
                                g.Transform = rot

                                ' The offset -27 equals 5 - 64 / 2.
                                g.DrawImage(Me.PicSt5_S_Ktf2_3_Val0_0.Image, _
                                New Rectangle((New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) - 10, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) - 27)), (New Size(30, 64))), _
                                New Rectangle(New Point(0, 0), New Size(30, 64)), GraphicsUnit.Pixel)

                                '---------------------------------------------------------------------[Sta]被弾・爆発
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(ch, n) = 1 Then

                                    ' With this 64-pixel-tall sprite the top edge is 32 pixels
                                    ' above the pivot. The flash reaches 33 above, so it passes
                                    ' the edge by a single pixel.
                                    g.DrawImage(Me.PicVal3_1_0_stf1_0.Image, _
                                    New Rectangle((New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) - 4, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) - 10 - 18)), (New Size(18, 18))), _
                                    New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)

                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(ch, n) = 0

                                End If
                                g.Dispose()
                                rot.Dispose()
                                '--------------------------------------------------------------------------------
                            End If
                        End If
                    End If
                Next
            Next

            For ch = 41 To 45
                For n = 0 To 19
                    If ch_Teki1_1_V2_C_Tw_Val1_0_0_active(ch, n) = 1 Then
                        If ch_Teki1_1_V2_C_Tw_Val1_0_0_bonbon(ch, n) = 0 Then
                            If m_Back_No = 5 Then

                                Dim rot As New System.Drawing.Drawing2D.Matrix
                                rot.RotateAt(CInt(-90 + ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(ch, n) * 180 / Math.PI), New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) + 5, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) + 5))

                                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                g.Transform = rot

                                ' The 18 x 46 sprite gives offsets 5 - 9 = -4 and 5 - 23 = -18.
                                ' Its x offset and width match the flash's, so the flash's sides
                                ' line up exactly with the sprite's.
                                g.DrawImage(Me.PicSt5_S_Ktf4_0_Val0_0.Image, _
                                New Rectangle((New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) - 4, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) - 18)), (New Size(18, 46))), _
                                New Rectangle(New Point(0, 0), New Size(18, 46)), GraphicsUnit.Pixel)

                                '---------------------------------------------------------------------[Sta]被弾・爆発
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(ch, n) = 1 Then

                                    g.DrawImage(Me.PicVal3_1_0_stf1_0.Image, _
                                    New Rectangle((New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) - 4, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) - 10 - 18)), (New Size(18, 18))), _
                                    New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)

                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(ch, n) = 0

                                End If
                                g.Dispose()
                                rot.Dispose()
                                '--------------------------------------------------------------------------------
                            End If
                        End If
                    End If
                Next
            Next

            ' This last stage-5 group is drawn after the other three, so its crafts cover all
            ' other stage-5 crafts where they overlap.
            For ch = 46 To 48
                For n = 0 To 19
                    If ch_Teki1_1_V2_C_Tw_Val1_0_0_active(ch, n) = 1 Then
                        If ch_Teki1_1_V2_C_Tw_Val1_0_0_bonbon(ch, n) = 0 Then
                            If m_Back_No = 5 Then

                                Dim rot As New System.Drawing.Drawing2D.Matrix
                                rot.RotateAt(CInt(-90 + ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(ch, n) * 180 / Math.PI), New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) + 5, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) + 5))

                                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                g.Transform = rot

                                ' The 20 x 44 sprite gives offsets 5 - 10 = -5 and 5 - 22 = -17.
                                g.DrawImage(Me.PicSt5_S_Ktf5_2_Val0_0.Image, _
                                New Rectangle((New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) - 5, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) - 17)), (New Size(20, 44))), _
                                New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)

                                '---------------------------------------------------------------------[Sta]被弾・爆発
                                If ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(ch, n) = 1 Then

                                    ' The sprite's top is 22 pixels above the pivot. The flash, 33
                                    ' to 15 above, therefore overlaps it by 7 pixels and sticks
                                    ' out 11 past it.
                                    g.DrawImage(Me.PicVal3_1_0_stf1_0.Image, _
                                    New Rectangle((New Point(ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch, n) - 4, ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch, n) - 10 - 18)), (New Size(18, 18))), _
                                    New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)

                                    ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(ch, n) = 0

                                End If
                                g.Dispose()
                                rot.Dispose()
                                '--------------------------------------------------------------------------------
                            End If
                        End If
                    End If
                Next
            Next
        End If
        '---------------------------------------------------------------------[End]Sch

    End Sub
    '------------------------------------------------------------------------------------

End Class
