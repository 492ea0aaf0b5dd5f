Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    '****************************************************************

    '****************************************************************


    ''' <summary>
    ''' Draws the active V3_Val0_0_1 enemies for stage 4 or 5 onto CanvasWork. For any other
    ''' m_Back_No nothing is drawn and no flash flag changes.
    ''' </summary>
    Public Sub DrawTeki1_1_V3_Val0_0_1(ByVal CanvasWork As Bitmap)

        ' Stage 4 draws two row groups with different sprites. Rows 41 to 45 use
        ' PicSt4_Ktf3_2_Val02, and rows 46 to 48 use PicSt4_Ktf4_2_Val01.
        If (m_Back_No = 4) Then

            ' Rows run in increasing i and slots in increasing j, and every DrawImage paints over
            ' what is already in CanvasWork. Later enemies therefore cover earlier ones where they
            ' overlap. Each enemy's flash is drawn before the next enemy's sprite, so a later
            ' sprite can also hide an earlier enemy's flash. Because the rows reach 48 in stage 4,
            ' the first dimension of every V3_Val0_0_1 array must be at least 49.
            For i As Integer = 41 To 45 'sec5_panel
                ' Slots 0 to 29, so the second dimension must be at least 30.
                For j As Integer = 0 To 29
                    ' Both tests must hold exactly: active must be 1 and bonbon must be 0. Any
                    ' other value in either array skips the slot entirely, and its stf flag is
                    ' then neither drawn nor cleared. A flash requested for a skipped slot stays
                    ' pending and appears the next time the slot passes this test.
                    If (ch_Teki1_1_V3_Val0_0_1_active(i, j) = 1 AndAlso ch_Teki1_1_V3_Val0_0_1_bonbon(i, j) = 0) Then

                        If (m_Back_No = 4) Then
                            ' A new Matrix starts as the identity. The rotation built on it
                            ' therefore covers this enemy alone.
                            Dim mtx As Drawing2D.Matrix = New Drawing2D.Matrix
                            ' The angle is the heading in degrees minus 90, rounded by CInt. For
                            ' example, dr = PI/2 gives 0 (unrotated), dr = 0 gives -90, and dr =
                            ' 0.01 gives -89.43, which rounds to -89. The pivot (x + 5, y + 5) is
                            ' the centre of every sprite rectangle below, so the sprite turns in
                            ' place.
                            mtx.RotateAt(CInt(-90 + (ch_Teki1_1_V3_Val0_0_1_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_V3_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V3_Val0_0_1_y(i, j) + 5))
                            ' A new Graphics is made for each enemy, and assigning Transform
                            ' replaces the matrix rather than multiplying it. One enemy's rotation
                            ' therefore never carries into the next.
                            Dim GrDC As Graphics = Graphics.FromImage(CanvasWork)
                            ' Everything drawn through GrDC until it is disposed, including the
                            ' flash, uses this rotation. Only the untransformed rectangles below
                            ' have to be written in the sprite's own unrotated frame.
                            GrDC.Transform = mtx

                            ' A 16x50 box at (x - 3, y - 20) has its centre at (x + 5, y + 5), the
                            ' rotation pivot. Source and destination are the same size, so the
                            ' image is copied 1:1 without scaling.
                            GrDC.DrawImage(PicSt4_Ktf3_2_Val02.Image _
                                           , New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_1_x(i, j) - 3, ch_Teki1_1_V3_Val0_0_1_y(i, j) - 20) _
                                                           , New Size(16, 50)) _
                                           , New Rectangle(New Point(0, 0) _
                                                           , New Size(16, 50)) _
                                           , GraphicsUnit.Pixel)

                            ' The flash is drawn after the sprite so it lies on top, and it uses
                            ' the same rotated Graphics so it follows the heading.
                            If (ch_Teki1_1_V3_Val0_0_1_stf(i, j) = 1) Then
                                ' An 18x18 box at (x - 4, y - 28) is centred on x + 5, with its
                                ' bottom edge at y - 10, so it sits on the sprite's axis in front
                                ' of the pivot.
                                GrDC.DrawImage(PicVal3_1_0_stf1_0.Image _
                                               , New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_1_x(i, j) - 4, ch_Teki1_1_V3_Val0_0_1_y(i, j) - 10 - 18) _
                                                               , New Size(18, 18)) _
                                               , New Rectangle(New Point(0, 0) _
                                               , New Size(18, 18)) _
                                               , GraphicsUnit.Pixel)
                                ' Clearing the flag here limits the flash to this frame. It shows
                                ' again only if the flag is set to 1 once more.
                                ch_Teki1_1_V3_Val0_0_1_stf(i, j) = 0
                            End If
                            ' Both objects are created on every pass and hold GDI+ resources, so
                            ' they are released at the end of the same pass. One frame can reach
                            ' up to 150 sprites in rows 41 to 45 alone (5 rows times 30 slots).
                            GrDC.Dispose()
                            mtx.Dispose()
                        End If

                    End If
                Next
            Next

            ' This group runs after rows 41 to 45 in the same call. Its enemies are painted above
            ' those of the first group wherever they overlap.
            For i As Integer = 46 To 48 'sec4_panel
                For j As Integer = 0 To 29
                    If (ch_Teki1_1_V3_Val0_0_1_active(i, j) = 1 AndAlso ch_Teki1_1_V3_Val0_0_1_bonbon(i, j) = 0) Then

                        If (m_Back_No = 4) Then
                            Dim mtx As Drawing2D.Matrix = New Drawing2D.Matrix
                            ' Further examples of the angle: dr = PI gives 90, and dr = 3 * PI / 2
                            ' gives 180, which turns the sprite upside down about the pivot. CInt
                            ' rounds halves to the even integer, so an intermediate -89.5 becomes
                            ' -90 and -88.5 becomes -88.
                            mtx.RotateAt(CInt(-90 + (ch_Teki1_1_V3_Val0_0_1_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_V3_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V3_Val0_0_1_y(i, j) + 5))
                            Dim GrDC As Graphics = Graphics.FromImage(CanvasWork)
                            ' This sprite is 2 pixels wider and 6 pixels taller than the one for
                            ' rows 41 to 45. Its box therefore moves 1 pixel left and 3 pixels up
                            ' (x - 4, y - 23) so that its centre stays on the pivot.
                            GrDC.Transform = mtx

                            ' An 18x56 box at (x - 4, y - 23) is also centred on (x + 5, y + 5).
                            GrDC.DrawImage(PicSt4_Ktf4_2_Val01.Image _
                                           , New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_1_x(i, j) - 4, ch_Teki1_1_V3_Val0_0_1_y(i, j) - 23) _
                                                           , New Size(18, 56)) _
                                           , New Rectangle(New Point(0, 0) _
                                                           , New Size(18, 56)) _
                                           , GraphicsUnit.Pixel)

                            ' The flash box is the same as for rows 41 to 45, but this sprite's
                            ' top edge is at y - 23 instead of y - 20. The flash (y - 28 to y -
                            ' 10) therefore overlaps the top 13 pixels of the sprite here, against
                            ' 10 pixels there.
                            If (ch_Teki1_1_V3_Val0_0_1_stf(i, j) = 1) Then
                                GrDC.DrawImage(PicVal3_1_0_stf1_0.Image _
                                               , New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_1_x(i, j) - 4, ch_Teki1_1_V3_Val0_0_1_y(i, j) - 10 - 18) _
                                                               , New Size(18, 18)) _
                                               , New Rectangle(New Point(0, 0) _
                                               , New Size(18, 18)) _
                                               , GraphicsUnit.Pixel)
                                ' The flag is cleared only after its flash has been drawn. A slot
                                ' whose flag is set but which is not drawn this frame keeps it.
                                ch_Teki1_1_V3_Val0_0_1_stf(i, j) = 0
                            End If
                            ' The Graphics is disposed before the matrix it was given. Neither
                            ' object is used again after this pass.
                            GrDC.Dispose()
                            mtx.Dispose()
                        End If

                    End If
                Next
            Next

        End If


        ' Stage 5 uses rows 23 to 25 only.
        If (m_Back_No = 5) Then
            ' Stage 5 reads the same V3_Val0_0_1 arrays as stage 4, but only rows 23 to 25, so
            ' rows 41 to 48 are ignored here. The method never changes m_Back_No, so at most one
            ' of the two stage blocks runs in a call.
            For i As Integer = 23 To 25
                For j As Integer = 0 To 29
                    If (ch_Teki1_1_V3_Val0_0_1_active(i, j) = 1 AndAlso ch_Teki1_1_V3_Val0_0_1_bonbon(i, j) = 0) Then

                        If (m_Back_No = 5) Then
                            Dim mtx As Drawing2D.Matrix = New Drawing2D.Matrix
                            ' The rotation and pivot follow the same rule as stage 4: dr = PI / 2
                            ' leaves the sprite as stored, with its front toward smaller y.
                            mtx.RotateAt(CInt(-90 + (ch_Teki1_1_V3_Val0_0_1_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_V3_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V3_Val0_0_1_y(i, j) + 5))
                            Dim GrDC As Graphics = Graphics.FromImage(CanvasWork)
                            GrDC.Transform = mtx

                            ' A 24x60 box at (x - 7, y - 25) is centred on (x + 5, y + 5).
                            GrDC.DrawImage(PicSt5_S_Ktf3_0_1_Val1_0.Image _
                                              , New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_1_x(i, j) - 7, ch_Teki1_1_V3_Val0_0_1_y(i, j) - 25) _
                                                              , New Size(24, 60)) _
                                              , New Rectangle(New Point(0, 0) _
                                                              , New Size(24, 60)) _
                                              , GraphicsUnit.Pixel)


                            ' The stage 5 sprite is the largest of the three V3 sprites, with its
                            ' top at y - 25. The 18x18 flash (y - 28 to y - 10) sits inside the
                            ' sprite's width (18 against 24) and overlaps its top 15 pixels.
                            If (ch_Teki1_1_V3_Val0_0_1_stf(i, j) = 1) Then
                                GrDC.DrawImage(PicVal3_1_0_stf1_0.Image _
                                               , New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_1_x(i, j) - 4, ch_Teki1_1_V3_Val0_0_1_y(i, j) - 10 - 18) _
                                                               , New Size(18, 18)) _
                                               , New Rectangle(New Point(0, 0) _
                                               , New Size(18, 18)) _
                                               , GraphicsUnit.Pixel)
                                ' As in stage 4, the flag is reset only for enemies drawn in this
                                ' pass. Flags in rows outside 23 to 25 are left as they are during
                                ' stage 5.
                                ch_Teki1_1_V3_Val0_0_1_stf(i, j) = 0
                            End If
                            ' Released on every pass, as in the stage 4 loops.
                            GrDC.Dispose()
                            mtx.Dispose()
                        End If

                    End If
                Next
            Next
        End If

    End Sub

    ''' <summary>
    ''' Same rules as DrawTeki1_1_V3_Val0_0_1, applied to the V3_Val0_0_2 arrays with the same row
    ''' ranges, sprites and flash.
    ''' </summary>
    Public Sub DrawTeki1_1_V3_Val0_0_2(ByVal CanvasWork As Bitmap)

        ' Every array read and cleared here ends in _2, so the stf flags of V3_Val0_0_1 are never
        ' touched by this method. When both methods draw in the same frame, the enemies of
        ' whichever is called second appear above those of the first.
        If (m_Back_No = 4) Then

            ' The same row bounds apply, so the first dimension of every V3_Val0_0_2 array must be
            ' at least 49 and the second at least 30.
            For i As Integer = 41 To 45 'sec5_panel
                For j As Integer = 0 To 29
                    ' As in the _1 method, a slot with active other than 1 or bonbon other than 0
                    ' is skipped, and its stf flag waits until the slot is drawn.
                    If (ch_Teki1_1_V3_Val0_0_2_active(i, j) = 1 AndAlso ch_Teki1_1_V3_Val0_0_2_bonbon(i, j) = 0) Then

                        If (m_Back_No = 4) Then
                            Dim mtx As Drawing2D.Matrix = New Drawing2D.Matrix
                            ' The angle is -90 plus dr in degrees, rounded by CInt, and the pivot
                            ' is (x + 5, y + 5). For example, dr = PI / 2 draws the sprite
                            ' unrotated.
                            mtx.RotateAt(CInt(-90 + (ch_Teki1_1_V3_Val0_0_2_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_V3_Val0_0_2_x(i, j) + 5, ch_Teki1_1_V3_Val0_0_2_y(i, j) + 5))
                            Dim GrDC As Graphics = Graphics.FromImage(CanvasWork)
                            GrDC.Transform = mtx

                            ' This is the same 16x50 image at the same offset as rows 41 to 45 of
                            ' the _1 method, so both kinds look identical on screen.
                            GrDC.DrawImage(PicSt4_Ktf3_2_Val02.Image _
                                           , New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_2_x(i, j) - 3, ch_Teki1_1_V3_Val0_0_2_y(i, j) - 20) _
                                                           , New Size(16, 50)) _
                                           , New Rectangle(New Point(0, 0) _
                                                           , New Size(16, 50)) _
                                           , GraphicsUnit.Pixel)

                            ' The flash covers the top 10 pixels of this sprite (flash y - 28 to y
                            ' - 10 against sprite top y - 20).
                            If (ch_Teki1_1_V3_Val0_0_2_stf(i, j) = 1) Then
                                GrDC.DrawImage(PicVal3_1_0_stf1_0.Image _
                                               , New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_2_x(i, j) - 4, ch_Teki1_1_V3_Val0_0_2_y(i, j) - 10 - 18) _
                                                               , New Size(18, 18)) _
                                               , New Rectangle(New Point(0, 0) _
                                               , New Size(18, 18)) _
                                               , GraphicsUnit.Pixel)
                                ' Clearing happens in the _2 flag array only. A pending flash in
                                ' the _1 arrays still appears in its own method.
                                ch_Teki1_1_V3_Val0_0_2_stf(i, j) = 0
                            End If
                            GrDC.Dispose()
                            mtx.Dispose()
                        End If

                    End If
                Next
            Next

            ' Drawn after rows 41 to 45, so these enemies are painted above the first group.
            For i As Integer = 46 To 48 'sec4_panel
                For j As Integer = 0 To 29
                    If (ch_Teki1_1_V3_Val0_0_2_active(i, j) = 1 AndAlso ch_Teki1_1_V3_Val0_0_2_bonbon(i, j) = 0) Then

                        If (m_Back_No = 4) Then
                            Dim mtx As Drawing2D.Matrix = New Drawing2D.Matrix
                            mtx.RotateAt(CInt(-90 + (ch_Teki1_1_V3_Val0_0_2_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_V3_Val0_0_2_x(i, j) + 5, ch_Teki1_1_V3_Val0_0_2_y(i, j) + 5))
                            Dim GrDC As Graphics = Graphics.FromImage(CanvasWork)
                            GrDC.Transform = mtx

                            ' The same 18x56 image and box as rows 46 to 48 of the _1 method, with
                            ' its centre at (x + 5, y + 5).
                            GrDC.DrawImage(PicSt4_Ktf4_2_Val01.Image _
                                           , New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_2_x(i, j) - 4, ch_Teki1_1_V3_Val0_0_2_y(i, j) - 23) _
                                                           , New Size(18, 56)) _
                                           , New Rectangle(New Point(0, 0) _
                                                           , New Size(18, 56)) _
                                           , GraphicsUnit.Pixel)

                            ' The flash overlaps the top 13 pixels of this taller sprite.
                            If (ch_Teki1_1_V3_Val0_0_2_stf(i, j) = 1) Then
                                GrDC.DrawImage(PicVal3_1_0_stf1_0.Image _
                                               , New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_2_x(i, j) - 4, ch_Teki1_1_V3_Val0_0_2_y(i, j) - 10 - 18) _
                                                               , New Size(18, 18)) _
                                               , New Rectangle(New Point(0, 0) _
                                               , New Size(18, 18)) _
                                               , GraphicsUnit.Pixel)
                                ' Once reset, the flash shows again only after some other code
                                ' sets this flag to 1.
                                ch_Teki1_1_V3_Val0_0_2_stf(i, j) = 0
                            End If
                            GrDC.Dispose()
                            mtx.Dispose()
                        End If

                    End If
                Next
            Next

        End If


        ' Stage 5 draws only rows 23 to 25 of the _2 arrays. Stage 4 and stage 5 never both run in
        ' one call.
        If (m_Back_No = 5) Then
            For i As Integer = 23 To 25
                For j As Integer = 0 To 29
                    If (ch_Teki1_1_V3_Val0_0_2_active(i, j) = 1 AndAlso ch_Teki1_1_V3_Val0_0_2_bonbon(i, j) = 0) Then

                        If (m_Back_No = 5) Then
                            Dim mtx As Drawing2D.Matrix = New Drawing2D.Matrix
                            mtx.RotateAt(CInt(-90 + (ch_Teki1_1_V3_Val0_0_2_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_V3_Val0_0_2_x(i, j) + 5, ch_Teki1_1_V3_Val0_0_2_y(i, j) + 5))
                            Dim GrDC As Graphics = Graphics.FromImage(CanvasWork)
                            GrDC.Transform = mtx

                            ' The 24x60 box at (x - 7, y - 25) is centred on the pivot, as in the
                            ' _1 method.
                            GrDC.DrawImage(PicSt5_S_Ktf3_0_1_Val1_0.Image _
                                              , New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_2_x(i, j) - 7, ch_Teki1_1_V3_Val0_0_2_y(i, j) - 25) _
                                                              , New Size(24, 60)) _
                                              , New Rectangle(New Point(0, 0) _
                                                              , New Size(24, 60)) _
                                              , GraphicsUnit.Pixel)


                            ' The flash overlaps the top 15 pixels of the 24x60 sprite and is 3
                            ' pixels narrower on each side.
                            If (ch_Teki1_1_V3_Val0_0_2_stf(i, j) = 1) Then
                                GrDC.DrawImage(PicVal3_1_0_stf1_0.Image _
                                               , New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_2_x(i, j) - 4, ch_Teki1_1_V3_Val0_0_2_y(i, j) - 10 - 18) _
                                                               , New Size(18, 18)) _
                                               , New Rectangle(New Point(0, 0) _
                                               , New Size(18, 18)) _
                                               , GraphicsUnit.Pixel)
                                ' The flag is reset only for slots that passed the active and
                                ' bonbon test in this stage's rows.
                                ch_Teki1_1_V3_Val0_0_2_stf(i, j) = 0
                            End If
                            GrDC.Dispose()
                            ' The matrix and Graphics are released at the end of each pass,
                            ' because a new pair is made for every drawn enemy.
                            mtx.Dispose()
                        End If

                    End If
                Next
            Next
        End If

    End Sub

    ''' <summary>
    ''' Draws the V4 enemies for stage 1 (every row) or stage 2 (rows 3 to 6). Slots run 0 to 39, so
    ''' the second dimension must be at least 40.
    ''' </summary>
    Public Sub DrawTeki1_1_V4_Val0_0_0(ByVal CanvasWork As Bitmap)



        ' Stage 1 walks every row from 0 through ch_Teki1_1_MAX, so the first dimension of every
        ' V4_Val0_0_0 array must be at least ch_Teki1_1_MAX + 1.
        If (m_Back_No = 1) Then
            ' The loop includes ch_Teki1_1_MAX itself, so it runs 323 rows per frame.
            For i As Integer = 0 To ch_Teki1_1_MAX

                For j As Integer = 0 To 39
                    ' A slot is drawn only when active is 1 and bonbon is 0. Its stf flag is
                    ' otherwise left untouched, so a requested flash waits until the slot is
                    ' drawn.
                    If (ch_Teki1_1_V4_Val0_0_0_active(i, j) = 1 AndAlso ch_Teki1_1_V4_Val0_0_0_bonbon(i, j) = 0) Then

                        If (m_Back_No = 100) Then
                            If ((ch_Teki1_1_V4_Val0_0_0_acnt(i, j) >= 0) And (ch_Teki1_1_V4_Val0_0_0_acnt(i, j) <= 11)) Then ch_Teki1_1_V4_Val0_0_0_acnt(i, j) += 1
                            If (ch_Teki1_1_V4_Val0_0_0_acnt(i, j) >= 11) Then ch_Teki1_1_V4_Val0_0_0_acnt(i, j) = 0
                        End If

                        ' Only this block draws for stage 1.
                        If (m_Back_No = 1) Then
                            Dim mtx As Drawing2D.Matrix = New Drawing2D.Matrix
                            ' The angle is -90 plus dr in degrees, rounded by CInt. For example,
                            ' dr = PI gives 90 and dr = PI / 2 gives 0. The pivot (x + 5, y + 5)
                            ' is the centre of both stage 1 and stage 2 sprite boxes.
                            mtx.RotateAt(CInt(-90 + (ch_Teki1_1_V4_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_V4_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V4_Val0_0_0_y(i, j) + 5))

                            Dim GrDC As Graphics = Graphics.FromImage(CanvasWork)
                            ' Both the sprite and the flash below are drawn in this rotated frame,
                            ' so the flash keeps its place in front of the sprite at any heading.
                            GrDC.Transform = mtx

                            ' A 6x30 box at (x + 2, y - 10) is centred on (x + 5, y + 5).
                            GrDC.DrawImage(PicVal3_1_0.Image _
                                           , New Rectangle(New Point(ch_Teki1_1_V4_Val0_0_0_x(i, j) + 2, ch_Teki1_1_V4_Val0_0_0_y(i, j) - 10) _
                                                           , New Size(6, 30)) _
                                           , New Rectangle(New Point(0, 0) _
                                                           , New Size(6, 30)) _
                                           , GraphicsUnit.Pixel)

                            ' The flash box spans y - 28 to y - 10, and the 6x30 sprite starts at
                            ' y - 10. The flash therefore touches the sprite's front end without
                            ' overlapping it. At 18 pixels wide (x - 4 to x + 14) it reaches 6
                            ' pixels past each side of the sprite (x + 2 to x + 8).
                            If (ch_Teki1_1_V4_Val0_0_0_stf(i, j) = 1) Then
                                ' Stage 1 shares the 18x18 flash image with the V3 kinds.
                                GrDC.DrawImage(PicVal3_1_0_stf1_0.Image _
                                                   , New Rectangle(New Point(ch_Teki1_1_V4_Val0_0_0_x(i, j) - 4, ch_Teki1_1_V4_Val0_0_0_y(i, j) - 10 - 18) _
                                                                   , New Size(18, 18)) _
                                                   , New Rectangle(New Point(0, 0) _
                                                   , New Size(18, 18)) _
                                                   , GraphicsUnit.Pixel)
                                ' The flag is cleared in the same pass in which the flash is
                                ' drawn, so one set flag yields one frame of flash.
                                ch_Teki1_1_V4_Val0_0_0_stf(i, j) = 0

                            End If
                            ' The Graphics and matrix created for this enemy are released before
                            ' the next slot is handled.
                            GrDC.Dispose()
                            mtx.Dispose()

                        End If

                    End If
                Next
            Next
        End If

        ' Stage 2 draws rows 3 to 6 only. Stages 1 and 2 share the V4 arrays, but each stage uses
        ' its own sprite, flash and box offsets. The method never changes m_Back_No, so only one
        ' of the two blocks runs in a call.
        If (m_Back_No = 2) Then
            For i As Integer = 3 To 6
                For j As Integer = 0 To 39
                    If (ch_Teki1_1_V4_Val0_0_0_active(i, j) = 1 AndAlso ch_Teki1_1_V4_Val0_0_0_bonbon(i, j) = 0) Then

                        If (m_Back_No = 2) Then
                            Dim mtx As Drawing2D.Matrix = New Drawing2D.Matrix
                            ' The same rotation rule as stage 1 is used. Because (x + 5, y + 5) is
                            ' also the centre of the 24x32 box, the wider stage 2 sprite turns in
                            ' place.
                            mtx.RotateAt(CInt(-90 + (ch_Teki1_1_V4_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_V4_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V4_Val0_0_0_y(i, j) + 5))
                            Dim GrDC As Graphics = Graphics.FromImage(CanvasWork)
                            GrDC.Transform = mtx

                            ' A 24x32 box at (x - 7, y - 11) is centred on (x + 5, y + 5).
                            GrDC.DrawImage(PicVal3_4_0.Image _
                                       , New Rectangle(New Point(ch_Teki1_1_V4_Val0_0_0_x(i, j) - 7, ch_Teki1_1_V4_Val0_0_0_y(i, j) - 11) _
                                                       , New Size(24, 32)) _
                                       , New Rectangle(New Point(0, 0) _
                                                       , New Size(24, 32)) _
                                       , GraphicsUnit.Pixel)

                            If (ch_Teki1_1_V4_Val0_0_0_stf(i, j) = 1) Then
                                ' A 20x24 box at (x - 5, y - 35) is centred on x + 5. Its bottom
                                ' edge, y - 11, meets the sprite's top edge, so the flash sits
                                ' just in front of it.
                                GrDC.DrawImage(PicVal3_4_0_stf1_0.Image _
                                               , New Rectangle(New Point(ch_Teki1_1_V4_Val0_0_0_x(i, j) - 5, ch_Teki1_1_V4_Val0_0_0_y(i, j) - 11 - 24) _
                                                               , New Size(20, 24)) _
                                               , New Rectangle(New Point(0, 0) _
                                               , New Size(20, 24)) _
                                               , GraphicsUnit.Pixel)
                                ' Rows 3 to 6 clear their own flags here. Flags in other rows are
                                ' left unchanged during stage 2.
                                ch_Teki1_1_V4_Val0_0_0_stf(i, j) = 0
                            End If
                            GrDC.Dispose()
                            ' Released on every pass, as in stage 1.
                            mtx.Dispose()
                        End If

                    End If
                Next
            Next
        End If

    End Sub

    ''' <summary>
    ''' Draws the V5 enemies for stage 1 (rows 28 to 30), stage 3 (rows 0 to 6) or stage 4 (rows 22
    ''' to 25), each with its own sprite. Slots run 0 to 49, so the second dimension must be at
    ''' least 50.
    ''' </summary>
    Public Sub DrawTeki1_1_V5_Val0_0_0(ByVal CanvasWork As Bitmap)

        ' The three stage blocks of this method use disjoint row ranges (28 to 30, 0 to 6, and 22
        ' to 25) and their own sprites. Only the block matching m_Back_No runs, and any other
        ' m_Back_No draws nothing and clears no flags. The first dimension of the V5 arrays must
        ' be at least 31 for stage 1.
        If (m_Back_No = 1) Then
            For i As Integer = 28 To 30
                For j As Integer = 0 To 49
                    If (ch_Teki1_1_V5_Val0_0_0_active(i, j) = 1 AndAlso ch_Teki1_1_V5_Val0_0_0_bonbon(i, j) = 0) Then

                        If (m_Back_No = 1) Then
                            Dim mtx As Drawing2D.Matrix = New Drawing2D.Matrix
                            ' The rotation is -90 plus dr in degrees, rounded by CInt, about (x +
                            ' 5, y + 5). Every V5 sprite box below is centred on that point.
                            mtx.RotateAt(CInt(-90 + (ch_Teki1_1_V5_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_V5_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V5_Val0_0_0_y(i, j) + 5))
                            Dim GrDC As Graphics = Graphics.FromImage(CanvasWork)
                            GrDC.Transform = mtx

                            ' A 22x40 box at (x - 6, y - 15) is centred on (x + 5, y + 5).
                            GrDC.DrawImage(PicKtk0_1_Val01.Image _
                                              , New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_0_x(i, j) - 6, ch_Teki1_1_V5_Val0_0_0_y(i, j) - 15) _
                                                             , New Size(22, 40)) _
                                              , New Rectangle(New Point(0, 0) _
                                                             , New Size(22, 40)) _
                                              , GraphicsUnit.Pixel)


                            If (ch_Teki1_1_V5_Val0_0_0_stf(i, j) = 1) Then
                                ' All three V5 stages use this 36x38 flash at (x - 13, y - 42). It
                                ' is centred on x + 5 with its bottom edge at y - 4, so it
                                ' overlaps the front part of the sprite.
                                GrDC.DrawImage(PicTeki1_0_13_Val01_stf01.Image _
                                                   , New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_0_x(i, j) - 13, ch_Teki1_1_V5_Val0_0_0_y(i, j) - 14 - 28) _
                                                   , New Size(36, 38)) _
                                                   , New Rectangle(New Point(0, 0) _
                                                   , New Size(36, 38)) _
                                                   , GraphicsUnit.Pixel)
                                ' Clearing the flag limits the flash to the frame in which it is
                                ' drawn.
                                ch_Teki1_1_V5_Val0_0_0_stf(i, j) = 0
                            End If
                            GrDC.Dispose()
                            ' A new matrix and Graphics are made for each drawn enemy and released
                            ' here.
                            mtx.Dispose()
                        End If

                    End If
                Next
            Next
        End If

        ' Stage 3 uses rows 0 to 6 of the same V5 arrays, with a 30x48 sprite.
        If (m_Back_No = 3) Then
            For i As Integer = 0 To 6
                For j As Integer = 0 To 49
                    If (ch_Teki1_1_V5_Val0_0_0_active(i, j) = 1 AndAlso ch_Teki1_1_V5_Val0_0_0_bonbon(i, j) = 0) Then

                        If (m_Back_No = 3) Then

                            Dim mtx As Drawing2D.Matrix = New Drawing2D.Matrix
                            ' The same rotation and pivot as stage 1, so the 30x48 box (x - 10 to
                            ' x + 20, y - 19 to y + 29) turns about its own centre.
                            mtx.RotateAt(CInt(-90 + (ch_Teki1_1_V5_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_V5_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V5_Val0_0_0_y(i, j) + 5))
                            Dim GrDC As Graphics = Graphics.FromImage(CanvasWork)
                            GrDC.Transform = mtx

                            ' A 30x48 box at (x - 10, y - 19) is centred on (x + 5, y + 5).
                            GrDC.DrawImage(PicTeki1_0_13_Val01.Image _
                                           , New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_0_x(i, j) - 10, ch_Teki1_1_V5_Val0_0_0_y(i, j) - 19) _
                                                           , New Size(30, 48)) _
                                           , New Rectangle(New Point(0, 0) _
                                                           , New Size(30, 48)) _
                                           , GraphicsUnit.Pixel)

                            ' The 36x38 flash (y - 42 to y - 4) overlaps the top 15 pixels of this
                            ' sprite and reaches 3 pixels past each side of the 30-pixel width.
                            If (ch_Teki1_1_V5_Val0_0_0_stf(i, j) = 1) Then
                                GrDC.DrawImage(PicTeki1_0_13_Val01_stf01.Image _
                                                   , New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_0_x(i, j) - 13, ch_Teki1_1_V5_Val0_0_0_y(i, j) - 14 - 28) _
                                                               , New Size(36, 38)) _
                                                   , New Rectangle(New Point(0, 0) _
                                                   , New Size(36, 38)) _
                                                   , GraphicsUnit.Pixel)
                                ' The reset affects rows 0 to 6 only. Flags in rows 22 to 30 stay
                                ' as they are during stage 3.
                                ch_Teki1_1_V5_Val0_0_0_stf(i, j) = 0
                            End If
                            GrDC.Dispose()
                            mtx.Dispose()
                        End If

                    End If
                Next
            Next
        End If

        ' Stage 4 uses rows 22 to 25 with a square 36x36 sprite.
        If (m_Back_No = 4) Then
            For i As Integer = 22 To 25
                For j As Integer = 0 To 49
                    If (ch_Teki1_1_V5_Val0_0_0_active(i, j) = 1 AndAlso ch_Teki1_1_V5_Val0_0_0_bonbon(i, j) = 0) Then

                        If (m_Back_No = 4) Then
                            Dim mtx As Drawing2D.Matrix = New Drawing2D.Matrix
                            ' The pivot (x + 5, y + 5) is the centre of the 36x36 box (x - 13 to x
                            ' + 23), so the square sprite rotates in place.
                            mtx.RotateAt(CInt(-90 + (ch_Teki1_1_V5_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_V5_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V5_Val0_0_0_y(i, j) + 5))

                            Dim GrDC As Graphics = Graphics.FromImage(CanvasWork)
                            GrDC.Transform = mtx

                            ' A 36x36 box at (x - 13, y - 13) is centred on (x + 5, y + 5).
                            GrDC.DrawImage(PicSt4_Ktf2_0_Val01.Image _
                                           , New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_0_x(i, j) - 13, ch_Teki1_1_V5_Val0_0_0_y(i, j) - 13) _
                                                           , New Size(36, 36)) _
                                           , New Rectangle(New Point(0, 0) _
                                                           , New Size(36, 36)) _
                                           , GraphicsUnit.Pixel)


                            ' The flash and this sprite share the left edge x - 13 and the width
                            ' 36, so their sides line up. The flash top, at y - 42, is 29 pixels
                            ' above the sprite top at y - 13, and the two overlap by 9 pixels.
                            If (ch_Teki1_1_V5_Val0_0_0_stf(i, j) = 1) Then
                                GrDC.DrawImage(PicTeki1_0_13_Val01_stf01.Image _
                                                          , New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_0_x(i, j) - 13, ch_Teki1_1_V5_Val0_0_0_y(i, j) - 14 - 28) _
                                                                      , New Size(36, 38)) _
                                                          , New Rectangle(New Point(0, 0) _
                                                          , New Size(36, 38)) _
                                                          , GraphicsUnit.Pixel)
                                ' The flag is reset after drawing, as in the other V5 stages, so a
                                ' flash lasts one frame per request.
                                ch_Teki1_1_V5_Val0_0_0_stf(i, j) = 0
                            End If
                            GrDC.Dispose()
                            ' The matrix is released after the Graphics that used it, at the end
                            ' of each drawn enemy.
                            mtx.Dispose()
                        End If

                    End If
                Next
            Next
        End If

    End Sub

End Class
