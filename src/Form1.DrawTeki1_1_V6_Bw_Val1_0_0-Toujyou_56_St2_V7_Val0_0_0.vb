' Draws rotated enemy sprites onto a caller-supplied Bitmap, with one method per enemy group, and
' each picks its image by the current stage number m_Back_No (and, for the stage-5 boss, by
' m_Jiki_No). Each method scans fixed slot ranges of its group's parallel arrays and draws a slot
' only when active is 1 and bonbon is 0. The sprite is rotated by the heading in dr about the
' point (x + 5, y + 5). Most groups also draw a second image above the sprite when stf is 1 and
' then reset stf to 0, which is the only state these methods change.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws two boss groups held in 2-D arrays indexed (row j, slot i): rows 46 to 48 on stage 4
    ''' and rows 41 to 45 on stage 5, each with slots 0 to 59, so the arrays must reach index (48,
    ''' 59). Any other stage number draws nothing and leaves every stf flag as it was.
    ''' </summary>
    Public Sub DrawTeki1_1_V6_Bw_Val1_0_0(ByVal CanvasWork As Bitmap)

        '4面（ボス）
        If m_Back_No = 4 Then

            'すべての敵キャラについて
            For j As Integer = 46 To 48
                ' Every slot 0 to 59 of the row is tested on each call, whether it is in use or
                ' not.
                For i As Integer = 0 To 59

                    ' Only slots with active exactly 1 and bonbon exactly 0 are drawn; a skipped
                    ' slot also keeps any pending stf overlay for a later call.
                    If ch_Teki1_1_V6_Bw_Val1_0_0_active(j, i) = 1 Then
                        If ch_Teki1_1_V6_Bw_Val1_0_0_bonbon(j, i) = 0 Then

                            '4面（ボス）
                            If m_Back_No = 4 And (j >= 46 And j <= 48) Then
                                ' A new Graphics and Matrix are made for each drawn slot and
                                ' disposed at the end of the block, so no transform carries over
                                ' from one slot to the next.
                                Dim myGraphics As System.Drawing.Graphics
                                Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                                ' dr is a heading in radians; it is converted to degrees, shifted
                                ' by -90 and rounded by CInt to whole degrees. Example: dr = π/2
                                ' gives 90 - 90 = 0, so the sprite is drawn unrotated; dr = 1.0
                                ' gives 57.30 - 90 = -32.70, rounded to -33.
                                myMatrix.RotateAt(CInt(-90 + (ch_Teki1_1_V6_Bw_Val1_0_0_dr(j, i) * 180 / Math.PI)), New Point(ch_Teki1_1_V6_Bw_Val1_0_0_x(j, i) + 5, ch_Teki1_1_V6_Bw_Val1_0_0_y(j, i) + 5))
                                myGraphics = Drawing.Graphics.FromImage(CanvasWork)
                                ' Because the transform is set before DrawImage, the rectangles
                                ' below are written in unrotated coordinates and then turned about
                                ' the pivot.
                                myGraphics.Transform = myMatrix
                                ' The 26 x 72 destination starts at (x - 8, y - 31), so its centre
                                ' is (x - 8 + 13, y - 31 + 36) = (x + 5, y + 5), the rotation
                                ' pivot; the source rectangle has the same size at (0, 0), so the
                                ' top-left 26 x 72 pixels of the image are copied unscaled.
                                myGraphics.DrawImage(PicSt4_Ktf4_7_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V6_Bw_Val1_0_0_x(j, i) - 8, ch_Teki1_1_V6_Bw_Val1_0_0_y(j, i) - 31), New Size(26, 72)), New Rectangle(New Point(0, 0), New Size(26, 72)), GraphicsUnit.Pixel)
                                If ch_Teki1_1_V6_Bw_Val1_0_0_stf(j, i) = 1 Then
                                    ' The 18 x 18 overlay at (x - 4, y - 28) is centred at (x + 5,
                                    ' y - 19), 24 pixels above the pivot before rotation, so it
                                    ' turns together with the sprite.
                                    myGraphics.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V6_Bw_Val1_0_0_x(j, i) - 4, ch_Teki1_1_V6_Bw_Val1_0_0_y(j, i) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ' Resetting the flag after drawing makes the overlay a
                                    ' one-draw effect; it shows again only once other code sets
                                    ' stf back to 1.
                                    ch_Teki1_1_V6_Bw_Val1_0_0_stf(j, i) = 0
                                End If
                                ' The Graphics is released before the Matrix that was assigned to
                                ' it, once per drawn slot.
                                myGraphics.Dispose()
                                myMatrix.Dispose()
                            End If
                        End If


                    End If
                Next
            Next

        End If


        '5面（ボス）
        If m_Back_No = 5 Then

            'すべての敵キャラについて
            For j As Integer = 41 To 45
                ' Same slot scan as the stage-4 boss, over rows 41 to 45.
                For i As Integer = 0 To 59

                    If ch_Teki1_1_V6_Bw_Val1_0_0_active(j, i) = 1 Then
                        If ch_Teki1_1_V6_Bw_Val1_0_0_bonbon(j, i) = 0 Then

                            '5面（ボス）
                            If m_Back_No = 5 And (j >= 41 And j <= 45) Then
                                Dim myGraphics As System.Drawing.Graphics
                                Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                                ' Same rotation rule and pivot as the stage-4 boss: angle =
                                ' CInt(dr in degrees - 90) about (x + 5, y + 5).
                                myMatrix.RotateAt(CInt(-90 + (ch_Teki1_1_V6_Bw_Val1_0_0_dr(j, i) * 180 / Math.PI)), New Point(ch_Teki1_1_V6_Bw_Val1_0_0_x(j, i) + 5, ch_Teki1_1_V6_Bw_Val1_0_0_y(j, i) + 5))
                                myGraphics = Drawing.Graphics.FromImage(CanvasWork)
                                myGraphics.Transform = myMatrix

                                ' The body image depends on m_Jiki_No: values 1, 2 and 3 each pick
                                ' a different image and size, all centred on the pivot; any other
                                ' value draws no body, but the stf overlay below is still drawn
                                ' and reset.
                                If m_Jiki_No = 1 Then
                                    ' 24 x 56 at (x - 7, y - 23): centre (x - 7 + 12, y - 23 + 28)
                                    ' = (x + 5, y + 5).
                                    myGraphics.DrawImage(PicSt5_S_Ktf4_4_Val2_0.Image, New Rectangle(New Point(ch_Teki1_1_V6_Bw_Val1_0_0_x(j, i) - 7, ch_Teki1_1_V6_Bw_Val1_0_0_y(j, i) - 23), New Size(24, 56)), New Rectangle(New Point(0, 0), New Size(24, 56)), GraphicsUnit.Pixel)
                                End If
                                If m_Jiki_No = 2 Then
                                    ' 28 x 58 at (x - 9, y - 24): centre (x - 9 + 14, y - 24 + 29)
                                    ' = (x + 5, y + 5).
                                    myGraphics.DrawImage(PicSt5_S_Ktf4_4_Val1_0.Image, New Rectangle(New Point(ch_Teki1_1_V6_Bw_Val1_0_0_x(j, i) - 9, ch_Teki1_1_V6_Bw_Val1_0_0_y(j, i) - 24), New Size(28, 58)), New Rectangle(New Point(0, 0), New Size(28, 58)), GraphicsUnit.Pixel)
                                End If
                                If m_Jiki_No = 3 Then
                                    ' 34 x 70 at (x - 12, y - 30): centre (x - 12 + 17, y - 30 +
                                    ' 35) = (x + 5, y + 5).
                                    myGraphics.DrawImage(PicSt5_S_Ktf4_4_Val0_0.Image, New Rectangle(New Point(ch_Teki1_1_V6_Bw_Val1_0_0_x(j, i) - 12, ch_Teki1_1_V6_Bw_Val1_0_0_y(j, i) - 30), New Size(34, 70)), New Rectangle(New Point(0, 0), New Size(34, 70)), GraphicsUnit.Pixel)
                                End If

                                ' Same one-draw overlay as the stage-4 boss, with identical
                                ' offsets and flag reset.
                                If ch_Teki1_1_V6_Bw_Val1_0_0_stf(j, i) = 1 Then
                                    myGraphics.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V6_Bw_Val1_0_0_x(j, i) - 4, ch_Teki1_1_V6_Bw_Val1_0_0_y(j, i) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V6_Bw_Val1_0_0_stf(j, i) = 0
                                End If
                                myGraphics.Dispose()
                                myMatrix.Dispose()
                            End If
                        End If


                    End If
                Next
            Next

        End If


    End Sub

    ''' <summary>
    ''' Stage-1 group held in 1-D arrays with slots 0 to 49; on any other stage it draws nothing and
    ''' leaves stf untouched.
    ''' </summary>
    Public Sub DrawTeki1_1_Toujyou_56_St1_V5_Val0_0_0(ByVal CanvasWork As Bitmap)


        '1面
        If m_Back_No = 1 Then


            For i As Integer = 0 To 49

                ' Slots with active other than 1 or bonbon other than 0 are skipped, and their stf
                ' flag stays pending.
                If ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_active(i) = 1 Then
                    If ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_bonbon(i) = 0 Then

                        '1面
                        If m_Back_No = 1 Then
                            Dim myGraphics As System.Drawing.Graphics
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                            ' Rotation as in the boss method: dr = 0 gives CInt(-90) = -90 degrees
                            ' about (x + 5, y + 5).
                            myMatrix.RotateAt(CInt(-90 + (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dr(i) * 180 / Math.PI)), New Point(ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_x(i) + 5, ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_y(i) + 5))
                            myGraphics = Drawing.Graphics.FromImage(CanvasWork)
                            myGraphics.Transform = myMatrix
                            ' 32 x 40 sprite at (x - 11, y - 15), centred at (x - 11 + 16, y - 15
                            ' + 20) = (x + 5, y + 5).
                            myGraphics.DrawImage(PicBsf0_1_Val03.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_x(i) - 11, ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_y(i) - 15), New Size(32, 40)), New Rectangle(New Point(0, 0), New Size(32, 40)), GraphicsUnit.Pixel)

                            If ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_stf(i) = 1 Then
                                ' The 36 x 38 overlay at (x - 13, y - 42) is centred at (x + 5, y
                                ' - 23), 28 pixels above the pivot before rotation; the later
                                ' stage 1, 2 and 4 methods that draw an overlay use this same
                                ' image and placement.
                                myGraphics.DrawImage(PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_x(i) - 13, ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_y(i) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                                ' One-draw reset: the overlay appears on the first draw after stf
                                ' is set and not again until it is set to 1 once more.
                                ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_stf(i) = 0
                            End If
                            myGraphics.Dispose()
                            myMatrix.Dispose()
                        End If
                    End If


                End If
            Next


        End If


    End Sub

    ''' <summary>
    ''' Draws the same sprite with the same sizes and offsets as the method above, but reads and
    ''' resets its own separate set of 50-slot arrays.
    ''' </summary>
    Public Sub DrawTeki1_1_Toujyou_56_St1_V5_Val0_0_1(ByVal CanvasWork As Bitmap)


        '1面
        If m_Back_No = 1 Then


            ' Slots 0 to 49, so these arrays must hold at least 50 entries.
            For i As Integer = 0 To 49

                If ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_active(i) = 1 Then
                    If ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_bonbon(i) = 0 Then

                        '1面
                        If m_Back_No = 1 Then
                            Dim myGraphics As System.Drawing.Graphics
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                            myMatrix.RotateAt(CInt(-90 + (ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dr(i) * 180 / Math.PI)), New Point(ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_x(i) + 5, ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_y(i) + 5))
                            myGraphics = Drawing.Graphics.FromImage(CanvasWork)
                            myGraphics.Transform = myMatrix
                            myGraphics.DrawImage(PicBsf0_1_Val03.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_x(i) - 11, ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_y(i) - 15), New Size(32, 40)), New Rectangle(New Point(0, 0), New Size(32, 40)), GraphicsUnit.Pixel)

                            If ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_stf(i) = 1 Then
                                myGraphics.DrawImage(PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_x(i) - 13, ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_y(i) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                                ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_stf(i) = 0
                            End If
                            myGraphics.Dispose()
                            myMatrix.Dispose()
                        End If
                    End If


                End If
            Next


        End If


    End Sub

    ''' <summary>
    ''' Group with 120 slots drawn on two stages: stage 1 uses a 40 x 44 sprite and stage 4 a
    ''' narrower 20 x 42 one, both with the same rotation, pivot and overlay. The two stage branches
    ''' exclude each other, so each call runs at most one loop.
    ''' </summary>
    Public Sub DrawTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_0(ByVal CanvasWork As Bitmap)


        '1面
        If m_Back_No = 1 Then


            For i As Integer = 0 To 119

                If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_active(i) = 1 Then
                    If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_bonbon(i) = 0 Then

                        '1面
                        If m_Back_No = 1 Then
                            Dim myGraphics As System.Drawing.Graphics
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                            myMatrix.RotateAt(CInt(-90 + (ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dr(i) * 180 / Math.PI)), New Point(ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_x(i) + 5, ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_y(i) + 5))
                            myGraphics = Drawing.Graphics.FromImage(CanvasWork)
                            myGraphics.Transform = myMatrix
                            ' 40 x 44 at (x - 15, y - 17): centre (x - 15 + 20, y - 17 + 22) = (x
                            ' + 5, y + 5).
                            myGraphics.DrawImage(PicBsf0_0_Val01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_x(i) - 15, ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_y(i) - 17), New Size(40, 44)), New Rectangle(New Point(0, 0), New Size(40, 44)), GraphicsUnit.Pixel)

                            If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_stf(i) = 1 Then
                                myGraphics.DrawImage(PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_x(i) - 13, ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_y(i) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_stf(i) = 0
                            End If
                            myGraphics.Dispose()
                            myMatrix.Dispose()
                        End If
                    End If


                End If
            Next


        End If


        '4面
        If m_Back_No = 4 Then


            ' Stage-4 pass over the same 120 slots and flags as the stage-1 pass.
            For i As Integer = 0 To 119

                If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_active(i) = 1 Then
                    If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_bonbon(i) = 0 Then

                        '4面
                        If m_Back_No = 4 Then
                            Dim myGraphics As System.Drawing.Graphics
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                            myMatrix.RotateAt(CInt(-90 + (ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dr(i) * 180 / Math.PI)), New Point(ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_x(i) + 5, ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_y(i) + 5))
                            myGraphics = Drawing.Graphics.FromImage(CanvasWork)
                            myGraphics.Transform = myMatrix
                            ' 20 x 42 at (x - 5, y - 16): centre (x - 5 + 10, y - 16 + 21) = (x +
                            ' 5, y + 5), so the narrower sprite turns about the same pivot as the
                            ' stage-1 image.
                            myGraphics.DrawImage(PicBsf3_4_Val04.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_x(i) - 5, ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_y(i) - 16), New Size(20, 42)), New Rectangle(New Point(0, 0), New Size(20, 42)), GraphicsUnit.Pixel)

                            If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_stf(i) = 1 Then
                                myGraphics.DrawImage(PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_x(i) - 13, ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_y(i) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                                ' Reset here too, so the overlay is also a one-draw effect on
                                ' stage 4.
                                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_stf(i) = 0
                            End If
                            myGraphics.Dispose()
                            myMatrix.Dispose()
                        End If
                    End If


                End If
            Next


        End If


    End Sub

    ''' <summary>
    ''' Same as the previous method, applied to a second set of 120-slot arrays: a 40 x 44 sprite on
    ''' stage 1, a 20 x 42 sprite on stage 4, and the shared overlay and flag reset.
    ''' </summary>
    Public Sub DrawTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_1(ByVal CanvasWork As Bitmap)


        '1面
        If m_Back_No = 1 Then


            For i As Integer = 0 To 119

                If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_active(i) = 1 Then
                    If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_bonbon(i) = 0 Then

                        '1面
                        If m_Back_No = 1 Then
                            Dim myGraphics As System.Drawing.Graphics
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                            myMatrix.RotateAt(CInt(-90 + (ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dr(i) * 180 / Math.PI)), New Point(ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_x(i) + 5, ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_y(i) + 5))
                            myGraphics = Drawing.Graphics.FromImage(CanvasWork)
                            myGraphics.Transform = myMatrix
                            myGraphics.DrawImage(PicBsf0_0_Val01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_x(i) - 15, ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_y(i) - 17), New Size(40, 44)), New Rectangle(New Point(0, 0), New Size(40, 44)), GraphicsUnit.Pixel)

                            If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_stf(i) = 1 Then
                                myGraphics.DrawImage(PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_x(i) - 13, ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_y(i) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_stf(i) = 0
                            End If
                            myGraphics.Dispose()
                            myMatrix.Dispose()
                        End If
                    End If


                End If
            Next


        End If


        '4面
        If m_Back_No = 4 Then


            For i As Integer = 0 To 119

                If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_active(i) = 1 Then
                    If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_bonbon(i) = 0 Then

                        '4面
                        If m_Back_No = 4 Then
                            Dim myGraphics As System.Drawing.Graphics
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                            myMatrix.RotateAt(CInt(-90 + (ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dr(i) * 180 / Math.PI)), New Point(ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_x(i) + 5, ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_y(i) + 5))
                            myGraphics = Drawing.Graphics.FromImage(CanvasWork)
                            myGraphics.Transform = myMatrix
                            myGraphics.DrawImage(PicBsf3_4_Val04.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_x(i) - 5, ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_y(i) - 16), New Size(20, 42)), New Rectangle(New Point(0, 0), New Size(20, 42)), GraphicsUnit.Pixel)

                            If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_stf(i) = 1 Then
                                myGraphics.DrawImage(PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_x(i) - 13, ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_y(i) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_stf(i) = 0
                            End If
                            myGraphics.Dispose()
                            myMatrix.Dispose()
                        End If
                    End If


                End If
            Next


        End If


    End Sub

    ''' <summary>
    ''' Group with 36 slots on stages 1 and 4; unlike the methods around it, it never reads or
    ''' resets stf, so this group gets no overlay from this method.
    ''' </summary>
    Public Sub DrawTeki1_1_Toujyou_56_St1_V36_Val0_0_0(ByVal CanvasWork As Bitmap)


        'ステージ１（1面）
        If m_Back_No = 1 Then


            For i As Integer = 0 To 35

                If ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_active(i) = 1 Then
                    If ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_bonbon(i) = 0 Then

                        'ステージ１（1面）
                        If m_Back_No = 1 Then
                            Dim myGraphics As System.Drawing.Graphics
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                            myMatrix.RotateAt(CInt(-90 + (ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_dr(i) * 180 / Math.PI)), New Point(ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_x(i) + 5, ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_y(i) + 5))
                            myGraphics = Drawing.Graphics.FromImage(CanvasWork)
                            myGraphics.Transform = myMatrix
                            ' 36 x 50 at (x - 13, y - 20): centre (x - 13 + 18, y - 20 + 25) = (x
                            ' + 5, y + 5).
                            myGraphics.DrawImage(PicBsf0_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_x(i) - 13, ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_y(i) - 20), New Size(36, 50)), New Rectangle(New Point(0, 0), New Size(36, 50)), GraphicsUnit.Pixel)
                            myGraphics.Dispose()
                            myMatrix.Dispose()

                        End If
                    End If


                End If
            Next


        End If


        '4面
        If m_Back_No = 4 Then


            ' Stage-4 pass over the same 36 slots, with a taller, narrower image.
            For i As Integer = 0 To 35

                If ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_active(i) = 1 Then
                    If ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_bonbon(i) = 0 Then

                        '4面
                        If m_Back_No = 4 Then
                            Dim myGraphics As System.Drawing.Graphics
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                            myMatrix.RotateAt(CInt(-90 + (ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_dr(i) * 180 / Math.PI)), New Point(ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_x(i) + 5, ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_y(i) + 5))
                            myGraphics = Drawing.Graphics.FromImage(CanvasWork)
                            myGraphics.Transform = myMatrix
                            ' 18 x 54 at (x - 4, y - 22): centre (x - 4 + 9, y - 22 + 27) = (x +
                            ' 5, y + 5).
                            myGraphics.DrawImage(PicBsf3_0_Val03.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_x(i) - 4, ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_y(i) - 22), New Size(18, 54)), New Rectangle(New Point(0, 0), New Size(18, 54)), GraphicsUnit.Pixel)
                            myGraphics.Dispose()
                            myMatrix.Dispose()

                        End If
                    End If


                End If
            Next


        End If


    End Sub

    ''' <summary>
    ''' Same as the method above for a second 36-slot array set, also with no stf overlay.
    ''' </summary>
    Public Sub DrawTeki1_1_Toujyou_56_St1_V36_Val0_0_1(ByVal CanvasWork As Bitmap)


        'ステージ１（1面）
        If m_Back_No = 1 Then


            For i As Integer = 0 To 35

                If ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_active(i) = 1 Then
                    If ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_bonbon(i) = 0 Then

                        'ステージ１（1面）
                        If m_Back_No = 1 Then
                            Dim myGraphics As System.Drawing.Graphics
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                            myMatrix.RotateAt(CInt(-90 + (ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_dr(i) * 180 / Math.PI)), New Point(ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_x(i) + 5, ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_y(i) + 5))
                            myGraphics = Drawing.Graphics.FromImage(CanvasWork)
                            myGraphics.Transform = myMatrix
                            myGraphics.DrawImage(PicBsf0_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_x(i) - 13, ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_y(i) - 20), New Size(36, 50)), New Rectangle(New Point(0, 0), New Size(36, 50)), GraphicsUnit.Pixel)
                            myGraphics.Dispose()
                            myMatrix.Dispose()

                        End If
                    End If


                End If
            Next


        End If


        '4面
        If m_Back_No = 4 Then


            For i As Integer = 0 To 35

                If ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_active(i) = 1 Then
                    If ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_bonbon(i) = 0 Then

                        '4面
                        If m_Back_No = 4 Then
                            Dim myGraphics As System.Drawing.Graphics
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                            myMatrix.RotateAt(CInt(-90 + (ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_dr(i) * 180 / Math.PI)), New Point(ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_x(i) + 5, ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_y(i) + 5))
                            myGraphics = Drawing.Graphics.FromImage(CanvasWork)
                            myGraphics.Transform = myMatrix
                            myGraphics.DrawImage(PicBsf3_0_Val03.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_x(i) - 4, ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_y(i) - 22), New Size(18, 54)), New Rectangle(New Point(0, 0), New Size(18, 54)), GraphicsUnit.Pixel)
                            myGraphics.Dispose()
                            myMatrix.Dispose()

                        End If
                    End If


                End If
            Next


        End If


    End Sub

    ''' <summary>
    ''' Stage-2 group with 70 slots that draws a 22 x 42 sprite and the shared 36 x 38 overlay; on
    ''' any other stage nothing is drawn and stf is left as it is.
    ''' </summary>
    Public Sub DrawTeki1_1_Toujyou_56_St2_V7_Val0_0_0(ByVal CanvasWork As Bitmap)

        '2面
        If m_Back_No = 2 Then


            For i As Integer = 0 To 69

                If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_active(i) = 1 Then
                    If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_bonbon(i) = 0 Then

                        '2面
                        If m_Back_No = 2 Then
                            Dim myGraphics As System.Drawing.Graphics
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                            myMatrix.RotateAt(CInt(-90 + (ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dr(i) * 180 / Math.PI)), New Point(ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_x(i) + 5, ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_y(i) + 5))
                            myGraphics = Drawing.Graphics.FromImage(CanvasWork)
                            myGraphics.Transform = myMatrix
                            ' 22 x 42 at (x - 6, y - 16): centre (x - 6 + 11, y - 16 + 21) = (x +
                            ' 5, y + 5).
                            myGraphics.DrawImage(PicBsf1_5_Val01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_x(i) - 6, ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_y(i) - 16), New Size(22, 42)), New Rectangle(New Point(0, 0), New Size(22, 42)), GraphicsUnit.Pixel)
                            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_stf(i) = 1 Then
                                myGraphics.DrawImage(PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_x(i) - 13, ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_y(i) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                                ' Reset after drawing, as in the other groups, so the overlay
                                ' shows for one draw only.
                                ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_stf(i) = 0
                            End If
                            myGraphics.Dispose()
                            myMatrix.Dispose()
                        End If
                    End If


                End If
            Next

        End If


    End Sub

End Class
