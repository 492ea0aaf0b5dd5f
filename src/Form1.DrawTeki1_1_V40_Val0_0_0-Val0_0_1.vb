Imports System.Math
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the enemies held in the Val0_0_0 arrays onto CanvasWork. Stage 4 draws only groups
    ''' 46-48. Stage 5 draws groups 19-21, 22-25, 41-45 and 46-48, each with its own sprite sheet.
    ''' Any other m_Back_No draws nothing. Enemies drawn later cover earlier ones, so higher i and j
    ''' end up on top.
    ''' </summary>
    Public Sub DrawTeki1_1_V40_Val0_0_0(CanvasWork As Bitmap)
        '敵１－１描写('V40_Val0_0_0

        '敵１－１描写
        If m_Back_No = 4 Then

            ' Groups 46-48 use the stage 4 sheet here. In stage 5 the same groups use
            ' PicSt5_S_Ktf5_2_Val0_0 instead.
            For i = 46 To 48

                ' Each group holds slots 0-39, so the arrays must be at least (48, 39) in size.
                For j = 0 To 39
                    ' Only active = 1 is drawn. Every other value is skipped.
                    If ch_Teki1_1_V40_Val0_0_0_active(i, j) = 1 Then
                        ' bonbon must be 0. Any other value skips the ship sprite here.
                        If ch_Teki1_1_V40_Val0_0_0_bonbon(i, j) = 0 Then

                            '面【４】斜め移動１
                            If m_Back_No = 4 Then

                                ' A new matrix and Graphics are made for each enemy, so one
                                ' enemy's rotation is never stacked onto the next.
                                Dim matrix_Teki As New System.Drawing.Drawing2D.Matrix()

                                ' dr is in radians and is turned into degrees with 90 taken off.
                                ' So dr = PI / 2 gives 0 degrees and dr = 0 gives -90 degrees.
                                ' CInt rounds the angle to a whole degree. The pivot (x + 5, y +
                                ' 5) is the centre of every destination rectangle below, so the
                                ' sprite turns in place.
                                matrix_Teki.RotateAt(CInt(-90 + ch_Teki1_1_V40_Val0_0_0_dr(i, j) * 180 / PI), New System.Drawing.Point(ch_Teki1_1_V40_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V40_Val0_0_0_y(i, j) + 5))
                                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                ' Once this transform is set, the DrawImage calls below take plain
                                ' unrotated coordinates and GDI+ turns the result about the pivot.
                                ' Screen y grows downward, so a positive angle turns clockwise: dr
                                ' = PI gives -90 + 180 = 90 degrees, a quarter turn clockwise from
                                ' the unrotated sprite.
                                g.Transform = matrix_Teki

                                ' The destination spans x - 6 to x + 16 and y - 25 to y + 35,
                                ' which is centred on the pivot (x - 6 + 22 / 2 = x + 5). If the
                                ' size changes, the offset must change with it or the sprite will
                                ' swing around the pivot.
                                g.DrawImage(PicSt4_Ktf4_2_Val02.Image,
                                        New Rectangle(
                                                       New Point(ch_Teki1_1_V40_Val0_0_0_x(i, j) - 6, ch_Teki1_1_V40_Val0_0_0_y(i, j) - 25),
                                                       New Size(22, 60)
                                                     ),
                                        New Rectangle(
                                                       New Point(10 * ch_Teki1_1_V40_Val0_0_0_acnt(i, j), 0),
                                                       New Size(22, 60)
                                                     ),
                                        GraphicsUnit.Pixel)
                                ' The Graphics is released first and then the matrix it used. Both
                                ' are released once per enemy, so one call in this block makes and
                                ' frees up to 3 x 40 = 120 pairs and none are kept between frames.
                                g.Dispose()
                                matrix_Teki.Dispose()
                            End If

                        End If
                    End If
                Next j

            Next i

        End If

        '敵１－１描写
        If m_Back_No = 5 Then


            ' Stage 5 draws its groups in four loops in this fixed order: 19-21, then 22-25, then
            ' 41-45, then 46-48. Groups 26-40 are not drawn by this method in either stage, even
            ' though their slots may be active.
            For i = 19 To 21
                For j = 0 To 39
                    ' Same gate as in stage 4: active must be exactly 1 and bonbon exactly 0. A
                    ' slot with bonbon set is passed over even while it is still active.
                    If ch_Teki1_1_V40_Val0_0_0_active(i, j) = 1 Then
                        If ch_Teki1_1_V40_Val0_0_0_bonbon(i, j) = 0 Then

                            '面【５】スターシップ　移動２
                            If m_Back_No = 5 Then

                                Dim matrix_Teki As New System.Drawing.Drawing2D.Matrix()

                                ' Same radians-to-degrees rule as above. A worked case with
                                ' rounding: dr = 0.1 gives -90 + 5.73 = -84.27, and CInt makes
                                ' that -84. Because CInt rounds halves to the even number, -84.5
                                ' would also give -84.
                                matrix_Teki.RotateAt(CInt(-90 + ch_Teki1_1_V40_Val0_0_0_dr(i, j) * 180 / PI), New System.Drawing.Point(ch_Teki1_1_V40_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V40_Val0_0_0_y(i, j) + 5))
                                ' FromImage draws straight into the CanvasWork bitmap the caller
                                ' passed in, so the caller sees each sprite as soon as DrawImage
                                ' returns and nothing has to be copied back.
                                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                g.Transform = matrix_Teki

                                ' 28 x 50 frame, offset (-9, -20), which centres it on (x + 5, y +
                                ' 5).
                                g.DrawImage(PicSt5_S_Ktf2_4_Val0_0.Image,
                                        New Rectangle(
                                                       New Point(ch_Teki1_1_V40_Val0_0_0_x(i, j) - 9, ch_Teki1_1_V40_Val0_0_0_y(i, j) - 20),
                                                       New Size(28, 50)
                                                     ),
                                        New Rectangle(
                                                       New Point(10 * ch_Teki1_1_V40_Val0_0_0_acnt(i, j), 0),
                                                       New Size(28, 50)
                                                     ),
                                        GraphicsUnit.Pixel)
                                g.Dispose()
                                matrix_Teki.Dispose()
                            End If

                        End If
                    End If
                Next j
            Next i

            ' The four groups 22-25 share one rotation and one Graphics per enemy, and only the
            ' sheet and the frame height change between group 22 and groups 23-25.
            For i = 22 To 25
                For j = 0 To 39
                    If ch_Teki1_1_V40_Val0_0_0_active(i, j) = 1 Then
                        If ch_Teki1_1_V40_Val0_0_0_bonbon(i, j) = 0 Then

                            '面【５】スターシップ　移動３
                            If m_Back_No = 5 Then
                                Dim matrix_Teki As New System.Drawing.Drawing2D.Matrix()

                                ' The pivot (x + 5, y + 5) is the same in both branches below, so
                                ' switching a group between the two sheets needs only the offsets
                                ' and sizes changed, not the rotation.
                                matrix_Teki.RotateAt(CInt(-90 + ch_Teki1_1_V40_Val0_0_0_dr(i, j) * 180 / PI), New System.Drawing.Point(ch_Teki1_1_V40_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V40_Val0_0_0_y(i, j) + 5))
                                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                g.Transform = matrix_Teki

                                ' Group 22 alone uses the 24 x 48 sheet. Groups 23-25 use the
                                ' taller 24 x 54 sheet below. Both are centred on the same pivot.
                                If i = 22 Then
                                    ' For the 24 x 48 frame the offset (-7, -19) gives x - 7 + 24
                                    ' / 2 = x + 5 and y - 19 + 48 / 2 = y + 5, so the sprite stays
                                    ' centred on the pivot.
                                    g.DrawImage(PicSt5_S_Ktf3_0_0_Val1_0.Image,
                                            New Rectangle(
                                                        New Point(ch_Teki1_1_V40_Val0_0_0_x(i, j) - 7, ch_Teki1_1_V40_Val0_0_0_y(i, j) - 19),
                                                        New Size(24, 48)
                                                        ),
                                            New Rectangle(
                                                           New Point(10 * ch_Teki1_1_V40_Val0_0_0_acnt(i, j), 0),
                                                           New Size(24, 48)
                                                         ),
                                       GraphicsUnit.Pixel)

                                End If

                                ' The offset of -22 with a height of 54 keeps the centre at y + 5.
                                If i >= 23 And i <= 25 Then
                                    g.DrawImage(PicSt5_S_Ktf3_0_1_Val0_0.Image,
                                            New Rectangle(
                                                           New Point(ch_Teki1_1_V40_Val0_0_0_x(i, j) - 7, ch_Teki1_1_V40_Val0_0_0_y(i, j) - 22),
                                                           New Size(24, 54)
                                                         ),
                                            New Rectangle(
                                                           New Point(10 * ch_Teki1_1_V40_Val0_0_0_acnt(i, j), 0),
                                                           New Size(24, 54)
                                                         ),
                                            GraphicsUnit.Pixel)
                                End If
                                ' The release comes after both branches, so it runs whichever
                                ' sheet was drawn.
                                g.Dispose()
                                matrix_Teki.Dispose()

                            End If

                        End If
                    End If
                Next j
            Next i

            ' Groups 41-45 take five groups of 40 slots, at most 200 sprites, all from one sheet.
            For i = 41 To 45
                For j = 0 To 39
                    If ch_Teki1_1_V40_Val0_0_0_active(i, j) = 1 Then
                        If ch_Teki1_1_V40_Val0_0_0_bonbon(i, j) = 0 Then

                            '面【５】スターシップ　移動７
                            If m_Back_No = 5 Then
                                Dim matrix_Teki As New System.Drawing.Drawing2D.Matrix()

                                ' dr = -PI / 2 gives -90 - 90 = -180 degrees, which flips the
                                ' sprite upside down about the pivot.
                                matrix_Teki.RotateAt(CInt(-90 + ch_Teki1_1_V40_Val0_0_0_dr(i, j) * 180 / PI), New System.Drawing.Point(ch_Teki1_1_V40_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V40_Val0_0_0_y(i, j) + 5))
                                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                g.Transform = matrix_Teki

                                ' 22 x 54 frame, offset (-6, -22), which centres it on (x + 5, y +
                                ' 5).
                                g.DrawImage(PicSt5_S_Ktf4_2_Val0_0.Image,
                                        New Rectangle(
                                                       New Point(ch_Teki1_1_V40_Val0_0_0_x(i, j) - 6, ch_Teki1_1_V40_Val0_0_0_y(i, j) - 22),
                                                       New Size(22, 54)
                                                     ),
                                       New Rectangle(
                                                           New Point(10 * ch_Teki1_1_V40_Val0_0_0_acnt(i, j), 0),
                                                           New Size(22, 54)
                                                     ),
                                        GraphicsUnit.Pixel)
                                g.Dispose()
                                matrix_Teki.Dispose()

                            End If

                        End If
                    End If
                Next j
            Next i

            ' This is the last loop, so in stage 5 these groups are drawn over every other group,
            ' and across the two stages it is the only group range drawn by both.
            For i = 46 To 48
                For j = 0 To 39
                    If ch_Teki1_1_V40_Val0_0_0_active(i, j) = 1 Then
                        If ch_Teki1_1_V40_Val0_0_0_bonbon(i, j) = 0 Then

                            '面【５】スターシップ　移動８
                            If m_Back_No = 5 Then
                                Dim matrix_Teki As New System.Drawing.Drawing2D.Matrix()

                                ' dr = PI / 2 gives 0 degrees, so an enemy moving with that angle
                                ' is drawn exactly as it sits in the sheet.
                                matrix_Teki.RotateAt(CInt(-90 + ch_Teki1_1_V40_Val0_0_0_dr(i, j) * 180 / PI), New System.Drawing.Point(ch_Teki1_1_V40_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V40_Val0_0_0_y(i, j) + 5))
                                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                g.Transform = matrix_Teki

                                ' 24 x 50 frame, offset (-7, -20), which centres it on (x + 5, y +
                                ' 5).
                                g.DrawImage(PicSt5_S_Ktf5_2_Val0_0.Image,
                                        New Rectangle(
                                                       New Point(ch_Teki1_1_V40_Val0_0_0_x(i, j) - 7, ch_Teki1_1_V40_Val0_0_0_y(i, j) - 20),
                                                       New Size(24, 50)
                                                     ),
                                        New Rectangle(
                                                       New Point(10 * ch_Teki1_1_V40_Val0_0_0_acnt(i, j), 0),
                                                       New Size(24, 50)
                                                     ),
                                        GraphicsUnit.Pixel)
                                ' The per-enemy release matches the other loops, so every Graphics
                                ' made here is gone before the next slot is read.
                                g.Dispose()
                                matrix_Teki.Dispose()
                            End If
                        End If
                    End If
                Next j
            Next i

        End If

    End Sub

    ''' <summary>
    ''' Same drawing as DrawTeki1_1_V40_Val0_0_0, but reads the Val0_0_1 arrays. The group ranges,
    ''' sheets, offsets and sizes of the two methods match, so a change to one needs the same change
    ''' in the other.
    ''' </summary>
    Public Sub DrawTeki1_1_V40_Val0_0_1(CanvasWork As Bitmap)
        '敵１－１描写('V40_Val0_0_1

        '敵１－１描写
        If m_Back_No = 4 Then

            ' Stage 4 again covers only groups 46-48, and the Val0_0_1 arrays must also be at
            ' least (48, 39), since i reaches 48 and j reaches 39.
            For i = 46 To 48

                For j = 0 To 39
                    ' Only active = 1 with bonbon = 0 is drawn. Any other pair of values leaves
                    ' the slot off the canvas for this frame.
                    If ch_Teki1_1_V40_Val0_0_1_active(i, j) = 1 Then
                        If ch_Teki1_1_V40_Val0_0_1_bonbon(i, j) = 0 Then

                            '面【４】斜め移動１
                            If m_Back_No = 4 Then

                                ' The matrix is made new for each enemy, so the rotation starts
                                ' from the identity every time and one slot's angle never carries
                                ' into the next.
                                Dim matrix_Teki As New System.Drawing.Drawing2D.Matrix()

                                ' Same radians-to-degrees turn as in the Val0_0_0 method: dr = PI
                                ' / 2 draws the sprite unrotated. The pivot is the centre of the
                                ' destination rectangle.
                                matrix_Teki.RotateAt(CInt(-90 + ch_Teki1_1_V40_Val0_0_1_dr(i, j) * 180 / PI), New System.Drawing.Point(ch_Teki1_1_V40_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V40_Val0_0_1_y(i, j) + 5))
                                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                g.Transform = matrix_Teki

                                ' The 22 x 60 frame at offset (-6, -25) gives x - 6 + 11 = x + 5
                                ' and y - 25 + 30 = y + 5, the pivot used by the rotation above.
                                g.DrawImage(PicSt4_Ktf4_2_Val02.Image,
                                        New Rectangle(
                                                       New Point(ch_Teki1_1_V40_Val0_0_1_x(i, j) - 6, ch_Teki1_1_V40_Val0_0_1_y(i, j) - 25),
                                                       New Size(22, 60)
                                                     ),
                                        New Rectangle(
                                                       New Point(10 * ch_Teki1_1_V40_Val0_0_1_acnt(i, j), 0),
                                                       New Size(22, 60)
                                                     ),
                                        GraphicsUnit.Pixel)
                                ' The Graphics and the matrix are both released here, once per
                                ' drawn enemy, just as in the Val0_0_0 method.
                                g.Dispose()
                                matrix_Teki.Dispose()
                            End If

                        End If
                    End If
                Next j

            Next i

        End If

        '敵１－１描写
        If m_Back_No = 5 Then


            ' Groups 19-21 of the Val0_0_1 arrays use the same sheet as the same groups of the
            ' Val0_0_0 arrays.
            For i = 19 To 21
                For j = 0 To 39
                    If ch_Teki1_1_V40_Val0_0_1_active(i, j) = 1 Then
                        If ch_Teki1_1_V40_Val0_0_1_bonbon(i, j) = 0 Then

                            '面【５】スターシップ　移動２
                            If m_Back_No = 5 Then

                                Dim matrix_Teki As New System.Drawing.Drawing2D.Matrix()

                                ' dr = 0.1 gives -84.27, which CInt rounds to -84, so angles are
                                ' held to whole degrees.
                                matrix_Teki.RotateAt(CInt(-90 + ch_Teki1_1_V40_Val0_0_1_dr(i, j) * 180 / PI), New System.Drawing.Point(ch_Teki1_1_V40_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V40_Val0_0_1_y(i, j) + 5))
                                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                g.Transform = matrix_Teki

                                ' The 28 x 50 frame at offset (-9, -20) gives x - 9 + 14 = x + 5
                                ' and y - 20 + 25 = y + 5. The source x is 10 * acnt, so acnt = 2
                                ' reads columns 20-47.
                                g.DrawImage(PicSt5_S_Ktf2_4_Val0_0.Image,
                                        New Rectangle(
                                                       New Point(ch_Teki1_1_V40_Val0_0_1_x(i, j) - 9, ch_Teki1_1_V40_Val0_0_1_y(i, j) - 20),
                                                       New Size(28, 50)
                                                     ),
                                        New Rectangle(
                                                       New Point(10 * ch_Teki1_1_V40_Val0_0_1_acnt(i, j), 0),
                                                       New Size(28, 50)
                                                     ),
                                        GraphicsUnit.Pixel)
                                ' Release order as elsewhere: the Graphics first, then the matrix
                                ' it used.
                                g.Dispose()
                                matrix_Teki.Dispose()
                            End If

                        End If
                    End If
                Next j
            Next i

            ' As in the Val0_0_0 method, groups 22-25 go through one loop and split by sheet
            ' inside it.
            For i = 22 To 25
                For j = 0 To 39
                    If ch_Teki1_1_V40_Val0_0_1_active(i, j) = 1 Then
                        If ch_Teki1_1_V40_Val0_0_1_bonbon(i, j) = 0 Then

                            '面【５】スターシップ　移動３
                            If m_Back_No = 5 Then
                                Dim matrix_Teki As New System.Drawing.Drawing2D.Matrix()

                                matrix_Teki.RotateAt(CInt(-90 + ch_Teki1_1_V40_Val0_0_1_dr(i, j) * 180 / PI), New System.Drawing.Point(ch_Teki1_1_V40_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V40_Val0_0_1_y(i, j) + 5))
                                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                g.Transform = matrix_Teki

                                ' Group 22 uses the 24 x 48 sheet, and groups 23-25 use the 24 x
                                ' 54 one, as in the Val0_0_0 method.
                                If i = 22 Then
                                    ' The 24 x 48 frame at offset (-7, -19) gives x - 7 + 12 = x +
                                    ' 5 and y - 19 + 24 = y + 5, the same centre as the 24 x 54
                                    ' branch below.
                                    g.DrawImage(PicSt5_S_Ktf3_0_0_Val1_0.Image,
                                            New Rectangle(
                                                        New Point(ch_Teki1_1_V40_Val0_0_1_x(i, j) - 7, ch_Teki1_1_V40_Val0_0_1_y(i, j) - 19),
                                                        New Size(24, 48)
                                                        ),
                                            New Rectangle(
                                                           New Point(10 * ch_Teki1_1_V40_Val0_0_1_acnt(i, j), 0),
                                                           New Size(24, 48)
                                                         ),
                                       GraphicsUnit.Pixel)

                                End If

                                ' i is 22 to 25 in this loop, so this test and the i = 22 test
                                ' never both hold and one always does.
                                If i >= 23 And i <= 25 Then
                                    ' The 24 x 54 frame at offset (-7, -22) gives y - 22 + 27 = y
                                    ' + 5, so the taller sprite still turns about its centre.
                                    g.DrawImage(PicSt5_S_Ktf3_0_1_Val0_0.Image,
                                            New Rectangle(
                                                           New Point(ch_Teki1_1_V40_Val0_0_1_x(i, j) - 7, ch_Teki1_1_V40_Val0_0_1_y(i, j) - 22),
                                                           New Size(24, 54)
                                                         ),
                                            New Rectangle(
                                                           New Point(10 * ch_Teki1_1_V40_Val0_0_1_acnt(i, j), 0),
                                                           New Size(24, 54)
                                                         ),
                                            GraphicsUnit.Pixel)
                                End If
                                ' This release runs after either branch, so each enemy in groups
                                ' 22-25 frees exactly one Graphics and one matrix.
                                g.Dispose()
                                matrix_Teki.Dispose()

                            End If

                        End If
                    End If
                Next j
            Next i

            ' Five groups of 40 slots, at most 200 sprites, all from the one sheet below.
            For i = 41 To 45
                For j = 0 To 39
                    If ch_Teki1_1_V40_Val0_0_1_active(i, j) = 1 Then
                        If ch_Teki1_1_V40_Val0_0_1_bonbon(i, j) = 0 Then

                            '面【５】スターシップ　移動７
                            If m_Back_No = 5 Then
                                Dim matrix_Teki As New System.Drawing.Drawing2D.Matrix()

                                ' dr = -PI / 2 gives -180 degrees, so the sprite is drawn upside
                                ' down about its centre.
                                matrix_Teki.RotateAt(CInt(-90 + ch_Teki1_1_V40_Val0_0_1_dr(i, j) * 180 / PI), New System.Drawing.Point(ch_Teki1_1_V40_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V40_Val0_0_1_y(i, j) + 5))
                                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                g.Transform = matrix_Teki

                                ' The 22 x 54 frame at offset (-6, -22) gives x - 6 + 11 = x + 5
                                ' and y - 22 + 27 = y + 5. With acnt = 1 the frame is columns
                                ' 10-31 of the sheet.
                                g.DrawImage(PicSt5_S_Ktf4_2_Val0_0.Image,
                                        New Rectangle(
                                                       New Point(ch_Teki1_1_V40_Val0_0_1_x(i, j) - 6, ch_Teki1_1_V40_Val0_0_1_y(i, j) - 22),
                                                       New Size(22, 54)
                                                     ),
                                       New Rectangle(
                                                           New Point(10 * ch_Teki1_1_V40_Val0_0_1_acnt(i, j), 0),
                                                           New Size(22, 54)
                                                     ),
                                        GraphicsUnit.Pixel)
                                g.Dispose()
                                matrix_Teki.Dispose()

                            End If

                        End If
                    End If
                Next j
            Next i

            ' Last loop of stage 5, so these sprites cover every group drawn before them in this
            ' call.
            For i = 46 To 48
                For j = 0 To 39
                    If ch_Teki1_1_V40_Val0_0_1_active(i, j) = 1 Then
                        If ch_Teki1_1_V40_Val0_0_1_bonbon(i, j) = 0 Then

                            '面【５】スターシップ　移動８
                            If m_Back_No = 5 Then
                                Dim matrix_Teki As New System.Drawing.Drawing2D.Matrix()

                                ' dr = PI / 2 gives 0 degrees, and the sprite is drawn as it sits
                                ' in the sheet.
                                matrix_Teki.RotateAt(CInt(-90 + ch_Teki1_1_V40_Val0_0_1_dr(i, j) * 180 / PI), New System.Drawing.Point(ch_Teki1_1_V40_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V40_Val0_0_1_y(i, j) + 5))
                                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                g.Transform = matrix_Teki

                                ' The 24 x 50 frame at offset (-7, -20) gives x - 7 + 12 = x + 5
                                ' and y - 20 + 25 = y + 5. With acnt = 0 the frame is columns
                                ' 0-23.
                                g.DrawImage(PicSt5_S_Ktf5_2_Val0_0.Image,
                                        New Rectangle(
                                                       New Point(ch_Teki1_1_V40_Val0_0_1_x(i, j) - 7, ch_Teki1_1_V40_Val0_0_1_y(i, j) - 20),
                                                       New Size(24, 50)
                                                     ),
                                        New Rectangle(
                                                       New Point(10 * ch_Teki1_1_V40_Val0_0_1_acnt(i, j), 0),
                                                       New Size(24, 50)
                                                     ),
                                        GraphicsUnit.Pixel)
                                ' The Graphics and the matrix are both released before the next
                                ' slot, so nothing made in this method outlives the call.
                                g.Dispose()
                                matrix_Teki.Dispose()
                            End If
                        End If
                    End If
                Next j
            Next i

        End If

    End Sub

End Class
