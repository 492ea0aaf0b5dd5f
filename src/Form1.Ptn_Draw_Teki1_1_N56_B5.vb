' Draws one enemy, picked by ti1_1 from shared per-enemy arrays, onto a bitmap the caller
' supplies, building it from mirrored left/right pairs of sprite parts placed around Px and Py.
' While Py is in range, each call first advances a per-enemy step counter that opens five spread
' counters one after another and then closes them again. The drawing then pushes each pair outward
' by a weighted sum of those counters, with outer parts adding the counters of every inner stage.
' Strips whose height is 7 times BkfCnt1_1 are drawn before the parts they attach to, so the parts
' overlap them.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
    '    ------------------------------------------------
    '//クラス変数宣言(dim等)はForm1.vb[Form1]以外に記載
    '//Windows フォーム デザイナーで設定したコントロールの変数宣言は	Form1.Designer.vbへ
    '    ------------------------------------------------


    Public Sub Ptn_Draw_Teki1_1_N56_B5(ByVal CanvasWork As System.Drawing.Bitmap, ByVal ti1_1 As Integer)

        ' The Graphics draws straight into CanvasWork and is disposed at the end, while the bitmap
        ' stays with the caller.
        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
        '出現場所調整 
        If ch_Teki1_1_Py(ti1_1) >= 60 And ch_Teki1_1_Py(ti1_1) <= 860 Then

            '羽回転調整
            ch_Teki1_1_Rt1_1(ti1_1) += 1
            ' Rt1_1 counts 1 to 201 per cycle. In steps 1-10, 21-30, 41-50, 61-70 and 81-90 it
            ' raises Rt1_2 through Rt1_6 by 10 each, in that order. Outside the 60 to 860 Py range
            ' none of this runs, so the pose freezes but the enemy is still drawn.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 1 And ch_Teki1_1_Rt1_1(ti1_1) <= 10 Then
                ch_Teki1_1_Rt1_2(ti1_1) += 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 21 And ch_Teki1_1_Rt1_1(ti1_1) <= 30 Then
                ch_Teki1_1_Rt1_3(ti1_1) += 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 41 And ch_Teki1_1_Rt1_1(ti1_1) <= 50 Then
                ch_Teki1_1_Rt1_4(ti1_1) += 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 61 And ch_Teki1_1_Rt1_1(ti1_1) <= 70 Then
                ch_Teki1_1_Rt1_5(ti1_1) += 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 81 And ch_Teki1_1_Rt1_1(ti1_1) <= 90 Then
                ch_Teki1_1_Rt1_6(ti1_1) += 1
            End If

            ' The closing half runs in reverse order, from Rt1_6 back to Rt1_2, each by 10, so a
            ' full cycle returns every counter to its start. For example, Rt1_2 goes 0 to 10 by
            ' step 10 and back to 0 at step 190.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 101 And ch_Teki1_1_Rt1_1(ti1_1) <= 110 Then
                ch_Teki1_1_Rt1_6(ti1_1) -= 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 121 And ch_Teki1_1_Rt1_1(ti1_1) <= 130 Then
                ch_Teki1_1_Rt1_5(ti1_1) -= 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 141 And ch_Teki1_1_Rt1_1(ti1_1) <= 150 Then
                ch_Teki1_1_Rt1_4(ti1_1) -= 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 161 And ch_Teki1_1_Rt1_1(ti1_1) <= 170 Then
                ch_Teki1_1_Rt1_3(ti1_1) -= 1
            End If
            If ch_Teki1_1_Rt1_1(ti1_1) >= 181 And ch_Teki1_1_Rt1_1(ti1_1) <= 190 Then
                ch_Teki1_1_Rt1_2(ti1_1) -= 1
            End If
            ' At 201 the counter is reset to 0, so the next call makes it 1 and the opening phase
            ' restarts. A cycle is therefore 201 calls.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 201 Then
                ch_Teki1_1_Rt1_1(ti1_1) = 0
            End If
        End If
        '描画 
        g.DrawImage(PicSt5_S_Ktf6_0_Bkf0_0.Image, ch_Teki1_1_Px(ti1_1) + 6, ch_Teki1_1_Py(ti1_1) - 10 - 7 * (ch_Teki1_1_BkfCnt1_1(ti1_1)) + 8, 18, 7 * ch_Teki1_1_BkfCnt1_1(ti1_1))
        ' The strip drawn just before has its top at Py-2-7*BkfCnt1_1, so its bottom edge stays at
        ' Py-2 and it grows upward. With BkfCnt1_1 = 3 it spans Py-23 to Py-2, and this body
        ' covers its base.
        g.DrawImage(PicSt5_S_Ktf6_0.Image, ch_Teki1_1_Px(ti1_1) - 10, ch_Teki1_1_Py(ti1_1) - 10, 50, 50)

        ' CInt is needed because the 0.4 factor makes a Double under Option Strict Off. With Rt1_2
        ' = 10, each part of this pair moves 4 px outward, and its strip starts at Py+60 and grows
        ' downward.
        g.DrawImage(PicSt5_S_Ktf6_1_Bkf0_0.Image, CInt(ch_Teki1_1_Px(ti1_1) - 5 - 20 - 0.4 * ch_Teki1_1_Rt1_2(ti1_1) + 8), ch_Teki1_1_Py(ti1_1) - 10 + 28 + 42, 24, 7 * ch_Teki1_1_BkfCnt1_1(ti1_1))
        g.DrawImage(PicSt5_S_Ktf6_1.Image, CInt(ch_Teki1_1_Px(ti1_1) - 5 - 20 - 0.4 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 + 28, 40, 60)
        g.DrawImage(PicSt5_S_Ktf6_1_Bkf0_0.Image, CInt(ch_Teki1_1_Px(ti1_1) - 5 + 20 + 0.4 * ch_Teki1_1_Rt1_2(ti1_1) + 8), ch_Teki1_1_Py(ti1_1) - 10 + 28 + 42, 24, 7 * ch_Teki1_1_BkfCnt1_1(ti1_1))
        g.DrawImage(PicSt5_S_Ktf6_1.Image, CInt(ch_Teki1_1_Px(ti1_1) - 5 + 20 + 0.4 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 + 28, 40, 60)

        ' This pair moves 0.9 px per Rt1_2 step. Its two strips use different images, and both
        ' have their bottom edge fixed at Py-28.
        g.DrawImage(PicSt5_S_Ktf6_2_Bkf0_0.Image, CInt(ch_Teki1_1_Px(ti1_1) - 15 - 30 - 0.9 * ch_Teki1_1_Rt1_2(ti1_1) + 23 + 26), ch_Teki1_1_Py(ti1_1) - 10 - 36 - 7 * ch_Teki1_1_BkfCnt1_1(ti1_1) + 18, 14, 7 * ch_Teki1_1_BkfCnt1_1(ti1_1))
        g.DrawImage(PicSt5_S_Ktf6_2.Image, CInt(ch_Teki1_1_Px(ti1_1) - 15 - 30 - 0.9 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 - 36, 60, 60)
        g.DrawImage(PicSt5_S_Ktf6_2_Bkf0_1.Image, CInt(ch_Teki1_1_Px(ti1_1) - 15 + 30 + 0.9 * ch_Teki1_1_Rt1_2(ti1_1) + 23 - 26), ch_Teki1_1_Py(ti1_1) - 10 - 36 - 7 * ch_Teki1_1_BkfCnt1_1(ti1_1) + 18, 14, 7 * ch_Teki1_1_BkfCnt1_1(ti1_1))
        g.DrawImage(PicSt5_S_Ktf6_2.Image, CInt(ch_Teki1_1_Px(ti1_1) - 15 + 30 + 0.9 * ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 - 36, 60, 60)

        ' With Rt1_2, Rt1_3 and Rt1_4 all at 10, this pair shifts 9+23+32 = 64 px outward on each
        ' side. It is drawn before Ktf6_3 so Ktf6_3 lies on top.
        g.DrawImage(PicSt5_S_Ktf6_4.Image, CInt(ch_Teki1_1_Px(ti1_1) - 25 - 40 - 0.9 * ch_Teki1_1_Rt1_2(ti1_1) - 2.3 * ch_Teki1_1_Rt1_3(ti1_1) - 3.2 * ch_Teki1_1_Rt1_4(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 - 36 - 55 + 53, 80, 200)
        g.DrawImage(PicSt5_S_Ktf6_4.Image, CInt(ch_Teki1_1_Px(ti1_1) - 25 + 40 + 0.9 * ch_Teki1_1_Rt1_2(ti1_1) + 2.3 * ch_Teki1_1_Rt1_3(ti1_1) + 3.2 * ch_Teki1_1_Rt1_4(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 - 36 - 55 + 53, 80, 200)

        g.DrawImage(PicSt5_S_Ktf6_3.Image, CInt(ch_Teki1_1_Px(ti1_1) - 30 - 45 - 0.9 * ch_Teki1_1_Rt1_2(ti1_1) - 2.3 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 - 36 - 55, 90, 90)
        g.DrawImage(PicSt5_S_Ktf6_3.Image, CInt(ch_Teki1_1_Px(ti1_1) - 30 + 45 + 0.9 * ch_Teki1_1_Rt1_2(ti1_1) + 2.3 * ch_Teki1_1_Rt1_3(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 - 36 - 55, 90, 90)

        ' Unlike the Ktf6_4 pair, this pair weights Rt1_4 by 4.9 and adds 6.3*Rt1_5. It is drawn
        ' before Ktf6_5 so Ktf6_5 covers it.
        g.DrawImage(PicSt5_S_Ktf6_6.Image, CInt(ch_Teki1_1_Px(ti1_1) - 55 - 70 - 0.9 * ch_Teki1_1_Rt1_2(ti1_1) - 2.3 * ch_Teki1_1_Rt1_3(ti1_1) - 4.9 * ch_Teki1_1_Rt1_4(ti1_1) - 6.3 * ch_Teki1_1_Rt1_5(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 - 36 - 55 - 109 + 91, 140, 200)
        g.DrawImage(PicSt5_S_Ktf6_6.Image, CInt(ch_Teki1_1_Px(ti1_1) - 55 + 70 + 0.9 * ch_Teki1_1_Rt1_2(ti1_1) + 2.3 * ch_Teki1_1_Rt1_3(ti1_1) + 4.9 * ch_Teki1_1_Rt1_4(ti1_1) + 6.3 * ch_Teki1_1_Rt1_5(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 - 36 - 55 - 109 + 91, 140, 200)

        g.DrawImage(PicSt5_S_Ktf6_5.Image, CInt(ch_Teki1_1_Px(ti1_1) - 45 - 60 - 0.9 * ch_Teki1_1_Rt1_2(ti1_1) - 2.3 * ch_Teki1_1_Rt1_3(ti1_1) - 4.9 * ch_Teki1_1_Rt1_4(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 - 36 - 55 - 109, 120, 160)
        g.DrawImage(PicSt5_S_Ktf6_5.Image, CInt(ch_Teki1_1_Px(ti1_1) - 45 + 60 + 0.9 * ch_Teki1_1_Rt1_2(ti1_1) + 2.3 * ch_Teki1_1_Rt1_3(ti1_1) + 4.9 * ch_Teki1_1_Rt1_4(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 - 36 - 55 - 109, 120, 160)

        ' The outermost pair uses Ktf6_7 on the left and Ktf6_8 on the right, and it is the only
        ' one moved by Rt1_6. With every counter at 10, it shifts 9+23+49+63+57 = 201 px outward,
        ' and being drawn last it sits on top.
        g.DrawImage(PicSt5_S_Ktf6_7.Image, CInt(ch_Teki1_1_Px(ti1_1) - 79 - 94 - 0.9 * ch_Teki1_1_Rt1_2(ti1_1) - 2.3 * ch_Teki1_1_Rt1_3(ti1_1) - 4.9 * ch_Teki1_1_Rt1_4(ti1_1) - 6.3 * ch_Teki1_1_Rt1_5(ti1_1) - 5.7 * ch_Teki1_1_Rt1_6(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 - 36 - 55 - 109 + 91 + 40, 188, 62)
        g.DrawImage(PicSt5_S_Ktf6_8.Image, CInt(ch_Teki1_1_Px(ti1_1) - 79 + 94 + 0.9 * ch_Teki1_1_Rt1_2(ti1_1) + 2.3 * ch_Teki1_1_Rt1_3(ti1_1) + 4.9 * ch_Teki1_1_Rt1_4(ti1_1) + 6.3 * ch_Teki1_1_Rt1_5(ti1_1) + 5.7 * ch_Teki1_1_Rt1_6(ti1_1)), ch_Teki1_1_Py(ti1_1) - 10 - 36 - 55 - 109 + 91 + 40, 188, 62)
        g.Dispose()

    End Sub


End Class
