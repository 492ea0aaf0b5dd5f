' Draws one instance of a multi-part sprite onto the supplied bitmap, chosen by the index ti1_1,
' and advances that instance's animation counters while its Py lies between 60 and 860. Two cyclic
' counters drive the motion. Rt1_1 repeats every 201 calls and ramps Rt1_2 through Rt1_6 up to 10
' and back to 0 in turn. Rt1_7 repeats every 81 calls and swings Rt1_8 and Rt1_9. The drawing
' reads the per-instance arrays Px, Py, Rt1_2 to Rt1_5 and BkfCnt1_1, and places most images as
' left and right pairs whose horizontal gap grows with those counters. Everything is drawn under a
' 180-degree rotation about (Px+15, Py+15).
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
    '-------------------------------------------------------------------------
    '　■■　敵１＿１　当たり判定　変数
    '-------------------------------------------------------------------------
    'In、Out座標
    '登場回数
    '登場回数
    '登場回数
    '登場回数
    '登場回数
    '登場回数
    '登場回数
    '登場回数
    '登場回数
    '登場回数
    'ｆ画

    Public Sub Ptn_Draw_Teki1_1_Toujyou_N56_B3(ByVal CanvasWork As Bitmap, ByVal ti1_1 As Integer)
    Dim g As Graphics
    Dim mat As System.Drawing.Drawing2D.Matrix

        ' Counters advance only while Py is between 60 and 860 inclusive. Outside that band they
        ' keep their values, but the sprite is still drawn below using those frozen offsets.
        If (ch_Teki1_1_Toujyou_Py(ti1_1) >= 60) And (ch_Teki1_1_Toujyou_Py(ti1_1) <= 859 + 1) Then
            ' Rt1_1 is the phase of the spread animation. Ten-call windows, separated by ten-call
            ' pauses, raise Rt1_2, Rt1_3, Rt1_4, Rt1_5 and Rt1_6 in turn by 1 per call up to 10.
            ' Calls 101 to 190 then lower them in reverse order back to 0.
            ch_Teki1_1_Toujyou_Rt1_1(ti1_1) = ch_Teki1_1_Toujyou_Rt1_1(ti1_1) + 1
            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 1) And (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 10) Then
                ch_Teki1_1_Toujyou_Rt1_2(ti1_1) = ch_Teki1_1_Toujyou_Rt1_2(ti1_1) + 1
            End If
            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 21) And (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 30) Then
                ch_Teki1_1_Toujyou_Rt1_3(ti1_1) = ch_Teki1_1_Toujyou_Rt1_3(ti1_1) + 1
            End If
            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 41) And (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 50) Then
                ch_Teki1_1_Toujyou_Rt1_4(ti1_1) = ch_Teki1_1_Toujyou_Rt1_4(ti1_1) + 1
            End If
            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 61) And (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 70) Then
                ch_Teki1_1_Toujyou_Rt1_5(ti1_1) = ch_Teki1_1_Toujyou_Rt1_5(ti1_1) + 1
            End If
            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 81) And (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 90) Then
                ch_Teki1_1_Toujyou_Rt1_6(ti1_1) = ch_Teki1_1_Toujyou_Rt1_6(ti1_1) + 1
            End If
            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 101) And (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 110) Then
                ch_Teki1_1_Toujyou_Rt1_6(ti1_1) = ch_Teki1_1_Toujyou_Rt1_6(ti1_1) - 1
            End If
            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 121) And (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 130) Then
                ch_Teki1_1_Toujyou_Rt1_5(ti1_1) = ch_Teki1_1_Toujyou_Rt1_5(ti1_1) - 1
            End If
            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 141) And (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 150) Then
                ch_Teki1_1_Toujyou_Rt1_4(ti1_1) = ch_Teki1_1_Toujyou_Rt1_4(ti1_1) - 1
            End If
            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 161) And (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 170) Then
                ch_Teki1_1_Toujyou_Rt1_3(ti1_1) = ch_Teki1_1_Toujyou_Rt1_3(ti1_1) - 1
            End If
            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 181) And (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 190) Then
                ch_Teki1_1_Toujyou_Rt1_2(ti1_1) = ch_Teki1_1_Toujyou_Rt1_2(ti1_1) - 1
            End If
            ' When Rt1_1 reaches 201 it is reset to 0, and the next call makes it 1 again, so one
            ' cycle lasts 201 calls. Each decrement window exactly undoes its increment window, so
            ' Rt1_2 to Rt1_6 stay within 0 to 10 if they start at 0.
            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 201) Then
                ch_Teki1_1_Toujyou_Rt1_1(ti1_1) = 0
            End If

            ' Rt1_7 is a shorter phase of 81 calls. Rt1_8 rises to 10 over calls 1-10, falls to
            ' -10 over 21-50 and returns to 0 over 61-70. Rt1_9 climbs to 5 and back to 0 in each
            ' of the four gaps 11-20, 31-40, 51-60 and 71-80.
            ch_Teki1_1_Toujyou_Rt1_7(ti1_1) = ch_Teki1_1_Toujyou_Rt1_7(ti1_1) + 1
            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 1) And (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 10) Then
                ch_Teki1_1_Toujyou_Rt1_8(ti1_1) = ch_Teki1_1_Toujyou_Rt1_8(ti1_1) + 1
            End If
            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 11) And (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 15) Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) = ch_Teki1_1_Toujyou_Rt1_9(ti1_1) + 1
            End If
            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 16) And (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 20) Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) = ch_Teki1_1_Toujyou_Rt1_9(ti1_1) - 1
            End If
            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 21) And (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 30) Then
                ch_Teki1_1_Toujyou_Rt1_8(ti1_1) = ch_Teki1_1_Toujyou_Rt1_8(ti1_1) - 1
            End If
            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 31) And (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 35) Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) = ch_Teki1_1_Toujyou_Rt1_9(ti1_1) + 1
            End If
            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 36) And (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 40) Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) = ch_Teki1_1_Toujyou_Rt1_9(ti1_1) - 1
            End If
            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 41) And (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 50) Then
                ch_Teki1_1_Toujyou_Rt1_8(ti1_1) = ch_Teki1_1_Toujyou_Rt1_8(ti1_1) - 1
            End If
            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 51) And (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 55) Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) = ch_Teki1_1_Toujyou_Rt1_9(ti1_1) + 1
            End If
            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 56) And (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 60) Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) = ch_Teki1_1_Toujyou_Rt1_9(ti1_1) - 1
            End If
            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 61) And (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 70) Then
                ch_Teki1_1_Toujyou_Rt1_8(ti1_1) = ch_Teki1_1_Toujyou_Rt1_8(ti1_1) + 1
            End If
            ' The lower bound is 71, which matches the 71..75 pattern of
            ' the other windows. Changing the bound moves this window without moving 76..80, so
            ' Rt1_9 no longer returns to zero.
            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 71) And (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 75) Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) = ch_Teki1_1_Toujyou_Rt1_9(ti1_1) + 1
            End If
            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 76) And (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 80) Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) = ch_Teki1_1_Toujyou_Rt1_9(ti1_1) - 1
            End If
            ' Resetting at 81 gives the cycle one idle call in which neither Rt1_8 nor Rt1_9
            ' changes.
            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 81) Then
                ch_Teki1_1_Toujyou_Rt1_7(ti1_1) = 0
            End If
        End If


        ' The rotation is about (Px+15, Py+15), the centre of the 50x50 core image drawn from
        ' (Px-10, Py-10). Left-hand offsets below therefore land on the right of the pivot, and
        ' negative Y offsets land below it.
        mat = New System.Drawing.Drawing2D.Matrix
        mat.RotateAt(180, New Point(ch_Teki1_1_Toujyou_Px(ti1_1) + 15, ch_Teki1_1_Toujyou_Py(ti1_1) + 15))
        g = Graphics.FromImage(CanvasWork)
        g.Transform = mat

        ' At zero counters every left and right copy meets at x = Px+15, the pivot, so each pair
        ' opens symmetrically. Here each copy moves 0.7 pixels out per unit of Rt1_2, which is 7
        ' pixels at Rt1_2 = 10. CInt rounds the Double position to an integer.
        g.DrawImage(Me.PicBsf2_1.Image, _
              CInt((ch_Teki1_1_Toujyou_Px(ti1_1) - 10 - 25) - 0.7 * (ch_Teki1_1_Toujyou_Rt1_2(ti1_1))), _
              (ch_Teki1_1_Toujyou_Py(ti1_1) - 10 + 23), _
              50, 50 * 2)

        g.DrawImage(Me.PicBsf2_1.Image, _
              CInt((ch_Teki1_1_Toujyou_Px(ti1_1) - 10 + 25) + 0.7 * (ch_Teki1_1_Toujyou_Rt1_2(ti1_1))), _
              (ch_Teki1_1_Toujyou_Py(ti1_1) - 10 + 23), _
              50, 50 * 2)

        ' The strip's height is 8*BkfCnt1_1, and its top moves up by the same amount, so the
        ' bottom edge stays at Py+4 while it grows. For example, BkfCnt1_1 = 3 gives a 28x24 strip
        ' from Py-20 to Py+4, and 0 gives zero height.
        g.DrawImage(Me.PicBsf2_0_Bkf01.Image, _
              ch_Teki1_1_Toujyou_Px(ti1_1) + 1, _
              ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - (8) * (ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1)) + 14, _
              50 - 5 - 10 - 7, 8 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1))

        ' The core body is drawn after the PicBsf2_1 pair and the strip, so it covers them where
        ' they overlap.
        g.DrawImage(Me.PicBsf2_0.Image, _
              ch_Teki1_1_Toujyou_Px(ti1_1) - 10, _
              ch_Teki1_1_Toujyou_Py(ti1_1) - 10, _
              50, 50)

        g.DrawImage(Me.PicBsf2_0.Image, _
              CInt((ch_Teki1_1_Toujyou_Px(ti1_1) - 10 - 25) - 0.8 * (ch_Teki1_1_Toujyou_Rt1_2(ti1_1))), _
              (ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 22), _
              50, 50)

        g.DrawImage(Me.PicBsf2_0.Image, _
              CInt((ch_Teki1_1_Toujyou_Px(ti1_1) - 10 + 25) + 0.8 * (ch_Teki1_1_Toujyou_Rt1_2(ti1_1))), _
              (ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 22), _
              50, 50)

        ' Like the earlier strip, the top is Py-84 minus 13*BkfCnt1_1 and the height is
        ' 13*BkfCnt1_1, so the bottom stays at Py-84. The PicBsf2_2 image drawn next starts at
        ' Py-114 and is painted over it. This strip's X is 11 more than that image's X.
        g.DrawImage(Me.PicBsf2_2_Bkf01.Image, _
             CInt((ch_Teki1_1_Toujyou_Px(ti1_1) - 10 - 25) - 0.8 * (ch_Teki1_1_Toujyou_Rt1_2(ti1_1)) - 1.2 * (ch_Teki1_1_Toujyou_Rt1_3(ti1_1)) + 10 + 1), _
             (ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 22 - 22 - 60) - 13 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1) + 18 + 12, _
              50 - 21 - 1, 13 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1))

        g.DrawImage(Me.PicBsf2_2.Image, _
              CInt((ch_Teki1_1_Toujyou_Px(ti1_1) - 10 - 25) - 0.8 * (ch_Teki1_1_Toujyou_Rt1_2(ti1_1)) - 1.2 * (ch_Teki1_1_Toujyou_Rt1_3(ti1_1))), _
              (ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 22 - 22 - 60), _
              50, 50 * 2)

        g.DrawImage(Me.PicBsf2_2_Bkf01.Image, _
               CInt((ch_Teki1_1_Toujyou_Px(ti1_1) - 10 + 25) + 0.8 * (ch_Teki1_1_Toujyou_Rt1_2(ti1_1)) + 1.2 * (ch_Teki1_1_Toujyou_Rt1_3(ti1_1)) + 10 + 1), _
               (ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 22 - 22 - 60) - 13 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1) + 18 + 12, _
                50 - 21 - 1, 13 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1))

        g.DrawImage(Me.PicBsf2_2.Image, _
               CInt((ch_Teki1_1_Toujyou_Px(ti1_1) - 10 + 25) + 0.8 * (ch_Teki1_1_Toujyou_Rt1_2(ti1_1)) + 1.2 * (ch_Teki1_1_Toujyou_Rt1_3(ti1_1))), _
               (ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 22 - 22 - 60), _
               50, 50 * 2)

        ' This PicBsf2_5 pair spreads fastest, summing four counters. From Rt1_1 = 70 to 120,
        ' Rt1_2 to Rt1_5 are all 10, so the offset is 8+33+58+67 = 166. That puts the left copy at
        ' Px-231 and the right copy at Px+181.
        g.DrawImage(Me.PicBsf2_5.Image, _
               CInt((ch_Teki1_1_Toujyou_Px(ti1_1) - 25 - 40) - 0.8 * (ch_Teki1_1_Toujyou_Rt1_2(ti1_1)) - 3.3 * (ch_Teki1_1_Toujyou_Rt1_3(ti1_1)) - 5.8 * (ch_Teki1_1_Toujyou_Rt1_4(ti1_1)) - 6.7 * (ch_Teki1_1_Toujyou_Rt1_5(ti1_1))), _
               (ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 22 - 28 - 37) - 70, _
               40 + 40, 100 + 100)

        g.DrawImage(Me.PicBsf2_5.Image, _
               CInt((ch_Teki1_1_Toujyou_Px(ti1_1) - 25 + 40) + 0.8 * (ch_Teki1_1_Toujyou_Rt1_2(ti1_1)) + 3.3 * (ch_Teki1_1_Toujyou_Rt1_3(ti1_1)) + 5.8 * (ch_Teki1_1_Toujyou_Rt1_4(ti1_1)) + 6.7 * (ch_Teki1_1_Toujyou_Rt1_5(ti1_1))), _
               (ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 22 - 28 - 37) - 70, _
               40 + 40, 100 + 100)

        ' PicBsf2_6 weights Rt1_5 by only 2.9, so while Rt1_5 changes it drifts less than the
        ' PicBsf2_5 pair above it.
        g.DrawImage(Me.PicBsf2_6.Image, _
                CInt((ch_Teki1_1_Toujyou_Px(ti1_1) - 10 - 25) - 0.8 * (ch_Teki1_1_Toujyou_Rt1_2(ti1_1)) - 3.3 * (ch_Teki1_1_Toujyou_Rt1_3(ti1_1)) - 5.8 * (ch_Teki1_1_Toujyou_Rt1_4(ti1_1)) - 2.9 * (ch_Teki1_1_Toujyou_Rt1_5(ti1_1))), _
                (ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 22 - 28 - 37) + 68, _
                50, 50 * 3)

        g.DrawImage(Me.PicBsf2_6.Image, _
                CInt((ch_Teki1_1_Toujyou_Px(ti1_1) - 10 + 25) + 0.8 * (ch_Teki1_1_Toujyou_Rt1_2(ti1_1)) + 3.3 * (ch_Teki1_1_Toujyou_Rt1_3(ti1_1)) + 5.8 * (ch_Teki1_1_Toujyou_Rt1_4(ti1_1)) + 2.9 * (ch_Teki1_1_Toujyou_Rt1_5(ti1_1))), _
                (ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 22 - 28 - 37) + 68, _
                50, 50 * 3)
        'PicBsf2_5
        g.DrawImage(Me.PicBsf2_5.Image, _
                CInt((ch_Teki1_1_Toujyou_Px(ti1_1) - 25 - 40) - 0.8 * (ch_Teki1_1_Toujyou_Rt1_2(ti1_1)) - 3.3 * (ch_Teki1_1_Toujyou_Rt1_3(ti1_1)) - 5.8 * (ch_Teki1_1_Toujyou_Rt1_4(ti1_1)) - 0.9 * (ch_Teki1_1_Toujyou_Rt1_5(ti1_1)) - 0.4 * (ch_Teki1_1_Toujyou_Rt1_5(ti1_1))), _
                (ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 22 - 28 - 37) + 68 + 88, _
                40 + 40, 100 + 100)

        ' The lower PicBsf2_5 pair weights Rt1_5 by 0.9 plus 0.4, a combined 1.3, which is 13
        ' pixels at Rt1_5 = 10 against 67 for the upper pair. It is placed 156 pixels lower
        ' (68+88).
        g.DrawImage(Me.PicBsf2_5.Image, _
                CInt((ch_Teki1_1_Toujyou_Px(ti1_1) - 25 + 40) + 0.8 * (ch_Teki1_1_Toujyou_Rt1_2(ti1_1)) + 3.3 * (ch_Teki1_1_Toujyou_Rt1_3(ti1_1)) + 5.8 * (ch_Teki1_1_Toujyou_Rt1_4(ti1_1)) + 0.9 * (ch_Teki1_1_Toujyou_Rt1_5(ti1_1)) + 0.4 * (ch_Teki1_1_Toujyou_Rt1_5(ti1_1))), _
                (ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 22 - 28 - 37) + 68 + 88, _
                40 + 40, 100 + 100)
        'PicBsf2_4
        g.DrawImage(Me.PicBsf2_4.Image, _
                CInt((ch_Teki1_1_Toujyou_Px(ti1_1) - 35 - 50) - 0.8 * (ch_Teki1_1_Toujyou_Rt1_2(ti1_1)) - 3.3 * (ch_Teki1_1_Toujyou_Rt1_3(ti1_1)) - 5.8 * (ch_Teki1_1_Toujyou_Rt1_4(ti1_1))), _
                (ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 22 - 28 - 37), _
                50 + 50, 50 + 50)
        ' PicBsf2_4 ignores Rt1_5, so its spread stops growing once Rt1_4 reaches 10, at 8+33+58 =
        ' 99 pixels.
        g.DrawImage(Me.PicBsf2_4.Image, _
                CInt((ch_Teki1_1_Toujyou_Px(ti1_1) - 35 + 50) + 0.8 * (ch_Teki1_1_Toujyou_Rt1_2(ti1_1)) + 3.3 * (ch_Teki1_1_Toujyou_Rt1_3(ti1_1)) + 5.8 * (ch_Teki1_1_Toujyou_Rt1_4(ti1_1))), _
                (ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 22 - 28 - 37), _
                50 + 50, 50 + 50)
        'PicBsf2_2
        g.DrawImage(Me.PicBsf2_2.Image, _
                CInt((ch_Teki1_1_Toujyou_Px(ti1_1) - 10 - 25) - 0.8 * (ch_Teki1_1_Toujyou_Rt1_2(ti1_1)) - 3.3 * (ch_Teki1_1_Toujyou_Rt1_3(ti1_1)) - 3.3 * (ch_Teki1_1_Toujyou_Rt1_4(ti1_1))), _
                (ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 22 - 28) + 28, _
                50, 50 * 2)

        ' This PicBsf2_2 pair weights both Rt1_3 and Rt1_4 by 3.3, giving a full spread of 8+33+33
        ' = 74 pixels, less than the PicBsf2_4 pair.
        g.DrawImage(Me.PicBsf2_2.Image, _
                CInt((ch_Teki1_1_Toujyou_Px(ti1_1) - 10 + 25) + 0.8 * (ch_Teki1_1_Toujyou_Rt1_2(ti1_1)) + 3.3 * (ch_Teki1_1_Toujyou_Rt1_3(ti1_1)) + 3.3 * (ch_Teki1_1_Toujyou_Rt1_4(ti1_1))), _
                (ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 22 - 28) + 28, _
                50, 50 * 2)

        ' PicBsf2_3 follows only Rt1_2 and Rt1_3. It reaches its full spread of 41 pixels by call
        ' 30 of the Rt1_1 cycle and starts closing again at call 161.
        g.DrawImage(Me.PicBsf2_3.Image, _
                CInt((ch_Teki1_1_Toujyou_Px(ti1_1) - 35 - 50) - 0.8 * (ch_Teki1_1_Toujyou_Rt1_2(ti1_1)) - 3.3 * (ch_Teki1_1_Toujyou_Rt1_3(ti1_1))), _
                (ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 22 - 28), _
                50 + 50, 50)

        ' The PicBsf2_3 pair is drawn last, so it lies on top of every other part where they
        ' overlap.
        g.DrawImage(Me.PicBsf2_3.Image, _
                CInt((ch_Teki1_1_Toujyou_Px(ti1_1) - 35 + 50) + 0.8 * (ch_Teki1_1_Toujyou_Rt1_2(ti1_1)) + 3.3 * (ch_Teki1_1_Toujyou_Rt1_3(ti1_1))), _
                (ch_Teki1_1_Toujyou_Py(ti1_1) - 10 - 22 - 28), _
                50 + 50, 50)

        ' The Graphics and Matrix are created on every call, so both are released here. The bitmap
        ' stays owned by the caller.
        g.Dispose()
        mat.Dispose()

    End Sub


End Class
