' Draws the rotated enemy ship sprites for the current stage onto a work bitmap, choosing the row
' groups and sprite images by the value of m_Back_No (1, 2, 4 or 5; any other value draws
' nothing). For each slot (j, i) whose active flag is 1 and bonbon flag is 0, it builds a rotation
' matrix from the slot's dr angle, applies it to a new Graphics on CanvasWork, and copies a
' fixed-size sprite placed around the pivot (x+5, y+5). When a slot's stf flag is 1, an 18 by 18
' explosion image is painted over the ship in the same rotated frame. The stf flag is then reset
' to 0, so the effect appears once each time it is set. The per-slot arrays are class state shared
' with the rest of the form and indexed as (row j, column i).
Option Strict Off
Option Explicit On


Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Drawing.Drawing2D
Partial Public Class Form1
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Paints onto CanvasWork in place and returns nothing, so the caller must present the bitmap
    ''' afterwards. Later slots paint over earlier ones: rows run in ascending j and columns in
    ''' ascending i. All the per-slot arrays must accept j up to 45 and i up to 19, or the stage 4
    ''' and 5 loops fail with an index error.
    ''' </summary>
    Public Sub DrawTeki1_1_V2_Tw_Val0_0_0(ByVal CanvasWork As Bitmap)

            ' Scale factor multiplied into every offset and size below. At 1, each value is used
            ' as written in pixels, for example 46 * 1 = 46.
            Const DEF_Size As Integer = 1
            Dim i As Integer
            Dim j As Integer
            Dim grWork As Graphics
            ' Matrix holding the rotation for one slot. A fresh matrix is created for every slot
            ' because RotateAt multiplies into the existing matrix, and reusing one would compound
            ' the angles.
            Dim tfm As Drawing2D.Matrix


        '向きを考えるKTF1の戦艦の描画

        If m_Back_No = 1 Then


            ' Stage 1, first ship group: rows 19 to 21, each with 20 columns (0 to 19).
            For j = 19 To 21
                For i = 0 To 19
                ' Only slots marked exactly 1 are drawn; any other value skips the slot entirely,
                ' including its explosion.
                If ch_Teki1_1_V2_Tw_Val0_0_0_active(j, i) = 1 Then
                    ' A nonzero bonbon value suppresses both the ship and its explosion image for
                    ' this slot during this call.
                    If ch_Teki1_1_V2_Tw_Val0_0_0_bonbon(j, i) = 0 Then

                        '"爆弾の爆発している間は戦艦の描画はしない

                        If m_Back_No = 100 Then
                            If ch_Teki1_1_V2_Tw_Val0_0_0_acnt(j, i) >= 0 And ch_Teki1_1_V2_Tw_Val0_0_0_acnt(j, i) <= 11 Then
                                ch_Teki1_1_V2_Tw_Val0_0_0_acnt(j, i) = ch_Teki1_1_V2_Tw_Val0_0_0_acnt(j, i) + 1
                            End If


                            If ch_Teki1_1_V2_Tw_Val0_0_0_acnt(j, i) >= 11 Then
                                ch_Teki1_1_V2_Tw_Val0_0_0_acnt(j, i) = 0
                            End If
                        End If

                        '向きを考える1の時の描画

                        If m_Back_No = 1 And (j >= 19 And j <= 21) Then

                            ' The angle is dr converted from radians to degrees, shifted by -90
                            ' and rounded to an integer by CInt. For example, dr = PI / 2 gives
                            ' -90 + 90 = 0 degrees (no turn), dr = 0 gives -90, and dr = 0.01
                            ' gives -89.43, rounded to -89. The pivot is the slot position plus 5
                            ' on each axis.
                            tfm = New Drawing2D.Matrix


                            '弾と弾頭の角度を合わせる
                            tfm.RotateAt(CInt(-90 + (ch_Teki1_1_V2_Tw_Val0_0_0_dr(j, i) * 180 / PI)), New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) + DEF_Size * 5, ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) + DEF_Size * 5))


                            ' A new Graphics is opened on the same bitmap for every slot, so each
                            ' slot gets its own transform while all drawing accumulates on
                            ' CanvasWork.
                            grWork = Drawing.Graphics.FromImage(CanvasWork)


                            '変換行列を設定する
                            grWork.Transform = tfm


                            ' The sprite is copied 1:1 from the top-left 46 by 54 pixels of the
                            ' image to a rectangle at (x-18, y-22). Its center lands at (x-18+23,
                            ' y-22+27) = (x+5, y+5), the pivot, so the ship turns in place.
                            With CanvasWork
                                '画像を最小サイズの小サイズにする

                                grWork.DrawImage(PicKtf1_2_Val01.Image, New Drawing.Rectangle(New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) - (DEF_Size * 18), ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) - (DEF_Size * 22)), New Drawing.Size(46 * DEF_Size, 54 * DEF_Size)), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(46 * DEF_Size, 54 * DEF_Size)), Drawing.GraphicsUnit.Pixel)


                                '戦艦が破壊された時の爆破エフェクトを表示する
                                If ch_Teki1_1_V2_Tw_Val0_0_0_stf(j, i) = 1 Then
                                    '戦艦が破壊されているビックバンの絵を表示していく

                                    grWork.DrawImage(PicVal3_1_0_stf1_0.Image, New Drawing.Rectangle(New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) - (DEF_Size * 4), ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) - (DEF_Size * 10) - (DEF_Size * 18)), New Drawing.Size(DEF_Size * 18, DEF_Size * 18)), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(DEF_Size * 18, DEF_Size * 18)), Drawing.GraphicsUnit.Pixel)

                                    ' The explosion rectangle at (x-4, y-28), 18 by 18, has its
                                    ' center at (x+5, y-19), which is 24 pixels above the pivot
                                    ' before rotation, so it turns with the ship. The flag is
                                    ' consumed here; code elsewhere must set it to 1 again for the
                                    ' image to reappear.
                                    ch_Teki1_1_V2_Tw_Val0_0_0_stf(j, i) = 0

                                End If

                            End With
                            ' The Graphics is released before its matrix. Both are recreated on
                            ' the next qualifying slot.
                            grWork.Dispose()
                            tfm.Dispose()
                        End If
                    End If
                    End If
            Next i
            Next j

            ' Stage 1, second ship group: rows 28 to 30. It is drawn after rows 19 to 21, so it
            ' paints on top where the two groups overlap.
            For j = 28 To 30
                For i = 0 To 19
                    If ch_Teki1_1_V2_Tw_Val0_0_0_active(j, i) = 1 Then
                        If ch_Teki1_1_V2_Tw_Val0_0_0_bonbon(j, i) = 0 Then

                            '"爆弾の爆発している間は戦艦の描画はしない

                            If m_Back_No = 1 And (j >= 28 And j <= 30) Then

                                ' Same rotation rule and pivot as the first group: -90 plus dr in
                                ' degrees, around (x+5, y+5).
                                tfm = New Drawing2D.Matrix


                                '弾と弾頭の角度を合わせる
                                tfm.RotateAt(CInt(-90 + (ch_Teki1_1_V2_Tw_Val0_0_0_dr(j, i) * 180 / PI)), New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) + DEF_Size * 5, ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) + DEF_Size * 5))


                                grWork = Drawing.Graphics.FromImage(CanvasWork)


                                '変換行列を設定する
                                grWork.Transform = tfm


                                ' The 22 by 40 sprite at (x-6, y-15) is centered on the pivot:
                                ' -6+11 = 5 and -15+20 = 5.
                                With CanvasWork
                                    '画像を最小サイズの小サイズにする

                                    grWork.DrawImage(PicKtk0_2_Val01.Image, New Drawing.Rectangle(New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) - (DEF_Size * 6), ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) - (DEF_Size * 15)), New Drawing.Size(22 * DEF_Size, 40 * DEF_Size)), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(22 * DEF_Size, 40 * DEF_Size)), Drawing.GraphicsUnit.Pixel)


                                    '戦艦が破壊された時の爆破エフェクトを表示する
                                    If ch_Teki1_1_V2_Tw_Val0_0_0_stf(j, i) = 1 Then
                                        '戦艦が破壊されているビックバンの絵を表示していく

                                        grWork.DrawImage(PicVal3_1_0_stf1_0.Image, New Drawing.Rectangle(New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) - (DEF_Size * 4), ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) - (DEF_Size * 10) - (DEF_Size * 18)), New Drawing.Size(DEF_Size * 18, DEF_Size * 18)), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(DEF_Size * 18, DEF_Size * 18)), Drawing.GraphicsUnit.Pixel)

                                        ' Clearing stf after drawing limits the explosion image to
                                        ' the one call in which the flag was found set.
                                        ch_Teki1_1_V2_Tw_Val0_0_0_stf(j, i) = 0

                                    End If

                                End With
                                grWork.Dispose()
                                tfm.Dispose()
                            End If
                        End If
                    End If
            Next i
            Next j

        End If
        '向きを考えるKTF4の戦艦の描画
        If m_Back_No = 2 Then
            ' Stage 2, first ship group: rows 19 to 21, the same rows stage 1 uses but with a
            ' different sprite.
            For j = 19 To 21
                For i = 0 To 19
                    If ch_Teki1_1_V2_Tw_Val0_0_0_active(j, i) = 1 Then
                        If ch_Teki1_1_V2_Tw_Val0_0_0_bonbon(j, i) = 0 Then

                            '"爆弾の爆発している間は戦艦の描画はしない

                            If m_Back_No = 2 And (j >= 19 And j <= 21) Then

                                ' A new matrix is created per slot, so the rotation of the
                                ' previous slot does not carry over.
                                tfm = New Drawing2D.Matrix


                                '弾と弾頭の角度を合わせる
                                tfm.RotateAt(CInt(-90 + (ch_Teki1_1_V2_Tw_Val0_0_0_dr(j, i) * 180 / PI)), New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) + DEF_Size * 5, ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) + DEF_Size * 5))


                                grWork = Drawing.Graphics.FromImage(CanvasWork)


                                '変換行列を設定する
                                grWork.Transform = tfm


                                ' The 36 by 40 sprite at (x-13, y-15) is centered on the pivot:
                                ' -13+18 = 5 and -15+20 = 5.
                                With CanvasWork
                                    '画像を最小サイズの小サイズにする

                                    grWork.DrawImage(PicKtf4_1_Val01.Image, New Drawing.Rectangle(New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) - (DEF_Size * 13), ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) - (DEF_Size * 15)), New Drawing.Size(36 * DEF_Size, 40 * DEF_Size)), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(36 * DEF_Size, 40 * DEF_Size)), Drawing.GraphicsUnit.Pixel)


                                    '戦艦が破壊された時の爆破エフェクトを表示する
                                    If ch_Teki1_1_V2_Tw_Val0_0_0_stf(j, i) = 1 Then
                                        '戦艦が破壊されているビックバンの絵を表示していく

                                        grWork.DrawImage(PicVal3_1_0_stf1_0.Image, New Drawing.Rectangle(New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) - (DEF_Size * 4), ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) - (DEF_Size * 10) - (DEF_Size * 18)), New Drawing.Size(DEF_Size * 18, DEF_Size * 18)), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(DEF_Size * 18, DEF_Size * 18)), Drawing.GraphicsUnit.Pixel)

                                        ch_Teki1_1_V2_Tw_Val0_0_0_stf(j, i) = 0

                                    End If

                                End With
                                grWork.Dispose()
                                tfm.Dispose()
                            End If
                        End If
                    End If
                Next i
            Next j


            ' Stage 2, second ship group: rows 28 to 30, drawn after the first group.
            For j = 28 To 30
                For i = 0 To 19
                    If ch_Teki1_1_V2_Tw_Val0_0_0_active(j, i) = 1 Then
                        If ch_Teki1_1_V2_Tw_Val0_0_0_bonbon(j, i) = 0 Then

                            '"爆弾の爆発している間は戦艦の描画はしない

                            If m_Back_No = 2 And (j >= 28 And j <= 30) Then

                                tfm = New Drawing2D.Matrix


                                '弾と弾頭の角度を合わせる
                                tfm.RotateAt(CInt(-90 + (ch_Teki1_1_V2_Tw_Val0_0_0_dr(j, i) * 180 / PI)), New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) + DEF_Size * 5, ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) + DEF_Size * 5))


                                grWork = Drawing.Graphics.FromImage(CanvasWork)


                                '変換行列を設定する
                                grWork.Transform = tfm


                                ' The 68 by 48 sprite at (x-29, y-17) has its center at (x+5,
                                ' y+7). It is horizontally aligned with the pivot but 2 pixels
                                ' below it, so this ship swings slightly around its center as it
                                ' rotates.
                                With CanvasWork
                                    '画像を最小サイズの小サイズにする

                                    grWork.DrawImage(PicKtk1_3_Val02.Image, New Drawing.Rectangle(New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) - (DEF_Size * 29), ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) - (DEF_Size * 17)), New Drawing.Size(68 * DEF_Size, 48 * DEF_Size)), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(68 * DEF_Size, 48 * DEF_Size)), Drawing.GraphicsUnit.Pixel)


                                    '戦艦が破壊された時の爆破エフェクトを表示する
                                    If ch_Teki1_1_V2_Tw_Val0_0_0_stf(j, i) = 1 Then
                                        '戦艦が破壊されているビックバンの絵を表示していく

                                        grWork.DrawImage(PicVal3_1_0_stf1_0.Image, New Drawing.Rectangle(New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) - (DEF_Size * 4), ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) - (DEF_Size * 10) - (DEF_Size * 18)), New Drawing.Size(DEF_Size * 18, DEF_Size * 18)), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(DEF_Size * 18, DEF_Size * 18)), Drawing.GraphicsUnit.Pixel)

                                        ' The explosion is cleared here just as in the other
                                        ' groups, and uses the same 18 by 18 placement regardless
                                        ' of the ship's sprite size.
                                        ch_Teki1_1_V2_Tw_Val0_0_0_stf(j, i) = 0

                                    End If

                                End With
                                grWork.Dispose()
                                tfm.Dispose()
                            End If
                        End If
                    End If
                Next i
            Next j

        End If

        ' Stage 4 draws two groups: rows 22 to 25 and rows 41 to 45.
        If m_Back_No = 4 Then
            For j = 22 To 25
                For i = 0 To 19
                    If ch_Teki1_1_V2_Tw_Val0_0_0_active(j, i) = 1 Then
                        If ch_Teki1_1_V2_Tw_Val0_0_0_bonbon(j, i) = 0 Then

                            '"爆弾の爆発している間は戦艦の描画はしない

                            If m_Back_No = 4 And (j >= 22 And j <= 25) Then

                                ' Rotation is again -90 plus dr in degrees. For example, dr = PI
                                ' gives 90 degrees.
                                tfm = New Drawing2D.Matrix


                                '弾と弾頭の角度を合わせる
                                tfm.RotateAt(CInt(-90 + (ch_Teki1_1_V2_Tw_Val0_0_0_dr(j, i) * 180 / PI)), New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) + DEF_Size * 5, ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) + DEF_Size * 5))


                                grWork = Drawing.Graphics.FromImage(CanvasWork)


                                '変換行列を設定する
                                grWork.Transform = tfm


                                ' The 44 by 60 sprite at (x-17, y-25) is centered on the pivot:
                                ' -17+22 = 5 and -25+30 = 5.
                                With CanvasWork
                                    '画像を最小サイズの小サイズにする

                                    grWork.DrawImage(PicSt4_Ktf2_3_Val01.Image, New Drawing.Rectangle(New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) - (DEF_Size * 17), ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) - (DEF_Size * 25)), New Drawing.Size(44 * DEF_Size, 60 * DEF_Size)), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(44 * DEF_Size, 60 * DEF_Size)), Drawing.GraphicsUnit.Pixel)


                                    '戦艦が破壊された時の爆破エフェクトを表示する
                                    If ch_Teki1_1_V2_Tw_Val0_0_0_stf(j, i) = 1 Then
                                        '戦艦が破壊されているビックバンの絵を表示していく

                                        grWork.DrawImage(PicVal3_1_0_stf1_0.Image, New Drawing.Rectangle(New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) - (DEF_Size * 4), ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) - (DEF_Size * 10) - (DEF_Size * 18)), New Drawing.Size(DEF_Size * 18, DEF_Size * 18)), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(DEF_Size * 18, DEF_Size * 18)), Drawing.GraphicsUnit.Pixel)

                                        ch_Teki1_1_V2_Tw_Val0_0_0_stf(j, i) = 0

                                    End If

                                End With
                                ' Each slot opens and releases its own Graphics and matrix, so
                                ' nothing remains open between slots or after the method returns.
                                grWork.Dispose()
                                tfm.Dispose()
                            End If
                        End If
                    End If
                Next i
            Next j

            ' Rows 41 to 45 (five rows). Stage 5 reuses the same rows with a different sprite.
            For j = 41 To 45
                For i = 0 To 19
                    If ch_Teki1_1_V2_Tw_Val0_0_0_active(j, i) = 1 Then
                        If ch_Teki1_1_V2_Tw_Val0_0_0_bonbon(j, i) = 0 Then

                            '"爆弾の爆発している間は戦艦の描画はしない

                            If m_Back_No = 4 And (j >= 41 And j <= 45) Then

                                tfm = New Drawing2D.Matrix


                                '弾と弾頭の角度を合わせる
                                tfm.RotateAt(CInt(-90 + (ch_Teki1_1_V2_Tw_Val0_0_0_dr(j, i) * 180 / PI)), New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) + DEF_Size * 5, ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) + DEF_Size * 5))


                                grWork = Drawing.Graphics.FromImage(CanvasWork)


                                '変換行列を設定する
                                grWork.Transform = tfm


                                ' The largest sprite in the method, 88 by 82 at (x-39, y-36), is
                                ' centered on the pivot: -39+44 = 5 and -36+41 = 5.
                                With CanvasWork
                                    '画像を最小サイズの小サイズにする

                                    grWork.DrawImage(PicSt4_Ktf3_5_Val01.Image, New Drawing.Rectangle(New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) - (DEF_Size * 39), ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) - (DEF_Size * 36)), New Drawing.Size(88 * DEF_Size, 82 * DEF_Size)), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(88 * DEF_Size, 82 * DEF_Size)), Drawing.GraphicsUnit.Pixel)


                                    '戦艦が破壊された時の爆破エフェクトを表示する
                                    If ch_Teki1_1_V2_Tw_Val0_0_0_stf(j, i) = 1 Then
                                        '戦艦が破壊されているビックバンの絵を表示していく

                                        grWork.DrawImage(PicVal3_1_0_stf1_0.Image, New Drawing.Rectangle(New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) - (DEF_Size * 4), ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) - (DEF_Size * 10) - (DEF_Size * 18)), New Drawing.Size(DEF_Size * 18, DEF_Size * 18)), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(DEF_Size * 18, DEF_Size * 18)), Drawing.GraphicsUnit.Pixel)

                                        ' Clearing the flag means a destroyed ship's explosion
                                        ' image appears on one draw only.
                                        ch_Teki1_1_V2_Tw_Val0_0_0_stf(j, i) = 0

                                    End If

                                End With
                                grWork.Dispose()
                                tfm.Dispose()
                            End If
                        End If
                    End If


            Next i
            Next j
        End If

        ' Stage 5 draws rows 15 to 18 and rows 41 to 45.
        If m_Back_No = 5 Then
            For j = 15 To 18
                For i = 0 To 19
                    If ch_Teki1_1_V2_Tw_Val0_0_0_active(j, i) = 1 Then
                        If ch_Teki1_1_V2_Tw_Val0_0_0_bonbon(j, i) = 0 Then

                            '"爆弾の爆発している間は戦艦の描画はしない

                            If m_Back_No = 5 Then
                                ' Per-slot matrix and rotation, built the same way as in every
                                ' other group.
                                tfm = New Drawing2D.Matrix


                                '弾と弾頭の角度を合わせる
                                tfm.RotateAt(CInt(-90 + (ch_Teki1_1_V2_Tw_Val0_0_0_dr(j, i) * 180 / PI)), New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) + DEF_Size * 5, ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) + DEF_Size * 5))


                                grWork = Drawing.Graphics.FromImage(CanvasWork)


                                '変換行列を設定する
                                grWork.Transform = tfm

                                ' The 24 by 48 sprite at (x-7, y-19) is centered on the pivot:
                                ' -7+12 = 5 and -19+24 = 5.
                                With CanvasWork
                                    '画像を最小サイズの小サイズにする
                                    grWork.DrawImage(PicSt5_S_Ktf1_3_Val0_0.Image, New Drawing.Rectangle(New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) - (DEF_Size * 7), ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) - (DEF_Size * 19)), New Drawing.Size(24 * DEF_Size, 48 * DEF_Size)), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(24 * DEF_Size, 48 * DEF_Size)), Drawing.GraphicsUnit.Pixel)

                                    '戦艦が破壊された時の爆破エフェクトを表示する
                                    If ch_Teki1_1_V2_Tw_Val0_0_0_stf(j, i) = 1 Then
                                        '戦艦が破壊されているビックバンの絵を表示していく

                                        grWork.DrawImage(PicVal3_1_0_stf1_0.Image, New Drawing.Rectangle(New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) - (DEF_Size * 4), ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) - (DEF_Size * 10) - (DEF_Size * 18)), New Drawing.Size(DEF_Size * 18, DEF_Size * 18)), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(DEF_Size * 18, DEF_Size * 18)), Drawing.GraphicsUnit.Pixel)

                                        ' The stf flag is reset after the explosion image is
                                        ' drawn, so it shows only once per setting.
                                        ch_Teki1_1_V2_Tw_Val0_0_0_stf(j, i) = 0

                                    End If

                                End With
                                grWork.Dispose()
                                tfm.Dispose()
                            End If
                        End If
                    End If
                Next i
            Next j

            ' The same rows 41 to 45 as stage 4, drawn here with the stage 5 sprite.
            For j = 41 To 45
                For i = 0 To 19
                    If ch_Teki1_1_V2_Tw_Val0_0_0_active(j, i) = 1 Then
                        If ch_Teki1_1_V2_Tw_Val0_0_0_bonbon(j, i) = 0 Then

                            '"爆弾の爆発している間は戦艦の描画はしない

                            If m_Back_No = 5 Then

                                ' A fresh matrix is built for each slot so the angles do not
                                ' accumulate across slots.
                                tfm = New Drawing2D.Matrix


                                '弾と弾頭の角度を合わせる
                                tfm.RotateAt(CInt(-90 + (ch_Teki1_1_V2_Tw_Val0_0_0_dr(j, i) * 180 / PI)), New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) + DEF_Size * 5, ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) + DEF_Size * 5))


                                grWork = Drawing.Graphics.FromImage(CanvasWork)


                                '変換行列を設定する
                                grWork.Transform = tfm


                                ' The 26 by 52 sprite at (x-8, y-21) is centered on the pivot:
                                ' -8+13 = 5 and -21+26 = 5.
                                With CanvasWork
                                    '画像を最小サイズの小サイズにする

                                    grWork.DrawImage(PicSt5_S_Ktf4_3_Val0_0.Image, New Drawing.Rectangle(New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) - (DEF_Size * 8), ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) - (DEF_Size * 21)), New Drawing.Size(26 * DEF_Size, 52 * DEF_Size)), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(26 * DEF_Size, 52 * DEF_Size)), Drawing.GraphicsUnit.Pixel)

                                    '戦艦が破壊された時の爆破エフェクトを表示する
                                    If ch_Teki1_1_V2_Tw_Val0_0_0_stf(j, i) = 1 Then
                                        '戦艦が破壊されているビックバンの絵を表示していく

                                        grWork.DrawImage(PicVal3_1_0_stf1_0.Image, New Drawing.Rectangle(New Drawing.Point(ch_Teki1_1_V2_Tw_Val0_0_0_x(j, i) - (DEF_Size * 4), ch_Teki1_1_V2_Tw_Val0_0_0_y(j, i) - (DEF_Size * 10) - (DEF_Size * 18)), New Drawing.Size(DEF_Size * 18, DEF_Size * 18)), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(DEF_Size * 18, DEF_Size * 18)), Drawing.GraphicsUnit.Pixel)

                                        ' Consuming the flag here is the last state change the
                                        ' method makes for this slot.
                                        ch_Teki1_1_V2_Tw_Val0_0_0_stf(j, i) = 0

                                    End If

                                End With
                                ' Releasing the per-slot Graphics and matrix ends the work for
                                ' this slot. The next active slot starts over with new objects.
                                grWork.Dispose()
                                tfm.Dispose()
                            End If
                        End If
                    End If
                Next i
            Next j

        End If
    End Sub

End Class
