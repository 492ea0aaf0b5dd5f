' Draws enemy slots onto the given bitmap, each sprite rotated to its stored heading, for
' whichever index groups the current m_Back_No selects. Each slot is read from the shared 2D
' arrays ch_Teki1_1_V2_C_Tw_Val0_0_0_active, _bonbon, _x, _y, _dr and _stf. The first index picks
' a group and the second picks a slot from 0 to 19. m_Back_No decides which groups are drawn and
' which image each group uses. The only state this code changes is _stf, which is cleared after
' its overlay is drawn, so the overlay shows once, on the next call that draws that slot. Groups
' are painted in the order listed, so later ones cover earlier ones where they overlap.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	'背景1.111
    '発射の為の変数
    '実行許可フラグ

    Public Sub DrawTeki1_1_V2_C_Tw_Val0_0_0(ByVal CanvasWork As Bitmap)

        'ローカル変数宣言
        Dim i_1_1_S_Rock1 As Integer
        ' Second array index. Every group loop walks it from 0 to 19, so each first index
        ' contributes twenty slots.
        Dim i_1_1_S_Rock2 As Integer
        Dim PosX As Single
        Dim PosY As Single
        ' bm and g are created anew for every sprite that is drawn and disposed before the next
        ' one, so no transform or drawing surface carries over from one slot to another.
        Dim bm As Drawing2D.Matrix
        Dim g As Graphics

        ' m_Back_No selects the stage. Values 2, 3, 4 and 5 each have their own block below, and
        ' any other value leaves CanvasWork untouched.
        If m_Back_No = 2 Then

            ' In stage 2 only first indices 28 to 30 are drawn, all with the same 28 by 40 image.
            For i_1_1_S_Rock1 = 28 To 30
                For i_1_1_S_Rock2 = 0 To 19
                    ' A slot is drawn only when its active flag is 1 and its bonbon flag is 0. Any
                    ' other value of either skips the slot, including its pending _stf overlay,
                    ' which then stays set.
                    If (ch_Teki1_1_V2_C_Tw_Val0_0_0_active(i_1_1_S_Rock1, i_1_1_S_Rock2) = 1) Then
                        If (ch_Teki1_1_V2_C_Tw_Val0_0_0_bonbon(i_1_1_S_Rock1, i_1_1_S_Rock2) = 0) Then
                            ' This restates the stage and range that the enclosing If and For
                            ' already fix, so it is always true inside this loop. If a loop range
                            ' is changed, this test must change with it, or indices outside the
                            ' old range stop drawing.
                            If (m_Back_No = 2 And (i_1_1_S_Rock1 >= 28 And i_1_1_S_Rock1 <= 30)) Then
                                bm = New Drawing2D.Matrix
                                ' Converts the heading from radians to degrees, subtracts 90, and
                                ' CInt rounds the result to a whole degree. For example, dr = π/2
                                ' gives -90 + 90 = 0, so the image is drawn unrotated. dr = 1.0
                                ' gives -90 + 57.30 = -32.70, which rounds to -33. The pivot (x+5,
                                ' y+5) is the image centre, so the sprite turns in place.
                                bm.RotateAt(CInt(-90 + (ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i_1_1_S_Rock1, i_1_1_S_Rock2) * 180 / Math.PI)), New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) + 5, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) + 5))
                                ' The Graphics is opened on the caller's bitmap, so all drawing
                                ' lands directly in CanvasWork. The transform set next applies to
                                ' both images drawn through g.
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = bm
                                ' Source and destination are both 28 by 40, so the image is not
                                ' scaled. Its top-left corner (x-9, y-15) puts its centre at
                                ' (x-9+14, y-15+20) = (x+5, y+5), which is the rotation pivot.
                                ' Every group below keeps this centring with its own size.
                                g.DrawImage(PicKtk1_1_Val02.Image, New Rectangle(New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) - 9, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) - 15), New Size(28, 40)), New Rectangle(New Point(0, 0), New Size(28, 40)), GraphicsUnit.Pixel)
                                ' An _stf value of 1 adds an 18 by 18 overlay, drawn through the
                                ' same rotated Graphics, so it turns with the sprite about the
                                ' same pivot.
                                If (ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(i_1_1_S_Rock1, i_1_1_S_Rock2) = 1) Then
                                    ' The top-left corner (x-4, y-10-18) = (x-4, y-28) centres the
                                    ' overlay at (x+5, y-19). That is horizontally on the sprite
                                    ' and 24 pixels above the pivot before rotation. This position
                                    ' is the same for every group regardless of sprite size.
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) - 4, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ' Clearing the flag right after drawing makes the overlay a
                                    ' one-draw event. It reappears only when other code sets _stf
                                    ' to 1 again.
                                    ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(i_1_1_S_Rock1, i_1_1_S_Rock2) = 0
                                End If
                                ' Both GDI+ objects hold unmanaged resources and are released per
                                ' sprite, so a frame with many live slots does not build up
                                ' undisposed objects.
                                g.Dispose()
                                bm.Dispose()
                            End If
                        End If
                    End If
                Next
            Next
        End If

        ' Stage 3 draws three groups in turn: 19 to 21, 22 to 25 and 28 to 30. Each loop finishes
        ' before the next starts, so where they overlap the later group is painted on top.
        If m_Back_No = 3 Then

            For i_1_1_S_Rock1 = 19 To 21
                For i_1_1_S_Rock2 = 0 To 19
                    If (ch_Teki1_1_V2_C_Tw_Val0_0_0_active(i_1_1_S_Rock1, i_1_1_S_Rock2) = 1) Then
                        If (ch_Teki1_1_V2_C_Tw_Val0_0_0_bonbon(i_1_1_S_Rock1, i_1_1_S_Rock2) = 0) Then
                            If (m_Back_No = 3 And (i_1_1_S_Rock1 >= 19 And i_1_1_S_Rock1 <= 21)) Then
                                bm = New Drawing2D.Matrix
                                ' The same conversion as in stage 2. dr = π gives -90 + 180 = 90
                                ' degrees, and dr = 3π/2 gives 180, a half turn from the unrotated
                                ' image.
                                bm.RotateAt(CInt(-90 + (ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i_1_1_S_Rock1, i_1_1_S_Rock2) * 180 / Math.PI)), New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) + 5, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = bm
                                ' An 18 by 32 image at (x-4, y-11), centred at (x-4+9, y-11+16) =
                                ' (x+5, y+5).
                                g.DrawImage(PicKtf7_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) - 4, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) - 11), New Size(18, 32)), New Rectangle(New Point(0, 0), New Size(18, 32)), GraphicsUnit.Pixel)
                                If (ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(i_1_1_S_Rock1, i_1_1_S_Rock2) = 1) Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) - 4, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(i_1_1_S_Rock1, i_1_1_S_Rock2) = 0
                                End If
                                g.Dispose()
                                bm.Dispose()
                            End If
                        End If
                    End If
                Next
            Next

            ' Indices 22 to 25 are drawn in both stage 3 and stage 4, but with a different image
            ' in each, so the same slot data gets a different look per stage.
            For i_1_1_S_Rock1 = 22 To 25
                For i_1_1_S_Rock2 = 0 To 19
                    If (ch_Teki1_1_V2_C_Tw_Val0_0_0_active(i_1_1_S_Rock1, i_1_1_S_Rock2) = 1) Then
                        If (ch_Teki1_1_V2_C_Tw_Val0_0_0_bonbon(i_1_1_S_Rock1, i_1_1_S_Rock2) = 0) Then
                            If (m_Back_No = 3 And (i_1_1_S_Rock1 >= 22 And i_1_1_S_Rock1 <= 25)) Then
                                bm = New Drawing2D.Matrix
                                bm.RotateAt(CInt(-90 + (ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i_1_1_S_Rock1, i_1_1_S_Rock2) * 180 / Math.PI)), New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) + 5, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = bm
                                ' An 18 by 38 image at (x-4, y-14), centred at (x-4+9, y-14+19) =
                                ' (x+5, y+5).
                                g.DrawImage(PicKtf8_2_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) - 4, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) - 14), New Size(18, 38)), New Rectangle(New Point(0, 0), New Size(18, 38)), GraphicsUnit.Pixel)
                                If (ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(i_1_1_S_Rock1, i_1_1_S_Rock2) = 1) Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) - 4, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(i_1_1_S_Rock1, i_1_1_S_Rock2) = 0
                                End If
                                g.Dispose()
                                bm.Dispose()
                            End If
                        End If
                    End If
                Next
            Next

            ' These are the same indices 28 to 30 as in stage 2, but this stage draws them with a
            ' 24 by 48 image instead of the 28 by 40 one.
            For i_1_1_S_Rock1 = 28 To 30
                For i_1_1_S_Rock2 = 0 To 19
                    If (ch_Teki1_1_V2_C_Tw_Val0_0_0_active(i_1_1_S_Rock1, i_1_1_S_Rock2) = 1) Then
                        If (ch_Teki1_1_V2_C_Tw_Val0_0_0_bonbon(i_1_1_S_Rock1, i_1_1_S_Rock2) = 0) Then
                            If (m_Back_No = 3 And (i_1_1_S_Rock1 >= 28 And i_1_1_S_Rock1 <= 30)) Then
                                bm = New Drawing2D.Matrix
                                bm.RotateAt(CInt(-90 + (ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i_1_1_S_Rock1, i_1_1_S_Rock2) * 180 / Math.PI)), New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) + 5, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = bm
                                ' Centre check: (x-7+12, y-19+24) = (x+5, y+5), so the larger
                                ' image still rotates about the shared pivot.
                                g.DrawImage(PicKtk2_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) - 7, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) - 19), New Size(24, 48)), New Rectangle(New Point(0, 0), New Size(24, 48)), GraphicsUnit.Pixel)
                                If (ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(i_1_1_S_Rock1, i_1_1_S_Rock2) = 1) Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) - 4, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(i_1_1_S_Rock1, i_1_1_S_Rock2) = 0
                                End If
                                g.Dispose()
                                bm.Dispose()
                            End If
                        End If
                    End If
                Next
            Next
        End If

        ' Stage 4 draws groups 15 to 18, 22 to 25 and 41 to 45, in that order.
        If m_Back_No = 4 Then

            For i_1_1_S_Rock1 = 15 To 18
                For i_1_1_S_Rock2 = 0 To 19
                    If (ch_Teki1_1_V2_C_Tw_Val0_0_0_active(i_1_1_S_Rock1, i_1_1_S_Rock2) = 1) Then
                        If (ch_Teki1_1_V2_C_Tw_Val0_0_0_bonbon(i_1_1_S_Rock1, i_1_1_S_Rock2) = 0) Then
                            If (m_Back_No = 4 And (i_1_1_S_Rock1 >= 15 And i_1_1_S_Rock1 <= 18)) Then
                                bm = New Drawing2D.Matrix
                                bm.RotateAt(CInt(-90 + (ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i_1_1_S_Rock1, i_1_1_S_Rock2) * 180 / Math.PI)), New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) + 5, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = bm
                                ' A 22 by 46 image at (x-6, y-18), centred at (x-6+11, y-18+23) =
                                ' (x+5, y+5).
                                g.DrawImage(PicSt4_Ktf0_4_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) - 6, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) - 18), New Size(22, 46)), New Rectangle(New Point(0, 0), New Size(22, 46)), GraphicsUnit.Pixel)
                                If (ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(i_1_1_S_Rock1, i_1_1_S_Rock2) = 1) Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) - 4, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(i_1_1_S_Rock1, i_1_1_S_Rock2) = 0
                                End If
                                g.Dispose()
                                bm.Dispose()
                            End If
                        End If
                    End If
                Next
            Next

            ' This is the second group of stage 4. Its image is 28 by 56, the largest drawn in
            ' this stage.
            For i_1_1_S_Rock1 = 22 To 25
                For i_1_1_S_Rock2 = 0 To 19
                    If (ch_Teki1_1_V2_C_Tw_Val0_0_0_active(i_1_1_S_Rock1, i_1_1_S_Rock2) = 1) Then
                        If (ch_Teki1_1_V2_C_Tw_Val0_0_0_bonbon(i_1_1_S_Rock1, i_1_1_S_Rock2) = 0) Then
                            If (m_Back_No = 4 And (i_1_1_S_Rock1 >= 22 And i_1_1_S_Rock1 <= 25)) Then
                                bm = New Drawing2D.Matrix
                                bm.RotateAt(CInt(-90 + (ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i_1_1_S_Rock1, i_1_1_S_Rock2) * 180 / Math.PI)), New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) + 5, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = bm
                                ' Centre: (x-9+14, y-23+28) = (x+5, y+5). The image reaches 28
                                ' pixels above and below the pivot before rotation.
                                g.DrawImage(PicSt4_Ktf2_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) - 9, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) - 23), New Size(28, 56)), New Rectangle(New Point(0, 0), New Size(28, 56)), GraphicsUnit.Pixel)
                                If (ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(i_1_1_S_Rock1, i_1_1_S_Rock2) = 1) Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) - 4, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(i_1_1_S_Rock1, i_1_1_S_Rock2) = 0
                                End If
                                g.Dispose()
                                bm.Dispose()
                            End If
                        End If
                    End If
                Next
            Next

            ' Group 41 to 45 spans five first indices, so up to 100 slots are checked here per
            ' call.
            For i_1_1_S_Rock1 = 41 To 45
                For i_1_1_S_Rock2 = 0 To 19
                    If (ch_Teki1_1_V2_C_Tw_Val0_0_0_active(i_1_1_S_Rock1, i_1_1_S_Rock2) = 1) Then
                        If (ch_Teki1_1_V2_C_Tw_Val0_0_0_bonbon(i_1_1_S_Rock1, i_1_1_S_Rock2) = 0) Then
                            If (m_Back_No = 4 And (i_1_1_S_Rock1 >= 41 And i_1_1_S_Rock1 <= 45)) Then
                                bm = New Drawing2D.Matrix
                                bm.RotateAt(CInt(-90 + (ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i_1_1_S_Rock1, i_1_1_S_Rock2) * 180 / Math.PI)), New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) + 5, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = bm
                                ' A 16 by 42 image at (x-3, y-16), centred at (x-3+8, y-16+21) =
                                ' (x+5, y+5).
                                g.DrawImage(PicSt4_Ktf3_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) - 3, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) - 16), New Size(16, 42)), New Rectangle(New Point(0, 0), New Size(16, 42)), GraphicsUnit.Pixel)
                                If (ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(i_1_1_S_Rock1, i_1_1_S_Rock2) = 1) Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) - 4, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(i_1_1_S_Rock1, i_1_1_S_Rock2) = 0
                                End If
                                g.Dispose()
                                bm.Dispose()
                            End If
                        End If
                    End If
                Next
            Next
        End If

        ' Stage 5 draws four groups: 15 to 18, 19 to 21, 41 to 45 and 46 to 48. That is fifteen
        ' first indices, or up to 300 slots, each drawn with its own Graphics and Matrix.
        If m_Back_No = 5 Then

            For i_1_1_S_Rock1 = 15 To 18
                For i_1_1_S_Rock2 = 0 To 19
                    If (ch_Teki1_1_V2_C_Tw_Val0_0_0_active(i_1_1_S_Rock1, i_1_1_S_Rock2) = 1) Then
                        If (ch_Teki1_1_V2_C_Tw_Val0_0_0_bonbon(i_1_1_S_Rock1, i_1_1_S_Rock2) = 0) Then
                            If (m_Back_No = 5 And (i_1_1_S_Rock1 >= 15 And i_1_1_S_Rock1 <= 18)) Then
                                bm = New Drawing2D.Matrix
                                bm.RotateAt(CInt(-90 + (ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i_1_1_S_Rock1, i_1_1_S_Rock2) * 180 / Math.PI)), New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) + 5, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = bm
                                ' A 20 by 44 image at (x-5, y-17), centred at (x-5+10, y-17+22) =
                                ' (x+5, y+5).
                                g.DrawImage(PicSt5_S_Ktf1_1_Val0_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) - 5, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) - 17), New Size(20, 44)), New Rectangle(New Point(0, 0), New Size(20, 44)), GraphicsUnit.Pixel)
                                If (ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(i_1_1_S_Rock1, i_1_1_S_Rock2) = 1) Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) - 4, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(i_1_1_S_Rock1, i_1_1_S_Rock2) = 0
                                End If
                                g.Dispose()
                                bm.Dispose()
                            End If
                        End If
                    End If
                Next
            Next

            ' Groups 19 to 21 here and 41 to 45 below both use 18 by 46 images with identical
            ' offsets. They differ only in the image drawn.
            For i_1_1_S_Rock1 = 19 To 21
                For i_1_1_S_Rock2 = 0 To 19
                    If (ch_Teki1_1_V2_C_Tw_Val0_0_0_active(i_1_1_S_Rock1, i_1_1_S_Rock2) = 1) Then
                        If (ch_Teki1_1_V2_C_Tw_Val0_0_0_bonbon(i_1_1_S_Rock1, i_1_1_S_Rock2) = 0) Then
                            If (m_Back_No = 5 And (i_1_1_S_Rock1 >= 19 And i_1_1_S_Rock1 <= 21)) Then
                                bm = New Drawing2D.Matrix
                                bm.RotateAt(CInt(-90 + (ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i_1_1_S_Rock1, i_1_1_S_Rock2) * 180 / Math.PI)), New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) + 5, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = bm
                                ' Centre: (x-4+9, y-18+23) = (x+5, y+5).
                                g.DrawImage(PicSt5_S_Ktf2_0_Val0_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) - 4, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) - 18), New Size(18, 46)), New Rectangle(New Point(0, 0), New Size(18, 46)), GraphicsUnit.Pixel)
                                If (ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(i_1_1_S_Rock1, i_1_1_S_Rock2) = 1) Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) - 4, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(i_1_1_S_Rock1, i_1_1_S_Rock2) = 0
                                End If
                                g.Dispose()
                                bm.Dispose()
                            End If
                        End If
                    End If
                Next
            Next

            For i_1_1_S_Rock1 = 41 To 45
                For i_1_1_S_Rock2 = 0 To 19
                    If (ch_Teki1_1_V2_C_Tw_Val0_0_0_active(i_1_1_S_Rock1, i_1_1_S_Rock2) = 1) Then
                        If (ch_Teki1_1_V2_C_Tw_Val0_0_0_bonbon(i_1_1_S_Rock1, i_1_1_S_Rock2) = 0) Then
                            If (m_Back_No = 5 And (i_1_1_S_Rock1 >= 41 And i_1_1_S_Rock1 <= 45)) Then
                                bm = New Drawing2D.Matrix
                                bm.RotateAt(CInt(-90 + (ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i_1_1_S_Rock1, i_1_1_S_Rock2) * 180 / Math.PI)), New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) + 5, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = bm
                                ' This uses the same size and offsets as group 19 to 21, so slots
                                ' in both groups sit and rotate identically relative to their x
                                ' and y. Only the picture changes.
                                g.DrawImage(PicSt5_S_Ktf4_0_Val0_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) - 4, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) - 18), New Size(18, 46)), New Rectangle(New Point(0, 0), New Size(18, 46)), GraphicsUnit.Pixel)
                                If (ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(i_1_1_S_Rock1, i_1_1_S_Rock2) = 1) Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) - 4, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(i_1_1_S_Rock1, i_1_1_S_Rock2) = 0
                                End If
                                g.Dispose()
                                bm.Dispose()
                            End If
                        End If
                    End If
                Next
            Next

            ' This is the last group drawn, so its sprites and overlays sit above every other
            ' group in stage 5.
            For i_1_1_S_Rock1 = 46 To 48
                For i_1_1_S_Rock2 = 0 To 19
                    If (ch_Teki1_1_V2_C_Tw_Val0_0_0_active(i_1_1_S_Rock1, i_1_1_S_Rock2) = 1) Then
                        If (ch_Teki1_1_V2_C_Tw_Val0_0_0_bonbon(i_1_1_S_Rock1, i_1_1_S_Rock2) = 0) Then
                            If (m_Back_No = 5 And (i_1_1_S_Rock1 >= 46 And i_1_1_S_Rock1 <= 48)) Then
                                bm = New Drawing2D.Matrix
                                bm.RotateAt(CInt(-90 + (ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(i_1_1_S_Rock1, i_1_1_S_Rock2) * 180 / Math.PI)), New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) + 5, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = bm
                                ' This is the tallest image, 28 by 62: (x-9+14, y-26+31) = (x+5,
                                ' y+5). The overlay centre is only 24 pixels above the pivot, so
                                ' it falls within this image's 31-pixel upper half and is drawn
                                ' over it.
                                g.DrawImage(PicSt5_S_Ktf5_1_Val0_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) - 9, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) - 26), New Size(28, 62)), New Rectangle(New Point(0, 0), New Size(28, 62)), GraphicsUnit.Pixel)
                                If (ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(i_1_1_S_Rock1, i_1_1_S_Rock2) = 1) Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_C_Tw_Val0_0_0_x(i_1_1_S_Rock1, i_1_1_S_Rock2) - 4, ch_Teki1_1_V2_C_Tw_Val0_0_0_y(i_1_1_S_Rock1, i_1_1_S_Rock2) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(i_1_1_S_Rock1, i_1_1_S_Rock2) = 0
                                End If
                                g.Dispose()
                                bm.Dispose()
                            End If
                        End If
                    End If
                Next
            Next
        End If

    End Sub

End Class
