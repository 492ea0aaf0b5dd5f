' Draws one multi-part sprite, chosen by index ti1_1, onto a shared canvas bitmap, after first
' stepping its animation counters. The counters are Form1 arrays indexed by ti1_1, and each call
' advances them one step, so the motion speed follows the call rate. Offsets built from those
' counters spread the side parts outward and back. The whole sprite is then drawn rotated 180
' degrees about its body centre.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
#End Region
#Region "変数宣言"
#End Region
#Region "定数宣言"
#End Region
#Region "敵Ptn描画"
    ''' <summary>
    ''' CanvasWork is drawn on in place. ti1_1 must be a valid index into every ch_Teki1_1_Toujyou_
    ''' array used here.
    ''' </summary>
    Public Sub Ptn_Draw_Teki1_1_Toujyou_N56_B4(ByVal CanvasWork As Bitmap, ByVal ti1_1 As Integer)
        Dim g As Graphics
        ' Counters advance only while Py is within 60 to 860 inclusive. Outside that band the
        ' sprite is still drawn, but its pose stays frozen at the last values.
        If (ch_Teki1_1_Toujyou_Py(ti1_1) >= 60 And ch_Teki1_1_Toujyou_Py(ti1_1) <= 860) Then
            ' Rt1_1 is a 201-step master clock. Ten-step windows raise Rt1_2 to Rt1_6 by 10 each
            ' in turn, then lower them in reverse order, so each one returns to its start value
            ' once per cycle. For example, at step 25 only Rt1_3 changes, and it ends that window
            ' 10 higher than before.
            ch_Teki1_1_Toujyou_Rt1_1(ti1_1) += 1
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
            ' The reset after the 201st step makes the next call start again at 1. The gaps
            ' between windows (11-20, 31-40 and so on) hold the values steady.
            If (ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 201) Then
                ch_Teki1_1_Toujyou_Rt1_1(ti1_1) = 0
            End If
            ' Rt1_7 is a second, independent 81-step clock. Rt1_8 goes up 10, down 20, then up 10.
            ' Rt1_9 bounces up 5 and down 5 four times. Both end each cycle where they began.
            ch_Teki1_1_Toujyou_Rt1_7(ti1_1) += 1
            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 1 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 10) Then
                ch_Teki1_1_Toujyou_Rt1_8(ti1_1) += 1
            End If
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
            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 71 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 75) Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) += 1
            End If
            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 76 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 80) Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) -= 1
            End If
            If (ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 81) Then
                ch_Teki1_1_Toujyou_Rt1_7(ti1_1) = 0
            End If
        End If
        ' Rotating 180 degrees about (Px+15, Py+15) turns the whole sprite upside down in place.
        ' The 130-pixel body at Px-50 is centred on that point, so only parts away from it move to
        ' the mirrored side.
        Dim Matrix As New System.Drawing.Drawing2D.Matrix()
        Matrix.RotateAt(180, New Point((ch_Teki1_1_Toujyou_Px(ti1_1) + 15), (ch_Teki1_1_Toujyou_Py(ti1_1) + 15)))
        g = Graphics.FromImage(CanvasWork)
        g.Transform = Matrix
        ' These strips are drawn before the arms so the arms cover them. Their height is
        ' 22*BkfCnt1_1 and their top moves up by the same amount, so the bottom edge stays fixed
        ' at Py-94 (Py-147-22n+53+22n) before rotation. Their x offset matches the arm drawn
        ' later, plus 50.
        g.DrawImage(PicBsf3_4_Bkf01.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 55 - 70 - 2.5 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) - 3.9 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) - 3 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1) + 50.0#), (ch_Teki1_1_Toujyou_Py(ti1_1) - 50 - 49 - 48 - 22 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1)) + 53, 40, 22 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1))
        g.DrawImage(PicBsf3_4_Bkf01.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 55 + 70 + 2.5 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) + 3.9 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) + 3 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1) + 50.0#), (ch_Teki1_1_Toujyou_Py(ti1_1) - 50 - 49 - 48 - 22 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1)) + 53, 40, 22 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1))
        ' Images are drawn from back to front, so each later DrawImage covers the earlier ones.
        ' This 768-wide image spans Px-369 to Px+399 and is centred on Px+15.
        g.DrawImage(PicBsf3_5.Image, ch_Teki1_1_Toujyou_Px(ti1_1) - 384 + 15, ch_Teki1_1_Toujyou_Py(ti1_1) - 50 - 183, 768, 288)
        g.DrawImage(PicBsf3_1.Image, ch_Teki1_1_Toujyou_Px(ti1_1) - 25, ch_Teki1_1_Toujyou_Py(ti1_1) - 50 + 78, 80, 80)
        ' This uses the same fixed-bottom growth as the strips above, with 12 pixels per BkfCnt1_1
        ' step and the bottom at Py-24.
        g.DrawImage(PicBsf3_0_Bkf01.Image, ch_Teki1_1_Toujyou_Px(ti1_1) - 2, ch_Teki1_1_Toujyou_Py(ti1_1) - 50 - 12 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1) + 26, 34, 12 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1))
        g.DrawImage(PicBsf3_0.Image, ch_Teki1_1_Toujyou_Px(ti1_1) - 50, ch_Teki1_1_Toujyou_Py(ti1_1) - 50, 130, 130)
        ' Side pods move out by 2.5 pixels per unit of Rt1_2, so at its peak of 10 each sits 25
        ' pixels further from the body. CInt rounds the Double result to whole pixels.
        g.DrawImage(PicBsf3_0.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 50 - 65 - 2.5 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 50 - 49, 130, 130)
        g.DrawImage(PicBsf3_0.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 50 + 65 + 2.5 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 50 - 49, 130, 130)
        ' The two 160-wide halves meet at Px+15 when Rt1_2 is 0. They part by 1.3 pixels each per
        ' unit, 13 pixels at the peak.
        g.DrawImage(PicBsf3_2.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 65 - 80 - 1.3 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 50 + 78 + 26, 160, 80)
        g.DrawImage(PicBsf3_3.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 65 + 80 + 1.3 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 50 + 78 + 26, 160, 80)
        ' Arms are drawn last, on top. Their spread adds 2.5, 3.9 and 3 pixels per unit of Rt1_2,
        ' Rt1_3 and Rt1_4. With all three at 10, the offset is 25+39+30 = 94 pixels on each side.
        g.DrawImage(PicBsf3_4.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 55 - 70 - 2.5 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) - 3.9 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) - 3 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 50 - 49 - 48, 140, 340)
        g.DrawImage(PicBsf3_4.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 55 + 70 + 2.5 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) + 3.9 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) + 3 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 50 - 49 - 48, 140, 340)
        ' Both the Graphics and the Matrix are created on every call and released here.
        g.Dispose()
        Matrix.Dispose()
    End Sub
#End Region
End Class
