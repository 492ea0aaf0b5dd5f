' Draws one multi-part sprite onto a caller-supplied bitmap, advancing its per-entry animation
' counters first while the sprite's Py lies between 60 and 860. One counter, Rt1_1, runs a
' repeating cycle that steps Rt1_2 through Rt1_6 up by 10 each and back down in reverse order.
' Those values push mirrored pairs of parts outward from the centre and back, so the shape opens
' and closes. A second counter, Rt1_7, runs a shorter cycle for Rt1_8 and Rt1_9. All parts are
' drawn through a single 180-degree rotation about (Px+15, Py+15).
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ti1_1 indexes every ch_Teki1_1_Toujyou_* array, so it must be valid for all of them. Each
    ''' call advances the counters one step and draws on CanvasWork without clearing it, so one call
    ''' per entry per frame gives one animation step per frame.
    ''' </summary>
    Public Sub Ptn_Draw_Teki1_1_Toujyou_N56_B2(ByVal CanvasWork As Bitmap, ByVal ti1_1 As Integer)

        ' Outside this Py window the counters stay frozen, but the sprite is still drawn below
        ' using their last values.
        If ch_Teki1_1_Toujyou_Py(ti1_1) >= 60 And ch_Teki1_1_Toujyou_Py(ti1_1) <= 860 Then
            ' Rt1_1 counts 1..201 and is then reset to 0. Each 10-step window in it moves one of
            ' Rt1_2..Rt1_6 by one per call, with 10-call pauses between windows.
            ch_Teki1_1_Toujyou_Rt1_1(ti1_1) += 1
            ' Rt1_2 rises first, then Rt1_3, Rt1_4, Rt1_5 and Rt1_6. Starting from 0, Rt1_2
            ' reaches 10 at call 10 and stays there until call 181.
            If ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 1 And ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 10 Then
                ch_Teki1_1_Toujyou_Rt1_2(ti1_1) += 1
            End If
            If ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 21 And ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 30 Then
                ch_Teki1_1_Toujyou_Rt1_3(ti1_1) += 1
            End If
            If ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 41 And ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 50 Then
                ch_Teki1_1_Toujyou_Rt1_4(ti1_1) += 1
            End If
            If ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 61 And ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 70 Then
                ch_Teki1_1_Toujyou_Rt1_5(ti1_1) += 1
            End If
            If ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 81 And ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 90 Then
                ch_Teki1_1_Toujyou_Rt1_6(ti1_1) += 1
            End If
            ' The fall runs in reverse order, from Rt1_6 back to Rt1_2. Each value drops by
            ' exactly the 10 it gained, so every value ends a full cycle where it began.
            If ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 101 And ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 110 Then
                ch_Teki1_1_Toujyou_Rt1_6(ti1_1) -= 1
            End If
            If ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 121 And ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 130 Then
                ch_Teki1_1_Toujyou_Rt1_5(ti1_1) -= 1
            End If
            If ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 141 And ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 150 Then
                ch_Teki1_1_Toujyou_Rt1_4(ti1_1) -= 1
            End If
            If ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 161 And ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 170 Then
                ch_Teki1_1_Toujyou_Rt1_3(ti1_1) -= 1
            End If
            If ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 181 And ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 190 Then
                ch_Teki1_1_Toujyou_Rt1_2(ti1_1) -= 1
            End If
            ' Reaching 201 resets the counter, so the next call sees 1 and the cycle restarts with
            ' the Rt1_2 rise.
            If ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 201 Then
                ch_Teki1_1_Toujyou_Rt1_1(ti1_1) = 0
            End If


            ' Rt1_7 runs an 81-call cycle. Relative to its start, Rt1_8 goes up 10, back down,
            ' down another 10, then up again, ending unchanged. Between those swings, Rt1_9 makes
            ' four 5-up, 5-down bumps.
            ch_Teki1_1_Toujyou_Rt1_7(ti1_1) += 1
            If ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 1 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 10 Then
                ch_Teki1_1_Toujyou_Rt1_8(ti1_1) += 1
            End If
            If ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 11 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 15 Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) += 1
            End If
            If ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 16 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 20 Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) -= 1
            End If
            If ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 21 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 30 Then
                ch_Teki1_1_Toujyou_Rt1_8(ti1_1) -= 1
            End If
            If ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 31 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 35 Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) += 1
            End If
            If ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 36 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 40 Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) -= 1
            End If
            If ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 41 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 50 Then
                ch_Teki1_1_Toujyou_Rt1_8(ti1_1) -= 1
            End If
            If ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 51 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 55 Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) += 1
            End If
            If ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 56 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 60 Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) -= 1
            End If
            If ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 61 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 70 Then
                ch_Teki1_1_Toujyou_Rt1_8(ti1_1) += 1
            End If
            ' 71 is the lower bound of this window. Changing it moves where the
            ' fourth Rt1_9 rise starts, and it can stop Rt1_9 from returning to 0.
            If ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 71 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 75 Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) += 1
            End If
            If ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 76 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 80 Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) -= 1
            End If
            ' At 81 the counter resets, so windows 1..80 repeat with period 81.
            If ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 81 Then
                ch_Teki1_1_Toujyou_Rt1_7(ti1_1) = 0
            End If
        End If

        ' The matrix maps a point (Px+15+dx, Py+15+dy) to (Px+15-dx, Py+15-dy). Parts laid out
        ' below Py therefore appear above it, and left-hand offsets land on the right.
        Dim m As Drawing2D.Matrix
        m = New Drawing2D.Matrix
        m.RotateAt(180, New Point(ch_Teki1_1_Toujyou_Px(ti1_1) + 15, ch_Teki1_1_Toujyou_Py(ti1_1) + 15))
        Dim g As Graphics = Graphics.FromImage(CanvasWork)
        g.Transform = m

        g.DrawImage(PicBsf1_1.Image, ch_Teki1_1_Toujyou_Px(ti1_1) - 4, ch_Teki1_1_Toujyou_Py(ti1_1) - 5 + 22, 38, 80)
        ' The height is 8*BkfCnt1_1 and the top is Py+8-8*BkfCnt1_1, so the bottom edge stays at
        ' Py+8 as the count grows. For example, a count of 3 draws from Py-16 with height 24. It
        ' is drawn before PicBsf1_0 so the body covers its base.
        g.DrawImage(PicBsf1_0_Bkf01.Image, ch_Teki1_1_Toujyou_Px(ti1_1) + 4, ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 8 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1) + 13, 22, 8 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1))
        g.DrawImage(PicBsf1_0.Image, ch_Teki1_1_Toujyou_Px(ti1_1) - 5, ch_Teki1_1_Toujyou_Py(ti1_1) - 5, 40, 40)

        g.DrawImage(PicBsf1_0_Bkf02.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 5 - 20 - 0.7 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) + 10), ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 19 - 11 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1) + 17, 20, 11 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1))

        g.DrawImage(PicBsf1_0.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 5 - 20 - 0.7 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 19, 40, 40)

        g.DrawImage(PicBsf1_0_Bkf02.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 5 + 20 + 0.7 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) + 10), ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 19 - 11 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1) + 17, 20, 11 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1))

        g.DrawImage(PicBsf1_0.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 5 + 20 + 0.7 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 19, 40, 40)

        g.DrawImage(PicBsf1_4.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 25 - 40 - 0.5 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 19 - 27 + 66 + 60, 80, 40)
        g.DrawImage(PicBsf1_4.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 25 + 40 + 0.5 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 19 - 27 + 66 + 60, 80, 40)

        g.DrawImage(PicBsf1_3.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 15 - 30 - 1.3 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 19 - 27 + 66, 60, 120)
        g.DrawImage(PicBsf1_3.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 15 + 30 + 1.3 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 19 - 27 + 66, 60, 120)

        ' From here outward, each part also shifts 3.6 pixels per Rt1_3 step, so the arms keep
        ' opening after Rt1_2 has peaked.
        g.DrawImage(PicBsf1_2.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 5 - 20 - 0.7 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) - 3.6 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 19 - 27, 40, 80)
        g.DrawImage(PicBsf1_2.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 5 + 20 + 0.7 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) + 3.6 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 19 - 27, 40, 80)

        ' The outermost parts add every stage. With Rt1_2..Rt1_6 all at 10, the offset is
        ' 7+36+30+57+33 = 163 pixels beyond the rest position on each side.
        g.DrawImage(PicBsf1_8.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 5 - 20 - 0.7 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) - 3.6 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) - 3.0 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1) - 5.7 * ch_Teki1_1_Toujyou_Rt1_5(ti1_1) - 3.3 * ch_Teki1_1_Toujyou_Rt1_6(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 19 - 27 - 47 + 36 + 57, 40, 160)
        g.DrawImage(PicBsf1_8.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 5 + 20 + 0.7 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) + 3.6 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) + 3.0 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1) + 5.7 * ch_Teki1_1_Toujyou_Rt1_5(ti1_1) + 3.3 * ch_Teki1_1_Toujyou_Rt1_6(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 19 - 27 - 47 + 36 + 57, 40, 160)
        g.DrawImage(PicBsf1_8.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 5 - 20 - 0.7 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) - 3.6 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) - 3.0 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1) - 5.7 * ch_Teki1_1_Toujyou_Rt1_5(ti1_1) - 3.3 * ch_Teki1_1_Toujyou_Rt1_6(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 19 - 27 - 47 + 36 + 57 + 116, 40, 160)
        g.DrawImage(PicBsf1_8.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 5 + 20 + 0.7 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) + 3.6 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) + 3.0 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1) + 5.7 * ch_Teki1_1_Toujyou_Rt1_5(ti1_1) + 3.3 * ch_Teki1_1_Toujyou_Rt1_6(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 19 - 27 - 47 + 36 + 57 + 116, 40, 160)

        ' The left and right sides use different images here, and the offset leaves out Rt1_6, so
        ' these parts stop moving during the Rt1_6 stage.
        g.DrawImage(PicBsf1_6.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 65 - 80 - 0.7 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) - 3.6 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) - 3.0 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1) - 5.7 * ch_Teki1_1_Toujyou_Rt1_5(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 19 - 27 - 47 + 36, 160, 80)
        g.DrawImage(PicBsf1_7.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 65 + 80 + 0.7 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) + 3.6 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) + 3.0 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1) + 5.7 * ch_Teki1_1_Toujyou_Rt1_5(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 19 - 27 - 47 + 36, 160, 80)

        g.DrawImage(PicBsf1_5.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 25 - 40 - 0.7 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) - 3.6 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) - 3.0 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 19 - 27 - 47, 80, 160)
        g.DrawImage(PicBsf1_5.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 25 + 40 + 0.7 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) + 3.6 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) + 3.0 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 19 - 27 - 47, 80, 160)

        ' This exhaust has its bottom fixed at Py-101 and grows by 16 per BkfCnt1_1 step. Its x
        ' offset of +23 with width 34 centres it on the 80-wide part drawn next, which overlaps
        ' it.
        g.DrawImage(PicBsf1_5_Bkf01.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 25 - 40 - 0.7 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) - 3.6 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) - 3.0 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1) - 1.3 * ch_Teki1_1_Toujyou_Rt1_5(ti1_1) + 23), ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 19 - 27 - 47 - 48 - 16 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1) + 45, 34, 16 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1))
        g.DrawImage(PicBsf1_5.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 25 - 40 - 0.7 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) - 3.6 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) - 3.0 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1) - 1.3 * ch_Teki1_1_Toujyou_Rt1_5(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 19 - 27 - 47 - 48, 80, 160)
        g.DrawImage(PicBsf1_5_Bkf01.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 25 + 40 + 0.7 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) + 3.6 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) + 3.0 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1) + 1.3 * ch_Teki1_1_Toujyou_Rt1_5(ti1_1) + 23), ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 19 - 27 - 47 - 48 - 16 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1) + 45, 34, 16 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1))
        g.DrawImage(PicBsf1_5.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 25 + 40 + 0.7 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1) + 3.6 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1) + 3.0 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1) + 1.3 * ch_Teki1_1_Toujyou_Rt1_5(ti1_1)), ch_Teki1_1_Toujyou_Py(ti1_1) - 5 - 19 - 27 - 47 - 48, 80, 160)

        ' Both objects are released on every call, since a new Graphics and Matrix are made per
        ' call.
        g.Dispose()
        m.Dispose()
    End Sub
End Class
