' Draws one enemy, selected by the index ti1_1 into the per-enemy ch_Teki1_1_* arrays, onto
' CanvasWork. It stacks many picture-box sprites in mirrored left/right pairs around Px and Py.
' While the enemy is inside a vertical band, each call also steps two cyclic clocks. The first
' clock spreads the arm pieces outward and back, and the second swings two rotated laser segments.
' Unrotated parts go through one shared Graphics. Each rotated beam gets its own transformed
' Graphics, and all of them are disposed before returning.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    'ゲーム中の描画用
    Public Sub Ptn_Draw_Teki1_1_N56_B2(ByVal CanvasWork As Bitmap, ByVal ti1_1 As Integer)

        Dim gr As Graphics
        Dim mtx As System.Drawing.Drawing2D.Matrix
        Dim rnd As Random
        ' Every unrotated part is drawn through g, and later calls paint over earlier ones, so the
        ' order of the DrawImage calls below is the stacking order.
        Dim g As Graphics = System.Drawing.Graphics.FromImage(CanvasWork)


        ' Only the counters are gated by the band 60..860 on Py. Outside it the pose freezes, but
        ' every draw below still runs.
        If ch_Teki1_1_Py(ti1_1) >= 60 And 860 >= ch_Teki1_1_Py(ti1_1) Then
            ' Rt1_1 is a 201-call clock: it runs 1..200, and on reaching 201 it is reset to 0, so
            ' the next call starts again at 1.
            ch_Teki1_1_Rt1_1(ti1_1) += 1

            ' Ten-frame windows separated by ten-frame gaps raise Rt1_2 through Rt1_6 in that
            ' order, one unit per frame, during 1..90. Each counter gains 10 and returns to where
            ' it started within the cycle.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 1 And 10 >= ch_Teki1_1_Rt1_1(ti1_1) Then
                ch_Teki1_1_Rt1_2(ti1_1) += 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 21 And 30 >= ch_Teki1_1_Rt1_1(ti1_1) Then
                ch_Teki1_1_Rt1_3(ti1_1) += 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 41 And 50 >= ch_Teki1_1_Rt1_1(ti1_1) Then
                ch_Teki1_1_Rt1_4(ti1_1) += 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 61 And 70 >= ch_Teki1_1_Rt1_1(ti1_1) Then
                ch_Teki1_1_Rt1_5(ti1_1) += 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 81 And 90 >= ch_Teki1_1_Rt1_1(ti1_1) Then
                ch_Teki1_1_Rt1_6(ti1_1) += 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 101 And 110 >= ch_Teki1_1_Rt1_1(ti1_1) Then
                ' The retraction runs in reverse order during 101..190: Rt1_6 drops first and
                ' Rt1_2 last, so the outermost pieces pull in before the inner ones.
                ch_Teki1_1_Rt1_6(ti1_1) -= 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 121 And 130 >= ch_Teki1_1_Rt1_1(ti1_1) Then
                ch_Teki1_1_Rt1_5(ti1_1) -= 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 141 And 150 >= ch_Teki1_1_Rt1_1(ti1_1) Then
                ch_Teki1_1_Rt1_4(ti1_1) -= 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 161 And 170 >= ch_Teki1_1_Rt1_1(ti1_1) Then
                ch_Teki1_1_Rt1_3(ti1_1) -= 1
            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 181 And 190 >= ch_Teki1_1_Rt1_1(ti1_1) Then
                ch_Teki1_1_Rt1_2(ti1_1) -= 1
            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 201 Then
                ch_Teki1_1_Rt1_1(ti1_1) = 0
            End If

            ' Rt1_7 is an 81-call clock driving the beam swing. From 0, Rt1_8 goes to 10, back to
            ' 0, to -10 and back to 0. Rt1_9 rises and falls by 5 in paired windows, netting zero
            ' every 20 frames.
            ch_Teki1_1_Rt1_7(ti1_1) += 1

            If ch_Teki1_1_Rt1_7(ti1_1) >= 1 And 10 >= ch_Teki1_1_Rt1_7(ti1_1) Then
                ch_Teki1_1_Rt1_8(ti1_1) += 1
            End If
            If ch_Teki1_1_Rt1_7(ti1_1) >= 11 And 15 >= ch_Teki1_1_Rt1_7(ti1_1) Then
                ch_Teki1_1_Rt1_9(ti1_1) += 1
            End If
            If ch_Teki1_1_Rt1_7(ti1_1) >= 16 And 20 >= ch_Teki1_1_Rt1_7(ti1_1) Then
                ch_Teki1_1_Rt1_9(ti1_1) -= 1
            End If

            If ch_Teki1_1_Rt1_7(ti1_1) >= 21 And 30 >= ch_Teki1_1_Rt1_7(ti1_1) Then
                ch_Teki1_1_Rt1_8(ti1_1) -= 1
            End If
            If ch_Teki1_1_Rt1_7(ti1_1) >= 31 And 35 >= ch_Teki1_1_Rt1_7(ti1_1) Then
                ch_Teki1_1_Rt1_9(ti1_1) += 1
            End If
            If ch_Teki1_1_Rt1_7(ti1_1) >= 36 And 40 >= ch_Teki1_1_Rt1_7(ti1_1) Then
                ch_Teki1_1_Rt1_9(ti1_1) -= 1
            End If
            If ch_Teki1_1_Rt1_7(ti1_1) >= 41 And 50 >= ch_Teki1_1_Rt1_7(ti1_1) Then
                ch_Teki1_1_Rt1_8(ti1_1) -= 1
            End If

            If ch_Teki1_1_Rt1_7(ti1_1) >= 51 And 55 >= ch_Teki1_1_Rt1_7(ti1_1) Then
                ch_Teki1_1_Rt1_9(ti1_1) += 1
            End If
            If ch_Teki1_1_Rt1_7(ti1_1) >= 56 And 60 >= ch_Teki1_1_Rt1_7(ti1_1) Then
                ch_Teki1_1_Rt1_9(ti1_1) -= 1
            End If
            If ch_Teki1_1_Rt1_7(ti1_1) >= 61 And 70 >= ch_Teki1_1_Rt1_7(ti1_1) Then
                ch_Teki1_1_Rt1_8(ti1_1) += 1
            End If
            ' The bound is 71, so this is a five-frame +1 window that balances the 76..80 -1
            ' window. Changing the bound breaks that balance.
            If ch_Teki1_1_Rt1_7(ti1_1) >= 71 And 75 >= ch_Teki1_1_Rt1_7(ti1_1) Then
                ch_Teki1_1_Rt1_9(ti1_1) += 1
            End If
            If ch_Teki1_1_Rt1_7(ti1_1) >= 76 And 80 >= ch_Teki1_1_Rt1_7(ti1_1) Then
                ch_Teki1_1_Rt1_9(ti1_1) -= 1
            End If

            If ch_Teki1_1_Rt1_7(ti1_1) >= 81 Then
                ch_Teki1_1_Rt1_7(ti1_1) = 0
            End If

        End If


        ' These body pieces sit at fixed offsets from Px and Py and do not depend on any counter.
        g.DrawImage(Me.PicBsf1_1.Image, ch_Teki1_1_Px(ti1_1) - 4, ch_Teki1_1_Py(ti1_1) - 5 + 22, 38, 80)

        ' The bar's height is 8 per BkfCnt1_1, and its top moves up by the same amount, so its
        ' bottom stays at Py+8. For example, a count of 3 spans Py-16 to Py+8. It is drawn before
        ' the 40x40 piece so that piece covers its base.
        g.DrawImage(Me.PicBsf1_0_Bkf01.Image, ch_Teki1_1_Px(ti1_1) + 4, ch_Teki1_1_Py(ti1_1) - 5 - 8 * ch_Teki1_1_BkfCnt1_1(ti1_1) + 13, 22, 8 * ch_Teki1_1_BkfCnt1_1(ti1_1))

        g.DrawImage(Me.PicBsf1_0.Image, ch_Teki1_1_Px(ti1_1) - 5, ch_Teki1_1_Py(ti1_1) - 5, 40, 40)

        ' Same stretch pattern at 11 per count, with the bottom fixed at Py-7. X tracks the
        ' shoulder piece on the next line plus 10.
        g.DrawImage(Me.PicBsf1_0_Bkf02.Image, CInt(ch_Teki1_1_Px(ti1_1) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(ti1_1) + 10), ch_Teki1_1_Py(ti1_1) - 5 - 19 - 11 * ch_Teki1_1_BkfCnt1_1(ti1_1) + 17, 20, 11 * ch_Teki1_1_BkfCnt1_1(ti1_1))
        ' Each shoulder moves outward by 0.7 per unit of Rt1_2, so at 10 it shifts 7 px. CInt
        ' rounds the fractional sum to an integer pixel.
        g.DrawImage(Me.PicBsf1_0.Image, CInt(ch_Teki1_1_Px(ti1_1) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 5 - 19, 40, 40)

        g.DrawImage(Me.PicBsf1_0_Bkf02.Image, CInt(ch_Teki1_1_Px(ti1_1) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(ti1_1) + 10), ch_Teki1_1_Py(ti1_1) - 5 - 19 - 11 * ch_Teki1_1_BkfCnt1_1(ti1_1) + 17, 20, 11 * ch_Teki1_1_BkfCnt1_1(ti1_1))
        g.DrawImage(Me.PicBsf1_0.Image, CInt(ch_Teki1_1_Px(ti1_1) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 5 - 19, 40, 40)


        ' Lower pieces sit at Py+75 and spread at only 0.5 per unit of Rt1_2.
        g.DrawImage(Me.PicBsf1_4.Image, CInt(ch_Teki1_1_Px(ti1_1) - 25 - 40 - 0.5 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 5 - 19 - 27 + 66 + 60, 80, 40)
        g.DrawImage(Me.PicBsf1_4.Image, CInt(ch_Teki1_1_Px(ti1_1) - 25 + 40 + 0.5 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 5 - 19 - 27 + 66 + 60, 80, 40)

        ' These pieces sit at Py+15 and spread faster, at 1.3 per unit of Rt1_2.
        g.DrawImage(Me.PicBsf1_3.Image, CInt(ch_Teki1_1_Px(ti1_1) - 15 - 30 - 1.3 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 5 - 19 - 27 + 66, 60, 120)
        g.DrawImage(Me.PicBsf1_3.Image, CInt(ch_Teki1_1_Px(ti1_1) - 15 + 30 + 1.3 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 5 - 19 - 27 + 66, 60, 120)

        ' Each stage outward adds the next counter's term, so this piece also follows Rt1_3 at 3.6
        ' px per unit.
        g.DrawImage(Me.PicBsf1_2.Image, CInt(ch_Teki1_1_Px(ti1_1) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(ti1_1) - 3.6 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 5 - 19 - 27, 40, 80)

        g.DrawImage(Me.PicBsf1_2.Image, CInt(ch_Teki1_1_Px(ti1_1) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(ti1_1) + 3.6 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 5 - 19 - 27, 40, 80)

        ' This segment sums all five spread terms and has its top at Py-5. With every counter
        ' raised by 10 it lies 7+36+30+57+33 = 163 px further out than at rest.
        g.DrawImage(Me.PicBsf1_8.Image, CInt(ch_Teki1_1_Px(ti1_1) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(ti1_1) - 3.6 * ch_Teki1_1_Rt1_3(ti1_1) - 3 * ch_Teki1_1_Rt1_4(ti1_1) - 5.7 * ch_Teki1_1_Rt1_5(ti1_1) - 3.3 * ch_Teki1_1_Rt1_6(ti1_1)), ch_Teki1_1_Py(ti1_1) - 5 - 19 - 27 - 47 + 36 + 57, 40, 160)

        g.DrawImage(Me.PicBsf1_8.Image, CInt(ch_Teki1_1_Px(ti1_1) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(ti1_1) + 3.6 * ch_Teki1_1_Rt1_3(ti1_1) + 3 * ch_Teki1_1_Rt1_4(ti1_1) + 5.7 * ch_Teki1_1_Rt1_5(ti1_1) + 3.3 * ch_Teki1_1_Rt1_6(ti1_1)), ch_Teki1_1_Py(ti1_1) - 5 - 19 - 27 - 47 + 36 + 57, 40, 160)


        mtx = New System.Drawing.Drawing2D.Matrix()
        ' The angle is 4.5 degrees per unit of Rt1_8, so ±10 gives ±45 degrees. The pivot is the
        ' top centre of the segment drawn through gr (X+20 on a 40-wide image, Y = Py+111), so the
        ' segment and its laser swing about that point.
        mtx.RotateAt(4.5 * ch_Teki1_1_Rt1_8(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(ti1_1) - 3.6 * ch_Teki1_1_Rt1_3(ti1_1) - 3 * ch_Teki1_1_Rt1_4(ti1_1) - 5.7 * ch_Teki1_1_Rt1_5(ti1_1) - 3.3 * ch_Teki1_1_Rt1_6(ti1_1) + 20, ch_Teki1_1_Py(ti1_1) - 5 - 19 - 27 - 47 + 36 + 57 + 116))
        ' A fresh Graphics confines the rotation to this beam and its segment. The later g
        ' calls draw unrotated.
        gr = System.Drawing.Graphics.FromImage(CanvasWork)
        gr.Transform = mtx

        rnd = New Random
        ' The laser starts 150 below the pivot. Its -100 offset with a nominal width of 240
        ' centres it on the pivot (-100+120 = +20). Jitter gives an X of ±11 and a width of
        ' 217..263. Height is 50 per unit of Rt1_4+Rt1_5+Rt1_6, from 0 up to 1500 when each is 10.
        gr.DrawImage(Me.PicE_Laser0_0_3.Image, CInt(ch_Teki1_1_Px(ti1_1) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(ti1_1) - 3.6 * ch_Teki1_1_Rt1_3(ti1_1) - 3 * ch_Teki1_1_Rt1_4(ti1_1) - 5.7 * ch_Teki1_1_Rt1_5(ti1_1) - 3.3 * ch_Teki1_1_Rt1_6(ti1_1) + rnd.Next(12) - rnd.Next(12) - 100), ch_Teki1_1_Py(ti1_1) - 5 - 19 - 27 - 47 + 36 + 57 + 116 + 150, 240 + rnd.Next(24) - rnd.Next(24), 50 * ch_Teki1_1_Rt1_4(ti1_1) + 50 * ch_Teki1_1_Rt1_5(ti1_1) + 50 * ch_Teki1_1_Rt1_6(ti1_1))
        gr.DrawImage(Me.PicBsf1_8.Image, CInt(ch_Teki1_1_Px(ti1_1) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(ti1_1) - 3.6 * ch_Teki1_1_Rt1_3(ti1_1) - 3 * ch_Teki1_1_Rt1_4(ti1_1) - 5.7 * ch_Teki1_1_Rt1_5(ti1_1) - 3.3 * ch_Teki1_1_Rt1_6(ti1_1)), ch_Teki1_1_Py(ti1_1) - 5 - 19 - 27 - 47 + 36 + 57 + 116, 40, 160)
        ' Both gr and mtx are disposed here because the same variables are reassigned for the
        ' right-hand beam.
        gr.Dispose()
        mtx.Dispose()


        mtx = New System.Drawing.Drawing2D.Matrix()
        ' Mirror of the left beam: the negated angle swings it the opposite way about the right
        ' segment's top centre.
        mtx.RotateAt(-4.5 * ch_Teki1_1_Rt1_8(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(ti1_1) + 3.6 * ch_Teki1_1_Rt1_3(ti1_1) + 3 * ch_Teki1_1_Rt1_4(ti1_1) + 5.7 * ch_Teki1_1_Rt1_5(ti1_1) + 3.3 * ch_Teki1_1_Rt1_6(ti1_1) + 20, ch_Teki1_1_Py(ti1_1) - 5 - 19 - 27 - 47 + 36 + 57 + 116))
        gr = System.Drawing.Graphics.FromImage(CanvasWork)
        gr.Transform = mtx

        rnd = New Random()
        gr.DrawImage(Me.PicE_Laser0_0_3.Image, CInt(ch_Teki1_1_Px(ti1_1) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(ti1_1) + 3.6 * ch_Teki1_1_Rt1_3(ti1_1) + 3 * ch_Teki1_1_Rt1_4(ti1_1) + 5.7 * ch_Teki1_1_Rt1_5(ti1_1) + 3.3 * ch_Teki1_1_Rt1_6(ti1_1) + rnd.Next(12) - rnd.Next(12) - 100), ch_Teki1_1_Py(ti1_1) - 5 - 19 - 27 - 47 + 36 + 57 + 116 + 150, 240 + rnd.Next(24) - rnd.Next(24), 50 * ch_Teki1_1_Rt1_4(ti1_1) + 50 * ch_Teki1_1_Rt1_5(ti1_1) + 50 * ch_Teki1_1_Rt1_6(ti1_1))
        gr.DrawImage(Me.PicBsf1_8.Image, CInt(ch_Teki1_1_Px(ti1_1) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(ti1_1) + 3.6 * ch_Teki1_1_Rt1_3(ti1_1) + 3 * ch_Teki1_1_Rt1_4(ti1_1) + 5.7 * ch_Teki1_1_Rt1_5(ti1_1) + 3.3 * ch_Teki1_1_Rt1_6(ti1_1)), ch_Teki1_1_Py(ti1_1) - 5 - 19 - 27 - 47 + 36 + 57 + 116, 40, 160)
        gr.Dispose()
        mtx.Dispose()


        ' These two distinct images at Py-62 use only the first four spread terms, so they stop
        ' short of the lower arm's full reach.
        g.DrawImage(Me.PicBsf1_6.Image, CInt(ch_Teki1_1_Px(ti1_1) - 65 - 80 - 0.7 * ch_Teki1_1_Rt1_2(ti1_1) - 3.6 * ch_Teki1_1_Rt1_3(ti1_1) - 3 * ch_Teki1_1_Rt1_4(ti1_1) - 5.7 * ch_Teki1_1_Rt1_5(ti1_1)), ch_Teki1_1_Py(ti1_1) - 5 - 19 - 27 - 47 + 36, 160, 80)

        g.DrawImage(Me.PicBsf1_7.Image, CInt(ch_Teki1_1_Px(ti1_1) - 65 + 80 + 0.7 * ch_Teki1_1_Rt1_2(ti1_1) + 3.6 * ch_Teki1_1_Rt1_3(ti1_1) + 3 * ch_Teki1_1_Rt1_4(ti1_1) + 5.7 * ch_Teki1_1_Rt1_5(ti1_1)), ch_Teki1_1_Py(ti1_1) - 5 - 19 - 27 - 47 + 36, 160, 80)

        ' Upper arm pieces at Py-98 follow only Rt1_2 to Rt1_4.
        g.DrawImage(Me.PicBsf1_5.Image, CInt(ch_Teki1_1_Px(ti1_1) - 25 - 40 - 0.7 * ch_Teki1_1_Rt1_2(ti1_1) - 3.6 * ch_Teki1_1_Rt1_3(ti1_1) - 3 * ch_Teki1_1_Rt1_4(ti1_1)), ch_Teki1_1_Py(ti1_1) - 5 - 19 - 27 - 47, 80, 160)

        g.DrawImage(Me.PicBsf1_5.Image, CInt(ch_Teki1_1_Px(ti1_1) - 25 + 40 + 0.7 * ch_Teki1_1_Rt1_2(ti1_1) + 3.6 * ch_Teki1_1_Rt1_3(ti1_1) + 3 * ch_Teki1_1_Rt1_4(ti1_1)), ch_Teki1_1_Py(ti1_1) - 5 - 19 - 27 - 47, 80, 160)


        ' This bar stretches 16 per BkfCnt1_1 with its bottom fixed at Py-101. Its +23 offset
        ' centres the 34-wide bar on the 80-wide piece drawn over it (23+17 = 40).
        g.DrawImage(Me.PicBsf1_5_Bkf01.Image, CInt(ch_Teki1_1_Px(ti1_1) - 25 - 40 - 0.7 * ch_Teki1_1_Rt1_2(ti1_1) - 3.6 * ch_Teki1_1_Rt1_3(ti1_1) - 3 * ch_Teki1_1_Rt1_4(ti1_1) - 1.3 * ch_Teki1_1_Rt1_5(ti1_1) + 23), ch_Teki1_1_Py(ti1_1) - 5 - 19 - 27 - 47 - 48 - 16 * ch_Teki1_1_BkfCnt1_1(ti1_1) + 45, 34, 16 * ch_Teki1_1_BkfCnt1_1(ti1_1))
        g.DrawImage(Me.PicBsf1_5.Image, CInt(ch_Teki1_1_Px(ti1_1) - 25 - 40 - 0.7 * ch_Teki1_1_Rt1_2(ti1_1) - 3.6 * ch_Teki1_1_Rt1_3(ti1_1) - 3 * ch_Teki1_1_Rt1_4(ti1_1) - 1.3 * ch_Teki1_1_Rt1_5(ti1_1)), ch_Teki1_1_Py(ti1_1) - 5 - 19 - 27 - 47 - 48, 80, 160)

        g.DrawImage(Me.PicBsf1_5_Bkf01.Image, CInt(ch_Teki1_1_Px(ti1_1) - 25 + 40 + 0.7 * ch_Teki1_1_Rt1_2(ti1_1) + 3.6 * ch_Teki1_1_Rt1_3(ti1_1) + 3 * ch_Teki1_1_Rt1_4(ti1_1) + 1.3 * ch_Teki1_1_Rt1_5(ti1_1) + 23), ch_Teki1_1_Py(ti1_1) - 5 - 19 - 27 - 47 - 48 - 16 * ch_Teki1_1_BkfCnt1_1(ti1_1) + 45, 34, 16 * ch_Teki1_1_BkfCnt1_1(ti1_1))
        g.DrawImage(Me.PicBsf1_5.Image, CInt(ch_Teki1_1_Px(ti1_1) - 25 + 40 + 0.7 * ch_Teki1_1_Rt1_2(ti1_1) + 3.6 * ch_Teki1_1_Rt1_3(ti1_1) + 3 * ch_Teki1_1_Rt1_4(ti1_1) + 1.3 * ch_Teki1_1_Rt1_5(ti1_1)), ch_Teki1_1_Py(ti1_1) - 5 - 19 - 27 - 47 - 48, 80, 160)
        ' g is created by this method and released here. All drawing on the canvas through it must
        ' come before this line.
        g.Dispose()


    End Sub
End Class
