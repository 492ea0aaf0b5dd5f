' Advances a set of per-slot animation counters for index ti1_1, then paints one layered sprite
' group onto CanvasWork, using Form1's ch_Teki1_1_* arrays throughout. The counters move only
' while ch_Teki1_1_Py is between 60 and 860, but the drawing runs on every call with whatever
' values the arrays hold. Rt1_1, a 200-step cycle, ramps Rt1_2 to Rt1_6 up and back down, and
' Rt1_2 to Rt1_5 push the two PicBsf0_1 images apart. Rt1_7, an 80-step cycle, swings Rt1_8, which
' sets the rotation angle of three sub-groups, and pulses Rt1_9, which sets the height of the
' PicBsf0_2_Val01 strips. Layers are painted back to front: BkfCnt strips, PicBsf0_0 body, middle
' rotating group, the two PicBsf0_1 images, then the left and right rotating groups.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '#Region "Process Procedures"

    Public Sub Ptn_Draw_Teki1_1_N56_B1(ByVal CanvasWork As System.Drawing.Bitmap, ByVal ti1_1 As Integer) '2020-02-08

        '2020-01-03:追加
        '-----------------------------------------------------------------------------------------------------------
        With Me 'Form1 2020-02-20

            ' The whole counter update is gated on vertical position. Outside 60..860 every
            ' counter freezes at its last value, while the drawing below still uses those frozen
            ' values.
            If ch_Teki1_1_Py(ti1_1) >= 60 And ch_Teki1_1_Py(ti1_1) <= 860 Then
                ' Rt1_1 is the 200-step phase counter. It runs 1..200, reaches 201, and is reset
                ' to 0 further down, so the next call starts again at 1.
                ch_Teki1_1_Rt1_1(ti1_1) += 1
                ' Rising half: ten-tick windows spaced twenty ticks apart each raise one of
                ' Rt1_2..Rt1_6 by 10 in total, in that order.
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

                ' The falling half undoes the rise in reverse order, Rt1_6 first and Rt1_2 last,
                ' so each of Rt1_2..Rt1_6 returns to its starting value after a full cycle. During
                ' ticks 91-100 all five sit 10 above their start.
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
                ' The reset comes after every window test, and no window covers 201, so that tick
                ' only wraps the counter.
                If ch_Teki1_1_Rt1_1(ti1_1) >= 201 Then ch_Teki1_1_Rt1_1(ti1_1) = 0

                ' Rt1_7 is a separate 80-step cycle, reset to 0 at 81. It drives the rotation
                ' angle Rt1_8 and the pulse height Rt1_9.
                ch_Teki1_1_Rt1_7(ti1_1) += 1
                ' Rt1_8 changes by +10 over ticks 1-10, -10 over 21-30, -10 over 41-50 and +10
                ' over 61-70. From a start s it swings s, s+10, s, s-10, s, with no net change per
                ' cycle.
                If ch_Teki1_1_Rt1_7(ti1_1) >= 1 And ch_Teki1_1_Rt1_7(ti1_1) <= 10 Then
                    ch_Teki1_1_Rt1_8(ti1_1) += 1
                End If
                ' Rt1_9 rises by 5 and then falls by 5 in each of the windows 11-20, 31-40, 51-60
                ' and 71-80. It peaks 5 above its start on ticks 15, 35, 55 and 75.
                If ch_Teki1_1_Rt1_7(ti1_1) >= 11 And ch_Teki1_1_Rt1_7(ti1_1) <= 15 Then
                    ch_Teki1_1_Rt1_9(ti1_1) += 1
                End If
                If ch_Teki1_1_Rt1_7(ti1_1) >= 16 And ch_Teki1_1_Rt1_7(ti1_1) <= 20 Then
                    ch_Teki1_1_Rt1_9(ti1_1) -= 1
                End If

                If ch_Teki1_1_Rt1_7(ti1_1) >= 21 And ch_Teki1_1_Rt1_7(ti1_1) <= 30 Then
                    ch_Teki1_1_Rt1_8(ti1_1) -= 1
                End If

                If ch_Teki1_1_Rt1_7(ti1_1) >= 31 And ch_Teki1_1_Rt1_7(ti1_1) <= 35 Then
                    ch_Teki1_1_Rt1_9(ti1_1) += 1
                End If
                If ch_Teki1_1_Rt1_7(ti1_1) >= 36 And ch_Teki1_1_Rt1_7(ti1_1) <= 40 Then
                    ch_Teki1_1_Rt1_9(ti1_1) -= 1
                End If
                If ch_Teki1_1_Rt1_7(ti1_1) >= 41 And ch_Teki1_1_Rt1_7(ti1_1) <= 50 Then
                    ch_Teki1_1_Rt1_8(ti1_1) -= 1
                End If

                If ch_Teki1_1_Rt1_7(ti1_1) >= 51 And ch_Teki1_1_Rt1_7(ti1_1) <= 55 Then
                    ch_Teki1_1_Rt1_9(ti1_1) += 1
                End If
                If ch_Teki1_1_Rt1_7(ti1_1) >= 56 And ch_Teki1_1_Rt1_7(ti1_1) <= 60 Then
                    ch_Teki1_1_Rt1_9(ti1_1) -= 1
                End If
                If ch_Teki1_1_Rt1_7(ti1_1) >= 61 And ch_Teki1_1_Rt1_7(ti1_1) <= 70 Then
                    ch_Teki1_1_Rt1_8(ti1_1) += 1
                End If

                If ch_Teki1_1_Rt1_7(ti1_1) >= 71 And ch_Teki1_1_Rt1_7(ti1_1) <= 75 Then
                    ch_Teki1_1_Rt1_9(ti1_1) += 1
                End If
                If ch_Teki1_1_Rt1_7(ti1_1) >= 76 And ch_Teki1_1_Rt1_7(ti1_1) <= 80 Then
                    ch_Teki1_1_Rt1_9(ti1_1) -= 1
                End If

                If ch_Teki1_1_Rt1_7(ti1_1) >= 81 Then ch_Teki1_1_Rt1_7(ti1_1) = 0

            End If

        End With
        '-----------------------------------------------------------------------------------------------------------


        '2020-02-06

        Using g0 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
        ' These strips grow upward with BkfCnt1_1 because the y offset subtracts exactly the
        ' height. Bkf01's bottom edge stays at Py-56 and Bkf02's at Py-78, and a count of 0 gives
        ' zero height. They are drawn before PicBsf0_0, so the body covers them wherever they
        ' overlap.
        g0.DrawImage(PicBsf0_0_Bkf01.Image, ch_Teki1_1_Px(ti1_1) - 20, ch_Teki1_1_Py(ti1_1) - 115 + 59 - 13 * ch_Teki1_1_BkfCnt1_1(ti1_1), 70, 13 * ch_Teki1_1_BkfCnt1_1(ti1_1))
        ' The two Bkf02 strips are placed at Px-67 and Px+65, 132 pixels apart, with identical
        ' size.
        g0.DrawImage(PicBsf0_0_Bkf02.Image, ch_Teki1_1_Px(ti1_1) - 66 - 1, ch_Teki1_1_Py(ti1_1) - 115 + 37 - 15 * ch_Teki1_1_BkfCnt1_1(ti1_1), 32, 15 * ch_Teki1_1_BkfCnt1_1(ti1_1))
        g0.DrawImage(PicBsf0_0_Bkf02.Image, ch_Teki1_1_Px(ti1_1) + 66 - 1, ch_Teki1_1_Py(ti1_1) - 115 + 37 - 15 * ch_Teki1_1_BkfCnt1_1(ti1_1), 32, 15 * ch_Teki1_1_BkfCnt1_1(ti1_1))

        ' The 260x260 body is anchored at (Px-115, Py-115), and the other offsets in this method
        ' are written relative to Py-115.
        g0.DrawImage(PicBsf0_0.Image, ch_Teki1_1_Px(ti1_1) - 67 - 48, ch_Teki1_1_Py(ti1_1) - 115, 260, 260)
        End Using

        '---------------------------------------------------------------------------------------------------------------------------

        '2020-02-03
        Dim r9 As New System.Drawing.Drawing2D.Matrix
        ' The pivot (Px+15, Py+27) is the centre of the 96x96 sprite drawn at (Px-33, Py-21), so
        ' the group turns in place by -2 degrees per unit of Rt1_8. A swing of 10 gives 20
        ' degrees.
        r9.RotateAt(-2 * ch_Teki1_1_Rt1_8(ti1_1), New System.Drawing.Point(ch_Teki1_1_Px(ti1_1) - 33 + 48, ch_Teki1_1_Py(ti1_1) - 115 + 94 + 48))
        Dim g9 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
        g9.Transform = r9

        ' In VB, And binds tighter than Or, so this test is true for Rt1_7 in 1-20, 31-40, 51-60
        ' or 71-80. It is false for 0, 21-30, 41-50 and 61-70. The two side groups repeat the same
        ' test.
        If ch_Teki1_1_Rt1_7(ti1_1) >= 1 And ch_Teki1_1_Rt1_7(ti1_1) <= 10 Or ch_Teki1_1_Rt1_7(ti1_1) >= 11 And ch_Teki1_1_Rt1_7(ti1_1) <= 20 Or ch_Teki1_1_Rt1_7(ti1_1) >= 31 And ch_Teki1_1_Rt1_7(ti1_1) <= 40 Or ch_Teki1_1_Rt1_7(ti1_1) >= 51 And ch_Teki1_1_Rt1_7(ti1_1) <= 60 Or ch_Teki1_1_Rt1_7(ti1_1) >= 71 And ch_Teki1_1_Rt1_7(ti1_1) <= 80 Then

            ' Each Next(10) call below returns 0..9 and is made separately for each image, so the
            ' three pieces shift upward by separate random amounts.
            Dim rnd3 As New Random()

            ' The strip starts at Py+60 before jitter and is 50*Rt1_9 tall, so each unit of Rt1_9
            ' adds 50 pixels. It has zero height whenever Rt1_9 equals zero, even though the
            ' branch is taken.
            g9.DrawImage(PicBsf0_2_Val01.Image, ch_Teki1_1_Px(ti1_1) - 33 + 13, ch_Teki1_1_Py(ti1_1) - 115 + 94 + 81 - rnd3.Next(10), 70, 50 * ch_Teki1_1_Rt1_9(ti1_1))
            g9.DrawImage(PicBsf0_2_Val01_stf01.Image, ch_Teki1_1_Px(ti1_1) - 33 + 8, ch_Teki1_1_Py(ti1_1) - 115 + 94 + 81 - rnd3.Next(10), 80, 38)
            g9.DrawImage(PicBsf0_2_1.Image, ch_Teki1_1_Px(ti1_1) - 33, ch_Teki1_1_Py(ti1_1) - 115 + 94 - rnd3.Next(10), 96, 96)
        Else
            ' Outside the pulse windows the same sprite is drawn steady, with no strip and no
            ' jitter.
            g9.DrawImage(PicBsf0_2_1.Image, ch_Teki1_1_Px(ti1_1) - 33, ch_Teki1_1_Py(ti1_1) - 115 + 94, 96, 96)
        End If

        ' PicBsf0_2_0 is drawn last, in either branch and never jittered, at the same rectangle as
        ' the steady PicBsf0_2_1, so it lies on top.
        g9.DrawImage(PicBsf0_2_0.Image, ch_Teki1_1_Px(ti1_1) - 33, ch_Teki1_1_Py(ti1_1) - 115 + 94, 96, 96)
        ' A new Graphics and Matrix pair is created for each group on every call, so both are
        ' released here before the next group builds its own.
        g9.Dispose()
        r9.Dispose()

        '---------------------------------------------------------------------------------------------------------------------------

        Using g0 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
        ' The horizontal spread is off = 2.2*Rt1_2 + 2.5*Rt1_3 + 2*Rt1_4 + 2*Rt1_5, and Rt1_6 does
        ' not enter it. The / operator yields Double, and CSng selects the Single overload of
        ' DrawImage. The left copy sits at Px-145-off and the right at Px+15+off, mirrored about x
        ' = Px+15, the middle group's centre line. Raising all four counters by 10 moves each copy
        ' outward by 22+25+20+20 = 87 pixels.
        g0.DrawImage(PicBsf0_1.Image, CSng(ch_Teki1_1_Px(ti1_1) - 65 - 80 - 22 / 10 * ch_Teki1_1_Rt1_2(ti1_1) - 25 / 10 * ch_Teki1_1_Rt1_3(ti1_1) - 2 * ch_Teki1_1_Rt1_4(ti1_1) - 2 * ch_Teki1_1_Rt1_5(ti1_1)), ch_Teki1_1_Py(ti1_1) - 115 - 98, 160, 520)
        g0.DrawImage(PicBsf0_1.Image, CSng(ch_Teki1_1_Px(ti1_1) - 65 + 80 + 22 / 10 * ch_Teki1_1_Rt1_2(ti1_1) + 25 / 10 * ch_Teki1_1_Rt1_3(ti1_1) + 2 * ch_Teki1_1_Rt1_4(ti1_1) + 2 * ch_Teki1_1_Rt1_5(ti1_1)), ch_Teki1_1_Py(ti1_1) - 115 - 98, 160, 520)
        End Using

        '------------------------------------------------

        Dim r7 As New System.Drawing.Drawing2D.Matrix
        ' The pivot x is the left copy's x plus 80 (32+48), and the pivot y is Py-11, the centre
        ' of the 96x96 sprite drawn at (left x + 32, Py-59). Point takes Integers, so under Option
        ' Strict Off the Double expression is implicitly rounded. The angle, -4*Rt1_8, turns twice
        ' as fast as the middle group.
        r7.RotateAt(-4 * ch_Teki1_1_Rt1_8(ti1_1), New System.Drawing.Point(ch_Teki1_1_Px(ti1_1) - 65 - 80 - 22 / 10 * ch_Teki1_1_Rt1_2(ti1_1) - 25 / 10 * ch_Teki1_1_Rt1_3(ti1_1) - 2 * ch_Teki1_1_Rt1_4(ti1_1) - 2 * ch_Teki1_1_Rt1_5(ti1_1) + 32 + 48, ch_Teki1_1_Py(ti1_1) - 115 - 98 + 154 + 48))
        Dim g7 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
        g7.Transform = r7

        If ch_Teki1_1_Rt1_7(ti1_1) >= 1 And ch_Teki1_1_Rt1_7(ti1_1) <= 10 Or ch_Teki1_1_Rt1_7(ti1_1) >= 11 And ch_Teki1_1_Rt1_7(ti1_1) <= 20 Or ch_Teki1_1_Rt1_7(ti1_1) >= 31 And ch_Teki1_1_Rt1_7(ti1_1) <= 40 Or ch_Teki1_1_Rt1_7(ti1_1) >= 51 And ch_Teki1_1_Rt1_7(ti1_1) <= 60 Or ch_Teki1_1_Rt1_7(ti1_1) >= 71 And ch_Teki1_1_Rt1_7(ti1_1) <= 80 Then

            Dim rnd2 As New Random()
            ' Strips here are 100*Rt1_9 tall, twice the middle group's, and start at Py+21 before
            ' jitter. Their x offsets of +45 and +40 follow the spread formula.
            g7.DrawImage(PicBsf0_2_Val01.Image, CSng(ch_Teki1_1_Px(ti1_1) - 65 - 80 - 22 / 10 * ch_Teki1_1_Rt1_2(ti1_1) - 25 / 10 * ch_Teki1_1_Rt1_3(ti1_1) - 2 * ch_Teki1_1_Rt1_4(ti1_1) - 2 * ch_Teki1_1_Rt1_5(ti1_1) + 45), ch_Teki1_1_Py(ti1_1) - 115 - 98 + 154 + 80 - rnd2.Next(10), 70, 100 * ch_Teki1_1_Rt1_9(ti1_1))
            g7.DrawImage(PicBsf0_2_Val01_stf01.Image, CSng(ch_Teki1_1_Px(ti1_1) - 65 - 80 - 22 / 10 * ch_Teki1_1_Rt1_2(ti1_1) - 25 / 10 * ch_Teki1_1_Rt1_3(ti1_1) - 2 * ch_Teki1_1_Rt1_4(ti1_1) - 2 * ch_Teki1_1_Rt1_5(ti1_1) + 40), ch_Teki1_1_Py(ti1_1) - 115 - 98 + 154 + 80 - rnd2.Next(10), 80, 38)
            g7.DrawImage(PicBsf0_2_1.Image, CSng(ch_Teki1_1_Px(ti1_1) - 65 - 80 - 22 / 10 * ch_Teki1_1_Rt1_2(ti1_1) - 25 / 10 * ch_Teki1_1_Rt1_3(ti1_1) - 2 * ch_Teki1_1_Rt1_4(ti1_1) - 2 * ch_Teki1_1_Rt1_5(ti1_1) + 32), ch_Teki1_1_Py(ti1_1) - 115 - 98 + 154 - rnd2.Next(10), 96, 96)
        Else
            g7.DrawImage(PicBsf0_2_1.Image, CSng(ch_Teki1_1_Px(ti1_1) - 65 - 80 - 22 / 10 * ch_Teki1_1_Rt1_2(ti1_1) - 25 / 10 * ch_Teki1_1_Rt1_3(ti1_1) - 2 * ch_Teki1_1_Rt1_4(ti1_1) - 2 * ch_Teki1_1_Rt1_5(ti1_1) + 32), ch_Teki1_1_Py(ti1_1) - 115 - 98 + 154, 96, 96)
        End If


        ' The top sprite reuses the steady position, left x + 32 and Py-59, so it stays unjittered
        ' while the parts beneath shake.
        g7.DrawImage(PicBsf0_2_0.Image, CSng(ch_Teki1_1_Px(ti1_1) - 65 - 80 - 22 / 10 * ch_Teki1_1_Rt1_2(ti1_1) - 25 / 10 * ch_Teki1_1_Rt1_3(ti1_1) - 2 * ch_Teki1_1_Rt1_4(ti1_1) - 2 * ch_Teki1_1_Rt1_5(ti1_1) + 32), ch_Teki1_1_Py(ti1_1) - 115 - 98 + 154, 96, 96)
        g7.Dispose()
        r7.Dispose()

        Dim r8 As New System.Drawing.Drawing2D.Matrix
        ' The right group mirrors the left: the spread term is added instead of subtracted, and
        ' the angle is +4*Rt1_8, so the two side groups turn by equal amounts in opposite
        ' directions.
        r8.RotateAt(4 * ch_Teki1_1_Rt1_8(ti1_1), New System.Drawing.Point(ch_Teki1_1_Px(ti1_1) - 65 + 80 + 22 / 10 * ch_Teki1_1_Rt1_2(ti1_1) + 25 / 10 * ch_Teki1_1_Rt1_3(ti1_1) + 2 * ch_Teki1_1_Rt1_4(ti1_1) + 2 * ch_Teki1_1_Rt1_5(ti1_1) + 32 + 48, ch_Teki1_1_Py(ti1_1) - 115 - 98 + 154 + 48))
        Dim g8 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
        g8.Transform = r8

        If ch_Teki1_1_Rt1_7(ti1_1) >= 1 And ch_Teki1_1_Rt1_7(ti1_1) <= 10 Or ch_Teki1_1_Rt1_7(ti1_1) >= 11 And ch_Teki1_1_Rt1_7(ti1_1) <= 20 Or ch_Teki1_1_Rt1_7(ti1_1) >= 31 And ch_Teki1_1_Rt1_7(ti1_1) <= 40 Or ch_Teki1_1_Rt1_7(ti1_1) >= 51 And ch_Teki1_1_Rt1_7(ti1_1) <= 60 Or ch_Teki1_1_Rt1_7(ti1_1) >= 71 And ch_Teki1_1_Rt1_7(ti1_1) <= 80 Then

            Dim rnd1 As New Random()

            ' These calls match the left group's +45, +40 and +32 offsets and the same y values,
            ' with only the mirrored x base changed.
            g8.DrawImage(PicBsf0_2_Val01.Image, CSng(ch_Teki1_1_Px(ti1_1) - 65 + 80 + 22 / 10 * ch_Teki1_1_Rt1_2(ti1_1) + 25 / 10 * ch_Teki1_1_Rt1_3(ti1_1) + 2 * ch_Teki1_1_Rt1_4(ti1_1) + 2 * ch_Teki1_1_Rt1_5(ti1_1) + 45), ch_Teki1_1_Py(ti1_1) - 115 - 98 + 154 + 80 - rnd1.Next(10), 70, 100 * ch_Teki1_1_Rt1_9(ti1_1))
            g8.DrawImage(PicBsf0_2_Val01_stf01.Image, CSng(ch_Teki1_1_Px(ti1_1) - 65 + 80 + 22 / 10 * ch_Teki1_1_Rt1_2(ti1_1) + 25 / 10 * ch_Teki1_1_Rt1_3(ti1_1) + 2 * ch_Teki1_1_Rt1_4(ti1_1) + 2 * ch_Teki1_1_Rt1_5(ti1_1) + 40), ch_Teki1_1_Py(ti1_1) - 115 - 98 + 154 + 80 - rnd1.Next(10), 80, 38)
            g8.DrawImage(PicBsf0_2_1.Image, CSng(ch_Teki1_1_Px(ti1_1) - 65 + 80 + 22 / 10 * ch_Teki1_1_Rt1_2(ti1_1) + 25 / 10 * ch_Teki1_1_Rt1_3(ti1_1) + 2 * ch_Teki1_1_Rt1_4(ti1_1) + 2 * ch_Teki1_1_Rt1_5(ti1_1) + 32), ch_Teki1_1_Py(ti1_1) - 115 - 98 + 154 - rnd1.Next(10), 96, 96)

        Else
            g8.DrawImage(PicBsf0_2_1.Image, CSng(ch_Teki1_1_Px(ti1_1) - 65 + 80 + 22 / 10 * ch_Teki1_1_Rt1_2(ti1_1) + 25 / 10 * ch_Teki1_1_Rt1_3(ti1_1) + 2 * ch_Teki1_1_Rt1_4(ti1_1) + 2 * ch_Teki1_1_Rt1_5(ti1_1) + 32), ch_Teki1_1_Py(ti1_1) - 115 - 98 + 154, 96, 96)
        End If

        g8.DrawImage(PicBsf0_2_0.Image, CSng(ch_Teki1_1_Px(ti1_1) - 65 + 80 + 22 / 10 * ch_Teki1_1_Rt1_2(ti1_1) + 25 / 10 * ch_Teki1_1_Rt1_3(ti1_1) + 2 * ch_Teki1_1_Rt1_4(ti1_1) + 2 * ch_Teki1_1_Rt1_5(ti1_1) + 32), ch_Teki1_1_Py(ti1_1) - 115 - 98 + 154, 96, 96)
        ' This releases the last per-call Graphics and Matrix, and the finished composite remains
        ' in CanvasWork for the caller.
        g8.Dispose()
        r8.Dispose()
        '-------------------------------------------------------------------------------------------------------------------------------------------

    End Sub

End Class
