' Draws one multi-part enemy figure onto a bitmap and advances its animation counters, with ti1_1
' selecting the figure's slot in the shared ch_Teki1_1_* arrays. While the figure's Py lies in
' 60..860, each call steps two looping clocks, Rt1_1 (a 201-call cycle) and Rt1_7 (an 81-call
' cycle), whose windows ramp the pose values Rt1_2..Rt1_6, Rt1_8 and Rt1_9 up and back down. Every
' call, inside that band or not, then paints the parts with DrawImage in a fixed order, so later
' parts cover earlier ones. Left and right parts mirror each other about x = Px + 15, the centre
' of the 50-wide waist, and the scaled pose values push them apart. The two blaster arms and their
' laser images are drawn through separate rotated Graphics objects, which keeps the rotation off
' the shared Graphics g.
Imports System.Math
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ti1_1 indexes every ch_Teki1_1_* array read and written here, so it must be valid for all of
    ''' them. CanvasWork receives all the drawing and is not disposed by this method.
    ''' </summary>
    Public Sub Ptn_Draw_Teki1_1_N56_B3(ByVal CanvasWork As Bitmap, ByVal ti1_1 As Integer)

        ' g has no transform and draws every unrotated part. BkfCnt1_1 scales the two back images
        ' (8 and 13 px per step), and their tops move up by the same amount, so they grow upward
        ' from a fixed bottom edge: Py + 4 for the leg and Py - 84 for the upper arms. When
        ' BkfCnt1_1 is 0 they are drawn zero tall.
        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
        ' Animation advances only inside this vertical band, with both ends inclusive. Outside it
        ' the figure is still drawn, but frozen in its current pose.
        If ch_Teki1_1_Py(ti1_1) >= 0 + 60 And
            ch_Teki1_1_Py(ti1_1) <= 860 Then



            ' Rt1_1 is the master clock. After this increment it runs 1..201, and the reset below
            ' returns it to 0 so the next call yields 1, giving a 201-call cycle. Its ten-step
            ' windows, 20 apart, raise Rt1_2..Rt1_6 in turn and then lower them in reverse order,
            ' each by exactly 10, so every one of them ends the cycle at its starting value.
            ch_Teki1_1_Rt1_1(ti1_1) += 1

            ' Rt1_2 drives the sideways spread of the legs, blades, arms and thighs. Starting from
            ' 0, it reaches 10 at call 10 and holds there until call 181.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 1 And
                ch_Teki1_1_Rt1_1(ti1_1) <= 10 Then

                ch_Teki1_1_Rt1_2(ti1_1) += 1

            End If

            ' Example: at Rt1_1 = 30, Rt1_2 and Rt1_3 are both 10 (from 0), so the left upper arm
            ' x is Px - 35 - 8 - 12 = Px - 55.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 21 And
                ch_Teki1_1_Rt1_1(ti1_1) <= 30 Then

                ch_Teki1_1_Rt1_3(ti1_1) += 1

            End If

            ' Rt1_4 spreads the outer parts by 5.8 px per step on the large arms and rear thighs.
            ' Together with Rt1_5 and Rt1_6, it also sets the laser height at 50 px per step.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 41 And
                ch_Teki1_1_Rt1_1(ti1_1) <= 50 Then

                ch_Teki1_1_Rt1_4(ti1_1) += 1

            End If

            ' Rt1_5 moves the unrotated large arms 6.7 px per step and the thrusters 2.9 px per
            ' step.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 61 And
                ch_Teki1_1_Rt1_1(ti1_1) <= 70 Then

                ch_Teki1_1_Rt1_5(ti1_1) += 1

            End If

            ' Rt1_6 only affects the laser height. During calls 90..100 all three laser terms are
            ' 10, so the laser is 50 * 30 = 1500 px tall.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 81 And
                ch_Teki1_1_Rt1_1(ti1_1) <= 90 Then

                ch_Teki1_1_Rt1_6(ti1_1) += 1

            End If

            ' The descent starts with the last value raised. The laser therefore shrinks from 1500
            ' to 0 between calls 101 and 150, while Rt1_3 and Rt1_2 still hold the spread until
            ' calls 161..190.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 101 And
                ch_Teki1_1_Rt1_1(ti1_1) <= 110 Then

                ch_Teki1_1_Rt1_6(ti1_1) -= 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 121 And
                ch_Teki1_1_Rt1_1(ti1_1) <= 130 Then

                ch_Teki1_1_Rt1_5(ti1_1) -= 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 141 And
                ch_Teki1_1_Rt1_1(ti1_1) <= 150 Then

                ch_Teki1_1_Rt1_4(ti1_1) -= 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 161 And
                ch_Teki1_1_Rt1_1(ti1_1) <= 170 Then

                ch_Teki1_1_Rt1_3(ti1_1) -= 1

            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 181 And
                ch_Teki1_1_Rt1_1(ti1_1) <= 190 Then

                ch_Teki1_1_Rt1_2(ti1_1) -= 1

            End If

            ' Using >= rather than = also catches a counter that starts above the range: no window
            ' matches it, and it drops to 0. During calls 191..201 no window is active, and the
            ' pose sits at rest.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 201 Then

                ch_Teki1_1_Rt1_1(ti1_1) = 0

            End If

            ' Rt1_7 is a second, independent clock with an 81-call cycle (1..81, reset at 81).
            ' Over calls 1..70 it swings Rt1_8 through 0, 10, 0, -10 and back to 0. In the gaps
            ' between those ramps, five-call pulses raise Rt1_9 by 5 and lower it again.
            ch_Teki1_1_Rt1_7(ti1_1) += 1

            ' Rt1_8 sets the blaster rotation at 4.5 degrees per step, so calls 1..10 turn the
            ' left arm from 0 to 45 degrees.
            If ch_Teki1_1_Rt1_7(ti1_1) >= 1 And
                ch_Teki1_1_Rt1_7(ti1_1) <= 10 Then

                ch_Teki1_1_Rt1_8(ti1_1) += 1

            End If

            If ch_Teki1_1_Rt1_7(ti1_1) >= 11 And
                ch_Teki1_1_Rt1_7(ti1_1) <= 15 Then

                ch_Teki1_1_Rt1_9(ti1_1) += 1

            End If

            If ch_Teki1_1_Rt1_7(ti1_1) >= 16 And
                ch_Teki1_1_Rt1_7(ti1_1) <= 20 Then

                ch_Teki1_1_Rt1_9(ti1_1) -= 1

            End If

            ' Calls 21..30 bring Rt1_8 back to 0, and calls 41..50 carry it on to -10. The arms
            ' swing through the rest pose to the opposite 45 degrees.
            If ch_Teki1_1_Rt1_7(ti1_1) >= 21 And
                ch_Teki1_1_Rt1_7(ti1_1) <= 30 Then

                ch_Teki1_1_Rt1_8(ti1_1) -= 1

            End If

            If ch_Teki1_1_Rt1_7(ti1_1) >= 31 And
                ch_Teki1_1_Rt1_7(ti1_1) <= 35 Then

                ch_Teki1_1_Rt1_9(ti1_1) += 1

            End If

            If ch_Teki1_1_Rt1_7(ti1_1) >= 36 And
                ch_Teki1_1_Rt1_7(ti1_1) <= 40 Then

                ch_Teki1_1_Rt1_9(ti1_1) -= 1

            End If

            If ch_Teki1_1_Rt1_7(ti1_1) >= 41 And
                ch_Teki1_1_Rt1_7(ti1_1) <= 50 Then

                ch_Teki1_1_Rt1_8(ti1_1) -= 1

            End If

            If ch_Teki1_1_Rt1_7(ti1_1) >= 51 And
                ch_Teki1_1_Rt1_7(ti1_1) <= 55 Then

                ch_Teki1_1_Rt1_9(ti1_1) += 1

            End If

            If ch_Teki1_1_Rt1_7(ti1_1) >= 56 And
                ch_Teki1_1_Rt1_7(ti1_1) <= 60 Then

                ch_Teki1_1_Rt1_9(ti1_1) -= 1

            End If

            ' Calls 61..70 return Rt1_8 to 0, so the sweep is closed before the reset at 81.
            If ch_Teki1_1_Rt1_7(ti1_1) >= 61 And
                ch_Teki1_1_Rt1_7(ti1_1) <= 70 Then

                ch_Teki1_1_Rt1_8(ti1_1) += 1

            End If

            ' 71 opens this window. It must stay 71 so the windows run on from 61..70
            ' into 76..80. At 72, this window would add 4 while the next subtracts 5, and Rt1_9
            ' would drift every cycle.
            If ch_Teki1_1_Rt1_7(ti1_1) >= 71 And
                ch_Teki1_1_Rt1_7(ti1_1) <= 75 Then

                ch_Teki1_1_Rt1_9(ti1_1) += 1

            End If

            If ch_Teki1_1_Rt1_7(ti1_1) >= 76 And
                ch_Teki1_1_Rt1_7(ti1_1) <= 80 Then

                ch_Teki1_1_Rt1_9(ti1_1) -= 1

            End If

            ' As with Rt1_1, >= also resets any starting value beyond the cycle.
            If ch_Teki1_1_Rt1_7(ti1_1) >= 81 Then

                ch_Teki1_1_Rt1_7(ti1_1) = 0

            End If

        End If

        '左足
        Call g.DrawImage(Me.PicBsf2_1.Image,
                            CInt(ch_Teki1_1_Px(ti1_1) - 10 - 25 - 0.7 * ch_Teki1_1_Rt1_2(ti1_1)),
                            ch_Teki1_1_Py(ti1_1) - 10 + 23,
                            50,
                            100)


        '右足
        Call g.DrawImage(Me.PicBsf2_1.Image,
                            CInt(ch_Teki1_1_Px(ti1_1) - 10 + 25 + 0.7 * ch_Teki1_1_Rt1_2(ti1_1)),
                            ch_Teki1_1_Py(ti1_1) - 10 + 23,
                            50,
                            100)

        '右足の裏
        Call g.DrawImage(Me.PicBsf2_0_Bkf01.Image,
                            ch_Teki1_1_Px(ti1_1) + 1,
                            ch_Teki1_1_Py(ti1_1) - 10 - 8 * ch_Teki1_1_BkfCnt1_1(ti1_1) + 14,
                            28,
                            8 * ch_Teki1_1_BkfCnt1_1(ti1_1))


        '腰
        Call g.DrawImage(Me.PicBsf2_0.Image,
                            ch_Teki1_1_Px(ti1_1) - 10,
                            ch_Teki1_1_Py(ti1_1) - 10,
                            50,
                            50)

        '左ブレード
        Call g.DrawImage(Me.PicBsf2_0.Image,
                            CInt(ch_Teki1_1_Px(ti1_1) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(ti1_1)),
                            ch_Teki1_1_Py(ti1_1) - 10 - 22,
                            50,
                            50)

        '右ブレード
        Call g.DrawImage(Me.PicBsf2_0.Image,
                            CInt(ch_Teki1_1_Px(ti1_1) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(ti1_1)),
                            ch_Teki1_1_Py(ti1_1) - 10 - 22,
                            50,
                            50)

        '左上腕の裏
        Call g.DrawImage(Me.PicBsf2_2_Bkf01.Image,
                            CInt(ch_Teki1_1_Px(ti1_1) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(ti1_1) - 1.2 * ch_Teki1_1_Rt1_3(ti1_1) + 11),
                            ch_Teki1_1_Py(ti1_1) - 10 - 22 - 82 - 13 * ch_Teki1_1_BkfCnt1_1(ti1_1) + 30,
                            28,
                            13 * ch_Teki1_1_BkfCnt1_1(ti1_1))

        '左上腕
        Call g.DrawImage(Me.PicBsf2_2.Image,
                            CInt(ch_Teki1_1_Px(ti1_1) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(ti1_1) - 1.2 * ch_Teki1_1_Rt1_3(ti1_1)),
                            ch_Teki1_1_Py(ti1_1) - 10 - 22 - 82,
                            50,
                            100)

        '右上腕の裏
        Call g.DrawImage(Me.PicBsf2_2_Bkf01.Image,
                            CInt(ch_Teki1_1_Px(ti1_1) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(ti1_1) + 1.2 * ch_Teki1_1_Rt1_3(ti1_1) + 11),
                            ch_Teki1_1_Py(ti1_1) - 10 - 22 - 82 - 13 * ch_Teki1_1_BkfCnt1_1(ti1_1) + 30,
                            28,
                            13 * ch_Teki1_1_BkfCnt1_1(ti1_1))

        '右上腕
        Call g.DrawImage(Me.PicBsf2_2.Image,
                            CInt(ch_Teki1_1_Px(ti1_1) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(ti1_1) + 1.2 * ch_Teki1_1_Rt1_3(ti1_1)),
                            ch_Teki1_1_Py(ti1_1) - 10 - 22 - 82,
                            50,
                            100)

        '左大腕
        Call g.DrawImage(Me.PicBsf2_5.Image,
                                        CInt(ch_Teki1_1_Px(ti1_1) - 25 - 40 - 0.8 * ch_Teki1_1_Rt1_2(ti1_1) - 1.2 * 2.75 * ch_Teki1_1_Rt1_3(ti1_1) - 5.8 * ch_Teki1_1_Rt1_4(ti1_1) - 0.67 * 10 * ch_Teki1_1_Rt1_5(ti1_1)),
                                        ch_Teki1_1_Py(ti1_1) - 10 - 22 - 28 - 37 - 70,
                                        80,
                                        200)
        '右大腕
        Call g.DrawImage(Me.PicBsf2_5.Image,
                                        CInt(ch_Teki1_1_Px(ti1_1) - 25 + 40 + 0.8 * ch_Teki1_1_Rt1_2(ti1_1) + 1.2 * 2.75 * ch_Teki1_1_Rt1_3(ti1_1) + 5.8 * ch_Teki1_1_Rt1_4(ti1_1) + 0.67 * 10 * ch_Teki1_1_Rt1_5(ti1_1)),
                                        ch_Teki1_1_Py(ti1_1) - 10 - 22 - 28 - 37 - 70,
                                        80,
                                        200)
        '右スラスタ
        Call g.DrawImage(Me.PicBsf2_6.Image,
                                        CInt(ch_Teki1_1_Px(ti1_1) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(ti1_1) - 1.2 * 2.75 * ch_Teki1_1_Rt1_3(ti1_1) - 5.8 * ch_Teki1_1_Rt1_4(ti1_1) - 2.9 * ch_Teki1_1_Rt1_5(ti1_1)),
                                        ch_Teki1_1_Py(ti1_1) - 10 - 22 - 28 - 37 + 68,
                                        50,
                                        150)
        '左スラスタ
        Call g.DrawImage(Me.PicBsf2_6.Image,
                                        CInt(ch_Teki1_1_Px(ti1_1) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(ti1_1) + 1.2 * 2.75 * ch_Teki1_1_Rt1_3(ti1_1) + 5.8 * ch_Teki1_1_Rt1_4(ti1_1) + 2.9 * ch_Teki1_1_Rt1_5(ti1_1)),
                                        ch_Teki1_1_Py(ti1_1) - 10 - 22 - 28 - 37 + 68,
                                        50,
                                        150)
        'ブラスター 左

        Dim mMatrix_L As New System.Drawing.Drawing2D.Matrix()
        ' The pivot is the top centre of the large arm drawn inside the With block below. Its x is
        ' the same expression plus 40, half the arm's 80 px width, and its y is the arm's top.
        ' Positive angles turn clockwise on screen because y grows downward. The Double
        ' coordinates are converted to Integer as they enter Point.
        mMatrix_L.RotateAt(4.5 * CSng(ch_Teki1_1_Rt1_8(ti1_1)),
            New Point(ch_Teki1_1_Px(ti1_1) - 25 - 40 - 0.8 * ch_Teki1_1_Rt1_2(ti1_1) - 1.2 * 2.75 * ch_Teki1_1_Rt1_3(ti1_1) - 5.8 * ch_Teki1_1_Rt1_4(ti1_1) - 0.9 * ch_Teki1_1_Rt1_5(ti1_1) - 0.4 * ch_Teki1_1_Rt1_5(ti1_1) + 40,
                      ch_Teki1_1_Py(ti1_1) - 10 - 22 - 28 - 37 + 68 + 88))

        ' A second Graphics is created so that its Transform rotates only the laser and arm drawn
        ' here, leaving g untouched.
        With System.Drawing.Graphics.FromImage(CanvasWork)
            .Transform = mMatrix_L
            ' RD_L supplies jitter. Next(12) - Next(12) lies in -11..11 for the laser x, and
            ' Next(24) - Next(24) makes the laser width 217..263.
            Dim RD_L As New System.Random
            ' The laser is 240 wide and placed 80 left of the arm. Before jitter, its centre (x -
            ' 80 + 120) therefore lines up with the arm centre (x + 40) and the pivot. It starts
            ' 190 below the arm top and has zero height whenever Rt1_4, Rt1_5 and Rt1_6 are all 0.
            .DrawImage(Me.PicE_Laser1_0_3.Image,
                            CInt(ch_Teki1_1_Px(ti1_1) - 25 - 40 - 0.8 * ch_Teki1_1_Rt1_2(ti1_1) - 1.2 * 2.75 * ch_Teki1_1_Rt1_3(ti1_1) - 5.8 * ch_Teki1_1_Rt1_4(ti1_1) - 0.9 * ch_Teki1_1_Rt1_5(ti1_1) - 0.4 * ch_Teki1_1_Rt1_5(ti1_1) + RD_L.Next(12) - RD_L.Next(12) - 80),
                            ch_Teki1_1_Py(ti1_1) - 10 - 22 - 28 - 37 + 68 + 88 + 190,
                            240 + RD_L.Next(24) - RD_L.Next(24),
                            50 * ch_Teki1_1_Rt1_4(ti1_1) + 50 * ch_Teki1_1_Rt1_5(ti1_1) + 50 * ch_Teki1_1_Rt1_6(ti1_1))

            ' The arm is drawn after the laser so it covers the laser where they overlap. It moves
            ' 1.3 px per Rt1_5 step, against 6.7 for the unrotated large arm.
            .DrawImage(Me.PicBsf2_5.Image,
                            CInt(ch_Teki1_1_Px(ti1_1) - 25 - 40 - 0.8 * ch_Teki1_1_Rt1_2(ti1_1) - 1.2 * 2.75 * ch_Teki1_1_Rt1_3(ti1_1) - 5.8 * ch_Teki1_1_Rt1_4(ti1_1) - 0.9 * ch_Teki1_1_Rt1_5(ti1_1) - 0.4 * ch_Teki1_1_Rt1_5(ti1_1)),
                            ch_Teki1_1_Py(ti1_1) - 10 - 22 - 28 - 37 + 68 + 88,
                            80,
                            200)
            ' Disposing this Graphics frees it, while everything it drew stays in CanvasWork.
            .Dispose()
        End With
        ' The matrix is disposed only after the Graphics that used it as a transform.
        mMatrix_L.Dispose()


        ' This mirrors the left blaster: the x terms are added instead of subtracted, and the
        ' angle is negated. The two arms therefore swing symmetrically about x = Px + 15, turning
        ' in opposite directions.
        Dim mMatrix_R As New System.Drawing.Drawing2D.Matrix()
        mMatrix_R.RotateAt(-4.5 * CSng(ch_Teki1_1_Rt1_8(ti1_1)),
            New Point(ch_Teki1_1_Px(ti1_1) - 25 + 40 + 0.8 * ch_Teki1_1_Rt1_2(ti1_1) + 1.2 * 2.75 * ch_Teki1_1_Rt1_3(ti1_1) + 5.8 * ch_Teki1_1_Rt1_4(ti1_1) + 0.9 * ch_Teki1_1_Rt1_5(ti1_1) + 0.4 * ch_Teki1_1_Rt1_5(ti1_1) + 40,
                      ch_Teki1_1_Py(ti1_1) - 10 - 22 - 28 - 37 + 68 + 88))
        ' A fresh Graphics keeps the negative rotation apart from both g and the left-side
        ' transform.
        With System.Drawing.Graphics.FromImage(CanvasWork)
            .Transform = mMatrix_R
            Dim RD_R As New System.Random
            ' The jitter ranges match the left side but come from RD_R's own draws, so the two
            ' lasers flicker independently.
            .DrawImage(Me.PicE_Laser1_0_3.Image,
                            CInt(ch_Teki1_1_Px(ti1_1) - 25 + 40 + 0.8 * ch_Teki1_1_Rt1_2(ti1_1) + 1.2 * 2.75 * ch_Teki1_1_Rt1_3(ti1_1) + 5.8 * ch_Teki1_1_Rt1_4(ti1_1) + 0.9 * ch_Teki1_1_Rt1_5(ti1_1) + 0.4 * ch_Teki1_1_Rt1_5(ti1_1) + RD_R.Next(12) - RD_R.Next(12) - 80),
                            ch_Teki1_1_Py(ti1_1) - 10 - 22 - 28 - 37 + 68 + 88 + 190,
                            240 + RD_R.Next(24) - RD_R.Next(24),
                            50 * ch_Teki1_1_Rt1_4(ti1_1) + 50 * ch_Teki1_1_Rt1_5(ti1_1) + 50 * ch_Teki1_1_Rt1_6(ti1_1))

            ' This drawing matches the left arm with the signs flipped, so the laser and arm share
            ' the pivot column x + 40.
            .DrawImage(Me.PicBsf2_5.Image,
                            CInt(ch_Teki1_1_Px(ti1_1) - 25 + 40 + 0.8 * ch_Teki1_1_Rt1_2(ti1_1) + 1.2 * 2.75 * ch_Teki1_1_Rt1_3(ti1_1) + 5.8 * ch_Teki1_1_Rt1_4(ti1_1) + 0.9 * ch_Teki1_1_Rt1_5(ti1_1) + 0.4 * ch_Teki1_1_Rt1_5(ti1_1)),
                            ch_Teki1_1_Py(ti1_1) - 10 - 22 - 28 - 37 + 68 + 88,
                            80,
                            200)
            .Dispose()
        End With
        ' Disposed after its Graphics, as on the left side.
        mMatrix_R.Dispose()

        '左大腿後
        Call g.DrawImage(Me.PicBsf2_4.Image,
                                         CInt(ch_Teki1_1_Px(ti1_1) - 35 - 50 - 0.8 * ch_Teki1_1_Rt1_2(ti1_1) - 1.2 * 2.75 * ch_Teki1_1_Rt1_3(ti1_1) - 5.8 * ch_Teki1_1_Rt1_4(ti1_1)),
                                         ch_Teki1_1_Py(ti1_1) - 10 - 22 - 28 - 37,
                                         100,
                                         100)

        '右大腿後
        Call g.DrawImage(Me.PicBsf2_4.Image,
                                         CInt(ch_Teki1_1_Px(ti1_1) - 35 + 50 + 0.8 * ch_Teki1_1_Rt1_2(ti1_1) + 1.2 * 2.75 * ch_Teki1_1_Rt1_3(ti1_1) + 5.8 * ch_Teki1_1_Rt1_4(ti1_1)),
                                         ch_Teki1_1_Py(ti1_1) - 10 - 22 - 28 - 37,
                                         100,
                                         100)

        '左下腕
        Call g.DrawImage(Me.PicBsf2_2.Image,
                                        CInt(ch_Teki1_1_Px(ti1_1) - 10 - 25 - 0.8 * ch_Teki1_1_Rt1_2(ti1_1) - 1.2 * 2.75 * ch_Teki1_1_Rt1_3(ti1_1) - 1.2 * 2.75 * ch_Teki1_1_Rt1_4(ti1_1)),
                                        ch_Teki1_1_Py(ti1_1) - 10 - 22 - 28 + 28,
                                        50,
                                        100)


        '右下腕
        Call g.DrawImage(Me.PicBsf2_2.Image,
                                        CInt(ch_Teki1_1_Px(ti1_1) - 10 + 25 + 0.8 * ch_Teki1_1_Rt1_2(ti1_1) + 1.2 * 2.75 * ch_Teki1_1_Rt1_3(ti1_1) + 1.2 * 2.75 * ch_Teki1_1_Rt1_4(ti1_1)),
                                        ch_Teki1_1_Py(ti1_1) - 10 - 22 - 28 + 28,
                                        50,
                                        100)

        '左腿後
        Call g.DrawImage(Me.PicBsf2_3.Image,
                                         CInt(ch_Teki1_1_Px(ti1_1) - 35 - 50 - 0.8 * ch_Teki1_1_Rt1_2(ti1_1) - 1.2 * 2.75 * ch_Teki1_1_Rt1_3(ti1_1)),
                                         ch_Teki1_1_Py(ti1_1) - 10 - 22 - 28,
                                         100,
                                         50)

        '右腿後
        Call g.DrawImage(Me.PicBsf2_3.Image,
                                        CInt(ch_Teki1_1_Px(ti1_1) - 35 + 50 + 0.8 * ch_Teki1_1_Rt1_2(ti1_1) + 1.2 * 2.75 * ch_Teki1_1_Rt1_3(ti1_1)),
                                        ch_Teki1_1_Py(ti1_1) - 10 - 22 - 28,
                                        100,
                                        50)
        ' g is released last. The PicBsf2_4, PicBsf2_2 and PicBsf2_3 parts drawn after the
        ' blasters go through it, so they paint over the rotated arms and lasers wherever they
        ' overlap.
        g.Dispose()

    End Sub

End Class
