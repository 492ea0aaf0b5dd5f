' Animates and draws the cannon-type enemies kept in slots 305 through 317 of the shared
' ch_Teki1_1 arrays onto the work bitmap, once per call. For a live, non-exploding slot it
' advances two per-slot frame counters: a firing timer (Rt1_1) that spreads the beam segments
' apart, and a sway counter (Rot1_1) that nudges the aim angle (Rot1_2). It then builds a rotation
' matrix around the cannon's pivot and draws beam, muzzle flash, barrel and base through a
' Graphics object on CanvasWork, with different sprites and angles per slot group. For an
' exploding slot it counts 20 calls, then moves the slot back to a horizontally centred position
' and takes it out of this loop.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Const ch_Teki1_1_Bakuhatuen1_1_0_MAX As Integer = 64

    Public Sub Draw_St1_Base1_1_Hou1_1(ByVal CanvasWork As Drawing.Bitmap)

        ' Only the 13 slots 305–317 are handled here, so the arrays must have at least 318
        ' entries; the per-slot If blocks below split these slots into fixed groups, and each slot
        ' matches exactly one drawing block.
        For Cnt As Integer = 305 To 317

            ' Only Active = 1 is processed; the explosion branch below sets Active to 2, so a
            ' finished slot is skipped on later calls.
            If ch_Teki1_1_Active(Cnt) = 1 Then
                ' BonBon = 0 is the normal state that animates and draws; a positive BonBon is
                ' handled by the explosion branch further down, and -1 matches neither branch.
                If ch_Teki1_1_BonBon(Cnt) = 0 Then
                    ' The firing timer only advances once the cannon is at Py >= 100; a negative
                    ' Rt1_1 is never advanced, so it holds the beam off indefinitely.
                    If ch_Teki1_1_Py(Cnt) >= 100 Then
                        If ch_Teki1_1_Rt1_1(Cnt) >= 0 And ch_Teki1_1_Rt1_1(Cnt) <= 200 Then
                            ch_Teki1_1_Rt1_1(Cnt) += 1
                        End If
                        ' Caps the timer. Trace: Rt1_1 = 199 is raised to 200 above and then set
                        ' to 201 here, so 200 is never seen by the drawing code, and at 201 the
                        ' increment no longer applies. Starting from 0, the beam is drawn on 199
                        ' consecutive calls (values 1 to 199) and hidden from the 200th call on.
                        If ch_Teki1_1_Rt1_1(Cnt) >= 200 Then
                            ch_Teki1_1_Rt1_1(Cnt) = 201
                        End If
                    End If
                    ' Every slot except 307 and 314 sways; those two never change Rot1_2 here, and
                    ' their drawing ignores it anyway.
                    If Cnt = 305 Or Cnt = 306 Or Cnt = 308 Or Cnt = 309 Or Cnt = 310 Or Cnt = 311 Or Cnt = 312 Or Cnt = 313 Or Cnt = 315 Or Cnt = 316 Or Cnt = 317 Then
                        ' Sway starts later than the firing timer, at Py >= 130 rather than 100.
                        If ch_Teki1_1_Py(Cnt) >= 130 Then
                            ch_Teki1_1_Rot1_1(Cnt) += 1
                            ' Sway schedule driven by Rot1_1: calls 1–10 subtract 1 per call,
                            ' 51–60 add 1, 101–110 add 1 and 151–160 subtract 1. Starting from r,
                            ' Rot1_2 goes to r-10, back to r, to r+10 and back to r, so the aim
                            ' swings one way, then the other, and ends where it began.
                            If ch_Teki1_1_Rot1_1(Cnt) >= 1 And ch_Teki1_1_Rot1_1(Cnt) <= 10 Then
                                ch_Teki1_1_Rot1_2(Cnt) -= 1
                            End If
                            If ch_Teki1_1_Rot1_1(Cnt) >= 51 And ch_Teki1_1_Rot1_1(Cnt) <= 60 Then
                                ch_Teki1_1_Rot1_2(Cnt) += 1
                            End If
                            If ch_Teki1_1_Rot1_1(Cnt) >= 101 And ch_Teki1_1_Rot1_1(Cnt) <= 110 Then
                                ch_Teki1_1_Rot1_2(Cnt) += 1
                            End If
                            If ch_Teki1_1_Rot1_1(Cnt) >= 151 And ch_Teki1_1_Rot1_1(Cnt) <= 160 Then
                                ch_Teki1_1_Rot1_2(Cnt) -= 1
                            End If
                            ' From here on Rot1_1 is raised to 202 each call and reset to 201, so
                            ' it never re-enters a sway window and the angle stays at its final
                            ' value.
                            If ch_Teki1_1_Rot1_1(Cnt) >= 200 Then
                                ch_Teki1_1_Rot1_1(Cnt) = 201
                            End If
                        End If
                    End If
                    ' First cannon group. Px-15+30 and Py-16+30 put the pivot at (Px+15, Py+14),
                    ' 30 pixels in from the top-left of the 60x80 base sprite drawn last.
                    If Cnt = 305 Or Cnt = 308 Or Cnt = 310 Then
                        Dim m As Drawing2D.Matrix
                        m = New Drawing2D.Matrix()
                        ' Angle in degrees is 2.5 times Rot1_2. For example, a sway offset of -10
                        ' tilts the whole cannon, beam included, by -25 degrees around the pivot.
                        m.RotateAt(2.5F * CSng(ch_Teki1_1_Rot1_2(Cnt)), New Point(ch_Teki1_1_Px(Cnt) - 15 + 30, ch_Teki1_1_Py(Cnt) - 16 + 30))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        Dim rD As New Random()
                        ' The beam and flash appear only while the timer is in 1–199. With VB's
                        ' non-short-circuit And, all comparisons are evaluated, which is harmless
                        ' here.
                        If ch_Teki1_1_Py(Cnt) >= 100 And (ch_Teki1_1_Rt1_1(Cnt) >= 1 And ch_Teki1_1_Rt1_1(Cnt) <= 199) Then
                            For Cnt1 As Integer = 0 To 9
                                ' Segment y is Py+38 plus Cnt1*8*Rt1_1, so spacing grows by 8
                                ' pixels per frame. At Rt1_1 = 1 the ten 56-pixel segments overlap
                                ' within 72 pixels; at 7 the spacing equals the height and they
                                ' touch; at 10 they start at Py+38 and end at Py+758 with gaps
                                ' between them.
                                g.DrawImage(PicObj_Hou0_1_Val01.Image, ch_Teki1_1_Px(Cnt) - 2 + 4, ch_Teki1_1_Py(Cnt) - 16 + 64 + 50 - 60 + Cnt1 * 8 * ch_Teki1_1_Rt1_1(Cnt), 26, 56)
                            Next
                            ' The muzzle flash sits at Py+98 and shows only while Py is between
                            ' 100 and 300. It is lifted by a random 0–9 pixels each call to make
                            ' it flicker.
                            If ch_Teki1_1_Py(Cnt) >= 100 And ch_Teki1_1_Py(Cnt) <= (50 + 250) Then
                                g.DrawImage(PicObj_Hou0_1_Val01_stf01.Image, ch_Teki1_1_Px(Cnt) - 2, ch_Teki1_1_Py(Cnt) - 16 + 64 + 50 - rD.Next(10), 34, 18)
                            End If
                        End If
                        ' The barrel at Py+48 jitters upward by 0–9 pixels. The base is drawn last
                        ' so it covers the barrel's top end and the beam's start.
                        g.DrawImage(PicObj_Hou0_1.Image, ch_Teki1_1_Px(Cnt) - 2, ch_Teki1_1_Py(Cnt) - 16 + 64 - rD.Next(10), 34, 54)
                        g.DrawImage(PicObj_Hou0_0.Image, ch_Teki1_1_Px(Cnt) - 15, ch_Teki1_1_Py(Cnt) - 16, 60, 80)
                        ' The Graphics and Matrix are created per slot per call and released here.
                        ' Only the transform on this Graphics is affected; CanvasWork keeps what
                        ' was drawn.
                        g.Dispose()
                        m.Dispose()
                    End If
                    ' Same sprites and layout as the first group, but with the sway angle negated,
                    ' so these cannons swing as a mirror image of 305/308/310.
                    If Cnt = 306 Or Cnt = 309 Or Cnt = 311 Then
                        Dim m As Drawing2D.Matrix
                        m = New Drawing2D.Matrix()
                        m.RotateAt(-2.5F * CSng(ch_Teki1_1_Rot1_2(Cnt)), New Point(ch_Teki1_1_Px(Cnt) - 15 + 30, ch_Teki1_1_Py(Cnt) - 16 + 30))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        Dim rD As New Random()
                        If ch_Teki1_1_Py(Cnt) >= 100 And (ch_Teki1_1_Rt1_1(Cnt) >= 1 And ch_Teki1_1_Rt1_1(Cnt) <= 199) Then
                            For Cnt1 As Integer = 0 To 9
                                g.DrawImage(PicObj_Hou0_1_Val01.Image, ch_Teki1_1_Px(Cnt) - 2 + 4, ch_Teki1_1_Py(Cnt) - 16 + 64 + 50 - 60 + Cnt1 * 8 * ch_Teki1_1_Rt1_1(Cnt), 26, 56)
                            Next
                            If ch_Teki1_1_Py(Cnt) >= 100 And ch_Teki1_1_Py(Cnt) <= (50 + 250) Then
                                g.DrawImage(PicObj_Hou0_1_Val01_stf01.Image, ch_Teki1_1_Px(Cnt) - 2, ch_Teki1_1_Py(Cnt) - 16 + 64 + 50 - rD.Next(10), 34, 18)
                            End If
                        End If
                        g.DrawImage(PicObj_Hou0_1.Image, ch_Teki1_1_Px(Cnt) - 2, ch_Teki1_1_Py(Cnt) - 16 + 64 - rD.Next(10), 34, 54)
                        g.DrawImage(PicObj_Hou0_0.Image, ch_Teki1_1_Px(Cnt) - 15, ch_Teki1_1_Py(Cnt) - 16, 60, 80)
                        g.Dispose()
                        m.Dispose()
                    End If
                    ' Slot 307 draws with no transform, so it always points straight down and is
                    ' not in the sway list.
                    If Cnt = 307 Then
                        Dim rD As New Random()
                        Dim g As Graphics = Drawing.Graphics.FromImage(CanvasWork)
                        If ch_Teki1_1_Py(Cnt) >= 100 And (ch_Teki1_1_Rt1_1(Cnt) >= 1 And ch_Teki1_1_Rt1_1(Cnt) <= 199) Then
                            For Cnt1 As Integer = 0 To 9
                                g.DrawImage(PicObj_Hou0_1_Val01.Image, ch_Teki1_1_Px(Cnt) - 2 + 4, ch_Teki1_1_Py(Cnt) - 16 + 64 + 50 - 60 + Cnt1 * 8 * ch_Teki1_1_Rt1_1(Cnt), 26, 56)
                            Next
                            If ch_Teki1_1_Py(Cnt) >= 100 And ch_Teki1_1_Py(Cnt) <= (50 + 250) Then
                                g.DrawImage(PicObj_Hou0_1_Val01_stf01.Image, ch_Teki1_1_Px(Cnt) - 2, ch_Teki1_1_Py(Cnt) - 16 + 64 + 50 - rD.Next(10), 34, 18)
                            End If
                        End If
                        g.DrawImage(PicObj_Hou0_1.Image, ch_Teki1_1_Px(Cnt) - 2, ch_Teki1_1_Py(Cnt) - 16 + 64 - rD.Next(10), 34, 54)
                        g.DrawImage(PicObj_Hou0_0.Image, ch_Teki1_1_Px(Cnt) - 15, ch_Teki1_1_Py(Cnt) - 16, 60, 80)
                        g.Dispose()
                    End If
                    ' Turned 180 degrees around the same pivot, so the beam extends upward; the
                    ' sway is subtracted, which mirrors the sign used by slot 313.
                    If Cnt = 312 Then
                        Dim m As Drawing2D.Matrix
                        m = New Drawing2D.Matrix()
                        m.RotateAt(180 - 2.5F * CSng(ch_Teki1_1_Rot1_2(Cnt)), New Point(ch_Teki1_1_Px(Cnt) - 15 + 30, ch_Teki1_1_Py(Cnt) - 16 + 30))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        Dim rD As New Random()
                        If ch_Teki1_1_Py(Cnt) >= 100 And (ch_Teki1_1_Rt1_1(Cnt) >= 1 And ch_Teki1_1_Rt1_1(Cnt) <= 199) Then
                            For Cnt1 As Integer = 0 To 9
                                g.DrawImage(PicObj_Hou0_1_Val01.Image, ch_Teki1_1_Px(Cnt) - 2 + 4, ch_Teki1_1_Py(Cnt) - 16 + 64 + 50 - 60 + Cnt1 * 8 * ch_Teki1_1_Rt1_1(Cnt), 26, 56)
                            Next
                            If ch_Teki1_1_Py(Cnt) >= 100 And ch_Teki1_1_Py(Cnt) <= (50 + 250) Then
                                g.DrawImage(PicObj_Hou0_1_Val01_stf01.Image, ch_Teki1_1_Px(Cnt) - 2, ch_Teki1_1_Py(Cnt) - 16 + 64 + 50 - rD.Next(10), 34, 18)
                            End If
                        End If
                        g.DrawImage(PicObj_Hou0_1.Image, ch_Teki1_1_Px(Cnt) - 2, ch_Teki1_1_Py(Cnt) - 16 + 64 - rD.Next(10), 34, 54)
                        g.DrawImage(PicObj_Hou0_0.Image, ch_Teki1_1_Px(Cnt) - 15, ch_Teki1_1_Py(Cnt) - 16, 60, 80)
                        g.Dispose()
                        m.Dispose()
                    End If
                    If Cnt = 313 Then
                        Dim m As Drawing2D.Matrix
                        m = New Drawing2D.Matrix()
                        m.RotateAt(180 + 2.5F * CSng(ch_Teki1_1_Rot1_2(Cnt)), New Point(ch_Teki1_1_Px(Cnt) - 15 + 30, ch_Teki1_1_Py(Cnt) - 16 + 30))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        Dim rD As New Random()
                        ' Unlike the other groups, this test also admits Rt1_1 = 0. At 0 the term
                        ' Cnt1*8*Rt1_1 is zero, so all ten segments are drawn on top of one
                        ' another at Py+38.
                        If ch_Teki1_1_Py(Cnt) >= 100 And (ch_Teki1_1_Rt1_1(Cnt) >= 0 And ch_Teki1_1_Rt1_1(Cnt) <= 199) Then
                            For Cnt1 As Integer = 0 To 9
                                g.DrawImage(PicObj_Hou0_1_Val01.Image, ch_Teki1_1_Px(Cnt) - 2 + 4, ch_Teki1_1_Py(Cnt) - 16 + 64 + 50 - 60 + Cnt1 * 8 * ch_Teki1_1_Rt1_1(Cnt), 26, 56)
                            Next
                            If ch_Teki1_1_Py(Cnt) >= 100 And ch_Teki1_1_Py(Cnt) <= (50 + 250) Then
                                g.DrawImage(PicObj_Hou0_1_Val01_stf01.Image, ch_Teki1_1_Px(Cnt) - 2, ch_Teki1_1_Py(Cnt) - 16 + 64 + 50 - rD.Next(10), 34, 18)
                            End If
                        End If
                        g.DrawImage(PicObj_Hou0_1.Image, ch_Teki1_1_Px(Cnt) - 2, ch_Teki1_1_Py(Cnt) - 16 + 64 - rD.Next(10), 34, 54)
                        g.DrawImage(PicObj_Hou0_0.Image, ch_Teki1_1_Px(Cnt) - 15, ch_Teki1_1_Py(Cnt) - 16, 60, 80)
                        g.Dispose()
                        m.Dispose()
                    End If
                    If Cnt = 314 Then
                        Dim m As Drawing2D.Matrix
                        m = New Drawing2D.Matrix()
                        ' A fixed 180-degree turn with no sway term. Slot 314 is also excluded
                        ' from the sway update, so its Rot1_2 is never changed here.
                        m.RotateAt(180, New Point(ch_Teki1_1_Px(Cnt) - 15 + 30, ch_Teki1_1_Py(Cnt) - 16 + 30))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        Dim rD As New Random()
                        If ch_Teki1_1_Py(Cnt) >= 100 And (ch_Teki1_1_Rt1_1(Cnt) >= 1 And ch_Teki1_1_Rt1_1(Cnt) <= 199) Then
                            For Cnt1 As Integer = 0 To 9
                                g.DrawImage(PicObj_Hou0_1_Val01.Image, ch_Teki1_1_Px(Cnt) - 2 + 4, ch_Teki1_1_Py(Cnt) - 16 + 64 + 50 - 60 + Cnt1 * 8 * ch_Teki1_1_Rt1_1(Cnt), 26, 56)
                            Next
                            If ch_Teki1_1_Py(Cnt) >= 100 And ch_Teki1_1_Py(Cnt) <= (50 + 250) Then
                                g.DrawImage(PicObj_Hou0_1_Val01_stf01.Image, ch_Teki1_1_Px(Cnt) - 2, ch_Teki1_1_Py(Cnt) - 16 + 64 + 50 - rD.Next(10), 34, 18)
                            End If
                        End If
                        g.DrawImage(PicObj_Hou0_1.Image, ch_Teki1_1_Px(Cnt) - 2, ch_Teki1_1_Py(Cnt) - 16 + 64 - rD.Next(10), 34, 54)
                        g.DrawImage(PicObj_Hou0_0.Image, ch_Teki1_1_Px(Cnt) - 15, ch_Teki1_1_Py(Cnt) - 16, 60, 80)
                        g.Dispose()
                        m.Dispose()
                    End If
                    ' A four-armed turret. The same arm (beam, flash, barrel) is drawn four times
                    ' at 0, 90, 180 and 270 degrees plus 4.5 times Rot1_2. A sway offset of ±10
                    ' therefore turns the whole cross by ±45 degrees.
                    If Cnt = 315 Or Cnt = 316 Then
                        Dim m As Drawing2D.Matrix
                        m = New Drawing2D.Matrix()
                        ' The pivot for every arm and for the body is (Px+15, Py+15), so all five
                        ' layers share one rotation centre.
                        m.RotateAt(0 + 4.5F * CSng(ch_Teki1_1_Rot1_2(Cnt)), New Point(ch_Teki1_1_Px(Cnt) + 15, ch_Teki1_1_Py(Cnt) + 15))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        Dim rD As New Random()
                        If ch_Teki1_1_Py(Cnt) >= 100 And (ch_Teki1_1_Rt1_1(Cnt) >= 1 And ch_Teki1_1_Rt1_1(Cnt) <= 199) Then
                            For Cnt1 As Integer = 0 To 9
                                ' Arm layout relative to Py: the beam starts at Py+65
                                ' (-62+144+49-66) with the same 8*Rt1_1 spreading, at x = Px+8.
                                ' The flash sits at Py+131 and the barrel at Py+82.
                                g.DrawImage(PicObj_Hou1_1_Val01.Image, ch_Teki1_1_Px(Cnt) - 1 + 9, ch_Teki1_1_Py(Cnt) - 62 + 144 + 49 - 66 + Cnt1 * 8 * ch_Teki1_1_Rt1_1(Cnt), 14, 58)
                            Next
                            If ch_Teki1_1_Py(Cnt) >= 100 And ch_Teki1_1_Py(Cnt) <= (50 + 250) Then
                                g.DrawImage(PicObj_Hou1_1_Val01_stf01.Image, ch_Teki1_1_Px(Cnt) - 1, ch_Teki1_1_Py(Cnt) - 62 + 144 + 49 - rD.Next(10), 32, 32)
                            End If
                        End If
                        g.DrawImage(PicObj_Hou1_1.Image, ch_Teki1_1_Px(Cnt) + 4, ch_Teki1_1_Py(Cnt) - 62 + 144 - rD.Next(10), 22, 54)
                        '2
                        Dim m1 As Drawing2D.Matrix
                        ' Second arm, a quarter-turn from the first. Each arm gets its own Random,
                        ' Matrix and Graphics so that its transform does not disturb the others.
                        m1 = New Drawing2D.Matrix()
                        m1.RotateAt(90 + 4.5F * CSng(ch_Teki1_1_Rot1_2(Cnt)), New Point(ch_Teki1_1_Px(Cnt) + 15, ch_Teki1_1_Py(Cnt) + 15))
                        Dim g1 As Graphics
                        g1 = Graphics.FromImage(CanvasWork)
                        g1.Transform = m1
                        Dim rD1 As New Random()
                        If ch_Teki1_1_Py(Cnt) >= 100 And (ch_Teki1_1_Rt1_1(Cnt) >= 1 And ch_Teki1_1_Rt1_1(Cnt) <= 199) Then
                            For Cnt1 As Integer = 0 To 9
                                g1.DrawImage(PicObj_Hou1_1_Val01.Image, ch_Teki1_1_Px(Cnt) - 1 + 9, ch_Teki1_1_Py(Cnt) - 62 + 144 + 49 - 66 + Cnt1 * 8 * ch_Teki1_1_Rt1_1(Cnt), 14, 58)
                            Next
                            If ch_Teki1_1_Py(Cnt) >= 100 And ch_Teki1_1_Py(Cnt) <= (50 + 250) Then
                                g1.DrawImage(PicObj_Hou1_1_Val01_stf01.Image, ch_Teki1_1_Px(Cnt) - 1, ch_Teki1_1_Py(Cnt) - 62 + 144 + 49 - rD1.Next(10), 32, 32)
                            End If
                        End If
                        g1.DrawImage(PicObj_Hou1_1.Image, ch_Teki1_1_Px(Cnt) + 4, ch_Teki1_1_Py(Cnt) - 62 + 144 - rD1.Next(10), 22, 54)
                        '3
                        Dim m2 As Drawing2D.Matrix
                        m2 = New Drawing2D.Matrix()
                        m2.RotateAt(180 + 4.5F * CSng(ch_Teki1_1_Rot1_2(Cnt)), New Point(ch_Teki1_1_Px(Cnt) + 15, ch_Teki1_1_Py(Cnt) + 15))
                        Dim g2 As Graphics
                        g2 = Graphics.FromImage(CanvasWork)
                        g2.Transform = m2
                        Dim rD2 As New Random()
                        If ch_Teki1_1_Py(Cnt) >= 100 And (ch_Teki1_1_Rt1_1(Cnt) >= 1 And ch_Teki1_1_Rt1_1(Cnt) <= 199) Then
                            For Cnt1 As Integer = 0 To 9
                                g2.DrawImage(PicObj_Hou1_1_Val01.Image, ch_Teki1_1_Px(Cnt) - 1 + 9, ch_Teki1_1_Py(Cnt) - 62 + 144 + 49 - 66 + Cnt1 * 8 * ch_Teki1_1_Rt1_1(Cnt), 14, 58)
                            Next
                            If ch_Teki1_1_Py(Cnt) >= 100 And ch_Teki1_1_Py(Cnt) <= (50 + 250) Then
                                g2.DrawImage(PicObj_Hou1_1_Val01_stf01.Image, ch_Teki1_1_Px(Cnt) - 1, ch_Teki1_1_Py(Cnt) - 62 + 144 + 49 - rD2.Next(10), 32, 32)
                            End If
                        End If
                        g2.DrawImage(PicObj_Hou1_1.Image, ch_Teki1_1_Px(Cnt) + 4, ch_Teki1_1_Py(Cnt) - 62 + 144 - rD2.Next(10), 22, 54)
                        '4
                        Dim m3 As Drawing2D.Matrix
                        m3 = New Drawing2D.Matrix()
                        m3.RotateAt(270 + 4.5F * CSng(ch_Teki1_1_Rot1_2(Cnt)), New Point(ch_Teki1_1_Px(Cnt) + 15, ch_Teki1_1_Py(Cnt) + 15))
                        Dim g3 As Graphics
                        g3 = Graphics.FromImage(CanvasWork)
                        g3.Transform = m3
                        Dim rD3 As New Random()
                        If ch_Teki1_1_Py(Cnt) >= 100 And (ch_Teki1_1_Rt1_1(Cnt) >= 1 And ch_Teki1_1_Rt1_1(Cnt) <= 199) Then
                            For Cnt1 As Integer = 0 To 9
                                g3.DrawImage(PicObj_Hou1_1_Val01.Image, ch_Teki1_1_Px(Cnt) - 1 + 9, ch_Teki1_1_Py(Cnt) - 62 + 144 + 49 - 66 + Cnt1 * 8 * ch_Teki1_1_Rt1_1(Cnt), 14, 58)
                            Next
                            If ch_Teki1_1_Py(Cnt) >= 100 And ch_Teki1_1_Py(Cnt) <= (50 + 250) Then
                                g3.DrawImage(PicObj_Hou1_1_Val01_stf01.Image, ch_Teki1_1_Px(Cnt) - 1, ch_Teki1_1_Py(Cnt) - 62 + 144 + 49 - rD3.Next(10), 32, 32)
                            End If
                        End If
                        g3.DrawImage(PicObj_Hou1_1.Image, ch_Teki1_1_Px(Cnt) + 4, ch_Teki1_1_Py(Cnt) - 62 + 144 - rD3.Next(10), 22, 54)
                        ' The 154x154 body is drawn last, over all four arms. Its top-left at
                        ' Px-62 puts its centre at Px-62+77 = Px+15, the shared pivot, so it spins
                        ' in place.
                        Dim m5 As Drawing2D.Matrix
                        m5 = New Drawing2D.Matrix()
                        m5.RotateAt(0 + 4.5F * CSng(ch_Teki1_1_Rot1_2(Cnt)), New Point(ch_Teki1_1_Px(Cnt) + 15, ch_Teki1_1_Py(Cnt) + 15))
                        Dim g5 As Graphics
                        g5 = Graphics.FromImage(CanvasWork)
                        g5.Transform = m5
                        g5.DrawImage(PicObj_Hou1_0.Image, ch_Teki1_1_Px(Cnt) - 62, ch_Teki1_1_Py(Cnt) - 62, 154, 154)
                        ' All five Graphics and Matrix pairs stay open until every layer is drawn,
                        ' then are released together. The layering comes from the order of the
                        ' DrawImage calls, not from the disposal order.
                        g.Dispose()
                        m.Dispose()
                        g1.Dispose()
                        m1.Dispose()
                        g2.Dispose()
                        m2.Dispose()
                        g3.Dispose()
                        m3.Dispose()
                        g5.Dispose()
                        m5.Dispose()
                    End If
                    ' Slot 317 uses its own sprite set and turns by -4.5 times Rot1_2, opposite in
                    ' sign to 315/316.
                    If Cnt = 317 Then
                        Dim m5 As Drawing2D.Matrix
                        m5 = New Drawing2D.Matrix()
                        m5.RotateAt(0 - 4.5F * CSng(ch_Teki1_1_Rot1_2(Cnt)), New Point(ch_Teki1_1_Px(Cnt) + 15, ch_Teki1_1_Py(Cnt) + 15))
                        Dim g5 As Graphics
                        g5 = Graphics.FromImage(CanvasWork)
                        g5.Transform = m5
                        Dim rD As New Random()
                        If ch_Teki1_1_Py(Cnt) >= 100 And (ch_Teki1_1_Rt1_1(Cnt) >= 1 And ch_Teki1_1_Rt1_1(Cnt) <= 199) Then
                            ' The beam window here ends at Py = 310 rather than 300, and the flash
                            ' is drawn only together with the beam, not on its own Py test.
                            If ch_Teki1_1_Py(Cnt) >= 100 And ch_Teki1_1_Py(Cnt) <= (200 + 110) Then
                                For Cnt1 As Integer = 0 To 9
                                    ' The 36x84 segments start at Py+12 (-23+65-30) and x = Px-3,
                                    ' spreading by 8*Rt1_1 as in the other groups. The flash sits
                                    ' at (Px-26, Py+42) with the usual 0–9 pixel lift.
                                    g5.DrawImage(PicObj_C_Hou0_0_Val01.Image, ch_Teki1_1_Px(Cnt) - 26 + 23, ch_Teki1_1_Py(Cnt) - 23 + 65 - 30 + Cnt1 * 8 * ch_Teki1_1_Rt1_1(Cnt), 36, 84)
                                Next
                                g5.DrawImage(PicObj_C_Hou0_0_Val01_stf01.Image, ch_Teki1_1_Px(Cnt) - 26, ch_Teki1_1_Py(Cnt) - 23 + 65 - rD.Next(10), 82, 62)
                            End If
                        End If
                        ' The main body is drawn after the beam and flash, so it covers their
                        ' upper ends. The side pieces are drawn after it, so they sit on top of
                        ' the body.
                        g5.DrawImage(PicObj_C_Hou0_0.Image, ch_Teki1_1_Px(Cnt) - 31, ch_Teki1_1_Py(Cnt) - 23, 92, 76)
                        ' While Py is between 100 and 300, the left piece (rest x = Px-75) moves
                        ' right and the right piece (rest x = Px+61) moves left by 0–9 pixels, so
                        ' both shake inward. Outside that range they sit still at their rest
                        ' positions.
                        If ch_Teki1_1_Py(Cnt) >= 100 And ch_Teki1_1_Py(Cnt) <= 300 Then
                            g5.DrawImage(PicObj_C_Hou0_1.Image, ch_Teki1_1_Px(Cnt) - 7 - 22 - 46 + rD.Next(10), ch_Teki1_1_Py(Cnt) - 17, 44, 74)
                            g5.DrawImage(PicObj_C_Hou0_2.Image, ch_Teki1_1_Px(Cnt) - 7 + 22 + 46 - rD.Next(10), ch_Teki1_1_Py(Cnt) - 17, 44, 74)
                        Else
                            g5.DrawImage(PicObj_C_Hou0_1.Image, ch_Teki1_1_Px(Cnt) - 7 - 22 - 46, ch_Teki1_1_Py(Cnt) - 17, 44, 74)
                            g5.DrawImage(PicObj_C_Hou0_2.Image, ch_Teki1_1_Px(Cnt) - 7 + 22 + 46, ch_Teki1_1_Py(Cnt) - 17, 44, 74)
                        End If
                        g5.Dispose()
                        m5.Dispose()
                    End If
                End If
                ' The explosion branch runs after the drawing block, and only when BonBon is
                ' positive, so an exploding slot draws nothing in this method.
                If ch_Teki1_1_BonBon(Cnt) > 0 Then
                    ch_Teki1_1_BonBon_Cnt(Cnt) += 1
                    ' The counter rises once per call, so the reset happens on the 20th call after
                    ' BonBon becomes positive, provided the counter started at 0.
                    If ch_Teki1_1_BonBon_Cnt(Cnt) >= 20 Then
                        ' "/" divides as Double and CInt rounds halves to even. For example, m_Screen_Width
                        ' = 643 gives 306.5, which becomes 306.
                        ch_Teki1_1_Px(Cnt) = CInt((m_Screen_Width - 30) / 2)
                        ' Er6550 is used as it stands for the new vertical position.
                        ch_Teki1_1_Py(Cnt) = Er6550
                        ' Active = 2 takes the slot out of this loop, and BonBon = -1 keeps it out
                        ' of both branches even if Active were set back to 1. The counter is
                        ' cleared for the next explosion.
                        ch_Teki1_1_Active(Cnt) = 2
                        ch_Teki1_1_BonBon_Cnt(Cnt) = 0
                        ch_Teki1_1_BonBon(Cnt) = -1
                    End If
                End If
            End If
        Next

    End Sub

End Class
