' Draws the game's on-screen overlays onto a shared canvas bitmap and handles the Exit menu item
' and the stage-selection menu items. The drawing methods open Graphics objects on the canvas as
' they need them and dispose them, so whatever is drawn later paints over what was drawn earlier.
' Shared form fields decide what appears: m_Back_No picks the stage (1 to 5 for the HUD, 8 for the
' ending slideshow), m_GameTime picks the moment, and m_Jiki_No picks the player's color and
' sprite cell. The HUD stays hidden until m_GameTime passes 200, and the single-stage menu
' handlers start the clock at exactly 200 after calling InitData1_1.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Plays the ending as a timeline of 200-tick windows on m_GameTime. Ticks 1 to 200 show an
    ''' opening text, 201 to 6200 show 30 image pairs, and 6201 to 6600 show two closing texts. The
    ''' windows do not overlap, so each call draws at most one timed item. At any other time only
    ''' the black fill and the frame are drawn.
    ''' </summary>
    Public Sub DrawText_CdCg01(CanvasWork As Bitmap)

        ' The ending slideshow is drawn only for m_Back_No 8. The whole m_Screen_Width by m_Screen_Height canvas is
        ' cleared to black on each call, so nothing from earlier layers shows through.
        If m_Back_No = 8 Then
            ' This Graphics is used only for the black fill. The frame and the timed items are
            ' drawn by the called methods on the same canvas.
            Dim g As Graphics = Graphics.FromImage(CanvasWork)

            g.FillRectangle(Brushes.Black, 0, 0, m_Screen_Width, m_Screen_Height)

            ' The frame is drawn before the timed content, so the text and image pairs lie on top
            ' of it.
            DrawCdCgFrame1_1_1(CanvasWork)

            ' The last argument is the tick just before the window opens, 0 here. The slide
            ' windows and the closing texts pass their own start tick in the same way.
            If m_GameTime >= 1 And m_GameTime <= 200 Then Draw_Text_2dCg1_1_1(CanvasWork, PicText_CdCg_1_1.Image, 0)

            ' Each slide window passes two images, its start tick and a fourth value that cycles
            ' 0, 1, 2, 3 across four consecutive windows. For example, at m_GameTime 450 only the
            ' 401 to 600 window matches, so images 02 and 01 are drawn with 400 and 1. Within each
            ' run of four images the pairs are (first, fourth) and then (third, second), e.g.
            ' 00/03, then 02/01.
            If m_GameTime >= 201 And m_GameTime <= 400 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg00s.Image, PicCdCg03s.Image, 200, 0)
            End If
            If m_GameTime >= 401 And m_GameTime <= 600 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg02s.Image, PicCdCg01s.Image, 400, 1)
            End If
            If m_GameTime >= 601 And m_GameTime <= 800 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg04s.Image, PicCdCg07s.Image, 600, 2)
            End If
            If m_GameTime >= 801 And m_GameTime <= 1000 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg06s.Image, PicCdCg05s.Image, 800, 3)
            End If
            If m_GameTime >= 1001 And m_GameTime <= 1200 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg08s.Image, PicCdCg11s.Image, 1000, 0)
            End If
            If m_GameTime >= 1201 And m_GameTime <= 1400 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg10s.Image, PicCdCg09s.Image, 1200, 1)
            End If
            If m_GameTime >= 1401 And m_GameTime <= 1600 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg12s.Image, PicCdCg15s.Image, 1400, 2)
            End If
            If m_GameTime >= 1601 And m_GameTime <= 1800 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg14s.Image, PicCdCg13s.Image, 1600, 3)
            End If
            If m_GameTime >= 1801 And m_GameTime <= 2000 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg16s.Image, PicCdCg19s.Image, 1800, 0)
            End If
            If m_GameTime >= 2001 And m_GameTime <= 2200 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg18s.Image, PicCdCg17s.Image, 2000, 1)
            End If
            If m_GameTime >= 2201 And m_GameTime <= 2400 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg20s.Image, PicCdCg23s.Image, 2200, 2)
            End If
            If m_GameTime >= 2401 And m_GameTime <= 2600 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg22s.Image, PicCdCg21s.Image, 2400, 3)
            End If
            If m_GameTime >= 2601 And m_GameTime <= 2800 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg24s.Image, PicCdCg27s.Image, 2600, 0)
            End If
            If m_GameTime >= 2801 And m_GameTime <= 3000 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg26s.Image, PicCdCg25s.Image, 2800, 1)
            End If
            If m_GameTime >= 3001 And m_GameTime <= 3200 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg28s.Image, PicCdCg31s.Image, 3000, 2)
            End If
            If m_GameTime >= 3201 And m_GameTime <= 3400 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg30s.Image, PicCdCg29s.Image, 3200, 3)
            End If
            If m_GameTime >= 3401 And m_GameTime <= 3600 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg32s.Image, PicCdCg35s.Image, 3400, 0)
            End If
            If m_GameTime >= 3601 And m_GameTime <= 3800 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg34s.Image, PicCdCg33s.Image, 3600, 1)
            End If
            If m_GameTime >= 3801 And m_GameTime <= 4000 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg36s.Image, PicCdCg39s.Image, 3800, 2)
            End If
            If m_GameTime >= 4001 And m_GameTime <= 4200 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg38s.Image, PicCdCg37s.Image, 4000, 3)
            End If
            If m_GameTime >= 4201 And m_GameTime <= 4400 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg40s.Image, PicCdCg43s.Image, 4200, 0)
            End If
            If m_GameTime >= 4401 And m_GameTime <= 4600 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg42s.Image, PicCdCg41s.Image, 4400, 1)
            End If
            If m_GameTime >= 4601 And m_GameTime <= 4800 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg44s.Image, PicCdCg47s.Image, 4600, 2)
            End If
            If m_GameTime >= 4801 And m_GameTime <= 5000 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg46s.Image, PicCdCg45s.Image, 4800, 3)
            End If
            If m_GameTime >= 5001 And m_GameTime <= 5200 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg48s.Image, PicCdCg51s.Image, 5000, 0)
            End If
            If m_GameTime >= 5201 And m_GameTime <= 5400 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg50s.Image, PicCdCg49s.Image, 5200, 1)
            End If
            If m_GameTime >= 5401 And m_GameTime <= 5600 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg52s.Image, PicCdCg55s.Image, 5400, 2)
            End If
            If m_GameTime >= 5601 And m_GameTime <= 5800 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg54s.Image, PicCdCg53s.Image, 5600, 3)
            End If
            If m_GameTime >= 5801 And m_GameTime <= 6000 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg56s.Image, PicCdCg59s.Image, 5800, 0)
            End If
            If m_GameTime >= 6001 And m_GameTime <= 6200 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg58s.Image, PicCdCg57s.Image, 6000, 1)
            End If

            ' After the last slide window ends at 6200, two texts follow, each for 200 ticks, with
            ' their start ticks 6200 and 6400.
            If m_GameTime >= 6201 And m_GameTime <= 6400 Then Draw_Text_2dCg1_1_1(CanvasWork, PicText_CGOA_1_1.Image, 6200)
            If m_GameTime >= 6401 And m_GameTime <= 6600 Then Draw_Text_2dCg1_1_1(CanvasWork, PicText_CGCA_1_1.Image, 6400)
            ' This window is empty, so from 6601 to 6800, as at any later tick, only the black
            ' fill and the frame are drawn.
            If m_GameTime >= 6601 And m_GameTime <= 6800 Then
            End If
            g.Dispose()

        End If 'If m_Back_No = 8 Then

    End Sub

    ''' <summary>
    ''' Draws one player's shot gauge at a vertical offset of m_Gage_Y. Img2 is a 10 by 32 needle
    ''' that turns with the shot counter, and Img1 is an 80 by 80 dial that turns with
    ''' ch_Jiki1_1_BonBon_Cnt. Img4 is a bar whose width follows the shot counter, and Img3 is a 100
    ''' by 26 frame.
    ''' </summary>
    Public Sub Draw_Ptn_JikiShotGage1_1_1(CanvasWork As Bitmap, Img1 As Image, Img2 As Image, Img3 As Image, Img4 As Image)
        Dim g As Graphics = Graphics.FromImage(CanvasWork)
        Dim TempMatrix As New System.Drawing.Drawing2D.Matrix

        '-- {Jiki1_1}の定義 --
        TempMatrix.RotateAt(12 * ch_Jiki1_1_Shot1_1_Py_St, New Point(43, 68 + m_Gage_Y))
        ' The rotation goes on a separate Graphics, so its transform never reaches g, and the bar
        ' and frame below are drawn unrotated.
        With Graphics.FromImage(CanvasWork)
            .Transform = TempMatrix
            .DrawImage(Img2, New Rectangle(New Point(38, 52 + m_Gage_Y), New Size(10, 32)), New Rectangle(New Point(0, 0), New Size(10, 32)), GraphicsUnit.Pixel)
            .Dispose()
        End With
        TempMatrix.Dispose()

        Dim TempMatrix2 As New System.Drawing.Drawing2D.Matrix
        ' The dial turns the other way, 3.6 degrees per count, so 100 counts give a full turn.
        ' CInt rounds the angle to whole degrees, e.g. a count of 7 gives -25.2, which becomes
        ' -25.
        TempMatrix2.RotateAt(CInt(-3.6 * ch_Jiki1_1_BonBon_Cnt), New Point(42, 70 + m_Gage_Y))
        With Graphics.FromImage(CanvasWork)
            .Transform = TempMatrix2
            ' The dial is drawn after the needle, so where the two overlap the dial covers the
            ' needle.
            .DrawImage(Img1, New Rectangle(New Point(2, 30 + m_Gage_Y), New Size(80, 80)), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
            .Dispose()
        End With
        TempMatrix2.Dispose()

        ' While the counter runs from 1 to 15, the bar grows by 6.6 pixels per step. A count of 1
        ' gives width 0 and a count of 15 gives CInt(92.4) = 92. The full 100 by 16 source is
        ' scaled into that width rather than cropped.
        If ch_Jiki1_1_Shot1_1_Py_St >= 1 And ch_Jiki1_1_Shot1_1_Py_St <= 15 Then
            g.DrawImage(Img4, New Rectangle(New Point(86, 65 + m_Gage_Y), New Size(CInt(6.6 * (ch_Jiki1_1_Shot1_1_Py_St - 1)), 16)), New Rectangle(New Point(0, 0), New Size(100, 16)), GraphicsUnit.Pixel)
        End If
        ' From 16 to 30 the bar shrinks again: a count of 16 gives 100 and a count of 30 gives
        ' CInt(7.6) = 8. A counter outside 1 to 30 draws no bar at all.
        If ch_Jiki1_1_Shot1_1_Py_St >= 16 And ch_Jiki1_1_Shot1_1_Py_St <= 30 Then
            g.DrawImage(Img4, New Rectangle(New Point(86, 65 + m_Gage_Y), New Size(CInt(100 - 6.6 * (ch_Jiki1_1_Shot1_1_Py_St - 16)), 16)), New Rectangle(New Point(0, 0), New Size(100, 16)), GraphicsUnit.Pixel)
        End If

        ' The frame is drawn last, so it covers the bar. The bar spans y 65 to 81 and the frame
        ' spans 54 to 80.
        g.DrawImage(Img3, New Rectangle(New Point(86, 54 + m_Gage_Y), New Size(100, 26)), New Rectangle(New Point(0, 0), New Size(100, 26)), GraphicsUnit.Pixel)
        g.Dispose()

    End Sub


    ''' <summary>
    ''' Draws the gauge only when m_Gage_On is 1, m_Back_No is a stage from 1 to 5 and m_GameTime
    ''' has passed 200. The value of m_Jiki_No then picks one of three sets of four gauge images.
    ''' </summary>
    Public Sub DrawJikiShotGage1_1_1(CanvasWork As Bitmap)

        If m_Gage_On = 1 Then

            If m_Back_No >= 1 And m_Back_No <= 5 Then

                If m_GameTime >= 201 Then

                    '---- Jikiがボス戦で最下端にいる時、プレイヤーのゲージは表示しない ----
                    If m_Gage_Y = 450 And ((ch_Jiki1_1_Px <= 200) And (ch_Jiki1_1_Py >= m_Screen_Height - 180)) Then

                    Else

                        ' This is reached unless the gauge is at its lowest position 450 while the
                        ' player is in the lower-left area (x up to 200, y at or below m_Screen_Height -
                        ' 180), so the gauge does not cover the player there. An m_Jiki_No outside
                        ' 1 to 3 draws nothing.
                        If m_Jiki_No = 1 Then Draw_Ptn_JikiShotGage1_1_1(CanvasWork, PicGage0_1.Image, PicGage0_2.Image, PicGage0_3.Image, PicGage0_4.Image)
                        If m_Jiki_No = 2 Then Draw_Ptn_JikiShotGage1_1_1(CanvasWork, PicGage1_1.Image, PicGage1_2.Image, PicGage1_3.Image, PicGage1_4.Image)
                        If m_Jiki_No = 3 Then Draw_Ptn_JikiShotGage1_1_1(CanvasWork, PicGage2_1.Image, PicGage2_2.Image, PicGage2_3.Image, PicGage2_4.Image)

                    End If

                Else
                End If

            Else
            End If

        Else
        End If

    End Sub


    ''' <summary>
    ''' Writes the life count as text in the player's color at (52, 24): yellow for 1, OrangeRed for
    ''' 2 and cyan for 3. Str puts a leading space before a non-negative number, so the count is
    ''' separated from the asterisk. Any other m_Jiki_No draws nothing.
    ''' </summary>
    Public Sub Draw_Ptn_JikiSuu1_1_1(CanvasWork As Bitmap)
        Dim g As Graphics = Graphics.FromImage(CanvasWork)

        If m_Jiki_No = 1 Then
            '--- ▲ ---
            Dim TextFont As New Font("Geneva", 6, FontStyle.Bold)
            Dim TextBrush As New SolidBrush(Color.Yellow)
            Dim TextPoint As New Point(52, 24)
            g.DrawString("JIKI SUU : ▲ * " & Str(m_Jiki_Suu), TextFont, TextBrush, TextPoint)
            TextFont.Dispose()
            TextBrush.Dispose()
        Else
        End If

        If m_Jiki_No = 2 Then
            '--- ▲ ---
            Dim TextFont As New Font("Geneva", 6, FontStyle.Bold)
            Dim TextBrush As New SolidBrush(Color.OrangeRed)
            Dim TextPoint As New Point(52, 24)
            g.DrawString("JIKI SUU : ▲ * " & Str(m_Jiki_Suu), TextFont, TextBrush, TextPoint)
            TextFont.Dispose()
            TextBrush.Dispose()
        Else
        End If

        If m_Jiki_No = 3 Then
            '--- ▲ ---
            Dim TextFont As New Font("Geneva", 6, FontStyle.Bold)
            Dim TextBrush As New SolidBrush(Color.Cyan)
            Dim TextPoint As New Point(52, 24)
            g.DrawString("JIKI SUU : ▲ * " & Str(m_Jiki_Suu), TextFont, TextBrush, TextPoint)
            TextFont.Dispose()
            TextBrush.Dispose()
        Else
        End If
        g.Dispose()

    End Sub


    ''' <summary>
    ''' Shows the remaining life count under the same gates as the gauge, with m_Jiki_Suu_Gage_On as
    ''' the switch. Counts from 7 to 200 are written as text. Counts from 1 to 6 are drawn as that
    ''' many icons after a text label. A count of 0 shows only the label. Negative counts and counts
    ''' above 200 draw nothing.
    ''' </summary>
    Public Sub DrawJikiSuu1_1_1(CanvasWork As Bitmap)

        If m_Jiki_Suu_Gage_On = 1 Then

            If m_Back_No >= 1 And m_Back_No <= 5 Then

                If m_GameTime >= 201 Then
                    ' This Graphics serves the icons and the label. Draw_Ptn_JikiSuu1_1_1 opens
                    ' its own Graphics on the same canvas.
                    Dim g As Graphics = Graphics.FromImage(CanvasWork)

                    ' This range does not overlap the icon and label checks below, which only
                    ' cover 0 to 6, so a count is never shown both as text and as icons.
                    If m_Jiki_Suu >= 7 And m_Jiki_Suu <= 200 Then
                        Draw_Ptn_JikiSuu1_1_1(CanvasWork)
                    End If

                    If m_Jiki_Suu = 6 Then
                        ' Icons are 16 by 16, placed every 20 pixels from x 100, so the sixth icon
                        ' lands at x 200. Each player's icon is cut from a horizontal strip at x =
                        ' 16 * (m_Jiki_No - 1), e.g. m_Jiki_No 3 reads from x 32.
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(100, 20), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(120, 20), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(140, 20), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(160, 20), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(180, 20), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(200, 20), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    End If

                    If m_Jiki_Suu = 5 Then
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(100, 20), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(120, 20), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(140, 20), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(160, 20), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(180, 20), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    End If

                    If m_Jiki_Suu = 4 Then
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(100, 20), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(120, 20), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(140, 20), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(160, 20), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    End If

                    If m_Jiki_Suu = 3 Then
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(100, 20), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(120, 20), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(140, 20), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    End If

                    If m_Jiki_Suu = 2 Then
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(100, 20), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(120, 20), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    End If

                    If m_Jiki_Suu = 1 Then
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(100, 20), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    End If

                    If m_Jiki_No = 1 Then
                        '--  JIKI SUU : ▲ ×× ----------------
                        Dim TextFont As New Font("Geneva", 6, FontStyle.Bold)
                        Dim TextBrush As New SolidBrush(Color.Yellow)
                        Dim TextPoint As New Point(52, 24)
                        ' Only the label is drawn here, at the same point as the numeric text, so
                        ' it sits to the left of the icons that begin at x 100.
                        If m_Jiki_Suu >= 0 And m_Jiki_Suu <= 6 Then _
                        g.DrawString("JIKI SUU : ", TextFont, TextBrush, TextPoint)
                        TextFont.Dispose()
                        TextBrush.Dispose()
                    Else
                    End If

                    If m_Jiki_No = 2 Then
                        '--  JIKI SUU : ▲ ×× ----------------
                        Dim TextFont As New Font("Geneva", 6, FontStyle.Bold)
                        Dim TextBrush As New SolidBrush(Color.OrangeRed)
                        Dim TextPoint As New Point(52, 24)
                        If m_Jiki_Suu >= 0 And m_Jiki_Suu <= 6 Then _
                        g.DrawString("JIKI SUU : ", TextFont, TextBrush, TextPoint)
                        TextFont.Dispose()
                        TextBrush.Dispose()
                    Else
                    End If

                    If m_Jiki_No = 3 Then
                        '--  JIKI SUU : ▲ ×× ----------------
                        Dim TextFont As New Font("Geneva", 6, FontStyle.Bold)
                        Dim TextBrush As New SolidBrush(Color.Cyan)
                        Dim TextPoint As New Point(52, 24)
                        If m_Jiki_Suu >= 0 And m_Jiki_Suu <= 6 Then _
                        g.DrawString("JIKI SUU : ", TextFont, TextBrush, TextPoint)
                        TextFont.Dispose()
                        TextBrush.Dispose()
                    Else
                    End If
                    g.Dispose()

                Else
                End If

            Else
            End If

        Else
        End If

    End Sub


    ''' <summary>
    ''' Draws the score line when m_Score_On is 1, under the same stage and time gates as the other
    ''' HUD parts. It shows a 48 by 28 emblem, then the score and high score in the player's color
    ''' on one row at y 13, above the life row at y 24.
    ''' </summary>
    Public Sub DrawScore1_1_1(CanvasWork As Bitmap)

        If m_Score_On = 1 Then

            If m_Back_No >= 1 And m_Back_No <= 5 Then

                If m_GameTime >= 201 Then
                    Dim g As Graphics = Graphics.FromImage(CanvasWork)

                    ' The emblem is cut from a strip at x = 48 * (m_Jiki_No - 1), e.g. player 2
                    ' reads the cell starting at x 48.
                    g.DrawImage(PicScoreLineCg123.Image, New Rectangle(New Point(2, 2), New Size(48, 28)), New Rectangle(New Point(48 * (m_Jiki_No - 1), 0), New Size(48, 28)), GraphicsUnit.Pixel)

                    If m_Jiki_No = 1 Then
                        Dim TextFont As New Font("Geneva", 6, FontStyle.Bold)
                        Dim ScoreBrush As New SolidBrush(Color.Yellow)
                        Dim ScorePoint As New Point(52, 13)
                        ' The prefix number matches m_Jiki_No, so the same m_Score is labeled 1P,
                        ' 2P or 3P according to which player is selected.
                        g.DrawString("1P SCORE : " & Str(m_Score), TextFont, ScoreBrush, ScorePoint)
                        Dim HiScoreBrush As New SolidBrush(Color.Yellow)
                        Dim HiScorePoint As New Point(185, 13)
                        g.DrawString("HISCORE : " & Str(m_HiScore), TextFont, HiScoreBrush, HiScorePoint)
                        TextFont.Dispose()
                        ScoreBrush.Dispose()
                        HiScoreBrush.Dispose()
                    Else
                    End If

                    If m_Jiki_No = 2 Then
                        Dim TextFont As New Font("Geneva", 6, FontStyle.Bold)
                        Dim ScoreBrush As New SolidBrush(Color.OrangeRed)
                        Dim ScorePoint As New Point(52, 13)
                        g.DrawString("2P SCORE : " & Str(m_Score), TextFont, ScoreBrush, ScorePoint)
                        Dim HiScoreBrush As New SolidBrush(Color.OrangeRed)
                        Dim HiScorePoint As New Point(185, 13)
                        g.DrawString("HISCORE : " & Str(m_HiScore), TextFont, HiScoreBrush, HiScorePoint)
                        TextFont.Dispose()
                        ScoreBrush.Dispose()
                        HiScoreBrush.Dispose()
                    Else
                    End If

                    If m_Jiki_No = 3 Then
                        Dim TextFont As New Font("Geneva", 6, FontStyle.Bold)
                        Dim ScoreBrush As New SolidBrush(Color.Cyan)
                        Dim ScorePoint As New Point(52, 13)
                        g.DrawString("3P SCORE : " & Str(m_Score), TextFont, ScoreBrush, ScorePoint)
                        Dim HiScoreBrush As New SolidBrush(Color.Cyan)
                        Dim HiScorePoint As New Point(185, 13)
                        g.DrawString("HISCORE : " & Str(m_HiScore), TextFont, HiScoreBrush, HiScorePoint)
                        TextFont.Dispose()
                        ScoreBrush.Dispose()
                        HiScoreBrush.Dispose()
                    Else
                    End If
                    g.Dispose()

                Else
                End If

            Else
            End If

        Else
        End If

    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click

        ' Close raises the form's FormClosing and FormClosed events, where closing can still be
        ' handled or cancelled.
        Me.Close()

    End Sub


    ''' <summary>
    ''' When the item is checked, the whole run is set up: m_Back_No 0 and m_GameTime -1200, which
    ''' is six 200-tick windows before zero. With m_Back_No 0, none of the HUD methods or the ending
    ''' slideshow draw anything.
    ''' </summary>
    Private Sub StageAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StageAllToolStripMenuItem.Click

        ' Unlike the single-stage handlers, this one sets the two fields before InitData1_1 rather
        ' than after it.
        If StageAllToolStripMenuItem.Checked = True Then
            m_Back_No = 0
            m_GameTime = -(200 * 6)

            InitData1_1()
        End If

        '--- 下記(1~)以外の場合でも、処理を実行する ---------
        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        Stage4ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False

        LayerImageToolStripMenuItem.Checked = False

        StageEiroToolStripMenuItem.Checked = False

        SpecialCdCgToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' When checked, the data is reset first and then stage 1 is set with the clock at 200. Because
    ''' the fields are assigned after InitData1_1, these values hold whatever that call writes. At
    ''' 200 the HUD is still hidden, and it appears once the time reaches 201.
    ''' </summary>
    Private Sub Stage1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Stage1ToolStripMenuItem.Click

        If Stage1ToolStripMenuItem.Checked = True Then
            InitData1_1()

            '--- STAGE1 ---
            m_Back_No = 1
            m_GameTime = 200
        End If

        '--- 下記(1~)以外の場合でも、処理を実行する ---------
        Stage2ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        Stage4ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False

        StageEiroToolStripMenuItem.Checked = False

        LayerImageToolStripMenuItem.Checked = False

        SpecialCdCgToolStripMenuItem.Checked = False

        StageAllToolStripMenuItem.Checked = False
    End Sub


    ''' <summary>
    ''' Works like the stage 1 handler but selects stage 2. InitData1_1 runs first, then the stage
    ''' is set with the clock at 200, and the other items are cleared whether or not this one is
    ''' checked.
    ''' </summary>
    Private Sub Stage2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Stage2ToolStripMenuItem.Click

        If Stage2ToolStripMenuItem.Checked = True Then
            InitData1_1()

            '--- STAGE2 ------
            m_Back_No = 2
            m_GameTime = 200
        End If

        '--- 下記(1~)以外の場合でも、処理を実行する ---------
        Stage1ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        Stage4ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False

        StageEiroToolStripMenuItem.Checked = False

        LayerImageToolStripMenuItem.Checked = False

        SpecialCdCgToolStripMenuItem.Checked = False

        StageAllToolStripMenuItem.Checked = False
    End Sub
End Class
