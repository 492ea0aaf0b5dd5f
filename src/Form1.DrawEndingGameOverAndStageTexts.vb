' Draws the timed captions and sequences onto a work bitmap: the stage-start, stage-number,
' warning and clear captions, the game-over animation, and the ending slideshow with its scrolling
' text and closing card. Each routine reads a shared counter, m_GameTime or ch_GameOver_Scnt, and
' picks a phase from fixed frame windows, so one call draws only the frame for the current count.
' Most captions zoom in from the centre, hold, sometimes spin, hold again and zoom out. m_Back_No
' gates most routines: 6 selects the ending path and 1 to 5 the stage captions. DrawEndCg1_1_1
' drives DisplayEndCg1_1_1 and Draw_Text_2dCg1_1_1 with an offset, so each image runs on its own
' local timeline of 1 to 200.
Imports System.Drawing.Drawing2D


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws ImageCg as a 240x80 card centred on (400,300) over a local timeline m_GameTime -
    ''' Suu200 = 1 to 200. Outside that range it draws nothing except the optional black fill.
    ''' </summary>
    Sub Draw_Text_2dCg1_1_1(ByVal CanvasWork As Bitmap, ByVal ImageCg As Image, ByVal Suu200 As Integer) '中央，大，回転ズームイン・ズームアウト

        ' With m_Back_No 6 the whole canvas is cleared first, so on the ending path the card
        ' appears on black instead of over what was drawn before it in the frame.
        If m_Back_No = 6 Then
            '背景を黒塗り
            With Graphics.FromImage(CanvasWork)
                .FillRectangle(Brushes.Black, 0, 0, m_Screen_Width, m_Screen_Height)
                .Dispose()
            End With
        End If

        If m_GameTime >= 1 + Suu200 And m_GameTime <= 36 + Suu200 Then '1～36:UP
            Dim my_matrix As New System.Drawing.Drawing2D.Matrix
            ' k = m_GameTime - 1 - Suu200 runs from 0 to 35. This turns the card from 0 to 350
            ' degrees about (400,300) while it grows by 6.6x2.2 per frame. Its corner moves
            ' up-left by half that, so the centre stays fixed. At k = 35 the size is CInt(231) x
            ' CInt(77), just short of the 240x80 still card.
            my_matrix.RotateAt(10 * (m_GameTime - 1 - Suu200), New Point(400, 300)) '10度ずつ:Up
            With Graphics.FromImage(CanvasWork)
                ' The transform goes on a fresh Graphics that is disposed straight after, so the
                ' rotation cannot affect any later draw on the canvas.
                .Transform = my_matrix '回転を行うためのMatrixを設定する
                .DrawImage(ImageCg, CInt(400 - 3.3 * (m_GameTime - 1 - Suu200)), CInt(300 - 1.1 * (m_GameTime - 1 - Suu200)), CInt(6.6 * (m_GameTime - 1 - Suu200)), CInt(2.2 * (m_GameTime - 1 - Suu200)))
                .Dispose()
            End With
            my_matrix.Dispose()
        End If

        If m_GameTime >= 37 + Suu200 And m_GameTime <= 163 + Suu200 Then '37～163:静止
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            ' A corner at (280,260) with a 240x80 size puts the centre at (400,300), the same
            ' pivot the rotating phases use.
            g.DrawImage(ImageCg, 280, 260, 240, 80)
            g.Dispose()
        End If

        If m_GameTime >= 164 + Suu200 And m_GameTime <= 200 + Suu200 Then '164～200:DOWN
            Dim my_matrix As New System.Drawing.Drawing2D.Matrix
            ' j = m_GameTime - 164 - Suu200 runs from 0 to 36 and turns the card the opposite way
            ' while it shrinks about the same centre. At j = 36 the size is 240 - 237.6 by 80 -
            ' 79.2, which CInt makes 2x1.
            my_matrix.RotateAt(-10 * (m_GameTime - 164 - Suu200), New Point(400, 300)) '-10度ずつ:DOWN
            With Graphics.FromImage(CanvasWork)
                .Transform = my_matrix '回転を行うためのMatrixを設定する
                .DrawImage(ImageCg, CInt(280 + 3.3 * (m_GameTime - 164 - Suu200)), CInt(260 + 1.1 * (m_GameTime - 164 - Suu200)), CInt(240 - 6.6 * (m_GameTime - 164 - Suu200)), CInt(80 - 2.2 * (m_GameTime - 164 - Suu200)))
                .Dispose()
            End With
            my_matrix.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Plays one full-screen ending picture over the local frames m_GameTime - Suu200 = 1 to 200: a
    ''' spin-zoom in, a hold, then a spin-zoom out, always on black.
    ''' </summary>
    Sub DisplayEndCg1_1_1(ByVal CanvasWork As Bitmap, ByVal ImageCg As Image, ByVal Suu200 As Integer) '全画面CGを回転ズームイン・ズームアウト
        ' g handles the black fill and the still phase. The rotating phases open their own
        ' Graphics, so g never carries a transform.
        Dim g As Graphics = Graphics.FromImage(CanvasWork)

        ' The fill covers the whole canvas on every call, so anything drawn earlier in the frame
        ' is lost. DrawEndCg1_1_1 relies on this order and draws its overlays after this call.
        g.FillRectangle(Brushes.Black, 0, 0, m_Screen_Width, m_Screen_Height)

        If m_GameTime >= 1 + Suu200 And m_GameTime <= 36 + Suu200 Then '1～36:UP
            Dim my_matrix As New System.Drawing.Drawing2D.Matrix
            ' k from 0 to 35 grows the picture by 22.2x16.6 per frame about (400,300) in 10-degree
            ' turns. At k = 35 it is CInt(777) x CInt(581) placed at CInt(11.5), CInt(9.5). VB
            ' rounds half to even, so the corner is (12,10).
            my_matrix.RotateAt(10 * (m_GameTime - 1 - Suu200), New Point(400, 300)) '10度ずつ:Up
            With Graphics.FromImage(CanvasWork)
                .Transform = my_matrix '回転を行うためのMatrixを設定する
                .DrawImage(ImageCg, CInt(400 - 11.1 * (m_GameTime - 1 - Suu200)), CInt(300 - 8.3 * (m_GameTime - 1 - Suu200)), CInt(22.2 * (m_GameTime - 1 - Suu200)), CInt(16.6 * (m_GameTime - 1 - Suu200)))
                .Dispose()
            End With
            my_matrix.Dispose()
        End If
        If m_GameTime >= 37 + Suu200 And m_GameTime <= 163 + Suu200 Then '37～163:静止
            ' The still phase fills m_Screen_Width x m_Screen_Height, so it lines up with the 800x600 zoom-in phase only
            ' when the canvas is that size.
            g.DrawImage(ImageCg, 0, 0, m_Screen_Width, m_Screen_Height)
        End If

        If m_GameTime >= 164 + Suu200 And m_GameTime <= 200 + Suu200 Then '164～200:DOWN
            Dim my_matrix As New System.Drawing.Drawing2D.Matrix
            ' j from 0 to 36 starts from the full canvas at (0,0) and shrinks it by 22.2x16.6 per
            ' frame, moving the corner in by half that. On an 800x600 canvas, j = 36 leaves
            ' CInt(0.8) x CInt(2.4), which is 1x2.
            my_matrix.RotateAt(-10 * (m_GameTime - 164 - Suu200), New Point(400, 300)) '-10度ずつ:DOWN
            With Graphics.FromImage(CanvasWork)
                .Transform = my_matrix '回転を行うためのMatrixを設定する
                .DrawImage(ImageCg, CInt(11.1 * (m_GameTime - 164 - Suu200)), CInt(8.3 * (m_GameTime - 164 - Suu200)), CInt(m_Screen_Width - 22.2 * (m_GameTime - 164 - Suu200)), CInt(m_Screen_Height - 16.6 * (m_GameTime - 164 - Suu200)))
                .Dispose()
            End With
            my_matrix.Dispose()
        End If
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Runs the whole ending while m_Back_No is 6. It shows 26 pictures in 200-frame windows from
    ''' 201 to 5400, adds text overlays, then shows the closing card.
    ''' </summary>
    Sub DrawEndCg1_1_1(ByVal CanvasWork As Bitmap)

        If m_Back_No = 6 Then
            ' g is used only for the PicEndText overlays; the picture routines open their own
            ' Graphics.
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            If m_GameTime >= 201 And m_GameTime <= 400 Then
                ' Each window passes its start minus 1 as the offset, so the picture sees local
                ' frames 1 to 200. For example, m_GameTime 450 falls in the second window, gives
                ' local frame 50, and draws PicEndCg02 in its still phase.
                DisplayEndCg1_1_1(CanvasWork, PicEndCg01.Image, 200)
            End If
            If m_GameTime >= 401 And m_GameTime <= 600 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg02.Image, 400)
            End If
            If m_GameTime >= 601 And m_GameTime <= 800 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg03.Image, 600)
            End If
            If m_GameTime >= 801 And m_GameTime <= 1000 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg04.Image, 800)
            End If
            If m_GameTime >= 1001 And m_GameTime <= 1200 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg05.Image, 1000)
            End If
            If m_GameTime >= 1201 And m_GameTime <= 1400 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg06.Image, 1200)
            End If
            If m_GameTime >= 1401 And m_GameTime <= 1600 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg07.Image, 1400)
            End If
            If m_GameTime >= 1601 And m_GameTime <= 1800 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg08.Image, 1600)
            End If
            If m_GameTime >= 1801 And m_GameTime <= 2000 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg09.Image, 1800)
            End If
            If m_GameTime >= 2001 And m_GameTime <= 2200 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg10.Image, 2000)
            End If
            If m_GameTime >= 2201 And m_GameTime <= 2400 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg11.Image, 2200)
            End If
            If m_GameTime >= 2401 And m_GameTime <= 2600 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg12.Image, 2400)
            End If
            If m_GameTime >= 2601 And m_GameTime <= 2800 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg13.Image, 2600)
            End If
            If m_GameTime >= 2801 And m_GameTime <= 3000 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg14.Image, 2800)
            End If
            If m_GameTime >= 3001 And m_GameTime <= 3200 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg15.Image, 3000)
            End If
            If m_GameTime >= 3201 And m_GameTime <= 3400 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg16.Image, 3200)
            End If
            If m_GameTime >= 3401 And m_GameTime <= 3600 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg17.Image, 3400)
            End If
            If m_GameTime >= 3601 And m_GameTime <= 3800 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg18.Image, 3600)
            End If
            If m_GameTime >= 3801 And m_GameTime <= 4000 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg19.Image, 3800)
            End If
            If m_GameTime >= 4001 And m_GameTime <= 4200 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg20.Image, 4000)
            End If
            If m_GameTime >= 4201 And m_GameTime <= 4400 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg21.Image, 4200)
            End If
            If m_GameTime >= 4401 And m_GameTime <= 4600 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg22.Image, 4400)
            End If
            If m_GameTime >= 4601 And m_GameTime <= 4800 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg23.Image, 4600)
            End If
            If m_GameTime >= 4801 And m_GameTime <= 5000 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg24.Image, 4800)
            End If
            If m_GameTime >= 5001 And m_GameTime <= 5200 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg25.Image, 5000)
            End If
            If m_GameTime >= 5201 And m_GameTime <= 5400 Then
                DisplayEndCg1_1_1(CanvasWork, PicEndCg26.Image, 5200)
            End If

            ' This call follows the picture so that its output is not wiped by the black fill in
            ' DisplayEndCg1_1_1.
            DrawText_EndCg1_1_1(CanvasWork)

            ' Frames 401 to 500 slide the top-left 400x600 of PicEndText00 up into the right half:
            ' y = 600 - 6 * (m_GameTime - 401) goes from 600 to 6. Frames 501 to 600 then hold it
            ' at y = 0.
            If m_GameTime >= 401 And m_GameTime <= 500 Then '401～500
                g.DrawImage( _
                PicEndText00.Image, _
                New Rectangle(New Point(400, 600 - (m_GameTime - 401) * 6), New Size(400, 600)), _
                New Rectangle(New Point(0, 0), New Size(400, 600)), _
                GraphicsUnit.Pixel)
            End If

            If m_GameTime >= 501 And m_GameTime <= 600 Then '501～600
                g.DrawImage( _
                PicEndText00.Image, _
                New Rectangle(New Point(400, 0), New Size(400, 600)), _
                New Rectangle(New Point(0, 0), New Size(400, 600)), _
                GraphicsUnit.Pixel)
            End If
            ' Frames 601 to 700 move it left by 8 per frame with a horizontal shake of -19 to 19
            ' pixels from r.Next(20) - r.Next(20). At 700 the base x is 400 - 792 = -392, so it is
            ' mostly past the left edge.
            If m_GameTime >= 601 And m_GameTime <= 700 Then '601～700
                Dim r As New System.Random
                g.DrawImage( _
                PicEndText00.Image, _
                New Rectangle(New Point(400 - (m_GameTime - 601) * 8 + r.Next(20) - r.Next(20), 0), New Size(400, 600)), _
                New Rectangle(New Point(0, 0), New Size(400, 600)), _
                GraphicsUnit.Pixel)
            End If

            '-------------------
            If m_GameTime >= 401 And m_GameTime <= 500 Then '401～500
                ' PicEndText01 uses the same rectangles and timing and is drawn after
                ' PicEndText00, so its opaque pixels lie on top.
                g.DrawImage( _
                PicEndText01.Image, _
                New Rectangle(New Point(400, 600 - (m_GameTime - 401) * 6), New Size(400, 600)), _
                New Rectangle(New Point(0, 0), New Size(400, 600)), _
                GraphicsUnit.Pixel)
            End If
            If m_GameTime >= 501 And m_GameTime <= 600 Then '501～600
                g.DrawImage( _
                PicEndText01.Image, _
                New Rectangle(New Point(400, 0), New Size(400, 600)), _
                New Rectangle(New Point(0, 0), New Size(400, 600)), _
                GraphicsUnit.Pixel)
            End If
            If m_GameTime >= 601 And m_GameTime <= 700 Then '601～700
                Dim r As New System.Random
                g.DrawImage( _
                PicEndText01.Image, _
                New Rectangle(New Point(400 - (m_GameTime - 601) * 8 + r.Next(20) - r.Next(20), 0), New Size(400, 600)), _
                New Rectangle(New Point(0, 0), New Size(400, 600)), _
                GraphicsUnit.Pixel)
            End If

            ' Frames 5401 to 5600 show PicTheEnd1_1 through Draw_Text_2dCg1_1_1 with offset 5400.
            ' Because m_Back_No is 6 here, that call blacks out the canvas first, covering
            ' everything drawn earlier in this frame.
            If m_GameTime >= 5401 And m_GameTime <= 5600 Then
                Draw_Text_2dCg1_1_1(CanvasWork, PicTheEnd1_1.Image, 5400)
            End If
            g.Dispose()
        End If
    End Sub

    'ゲームオーバーの描画処理
    Public Sub DisplayGameOverCG_Ptn1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        ' Counter 41 to 80 grows the 400x200 portrait about the canvas centre. (m_Screen_Width - 400) / 2 +
        ' 200 equals m_Screen_Width / 2, so half the width is taken off.
        If ch_GameOver_Scnt >= 41 And ch_GameOver_Scnt <= 80 Then 'ズームアップ
            ' k = ch_GameOver_Scnt - 41 runs from 0 to 39, so the portrait grows from 0x0 to
            ' 390x195. The fractional y step of 2.5 * k is rounded by CInt.
            With Graphics.FromImage(CanvasWork)
                .DrawImage(Img, New Rectangle(New Point(CInt((m_Screen_Width - 400) / 2 + 200 - 5 * (ch_GameOver_Scnt - 41)), CInt((m_Screen_Height - 200) / 2 + 100 - 2.5 * (ch_GameOver_Scnt - 41))), New Size(10 * (ch_GameOver_Scnt - 41), 5 * (ch_GameOver_Scnt - 41))), New Rectangle(New Point(0, 0), New Size(400, 200)), GraphicsUnit.Pixel)
                .Dispose()
            End With
        End If
        ' Counts 81 to 140 hold the full 400x200 portrait centred on the canvas.
        If ch_GameOver_Scnt >= 81 And ch_GameOver_Scnt <= 140 Then '顔描画
            With Graphics.FromImage(CanvasWork)
                .DrawImage(Img, New Rectangle(New Point(CInt((m_Screen_Width - 400) / 2), CInt((m_Screen_Height - 200) / 2)), New Size(400, 200)), New Rectangle(New Point(0, 0), New Size(400, 200)), GraphicsUnit.Pixel)
                .Dispose()
            End With
        End If
        ' Counts 141 to 180 shrink the portrait about the same centre, moving the corner by 5x2.5
        ' per step. At 180 it is 10x5.
        If ch_GameOver_Scnt >= 141 And ch_GameOver_Scnt <= 180 Then 'ズームダウン
            With Graphics.FromImage(CanvasWork)
                .DrawImage(Img, New Rectangle(New Point(CInt((m_Screen_Width - 400) / 2 + 5 * (ch_GameOver_Scnt - 141)), CInt((m_Screen_Height - 200) / 2 + 2.5 * (ch_GameOver_Scnt - 141))), New Size(400 - 10 * (ch_GameOver_Scnt - 141), 200 - 5 * (ch_GameOver_Scnt - 141))), New Rectangle(New Point(0, 0), New Size(400, 200)), GraphicsUnit.Pixel)
                .Dispose()
            End With
        End If
        ' The first count past 180 ends the sequence. Resetting the counter and setting
        ' ch_Jiki1_1_Active back to 1 stops DisplayGameOver1_1_1 from advancing, and m_Jiki_Suu is
        ' set to 5.
        If ch_GameOver_Scnt >= 181 Then
            ch_GameOver_Scnt = 0
            ch_Jiki1_1_Active = 1
            m_Jiki_Suu = 5
        End If
    End Sub

    ''' <summary>
    ''' While ch_Jiki1_1_Active is 2 or more, each call advances the game-over counter by one.
    ''' Counts 1 to 40 show a shaking GAME OVER text, and the portrait phases are handed to
    ''' DisplayGameOverCG_Ptn1_1_1.
    ''' </summary>
    Public Sub DisplayGameOver1_1_1(ByVal CanvasWork As Bitmap)
        If ch_Jiki1_1_Active >= 2 Then
            ' The increment comes before the checks, so the first active call sees count 1. The
            ' counter is reset only inside DisplayGameOverCG_Ptn1_1_1, which runs only for
            ' m_Jiki_No 1 to 3.
            ch_GameOver_Scnt += 1
            If ch_GameOver_Scnt >= 1 And ch_GameOver_Scnt <= 40 Then '0.6sのアニメーション
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                Dim r As New System.Random
                Dim myFont As New Font("Geneva", 32, FontStyle.Bold)
                Dim myBrush As New SolidBrush(Color.Yellow)
                ' Each axis gets r.Next(10) - r.Next(10), a shake of -9 to 9 pixels around
                ' (256,284) that changes on every call.
                Dim myPos As New Point(256 + r.Next(10) - r.Next(10), 284 + r.Next(10) - r.Next(10))
                g.DrawString("GAME OVER", myFont, myBrush, myPos)
                g.Dispose()
                myFont.Dispose()
                myBrush.Dispose()
            End If
            ' The portrait routine is called on every active count, including 1 to 40, where none
            ' of its ranges match and it draws nothing.
            If m_Jiki_No = 1 Then
                DisplayGameOverCG_Ptn1_1_1(CanvasWork, PicGameOver1_1_1.Image)
            End If
            If m_Jiki_No = 2 Then
                DisplayGameOverCG_Ptn1_1_1(CanvasWork, PicGameOver2_1_1.Image)
            End If
            If m_Jiki_No = 3 Then
                DisplayGameOverCG_Ptn1_1_1(CanvasWork, PicGameOver3_1_1.Image)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the stage caption for m_Back_No 1 to 5 between m_GameTime 461 and 610: it zooms in,
    ''' holds, then zooms out.
    ''' </summary>
    Sub DrawStageNo1_1_1(ByVal CanvasWork As Bitmap)
        If m_Back_No >= 1 And m_Back_No <= 5 Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            ' k = m_GameTime - 461 runs from 0 to 39, growing the band by 6x2 per step from
            ' nothing to 234x78 with its centre held.
            If m_GameTime >= 461 And m_GameTime <= 500 Then
                ' The source row is 80 * (m_Back_No - 1), one 240x80 band per stage, so stage 5
                ' reads rows 320 to 400. The zoom is centred on (400,300), not on m_Screen_Width/m_Screen_Height.
                g.DrawImage(
                        PicStageNo1_1.Image,
                        New Rectangle(New Point(400 - (m_GameTime - 461) * 3, 300 - (m_GameTime - 461) * 1), New Size((m_GameTime - 461) * 6, (m_GameTime - 461) * 2)),
                        New Rectangle(New Point(0, 80 * (m_Back_No - 1)), New Size(240, 80)),
                        GraphicsUnit.Pixel)
            End If
            ' Frames 501 to 570 hold the full 240x80 band, centred using the canvas size.
            If m_GameTime >= 501 And m_GameTime <= 570 Then
                g.DrawImage(
                        PicStageNo1_1.Image,
                        New Rectangle(New Point(CInt((m_Screen_Width - 240) / 2), CInt((m_Screen_Height - 80) / 2)), New Size(240, 80)),
                        New Rectangle(New Point(0, 80 * (m_Back_No - 1)), New Size(240, 80)),
                        GraphicsUnit.Pixel)
            End If
            ' Frames 571 to 610 shrink the band by 6x2 per step and move its corner 3x1 to keep it
            ' centred. At 610 it is 6x2.
            If m_GameTime >= 571 And m_GameTime <= 610 Then
                g.DrawImage(
                        PicStageNo1_1.Image,
                        New Rectangle(New Point(CInt((m_Screen_Width - 240) / 2 + (m_GameTime - 571) * 3), CInt((m_Screen_Height - 80) / 2 + (m_GameTime - 571) * 1)), New Size(240 - (m_GameTime - 571) * 6, 80 - (m_GameTime - 571) * 2)),
                        New Rectangle(New Point(0, 80 * (m_Back_No - 1)), New Size(240, 80)),
                        GraphicsUnit.Pixel)
            End If
            g.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Plays the start caption for m_Back_No 1 to 4 from m_GameTime 210 to 439: zoom in, hold, one
    ''' full spin, hold, zoom out.
    ''' </summary>
    Sub DrawGameStart1_1_1(ByVal CanvasWork As Bitmap)
        If m_Back_No >= 1 And m_Back_No <= 4 Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            If m_GameTime >= 210 And m_GameTime <= 249 Then
                ' (m_Screen_Width - 240) / 2 + 120 is the canvas centre x. Subtracting 3 * k from
                ' it, with a rectangle 6k wide, keeps the growing caption centred. It reaches
                ' 234x78 at k = 39.
                g.DrawImage(
                        PicGameStart1_1.Image,
                        New Rectangle(New Point(CInt((m_Screen_Width - 240) / 2 + 120 - (m_GameTime - 210) * 3), CInt((m_Screen_Height - 80) / 2 + 40 - (m_GameTime - 210) * 1)), New Size((m_GameTime - 210) * 6, (m_GameTime - 210) * 2)),
                        New Rectangle(New Point(0, 0), New Size(240, 80)),
                        GraphicsUnit.Pixel)
            End If
            If m_GameTime >= 250 And m_GameTime <= 299 Then
                g.DrawImage(
                        PicGameStart1_1.Image,
                        New Rectangle(New Point(CInt((m_Screen_Width - 240) / 2), CInt((m_Screen_Height - 80) / 2)), New Size(240, 80)),
                        New Rectangle(New Point(0, 0), New Size(240, 80)),
                        GraphicsUnit.Pixel)
            End If
            If m_GameTime >= 300 And m_GameTime <= 359 Then
                Dim my_matrix As New System.Drawing.Drawing2D.Matrix
                ' At 6 degrees per frame over 60 frames, the caption turns from 0 to 354 degrees
                ' about the canvas centre. The upright hold from 360 onward completes the full
                ' turn.
                my_matrix.RotateAt(6 * (m_GameTime - 300), New Point(CInt(m_Screen_Width / 2), CInt(m_Screen_Height / 2))) '6度ずつ:Up
                With Graphics.FromImage(CanvasWork)
                    ' The rotation lives on a second Graphics, and g keeps no transform, so the
                    ' hold and shrink phases draw upright.
                    .Transform = my_matrix '回転を行うためのMatrixを設定する
                    .DrawImage(PicGameStart1_1.Image,
                            New Rectangle(New Point(CInt((m_Screen_Width - 240) / 2), CInt((m_Screen_Height - 80) / 2)), New Size(240, 80)),
                            New Rectangle(New Point(0, 0), New Size(240, 80)),
                            GraphicsUnit.Pixel)
                    .Dispose()
                End With
                my_matrix.Dispose()
            End If
            If m_GameTime >= 360 And m_GameTime <= 399 Then
                g.DrawImage(
                        PicGameStart1_1.Image,
                        New Rectangle(New Point(CInt((m_Screen_Width - 240) / 2), CInt((m_Screen_Height - 80) / 2)), New Size(240, 80)),
                        New Rectangle(New Point(0, 0), New Size(240, 80)),
                        GraphicsUnit.Pixel)
            End If
            If m_GameTime >= 400 And m_GameTime <= 439 Then
                ' The caption shrinks by 6x2 per frame while its corner moves 3x1, ending at 6x2
                ' on frame 439.
                g.DrawImage(
                        PicGameStart1_1.Image,
                        New Rectangle(New Point(CInt((m_Screen_Width - 240) / 2 + (m_GameTime - 400) * 3), CInt((m_Screen_Height - 80) / 2 + (m_GameTime - 400) * 1)), New Size(240 - (m_GameTime - 400) * 6, 80 - (m_GameTime - 400) * 2)),
                        New Rectangle(New Point(0, 0), New Size(240, 80)),
                        GraphicsUnit.Pixel)
            End If
            g.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Runs the same five-phase caption as DrawGameStart1_1_1 but with PicWarning1_1, shifted to
    ''' m_GameTime 3010 to 3239 and also limited to m_Back_No 1 to 4.
    ''' </summary>
    Sub DrawWarning1_1_1(ByVal CanvasWork As Bitmap)
        If m_Back_No >= 1 And m_Back_No <= 4 Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            If m_GameTime >= 3010 And m_GameTime <= 3049 Then
                g.DrawImage(
                        PicWarning1_1.Image,
                        New Rectangle(New Point(CInt((m_Screen_Width - 240) / 2 + 120 - (m_GameTime - 3010) * 3), CInt((m_Screen_Height - 80) / 2 + 40 - (m_GameTime - 3010) * 1)), New Size((m_GameTime - 3010) * 6, (m_GameTime - 3010) * 2)),
                        New Rectangle(New Point(0, 0), New Size(240, 80)),
                        GraphicsUnit.Pixel)
            End If
            If m_GameTime >= 3050 And m_GameTime <= 3099 Then
                g.DrawImage(
                        PicWarning1_1.Image,
                        New Rectangle(New Point(CInt((m_Screen_Width - 240) / 2), CInt((m_Screen_Height - 80) / 2)), New Size(240, 80)),
                        New Rectangle(New Point(0, 0), New Size(240, 80)),
                        GraphicsUnit.Pixel)
            End If
            If m_GameTime >= 3100 And m_GameTime <= 3159 Then
                Dim my_matrix As New System.Drawing.Drawing2D.Matrix
                ' The spin from 3100 to 3159 turns 6 degrees per frame about the canvas centre,
                ' reaching 354 degrees before the upright hold.
                my_matrix.RotateAt(6 * (m_GameTime - 3100), New Point(CInt(m_Screen_Width / 2), CInt(m_Screen_Height / 2))) '6度ずつ:Up
                With Graphics.FromImage(CanvasWork)
                    .Transform = my_matrix '回転を行うためのMatrixを設定する
                    .DrawImage(
                    PicWarning1_1.Image,
                    New Rectangle(New Point(CInt((m_Screen_Width - 240) / 2), CInt((m_Screen_Height - 80) / 2)), New Size(240, 80)),
                    New Rectangle(New Point(0, 0), New Size(240, 80)),
                    GraphicsUnit.Pixel)
                    .Dispose()
                End With
                my_matrix.Dispose()
            End If
            If m_GameTime >= 3160 And m_GameTime <= 3199 Then
                g.DrawImage(
                        PicWarning1_1.Image,
                        New Rectangle(New Point(CInt((m_Screen_Width - 240) / 2), CInt((m_Screen_Height - 80) / 2)), New Size(240, 80)),
                        New Rectangle(New Point(0, 0), New Size(240, 80)),
                        GraphicsUnit.Pixel)
            End If
            '消去
            If m_GameTime >= 3200 And m_GameTime <= 3239 Then
                ' Frames 3200 to 3239 end at 6x2 pixels, and after that nothing is drawn.
                g.DrawImage(
                        PicWarning1_1.Image,
                        New Rectangle(New Point(CInt((m_Screen_Width - 240) / 2 + (m_GameTime - 3200) * 3), CInt((m_Screen_Height - 80) / 2 + (m_GameTime - 3200) * 1)), New Size(240 - (m_GameTime - 3200) * 6, 80 - (m_GameTime - 3200) * 2)),
                        New Rectangle(New Point(0, 0), New Size(240, 80)),
                        GraphicsUnit.Pixel)
            End If
            g.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Runs the same caption sequence with PicGameClear1_1 over m_GameTime 5010 to 5239, but unlike
    ''' the start and warning captions it also runs for m_Back_No 5.
    ''' </summary>
    Sub DrawGameClear1_1_1(ByVal CanvasWork As Bitmap)
        If m_Back_No >= 1 And m_Back_No <= 5 Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            If m_GameTime >= 5010 And m_GameTime <= 5049 Then
                g.DrawImage(
                        PicGameClear1_1.Image,
                        New Rectangle(New Point(CInt((m_Screen_Width - 240) / 2 + 120 - (m_GameTime - 5010) * 3), CInt((m_Screen_Height - 80) / 2 + 40 - (m_GameTime - 5010) * 1)), New Size((m_GameTime - 5010) * 6, (m_GameTime - 5010) * 2)),
                        New Rectangle(New Point(0, 0), New Size(240, 80)),
                        GraphicsUnit.Pixel)
            End If
            If m_GameTime >= 5050 And m_GameTime <= 5099 Then
                g.DrawImage(
                        PicGameClear1_1.Image,
                        New Rectangle(New Point(CInt((m_Screen_Width - 240) / 2), CInt((m_Screen_Height - 80) / 2)), New Size(240, 80)),
                        New Rectangle(New Point(0, 0), New Size(240, 80)),
                        GraphicsUnit.Pixel)
            End If
            If m_GameTime >= 5100 And m_GameTime <= 5159 Then
                Dim my_matrix As New System.Drawing.Drawing2D.Matrix
                ' A separate Graphics carries the rotation, as in the other spinning captions, so
                ' g stays untransformed.
                my_matrix.RotateAt(6 * (m_GameTime - 5100), New Point(CInt(m_Screen_Width / 2), CInt(m_Screen_Height / 2))) '6度ずつ:Up
                With Graphics.FromImage(CanvasWork)
                    .Transform = my_matrix '回転を行うためのMatrixを設定する
                    .DrawImage(
                    PicGameClear1_1.Image,
                    New Rectangle(New Point(CInt((m_Screen_Width - 240) / 2), CInt((m_Screen_Height - 80) / 2)), New Size(240, 80)),
                    New Rectangle(New Point(0, 0), New Size(240, 80)),
                    GraphicsUnit.Pixel)
                    .Dispose()
                End With
                my_matrix.Dispose()
            End If
            If m_GameTime >= 5160 And m_GameTime <= 5199 Then
                g.DrawImage(
                        PicGameClear1_1.Image,
                        New Rectangle(New Point(CInt((m_Screen_Width - 240) / 2), CInt((m_Screen_Height - 80) / 2)), New Size(240, 80)),
                        New Rectangle(New Point(0, 0), New Size(240, 80)),
                        GraphicsUnit.Pixel)
            End If
            If m_GameTime >= 5200 And m_GameTime <= 5239 Then
                ' The last phase shrinks the caption by 6x2 per frame about the canvas centre,
                ' ending at 6x2 on frame 5239.
                g.DrawImage(
                        PicGameClear1_1.Image,
                        New Rectangle(New Point(CInt((m_Screen_Width - 240) / 2 + (m_GameTime - 5200) * 3), CInt((m_Screen_Height - 80) / 2 + (m_GameTime - 5200) * 1)), New Size(240 - (m_GameTime - 5200) * 6, 80 - (m_GameTime - 5200) * 2)),
                        New Rectangle(New Point(0, 0), New Size(240, 80)),
                        GraphicsUnit.Pixel)
            End If
            g.Dispose()
        End If
    End Sub

End Class
