' Draws enemy sprites onto a bitmap supplied by the caller, with one Public Sub per enemy group,
' each reading its own set of parallel arrays indexed by slot. A slot is drawn only when its
' active entry is 1 and its bonbon entry is 0. Its dr value, in radians, sets a rotation about the
' point (x + 5, y + 5), which is also the centre of every base sprite rectangle, so each sprite
' turns in place. The current m_Back_No value decides which groups draw at all and, for the Stage4
' group, which image is used. When a slot's stf entry is 1, an extra 36×38 overlay is drawn over
' the sprite and the flag is cleared. None of the methods clear the canvas, so the caller's call
' order decides which group ends up on top where sprites overlap.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Media

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
    '****************************************************************
    '                   敵の描画(第１区中盤Stage2)
    '****************************************************************
    Public Sub DrawTeki1_1_Toujyou_56_St2_V7_Val0_0_1(ByVal CanvasWork As Bitmap)
        ' The whole group is skipped unless m_Back_No is 2. In that case nothing is drawn, and any
        ' stf flags that are set stay at 1 until a call made while m_Back_No is 2.
        If m_Back_No = 2 Then

            Dim i As Integer
            ' The range 0 To 69 assumes each array of this group has at least 70 elements. A
            ' shorter array would throw IndexOutOfRangeException on the first missing index.
            For i = 0 To 69
                ' Only slots whose active entry is exactly 1 are drawn. Any other value, such as 0
                ' or 2, leaves the slot invisible for this frame.
                If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_active(i) = 1 Then
                    ' A slot with a nonzero bonbon entry is not drawn here, even when it is
                    ' active.
                    If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_bonbon(i) = 0 Then
                        If m_Back_No = 2 Then
                            Dim g As Graphics
                            Dim mx As New Matrix()
                            ' The angle is -90 plus dr converted from radians to degrees, then
                            ' rounded by CInt to whole degrees. For example, dr = 0 gives -90, dr
                            ' = PI/2 gives 0 (no rotation) and dr = PI gives 90. The pivot (x + 5,
                            ' y + 5) matches the centre of the 22×42 rectangle drawn next: x - 6 +
                            ' 11 = x + 5 and y - 16 + 21 = y + 5.
                            mx.RotateAt(CInt(-90 + ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dr(i) * 180 / Math.PI), New Point(ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_x(i) + 5, ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_y(i) + 5))
                            ' A new Graphics object is made for each sprite because the rotation
                            ' is set on that object. Reusing one Graphics would carry the previous
                            ' sprite's transform over unless it were reset.
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = mx
                            ' The source and destination rectangles have the same 22×42 size, so
                            ' the top-left 22×42 pixels of the image are copied without scaling
                            ' and then rotated by the transform.
                            g.DrawImage(PicBsf1_5_Val01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_x(i) - 6, ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_y(i) - 16), New Size(22, 42)), New Rectangle(New Point(0, 0), New Size(22, 42)), GraphicsUnit.Pixel)
                            ' The overlay uses the same rotated Graphics, so it turns with the
                            ' sprite. Its 36×38 rectangle at (x - 13, y - 42) is centred at (x +
                            ' 5, y - 23), which is 28 pixels above the sprite's centre in the
                            ' sprite's own rotated frame.
                            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_stf(i) = 1 Then
                                g.DrawImage(PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_x(i) - 13, ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_y(i) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                                ' Clearing the flag right after drawing means one set of stf
                                ' produces the overlay for a single drawn frame. Whatever sets stf
                                ' must set it again for the overlay to keep showing.
                                ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_stf(i) = 0
                            End If
                            ' The Graphics and the Matrix are disposed for each slot, so no GDI+
                            ' object is kept between iterations or between calls.
                            g.Dispose()
                            mx.Dispose()
                        End If
                    End If
                End If
            Next i
        End If
    End Sub

    '****************************************************************
    '                   敵の描画(第１区中盤Stage2)
    '****************************************************************
    Public Sub DrawTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_0(ByVal CanvasWork As Bitmap)
        ' This group uses the same m_Back_No = 2 gate as the group above, but it has a larger slot
        ' count and a smaller sprite.
        If m_Back_No = 2 Then

            Dim i As Integer
            ' There are 180 slots, 0 To 179, so each of this group's arrays needs at least 180
            ' elements.
            For i = 0 To 179
                If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_active(i) = 1 Then
                    If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_bonbon(i) = 0 Then

                        If m_Back_No = 2 Then

                            Dim g As Graphics
                            Dim mx As New Matrix()
                            ' The rotation matches the other groups: -90 degrees plus dr in
                            ' degrees, about (x + 5, y + 5).
                            mx.RotateAt(CInt(-90 + ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_dr(i) * 180 / Math.PI), New Point(ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_x(i) + 5, ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_y(i) + 5))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = mx
                            ' The 18×36 rectangle at (x - 4, y - 13) is centred at x - 4 + 9 = x +
                            ' 5 and y - 13 + 18 = y + 5, which is the rotation pivot. The sprite
                            ' therefore spins about its own middle.
                            g.DrawImage(PicBsf1_5_Val03.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_x(i) - 4, ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_y(i) - 13), New Size(18, 36)), New Rectangle(New Point(0, 0), New Size(18, 36)), GraphicsUnit.Pixel)
                            If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_stf(i) = 1 Then
                                ' The same 36×38 overlay image and offsets are shared by every
                                ' group that has an stf array, so changing that image affects all
                                ' of them.
                                g.DrawImage(PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_x(i) - 13, ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_y(i) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                                ' Resetting stf only when the slot was actually drawn means a flag
                                ' set on an inactive or bonbon slot stays pending until the slot
                                ' is drawn.
                                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_stf(i) = 0
                            End If
                            g.Dispose()
                            mx.Dispose()
                        End If
                    End If
                End If
            Next i
        End If
    End Sub

    '****************************************************************
    '                   敵の描画(第１区中盤Stage2)
    '****************************************************************
    Public Sub DrawTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_1(ByVal CanvasWork As Bitmap)
        ' This is a second 180-slot group drawn under the same m_Back_No = 2 gate, with its own
        ' _0_1 arrays but the same image and geometry as the _0_0 group.
        If m_Back_No = 2 Then

            Dim i As Integer
            For i = 0 To 179
                If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_active(i) = 1 Then
                    If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_bonbon(i) = 0 Then
                        If m_Back_No = 2 Then
                            Dim g As Graphics
                            Dim mx As New Matrix()
                            mx.RotateAt(CInt(-90 + ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_dr(i) * 180 / Math.PI), New Point(ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_x(i) + 5, ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_y(i) + 5))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = mx
                            ' The image and offsets are the same as the _0_0 group, so the two
                            ' groups look identical and differ only in the state arrays they read.
                            g.DrawImage(PicBsf1_5_Val03.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_x(i) - 4, ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_y(i) - 13), New Size(18, 36)), New Rectangle(New Point(0, 0), New Size(18, 36)), GraphicsUnit.Pixel)
                            If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_stf(i) = 1 Then
                                g.DrawImage(PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_x(i) - 13, ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_y(i) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_stf(i) = 0
                            End If
                            g.Dispose()
                            mx.Dispose()
                        End If
                    End If
                End If
            Next i
        End If
    End Sub

    '****************************************************************
    '                   敵の描画(第１区中盤Stage2)
    '****************************************************************
    Public Sub DrawTeki1_1_Toujyou_56_St2_V40_Val0_0_0(ByVal CanvasWork As Bitmap)
        ' Unlike the Stage2 groups above, this one tests m_Back_No inside the loop for each active
        ' slot rather than once before the loop. The visible result is the same: nothing is drawn
        ' unless it is 2.
        Dim i As Integer
        ' There are 40 slots, 0 To 39. This group has no stf handling, so its slots never get the
        ' overlay here.
        For i = 0 To 39
            If ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_active(i) = 1 Then
                If ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_bonbon(i) = 0 Then
                    ' The stage test comes after the active and bonbon tests, so the arrays are
                    ' read for every slot even when m_Back_No rules the drawing out.
                    If m_Back_No = 2 Then
                        Dim g As Graphics
                        Dim mx As New Matrix()
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_dr(i) * 180 / Math.PI), New Point(ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_x(i) + 5, ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_y(i) + 5))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mx
                        ' The 22×42 rectangle at (x - 6, y - 16) centres on (x + 5, y + 5), which
                        ' keeps the pivot at the sprite's middle, as in the 70-slot group.
                        g.DrawImage(PicBsf2_2_Val03.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_x(i) - 6, ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_y(i) - 16), New Size(22, 42)), New Rectangle(New Point(0, 0), New Size(22, 42)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mx.Dispose()
                    End If
                End If
            End If
        Next i
    End Sub

    '****************************************************************
    '                   敵の描画(第１区中盤Stage2)
    '****************************************************************
    Public Sub DrawTeki1_1_Toujyou_56_St2_V40_Val0_0_1(ByVal CanvasWork As Bitmap)
        Dim i As Integer
        ' This 40-slot loop mirrors the _0_0 group but reads the _0_1 arrays. As with its twin, it
        ' has no overlay step.
        For i = 0 To 39
            If ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_active(i) = 1 Then
                If ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_bonbon(i) = 0 Then
                    If m_Back_No = 2 Then
                        Dim g As Graphics
                        Dim mx As New Matrix()
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_dr(i) * 180 / Math.PI), New Point(ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_x(i) + 5, ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_y(i) + 5))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mx
                        ' The image and placement are the same as the _0_0 twin.
                        g.DrawImage(PicBsf2_2_Val03.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_x(i) - 6, ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_y(i) - 16), New Size(22, 42)), New Rectangle(New Point(0, 0), New Size(22, 42)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mx.Dispose()
                    End If
                End If
            End If
        Next i
    End Sub

    '****************************************************************
    '                   敵の描画(第１区中盤Stage3)
    '****************************************************************
    Public Sub DrawTeki1_1_Toujyou_56_St3_V9_Val0_0_0(ByVal CanvasWork As Bitmap)
        ' The Stage3 groups draw when m_Back_No is either 3 or 5, so with 5 they share the canvas
        ' with the Stage4 group's m_Back_No = 5 branch below.
        If m_Back_No = 3 Or m_Back_No = 5 Then
            Dim i As Integer
            ' There are 90 slots, 0 To 89. No second stage test sits inside the loop here; the
            ' single outer test covers every slot.
            For i = 0 To 89
                If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_active(i) = 1 Then
                    If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_bonbon(i) = 0 Then
                        Dim g As Graphics
                        Dim mx As New Matrix()
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dr(i) * 180 / Math.PI), New Point(ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_x(i) + 5, ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_y(i) + 5))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mx
                        ' This uses the same image and 22×42 geometry as the Stage2 40-slot
                        ' groups, centred on the (x + 5, y + 5) pivot.
                        g.DrawImage(PicBsf2_2_Val03.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_x(i) - 6, ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_y(i) - 16), New Size(22, 42)), New Rectangle(New Point(0, 0), New Size(22, 42)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_stf(i) = 1 Then
                            g.DrawImage(PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_x(i) - 13, ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_y(i) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_stf(i) = 0
                        End If
                        g.Dispose()
                        mx.Dispose()
                    End If
                End If
            Next i
        End If
    End Sub

    '****************************************************************
    '                   敵の描画(第１区中盤Stage3)
    '****************************************************************
    Public Sub DrawTeki1_1_Toujyou_56_St3_V9_Val0_0_1(ByVal CanvasWork As Bitmap)
        If m_Back_No = 3 Or m_Back_No = 5 Then
            Dim i As Integer
            ' This 90-slot loop repeats the _0_0 logic over the _0_1 arrays, including the stf
            ' overlay and its one-shot reset.
            For i = 0 To 89
                If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_active(i) = 1 Then
                    If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_bonbon(i) = 0 Then
                        Dim g As Graphics
                        Dim mx As New Matrix()
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dr(i) * 180 / Math.PI), New Point(ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_x(i) + 5, ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_y(i) + 5))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mx
                        g.DrawImage(PicBsf2_2_Val03.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_x(i) - 6, ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_y(i) - 16), New Size(22, 42)), New Rectangle(New Point(0, 0), New Size(22, 42)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_stf(i) = 1 Then
                            g.DrawImage(PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_x(i) - 13, ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_y(i) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                            ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_stf(i) = 0
                        End If
                        g.Dispose()
                        mx.Dispose()
                    End If
                End If
            Next i
        End If
    End Sub

    '****************************************************************
    '                   敵の描画(第１区中盤Stage3)
    '****************************************************************
    Public Sub DrawTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_0(ByVal CanvasWork As Bitmap)
        ' This is the largest group in this set, with 240 slots drawn when m_Back_No is 3 or 5.
        If m_Back_No = 3 Or m_Back_No = 5 Then
            Dim i As Integer
            ' With 240 iterations, each active, not-bonbon slot creates and disposes its own
            ' Graphics and Matrix. Drawing cost grows with the number of such slots, not with the
            ' array length alone.
            For i = 0 To 239
                If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_active(i) = 1 Then
                    If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_bonbon(i) = 0 Then
                        Dim g As Graphics
                        Dim mx As New Matrix()
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dr(i) * 180 / Math.PI), New Point(ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_x(i) + 5, ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_y(i) + 5))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mx
                        ' The 24×42 rectangle at (x - 7, y - 16) centres on x - 7 + 12 = x + 5 and
                        ' y - 16 + 21 = y + 5. The wider sprite needs the extra pixel of left
                        ' offset to keep that centre.
                        g.DrawImage(PicBsf1_6_Val01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_x(i) - 7, ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_y(i) - 16), New Size(24, 42)), New Rectangle(New Point(0, 0), New Size(24, 42)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_stf(i) = 1 Then
                            g.DrawImage(PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_x(i) - 13, ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_y(i) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_stf(i) = 0
                        End If
                        g.Dispose()
                        mx.Dispose()
                    End If
                End If
            Next i
        End If
    End Sub

    '****************************************************************
    '                   敵の描画(第１区中盤Stage3)
    '****************************************************************
    Public Sub DrawTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_1(ByVal CanvasWork As Bitmap)
        If m_Back_No = 3 Or m_Back_No = 5 Then
            Dim i As Integer
            ' This 240-slot loop matches the _0_0 group over the _0_1 arrays, with the same image,
            ' offsets and stf handling.
            For i = 0 To 239
                If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_active(i) = 1 Then
                    If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_bonbon(i) = 0 Then
                        Dim g As Graphics
                        Dim mx As New Matrix()
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dr(i) * 180 / Math.PI), New Point(ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_x(i) + 5, ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_y(i) + 5))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mx
                        g.DrawImage(PicBsf1_6_Val01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_x(i) - 7, ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_y(i) - 16), New Size(24, 42)), New Rectangle(New Point(0, 0), New Size(24, 42)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_stf(i) = 1 Then
                            g.DrawImage(PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_x(i) - 13, ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_y(i) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                            ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_stf(i) = 0
                        End If
                        g.Dispose()
                        mx.Dispose()
                    End If
                End If
            Next i
        End If
    End Sub

    '****************************************************************
    '                   敵の描画(第１区中盤Stage3)
    '****************************************************************
    Public Sub DrawTeki1_1_Toujyou_56_St3_V60_Val0_0_0(ByVal CanvasWork As Bitmap)
        ' These 60-slot groups draw under the same 3-or-5 gate but have no stf overlay.
        If m_Back_No = 3 Or m_Back_No = 5 Then
            Dim i As Integer
            For i = 0 To 59
                If ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_active(i) = 1 Then
                    If ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_bonbon(i) = 0 Then
                        Dim g As Graphics
                        Dim mx As New Matrix()
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_dr(i) * 180 / Math.PI), New Point(ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_x(i) + 5, ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_y(i) + 5))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mx
                        ' The 16×38 rectangle at (x - 3, y - 14) centres on x - 3 + 8 = x + 5 and
                        ' y - 14 + 19 = y + 5. The narrowest sprite here still rotates about its
                        ' own middle.
                        g.DrawImage(PicBsf2_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_x(i) - 3, ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_y(i) - 14), New Size(16, 38)), New Rectangle(New Point(0, 0), New Size(16, 38)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mx.Dispose()
                    End If
                End If
            Next i
        End If
    End Sub

    '****************************************************************
    '                   敵の描画(第１区中盤Stage3)
    '****************************************************************
    Public Sub DrawTeki1_1_Toujyou_56_St3_V60_Val0_0_1(ByVal CanvasWork As Bitmap)
        ' This loop is the _0_1 twin of the 60-slot group above, with the same image and
        ' placement.
        If m_Back_No = 3 Or m_Back_No = 5 Then
            Dim i As Integer
            For i = 0 To 59
                If ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_active(i) = 1 Then
                    If ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_bonbon(i) = 0 Then
                        Dim g As Graphics
                        Dim mx As New Matrix()
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_dr(i) * 180 / Math.PI), New Point(ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_x(i) + 5, ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_y(i) + 5))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mx
                        g.DrawImage(PicBsf2_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_x(i) - 3, ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_y(i) - 14), New Size(16, 38)), New Rectangle(New Point(0, 0), New Size(16, 38)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mx.Dispose()
                    End If
                End If
            Next i
        End If
    End Sub

    '****************************************************************
    '                   敵の描画(56面中盤Stage4)
    '****************************************************************
    Public Sub DrawTeki1_1_56_St4_V20_En6_Val0_0_0(ByVal CanvasWork As Bitmap)
        ' This group has two branches. With m_Back_No = 4 it draws one image, and with 5 it draws
        ' another from the same arrays. Because m_Back_No cannot equal both, at most one branch
        ' runs in a call.
        If m_Back_No = 4 Then
            Dim i As Integer
            ' Both branches walk 120 slots, 0 To 119, over the same arrays, so the slot state is
            ' shared and only the image differs between stages 4 and 5.
            For i = 0 To 119
                If ch_Teki1_1_56_St4_V20_En6_Val0_0_0_active(i) = 1 Then
                    If ch_Teki1_1_56_St4_V20_En6_Val0_0_0_bonbon(i) = 0 Then
                        Dim g As Graphics
                        Dim mx As New Matrix()
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dr(i) * 180 / Math.PI), New Point(ch_Teki1_1_56_St4_V20_En6_Val0_0_0_x(i) + 5, ch_Teki1_1_56_St4_V20_En6_Val0_0_0_y(i) + 5))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mx
                        ' With m_Back_No = 4, the 20×42 rectangle at (x - 5, y - 16) is centred on
                        ' (x + 5, y + 5), the same pivot used by the rotation.
                        g.DrawImage(PicBsf3_4_Val04.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V20_En6_Val0_0_0_x(i) - 5, ch_Teki1_1_56_St4_V20_En6_Val0_0_0_y(i) - 16), New Size(20, 42)), New Rectangle(New Point(0, 0), New Size(20, 42)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_56_St4_V20_En6_Val0_0_0_stf(i) = 1 Then
                            ' This overlay is drawn only in the branch that actually runs, so stf
                            ' is reset by whichever stage is active at the time.
                            g.DrawImage(PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V20_En6_Val0_0_0_x(i) - 13, ch_Teki1_1_56_St4_V20_En6_Val0_0_0_y(i) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                            ch_Teki1_1_56_St4_V20_En6_Val0_0_0_stf(i) = 0
                        End If
                        g.Dispose()
                        mx.Dispose()
                    End If
                End If
            Next i
        End If
        ' With m_Back_No = 5, the same slots are drawn with the 24×42 image used by the Stage3
        ' 240-slot groups. In that stage all of these groups draw onto the same canvas.
        If m_Back_No = 5 Then
            Dim i As Integer
            For i = 0 To 119
                If ch_Teki1_1_56_St4_V20_En6_Val0_0_0_active(i) = 1 Then
                    If ch_Teki1_1_56_St4_V20_En6_Val0_0_0_bonbon(i) = 0 Then
                        Dim g As Graphics
                        Dim mx As New Matrix()
                        mx.RotateAt(CInt(-90 + ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dr(i) * 180 / Math.PI), New Point(ch_Teki1_1_56_St4_V20_En6_Val0_0_0_x(i) + 5, ch_Teki1_1_56_St4_V20_En6_Val0_0_0_y(i) + 5))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mx
                        ' The left offset changes from -5 to -7 because this sprite is 4 pixels
                        ' wider. The centre stays at x + 5 and the rotation still pivots on it.
                        g.DrawImage(PicBsf1_6_Val01.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V20_En6_Val0_0_0_x(i) - 7, ch_Teki1_1_56_St4_V20_En6_Val0_0_0_y(i) - 16), New Size(24, 42)), New Rectangle(New Point(0, 0), New Size(24, 42)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_56_St4_V20_En6_Val0_0_0_stf(i) = 1 Then
                            g.DrawImage(PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V20_En6_Val0_0_0_x(i) - 13, ch_Teki1_1_56_St4_V20_En6_Val0_0_0_y(i) - 14 - 28), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                            ch_Teki1_1_56_St4_V20_En6_Val0_0_0_stf(i) = 0
                        End If
                        ' The objects are disposed here just as in the stage 4 branch, so neither
                        ' branch leaves GDI+ objects behind when the method returns.
                        g.Dispose()
                        mx.Dispose()
                    End If
                End If
            Next i
        End If
    End Sub


End Class
