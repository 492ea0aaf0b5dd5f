' Draws one instance of enemy 1-1 onto a bitmap as a stack of picture-box images, and animates
' that enemy while it is on screen. The ti1_1 index selects the instance in the shared
' ch_Teki1_1_* arrays. Each call first advances that instance's tick counters, which slide the two
' large side parts outward and back. It then draws the parts in a fixed back-to-front order, all
' laid out symmetrically about the vertical axis at Px + 15. Exhaust strips, whose height comes
' from ch_Teki1_1_BkfCnt1_1, are fanned at −20°, +20° and 0° behind each side part.
Imports System.Drawing.Drawing2D
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

''' <summary>
''' Each part is drawn with its own short-lived Graphics on CanvasWork, so a later DrawImage covers
''' an earlier one where they overlap.
''' </summary>
Public Sub Ptn_Draw_Teki1_1_N56_B4(ByVal CanvasWork As Bitmap, ByVal ti1_1 As Integer)

    '敵１－１の成形

    With CanvasWork

        ' The counters only advance while Py is between 60 and 860 inclusive, but the drawing
        ' below runs on every call, so outside that band the enemy is drawn frozen in its last
        ' pose.
        If ch_Teki1_1_Py(ti1_1) >= 60 And ch_Teki1_1_Py(ti1_1) <= 860 Then


            '移動ルーチン
            ch_Teki1_1_Rt1_1(ti1_1) += 1
            ' Rt1_1 is a tick counter that is incremented first, so it reads 1 on the first pass.
            ' Rt1_2, Rt1_3 and Rt1_4 each gain 1 per tick in their ten-tick windows. Starting from
            ' zero, by tick 50 they are all 10, and the side parts sit 2.5*10 + 3.9*10 + 3.0*10 =
            ' 94 px further out.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 1 And ch_Teki1_1_Rt1_1(ti1_1) <= 10 Then ch_Teki1_1_Rt1_2(ti1_1) += 1
            If ch_Teki1_1_Rt1_1(ti1_1) >= 21 And ch_Teki1_1_Rt1_1(ti1_1) <= 30 Then ch_Teki1_1_Rt1_3(ti1_1) += 1
            If ch_Teki1_1_Rt1_1(ti1_1) >= 41 And ch_Teki1_1_Rt1_1(ti1_1) <= 50 Then ch_Teki1_1_Rt1_4(ti1_1) += 1

            ' Rt1_5 and Rt1_6 are stepped in the same ten-tick pattern, but nothing below reads
            ' them.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 61 And ch_Teki1_1_Rt1_1(ti1_1) <= 70 Then ch_Teki1_1_Rt1_5(ti1_1) += 1
            If ch_Teki1_1_Rt1_1(ti1_1) >= 81 And ch_Teki1_1_Rt1_1(ti1_1) <= 90 Then ch_Teki1_1_Rt1_6(ti1_1) += 1

            '逆方向の矢印

            If ch_Teki1_1_Rt1_1(ti1_1) >= 101 And ch_Teki1_1_Rt1_1(ti1_1) <= 110 Then ch_Teki1_1_Rt1_6(ti1_1) -= 1
            ' In the second half the windows unwind in reverse order. Each of Rt1_2 to Rt1_6 loses
            ' exactly the 10 it gained, so every cycle ends where it began.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 121 And ch_Teki1_1_Rt1_1(ti1_1) <= 130 Then ch_Teki1_1_Rt1_5(ti1_1) -= 1
            If ch_Teki1_1_Rt1_1(ti1_1) >= 141 And ch_Teki1_1_Rt1_1(ti1_1) <= 150 Then ch_Teki1_1_Rt1_4(ti1_1) -= 1
            If ch_Teki1_1_Rt1_1(ti1_1) >= 161 And ch_Teki1_1_Rt1_1(ti1_1) <= 170 Then ch_Teki1_1_Rt1_3(ti1_1) -= 1
            If ch_Teki1_1_Rt1_1(ti1_1) >= 181 And ch_Teki1_1_Rt1_1(ti1_1) <= 190 Then ch_Teki1_1_Rt1_2(ti1_1) -= 1


            ' The reset to 0 happens after the checks at 201, so one cycle spans 201 calls, and
            ' ticks 191 to 201 are a rest with the parts closed.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 201 Then ch_Teki1_1_Rt1_1(ti1_1) = 0

            '輝きエフェクト

            ch_Teki1_1_Rt1_7(ti1_1) += 1
            ' Over 80 ticks Rt1_8 goes 0→10→0→−10→0. Rt1_9 pulses 0→5→0 in each of four blocks
            ' (11–20, 31–40, 51–60, 71–80), so both return to their start value. Neither is read
            ' below.
            If ch_Teki1_1_Rt1_7(ti1_1) >= 1 And ch_Teki1_1_Rt1_7(ti1_1) <= 10 Then ch_Teki1_1_Rt1_8(ti1_1) += 1
            If ch_Teki1_1_Rt1_7(ti1_1) >= 11 And ch_Teki1_1_Rt1_7(ti1_1) <= 15 Then ch_Teki1_1_Rt1_9(ti1_1) += 1
            If ch_Teki1_1_Rt1_7(ti1_1) >= 16 And ch_Teki1_1_Rt1_7(ti1_1) <= 20 Then ch_Teki1_1_Rt1_9(ti1_1) -= 1
            If ch_Teki1_1_Rt1_7(ti1_1) >= 21 And ch_Teki1_1_Rt1_7(ti1_1) <= 30 Then ch_Teki1_1_Rt1_8(ti1_1) -= 1

            If ch_Teki1_1_Rt1_7(ti1_1) >= 31 And ch_Teki1_1_Rt1_7(ti1_1) <= 35 Then ch_Teki1_1_Rt1_9(ti1_1) += 1
            If ch_Teki1_1_Rt1_7(ti1_1) >= 36 And ch_Teki1_1_Rt1_7(ti1_1) <= 40 Then ch_Teki1_1_Rt1_9(ti1_1) -= 1
            If ch_Teki1_1_Rt1_7(ti1_1) >= 41 And ch_Teki1_1_Rt1_7(ti1_1) <= 50 Then ch_Teki1_1_Rt1_8(ti1_1) -= 1

            If ch_Teki1_1_Rt1_7(ti1_1) >= 51 And ch_Teki1_1_Rt1_7(ti1_1) <= 55 Then ch_Teki1_1_Rt1_9(ti1_1) += 1
            If ch_Teki1_1_Rt1_7(ti1_1) >= 56 And ch_Teki1_1_Rt1_7(ti1_1) <= 60 Then ch_Teki1_1_Rt1_9(ti1_1) -= 1
            If ch_Teki1_1_Rt1_7(ti1_1) >= 61 And ch_Teki1_1_Rt1_7(ti1_1) <= 70 Then ch_Teki1_1_Rt1_8(ti1_1) += 1

            If ch_Teki1_1_Rt1_7(ti1_1) >= 71 And ch_Teki1_1_Rt1_7(ti1_1) <= 75 Then ch_Teki1_1_Rt1_9(ti1_1) += 1
            If ch_Teki1_1_Rt1_7(ti1_1) >= 76 And ch_Teki1_1_Rt1_7(ti1_1) <= 80 Then ch_Teki1_1_Rt1_9(ti1_1) -= 1

            ' Reset after the checks, so this cycle spans 81 calls.
            If ch_Teki1_1_Rt1_7(ti1_1) >= 81 Then ch_Teki1_1_Rt1_7(ti1_1) = 0

        End If

        Dim mtx3x As New Matrix
        Dim wk0 As Graphics
        ' The pivot is the bottom centre of the left exhaust strip: x is the strip's left edge
        ' plus half its 40 px width, and y is Py − 50 − 49 − 48 + 53 = Py − 94. With all offsets
        ' at 0, the pivot is (Px − 55, Py − 94). The pivot is built as a Point, so the fractional
        ' offset is rounded to whole pixels.
        mtx3x.RotateAt(-20, New Point(ch_Teki1_1_Px(ti1_1) - 55 - 70 - 2.5 * ch_Teki1_1_Rt1_2(ti1_1) - 3.9 * ch_Teki1_1_Rt1_3(ti1_1) - 3.0 * ch_Teki1_1_Rt1_4(ti1_1) + 50 + 20, ch_Teki1_1_Py(ti1_1) - 50 - 49 - 48 + 53))

        wk0 = Graphics.FromImage(CanvasWork)
        ' Rotation is applied through the Graphics transform, so DrawImage can use the same
        ' unrotated rectangle as the upright copy.
        wk0.Transform = mtx3x  ' 描き込み先に適用する

        '描画
        wk0.DrawImage(PicBsf3_4_Bkf01.Image, CSng(ch_Teki1_1_Px(ti1_1) - 55 - 70 - 2.5 * ch_Teki1_1_Rt1_2(ti1_1) - 3.9 * ch_Teki1_1_Rt1_3(ti1_1) - 3.0 * ch_Teki1_1_Rt1_4(ti1_1) + 50), ch_Teki1_1_Py(ti1_1) - 50 - 49 - 48 - 22 * ch_Teki1_1_BkfCnt1_1(ti1_1) + 53, 40, 22 * ch_Teki1_1_BkfCnt1_1(ti1_1))
        ' Both the Graphics and the Matrix are released here because new ones are created for the
        ' next rotation.
        wk0.Dispose()
        mtx3x.Dispose()

        mtx3x = New Matrix
        mtx3x.RotateAt(+20, New Point(ch_Teki1_1_Px(ti1_1) - 55 - 70 - 2.5 * ch_Teki1_1_Rt1_2(ti1_1) - 3.9 * ch_Teki1_1_Rt1_3(ti1_1) - 3.0 * ch_Teki1_1_Rt1_4(ti1_1) + 50 + 20, ch_Teki1_1_Py(ti1_1) - 50 - 49 - 48 + 53))

        wk0 = Graphics.FromImage(CanvasWork)
        wk0.Transform = mtx3x  ' 描き込み先に適用する

        '描画
        wk0.DrawImage(PicBsf3_4_Bkf01.Image, CSng(ch_Teki1_1_Px(ti1_1) - 55 - 70 - 2.5 * ch_Teki1_1_Rt1_2(ti1_1) - 3.9 * ch_Teki1_1_Rt1_3(ti1_1) - 3.0 * ch_Teki1_1_Rt1_4(ti1_1) + 50), ch_Teki1_1_Py(ti1_1) - 50 - 49 - 48 - 22 * ch_Teki1_1_BkfCnt1_1(ti1_1) + 53, 40, 22 * ch_Teki1_1_BkfCnt1_1(ti1_1))
        wk0.Dispose()
        mtx3x.Dispose()

        ' The upright copy of the left strip, drawn after the two rotated ones, completes a
        ' three-way fan. The top edge is Py − 94 − 22*BkfCnt, so the strip grows upward from a
        ' fixed base.
        With Graphics.FromImage(CanvasWork)
            .DrawImage(PicBsf3_4_Bkf01.Image, CSng(ch_Teki1_1_Px(ti1_1) - 55 - 70 - 2.5 * ch_Teki1_1_Rt1_2(ti1_1) - 3.9 * ch_Teki1_1_Rt1_3(ti1_1) - 3.0 * ch_Teki1_1_Rt1_4(ti1_1) + 50), ch_Teki1_1_Py(ti1_1) - 50 - 49 - 48 - 22 * ch_Teki1_1_BkfCnt1_1(ti1_1) + 53, 40, 22 * ch_Teki1_1_BkfCnt1_1(ti1_1))
            .Dispose()
        End With

        ' Mirror of the left fan. The base centre is Px + 85 + d, where d is the summed Rt offset,
        ' which is as far right of Px + 15 as the left base is to its left.
        mtx3x = New Matrix
        mtx3x.RotateAt(-20, New Point(ch_Teki1_1_Px(ti1_1) - 55 + 70 + 2.5 * ch_Teki1_1_Rt1_2(ti1_1) + 3.9 * ch_Teki1_1_Rt1_3(ti1_1) + 3.0 * ch_Teki1_1_Rt1_4(ti1_1) + 50 + 20, ch_Teki1_1_Py(ti1_1) - 50 - 49 - 48 + 53))

        wk0 = Graphics.FromImage(CanvasWork)
        wk0.Transform = mtx3x  ' 描き込み先に適用する

        '描画
        wk0.DrawImage(PicBsf3_4_Bkf01.Image, CSng(ch_Teki1_1_Px(ti1_1) - 55 + 70 + 2.5 * ch_Teki1_1_Rt1_2(ti1_1) + 3.9 * ch_Teki1_1_Rt1_3(ti1_1) + 3.0 * ch_Teki1_1_Rt1_4(ti1_1) + 50), ch_Teki1_1_Py(ti1_1) - 50 - 49 - 48 - 22 * ch_Teki1_1_BkfCnt1_1(ti1_1) + 53, 40, 22 * ch_Teki1_1_BkfCnt1_1(ti1_1))
        wk0.Dispose()
        mtx3x.Dispose()

        mtx3x = New Matrix
        mtx3x.RotateAt(+20, New Point(ch_Teki1_1_Px(ti1_1) - 55 + 70 + 2.5 * ch_Teki1_1_Rt1_2(ti1_1) + 3.9 * ch_Teki1_1_Rt1_3(ti1_1) + 3.0 * ch_Teki1_1_Rt1_4(ti1_1) + 50 + 20, ch_Teki1_1_Py(ti1_1) - 50 - 49 - 48 + 53))

        wk0 = Graphics.FromImage(CanvasWork)
        wk0.Transform = mtx3x  ' 描き込み先に適用する

        '描画
        wk0.DrawImage(PicBsf3_4_Bkf01.Image, CSng(ch_Teki1_1_Px(ti1_1) - 55 + 70 + 2.5 * ch_Teki1_1_Rt1_2(ti1_1) + 3.9 * ch_Teki1_1_Rt1_3(ti1_1) + 3.0 * ch_Teki1_1_Rt1_4(ti1_1) + 50), ch_Teki1_1_Py(ti1_1) - 50 - 49 - 48 - 22 * ch_Teki1_1_BkfCnt1_1(ti1_1) + 53, 40, 22 * ch_Teki1_1_BkfCnt1_1(ti1_1))
        wk0.Dispose()
        mtx3x.Dispose()
        With Graphics.FromImage(CanvasWork)
            .DrawImage(PicBsf3_4_Bkf01.Image, CSng(ch_Teki1_1_Px(ti1_1) - 55 + 70 + 2.5 * ch_Teki1_1_Rt1_2(ti1_1) + 3.9 * ch_Teki1_1_Rt1_3(ti1_1) + 3.0 * ch_Teki1_1_Rt1_4(ti1_1) + 50), ch_Teki1_1_Py(ti1_1) - 50 - 49 - 48 - 22 * ch_Teki1_1_BkfCnt1_1(ti1_1) + 53, 40, 22 * ch_Teki1_1_BkfCnt1_1(ti1_1))
            .Dispose()
        End With


        ' The 768 × 288 body image is centred horizontally on Px − 384 + 15 + 384 = Px + 15.
        With Graphics.FromImage(CanvasWork)
            .DrawImage(PicBsf3_5.Image, ch_Teki1_1_Px(ti1_1) - 384 + 15, ch_Teki1_1_Py(ti1_1) - 50 - 183, 768, 288)
            .Dispose()
        End With

        With Graphics.FromImage(CanvasWork)
            .DrawImage(PicBsf3_1.Image, ch_Teki1_1_Px(ti1_1) - 25, ch_Teki1_1_Py(ti1_1) - 50 + 78, 80, 80)
            .Dispose()
        End With

        ' The base of this strip is fixed at Py − 24 and its top rises 12 px per BkfCnt step.
        With Graphics.FromImage(CanvasWork)
            .DrawImage(PicBsf3_0_Bkf01.Image, ch_Teki1_1_Px(ti1_1) - 2, ch_Teki1_1_Py(ti1_1) - 50 - 12 * ch_Teki1_1_BkfCnt1_1(ti1_1) + 26, 34, 12 * ch_Teki1_1_BkfCnt1_1(ti1_1))
            .Dispose()
        End With

        With Graphics.FromImage(CanvasWork)
            ' The 130 × 130 core spans Px − 50 to Px + 80, so it is centred on the same Px + 15
            ' axis.
            .DrawImage(PicBsf3_0.Image, ch_Teki1_1_Px(ti1_1) - 50, ch_Teki1_1_Py(ti1_1) - 50, 130, 130)
            .Dispose()
        End With

        With Graphics.FromImage(CanvasWork)
            ' The left and right copies start touching the core's centre line and move apart by
            ' 2.5 px per Rt1_2 step, up to 25 px each way at Rt1_2 = 10.
            .DrawImage(PicBsf3_0.Image, CSng(ch_Teki1_1_Px(ti1_1) - 50 - 65 - 2.5 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 50 - 49, 130, 130)
            .Dispose()
        End With

        With Graphics.FromImage(CanvasWork)
            .DrawImage(PicBsf3_0.Image, CSng(ch_Teki1_1_Px(ti1_1) - 50 + 65 + 2.5 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 50 - 49, 130, 130)
            .Dispose()
        End With

        With Graphics.FromImage(CanvasWork)
            ' The right edge of this 160 px image is Px + 15 − 1.3*Rt1_2, and PicBsf3_3 starts at
            ' Px + 15 + 1.3*Rt1_2. The pair therefore opens evenly about the axis by up to 13 px
            ' each.
            .DrawImage(PicBsf3_2.Image, CSng(ch_Teki1_1_Px(ti1_1) - 65 - 80 - 1.3 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 50 + 78 + 26, 160, 80)
            .Dispose()
        End With

        With Graphics.FromImage(CanvasWork)
            .DrawImage(PicBsf3_3.Image, CSng(ch_Teki1_1_Px(ti1_1) - 65 + 80 + 1.3 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 50 + 78 + 26, 160, 80)
            .Dispose()
        End With

        With Graphics.FromImage(CanvasWork)
            ' The side parts are drawn last, so they cover the bases of the exhaust fans. The left
            ' part spans Px − 125 − d to Px + 15 − d, and the right part mirrors it, so at d = 0
            ' they meet on the axis.
            .DrawImage(PicBsf3_4.Image, CSng(ch_Teki1_1_Px(ti1_1) - 55 - 70 - 2.5 * ch_Teki1_1_Rt1_2(ti1_1) - 3.9 * ch_Teki1_1_Rt1_3(ti1_1) - 3.0 * ch_Teki1_1_Rt1_4(ti1_1)), ch_Teki1_1_Py(ti1_1) - 50 - 49 - 48, 140, 340)
            .Dispose()
        End With

        With Graphics.FromImage(CanvasWork)
            .DrawImage(PicBsf3_4.Image, CSng(ch_Teki1_1_Px(ti1_1) - 55 + 70 + 2.5 * ch_Teki1_1_Rt1_2(ti1_1) + 3.9 * ch_Teki1_1_Rt1_3(ti1_1) + 3.0 * ch_Teki1_1_Rt1_4(ti1_1)), ch_Teki1_1_Py(ti1_1) - 50 - 49 - 48, 140, 340)
            .Dispose()
        End With

    End With

End Sub

End Class
