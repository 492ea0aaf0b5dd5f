' Draws rotated sprites onto a bitmap the caller passes in, reading per-entry state from
' two-dimensional arrays indexed by a row i and a column k. The value of m_Back_No decides which
' rows are scanned and which picture-box image each row uses. An entry is drawn only when its
' active flag is 1 and its bonbon flag is 0. It is turned about the point (x+5, y+5) by an angle
' derived from its dr value in radians. When an entry's stf flag is 1, an 18x18 overlay is drawn
' above it and the flag is reset to 0, so each setting of stf shows the overlay in one call only.
' Positions, angles and flags come from elsewhere in the class; these methods read them and only
' ever write the stf flags.
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices.Marshal

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Rows scanned by m_Back_No: 1 gives 15–18; 2 gives 19–21; 3 gives 15–18 then 28–30; 4 gives
    ''' 19–21 then 22–25; 5 gives 15–18, 19–21, 22–25 then 46–48. Any other value draws nothing.
    ''' Column k always runs 0 to 19, so every ch_Teki1_1_V2 array must hold at least 20 columns and
    ''' rows up to the highest index scanned. Later loops paint over earlier ones where sprites
    ''' overlap.
    ''' </summary>
    Public Sub DrawTeki1_1_V2_Bw_Val0_0_0(CanvasWork As Bitmap)

        ' Only rows 15–18 are drawn in this case, each with the 32x32 image.
        If (m_Back_No = 1) Then
            For i = 15 To 18
                For k = 0 To 19
                    ' Entries whose active flag is anything but 1 are skipped entirely, including
                    ' their stf overlay and the clearing of stf.
                    If (ch_Teki1_1_V2_Bw_Val0_0_0_active(i, k) = 1) Then
                        ' An active entry with a non-zero bonbon value is also skipped, so its stf
                        ' flag stays set until it is drawn.
                        If (ch_Teki1_1_V2_Bw_Val0_0_0_bonbon(i, k) = 0) Then
                            If (m_Back_No = 100) Then
                                ' The counter is only stepped while it is between 0 and 11. It
                                ' wraps to 0 once it reaches 11. For example, 10 becomes 11 and is
                                ' then reset to 0 in the same pass.
                                If (ch_Teki1_1_V2_Bw_Val0_0_0_acnt(i, k) >= 0 And ch_Teki1_1_V2_Bw_Val0_0_0_acnt(i, k) <= 11) Then
                                    ch_Teki1_1_V2_Bw_Val0_0_0_acnt(i, k) += 1
                                End If
                                If (ch_Teki1_1_V2_Bw_Val0_0_0_acnt(i, k) >= 11) Then
                                    ch_Teki1_1_V2_Bw_Val0_0_0_acnt(i, k) = 0
                                End If
                            End If

                            ' The drawing steps below repeat in every case of both methods; only
                            ' the image, the draw box and the rows differ.
                            If (m_Back_No = 1) Then
                                Dim g As Graphics
                                Dim m As Matrix = New Matrix()
                                ' dr is in radians and is turned into degrees, then offset by -90
                                ' and rounded by CInt. For example, dr = 0.5 gives 28.65 degrees,
                                ' then -61.35, stored as -61. With dr = 0 the turn is -90, which
                                ' swings the image's lower side toward +x. With dr = π/2 the turn
                                ' is 0 and the image stays upright. The pivot is (x+5, y+5), the
                                ' centre that each draw box below is placed around.
                                m.RotateAt(CInt(-90 + ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, k) * 180 / (Math.PI)), New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) + 5, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) + 5))
                                ' A new Graphics object is made for each entry, so one sprite's
                                ' rotation never carries over to the next. The transform has to be
                                ' set before DrawImage for the sprite to come out turned.
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = (m)

                                ' The 32-wide box starts at x-11 and the 32-high box at y-11, so
                                ' its centre is (x+5, y+5), the pivot, and the sprite spins in
                                ' place. The source and destination rectangles are the same size,
                                ' so the image is copied at 1:1 with no scaling.
                                g.DrawImage(PicKtf0_4_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) - 11, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) - 11), New Size(32, 32)), New Rectangle(New Point(0, 0), New Size(32, 32)), GraphicsUnit.Pixel)

                                ' The overlay is drawn with the same transform, so it turns with
                                ' the sprite. stf is reset right after drawing, so the next call
                                ' shows nothing unless something sets the flag to 1 again.
                                If (ch_Teki1_1_V2_Bw_Val0_0_0_stf(i, k) = 1) Then
                                    ' The 18x18 box spans x-4 to x+14, which centres it on x+5.
                                    ' Vertically it runs from y-28 to y-10, so before rotation its
                                    ' centre sits 24 pixels above the pivot.
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) - 4, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_Bw_Val0_0_0_stf(i, k) = 0
                                End If
                                ' The Graphics and the Matrix are released for each entry, since
                                ' one of each is created per drawn sprite.
                                g.Dispose()
                                m.Dispose()
                            End If

                        End If
                    End If
                Next
            Next
        End If

        ' Rows 19–21 use the 30x42 image.
        If (m_Back_No = 2) Then
            For i = 19 To 21
                For k = 0 To 19
                    If (ch_Teki1_1_V2_Bw_Val0_0_0_active(i, k) = 1) Then
                        If (ch_Teki1_1_V2_Bw_Val0_0_0_bonbon(i, k) = 0) Then

                            If (m_Back_No = 2) Then
                                Dim g As Graphics
                                Dim m As Matrix = New Matrix()
                                m.RotateAt(CInt(-90 + ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, k) * 180 / (Math.PI)), New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) + 5, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = (m)

                                ' The 30-wide box at x-10 and the 42-high box at y-16 both centre
                                ' on the pivot (x+5, y+5).
                                g.DrawImage(PicKtf4_6_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) - 10, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) - 16), New Size(30, 42)), New Rectangle(New Point(0, 0), New Size(30, 42)), GraphicsUnit.Pixel)

                                If (ch_Teki1_1_V2_Bw_Val0_0_0_stf(i, k) = 1) Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) - 4, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_Bw_Val0_0_0_stf(i, k) = 0
                                End If
                                g.Dispose()
                                m.Dispose()
                            End If

                        End If
                    End If
                Next
            Next
        End If

        ' This case scans two row ranges, 15–18 and then 28–30, each with its own image.
        If (m_Back_No = 3) Then
            For i = 15 To 18
                For k = 0 To 19
                    If (ch_Teki1_1_V2_Bw_Val0_0_0_active(i, k) = 1) Then
                        If (ch_Teki1_1_V2_Bw_Val0_0_0_bonbon(i, k) = 0) Then

                            If (m_Back_No = 3) Then
                                Dim g As Graphics
                                Dim m As Matrix = New Matrix()
                                m.RotateAt(CInt(-90 + ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, k) * 180 / (Math.PI)), New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) + 5, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = (m)
                                ' The 22x40 box at (x-6, y-15) centres on (x+5, y+5), matching the
                                ' pivot.
                                g.DrawImage(PicKtf6_8_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) - 6, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) - 15), New Size(22, 40)), New Rectangle(New Point(0, 0), New Size(22, 40)), GraphicsUnit.Pixel)
                                If (ch_Teki1_1_V2_Bw_Val0_0_0_stf(i, k) = 1) Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) - 4, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_Bw_Val0_0_0_stf(i, k) = 0
                                End If
                                g.Dispose()
                                m.Dispose()
                            End If

                        End If
                    End If
                Next
            Next

            ' Rows 28–30 are drawn after rows 15–18, so they appear on top where the two overlap.
            For i = 28 To 30
                For k = 0 To 19
                    If (ch_Teki1_1_V2_Bw_Val0_0_0_active(i, k) = 1) Then
                        If (ch_Teki1_1_V2_Bw_Val0_0_0_bonbon(i, k) = 0) Then
                            If (m_Back_No = 3) Then
                                Dim g As Graphics
                                Dim m As Matrix = New Matrix()
                                m.RotateAt(CInt(-90 + ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, k) * 180 / (Math.PI)), New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) + 5, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = (m)

                                ' The box is 34 wide at x-12, which centres
                                ' it on x+5.
                                g.DrawImage(PicKtk2_5_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) - 12, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) - 27), New Size(34, 64)), New Rectangle(New Point(0, 0), New Size(34, 64)), GraphicsUnit.Pixel)

                                ' The overlay and the clearing of stf work the same way as in the
                                ' other cases.
                                If (ch_Teki1_1_V2_Bw_Val0_0_0_stf(i, k) = 1) Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) - 4, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_Bw_Val0_0_0_stf(i, k) = 0
                                End If
                                g.Dispose()
                                m.Dispose()
                            End If
                        End If
                    End If
                Next
            Next
        End If


        ' This case scans rows 19–21 and then 22–25, each with its own image.
        If (m_Back_No = 4) Then
            For i = 19 To 21
                For k = 0 To 19
                    If (ch_Teki1_1_V2_Bw_Val0_0_0_active(i, k) = 1) Then
                        If (ch_Teki1_1_V2_Bw_Val0_0_0_bonbon(i, k) = 0) Then
                            If (m_Back_No = 4) Then
                                Dim g As Graphics
                                Dim m As Matrix = New Matrix()
                                m.RotateAt(CInt(-90 + ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, k) * 180 / (Math.PI)), New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) + 5, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = (m)
                                ' The 26-wide box at x-8 and the 50-high box at y-20 place the
                                ' centre at (x+5, y+5).
                                g.DrawImage(PicSt4_Ktf1_5_Val02.Image, New Rectangle(New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) - 8, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) - 20), New Size(26, 50)), New Rectangle(New Point(0, 0), New Size(26, 50)), GraphicsUnit.Pixel)
                                If (ch_Teki1_1_V2_Bw_Val0_0_0_stf(i, k) = 1) Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) - 4, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_Bw_Val0_0_0_stf(i, k) = 0
                                End If
                                g.Dispose()
                                m.Dispose()
                            End If
                        End If
                    End If
                Next
            Next

            ' Rows 22–25 use the 22x54 image and are drawn over rows 19–21.
            For i = 22 To 25
                For k = 0 To 19
                    If (ch_Teki1_1_V2_Bw_Val0_0_0_active(i, k) = 1) Then
                        If (ch_Teki1_1_V2_Bw_Val0_0_0_bonbon(i, k) = 0) Then
                            If (m_Back_No = 4) Then
                                Dim g As Graphics
                                Dim m As Matrix = New Matrix()
                                m.RotateAt(CInt(-90 + ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, k) * 180 / (Math.PI)), New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) + 5, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = (m)

                                ' The box centres horizontally on x+5 (x-6 plus half of 22).
                                ' Vertically it runs from y-17 to y+37, so its centre is y+10,
                                ' five pixels below the pivot. This image therefore swings
                                ' slightly as it turns instead of spinning in place.
                                g.DrawImage(PicSt4_Ktf2_2_Val02.Image, New Rectangle(New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) - 6, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) - 17), New Size(22, 54)), New Rectangle(New Point(0, 0), New Size(22, 54)), GraphicsUnit.Pixel)

                                If (ch_Teki1_1_V2_Bw_Val0_0_0_stf(i, k) = 1) Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) - 4, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_Bw_Val0_0_0_stf(i, k) = 0
                                End If
                                g.Dispose()
                                m.Dispose()
                            End If
                        End If
                    End If
                Next
            Next

        End If

        ' This case has the most work, with four row ranges drawn in order: 15–18, 19–21, 22–25
        ' and 46–48.
        If (m_Back_No = 5) Then
            For i = 15 To 18
                For k = 0 To 19
                    If (ch_Teki1_1_V2_Bw_Val0_0_0_active(i, k) = 1) Then
                        If (ch_Teki1_1_V2_Bw_Val0_0_0_bonbon(i, k) = 0) Then
                            If (m_Back_No = 5) Then
                                Dim g As Graphics
                                Dim m As Matrix = New Matrix()
                                m.RotateAt(CInt(-90 + ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, k) * 180 / (Math.PI)), New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) + 5, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = (m)
                                ' The 22x54 box at (x-6, y-22) centres on the pivot (x+5, y+5).
                                g.DrawImage(PicSt5_S_Ktf1_4_Val3_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) - 6, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) - 22), New Size(22, 54)), New Rectangle(New Point(0, 0), New Size(22, 54)), GraphicsUnit.Pixel)
                                If (ch_Teki1_1_V2_Bw_Val0_0_0_stf(i, k) = 1) Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) - 4, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_Bw_Val0_0_0_stf(i, k) = 0
                                End If
                                g.Dispose()
                                m.Dispose()
                            End If
                        End If
                    End If
                Next
            Next

            ' Rows 19–21 use a wide 38x34 image.
            For i = 19 To 21
                For k = 0 To 19
                    If (ch_Teki1_1_V2_Bw_Val0_0_0_active(i, k) = 1) Then
                        If (ch_Teki1_1_V2_Bw_Val0_0_0_bonbon(i, k) = 0) Then
                            If (m_Back_No = 5) Then
                                Dim g As Graphics
                                Dim m As Matrix = New Matrix()
                                m.RotateAt(CInt(-90 + ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, k) * 180 / (Math.PI)), New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) + 5, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = (m)

                                ' The 38-wide box at x-14 and the 34-high box at y-12 both centre
                                ' on the pivot.
                                g.DrawImage(PicSt5_S_Ktf2_4_Val2_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) - 14, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) - 12), New Size(38, 34)), New Rectangle(New Point(0, 0), New Size(38, 34)), GraphicsUnit.Pixel)

                                If (ch_Teki1_1_V2_Bw_Val0_0_0_stf(i, k) = 1) Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) - 4, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_Bw_Val0_0_0_stf(i, k) = 0
                                End If
                                g.Dispose()
                                m.Dispose()
                            End If
                        End If
                    End If
                Next
            Next

            ' Within rows 22–25, the image also depends on the row itself, chosen below.
            For i = 22 To 25
                For k = 0 To 19
                    If (ch_Teki1_1_V2_Bw_Val0_0_0_active(i, k) = 1) Then
                        If (ch_Teki1_1_V2_Bw_Val0_0_0_bonbon(i, k) = 0) Then
                            If (m_Back_No = 5) Then
                                Dim g As Graphics
                                Dim m As Matrix = New Matrix()
                                m.RotateAt(CInt(-90 + ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, k) * 180 / (Math.PI)), New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) + 5, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = (m)

                                ' Row 22 takes the 26x46 image, whose box at (x-8, y-18) centres
                                ' on (x+5, y+5). Rows 23–25 take the taller image below. The two
                                ' tests cover every row in this loop, so each entry gets exactly
                                ' one image.
                                If (i = 22) Then
                                    g.DrawImage(PicSt5_S_Ktf3_0_0_Val0_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) - 8, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) - 18), New Size(26, 46)), New Rectangle(New Point(0, 0), New Size(26, 46)), GraphicsUnit.Pixel)
                                End If

                                ' This 64-high box runs from y-29 to y+35, so its vertical centre
                                ' is y+3, two pixels above the pivot.
                                If (i >= 23 And i <= 25) Then
                                    ' The box is 24 wide at x-7,
                                    ' which centres it on x+5.
                                    g.DrawImage(PicSt5_S_Ktf3_0_1_Val2_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) - 7, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) - 29), New Size(24, 64)), New Rectangle(New Point(0, 0), New Size(24, 64)), GraphicsUnit.Pixel)
                                End If

                                ' The overlay is still drawn for row 22 and for rows 23–25 alike,
                                ' because it does not depend on which image was chosen.
                                If (ch_Teki1_1_V2_Bw_Val0_0_0_stf(i, k) = 1) Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) - 4, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_Bw_Val0_0_0_stf(i, k) = 0
                                End If
                                g.Dispose()
                                m.Dispose()
                            End If
                        End If
                    End If
                Next
            Next

            ' Rows 46–48 are drawn last in this case, on top of all the earlier rows.
            For i = 46 To 48
                For k = 0 To 19
                    If (ch_Teki1_1_V2_Bw_Val0_0_0_active(i, k) = 1) Then
                        If (ch_Teki1_1_V2_Bw_Val0_0_0_bonbon(i, k) = 0) Then
                            If (m_Back_No = 5) Then
                                Dim g As Graphics
                                Dim m As Matrix = New Matrix()
                                m.RotateAt(CInt(-90 + ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, k) * 180 / (Math.PI)), New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) + 5, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = (m)

                                ' The 28-wide box at x-9 and the 58-high box at y-24 put the
                                ' centre at (x+5, y+5).
                                g.DrawImage(PicSt5_S_Ktf5_4_Val0_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) - 9, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) - 24), New Size(28, 58)), New Rectangle(New Point(0, 0), New Size(28, 58)), GraphicsUnit.Pixel)

                                If (ch_Teki1_1_V2_Bw_Val0_0_0_stf(i, k) = 1) Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Bw_Val0_0_0_x(i, k) - 4, ch_Teki1_1_V2_Bw_Val0_0_0_y(i, k) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_Bw_Val0_0_0_stf(i, k) = 0
                                End If
                                g.Dispose()
                                m.Dispose()
                            End If
                        End If
                    End If
                Next
            Next

        End If

    End Sub


    ''' <summary>
    ''' Works like the method above, but reads the ch_Teki1_1_V6 arrays with k running 0 to 59, so
    ''' those arrays need at least 60 columns. Only two cases draw anything: 2 gives rows 28–30 and
    ''' 4 gives rows 41–45. Every other m_Back_No value leaves the bitmap unchanged.
    ''' </summary>
    Public Sub DrawTeki1_1_V6_Bw_Val0_0_0(CanvasWork As Bitmap)

        ' Rows 28–30 are drawn with the 26x48 image.
        If (m_Back_No = 2) Then
            For i = 28 To 30
                For k = 0 To 59
                    ' The active and bonbon tests skip entries just as in the method above,
                    ' leaving their stf flags untouched.
                    If (ch_Teki1_1_V6_Bw_Val0_0_0_active(i, k) = 1) Then
                        If (ch_Teki1_1_V6_Bw_Val0_0_0_bonbon(i, k) = 0) Then
                            ' The row test here always holds, because the loop only visits rows 28
                            ' to 30.
                            If (m_Back_No = 2 And (i >= 28 And i <= 30)) Then
                                Dim g As Graphics
                                Dim m As Matrix = New Matrix()
                                ' The angle uses the same conversion as above: dr in radians plus
                                ' -90 degrees, rounded to an integer, turning about (x+5, y+5).
                                m.RotateAt(CInt(-90 + ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, k) * 180 / (Math.PI)), New Point(ch_Teki1_1_V6_Bw_Val0_0_0_x(i, k) + 5, ch_Teki1_1_V6_Bw_Val0_0_0_y(i, k) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = (m)

                                ' The 26-wide box at x-8 and the 48-high box at y-19 centre on the
                                ' pivot, so the sprite spins in place.
                                g.DrawImage(PicKtk1_5_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V6_Bw_Val0_0_0_x(i, k) - 8, ch_Teki1_1_V6_Bw_Val0_0_0_y(i, k) - 19), New Size(26, 48)), New Rectangle(New Point(0, 0), New Size(26, 48)), GraphicsUnit.Pixel)

                                ' The overlay is placed 24 pixels above the pivot before rotation,
                                ' then stf is reset so it shows once per setting.
                                If (ch_Teki1_1_V6_Bw_Val0_0_0_stf(i, k) = 1) Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V6_Bw_Val0_0_0_x(i, k) - 4, ch_Teki1_1_V6_Bw_Val0_0_0_y(i, k) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V6_Bw_Val0_0_0_stf(i, k) = 0
                                End If
                                g.Dispose()
                                m.Dispose()
                            End If
                        End If
                    End If
                Next
            Next
        End If

        ' Rows 41–45 are drawn with the 28x62 image.
        If (m_Back_No = 4) Then
            For i = 41 To 45
                For k = 0 To 59
                    If (ch_Teki1_1_V6_Bw_Val0_0_0_active(i, k) = 1) Then
                        If (ch_Teki1_1_V6_Bw_Val0_0_0_bonbon(i, k) = 0) Then
                            ' The row test holds for every row the loop visits.
                            If (m_Back_No = 4 And (i >= 41 And i <= 45)) Then
                                Dim g As Graphics
                                Dim m As Matrix = New Matrix()
                                m.RotateAt(CInt(-90 + ch_Teki1_1_V6_Bw_Val0_0_0_dr(i, k) * 180 / (Math.PI)), New Point(ch_Teki1_1_V6_Bw_Val0_0_0_x(i, k) + 5, ch_Teki1_1_V6_Bw_Val0_0_0_y(i, k) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = (m)
                                ' The 28-wide box at x-9 and the 62-high box at y-26 centre on
                                ' (x+5, y+5).
                                g.DrawImage(PicSt4_Ktf3_4_Val02.Image, New Rectangle(New Point(ch_Teki1_1_V6_Bw_Val0_0_0_x(i, k) - 9, ch_Teki1_1_V6_Bw_Val0_0_0_y(i, k) - 26), New Size(28, 62)), New Rectangle(New Point(0, 0), New Size(28, 62)), GraphicsUnit.Pixel)
                                If (ch_Teki1_1_V6_Bw_Val0_0_0_stf(i, k) = 1) Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V6_Bw_Val0_0_0_x(i, k) - 4, ch_Teki1_1_V6_Bw_Val0_0_0_y(i, k) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V6_Bw_Val0_0_0_stf(i, k) = 0
                                End If
                                ' The Graphics and the Matrix are released for each entry, just as
                                ' in the other loops.
                                g.Dispose()
                                m.Dispose()
                            End If
                        End If
                    End If
                Next
            Next

        End If


    End Sub


End Class
