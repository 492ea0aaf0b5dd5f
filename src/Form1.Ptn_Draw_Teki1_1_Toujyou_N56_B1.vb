' Advances the animation counters of one enemy slot, chosen by ti1_1, and draws that enemy onto
' CanvasWork turned half a turn. The slot's state lives in shared Form1 arrays indexed by ti1_1:
' position Px/Py, phase counters Rt1_1 and Rt1_7 with the values they drive, and BkfCnt1_1 for the
' flame lengths. Counters step once per call only while Py lies in 60..860, but drawing happens on
' every call. The draw calls read Rt1_2..Rt1_5 to spread the side parts apart and back together.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CanvasWork is drawn on directly, and ti1_1 must be a valid index into every
    ''' ch_Teki1_1_Toujyou_ array used here.
    ''' </summary>
    Public Sub Ptn_Draw_Teki1_1_Toujyou_N56_B1(ByVal CanvasWork As System.Drawing.Bitmap, ByVal ti1_1 As Integer)

        Dim g As Graphics
        Dim m As Drawing2D.Matrix

        ' Outside 60..860 inclusive the counters freeze, so the side parts hold their current
        ' spread while the enemy is still drawn.
        If ch_Teki1_1_Toujyou_Py(ti1_1) >= (2 * 30) And ch_Teki1_1_Toujyou_Py(ti1_1) <= 860 Then
            ' Rt1_1 counts 1..201 and is reset on 201, giving a 201-call cycle. Each of
            ' Rt1_2..Rt1_5 climbs by 10 in an early window and drops by 10 in its mirrored late
            ' window, so each returns to its starting value once per cycle.
            ch_Teki1_1_Toujyou_Rt1_1(ti1_1) += 1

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

            ' Rt1_6 has the innermost pair of windows, rising over 81..90 and falling over
            ' 101..110.
            If ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 81 And ch_Teki1_1_Toujyou_Rt1_1(ti1_1) <= 90 Then
                ch_Teki1_1_Toujyou_Rt1_6(ti1_1) += 1
            End If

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
            ' The reset comes after every window test, so the value 201 matches no window, and the
            ' next call starts again at 1.
            If ch_Teki1_1_Toujyou_Rt1_1(ti1_1) >= 201 Then
                ch_Teki1_1_Toujyou_Rt1_1(ti1_1) = 0
            End If

            ' Rt1_7 cycles 1..80 and is reset at 81. Rt1_8 traces 0 to 10, back to 0, down to -10,
            ' then back to 0. Rt1_9 rises by 5 and falls back within each of the four 5-call gaps
            ' between those ramps.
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
            If ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 71 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 75 Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) += 1
            End If
            If ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 76 And ch_Teki1_1_Toujyou_Rt1_7(ti1_1) <= 80 Then
                ch_Teki1_1_Toujyou_Rt1_9(ti1_1) -= 1
            End If
            If ch_Teki1_1_Toujyou_Rt1_7(ti1_1) >= 81 Then
                ch_Teki1_1_Toujyou_Rt1_7(ti1_1) = 0
            End If
        End If

        'VB.NETでGraphicsオブジェクトを回転
        m = New Drawing2D.Matrix()
        '回転の中心点を指定
        'PointFと(Point)はキャストといい　ここでは確実なデータ型にすることやあらかじめ定義したデータ型に変換する意味
        m.RotateAt(180, New Point(ch_Teki1_1_Toujyou_Px(ti1_1) + (30 \ 2), ch_Teki1_1_Toujyou_Py(ti1_1) + (30 \ 2)))
        'Bitmapオブジェクトからグラフィックスオブジェクトを作成
        g = Graphics.FromImage(CanvasWork)
        'GraphicsオブジェクトのTransformプロパティにMatrixオブジェクトを指定
        g.Transform = m

        ' The transform turns everything 180 degrees about (Px+15, Py+15). Bkf01's top is
        ' Py-56-13*BkfCnt and its height is 13*BkfCnt, so its lower edge stays at Py-56 and only
        ' its length changes. A count of 0 gives zero height.
        g.DrawImage(PicBsf0_0_Bkf01.Image, ch_Teki1_1_Toujyou_Px(ti1_1) - 20, ch_Teki1_1_Toujyou_Py(ti1_1) - 115 + 59 - (13 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1)), 70, 13 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1))
        ' Each Bkf02 piece keeps its lower edge at Py-78 and grows by 15 per count. The x offsets
        ' -67 and +65 with width 32 put their centres at Px-51 and Px+81, mirrored about Px+15.
        g.DrawImage(PicBsf0_0_Bkf02.Image, ch_Teki1_1_Toujyou_Px(ti1_1) - 1 - 66, ch_Teki1_1_Toujyou_Py(ti1_1) - 115 + 37 - (15 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1)), 32, 15 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1))
        g.DrawImage(PicBsf0_0_Bkf02.Image, ch_Teki1_1_Toujyou_Px(ti1_1) - 1 + 66, ch_Teki1_1_Toujyou_Py(ti1_1) - 115 + 37 - (15 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1)), 32, 15 * ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1))

        ' The 260x260 body spans Px-115..Px+145, centred on the rotation pivot, so the half turn
        ' leaves it in place. It is drawn after the flames and covers them where they overlap.
        g.DrawImage(PicBsf0_0.Image, ch_Teki1_1_Toujyou_Px(ti1_1) - 115, ch_Teki1_1_Toujyou_Py(ti1_1) - 115, 260, 260)
        g.DrawImage(PicBsf0_2_1.Image, ch_Teki1_1_Toujyou_Px(ti1_1) - 33, ch_Teki1_1_Toujyou_Py(ti1_1) - 115 + 94, 96, 96)
        ' Same rectangle as the previous call, so PicBsf0_2_0 is layered over PicBsf0_2_1.
        g.DrawImage(PicBsf0_2_0.Image, ch_Teki1_1_Toujyou_Px(ti1_1) - 33, ch_Teki1_1_Toujyou_Py(ti1_1) - 115 + 94, 96, 96)
        ' The spread is 2.2*Rt1_2 + 2.5*Rt1_3 + 2*Rt1_4 + 2*Rt1_5, reaching 22+25+20+20 = 87 when
        ' all four counters are 10. The left part's x is Px-145-spread and the right part's is
        ' Px+15+spread, mirrored about Px+15. CInt rounds the Double sum to the nearest integer,
        ' so Rt1_2=3 alone gives Px-151.6, rounded to Px-152.
        g.DrawImage(PicBsf0_1.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 65 - 80 - (2.2 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1)) - (2.5 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1)) - (2 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1)) - (2 * ch_Teki1_1_Toujyou_Rt1_5(ti1_1))), ch_Teki1_1_Toujyou_Py(ti1_1) - 115 - 98, 160, 520)
        g.DrawImage(PicBsf0_1.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 65 + 80 + (2.2 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1)) + (2.5 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1)) + (2 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1)) + (2 * ch_Teki1_1_Toujyou_Rt1_5(ti1_1))), ch_Teki1_1_Toujyou_Py(ti1_1) - 115 - 98, 160, 520)
        ' Each 96x96 overlay sits 32 in from its side part's left edge and 154 below its top. That
        ' centres it horizontally on the 160-wide part, and it moves with the same spread.
        g.DrawImage(PicBsf0_2_1.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 65 - 80 - (2.2 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1)) - (2.5 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1)) - (2 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1)) - (2 * ch_Teki1_1_Toujyou_Rt1_5(ti1_1)) + 32), ch_Teki1_1_Toujyou_Py(ti1_1) - 115 - 98 + 154, 96, 96)
        g.DrawImage(PicBsf0_2_0.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 65 - 80 - (2.2 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1)) - (2.5 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1)) - (2 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1)) - (2 * ch_Teki1_1_Toujyou_Rt1_5(ti1_1)) + 32), ch_Teki1_1_Toujyou_Py(ti1_1) - 115 - 98 + 154, 96, 96)
        g.DrawImage(PicBsf0_2_1.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 65 + 80 + (2.2 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1)) + (2.5 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1)) + (2 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1)) + (2 * ch_Teki1_1_Toujyou_Rt1_5(ti1_1)) + 32), ch_Teki1_1_Toujyou_Py(ti1_1) - 115 - 98 + 154, 96, 96)
        g.DrawImage(PicBsf0_2_0.Image, CInt(ch_Teki1_1_Toujyou_Px(ti1_1) - 65 + 80 + (2.2 * ch_Teki1_1_Toujyou_Rt1_2(ti1_1)) + (2.5 * ch_Teki1_1_Toujyou_Rt1_3(ti1_1)) + (2 * ch_Teki1_1_Toujyou_Rt1_4(ti1_1)) + (2 * ch_Teki1_1_Toujyou_Rt1_5(ti1_1)) + 32), ch_Teki1_1_Toujyou_Py(ti1_1) - 115 - 98 + 154, 96, 96)

        ' g and m are created on every call, so both are released here before returning.
        g.Dispose()
        m.Dispose()

    End Sub

End Class
