' Renders rotated sprites onto a shared work bitmap, one method per group of parallel arrays
' (active flag, bonbon flag, x, y and dr) held on Form1. Each method walks its fixed-length group
' by index, skips entries whose active value is not 1 or whose bonbon value is not 0, and picks
' the picture box image and rectangle from the current m_Back_No value, drawing nothing when that
' value matches none of its branches. For each drawn entry it builds a rotation about (x + 5, y +
' 5) from dr, opens a Graphics on CanvasWork with that transform, and copies a fixed pixel region
' of the image unscaled. It then disposes both objects before moving to the next entry. The
' methods only read these fields and write into CanvasWork, so the caller decides their order, and
' a later call paints over an earlier one where sprites overlap.
Partial Public Class Form1
    Inherits Form

#Region "Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0"

    ' Draw Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0
    Public Sub DrawTeki1_1_56_St2_V6_Tw_Enk_Val0_0_0(CanvasWork As Bitmap)


        ' Only background 2 and background 5 draw anything here, each with its own image and
        ' rectangle; for any other m_Back_No the method returns without touching the arrays.
        ' Nothing in the first branch assigns m_Back_No, so at most one of the two branches runs
        ' in a call.
        If m_Back_No = 2 Then

            ' The bound is fixed at 60, so every array of this group must hold at least 60
            ' elements (indices 0 to 59) or the loop throws on the first missing index; entries
            ' are painted in index order, so a higher index covers a lower one where they overlap.
            For i = 0 To 60 - 1

                ' Both tests must pass: an entry whose active value is anything but 1, or whose
                ' bonbon value is anything but 0, is skipped and leaves the canvas unchanged.
                If (ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_active(i) = 1) Then
                    If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_bonbon(i) = 0 Then ' 00:Iki 01:Bomb

                        ' Make the matrix.
                        Dim mx As New System.Drawing.Drawing2D.Matrix()

                        ' Rotate
                        Dim point1 As New Point(ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_x(i) + 5, ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_y(i) + 5)
                        ' dr is taken as radians, converted to degrees and shifted by -90, then
                        ' rounded to a whole degree by CInt. Worked values: dr = 0 gives -90, dr =
                        ' π/2 gives 0 (no rotation), dr = π gives 90.
                        Dim rotation_amount = CInt(-90.0 + ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i) * 180.0 / Math.PI)
                        ' The pivot is the centre of the destination rectangle drawn below: 24 by
                        ' 44 placed at (x - 7, y - 17) has its centre at (x - 7 + 12, y - 17 + 22)
                        ' = (x + 5, y + 5), so the sprite turns about its own middle. When a size
                        ' changes, the offsets must stay at 5 - width / 2 and 5 - height / 2 to
                        ' keep that.
                        mx.RotateAt(rotation_amount, point1)

                        ' A new Graphics starts with an identity transform, so creating one per
                        ' entry keeps each rotation independent; reusing one Graphics across
                        ' entries without resetting its transform would carry the previous entry's
                        ' rotation into the next. A Nothing CanvasWork makes Graphics.FromImage
                        ' throw, but only once some entry qualifies.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mx

                        ' Source and destination rectangles have the same size and the unit is
                        ' pixels, so the image is copied one to one with no scaling; only its
                        ' top-left 24 by 44 region is used and anything beyond it is cropped.
                        g.DrawImage(Me.PicBsf1_3_Val01.Image, New Rectangle(New Point(ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_x(i) - 7, ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_y(i) - 17), New Size(24, 44)), New Rectangle(New Point(0, 0), New Size(24, 44)), GraphicsUnit.Pixel)
                        ' The Graphics and the matrix hold native GDI+ resources, so both are
                        ' released per entry instead of piling up over as many as 60 draws in one
                        ' call.
                        g.Dispose()
                        mx.Dispose()

                    End If
                End If
            Next
        End If
        ' Background 5 uses a different image at 20 by 52; the offsets (x - 5, y - 21) again
        ' centre it on the pivot: x - 5 + 10 = x + 5 and y - 21 + 26 = y + 5.
        If m_Back_No = 5 Then

            For i = 0 To 60 - 1

                If (ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_active(i) = 1) Then
                    If ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_bonbon(i) = 0 Then ' 00:Iki 01:Bomb

                        ' Make the matrix.
                        Dim mx As New System.Drawing.Drawing2D.Matrix()

                        ' Rotate
                        Dim point1 As New Point(ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_x(i) + 5, ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_y(i) + 5)
                        ' Rounding drops the fractional degree: dr = 1.0 gives 57.2958 - 90 =
                        ' -32.7042, which CInt turns into -33; exact halves round to the even
                        ' neighbour, so 0.5 and 1.5 become 0 and 2.
                        Dim rotation_amount = CInt(-90.0 + ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(i) * 180.0 / Math.PI)
                        mx.RotateAt(rotation_amount, point1)

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mx

                        g.DrawImage(Me.PicSt5_S_Ktf6_6_Val1_0.Image, New Rectangle(New Point(ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_x(i) - 5, ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_y(i) - 21), New Size(20, 52)), New Rectangle(New Point(0, 0), New Size(20, 52)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mx.Dispose()

                    End If
                End If
            Next
        End If
    End Sub
#End Region

#Region "Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0"
    ' Draw Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0
    Public Sub DrawTeki1_1_56_St2_V2_Yw_Enk_Val0_0_0(CanvasWork As Bitmap)

        ' Here the background test sits inside the loop, so all 20 active and bonbon entries are
        ' read on every call even when m_Back_No is not 2; the arrays of this group must hold at
        ' least 20 elements regardless of the background, and drawing only happens for background
        ' 2.
        For i = 0 To 20 - 1

            If (ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_active(i) = 1) Then
                If ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_bonbon(i) = 0 Then ' 00:Iki 01:Bomb

                    If m_Back_No = 2 Then

                        ' Make the matrix.
                        Dim mx As New System.Drawing.Drawing2D.Matrix()

                        ' Rotate
                        Dim point1 As New Point(ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_x(i) + 5, ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_y(i) + 5)
                        ' Same conversion as in the other methods: the angle handed to RotateAt is
                        ' in degrees, with the -90 shift meaning dr = π/2 draws the image as
                        ' stored.
                        Dim rotation_amount = CInt(-90.0 + ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dr(i) * 180.0 / Math.PI)
                        mx.RotateAt(rotation_amount, point1)

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mx

                        ' 24 by 42 at (x - 7, y - 16) centres on the pivot: x - 7 + 12 = x + 5 and
                        ' y - 16 + 21 = y + 5.
                        g.DrawImage(Me.PicBsf1_6_Val01.Image, New Rectangle(New Point(ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_x(i) - 7, ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_y(i) - 16), New Size(24, 42)), New Rectangle(New Point(0, 0), New Size(24, 42)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mx.Dispose()
                    End If

                End If
            End If
        Next
    End Sub
#End Region

#Region "Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0"
    ' Draw Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0
    Public Sub DrawTeki1_1_56_St2_V2_Bw_Enk_Val0_0_0(CanvasWork As Bitmap)

        ' Same flow as the group above, for another group of 20 entries drawn only on background
        ' 2, with its own arrays and the PicBsf1_5_Val02 image.
        For i = 0 To 20 - 1

            If (ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_active(i) = 1) Then
                If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_bonbon(i) = 0 Then ' 00:Iki 01:Bomb

                    If m_Back_No = 2 Then

                        ' Make the matrix.
                        Dim mx As New System.Drawing.Drawing2D.Matrix()

                        ' Rotate
                        Dim point1 As New Point(ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_x(i) + 5, ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_y(i) + 5)
                        Dim rotation_amount = CInt(-90.0 + ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dr(i) * 180.0 / Math.PI)
                        mx.RotateAt(rotation_amount, point1)

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mx

                        ' 18 by 36 at (x - 4, y - 13) gives a centre of (x - 4 + 9, y - 13 + 18) =
                        ' (x + 5, y + 5).
                        g.DrawImage(Me.PicBsf1_5_Val02.Image, New Rectangle(New Point(ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_x(i) - 4, ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_y(i) - 13), New Size(18, 36)), New Rectangle(New Point(0, 0), New Size(18, 36)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mx.Dispose()

                    End If

                End If
            End If

        Next
    End Sub
#End Region

#Region "Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1"
    ' Draw Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1
    Public Sub DrawTeki1_1_56_St2_V2_Bw_Enk_Val0_0_1(CanvasWork As Bitmap)

        ' Differs from the Val0_0_0 method above only in the arrays it reads and in drawing
        ' PicBsf1_5_Val03; the rectangle and offsets are identical, so the two images are expected
        ' to share an 18 by 36 layout.
        For i = 0 To 20 - 1

            If (ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_active(i) = 1) Then
                If ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_bonbon(i) = 0 Then ' 00:Iki 01:Bomb

                    If m_Back_No = 2 Then

                        ' Make the matrix.
                        Dim mx As New System.Drawing.Drawing2D.Matrix()

                        ' Rotate
                        Dim point1 As New Point(ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_x(i) + 5, ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_y(i) + 5)
                        Dim rotation_amount = CInt(-90.0 + ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dr(i) * 180.0 / Math.PI)
                        mx.RotateAt(rotation_amount, point1)

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mx

                        ' Same 18 by 36 copy and offsets as the previous method, keeping the
                        ' sprite centred on (x + 5, y + 5).
                        g.DrawImage(Me.PicBsf1_5_Val03.Image, New Rectangle(New Point(ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_x(i) - 4, ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_y(i) - 13), New Size(18, 36)), New Rectangle(New Point(0, 0), New Size(18, 36)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mx.Dispose()

                    End If

                End If
            End If

        Next
    End Sub
#End Region

#Region "Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0"
    ' Draw Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0
    Public Sub DrawTeki1_1_56_St3_V2_Tw_Enk_Val0_0_0(CanvasWork As Bitmap)

        ' The St3 groups below draw only when m_Back_No is 3; this one checks the background
        ' inside its 20-entry loop, so the arrays are still read for other backgrounds.
        For i = 0 To 20 - 1

            If (ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_active(i) = 1) Then
                If ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_bonbon(i) = 0 Then ' 00:Iki 01:Bomb

                    If m_Back_No = 3 Then

                        ' Make the matrix.
                        Dim mx As New System.Drawing.Drawing2D.Matrix()

                        ' Rotate
                        Dim point1 As New Point(ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_x(i) + 5, ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_y(i) + 5)
                        Dim rotation_amount = CInt(-90.0 + ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_dr(i) * 180.0 / Math.PI)
                        mx.RotateAt(rotation_amount, point1)

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mx

                        ' 22 by 42 at (x - 6, y - 16): x - 6 + 11 = x + 5 and y - 16 + 21 = y + 5,
                        ' so the sprite stays centred on the pivot.
                        g.DrawImage(Me.PicBsf2_2_Val01.Image, New Rectangle(New Point(ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_x(i) - 6, ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_y(i) - 16), New Size(22, 42)), New Rectangle(New Point(0, 0), New Size(22, 42)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mx.Dispose()

                    End If

                End If
            End If

        Next
    End Sub
#End Region

#Region "Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0"
    ' Draw Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0
    Public Sub DrawTeki1_1_56_St3_V2_Bw_Enk_Val1_0_0(CanvasWork As Bitmap)

        ' Another 20-entry group drawn only on background 3, reading its own arrays and drawing
        ' PicBsf2_2_Val03 with the same rectangle as the previous method.
        For i = 0 To 20 - 1

            If (ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_active(i) = 1) Then
                If ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_bonbon(i) = 0 Then ' 00:Iki 01:Bomb

                    If m_Back_No = 3 Then

                        ' Make the matrix.
                        Dim mx As New System.Drawing.Drawing2D.Matrix()

                        ' Rotate
                        Dim point1 As New Point(ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_x(i) + 5, ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_y(i) + 5)
                        Dim rotation_amount = CInt(-90.0 + ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dr(i) * 180.0 / Math.PI)
                        mx.RotateAt(rotation_amount, point1)

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mx

                        g.DrawImage(Me.PicBsf2_2_Val03.Image, New Rectangle(New Point(ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_x(i) - 6, ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_y(i) - 16), New Size(22, 42)), New Rectangle(New Point(0, 0), New Size(22, 42)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mx.Dispose()

                    End If

                End If
            End If

        Next
    End Sub
#End Region

#Region "Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0"
    ' Draw Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0
    Public Sub DrawTeki1_1_56_St3_V2_Bw_Enk_Val2_0_0(CanvasWork As Bitmap)

        ' 20-entry group drawn only on background 3 with a larger 36 by 46 sprite from
        ' PicBsf2_4_Val01.
        For i = 0 To 20 - 1

            If (ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_active(i) = 1) Then
                If ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_bonbon(i) = 0 Then ' 00:Iki 01:Bomb

                    If m_Back_No = 3 Then

                        ' Make the matrix.
                        Dim mx As New System.Drawing.Drawing2D.Matrix()

                        ' Rotate
                        Dim point1 As New Point(ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_x(i) + 5, ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_y(i) + 5)
                        Dim rotation_amount = CInt(-90.0 + ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dr(i) * 180.0 / Math.PI)
                        mx.RotateAt(rotation_amount, point1)

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mx

                        ' 36 by 46 at (x - 13, y - 18): x - 13 + 18 = x + 5 and y - 18 + 23 = y +
                        ' 5.
                        g.DrawImage(Me.PicBsf2_4_Val01.Image, New Rectangle(New Point(ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_x(i) - 13, ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_y(i) - 18), New Size(36, 46)), New Rectangle(New Point(0, 0), New Size(36, 46)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mx.Dispose()

                    End If

                End If
            End If

        Next
    End Sub
#End Region

#Region "Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0"
    ' Draw Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0
    Public Sub DrawTeki1_1_56_St3_V2_Bw_Enk_Val3_0_0(CanvasWork As Bitmap)

        ' 20-entry group drawn only on background 3, using the PicBsf2_5_Val02 image, which is
        ' wider than it is tall.
        For i = 0 To 20 - 1

            If (ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_active(i) = 1) Then
                If ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_bonbon(i) = 0 Then ' 00:Iki 01:Bomb

                    If m_Back_No = 3 Then

                        ' Make the matrix.
                        Dim mx As New System.Drawing.Drawing2D.Matrix()

                        ' Rotate
                        Dim point1 As New Point(ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_x(i) + 5, ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_y(i) + 5)
                        Dim rotation_amount = CInt(-90.0 + ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dr(i) * 180.0 / Math.PI)
                        mx.RotateAt(rotation_amount, point1)

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mx

                        ' 48 by 40 at (x - 19, y - 15): x - 19 + 24 = x + 5 and y - 15 + 20 = y +
                        ' 5; since the rotation happens about that centre, a wide sprite sweeps
                        ' past its rectangle when turned.
                        g.DrawImage(Me.PicBsf2_5_Val02.Image, New Rectangle(New Point(ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_x(i) - 19, ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_y(i) - 15), New Size(48, 40)), New Rectangle(New Point(0, 0), New Size(48, 40)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mx.Dispose()

                    End If

                End If
            End If

        Next
    End Sub
#End Region

#Region "Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0"

    ' Draw Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0
    Public Sub DrawTeki1_1_56_St3_V6_Tw_Enk_Val0_0_0(CanvasWork As Bitmap)


        ' This 60-entry group draws on background 3 or 5 with different images; any other
        ' background skips both loops, so the arrays are not read at all.
        If m_Back_No = 3 Then

            For i = 0 To 60 - 1

                If (ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_active(i) = 1) Then
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_bonbon(i) = 0 Then ' 00:Iki 01:Bomb

                        ' Make the matrix.
                        Dim mx As New System.Drawing.Drawing2D.Matrix()

                        ' Rotate
                        Dim point1 As New Point(ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_x(i) + 5, ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_y(i) + 5)
                        Dim rotation_amount = CInt(-90.0 + ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(i) * 180.0 / Math.PI)
                        mx.RotateAt(rotation_amount, point1)

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mx

                        ' 16 by 38 at (x - 3, y - 14): x - 3 + 8 = x + 5 and y - 14 + 19 = y + 5.
                        g.DrawImage(Me.PicBsf2_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_x(i) - 3, ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_y(i) - 14), New Size(16, 38)), New Rectangle(New Point(0, 0), New Size(16, 38)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mx.Dispose()

                    End If
                End If
            Next
        End If
        ' On background 5 this group draws PicSt5_S_Ktf6_5_Val0_0 at 28 by 58, the same image and
        ' rectangle the Val1_0_0 method uses on that background, so both groups look alike there.
        If m_Back_No = 5 Then

            For i = 0 To 60 - 1

                If (ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_active(i) = 1) Then
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_bonbon(i) = 0 Then ' 00:Iki 01:Bomb

                        ' Make the matrix.
                        Dim mx As New System.Drawing.Drawing2D.Matrix()

                        ' Rotate
                        Dim point1 As New Point(ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_x(i) + 5, ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_y(i) + 5)
                        Dim rotation_amount = CInt(-90.0 + ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(i) * 180.0 / Math.PI)
                        mx.RotateAt(rotation_amount, point1)

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mx

                        ' 28 by 58 at (x - 9, y - 24): x - 9 + 14 = x + 5 and y - 24 + 29 = y + 5.
                        g.DrawImage(Me.PicSt5_S_Ktf6_5_Val0_0.Image, New Rectangle(New Point(ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_x(i) - 9, ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_y(i) - 24), New Size(28, 58)), New Rectangle(New Point(0, 0), New Size(28, 58)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mx.Dispose()

                    End If
                End If
            Next
        End If


    End Sub

#End Region

#Region "Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0"

    ' Draw Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0
    Public Sub DrawTeki1_1_56_St3_V6_Tw_Enk_Val1_0_0(CanvasWork As Bitmap)


        ' Same two-branch structure as the method above for a second 60-entry group; only the
        ' background 3 image differs, while background 5 reuses the same sprite.
        If m_Back_No = 3 Then

            For i = 0 To 60 - 1

                If (ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_active(i) = 1) Then
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_bonbon(i) = 0 Then ' 00:Iki 01:Bomb

                        ' Make the matrix.
                        Dim mx As New System.Drawing.Drawing2D.Matrix()

                        ' Rotate
                        Dim point1 As New Point(ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_x(i) + 5, ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_y(i) + 5)
                        Dim rotation_amount = CInt(-90.0 + ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dr(i) * 180.0 / Math.PI)
                        mx.RotateAt(rotation_amount, point1)

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mx

                        ' 50 by 50 at (x - 20, y - 20) centres on the pivot: x - 20 + 25 = x + 5,
                        ' and the same holds for y.
                        g.DrawImage(Me.PicBsf2_5_Val01.Image, New Rectangle(New Point(ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_x(i) - 20, ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_y(i) - 20), New Size(50, 50)), New Rectangle(New Point(0, 0), New Size(50, 50)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mx.Dispose()

                    End If
                End If
            Next
        End If
        If m_Back_No = 5 Then

            For i = 0 To 60 - 1

                If (ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_active(i) = 1) Then
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_bonbon(i) = 0 Then ' 00:Iki 01:Bomb

                        ' Make the matrix.
                        Dim mx As New System.Drawing.Drawing2D.Matrix()

                        ' Rotate
                        Dim point1 As New Point(ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_x(i) + 5, ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_y(i) + 5)
                        Dim rotation_amount = CInt(-90.0 + ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dr(i) * 180.0 / Math.PI)
                        mx.RotateAt(rotation_amount, point1)

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mx

                        ' Identical copy to the background 5 branch of the previous method, with
                        ' this group's coordinates.
                        g.DrawImage(Me.PicSt5_S_Ktf6_5_Val0_0.Image, New Rectangle(New Point(ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_x(i) - 9, ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_y(i) - 24), New Size(28, 58)), New Rectangle(New Point(0, 0), New Size(28, 58)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mx.Dispose()

                    End If
                End If
            Next
        End If


    End Sub

#End Region

#Region "Teki1_1_56_St3_V36_Val0_0_0"

    ' Draw Teki1_1_56_St3_V36_Val0_0_0
    Public Sub DrawTeki1_1_56_St3_V36_Val0_0_0(CanvasWork As Bitmap)


        ' This group has 36 entries and draws only on background 3, so its arrays need at least 36
        ' elements and are skipped entirely on other backgrounds.
        If m_Back_No = 3 Then

            For i = 0 To 36 - 1

                If (ch_Teki1_1_56_St3_V36_Val0_0_0_active(i) = 1) Then
                    If ch_Teki1_1_56_St3_V36_Val0_0_0_bonbon(i) = 0 Then ' 00:Iki 01:Bomb

                        ' Make the matrix.
                        Dim mx As New System.Drawing.Drawing2D.Matrix()

                        ' Rotate
                        Dim point1 As New Point(ch_Teki1_1_56_St3_V36_Val0_0_0_x(i) + 5, ch_Teki1_1_56_St3_V36_Val0_0_0_y(i) + 5)
                        Dim rotation_amount = CInt(-90.0 + ch_Teki1_1_56_St3_V36_Val0_0_0_dr(i) * 180.0 / Math.PI)
                        mx.RotateAt(rotation_amount, point1)

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mx

                        ' 46 by 44 at (x - 18, y - 17): x - 18 + 23 = x + 5 and y - 17 + 22 = y +
                        ' 5.
                        g.DrawImage(Me.PicBsf2_2_Val02.Image, New Rectangle(New Point(ch_Teki1_1_56_St3_V36_Val0_0_0_x(i) - 18, ch_Teki1_1_56_St3_V36_Val0_0_0_y(i) - 17), New Size(46, 44)), New Rectangle(New Point(0, 0), New Size(46, 44)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mx.Dispose()

                    End If
                End If
            Next
        End If


    End Sub

    ' Draw Teki1_1_56_St3_V36_Val0_0_1
    Public Sub DrawTeki1_1_56_St3_V36_Val0_0_1(CanvasWork As Bitmap)


        ' Draws exactly as the method above, with the same image, size and offsets, but reads the
        ' separate Val0_0_1 arrays, so the two 36-entry groups can be filled and cleared
        ' independently.
        If m_Back_No = 3 Then

            For i = 0 To 36 - 1

                If (ch_Teki1_1_56_St3_V36_Val0_0_1_active(i) = 1) Then
                    If ch_Teki1_1_56_St3_V36_Val0_0_1_bonbon(i) = 0 Then ' 00:Iki 01:Bomb

                        ' Make the matrix.
                        Dim mx As New System.Drawing.Drawing2D.Matrix()

                        ' Rotate
                        Dim point1 As New Point(ch_Teki1_1_56_St3_V36_Val0_0_1_x(i) + 5, ch_Teki1_1_56_St3_V36_Val0_0_1_y(i) + 5)
                        Dim rotation_amount = CInt(-90.0 + ch_Teki1_1_56_St3_V36_Val0_0_1_dr(i) * 180.0 / Math.PI)
                        mx.RotateAt(rotation_amount, point1)

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mx

                        ' Same 46 by 44 copy of PicBsf2_2_Val02 as the previous method, centred on
                        ' this group's pivot.
                        g.DrawImage(Me.PicBsf2_2_Val02.Image, New Rectangle(New Point(ch_Teki1_1_56_St3_V36_Val0_0_1_x(i) - 18, ch_Teki1_1_56_St3_V36_Val0_0_1_y(i) - 17), New Size(46, 44)), New Rectangle(New Point(0, 0), New Size(46, 44)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mx.Dispose()

                    End If
                End If
            Next
        End If


    End Sub

#End Region

#Region "Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0"
    ' Draw Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0
    Public Sub DrawTeki1_1_56_St4_V2_Yw_Enk_Val0_0_0(CanvasWork As Bitmap)


        ' The St4 groups draw only on background 4; the outer test skips the 20-entry loop
        ' completely otherwise, so the arrays are only read when the background matches.
        If m_Back_No = 4 Then

            For i = 0 To 20 - 1

                If (ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_active(i) = 1) Then
                    If ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_bonbon(i) = 0 Then ' 00:Iki 01:Bomb

                        If m_Back_No = 4 Then

                            ' Make the matrix.
                            Dim mx As New System.Drawing.Drawing2D.Matrix()

                            ' Rotate
                            Dim point1 As New Point(ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_x(i) + 5, ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_y(i) + 5)
                            ' The rotation follows the same formula as every other group, so dr =
                            ' π/2 leaves this sprite unrotated.
                            Dim rotation_amount = CInt(-90.0 + ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dr(i) * 180.0 / Math.PI)
                            mx.RotateAt(rotation_amount, point1)

                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            g.Transform = mx

                            ' The largest sprite here: 56 by 60 at (x - 23, y - 25), whose centre
                            ' is (x - 23 + 28, y - 25 + 30) = (x + 5, y + 5).
                            g.DrawImage(Me.PicBsf3_2_Val01.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_x(i) - 23, ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_y(i) - 25), New Size(56, 60)), New Rectangle(New Point(0, 0), New Size(56, 60)), GraphicsUnit.Pixel)
                            g.Dispose()
                            mx.Dispose()
                        End If

                    End If
                End If
            Next
        End If

    End Sub

#End Region

#Region "Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0"
    ' Draw Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0
    Public Sub DrawTeki1_1_56_St4_V2_Tw_Enk_Val0_0_0(CanvasWork As Bitmap)


        ' 20-entry group drawn only on background 4 with the PicBsf3_1_Val01 image.
        If m_Back_No = 4 Then

            For i = 0 To 20 - 1

                If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_active(i) = 1) Then
                    If ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_bonbon(i) = 0 Then ' 00:Iki 01:Bomb

                        If m_Back_No = 4 Then

                            ' Make the matrix.
                            Dim mx As New System.Drawing.Drawing2D.Matrix()

                            ' Rotate
                            Dim point1 As New Point(ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_x(i) + 5, ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_y(i) + 5)
                            Dim rotation_amount = CInt(-90.0 + ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_dr(i) * 180.0 / Math.PI)
                            mx.RotateAt(rotation_amount, point1)

                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            g.Transform = mx

                            ' 20 by 42 at (x - 5, y - 16): x - 5 + 10 = x + 5 and y - 16 + 21 = y
                            ' + 5.
                            g.DrawImage(Me.PicBsf3_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_x(i) - 5, ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_y(i) - 16), New Size(20, 42)), New Rectangle(New Point(0, 0), New Size(20, 42)), GraphicsUnit.Pixel)
                            g.Dispose()
                            mx.Dispose()
                        End If

                    End If
                End If
            Next
        End If


    End Sub

#End Region

#Region "Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0"
    ' Draw Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0
    Public Sub DrawTeki1_1_56_St4_V2_Tw_Enk_Val1_0_0(CanvasWork As Bitmap)


        ' 20-entry group drawn only on background 4 with the PicBsf3_0_Val02 image, reading its
        ' own Val1_0_0 arrays.
        If m_Back_No = 4 Then

            For i = 0 To 20 - 1

                If (ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_active(i) = 1) Then
                    If ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_bonbon(i) = 0 Then ' 00:Iki 01:Bomb

                        If m_Back_No = 4 Then

                            ' Make the matrix.
                            Dim mx As New System.Drawing.Drawing2D.Matrix()

                            ' Rotate
                            Dim point1 As New Point(ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_x(i) + 5, ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_y(i) + 5)
                            Dim rotation_amount = CInt(-90.0 + ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_dr(i) * 180.0 / Math.PI)
                            mx.RotateAt(rotation_amount, point1)

                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            g.Transform = mx

                            ' 26 by 44 at (x - 8, y - 17): x - 8 + 13 = x + 5 and y - 17 + 22 = y
                            ' + 5, matching the pivot like every other group.
                            g.DrawImage(Me.PicBsf3_0_Val02.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_x(i) - 8, ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_y(i) - 17), New Size(26, 44)), New Rectangle(New Point(0, 0), New Size(26, 44)), GraphicsUnit.Pixel)
                            g.Dispose()
                            mx.Dispose()
                        End If

                    End If
                End If
            Next
        End If


    End Sub

#End Region

End Class
