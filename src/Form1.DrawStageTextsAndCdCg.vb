' Draws timed captions, a screen frame and paired CG images onto a Bitmap passed in by the caller.
' Each call draws only what the current m_GameTime selects, and no method here changes that
' counter, so the animation moves only as the caller advances it between calls. The caption
' methods first check m_Back_No, then test frame windows. A 240x80 card grows out of the screen
' centre, holds, spins one full turn, holds again and shrinks back; DrawLayerImage1_1_1 has no
' spin. DrawCdCgFrame1_1_1 grows a frame image to fill the screen, holds it and shrinks it.
' DisplayCdCg1_1_1 runs two images through a 200-frame slot offset by Suu200, and because blocks
' run in source order, later draws cover earlier ones.
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its Image is the frame art that DrawCdCgFrame1_1_1 scales onto the canvas; only the Image
    ''' property is read in this code.
    ''' </summary>
    Friend WithEvents PicCdCg_Lf_0_0 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Runs only while m_Back_No is 1 to 4. The windows 5510-5549, 5550-5599, 5600-5659, 5660-5699
    ''' and 5700-5739 touch but do not overlap, so at most one block draws per call, and nothing is
    ''' drawn outside 5510-5739.
    ''' </summary>
    Public Sub DrawNextStage1_1_1(ByVal CanvasWork As Bitmap)
        If 1 <= m_Back_No And m_Back_No <= 4 Then
            If 5510 <= m_GameTime And m_GameTime <= 5549 Then '明朝体を表示
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                ' With d = m_GameTime - 5510 the box is 6d by 2d, keeping the 3:1 shape of the
                ' 240x80 source, and its corner sits 3d left and d above the screen centre, so the
                ' card grows about that centre: d = 0 gives an empty box and d = 39 gives 234x78,
                ' one step short of the full size the next window draws.
                g.DrawImage(PicNextStage1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2 + 120 - 3 * (m_GameTime - 5510), (m_Screen_Height - 80) / 2 + 40 - (m_GameTime - 5510)), New Size(6 * (m_GameTime - 5510), 2 * (m_GameTime - 5510))), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            ' Holds the card at full size for 50 frames between the zoom and the spin.
            If 5550 <= m_GameTime And m_GameTime <= 5599 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                ' "/" is floating-point division. The implicit conversion to Integer rounds halves
                ' to even, so an odd m_Screen_Width - 240 lands on an even x.
                g.DrawImage(PicNextStage1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2, (m_Screen_Height - 80) / 2), New Size(240, 80)), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If 5600 <= m_GameTime And m_GameTime <= 5659 Then
                Dim mt As New Matrix()
                ' The angle is 6 degrees per frame, so d = 0..59 covers 0 to 354 degrees, one full
                ' turn, and the next window picks up at the unrotated pose. Positive angles turn
                ' clockwise on screen because GDI+ y grows downward.
                mt.RotateAt(6 * (m_GameTime - 5600), New Point(CInt(m_Screen_Width / 2), CInt(m_Screen_Height / 2)))
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                ' The transform applies to everything this Graphics draws, so the unchanged card
                ' rectangle comes out rotated about the screen centre. This Graphics is created
                ' and disposed inside the block, so the rotation does not carry into the other
                ' blocks.
                g.Transform = mt
                g.DrawImage(PicNextStage1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2, (m_Screen_Height - 80) / 2), New Size(240, 80)), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
                mt.Dispose()
            End If
            ' Holds for 40 more frames after the spin, before the shrink.
            If 5660 <= m_GameTime And m_GameTime <= 5699 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(PicNextStage1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2, (m_Screen_Height - 80) / 2), New Size(240, 80)), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If 5700 <= m_GameTime And m_GameTime <= 5739 Then '明朝体を表示
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                ' This mirrors the zoom. With d = m_GameTime - 5700 the corner moves 3d right and
                ' d down while the size drops by 6d and 2d, so d = 39 leaves a 6x2 card at offset
                ' 117,39 from its resting corner, still centred where it was.
                g.DrawImage(PicNextStage1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2 + 3 * (m_GameTime - 5700), (m_Screen_Height - 80) / 2 + (m_GameTime - 5700)), New Size(240 - 6 * (m_GameTime - 5700), 80 - 2 * (m_GameTime - 5700))), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same five phases as DrawNextStage1_1_1, but for m_Back_No = 5 and starting at 210: zoom 210,
    ''' hold 250, spin 300, hold 360, shrink 400-439.
    ''' </summary>
    Public Sub DrawFinalStage1_1_1(ByVal CanvasWork As Bitmap)
        If m_Back_No = 5 Then
            If 210 <= m_GameTime And m_GameTime <= 249 Then '明朝体を表示
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(PicFinalStage1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2 + 120 - 3 * (m_GameTime - 210), (m_Screen_Height - 80) / 2 + 40 - (m_GameTime - 210)), New Size(6 * (m_GameTime - 210), 2 * (m_GameTime - 210))), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If 250 <= m_GameTime And m_GameTime <= 299 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(PicFinalStage1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2, (m_Screen_Height - 80) / 2), New Size(240, 80)), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If 300 <= m_GameTime And m_GameTime <= 359 Then
                Dim mt As New Matrix()
                mt.RotateAt(6 * (m_GameTime - 300), New Point(CInt(m_Screen_Width / 2), CInt(m_Screen_Height / 2)))
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.Transform = mt
                g.DrawImage(PicFinalStage1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2, (m_Screen_Height - 80) / 2), New Size(240, 80)), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
                mt.Dispose()
            End If
            If 360 <= m_GameTime And m_GameTime <= 399 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(PicFinalStage1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2, (m_Screen_Height - 80) / 2), New Size(240, 80)), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If 400 <= m_GameTime And m_GameTime <= 439 Then '明朝体を表示
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(PicFinalStage1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2 + 3 * (m_GameTime - 400), (m_Screen_Height - 80) / 2 + (m_GameTime - 400)), New Size(240 - 6 * (m_GameTime - 400), 80 - 2 * (m_GameTime - 400))), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same phases for m_Back_No = 5 over 3010-3239. Together with DrawFinalStage1_1_1 (210-439)
    ''' and DrawAllClear1_1_1 (5510-5739) on the same background, the three cards use windows that
    ''' never overlap.
    ''' </summary>
    Public Sub DrawFinalWarning1_1_1(ByVal CanvasWork As Bitmap)
        If m_Back_No = 5 Then
            If 3010 <= m_GameTime And m_GameTime <= 3049 Then '明朝体を表示
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(PicFinalWarning1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2 + 120 - 3 * (m_GameTime - 3010), (m_Screen_Height - 80) / 2 + 40 - (m_GameTime - 3010)), New Size(6 * (m_GameTime - 3010), 2 * (m_GameTime - 3010))), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If 3050 <= m_GameTime And m_GameTime <= 3099 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(PicFinalWarning1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2, (m_Screen_Height - 80) / 2), New Size(240, 80)), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If 3100 <= m_GameTime And m_GameTime <= 3159 Then
                Dim mt As New Matrix()
                mt.RotateAt(6 * (m_GameTime - 3100), New Point(CInt(m_Screen_Width / 2), CInt(m_Screen_Height / 2)))
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.Transform = mt
                g.DrawImage(PicFinalWarning1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2, (m_Screen_Height - 80) / 2), New Size(240, 80)), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
                mt.Dispose()
            End If
            If 3160 <= m_GameTime And m_GameTime <= 3199 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(PicFinalWarning1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2, (m_Screen_Height - 80) / 2), New Size(240, 80)), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If 3200 <= m_GameTime And m_GameTime <= 3239 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(PicFinalWarning1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2 + 3 * (m_GameTime - 3200), (m_Screen_Height - 80) / 2 + (m_GameTime - 3200)), New Size(240 - 6 * (m_GameTime - 3200), 80 - 2 * (m_GameTime - 3200))), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same timing as DrawNextStage1_1_1 (5510-5739), but it needs m_Back_No = 5 instead of 1-4, so
    ''' the two never draw on the same call.
    ''' </summary>
    Public Sub DrawAllClear1_1_1(ByVal CanvasWork As Bitmap)
        If m_Back_No = 5 Then
            If 5510 <= m_GameTime And m_GameTime <= 5549 Then '明朝体を表示
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(PicAllClear1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2 + 120 - 3 * (m_GameTime - 5510), (m_Screen_Height - 80) / 2 + 40 - (m_GameTime - 5510)), New Size(6 * (m_GameTime - 5510), 2 * (m_GameTime - 5510))), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If 5550 <= m_GameTime And m_GameTime <= 5599 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(PicAllClear1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2, (m_Screen_Height - 80) / 2), New Size(240, 80)), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If 5600 <= m_GameTime And m_GameTime <= 5659 Then
                Dim mt As New Matrix()
                mt.RotateAt(6 * (m_GameTime - 5600), New Point(CInt(m_Screen_Width / 2), CInt(m_Screen_Height / 2)))
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.Transform = mt
                g.DrawImage(PicAllClear1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2, (m_Screen_Height - 80) / 2), New Size(240, 80)), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
                mt.Dispose()
            End If
            If 5660 <= m_GameTime And m_GameTime <= 5699 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(PicAllClear1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2, (m_Screen_Height - 80) / 2), New Size(240, 80)), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If 5700 <= m_GameTime And m_GameTime <= 5739 Then '明朝体を表示
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(PicAllClear1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2 + 3 * (m_GameTime - 5700), (m_Screen_Height - 80) / 2 + (m_GameTime - 5700)), New Size(240 - 6 * (m_GameTime - 5700), 80 - 2 * (m_GameTime - 5700))), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same timing as DrawFinalStage1_1_1 (210-439), drawn only when m_Back_No is 6.
    ''' </summary>
    Public Sub DrawText_EndCg1_1_1(ByVal CanvasWork As Bitmap)
        If m_Back_No = 6 Then
            If 210 <= m_GameTime And m_GameTime <= 249 Then '明朝体を表示
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(PicEndCg1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2 + 120 - 3 * (m_GameTime - 210), (m_Screen_Height - 80) / 2 + 40 - (m_GameTime - 210)), New Size(6 * (m_GameTime - 210), 2 * (m_GameTime - 210))), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If 250 <= m_GameTime And m_GameTime <= 299 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(PicEndCg1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2, (m_Screen_Height - 80) / 2), New Size(240, 80)), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If 300 <= m_GameTime And m_GameTime <= 359 Then
                Dim mt As New Matrix()
                mt.RotateAt(6 * (m_GameTime - 300), New Point(CInt(m_Screen_Width / 2), CInt(m_Screen_Height / 2)))
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.Transform = mt
                g.DrawImage(PicEndCg1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2, (m_Screen_Height - 80) / 2), New Size(240, 80)), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
                mt.Dispose()
            End If
            If 360 <= m_GameTime And m_GameTime <= 399 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(PicEndCg1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2, (m_Screen_Height - 80) / 2), New Size(240, 80)), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If 400 <= m_GameTime And m_GameTime <= 439 Then '明朝体を表示
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(PicEndCg1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2 + 3 * (m_GameTime - 400), (m_Screen_Height - 80) / 2 + (m_GameTime - 400)), New Size(240 - 6 * (m_GameTime - 400), 80 - 2 * (m_GameTime - 400))), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Three phases only, for m_Back_No = 7: zoom 461-500, hold 501-570 (70 frames) and shrink
    ''' 571-610, with no spin.
    ''' </summary>
    Public Sub DrawLayerImage1_1_1(ByVal CanvasWork As Bitmap)
        If m_Back_No = 7 Then
            ' Here d = m_GameTime - 461 runs 0..39, so the zoom peaks at 234x78 before the hold
            ' takes over.
            If 461 <= m_GameTime And m_GameTime <= 500 Then '明朝体を表示
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                ' The zoom is centred on the fixed point 400,300, while the hold and shrink centre
                ' on m_Screen_Width/2, m_Screen_Height/2.
                g.DrawImage(PicLayerImage1_1.Image, New Rectangle(New Point(400 - 3 * (m_GameTime - 461), 300 - (m_GameTime - 461)), New Size(6 * (m_GameTime - 461), 2 * (m_GameTime - 461))), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If 501 <= m_GameTime And m_GameTime <= 570 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(PicLayerImage1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2, (m_Screen_Height - 80) / 2), New Size(240, 80)), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If 571 <= m_GameTime And m_GameTime <= 610 Then '明朝体を表示
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(PicLayerImage1_1.Image, New Rectangle(New Point((m_Screen_Width - 240) / 2 + 3 * (m_GameTime - 571), (m_Screen_Height - 80) / 2 + (m_GameTime - 571)), New Size(240 - 6 * (m_GameTime - 571), 80 - 2 * (m_GameTime - 571))), New Rectangle(New Point(0, 0), New Size(240, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Draws only while m_CdCg_Lf_On is 1. The frame grows in a 4:3 box over frames 1-40, is
    ''' stretched to fill the screen for 41-6400, and shrinks over 6401-6440.
    ''' </summary>
    Public Sub DrawCdCgFrame1_1_1(ByVal CanvasWork As Bitmap)
        If m_CdCg_Lf_On = 1 Then 'CGにフレームを追加する
            If 1 <= m_GameTime And m_GameTime <= 40 Then '開始画像（フレーム）
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                ' With d = m_GameTime - 1 the box is 20d by 15d, with its corner 10d and 7.5d back
                ' from 400,300. CInt is needed because 7.5d is a Double, and it rounds halves to
                ' even, so d = 39 gives 780x585 at 10,8.
                g.DrawImage(PicCdCg_Lf_0_0.Image, 400 - 10 * (m_GameTime - 1), CInt(300 - 7.5 * (m_GameTime - 1)), 20 * (m_GameTime - 1), 15 * (m_GameTime - 1))
                g.Dispose()
            End If
            If 41 <= m_GameTime And m_GameTime <= 6400 Then '開始画像（フレーム）
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                ' Stretched to m_Screen_Width by m_Screen_Height, whatever the image's own size.
                g.DrawImage(PicCdCg_Lf_0_0.Image, 0, 0, m_Screen_Width, m_Screen_Height)
                g.Dispose()
            End If
            If 6401 <= m_GameTime And m_GameTime <= 6440 Then '終了画像（フレーム）
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                ' With d = m_GameTime - 6401 the corner moves in by 10d and 7.5d while 20d and 15d
                ' come off the size, so the centre stays at the screen centre, apart from
                ' rounding, rather than at the fixed 400,300 the zoom-in uses. On an 800x600
                ' screen, d = 39 leaves 20x15 at 390,292, since CInt(292.5) rounds to even.
                g.DrawImage(PicCdCg_Lf_0_0.Image, 10 * (m_GameTime - 6401), CInt(7.5 * (m_GameTime - 6401)), m_Screen_Width - 20 * (m_GameTime - 6401), m_Screen_Height - 15 * (m_GameTime - 6401))
                g.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Suu200 shifts a slot of relative frames 1-200, so stepping it by 200 gives back-to-back
    ''' slots. M_St picks the direction ImageCg1 slides out. The ImageCg2 blocks come before the
    ''' ImageCg1 blocks, so when both draw on the same call, ImageCg1 is on top.
    ''' </summary>
    Public Sub DisplayCdCg1_1_1(ByVal CanvasWork As Bitmap, ByVal ImageCg1 As Image, ByVal ImageCg2 As Image, ByVal Suu200 As Integer, ByVal M_St As Integer) 'Suu200は、0、200…と増えていく数字
        ' In relative frames 37-164 ImageCg2 is held as a 400x400 square at 200,100, centred on
        ' 400,300. It sits under ImageCg1 until ImageCg1 slides away, which is what reveals it.
        If 37 + Suu200 <= m_GameTime And m_GameTime <= 164 + Suu200 Then 'CGを出す処理
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawImage(ImageCg2, 200, 100, 400, 400)
            g.Dispose()
        End If
        ' Relative frame 164 falls in both this window and the hold above, but at d = 0 this draw
        ' is the same as the held image, so the overlap does not show.
        If 164 + Suu200 <= m_GameTime And m_GameTime <= 200 + Suu200 Then 'CGが消える処理
            Dim mt As New Matrix()
            ' At -10 degrees per frame the image turns counter-clockwise on screen; d runs 0..36
            ' and ends at -360.
            mt.RotateAt(-10 * (m_GameTime - (164 + Suu200)), New Point(400, 300))
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.Transform = mt
            ' The corner moves in by 5.5d while the side shrinks by 11d, which keeps the centre at
            ' 400,300. For example, d = 10 gives 290x290 at 255,155, and d = 36 leaves a 4x4
            ' square.
            g.DrawImage(ImageCg2, CInt(200 + 5.5 * (m_GameTime - (164 + Suu200))), CInt(100 + 5.5 * (m_GameTime - (164 + Suu200))), 400 - 11 * (m_GameTime - (164 + Suu200)), 400 - 11 * (m_GameTime - (164 + Suu200)))
            g.Dispose()
            mt.Dispose()
        End If
        ' In relative frames 1-36 ImageCg1 spins clockwise at 10 degrees per frame while growing
        ' about 400,300, with side 11d. For example, d = 10 draws 110x110 at 345,245 turned 100
        ' degrees, and d = 35 reaches side 385 at 350 degrees, one step short of the 400x400 hold.
        If 1 + Suu200 <= m_GameTime And m_GameTime <= 36 + Suu200 Then 'CGを出す処理
            Dim mt As New Matrix()
            mt.RotateAt(10 * (m_GameTime - (1 + Suu200)), New Point(400, 300))
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.Transform = mt
            g.DrawImage(ImageCg1, CInt(400 - 5.5 * (m_GameTime - (1 + Suu200))), CInt(300 - 5.5 * (m_GameTime - (1 + Suu200))), 11 * (m_GameTime - (1 + Suu200)), 11 * (m_GameTime - (1 + Suu200)))
            g.Dispose()
            mt.Dispose()
        End If
        ' In relative frames 37-50 ImageCg1 is held in the same square, covering ImageCg2.
        If 37 + Suu200 <= m_GameTime And m_GameTime <= 50 + Suu200 Then 'CGを出す処理
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawImage(ImageCg1, 200, 100, 400, 400)
            g.Dispose()
        End If
        ' In relative frames 51-70 ImageCg1 slides 30 px per frame, so by d = 19 it is 570 px from
        ' its resting spot. M_St 0, 1, 2 and 3 move it left, up, right and down. Any other M_St
        ' draws nothing here, so only ImageCg2 shows from frame 51.
        If 51 + Suu200 <= m_GameTime And m_GameTime <= 70 + Suu200 Then 'CGが消える処理
            If M_St = 0 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(ImageCg1, 200 - 30 * (m_GameTime - (51 + Suu200)), 100, 400, 400)
                g.Dispose()
            End If
            If M_St = 1 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(ImageCg1, 200, 100 - 30 * (m_GameTime - (51 + Suu200)), 400, 400)
                g.Dispose()
            End If
            If M_St = 2 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(ImageCg1, 200 + 30 * (m_GameTime - (51 + Suu200)), 100, 400, 400)
                g.Dispose()
            End If
            If M_St = 3 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(ImageCg1, 200, 100 + 30 * (m_GameTime - (51 + Suu200)), 400, 400)
                g.Dispose()
            End If
        End If
    End Sub
End Class
