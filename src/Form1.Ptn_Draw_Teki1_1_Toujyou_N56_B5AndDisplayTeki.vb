' Draws one enemy as a set of sprite pieces onto a shared bitmap and advances the per-slot
' counters that animate it. The counters are arrays indexed by slot and keep their values between
' calls, so each call of the B5 routine moves the animation one step. The routine runs a 201-step
' cycle that pushes five weights up and back down in turn, plus an 81-step cycle on two more
' counters, but only while the slot's Py lies in 60..860. Every piece is placed from Px, Py, those
' weights and BkfCnt1_1, then the whole figure is turned 180 degrees about (Px+15, Py+15). The two
' display routines loop over ranges of slots and choose a drawing routine for each active slot,
' either by slot number or by m_Back_No.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	
    '弾幕延長

    '56配置
    Public Sub Ptn_Draw_Teki1_1_Toujyou_N56_B5(ByVal CanvasWork As Bitmap, ByVal ti1_1 As Integer)
        ' Both objects are created on every call and disposed at the end, so nothing is kept
        ' between calls.
        Dim offscreenGraphics As System.Drawing.Graphics
        Dim matrix2 As System.Drawing.Drawing2D.Matrix

        ' Counters only advance while Py is within 60..860. Outside that band the pose freezes,
        ' but the figure is still drawn with the last counter values.
        If (ch_Teki1_1_Toujyou_Py(ti1_1) >= 60 And ch_Teki1_1_Toujyou_Py(ti1_1) <= 860) Then
            ' Rt1_1 is the phase of a 201-step cycle. Values 1..200 fall into ten-step windows,
            ' and 201 resets it to 0 so the next call starts again at 1.
            ch_Teki1_1_Toujyou_Rt1_1(ti1_1) += 1

            ' In the opening half, Rt1_2 through Rt1_6 each rise by 10 one after another, in
            ' windows 1..10, 21..30, 41..50, 61..70 and 81..90, with a ten-step gap between
            ' windows.
            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 1 And ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 10) Then
                ch_Teki1_1_Toujyou_Rt1_2(ti1_1) += 1
            End If

            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 21 And ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 30) Then
                ch_Teki1_1_Toujyou_Rt1_3(ti1_1) += 1
            End If

            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 41 And ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 50) Then
                ch_Teki1_1_Toujyou_Rt1_4(ti1_1) += 1
            End If

            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 61 And ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 70) Then
                ch_Teki1_1_Toujyou_Rt1_5(ti1_1) += 1
            End If

            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 81 And ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 90) Then
                ch_Teki1_1_Toujyou_Rt1_6(ti1_1) += 1
            End If

            ' The closing half undoes them in reverse order, Rt1_6 first and Rt1_2 last, each
            ' dropping by the same 10, so after a full cycle all five are back where they started.
            ' For example, Rt1_2 starting at 0 reads 10 from step 10 to step 180 and 0 again from
            ' step 190.
            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 101 And ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 110) Then
                ch_Teki1_1_Toujyou_Rt1_6(ti1_1) -= 1
            End If

            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 121 And ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 130) Then
                ch_Teki1_1_Toujyou_Rt1_5(ti1_1) -= 1
            End If

            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 141 And ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 150) Then
                ch_Teki1_1_Toujyou_Rt1_4(ti1_1) -= 1
            End If

            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 161 And ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 170) Then
                ch_Teki1_1_Toujyou_Rt1_3(ti1_1) -= 1
            End If

            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 181 And ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 190) Then
                ch_Teki1_1_Toujyou_Rt1_2(ti1_1) -= 1
            End If

            ' Step 201 does nothing except reset, so a cycle lasts 201 calls made while Py is in
            ' range.
            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 201) Then
                ch_Teki1_1_Toujyou_Rt1_1(ti1_1) = 0
            End If


            ' Rt1_7 drives a second, independent cycle of 81 steps.
            ch_Teki1_1_Toujyou_Rt1_7(ti1_1) += 1

            ' Rt1_8 climbs by 10 over steps 1..10, falls by 10 over 21..30 and again over 41..50,
            ' and climbs by 10 over 61..70. Starting from 0 it goes to 10, back to 0, down to -10
            ' and back to 0, a net change of zero per cycle.
            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 1 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 10) Then
                ch_Teki1_1_Toujyou_Rt1_8(ti1_1) += 1
            End If


            ' In each of the four five-step pairs (11..20, 31..40, 51..60, 71..80), Rt1_9 rises by
            ' 5 and falls by 5, giving four short pulses of height 5 between the Rt1_8 ramps.
            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 11 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 15) Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) += 1
            End If

            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 16 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 20) Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) -= 1
            End If

            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 21 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 30) Then
                ch_Teki1_1_Toujyou_Rt1_8(ti1_1) -= 1
            End If


            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 31 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 35) Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) += 1
            End If

            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 36 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 40) Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) -= 1
            End If

            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 41 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 50) Then
                ch_Teki1_1_Toujyou_Rt1_8(ti1_1) -= 1
            End If


            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 51 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 55) Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) += 1
            End If

            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 56 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 60) Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) -= 1
            End If

            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 61 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 70) Then
                ch_Teki1_1_Toujyou_Rt1_8(ti1_1) += 1
            End If


            ' Lower bound is 71, which keeps this window adjacent to 61..70.
            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 71 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 75) Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) += 1
            End If

            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 76 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 80) Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) -= 1
            End If


            ' Step 81 only resets the counter, and the next call restarts at 1.
            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 81) Then
                ch_Teki1_1_Toujyou_Rt1_7(ti1_1) = 0
            End If


        End If


        ' Pieces are drawn in sequence, so later ones paint over earlier ones, and each shadow is
        ' drawn just before its piece. Shadow height is 7*BkfCnt1_1, so shadows are empty when the
        ' count is 0. The center and horizontal shadows keep a fixed bottom edge and grow upward;
        ' for example, the center shadow spans Py-2-7*BkfCnt1_1 to Py-2. The vertical Ktf6_1
        ' shadows keep a fixed top at Py+60 and grow downward.
        matrix2 = New System.Drawing.Drawing2D.Matrix()
        ' The pivot (Px+15, Py+15) is the center of the 50x50 middle sprite drawn at (Px-10,
        ' Py-10). A 180-degree turn therefore leaves that sprite in place and flips every other
        ' piece to the opposite side in both x and y.
        matrix2.RotateAt(180, New Point(ch_Teki1_1_Toujyou_Px(ti1_1) + 15, ch_Teki1_1_Toujyou_Py(ti1_1) + 15))

        ' Every left/right pair is mirrored about x = Px+15. For example, the 40-wide Ktf6_1
        ' pieces start at Px-25-0.4*Rt1_2 and Px+15+0.4*Rt1_2, and their centers average to Px+15,
        ' so rising weights spread each pair outward. Outer pairs add more weighted counters: if
        ' Rt1_2..Rt1_6 start at 0, the Ktf6_7/Ktf6_8 pair is pushed out by
        ' 0.9*10+2.3*10+4.9*10+6.3*10+5.7*10 = 201 during steps 90..100.
        offscreenGraphics = System.Drawing.Graphics.FromImage(CanvasWork)

        '変形を設定する
        offscreenGraphics.Transform = matrix2

        '画像を描画

        '中BKF0_0_撃破後の影
        offscreenGraphics.DrawImage(PicSt5_S_Ktf6_0_Bkf0_0.Image, ch_Teki1_1_Toujyou_Px(ti1_1) + 6, ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 7 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1) + 8, 18, 7 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1))
        '中
        offscreenGraphics.DrawImage(PicSt5_S_Ktf6_0.Image, ch_Teki1_1_Toujyou_Px(ti1_1) - 10, ch_Teki1_1_Toujyou_Py(ti1_1) - 10, 50, 50)
        '縦内左B_撃破後の影
        offscreenGraphics.DrawImage(PicSt5_S_Ktf6_1_Bkf0_0.Image, CSng(ch_Teki1_1_Toujyou_Px(ti1_1) - 5 - 20 - 0.4 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) + 8), ch_Teki1_1_Toujyou_Py(ti1_1) - 10 + 28 + 42, 24, 7 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1))
        '縦内左B
        offscreenGraphics.DrawImage(PicSt5_S_Ktf6_1.Image, CSng(ch_Teki1_1_Toujyou_Px(ti1_1) - 5 - 20 - 0.4 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 10 + 28, 40, 60)
        '縦内右B_撃破後の影
        offscreenGraphics.DrawImage(PicSt5_S_Ktf6_1_Bkf0_0.Image, CSng(ch_Teki1_1_Toujyou_Px(ti1_1) - 5 + 20 + 0.4 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) + 8), ch_Teki1_1_Toujyou_Py(ti1_1) - 10 + 28 + 42, 24, 7 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1))
        '縦内右B
        offscreenGraphics.DrawImage(PicSt5_S_Ktf6_1.Image, CSng(ch_Teki1_1_Toujyou_Px(ti1_1) - 5 + 20 + 0.4 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 10 + 28, 40, 60)
        '横内左B_撃破後の影
        offscreenGraphics.DrawImage(PicSt5_S_Ktf6_2_Bkf0_0.Image, CSng(ch_Teki1_1_Toujyou_Px(ti1_1) - 15 - 30 - 0.9 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) + 23 + 26), ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 36 - 7 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1) + 18, 14, 7 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1))
        '横内左B_
        offscreenGraphics.DrawImage(PicSt5_S_Ktf6_2.Image, CSng(ch_Teki1_1_Toujyou_Px(ti1_1) - 15 - 30 - 0.9 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 36, 60, 60)
        '横内右B_撃破後の影
        offscreenGraphics.DrawImage(PicSt5_S_Ktf6_2_Bkf0_1.Image, CSng(ch_Teki1_1_Toujyou_Px(ti1_1) - 15 + 30 + 0.9 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) + 23 - 26), ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 36 - 7 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1) + 18, 14, 7 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1))
        '横内右B_
        offscreenGraphics.DrawImage(PicSt5_S_Ktf6_2.Image, CSng(ch_Teki1_1_Toujyou_Px(ti1_1) - 15 + 30 + 0.9 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 36, 60, 60)
        '縦細内左B
        offscreenGraphics.DrawImage(PicSt5_S_Ktf6_4.Image, CSng(ch_Teki1_1_Toujyou_Px(ti1_1) - 25 - 40 - 0.9 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) - 2.3 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) - 3.2 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 36 - 55 + 53, 80, 200)
        '縦細内右B
        offscreenGraphics.DrawImage(PicSt5_S_Ktf6_4.Image, CSng(ch_Teki1_1_Toujyou_Px(ti1_1) - 25 + 40 + 0.9 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) + 2.3 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) + 3.2 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 36 - 55 + 53, 80, 200)

        '横細内左B
        offscreenGraphics.DrawImage(PicSt5_S_Ktf6_3.Image, CSng(ch_Teki1_1_Toujyou_Px(ti1_1) - 30 - 45 - 0.9 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) - 2.3 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 36 - 55, 90, 90)
        '横細内右B
        offscreenGraphics.DrawImage(PicSt5_S_Ktf6_3.Image, CSng(ch_Teki1_1_Toujyou_Px(ti1_1) - 30 + 45 + 0.9 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) + 2.3 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 36 - 55, 90, 90)

        '縦極細内左B
        offscreenGraphics.DrawImage(PicSt5_S_Ktf6_6.Image, CSng(ch_Teki1_1_Toujyou_Px(ti1_1) - 55 - 70 - 0.9 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) - 2.3 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) - 4.9 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1) - 6.3 * ch_Teki1_1_Toujyou_Rt1_5(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 36 - 55 - 109 + 91, 140, 200)
        '縦極細内右B
        offscreenGraphics.DrawImage(PicSt5_S_Ktf6_6.Image, CSng(ch_Teki1_1_Toujyou_Px(ti1_1) - 55 + 70 + 0.9 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) + 2.3 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) + 4.9 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1) + 6.3 * ch_Teki1_1_Toujyou_Rt1_5(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 36 - 55 - 109 + 91, 140, 200)

        '横細3内左B
        offscreenGraphics.DrawImage(PicSt5_S_Ktf6_5.Image, CSng(ch_Teki1_1_Toujyou_Px(ti1_1) - 45 - 60 - 0.9 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) - 2.3 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) - 4.9 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 36 - 55 - 109, 120, 160)
        '横細3内右B
        offscreenGraphics.DrawImage(PicSt5_S_Ktf6_5.Image, CSng(ch_Teki1_1_Toujyou_Px(ti1_1) - 45 + 60 + 0.9 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) + 2.3 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) + 4.9 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 36 - 55 - 109, 120, 160)

        '内撃B最後左
        offscreenGraphics.DrawImage(PicSt5_S_Ktf6_7.Image, CSng(ch_Teki1_1_Toujyou_Px(ti1_1) - 79 - 94 - 0.9 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) - 2.3 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) - 4.9 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1) - 6.3 * ch_Teki1_1_Toujyou_Rt1_5(ti1_1) - 5.7 * ch_Teki1_1_Toujyou_Rt1_6(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 36 - 55 - 109 + 91 + 40, 188, 62)
        '内撃B最後右
        offscreenGraphics.DrawImage(PicSt5_S_Ktf6_8.Image, CSng(ch_Teki1_1_Toujyou_Px(ti1_1) - 79 + 94 + 0.9 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) + 2.3 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) + 4.9 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1) + 6.3 * ch_Teki1_1_Toujyou_Rt1_5(ti1_1) + 5.7 * ch_Teki1_1_Toujyou_Rt1_6(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 36 - 55 - 109 + 91 + 40, 188, 62)

        ' Graphics and Matrix hold GDI+ resources, and releasing both on every call keeps repeated
        ' calls from piling them up.
        offscreenGraphics.Dispose()
        matrix2.Dispose()

    End Sub


    '敵表示
    Public Sub DisplayTeki1_1_56_Toujyou_0_4(ByVal CanvasWork As Bitmap)
        Dim iz As Integer

        ' Each of slots 0..4 has its own pattern: slot n is drawn by
        ' Ptn_Draw_Teki1_1_Toujyou_N56_B(n+1), so slot 4 uses the routine above. Slots are drawn
        ' in ascending order, so higher slots paint over lower ones where they overlap.
        For iz = 0 To 4

            ' Only the value 1 counts as active. Any other value skips the slot, which for B5 also
            ' freezes its counters, because they advance only inside the drawing routine.
            If ch_Teki1_1_Toujyou_Active(iz) = 1 Then

                If iz = 0 Then
                    Ptn_Draw_Teki1_1_Toujyou_N56_B1(CanvasWork, iz)
                End If

                If iz = 1 Then
                    Ptn_Draw_Teki1_1_Toujyou_N56_B2(CanvasWork, iz)
                End If

                If iz = 2 Then
                    Ptn_Draw_Teki1_1_Toujyou_N56_B3(CanvasWork, iz)
                End If

                If iz = 3 Then
                    Ptn_Draw_Teki1_1_Toujyou_N56_B4(CanvasWork, iz)
                End If

                If iz = 4 Then
                    Ptn_Draw_Teki1_1_Toujyou_N56_B5(CanvasWork, iz)
                End If

            End If

        Next

    End Sub


    '敵表示
    Public Sub DisplayTeki_0_125(ByVal CanvasWork As Bitmap)
        Dim iz As Integer

        ' Slots 0 to 125; every active slot is drawn by the routine of its stage, B(m_Back_No).
        For iz = 0 To 125

            ' These slots use the ch_Teki1_1_Active flags, which are separate from the
            ' ch_Teki1_1_Toujyou_Active flags of the five slots above, and only the value 1 marks
            ' a slot as active.
            If ch_Teki1_1_Active(iz) = 1 Then

                ' m_Back_No is checked again for each slot. A value outside 1..5 matches no
                ' branch, so no slot is drawn at all.
                If m_Back_No = 1 Then
                    Ptn_Draw_Teki1_1_N56_B1(CanvasWork, iz)
                End If

                If m_Back_No = 2 Then
                    Ptn_Draw_Teki1_1_N56_B2(CanvasWork, iz)
                End If

                If m_Back_No = 3 Then
                    Ptn_Draw_Teki1_1_N56_B3(CanvasWork, iz)
                End If

                If m_Back_No = 4 Then
                    Ptn_Draw_Teki1_1_N56_B4(CanvasWork, iz)
                End If

                If m_Back_No = 5 Then
                    Ptn_Draw_Teki1_1_N56_B5(CanvasWork, iz)
                End If

            End If

        Next

    End Sub



End Class
