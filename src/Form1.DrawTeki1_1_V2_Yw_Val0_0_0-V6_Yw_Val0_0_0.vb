' Draws two groups of enemy sprites onto a work bitmap supplied by the caller. The image for each
' slot is chosen by the screen-area value m_Back_No and by the slot's first index. Both methods
' walk two-dimensional per-enemy arrays of Form1 (active flag, bonbon flag, x, y, dr, stf). Apart
' from clearing stf and, in the first method, advancing acnt, they only read these arrays, so
' other code must fill them before these methods run. Each drawn enemy gets its own Graphics on
' the bitmap, rotated about the pivot (x+5, y+5), so the sprite and any muzzle flash turn
' together. The bitmap is drawn on here but never disposed or replaced.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scans rows 15 to 48 and columns 0 to 19 of the V2 arrays, so every V2 array must accept
    ''' those indices. For each active slot that is not bonbon, it first advances acnt when
    ''' m_Back_No is 100. It then draws at most one sprite, because the row ranges tested for any
    ''' single m_Back_No value never overlap. Slots are painted in row-then-column order, so a later
    ''' slot covers an earlier one where they overlap.
    ''' </summary>
    Sub DrawTeki1_1_V2_Yw_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim ii As Integer
        Dim jj As Integer
        For ii = 15 To 48
            For jj = 0 To 19
                'アクティブな場合
                If ch_Teki1_1_V2_Yw_Val0_0_0_active(ii, jj) = 1 Then
                    'ボンボンでない場合
                    If ch_Teki1_1_V2_Yw_Val0_0_0_bonbon(ii, jj) = 0 Then

                        ' At m_Back_No = 100 this counter update is all that happens, since no
                        ' draw branch below tests for 100. Traced from a start of 0: it goes 1, 2,
                        ' up to 10, then 11, which the next test resets to 0. So any non-negative
                        ' starting value leaves this block within 0 to 10.
                        If m_Back_No = 100 Then
                            If ch_Teki1_1_V2_Yw_Val0_0_0_acnt(ii, jj) >= 0 And ch_Teki1_1_V2_Yw_Val0_0_0_acnt(ii, jj) <= 11 Then
                                ch_Teki1_1_V2_Yw_Val0_0_0_acnt(ii, jj) += 1
                            End If
                            ' Catches both the 11 just produced by the increment and any value
                            ' above 11 that the increment skipped, resetting them to 0. A negative
                            ' counter fails both tests and is left unchanged.
                            If ch_Teki1_1_V2_Yw_Val0_0_0_acnt(ii, jj) >= 11 Then
                                ch_Teki1_1_V2_Yw_Val0_0_0_acnt(ii, jj) = 0
                            End If
                        End If

                        ' Rows 15 to 18 in area 1. Every draw branch follows the same steps: build
                        ' a rotation matrix, open a Graphics on CanvasWork, apply the matrix, copy
                        ' the sprite 1:1 from the top-left of its source image, optionally add the
                        ' muzzle flash, then dispose both objects.
                        If m_Back_No = 1 And (ii >= 15 And ii <= 18) Then
                            Dim CanvasTmp01 As Graphics
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                            ' dr is in radians; multiplying by 180/π gives degrees, and the -90
                            ' offsets it. So dr = π/2 gives 0 (sprite drawn as stored), and dr = 0
                            ' gives -90. CInt rounds to a whole degree, with halves going to even,
                            ' so the sprite turns in 1-degree steps. The pivot (x+5, y+5) is also
                            ' the centre of every sprite box below, so sprites spin in place.
                            myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V2_Yw_Val0_0_0_dr(ii, jj) * 180 / Math.PI), New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) + 5, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) + 5))

                            ' A new Graphics for each enemy means the rotation set on it cannot
                            ' carry over to the next enemy or to other drawing on CanvasWork.
                            CanvasTmp01 = Graphics.FromImage(CanvasWork)

                            ' This must come before DrawImage: the draw calls give unrotated
                            ' coordinates, and GDI+ maps them through this matrix.
                            CanvasTmp01.Transform = myMatrix

                            ' Source and destination are both 18x40, so there is no scaling. The
                            ' box spans x-4..x+14 and y-15..y+25, centred on (x+5, y+5). A
                            ' replacement sprite must keep that centring, or it will swing around
                            ' the pivot instead of turning in place.
                            CanvasTmp01.DrawImage(PicKtf0_2_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) - 4, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) - 15), New Size(18, 40)), New Rectangle(New Point(0, 0), New Size(18, 40)), GraphicsUnit.Pixel)

                            'ショット時の弾発射エフェクトレーザーの場合
                            If ch_Teki1_1_V2_Yw_Val0_0_0_stf(ii, jj) = 1 Then
                                'ここで、弾の発射エフェクト描画
                                CanvasTmp01.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) - 4, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                ' The flash box is 18x18 at x-4..x+14, y-28..y-10, so its centre
                                ' lies 24 pixels from the pivot along the unrotated up direction.
                                ' Because it shares the sprite's transform, it keeps that place
                                ' relative to the sprite for every dr. Clearing stf limits the
                                ' flash to one draw per shot. A slot that no branch draws keeps
                                ' stf at 1 until one does.
                                ch_Teki1_1_V2_Yw_Val0_0_0_stf(ii, jj) = 0
                            End If
                            ' Releases the GDI+ resources made for this one enemy immediately
                            ' rather than at finalization, since a new Graphics and Matrix are
                            ' created for every drawn slot on every call.
                            CanvasTmp01.Dispose()
                            myMatrix.Dispose()
                        End If

                        ' Rows 19 to 21 in area 1 use a 54x50 sprite whose box x-22..x+32,
                        ' y-20..y+30 is still centred on the pivot. The flash keeps the same fixed
                        ' offset as for smaller sprites, so here it overlaps the top of the sprite
                        ' box.
                        If m_Back_No = 1 And (ii >= 19 And ii <= 21) Then

                            Dim CanvasTmp01 As Graphics
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                            myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V2_Yw_Val0_0_0_dr(ii, jj) * 180 / Math.PI), New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) + 5, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) + 5))

                            CanvasTmp01 = Graphics.FromImage(CanvasWork)

                            CanvasTmp01.Transform = myMatrix
                            CanvasTmp01.DrawImage(PicKtf1_6_Val02.Image, New Rectangle(New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) - 22, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) - 20), New Size(54, 50)), New Rectangle(New Point(0, 0), New Size(54, 50)), GraphicsUnit.Pixel)

                            'ショット時の弾発射エフェクトレーザーの場合
                            If ch_Teki1_1_V2_Yw_Val0_0_0_stf(ii, jj) = 1 Then
                                'ここで、弾の発射エフェクト描画
                                CanvasTmp01.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) - 4, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                ch_Teki1_1_V2_Yw_Val0_0_0_stf(ii, jj) = 0
                            End If
                            CanvasTmp01.Dispose()
                            myMatrix.Dispose()
                        End If

                        ' Without brackets this still requires all three comparisons, since And
                        ' joins them left to right, which matches the bracketed form used
                        ' elsewhere.
                        If m_Back_No = 1 And ii >= 22 And ii <= 25 Then
                            Dim CanvasTmp01 As Graphics
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                            myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V2_Yw_Val0_0_0_dr(ii, jj) * 180 / Math.PI), New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) + 5, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) + 5))

                            CanvasTmp01 = Graphics.FromImage(CanvasWork)

                            CanvasTmp01.Transform = myMatrix
                            ' Box x-4..x+14, y-12..y+22, centred on (x+5, y+5).
                            CanvasTmp01.DrawImage(PicKtf2_5_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) - 4, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) - 12), New Size(18, 34)), New Rectangle(New Point(0, 0), New Size(18, 34)), GraphicsUnit.Pixel)

                            'ショット時の弾発射エフェクトレーザーの場合
                            If ch_Teki1_1_V2_Yw_Val0_0_0_stf(ii, jj) = 1 Then
                                'ここで、弾の発射エフェクト描画
                                CanvasTmp01.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) - 4, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                ch_Teki1_1_V2_Yw_Val0_0_0_stf(ii, jj) = 0
                            End If
                            CanvasTmp01.Dispose()
                            myMatrix.Dispose()
                        End If

                        ' Only row 28 is drawn in this last area-1 group, so in area 1 rows 26, 27
                        ' and 29 to 48 of this group are never drawn.
                        If m_Back_No = 1 And (ii = 28) Then
                            Dim CanvasTmp01 As Graphics
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                            myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V2_Yw_Val0_0_0_dr(ii, jj) * 180 / Math.PI), New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) + 5, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) + 5))

                            CanvasTmp01 = Graphics.FromImage(CanvasWork)

                            CanvasTmp01.Transform = myMatrix
                            ' 24x44 sprite, box x-7..x+17, y-17..y+27, centred on the pivot.
                            CanvasTmp01.DrawImage(PicKtk0_3_Val04.Image, New Rectangle(New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) - 7, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) - 17), New Size(24, 44)), New Rectangle(New Point(0, 0), New Size(24, 44)), GraphicsUnit.Pixel)

                            'ショット時の弾発射エフェクトレーザーの場合
                            If ch_Teki1_1_V2_Yw_Val0_0_0_stf(ii, jj) = 1 Then
                                'ここで、弾の発射エフェクト描画
                                CanvasTmp01.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) - 4, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                ch_Teki1_1_V2_Yw_Val0_0_0_stf(ii, jj) = 0
                            End If
                            CanvasTmp01.Dispose()
                            myMatrix.Dispose()
                        End If

                        '敵タイプ１TYPE-セットエリア１
                        If m_Back_No = 3 And (ii >= 15 And ii <= 18) Then
                            ' In area 3 this method draws only rows 15 to 18 of the V2 group. The
                            ' V6 method draws its own rows 19 to 25 for the same area.
                            Dim CanvasTmp01 As Graphics
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                            myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V2_Yw_Val0_0_0_dr(ii, jj) * 180 / Math.PI), New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) + 5, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) + 5))

                            CanvasTmp01 = Graphics.FromImage(CanvasWork)

                            CanvasTmp01.Transform = myMatrix

                            ' 22x42 sprite, box x-6..x+16, y-16..y+26, centred on (x+5, y+5).
                            CanvasTmp01.DrawImage(PicKtf6_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) - 6, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) - 16), New Size(22, 42)), New Rectangle(New Point(0, 0), New Size(22, 42)), GraphicsUnit.Pixel)

                            'ショット時の弾発射エフェクトレーザーの場合
                            If ch_Teki1_1_V2_Yw_Val0_0_0_stf(ii, jj) = 1 Then
                                'ここで、弾の発射エフェクト描画
                                CanvasTmp01.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) - 4, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                ch_Teki1_1_V2_Yw_Val0_0_0_stf(ii, jj) = 0
                            End If
                            CanvasTmp01.Dispose()
                            myMatrix.Dispose()
                        End If

                        '敵タイプ２TYPE-セットエリア１
                        If m_Back_No = 4 And (ii >= 19 And ii <= 21) Then

                            ' Area 4 draws two V2 row groups, 19 to 21 and 46 to 48, and nothing
                            ' for rows 15 to 18 or 22 to 45.
                            Dim CanvasTmp01 As Graphics
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                            myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V2_Yw_Val0_0_0_dr(ii, jj) * 180 / Math.PI), New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) + 5, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) + 5))

                            CanvasTmp01 = Graphics.FromImage(CanvasWork)

                            CanvasTmp01.Transform = myMatrix
                            ' 22x48 sprite, box x-6..x+16, y-19..y+29.
                            CanvasTmp01.DrawImage(PicSt4_Ktf1_2_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) - 6, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) - 19), New Size(22, 48)), New Rectangle(New Point(0, 0), New Size(22, 48)), GraphicsUnit.Pixel)

                            'ショット時の弾発射エフェクトレーザーの場合
                            If ch_Teki1_1_V2_Yw_Val0_0_0_stf(ii, jj) = 1 Then
                                'ここで、弾の発射エフェクト描画
                                CanvasTmp01.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) - 4, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                ch_Teki1_1_V2_Yw_Val0_0_0_stf(ii, jj) = 0
                            End If
                            CanvasTmp01.Dispose()
                            myMatrix.Dispose()
                        End If


                        '敵タイプ２TYPE-セットエリア４
                        If m_Back_No = 4 And (ii >= 46 And ii <= 48) Then

                            ' Rows 46 to 48 are drawn only in areas 4 and 5, each with its own
                            ' image.
                            Dim CanvasTmp01 As Graphics
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                            myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V2_Yw_Val0_0_0_dr(ii, jj) * 180 / Math.PI), New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) + 5, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) + 5))

                            CanvasTmp01 = Graphics.FromImage(CanvasWork)

                            CanvasTmp01.Transform = myMatrix
                            ' 34x52 sprite, box x-12..x+22, y-21..y+31, centred on the pivot like
                            ' the others.
                            CanvasTmp01.DrawImage(PicSt4_Ktf4_3_Val03.Image, New Rectangle(New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) - 12, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) - 21), New Size(34, 52)), New Rectangle(New Point(0, 0), New Size(34, 52)), GraphicsUnit.Pixel)

                            'ショット時の弾発射エフェクトレーザーの場合
                            If ch_Teki1_1_V2_Yw_Val0_0_0_stf(ii, jj) = 1 Then
                                'ここで、弾の発射エフェクト描画
                                CanvasTmp01.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) - 4, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                ch_Teki1_1_V2_Yw_Val0_0_0_stf(ii, jj) = 0
                            End If
                            CanvasTmp01.Dispose()
                            myMatrix.Dispose()
                        End If

                        '敵タイプ５TYPE-セットエリア１
                        If m_Back_No = 5 And (ii >= 15 And ii <= 18) Then
                            ' Area 5 draws three row groups (15 to 18, 19 to 21, 46 to 48), each
                            ' with a different image.
                            Dim CanvasTmp01 As Graphics
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                            myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V2_Yw_Val0_0_0_dr(ii, jj) * 180 / Math.PI), New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) + 5, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) + 5))

                            CanvasTmp01 = Graphics.FromImage(CanvasWork)

                            CanvasTmp01.Transform = myMatrix

                            ' The box is y-27..y+37, centred on y+5.
                            CanvasTmp01.DrawImage(PicSt5_S_Ktf1_4_Val1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) - 8, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) - 27), New Size(26, 64)), New Rectangle(New Point(0, 0), New Size(26, 64)), GraphicsUnit.Pixel)

                            'ショット時の弾発射エフェクトレーザーの場合
                            If ch_Teki1_1_V2_Yw_Val0_0_0_stf(ii, jj) = 1 Then
                                'ここで、弾の発射エフェクト描画
                                CanvasTmp01.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) - 4, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                ch_Teki1_1_V2_Yw_Val0_0_0_stf(ii, jj) = 0
                            End If
                            CanvasTmp01.Dispose()
                            myMatrix.Dispose()

                        End If

                        '敵タイプ５TYPE-セットエリア２
                        If m_Back_No = 5 And (ii >= 19 And ii <= 21) Then

                            ' Second area-5 group; same rotation, pivot and flash handling as the
                            ' first.
                            Dim CanvasTmp01 As Graphics
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                            myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V2_Yw_Val0_0_0_dr(ii, jj) * 180 / Math.PI), New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) + 5, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) + 5))

                            CanvasTmp01 = Graphics.FromImage(CanvasWork)

                            CanvasTmp01.Transform = myMatrix
                            ' 22x62 sprite, box x-6..x+16, y-26..y+36, centred on (x+5, y+5).
                            CanvasTmp01.DrawImage(PicSt5_S_Ktf2_2_1_Val0_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) - 6, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) - 26), New Size(22, 62)), New Rectangle(New Point(0, 0), New Size(22, 62)), GraphicsUnit.Pixel)

                            'ショット時の弾発射エフェクトレーザーの場合
                            If ch_Teki1_1_V2_Yw_Val0_0_0_stf(ii, jj) = 1 Then
                                'ここで、弾の発射エフェクト描画
                                CanvasTmp01.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) - 4, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                ch_Teki1_1_V2_Yw_Val0_0_0_stf(ii, jj) = 0
                            End If
                            CanvasTmp01.Dispose()
                            myMatrix.Dispose()
                        End If

                        '敵タイプ５TYPE-セットエリア３
                        If m_Back_No = 5 And (ii >= 46 And ii <= 48) Then

                            ' Third area-5 group, covering the same rows as the second area-4
                            ' group but with a different image.
                            Dim CanvasTmp01 As Graphics
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                            myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V2_Yw_Val0_0_0_dr(ii, jj) * 180 / Math.PI), New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) + 5, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) + 5))

                            CanvasTmp01 = Graphics.FromImage(CanvasWork)

                            CanvasTmp01.Transform = myMatrix
                            ' 26x56 sprite, box x-8..x+18, y-23..y+33.
                            CanvasTmp01.DrawImage(PicSt5_S_Ktf5_3_Val2_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) - 8, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) - 23), New Size(26, 56)), New Rectangle(New Point(0, 0), New Size(26, 56)), GraphicsUnit.Pixel)

                            'ショット時の弾発射エフェクトレーザーの場合
                            If ch_Teki1_1_V2_Yw_Val0_0_0_stf(ii, jj) = 1 Then
                                'ここで、弾の発射エフェクト描画
                                CanvasTmp01.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Yw_Val0_0_0_x(ii, jj) - 4, ch_Teki1_1_V2_Yw_Val0_0_0_y(ii, jj) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                ch_Teki1_1_V2_Yw_Val0_0_0_stf(ii, jj) = 0
                            End If
                            CanvasTmp01.Dispose()
                            myMatrix.Dispose()
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Draws the V6 group. Its arrays are scanned over columns 0 to 59, so they must accept that
    ''' index, but only in the rows tied to the current area: 15 to 18 in area 2, then 19 to 21 and
    ''' 22 to 25 in area 3. Unlike the V2 method it keeps no animation counter, and any other
    ''' m_Back_No value draws nothing. The two area-3 loops run in sequence, so rows 22 to 25 paint
    ''' over rows 19 to 21 where they overlap.
    ''' </summary>
    Sub DrawTeki1_1_V6_Yw_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim ii As Integer
        Dim jj As Integer

        '-----------------------------------------------------
        '画面エリア No.2
        If m_Back_No = 2 Then
            ' The loop bounds pick the rows, so no other V6 rows are visited in area 2.
            For ii = 15 To 18
                For jj = 0 To 59
                    'アクティブな場合
                    If ch_Teki1_1_V6_Yw_Val0_0_0_active(ii, jj) = 1 Then
                        'ボンボンでない場合
                        If ch_Teki1_1_V6_Yw_Val0_0_0_bonbon(ii, jj) = 0 Then
                            '敵タイプ６TYPE-セットエリア１
                            If m_Back_No = 2 And (ii >= 15 And ii <= 18) Then
                                ' This test repeats the enclosing If and the loop bounds, so it
                                ' holds for every slot that reaches it.
                                Dim CanvasTmp01 As Graphics
                                Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                                ' Same angle rule as the V2 group: dr converted to degrees, minus
                                ' 90, rounded to a whole degree, applied about (x+5, y+5).
                                myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V6_Yw_Val0_0_0_dr(ii, jj) * 180 / Math.PI), New Point(ch_Teki1_1_V6_Yw_Val0_0_0_x(ii, jj) + 5, ch_Teki1_1_V6_Yw_Val0_0_0_y(ii, jj) + 5))

                                CanvasTmp01 = Graphics.FromImage(CanvasWork)

                                CanvasTmp01.Transform = myMatrix

                                ' 20x42 sprite, box x-5..x+15, y-16..y+26, centred on the pivot.
                                ' The flash below uses the same fixed offset as in the V2 group.
                                CanvasTmp01.DrawImage(PicKtf3_4_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V6_Yw_Val0_0_0_x(ii, jj) - 5, ch_Teki1_1_V6_Yw_Val0_0_0_y(ii, jj) - 16), New Size(20, 42)), New Rectangle(New Point(0, 0), New Size(20, 42)), GraphicsUnit.Pixel)

                                'ショット時の弾発射エフェクトレーザーの場合
                                If ch_Teki1_1_V6_Yw_Val0_0_0_stf(ii, jj) = 1 Then
                                    'ここで、弾の発射エフェクト描画
                                    CanvasTmp01.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V6_Yw_Val0_0_0_x(ii, jj) - 4, ch_Teki1_1_V6_Yw_Val0_0_0_y(ii, jj) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ' Clears only this V6 slot's flag, so the flash is shown once
                                    ' per shot, as in the V2 group.
                                    ch_Teki1_1_V6_Yw_Val0_0_0_stf(ii, jj) = 0
                                End If
                                ' Disposed for each enemy, for the same reason as in the V2
                                ' method.
                                CanvasTmp01.Dispose()
                                myMatrix.Dispose()
                            End If
                        End If
                    End If
                Next
            Next
        End If

        '-----------------------------------------------------
        '画面エリア No.3
        If m_Back_No = 3 Then
            ' First of two area-3 passes; it covers rows 19 to 21 over all 60 columns.
            For ii = 19 To 21
                For jj = 0 To 59
                    'アクティブな場合
                    If ch_Teki1_1_V6_Yw_Val0_0_0_active(ii, jj) = 1 Then
                        'ボンボンでない場合
                        If ch_Teki1_1_V6_Yw_Val0_0_0_bonbon(ii, jj) = 0 Then
                            '敵タイプ６TYPE-セットエリア１
                            If m_Back_No = 3 And (ii >= 19 And ii <= 21) Then
                                Dim CanvasTmp01 As Graphics
                                Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                                myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V6_Yw_Val0_0_0_dr(ii, jj) * 180 / Math.PI), New Point(ch_Teki1_1_V6_Yw_Val0_0_0_x(ii, jj) + 5, ch_Teki1_1_V6_Yw_Val0_0_0_y(ii, jj) + 5))

                                CanvasTmp01 = Graphics.FromImage(CanvasWork)

                                CanvasTmp01.Transform = myMatrix

                                ' 20x38 sprite, box x-5..x+15, y-14..y+24, centred on (x+5, y+5).
                                CanvasTmp01.DrawImage(PicKtf7_6_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V6_Yw_Val0_0_0_x(ii, jj) - 5, ch_Teki1_1_V6_Yw_Val0_0_0_y(ii, jj) - 14), New Size(20, 38)), New Rectangle(New Point(0, 0), New Size(20, 38)), GraphicsUnit.Pixel)

                                'ショット時の弾発射エフェクトレーザーの場合
                                If ch_Teki1_1_V6_Yw_Val0_0_0_stf(ii, jj) = 1 Then
                                    'ここで、弾の発射エフェクト描画
                                    CanvasTmp01.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V6_Yw_Val0_0_0_x(ii, jj) - 4, ch_Teki1_1_V6_Yw_Val0_0_0_y(ii, jj) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ' One-draw flash rule, as above.
                                    ch_Teki1_1_V6_Yw_Val0_0_0_stf(ii, jj) = 0
                                End If
                                CanvasTmp01.Dispose()
                                myMatrix.Dispose()
                            End If
                        End If
                    End If
                Next
            Next
        End If

        '-----------------------------------------------------
        '画面エリア No.3
        If m_Back_No = 3 Then
            ' Second area-3 pass, run after the first. Rows 22 to 25 therefore end up on top
            ' wherever their sprites overlap those of rows 19 to 21.
            For ii = 22 To 25
                For jj = 0 To 59
                    'アクティブな場合
                    If ch_Teki1_1_V6_Yw_Val0_0_0_active(ii, jj) = 1 Then
                        'ボンボンでない場合
                        If ch_Teki1_1_V6_Yw_Val0_0_0_bonbon(ii, jj) = 0 Then
                            '敵タイプ６TYPE-セットエリア１
                            If m_Back_No = 3 And (ii >= 22 And ii <= 25) Then
                                Dim CanvasTmp01 As Graphics
                                Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                                myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V6_Yw_Val0_0_0_dr(ii, jj) * 180 / Math.PI), New Point(ch_Teki1_1_V6_Yw_Val0_0_0_x(ii, jj) + 5, ch_Teki1_1_V6_Yw_Val0_0_0_y(ii, jj) + 5))

                                CanvasTmp01 = Graphics.FromImage(CanvasWork)

                                CanvasTmp01.Transform = myMatrix

                                ' 18x36 sprite, box x-4..x+14, y-13..y+23, centred on the pivot.
                                CanvasTmp01.DrawImage(PicKtf8_3_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V6_Yw_Val0_0_0_x(ii, jj) - 4, ch_Teki1_1_V6_Yw_Val0_0_0_y(ii, jj) - 13), New Size(18, 36)), New Rectangle(New Point(0, 0), New Size(18, 36)), GraphicsUnit.Pixel)

                                'ショット時の弾発射エフェクトレーザーの場合
                                If ch_Teki1_1_V6_Yw_Val0_0_0_stf(ii, jj) = 1 Then
                                    'ここで、弾の発射エフェクト描画
                                    CanvasTmp01.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V6_Yw_Val0_0_0_x(ii, jj) - 4, ch_Teki1_1_V6_Yw_Val0_0_0_y(ii, jj) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ' Clearing the flag here ends the flash for this slot until
                                    ' other code sets stf to 1 again.
                                    ch_Teki1_1_V6_Yw_Val0_0_0_stf(ii, jj) = 0
                                End If
                                ' Released for each enemy; the next slot builds its own Graphics
                                ' and Matrix.
                                CanvasTmp01.Dispose()
                                myMatrix.Dispose()
                            End If
                        End If
                    End If
                Next
            Next
        End If
    End Sub

End Class
