Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing.Imaging
Imports System.IO.Ports
Imports System.Math

Imports System.Net.Sockets

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws one frame of the staff roll onto CanvasWork and moves the roll up 4 pixels. Call it
    ''' once per frame, because both the scroll speed and the shake timing count calls, not elapsed
    ''' time.
    ''' </summary>
    Sub DrawStaffRoll1_1_1(ByVal CanvasWork As Bitmap)

        ' Only background 6 shows the roll. On any other background the method neither draws,
        ' moves nor resets it.
        If m_Back_No <> 6 Then Return

        ' The start position is set only on frame 1199, one frame before drawing begins. If that
        ' frame is skipped, or m_Back_No is not 6 on it, the roll starts from whatever Px and Py
        ' held before.
        If m_GameTime = 1199 Then
            ' Every line is placed from Px and Py alone, so these two values are all that must be
            ' set to restart the roll.
            ch_StaffRoll1_1_Px = m_Screen_Width / 2 - 250
            ' With an 800x600 screen this gives Px = 400 - 250 = 150 and Py = 700. The text is
            ' drawn before Py moves, so frame 1200 draws the title at y 700, which is 100 pixels
            ' below the bottom edge. It first reaches y 600 on frame 1225.
            ch_StaffRoll1_1_Py = m_Screen_Height + 100
            ch_StaffRoll1_1_Dx = 0
            ch_StaffRoll1_1_Dy = 0
        End If

        ' The roll runs from frame 1200 through 2200 inclusive, which is 1001 calls, so Py falls
        ' by 4 x 1001 = 4004 pixels from its start. Outside this window nothing is drawn and Py
        ' keeps its last value.
        If m_GameTime >= 1200 And m_GameTime <= 2200 Then
            ' The text is drawn straight into CanvasWork through this Graphics, on top of whatever
            ' the caller has already put there this frame. Graphics.FromImage throws for a bitmap
            ' with an indexed pixel format, so CanvasWork must use a non-indexed format.
            Dim g As Graphics = Graphics.FromImage(CanvasWork)

            ' One Random serves every shaken line in this frame, so each line and each axis gets
            ' its own values.
            Dim r As New System.Random

            ' m_Jiki_No chooses the artwork and the text colour. For any value other than 1, 2 or
            ' 3 nothing is drawn, but the roll still moves.
            If m_Jiki_No = 1 Then

                ' The ship artwork is drawn before the text, so the credits appear on top of it.
                Draw_Ptn_Kz_Str_J1_0(CanvasWork, PicStaffLineCg01.Image)

                ' If the Geneva family is not installed, GDI+ substitutes another font. That
                ' changes how wide each line is, but not the 160 pixel spacing, which comes from
                ' the offsets below.
                Dim Mojisize As Font = New System.Drawing.Font("Geneva", 11, System.Drawing.FontStyle.Bold)
                Dim Mojisize_12 As Font = New System.Drawing.Font("Geneva", 12, System.Drawing.FontStyle.Bold)

                ' The fonts and the brush are built again on every call and freed at the end of
                ' this block, so nothing from one frame is carried into the next. Yellow is the
                ' text colour for ship 1.
                Dim b As System.Drawing.SolidBrush
                b = New System.Drawing.SolidBrush(System.Drawing.Color.Yellow)


                ' Each credit line k is drawn at Py + 160 * k and shakes only while its own y is
                ' between 160 and 320 inclusive. Each test below is that band shifted by -160 * k.
                ' For example, at Py = 0 the title is at y 0, the next line at 160 and the one
                ' after at 320. Both of those two lines shake on that frame, because neighbouring
                ' bands share their end points.
                If ch_StaffRoll1_1_Py >= 160 And ch_StaffRoll1_1_Py <= 320 Then
                    ' r.Next(10) - r.Next(10) gives an offset from -9 to 9 on each axis, most
                    ' often near 0. The text therefore trembles around its true spot instead of
                    ' drifting away from it.
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + r.Next(10) - r.Next(10))
                    ' DrawString puts the top-left corner of the text at p with no layout box. A
                    ' long line is therefore neither wrapped nor cut, except at the edges of the
                    ' bitmap.
                    g.DrawString("STAFF ROLL", Mojisize, b, p)
                Else
                    ' Outside the band the line is drawn at its exact position, so the shake never
                    ' leaves a lasting offset.
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py)
                    g.DrawString("STAFF ROLL", Mojisize, b, p)
                End If

                ' For example, at Py = 100 this line sits at y 260 and shakes, while the title at
                ' y 100 and the next line at y 420 stay still.
                If ch_StaffRoll1_1_Py >= 0 And ch_StaffRoll1_1_Py <= 160 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 160 + r.Next(10) - r.Next(10))
                    g.DrawString("Programing   H. Nakano", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 160)
                    g.DrawString("Programing   H. Nakano", Mojisize, b, p)
                End If

                ' Here the band is Py from -160 to 0, which puts this line, 320 pixels below Py,
                ' between y 160 and 320.
                If ch_StaffRoll1_1_Py >= -160 And ch_StaffRoll1_1_Py <= 0 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 320 + r.Next(10) - r.Next(10))
                    g.DrawString("CG   Hiroshi Nakano", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 320)
                    g.DrawString("CG   Hiroshi Nakano", Mojisize, b, p)
                End If

                ' Each step down the list moves both ends of the test 160 lower and the added
                ' offset 160 higher. So whenever a test passes, y = Py + offset lies between 160
                ' and 320.
                If ch_StaffRoll1_1_Py >= -320 And ch_StaffRoll1_1_Py <= -160 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 480 + r.Next(10) - r.Next(10))
                    g.DrawString("BGM  Kenji Oda", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 480)
                    g.DrawString("BGM  Kenji Oda", Mojisize, b, p)
                End If

                ' At Py = -400 only this line shakes, at y 240. The lines on either side are at y
                ' 80 and y 400 and fail their tests.
                If ch_StaffRoll1_1_Py >= -480 And ch_StaffRoll1_1_Py <= -320 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 640 + r.Next(10) - r.Next(10))
                    g.DrawString("Produce  Jun Mori", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 640)
                    g.DrawString("Produce  Jun Mori", Mojisize, b, p)
                End If

                ' With the 800x600 start of 700, Py stays a multiple of 4. It therefore lands on
                ' both -640 and -480, and this line shakes on 41 frames.
                If ch_StaffRoll1_1_Py >= -640 And ch_StaffRoll1_1_Py <= -480 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 800 + r.Next(10) - r.Next(10))
                    g.DrawString("Text  Saki", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 800)
                    g.DrawString("Text  Saki", Mojisize, b, p)
                End If

                ' With the 800x600 start, Py first enters this band when 700 - 4n reaches -640,
                ' which is n = 335, on frame 1535.
                If ch_StaffRoll1_1_Py >= -800 And ch_StaffRoll1_1_Py <= -640 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 960 + r.Next(10) - r.Next(10))
                    g.DrawString("Test Play   Yuta Kai", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 960)
                    g.DrawString("Test Play   Yuta Kai", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -960 And ch_StaffRoll1_1_Py <= -800 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 1120 + r.Next(10) - r.Next(10))
                    g.DrawString("Hp  FENNEFEN GAME WORLD", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1120)
                    g.DrawString("Hp  FENNEFEN GAME WORLD", Mojisize, b, p)
                End If

                ' At Py = -1000 only this test passes, and the line is drawn near y 280, while the
                ' lines just above and below sit still at y 120 and y 440.
                If ch_StaffRoll1_1_Py >= -1120 And ch_StaffRoll1_1_Py <= -960 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 1280 + r.Next(10) - r.Next(10))
                    g.DrawString("Hp  FENNEFEN STG COM", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1280)
                    g.DrawString("Hp  FENNEFEN STG COM", Mojisize, b, p)
                End If

                ' Py = -1200 makes this line shake at y 240, because it sits 1440 pixels below Py.
                If ch_StaffRoll1_1_Py >= -1280 And ch_StaffRoll1_1_Py <= -1120 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 1440 + r.Next(10) - r.Next(10))
                    g.DrawString("Hp  ONLINE NOVA BEAM RHYTHM", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1440)
                    g.DrawString("Hp  ONLINE NOVA BEAM RHYTHM", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -1440 And ch_StaffRoll1_1_Py <= -1280 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 1600 + r.Next(10) - r.Next(10))
                    g.DrawString("Blog  FENNEFEN BLOG", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1600)
                    g.DrawString("Blog  FENNEFEN BLOG", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -1600 And ch_StaffRoll1_1_Py <= -1440 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 1760 + r.Next(10) - r.Next(10))
                    g.DrawString("Ci-en  FENNEFEN", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1760)
                    g.DrawString("Ci-en  FENNEFEN", Mojisize, b, p)
                End If

                ' The last line sits 1920 pixels below Py, so it reaches the shake band only once
                ' Py has fallen to -1600. Whether that happens before frame 2200 depends on the
                ' start value set on frame 1199.
                If ch_StaffRoll1_1_Py >= -1760 And ch_StaffRoll1_1_Py <= -1600 Then
                    ' With the 800x600 start, Py reaches -1600 on frame 1775 and leaves this band
                    ' after frame 1815, well before 2200. On the last frame Py is -3300, so this
                    ' line is drawn at y -1380, above the top edge.
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 1920 + r.Next(10) - r.Next(10))
                    g.DrawString("(c)2025  FENNEFEN", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1920)
                    g.DrawString("(c)2025  FENNEFEN", Mojisize, b, p)
                End If
                ' Mojisize and b are declared inside this If, so they go out of scope here and the
                ' blocks for ships 2 and 3 create their own.
                Mojisize.Dispose()
                Mojisize_12.Dispose()
                b.Dispose()

            End If

            ' This block uses the same layout and timing as the ship 1 block; only the artwork and
            ' the colour differ. A change to the spacing or the bands must be made in all three
            ' blocks.
            If m_Jiki_No = 2 Then

                ' The artwork call is passed CanvasWork rather than g, and its image comes from
                ' the ship 2 picture box.
                Draw_Ptn_Kz_Str_J2_0(CanvasWork, PicStaffLineCg02.Image)

                Dim Mojisize As Font = New System.Drawing.Font("Geneva", 11, System.Drawing.FontStyle.Bold)
                Dim Mojisize_12 As Font = New System.Drawing.Font("Geneva", 12, System.Drawing.FontStyle.Bold)

                Dim b As System.Drawing.SolidBrush
                ' OrangeRed is the only visible difference in the text between this block and the
                ' ship 1 block.
                b = New System.Drawing.SolidBrush(System.Drawing.Color.OrangeRed)


                ' At Py = 200 only the title shakes, at about y 200, because the band of the next
                ' line stops at Py 160.
                If ch_StaffRoll1_1_Py >= 160 And ch_StaffRoll1_1_Py <= 320 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + r.Next(10) - r.Next(10))
                    g.DrawString("STAFF ROLL", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py)
                    g.DrawString("STAFF ROLL", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= 0 And ch_StaffRoll1_1_Py <= 160 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 160 + r.Next(10) - r.Next(10))
                    g.DrawString("Programing   H. Nakano", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 160)
                    g.DrawString("Programing   H. Nakano", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -160 And ch_StaffRoll1_1_Py <= 0 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 320 + r.Next(10) - r.Next(10))
                    g.DrawString("CG   Hiroshi Nakano", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 320)
                    g.DrawString("CG   Hiroshi Nakano", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -320 And ch_StaffRoll1_1_Py <= -160 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 480 + r.Next(10) - r.Next(10))
                    g.DrawString("BGM  Kenji Oda", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 480)
                    g.DrawString("BGM  Kenji Oda", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -480 And ch_StaffRoll1_1_Py <= -320 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 640 + r.Next(10) - r.Next(10))
                    g.DrawString("Produce  Jun Mori", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 640)
                    g.DrawString("Produce  Jun Mori", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -640 And ch_StaffRoll1_1_Py <= -480 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 800 + r.Next(10) - r.Next(10))
                    g.DrawString("Text  Saki", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 800)
                    g.DrawString("Text  Saki", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -800 And ch_StaffRoll1_1_Py <= -640 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 960 + r.Next(10) - r.Next(10))
                    g.DrawString("Test Play   Yuta Kai", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 960)
                    g.DrawString("Test Play   Yuta Kai", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -960 And ch_StaffRoll1_1_Py <= -800 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 1120 + r.Next(10) - r.Next(10))
                    g.DrawString("Hp  FENNEFEN GAME WORLD", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1120)
                    g.DrawString("Hp  FENNEFEN GAME WORLD", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -1120 And ch_StaffRoll1_1_Py <= -960 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 1280 + r.Next(10) - r.Next(10))
                    g.DrawString("Hp  FENNEFEN STG COM", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1280)
                    g.DrawString("Hp  FENNEFEN STG COM", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -1280 And ch_StaffRoll1_1_Py <= -1120 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 1440 + r.Next(10) - r.Next(10))
                    g.DrawString("Hp  ONLINE NOVA BEAM RHYTHM", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1440)
                    g.DrawString("Hp  ONLINE NOVA BEAM RHYTHM", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -1440 And ch_StaffRoll1_1_Py <= -1280 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 1600 + r.Next(10) - r.Next(10))
                    g.DrawString("Blog  FENNEFEN BLOG", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1600)
                    g.DrawString("Blog  FENNEFEN BLOG", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -1600 And ch_StaffRoll1_1_Py <= -1440 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 1760 + r.Next(10) - r.Next(10))
                    g.DrawString("Ci-en  FENNEFEN", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1760)
                    g.DrawString("Ci-en  FENNEFEN", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -1760 And ch_StaffRoll1_1_Py <= -1600 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 1920 + r.Next(10) - r.Next(10))
                    g.DrawString("(c)2025  FENNEFEN", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1920)
                    g.DrawString("(c)2025  FENNEFEN", Mojisize, b, p)
                End If
                ' These three are freed before the ship 3 test runs, so at most one set of fonts
                ' and brush exists at any time.
                Mojisize.Dispose()
                Mojisize_12.Dispose()
                b.Dispose()

            End If

            ' This is the third copy of the same layout. Keep its offsets and bands in step with
            ' the other two.
            If m_Jiki_No = 3 Then

                ' The ship 3 artwork is drawn first here as well, so the cyan text covers it.
                Draw_Ptn_Kz_Str_J3_0(CanvasWork, PicStaffLineCg03.Image)

                Dim Mojisize As Font = New System.Drawing.Font("Geneva", 11, System.Drawing.FontStyle.Bold)
                Dim Mojisize_12 As Font = New System.Drawing.Font("Geneva", 12, System.Drawing.FontStyle.Bold)

                Dim b As System.Drawing.SolidBrush
                ' Cyan is the text colour for ship 3. The rest of the block repeats the offsets 0
                ' to 1920 in steps of 160.
                b = New System.Drawing.SolidBrush(System.Drawing.Color.Cyan)


                If ch_StaffRoll1_1_Py >= 160 And ch_StaffRoll1_1_Py <= 320 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + r.Next(10) - r.Next(10))
                    g.DrawString("STAFF ROLL", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py)
                    g.DrawString("STAFF ROLL", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= 0 And ch_StaffRoll1_1_Py <= 160 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 160 + r.Next(10) - r.Next(10))
                    g.DrawString("Programing   H. Nakano", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 160)
                    g.DrawString("Programing   H. Nakano", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -160 And ch_StaffRoll1_1_Py <= 0 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 320 + r.Next(10) - r.Next(10))
                    g.DrawString("CG   Hiroshi Nakano", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 320)
                    g.DrawString("CG   Hiroshi Nakano", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -320 And ch_StaffRoll1_1_Py <= -160 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 480 + r.Next(10) - r.Next(10))
                    g.DrawString("BGM  Kenji Oda", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 480)
                    g.DrawString("BGM  Kenji Oda", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -480 And ch_StaffRoll1_1_Py <= -320 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 640 + r.Next(10) - r.Next(10))
                    g.DrawString("Produce  Jun Mori", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 640)
                    g.DrawString("Produce  Jun Mori", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -640 And ch_StaffRoll1_1_Py <= -480 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 800 + r.Next(10) - r.Next(10))
                    g.DrawString("Text  Saki", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 800)
                    g.DrawString("Text  Saki", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -800 And ch_StaffRoll1_1_Py <= -640 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 960 + r.Next(10) - r.Next(10))
                    g.DrawString("Test Play   Yuta Kai", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 960)
                    g.DrawString("Test Play   Yuta Kai", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -960 And ch_StaffRoll1_1_Py <= -800 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 1120 + r.Next(10) - r.Next(10))
                    g.DrawString("Hp  FENNEFEN GAME WORLD", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1120)
                    g.DrawString("Hp  FENNEFEN GAME WORLD", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -1120 And ch_StaffRoll1_1_Py <= -960 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 1280 + r.Next(10) - r.Next(10))
                    g.DrawString("Hp  FENNEFEN STG COM", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1280)
                    g.DrawString("Hp  FENNEFEN STG COM", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -1280 And ch_StaffRoll1_1_Py <= -1120 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 1440 + r.Next(10) - r.Next(10))
                    g.DrawString("Hp  ONLINE NOVA BEAM RHYTHM", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1440)
                    g.DrawString("Hp  ONLINE NOVA BEAM RHYTHM", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -1440 And ch_StaffRoll1_1_Py <= -1280 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 1600 + r.Next(10) - r.Next(10))
                    g.DrawString("Blog  FENNEFEN BLOG", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1600)
                    g.DrawString("Blog  FENNEFEN BLOG", Mojisize, b, p)
                End If

                If ch_StaffRoll1_1_Py >= -1600 And ch_StaffRoll1_1_Py <= -1440 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 1760 + r.Next(10) - r.Next(10))
                    g.DrawString("Ci-en  FENNEFEN", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1760)
                    g.DrawString("Ci-en  FENNEFEN", Mojisize, b, p)
                End If

                ' Py -1760 is the lowest band of the thirteen lines. Below it every line is drawn
                ' without shaking until frame 2200 ends the roll.
                If ch_StaffRoll1_1_Py >= -1760 And ch_StaffRoll1_1_Py <= -1600 Then
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px + r.Next(10) - r.Next(10), ch_StaffRoll1_1_Py + 1920 + r.Next(10) - r.Next(10))
                    g.DrawString("(c)2025  FENNEFEN", Mojisize, b, p)
                Else
                    Dim p As Point = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1920)
                    g.DrawString("(c)2025  FENNEFEN", Mojisize, b, p)
                End If
                Mojisize.Dispose()
                Mojisize_12.Dispose()
                b.Dispose()

            End If

            ' Every line takes its x from Px, so a nonzero step here would slide the whole roll
            ' sideways, and the shake offsets would still centre on the new Px.
            ch_StaffRoll1_1_Px += 0
            ' At 4 pixels per frame a line crosses the 160 pixel shake band in about 40 frames. Px
            ' is left as it is, so the roll moves straight up.
            ch_StaffRoll1_1_Py += -4
            ' Only the Graphics is freed here. CanvasWork keeps everything drawn this frame and
            ' goes back to the caller with its size unchanged.
            g.Dispose()

        End If


    End Sub

End Class
