Option Strict Off
Option Explicit On
Imports System.Math

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
    '(1-1)enemy
    '(1-2)enemy
	
	
	''' <summary>
	''' Draws the (1-1) enemies onto CanvasWork. Rows are chosen by m_Back_No, and each row group
	''' uses its own sprite. When m_Back_No is not 4 or 5, nothing is drawn and no flash flag is
	''' cleared.
	''' </summary>
	Public Sub DrawTeki1_1_V5_Val0_0_1(CanvasWork As Bitmap)
	    
		' Stage 4 draws rows 41 to 48 only. All other rows are ignored here, whatever their flags.
		If m_Back_No = 4 Then
            ' Every row group walks all 50 columns, 0 to 49, so each per-enemy array read here
            ' must accept a first index of at least 48 and a second of at least 49. A smaller
            ' array throws an IndexOutOfRangeException partway through the call, possibly after
            ' some enemies are already on the canvas.
            For i As Integer = 41 To 45
				For j As Integer = 0 To 49
					' Only the exact value 1 counts as active. Any other value skips the enemy
					' completely, so neither its body nor its flash is drawn and its flash flag
					' keeps its value.
					If ch_Teki1_1_V5_Val0_0_1_active(i, j) = 1 Then
						' A non-zero bonbon value hides an active enemy the same way, so an enemy
						' appears only when both flags are in their drawing state at the time of
						' this call.
						If ch_Teki1_1_V5_Val0_0_1_bonbon(i, j) = 0 Then
							If m_Back_No = 4 Then
				    
								' Each enemy needs a fresh matrix because RotateAt multiplies into
								' whatever the matrix already holds. Sharing one matrix across
								' enemies would stack every earlier rotation onto the next sprite.
								Dim affin As New System.Drawing.Drawing2D.Matrix
								' The angle is in whole degrees: the heading in radians becomes
								' degrees, then 90 is taken off, and CInt rounds to the nearest
								' degree. With a heading of PI/2 the angle is -90 + 90 = 0, so the
								' sprite is drawn unrotated; with a heading of 0 it turns by -90
								' degrees. The pivot (x + 5, y + 5) is the centre of every sprite
								' rectangle below, so each enemy spins in place.
								affin.RotateAt(CInt(-90.0# + (ch_Teki1_1_V5_Val0_0_1_dr(i, j) * 180.0# / PI)), New Point(ch_Teki1_1_V5_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V5_Val0_0_1_y(i, j) + 5))
								Dim g As System.Drawing.Graphics
								
							    ' The Graphics object paints straight into the bitmap the caller
							    ' passed, so the sprites land on CanvasWork itself and nothing is
							    ' copied back. Graphics.FromImage raises an exception for a bitmap
							    ' with an indexed pixel format, so CanvasWork must not have one.
							    g = Graphics.FromImage(CanvasWork)
								' The transform is set before any DrawImage call, which is why
								' both the body and the flash rotate. The rectangles below are
								' given unrotated, around (x, y), and the matrix turns them about
								' the pivot.
								g.Transform = affin
								' The destination is centred on the pivot: (x - 5) + 20 / 2 = x +
								' 5 and (y - 18) + 46 / 2 = y + 5. The source is the same 20 x 46
								' block at the image's top-left, so it is copied at 1:1 scale. If
								' the size or offset changes, the two must change together or the
								' sprite drifts while it rotates.
								g.DrawImage(Me.PicSt4_Ktf3_4_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_1_x(i, j) - 5, ch_Teki1_1_V5_Val0_0_1_y(i, j) - 18), New Size(20, 46)), New Rectangle(New Point(0, 0), New Size(20, 46)), GraphicsUnit.Pixel)
								
								' The flash is drawn after the body, so it covers it. A later
								' enemy in the loop can still be drawn over this flash.
								If ch_Teki1_1_V5_Val0_0_1_stf(i, j) = 1 Then
									' The 36 x 38 flash is centred at (x + 5, y - 23). The -14
									' alone would centre it on the pivot, and the extra -28 moves
									' it 28 pixels up in sprite space. g still holds the rotation,
									' so the flash stays on the same side of the enemy whatever
									' its heading.
									g.DrawImage(Me.PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_1_x(i, j) - 13, ch_Teki1_1_V5_Val0_0_1_y(i, j) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
									' The flag is cleared only when the flash is actually drawn. A
									' flag set on an enemy that is inactive, destroyed, or in a
									' row this stage skips stays set until that enemy is drawn
									' again.
									ch_Teki1_1_V5_Val0_0_1_stf(i, j) = 0
								End If
								' Disposal comes only after the flash, so the flash gets the same
								' rotation as the body. The next enemy gets its own Graphics and
								' matrix, so no transform carries over from one enemy to the next.
								g.Dispose()
								affin.Dispose()
							End If
						End If
					End If
				Next 
			Next 
			
            ' These rows are drawn after rows 41 to 45, so where they overlap they appear on top.
            For i As Integer = 46 To 48
				' Rows 46 to 48 reuse the pivot, rotation and flash of rows 41 to 45, and only the
				' body image, its size and its offsets differ. A new row group must keep its
				' rectangle centred on (x + 5, y + 5) in the same way.
				For j As Integer = 0 To 49
					If ch_Teki1_1_V5_Val0_0_1_active(i, j) = 1 Then
						If ch_Teki1_1_V5_Val0_0_1_bonbon(i, j) = 0 Then
							If m_Back_No = 4 Then
								Dim affin As New System.Drawing.Drawing2D.Matrix
								' Worked example: a heading of 1.0 radian gives 57.30 - 90 =
								' -32.70, which CInt rounds to -33, and a heading of PI gives
								' exactly 90. CInt rounds a .5 result to the even neighbour, so
								' -32.5 becomes -32.
								affin.RotateAt(CInt(-90.0# + (ch_Teki1_1_V5_Val0_0_1_dr(i, j) * 180.0# / PI)), New Point(ch_Teki1_1_V5_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V5_Val0_0_1_y(i, j) + 5))
								Dim g As System.Drawing.Graphics
								g = Graphics.FromImage(CanvasWork)
								g.Transform = affin
								' The larger 28 x 60 sprite keeps the same centre: (x - 9) + 14 =
								' x + 5 and (y - 25) + 30 = y + 5.
								g.DrawImage(Me.PicSt4_Ktf4_3_Val02.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_1_x(i, j) - 9, ch_Teki1_1_V5_Val0_0_1_y(i, j) - 25), New Size(28, 60)), New Rectangle(New Point(0, 0), New Size(28, 60)), GraphicsUnit.Pixel)
								
								' The flash rectangle is the same in every row group, but the body
								' heights differ, so the flash sits in a different place relative
								' to each body. Here the 28 x 60 body's top edge is at y - 25 and
								' the flash centre is at y - 23, only 2 pixels inside the body.
								If ch_Teki1_1_V5_Val0_0_1_stf(i, j) = 1 Then
									g.DrawImage(Me.PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_1_x(i, j) - 13, ch_Teki1_1_V5_Val0_0_1_y(i, j) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
									' Clearing the flag here makes the flash a single-draw effect.
									' A later call draws no flash for this enemy unless something
									' sets the flag back to 1 in between.
									ch_Teki1_1_V5_Val0_0_1_stf(i, j) = 0
								End If
								g.Dispose()
								affin.Dispose()
							End If
						End If
					End If
				Next 
			Next 
		End If
		
        ' Stage 5 draws rows 19 to 25 and 41 to 48. Rows 41 to 48 use stage 5 sprites here, not
        ' the stage 4 ones.
        If m_Back_No = 5 Then

            ' The stage 5 block runs after the stage 4 block in the same call. None of the shown
            ' code writes m_Back_No, so at most one of the two blocks draws anything.
            For i As Integer = 19 To 21
                For j As Integer = 0 To 49
                    ' These are the same arrays the stage 4 block reads. An enemy in rows 41 to 48
                    ' therefore keeps its position, heading and flags when m_Back_No changes, and
                    ' only its sprite switches to the other stage's image.
                    If ch_Teki1_1_V5_Val0_0_1_active(i, j) = 1 Then
                        If ch_Teki1_1_V5_Val0_0_1_bonbon(i, j) = 0 Then

                            If m_Back_No = 5 Then

                                Dim affin As New System.Drawing.Drawing2D.Matrix
                                ' The pivot is 5 pixels right of and 5 below (x, y) in every row
                                ' group, whatever the sprite size. Moving it means moving every
                                ' destination rectangle and the flash with it, or the sprites will
                                ' orbit the pivot instead of spinning in place.
                                affin.RotateAt(CInt(-90.0# + (ch_Teki1_1_V5_Val0_0_1_dr(i, j) * 180.0# / PI)), New Point(ch_Teki1_1_V5_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V5_Val0_0_1_y(i, j) + 5))
                                Dim g As System.Drawing.Graphics
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = affin
                                ' 18 x 48 placed at (x - 4, y - 19) centres on (x + 5, y + 5), the
                                ' rotation pivot.
                                g.DrawImage(Me.PicSt5_S_Ktf2_4_Val1_0.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_1_x(i, j) - 4, ch_Teki1_1_V5_Val0_0_1_y(i, j) - 19), New Size(18, 48)), New Rectangle(New Point(0, 0), New Size(18, 48)), GraphicsUnit.Pixel)

                                ' On this narrow 18 x 48 body, whose top edge is at y - 19, the
                                ' flash centre at y - 23 lies 4 pixels above the body. The
                                ' 36-pixel-wide flash spans x - 13 to x + 23 and overhangs the
                                ' body, which spans x - 4 to x + 14, by 9 pixels on each side.
                                If ch_Teki1_1_V5_Val0_0_1_stf(i, j) = 1 Then
                                    g.DrawImage(Me.PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_1_x(i, j) - 13, ch_Teki1_1_V5_Val0_0_1_y(i, j) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V5_Val0_0_1_stf(i, j) = 0
                                End If
                                g.Dispose()
                                affin.Dispose()

                            End If

                        End If
                    End If

                Next
            Next

            ' Unlike the other groups, rows 22 to 25 share one loop and pick the body image inside
            ' it. The pivot, rotation and flash are the same for all four rows.
            For i As Integer = 22 To 25
                For j As Integer = 0 To 49
                    If ch_Teki1_1_V5_Val0_0_1_active(i, j) = 1 Then
                        If ch_Teki1_1_V5_Val0_0_1_bonbon(i, j) = 0 Then


                            If m_Back_No = 5 Then

                                Dim affin As New System.Drawing.Drawing2D.Matrix
                                affin.RotateAt(CInt(-90.0# + (ch_Teki1_1_V5_Val0_0_1_dr(i, j) * 180.0# / PI)), New Point(ch_Teki1_1_V5_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V5_Val0_0_1_y(i, j) + 5))
                                Dim g As System.Drawing.Graphics
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = affin

                                ' Row 22 alone uses a shorter 22 x 42 sprite. Its y offset of -16
                                ' instead of -19 keeps its centre at y + 5.
                                If i = 22 Then
                                    ' Row 22 and rows 23 to 25 both use 22-pixel-wide images, so
                                    ' they share the x offset: (x - 6) + 11 = x + 5. Their heights
                                    ' differ by 6, so their y offsets differ by half of that, 3.
                                    g.DrawImage(Me.PicSt5_S_Ktf3_5_Val0_1.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_1_x(i, j) - 6, ch_Teki1_1_V5_Val0_0_1_y(i, j) - 16), New Size(22, 42)), New Rectangle(New Point(0, 0), New Size(22, 42)), GraphicsUnit.Pixel)
                                End If
                                ' Rows 23 to 25 share the 22 x 48 sprite. Both branches test
                                ' different rows, so exactly one sprite is drawn for each enemy in
                                ' this loop.
                                If i >= 23 And i <= 25 Then
                                    ' The loop stops at 25, so every row it visits matches one of
                                    ' the two tests. If the range were widened, a new row would
                                    ' get only its flash, or nothing at all, until a branch for it
                                    ' is added.
                                    g.DrawImage(Me.PicSt5_S_Ktf3_5_Val0_0.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_1_x(i, j) - 6, ch_Teki1_1_V5_Val0_0_1_y(i, j) - 19), New Size(22, 48)), New Rectangle(New Point(0, 0), New Size(22, 48)), GraphicsUnit.Pixel)
                                End If

                                ' The flash follows whichever body was chosen. It lands 7 pixels
                                ' above the top of the shorter row 22 body, which starts at y -
                                ' 16, and 4 pixels above the top of the rows 23 to 25 body, which
                                ' starts at y - 19.
                                If ch_Teki1_1_V5_Val0_0_1_stf(i, j) = 1 Then
                                    g.DrawImage(Me.PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_1_x(i, j) - 13, ch_Teki1_1_V5_Val0_0_1_y(i, j) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V5_Val0_0_1_stf(i, j) = 0
                                End If
                                g.Dispose()
                                affin.Dispose()

                            End If


                        End If
                    End If

                Next
            Next

            ' In stage 5 the low rows, 19 to 25, are drawn before rows 41 to 48, so where enemies
            ' overlap the higher rows appear on top. In stage 4 the low rows are not drawn at all.
            For i As Integer = 41 To 45
                For j As Integer = 0 To 49
                    If ch_Teki1_1_V5_Val0_0_1_active(i, j) = 1 Then
                        If ch_Teki1_1_V5_Val0_0_1_bonbon(i, j) = 0 Then


                            If m_Back_No = 5 Then

                                Dim affin As New System.Drawing.Drawing2D.Matrix
                                affin.RotateAt(CInt(-90.0# + (ch_Teki1_1_V5_Val0_0_1_dr(i, j) * 180.0# / PI)), New Point(ch_Teki1_1_V5_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V5_Val0_0_1_y(i, j) + 5))
                                Dim g As System.Drawing.Graphics
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = affin
                                ' Same size and offsets as rows 19 to 21, but drawn from a
                                ' different image.
                                g.DrawImage(Me.PicSt5_S_Ktf4_2_Val1_0.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_1_x(i, j) - 4, ch_Teki1_1_V5_Val0_0_1_y(i, j) - 19), New Size(18, 48)), New Rectangle(New Point(0, 0), New Size(18, 48)), GraphicsUnit.Pixel)


                                If ch_Teki1_1_V5_Val0_0_1_stf(i, j) = 1 Then
                                    g.DrawImage(Me.PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_1_x(i, j) - 13, ch_Teki1_1_V5_Val0_0_1_y(i, j) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V5_Val0_0_1_stf(i, j) = 0
                                End If
                                g.Dispose()
                                affin.Dispose()

                            End If


                        End If
                    End If
                Next
            Next

            ' The stage 5 sprite for rows 46 to 48 is 26 x 56, two pixels narrower and four pixels
            ' shorter than the stage 4 one. That is why its offsets are -8 and -23 rather than -9
            ' and -25.
            For i As Integer = 46 To 48
                For j As Integer = 0 To 49
                    If ch_Teki1_1_V5_Val0_0_1_active(i, j) = 1 Then
                        If ch_Teki1_1_V5_Val0_0_1_bonbon(i, j) = 0 Then


                            If m_Back_No = 5 Then

                                Dim affin As New System.Drawing.Drawing2D.Matrix
                                affin.RotateAt(CInt(-90.0# + (ch_Teki1_1_V5_Val0_0_1_dr(i, j) * 180.0# / PI)), New Point(ch_Teki1_1_V5_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V5_Val0_0_1_y(i, j) + 5))
                                Dim g As System.Drawing.Graphics
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = affin
                                ' 26 x 56 placed at (x - 8, y - 23) centres on (x + 5, y + 5).
                                g.DrawImage(Me.PicSt5_S_Ktf5_3_Val1_0.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_1_x(i, j) - 8, ch_Teki1_1_V5_Val0_0_1_y(i, j) - 23), New Size(26, 56)), New Rectangle(New Point(0, 0), New Size(26, 56)), GraphicsUnit.Pixel)

                                ' This body's top edge is at y - 23, so the flash's centre lies
                                ' exactly on that edge in sprite space and half the flash covers
                                ' the top of the body.
                                If ch_Teki1_1_V5_Val0_0_1_stf(i, j) = 1 Then
                                    g.DrawImage(Me.PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_1_x(i, j) - 13, ch_Teki1_1_V5_Val0_0_1_y(i, j) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V5_Val0_0_1_stf(i, j) = 0
                                End If
                                g.Dispose()
                                affin.Dispose()

                            End If

                        End If
                    End If
                Next
            Next

        End If


	End Sub
	
	''' <summary>
	''' Draws the (1-2) enemies with the same row groups, sprites, offsets and flash rules as
	''' DrawTeki1_1_V5_Val0_0_1. A change to one must be made to the other, or the two formations
	''' will look different.
	''' </summary>
	Public Sub DrawTeki1_1_V5_Val0_0_2(CanvasWork As Bitmap)
	    
        ' This method reads and clears only the _2 arrays, so the (1-1) flags are cleared by their
        ' own method alone. Both methods paint onto the same CanvasWork, so whichever one the
        ' caller runs second is drawn on top where the two formations overlap.
        If m_Back_No = 4 Then

            For i As Integer = 41 To 45
                For j As Integer = 0 To 49
                    ' Neither method draws rows 0 to 18 or 26 to 40 in either stage, and rows 19
                    ' to 25 are drawn only in stage 5. An active enemy kept in those rows stays
                    ' invisible whatever its flags.
                    If ch_Teki1_1_V5_Val0_0_2_active(i, j) = 1 Then
                        If ch_Teki1_1_V5_Val0_0_2_bonbon(i, j) = 0 Then


                            If m_Back_No = 4 Then

                                Dim affin As New System.Drawing.Drawing2D.Matrix
                                ' CInt turns the angle into an Integer before RotateAt receives
                                ' it, so a sprite turns only in whole-degree steps. A heading
                                ' change of less than about 0.0087 radians, half a degree, may
                                ' leave the sprite unchanged.
                                affin.RotateAt(CInt(-90.0# + (ch_Teki1_1_V5_Val0_0_2_dr(i, j) * 180.0# / PI)), New Point(ch_Teki1_1_V5_Val0_0_2_x(i, j) + 5, ch_Teki1_1_V5_Val0_0_2_y(i, j) + 5))
                                Dim g As System.Drawing.Graphics
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = affin
                                ' This uses the same image, size and offsets as the (1-1) stage 4
                                ' rows 41 to 45, so both formations look the same in these rows.
                                g.DrawImage(Me.PicSt4_Ktf3_4_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_2_x(i, j) - 5, ch_Teki1_1_V5_Val0_0_2_y(i, j) - 18), New Size(20, 46)), New Rectangle(New Point(0, 0), New Size(20, 46)), GraphicsUnit.Pixel)

                                If ch_Teki1_1_V5_Val0_0_2_stf(i, j) = 1 Then
                                    ' For the 20 x 46 body, whose top edge is at y - 18, the flash
                                    ' centre at y - 23 is 5 pixels above it. The flash spans x -
                                    ' 13 to x + 23 and overhangs the body, which spans x - 5 to x
                                    ' + 15, by 8 pixels on each side.
                                    g.DrawImage(Me.PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_2_x(i, j) - 13, ch_Teki1_1_V5_Val0_0_2_y(i, j) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V5_Val0_0_2_stf(i, j) = 0
                                End If
                                g.Dispose()
                                affin.Dispose()

                            End If


                        End If
                    End If
                Next
            Next

            For i As Integer = 46 To 48
                For j As Integer = 0 To 49
                    If ch_Teki1_1_V5_Val0_0_2_active(i, j) = 1 Then
                        If ch_Teki1_1_V5_Val0_0_2_bonbon(i, j) = 0 Then


                            If m_Back_No = 4 Then

                                Dim affin As New System.Drawing.Drawing2D.Matrix
                                affin.RotateAt(CInt(-90.0# + (ch_Teki1_1_V5_Val0_0_2_dr(i, j) * 180.0# / PI)), New Point(ch_Teki1_1_V5_Val0_0_2_x(i, j) + 5, ch_Teki1_1_V5_Val0_0_2_y(i, j) + 5))
                                Dim g As System.Drawing.Graphics
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = affin
                                ' The 28 x 60 body runs from y - 25 to y + 35 before rotation. It
                                ' is the widest and tallest sprite in either stage, so these
                                ' enemies need the most room around their pivot.
                                g.DrawImage(Me.PicSt4_Ktf4_3_Val02.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_2_x(i, j) - 9, ch_Teki1_1_V5_Val0_0_2_y(i, j) - 25), New Size(28, 60)), New Rectangle(New Point(0, 0), New Size(28, 60)), GraphicsUnit.Pixel)

                                If ch_Teki1_1_V5_Val0_0_2_stf(i, j) = 1 Then
                                    g.DrawImage(Me.PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_2_x(i, j) - 13, ch_Teki1_1_V5_Val0_0_2_y(i, j) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V5_Val0_0_2_stf(i, j) = 0
                                End If
                                g.Dispose()
                                affin.Dispose()

                            End If

                        End If
                    End If
                Next
            Next
        End If

        ' The same stage 5 row split as the (1-1) enemies: 19 to 21, 22, 23 to 25, 41 to 45 and 46
        ' to 48.
        If m_Back_No = 5 Then

            For i As Integer = 19 To 21
                For j As Integer = 0 To 49
                    ' Inactive or destroyed enemies are skipped before any Graphics is created, so
                    ' an empty formation costs only the flag scans: 15 rows of 50, or 750 checks,
                    ' in stage 5, and 8 rows, or 400 checks, in stage 4.
                    If ch_Teki1_1_V5_Val0_0_2_active(i, j) = 1 Then
                        If ch_Teki1_1_V5_Val0_0_2_bonbon(i, j) = 0 Then


                            If m_Back_No = 5 Then

                                Dim affin As New System.Drawing.Drawing2D.Matrix
                                ' A heading of -PI/2 gives -90 - 90 = -180, a half turn that looks
                                ' the same as +180. Headings beyond a full turn also work, since
                                ' angles 360 degrees apart draw identically.
                                affin.RotateAt(CInt(-90.0# + (ch_Teki1_1_V5_Val0_0_2_dr(i, j) * 180.0# / PI)), New Point(ch_Teki1_1_V5_Val0_0_2_x(i, j) + 5, ch_Teki1_1_V5_Val0_0_2_y(i, j) + 5))
                                Dim g As System.Drawing.Graphics
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = affin
                                g.DrawImage(Me.PicSt5_S_Ktf2_4_Val1_0.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_2_x(i, j) - 4, ch_Teki1_1_V5_Val0_0_2_y(i, j) - 19), New Size(18, 48)), New Rectangle(New Point(0, 0), New Size(18, 48)), GraphicsUnit.Pixel)

                                If ch_Teki1_1_V5_Val0_0_2_stf(i, j) = 1 Then
                                    g.DrawImage(Me.PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_2_x(i, j) - 13, ch_Teki1_1_V5_Val0_0_2_y(i, j) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V5_Val0_0_2_stf(i, j) = 0
                                End If
                                g.Dispose()
                                affin.Dispose()

                            End If


                        End If
                    End If

                Next
            Next

            For i As Integer = 22 To 25
                For j As Integer = 0 To 49
                    If ch_Teki1_1_V5_Val0_0_2_active(i, j) = 1 Then
                        If ch_Teki1_1_V5_Val0_0_2_bonbon(i, j) = 0 Then


                            If m_Back_No = 5 Then

                                Dim affin As New System.Drawing.Drawing2D.Matrix
                                affin.RotateAt(CInt(-90.0# + (ch_Teki1_1_V5_Val0_0_2_dr(i, j) * 180.0# / PI)), New Point(ch_Teki1_1_V5_Val0_0_2_x(i, j) + 5, ch_Teki1_1_V5_Val0_0_2_y(i, j) + 5))
                                Dim g As System.Drawing.Graphics
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = affin

                                If i = 22 Then
                                    g.DrawImage(Me.PicSt5_S_Ktf3_5_Val0_1.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_2_x(i, j) - 6, ch_Teki1_1_V5_Val0_0_2_y(i, j) - 16), New Size(22, 42)), New Rectangle(New Point(0, 0), New Size(22, 42)), GraphicsUnit.Pixel)
                                End If
                                If i >= 23 And i <= 25 Then
                                    g.DrawImage(Me.PicSt5_S_Ktf3_5_Val0_0.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_2_x(i, j) - 6, ch_Teki1_1_V5_Val0_0_2_y(i, j) - 19), New Size(22, 48)), New Rectangle(New Point(0, 0), New Size(22, 48)), GraphicsUnit.Pixel)

                                End If

                                If ch_Teki1_1_V5_Val0_0_2_stf(i, j) = 1 Then
                                    g.DrawImage(Me.PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_2_x(i, j) - 13, ch_Teki1_1_V5_Val0_0_2_y(i, j) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V5_Val0_0_2_stf(i, j) = 0
                                End If
                                g.Dispose()
                                affin.Dispose()
                            End If


                        End If
                    End If

                Next
            Next

            ' These rows use the same 18 x 48 frame as rows 19 to 21, with a different image. The
            ' flash therefore overhangs them by 9 pixels on each side as well.
            For i As Integer = 41 To 45
                For j As Integer = 0 To 49
                    If ch_Teki1_1_V5_Val0_0_2_active(i, j) = 1 Then
                        If ch_Teki1_1_V5_Val0_0_2_bonbon(i, j) = 0 Then


                            If m_Back_No = 5 Then

                                Dim affin As New System.Drawing.Drawing2D.Matrix
                                affin.RotateAt(CInt(-90.0# + (ch_Teki1_1_V5_Val0_0_2_dr(i, j) * 180.0# / PI)), New Point(ch_Teki1_1_V5_Val0_0_2_x(i, j) + 5, ch_Teki1_1_V5_Val0_0_2_y(i, j) + 5))
                                Dim g As System.Drawing.Graphics
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = affin
                                g.DrawImage(Me.PicSt5_S_Ktf4_2_Val1_0.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_2_x(i, j) - 4, ch_Teki1_1_V5_Val0_0_2_y(i, j) - 19), New Size(18, 48)), New Rectangle(New Point(0, 0), New Size(18, 48)), GraphicsUnit.Pixel)


                                If ch_Teki1_1_V5_Val0_0_2_stf(i, j) = 1 Then
                                    g.DrawImage(Me.PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_2_x(i, j) - 13, ch_Teki1_1_V5_Val0_0_2_y(i, j) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V5_Val0_0_2_stf(i, j) = 0
                                End If
                                g.Dispose()
                                affin.Dispose()

                            End If


                        End If
                    End If
                Next
            Next

            For i As Integer = 46 To 48
                For j As Integer = 0 To 49
                    If ch_Teki1_1_V5_Val0_0_2_active(i, j) = 1 Then
                        If ch_Teki1_1_V5_Val0_0_2_bonbon(i, j) = 0 Then


                            If m_Back_No = 5 Then

                                Dim affin As New System.Drawing.Drawing2D.Matrix
                                affin.RotateAt(CInt(-90.0# + (ch_Teki1_1_V5_Val0_0_2_dr(i, j) * 180.0# / PI)), New Point(ch_Teki1_1_V5_Val0_0_2_x(i, j) + 5, ch_Teki1_1_V5_Val0_0_2_y(i, j) + 5))
                                Dim g As System.Drawing.Graphics
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = affin
                                g.DrawImage(Me.PicSt5_S_Ktf5_3_Val1_0.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_2_x(i, j) - 8, ch_Teki1_1_V5_Val0_0_2_y(i, j) - 23), New Size(26, 56)), New Rectangle(New Point(0, 0), New Size(26, 56)), GraphicsUnit.Pixel)

                                If ch_Teki1_1_V5_Val0_0_2_stf(i, j) = 1 Then
                                    g.DrawImage(Me.PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_V5_Val0_0_2_x(i, j) - 13, ch_Teki1_1_V5_Val0_0_2_y(i, j) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                                    ' After this, every drawn (1-2) enemy that flashed has a flag
                                    ' of 0. Enemies skipped anywhere in this method keep their
                                    ' flags.
                                    ch_Teki1_1_V5_Val0_0_2_stf(i, j) = 0
                                End If
                                g.Dispose()
                                affin.Dispose()

                            End If

                        End If
                    End If
                Next
            Next

        End If
	End Sub
End Class
