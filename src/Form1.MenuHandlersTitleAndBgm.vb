' Drives a frame-by-frame title, start and play-text sequence on a work bitmap, starts looping
' background music, and handles the option menus that set shared Form1 fields such as m_Back_No,
' m_GameTime, m_Jiki_Suu and the gauge and frame flags. The stage handlers reset data, choose
' m_Back_No and preset m_GameTime, and Play_Sound_Bgm_1_1_1 starts a track only when m_Back_No and
' m_GameTime match exact values. Each draw routine paints only while m_GameTime is inside its own
' windows, so the same routine can be called on every step. The later calls inside a routine paint
' on top of the earlier ones. DrawDisplay_UpDate then puts the finished bitmap in PicOnScreen1.
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts as one item of a radio-style group: when checked it selects shot 12 with
    ''' ch_Jiki1_1_Shot1_1_Py_Ft set to 1. It always clears items 1 to 11, even when the click left
    ''' this item unchecked; in that case no item shows a check, but the last shot values stay in
    ''' place.
    ''' </summary>
    Private Sub ShotNo12ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShotNo12ToolStripMenuItem.Click
        If ShotNo12ToolStripMenuItem.Checked = True Then
            ch_Jiki1_1_Shot1_1_Py_Ft = 1
            ch_Jiki1_1_Shot1_1_No = 12
        End If
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Checked gives a sizable window with a title bar and unchecked gives a borderless one. The
    ''' two separate If tests cover both states, so exactly one border style is applied per click.
    ''' </summary>
    Private Sub TitleBarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TitleBarToolStripMenuItem.Click
        If TitleBarToolStripMenuItem.Checked = True Then
            Me.FormBorderStyle = FormBorderStyle.Sizable
        End If
        If TitleBarToolStripMenuItem.Checked = False Then
            Me.FormBorderStyle = FormBorderStyle.None
        End If
    End Sub

    ''' <summary>
    ''' Restarts at background 6. InitData1_1 runs first, so the two assignments after it win over
    ''' anything it sets. m_GameTime starts at 200, one step before 201, which is the value
    ''' Play_Sound_Bgm_1_1_1 waits for before it starts bgm06. All other stage items are unchecked
    ''' so that only one stage shows as selected.
    ''' </summary>
    Private Sub StageEiroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StageEiroToolStripMenuItem.Click
        If StageEiroToolStripMenuItem.Checked = True Then
            InitData1_1()
            m_Back_No = 6
            m_GameTime = 200    '2023/01/26
        End If
        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        Stage4ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False
        LayerImageToolStripMenuItem.Checked = False
        SpecialCdCgToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Same pattern as the other stage items, with background 5. The stage BGM starts once
    ''' m_GameTime moves from 200 to 201.
    ''' </summary>
    Private Sub Stage5ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Stage5ToolStripMenuItem.Click
        If Stage5ToolStripMenuItem.Checked = True Then
            InitData1_1()
            m_Back_No = 5
            m_GameTime = 200    '2023/01/26
        End If
        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        Stage4ToolStripMenuItem.Checked = False
        StageEiroToolStripMenuItem.Checked = False
        LayerImageToolStripMenuItem.Checked = False
        SpecialCdCgToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Same stage-selection pattern, with background 7. Play_Sound_Bgm_1_1_1 starts bgm07 at
    ''' m_GameTime 201.
    ''' </summary>
    Private Sub LayerImageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LayerImageToolStripMenuItem.Click
        If LayerImageToolStripMenuItem.Checked = True Then
            InitData1_1()
            m_Back_No = 7
            m_GameTime = 200    '2023/01/26
        End If
        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        Stage4ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False
        StageEiroToolStripMenuItem.Checked = False
        SpecialCdCgToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Three phases, each counted from Suu200. Steps 1 to 36 spin the image in and grow it around
    ''' (400,300). Steps 37 to 263 hold it full screen. Steps 264 to 300 spin it back out and shrink
    ''' it. Callers shift the whole timeline by passing a different Suu200.
    ''' </summary>
    Sub DisplayPlayTextCg1_1_1(ByVal CanvasWork As Bitmap, ByVal ImageCg As Image, ByVal Suu200 As Integer)
        '2023/01/19
        If m_GameTime >= 1 + Suu200 And m_GameTime <= 36 + Suu200 Then
            Dim myGraphics As Graphics
            Dim myMatrix As New Matrix
            ' The angle grows 10 degrees per step, so the image makes one full turn of 360 degrees
            ' by step 36. The pivot stays fixed at (400,300), whatever the screen size.
            myMatrix.RotateAt(CSng(10 * (m_GameTime - (1 + Suu200))), New Point(400, 300))
            myGraphics = Graphics.FromImage(CanvasWork)
            myGraphics.Transform = myMatrix
            ' Example at Suu200 + 19, where d = 18: the angle is 180, x = CInt(400 - 199.8) = 200,
            ' y = CInt(300 - 149.4) = 151, and the size is 400 by 299. At d = 36 the rectangle
            ' reaches about 0, 1, 799 by 598.
            myGraphics.DrawImage(ImageCg,
                CInt(400 - 11.1 * (m_GameTime - (1 + Suu200))), CInt(300 - 8.3 * (m_GameTime - (1 + Suu200))),
                CInt(22.2 * (m_GameTime - (1 + Suu200))), CInt(16.6 * (m_GameTime - (1 + Suu200))))
            myGraphics.Dispose()
            myMatrix.Dispose()
        End If
        ' Between the spin-in and the spin-out the image is simply stretched over the whole
        ' m_Screen_Width by m_Screen_Height canvas.
        If m_GameTime >= 37 + Suu200 And m_GameTime <= 263 + Suu200 Then
            Dim myGraphics As Graphics
            myGraphics = Graphics.FromImage(CanvasWork)
            myGraphics.DrawImage(ImageCg, 0, 0, m_Screen_Width, m_Screen_Height)
            myGraphics.Dispose()
        End If
        ' The angle runs negative, so the image turns back the other way while it shrinks.
        If m_GameTime >= 264 + Suu200 And m_GameTime <= 300 + Suu200 Then
            Dim myGraphics As Graphics
            Dim myMatrix As New Matrix
            myMatrix.RotateAt(CSng(-10 * (m_GameTime - (264 + Suu200))), New Point(400, 300))
            myGraphics = Graphics.FromImage(CanvasWork)
            myGraphics.Transform = myMatrix
            ' At d = 0 this is the full screen. Each step moves the corner in by 11.1 and 8.3 and
            ' takes 22.2 and 16.6 off the size. For example, at d = 10 the rectangle is at (111,
            ' 83) with size m_Screen_Width - 222 by m_Screen_Height - 166.
            myGraphics.DrawImage(ImageCg,
                CInt(11.1 * (m_GameTime - (264 + Suu200))), CInt(8.3 * (m_GameTime - (264 + Suu200))),
                CInt(m_Screen_Width - 22.2 * (m_GameTime - (264 + Suu200))), CInt(m_Screen_Height - 16.6 * (m_GameTime - (264 + Suu200))))
            myGraphics.Dispose()
            myMatrix.Dispose()
        End If
    End Sub

    Sub Draw_PlayText1_1_1(ByVal CanvasWork As Bitmap)
        '2023/01/19
        If m_Back_No = 0 Then
            ' Only runs for background 0. It clears the canvas to black first, so the text cards
            ' and the side panel drawn after it sit on a plain backdrop for the whole span from
            ' -599 to 0.
            If m_GameTime >= -599 And m_GameTime <= 0 Then
                Dim myGraphics As Graphics
                myGraphics = Graphics.FromImage(CanvasWork)
                myGraphics.FillRectangle(Brushes.Black, 0, 0, m_Screen_Width, m_Screen_Height)   '2023/02/03
                myGraphics.Dispose()
            End If
            If m_GameTime >= -599 And m_GameTime <= -300 Then
                ' With Suu200 = -599 the card spins in over -598 to -563, holds over -562 to -336
                ' and spins out from -335. This caller stops at -300, so the last spin-out step at
                ' -299 is never drawn, and the second card takes over.
                DisplayPlayTextCg1_1_1(CanvasWork, PicPlayText01.Image, -599)
            End If
            If m_GameTime >= -299 And m_GameTime <= 0 Then
                ' With Suu200 = -299 the card spins in from -298 and holds until -36. The spin-out
                ' would end at 1, but this window stops at 0.
                DisplayPlayTextCg1_1_1(CanvasWork, PicPlayText02.Image, -299)
            End If
            If m_GameTime >= -599 And m_GameTime <= -400 Then
                Dim myGraphics As Graphics
                myGraphics = Graphics.FromImage(CanvasWork)
                ' Slides in from x = -500 at 2.5 pixels per step. At -599 the left edge is at
                ' -500. At -400 it is CInt(-2.5), which rounds half to even and gives -2. The draw
                ' at x 0 in the next window then finishes the slide.
                myGraphics.DrawImage(PicPlayText00.Image, CInt(-500 + 2.5 * (m_GameTime + 599)), 0, 500, 600)
                myGraphics.Dispose()
            End If
            If m_GameTime >= -399 And m_GameTime <= 0 Then
                Dim myGraphics As Graphics
                myGraphics = Graphics.FromImage(CanvasWork)
                ' Drawn after the text cards, so the 500 by 600 panel stays on top of them in its
                ' area.
                myGraphics.DrawImage(PicPlayText00.Image, 0, 0, 500, 600)
                myGraphics.Dispose()
            End If
        End If
    End Sub

    Sub Draw_StartText1_1_1(ByVal CanvasWork As Bitmap)
        '2023/01/19
        If m_Back_No = 0 Then
            ' Only runs for background 0. Black covers the canvas from -1001 to -600, and every
            ' later layer in this routine paints over it.
            If m_GameTime >= -1001 And m_GameTime <= -600 Then      '2023/02/03
                Dim myGraphics As Graphics
                myGraphics = Graphics.FromImage(CanvasWork)
                myGraphics.FillRectangle(Brushes.Black, 0, 0, m_Screen_Width, m_Screen_Height)
                myGraphics.Dispose()
            End If
            If m_GameTime >= -1001 And m_GameTime <= -965 Then      '2023/02/03
                Dim myGraphics As Graphics
                Dim myMatrix As New Matrix
                ' Same spin-in as the play-text cards, counted from -1001. The size is zero at
                ' -1001 and about full screen at -965, and the hold starts at -964.
                myMatrix.RotateAt(CSng(10 * (m_GameTime + 1001)), New Point(400, 300))
                myGraphics = Graphics.FromImage(CanvasWork)
                myGraphics.Transform = myMatrix
                myGraphics.DrawImage(PicStartText01.Image,
                    CInt(400 - 11.1 * (m_GameTime + 1001)), CInt(300 - 8.3 * (m_GameTime + 1001)),
                    CInt(22.2 * (m_GameTime + 1001)), CInt(16.6 * (m_GameTime + 1001)))
                myGraphics.Dispose()
                myMatrix.Dispose()
            End If
            If m_GameTime >= -964 And m_GameTime <= -600 Then
                Dim myGraphics As Graphics
                myGraphics = Graphics.FromImage(CanvasWork)
                myGraphics.DrawImage(PicStartText01.Image, 0, 0, m_Screen_Width, m_Screen_Height)
                myGraphics.Dispose()
            End If

            If m_GameTime >= -1001 And m_GameTime <= -600 Then      '2023/02/03
                Dim myGraphics As Graphics
                myGraphics = Graphics.FromImage(CanvasWork)
                ' Scrolls up 10 pixels per frame from m_Screen_Height + 100, so it starts below the canvas.
                ' At -600 its top is at m_Screen_Height - 3910.
                myGraphics.DrawImage(PicStartText00.Image, 400, m_Screen_Height + 100 - 10 * (m_GameTime + 1001), 400, 1200)
                myGraphics.Dispose()

            End If

            ' Grows the 240 by 80 source region out from (400,300) by 6 by 2 pixels per step. At
            ' -721, d = 20, so the rectangle is (340, 280, 120, 40). At -701 it reaches (280, 260,
            ' 240, 80).
            If m_GameTime >= -741 And m_GameTime <= -701 Then
                Dim myGraphics As Graphics
                myGraphics = Graphics.FromImage(CanvasWork)
                ' The source rectangle (0, 0, 240, 80) in pixels takes only that top-left region
                ' of PicGoodLuck1_1, so the image is cropped rather than scaled whole.
                myGraphics.DrawImage(PicGoodLuck1_1.Image,
                    New Rectangle(400 - 3 * (m_GameTime + 741), 300 - (m_GameTime + 741), 6 * (m_GameTime + 741), 2 * (m_GameTime + 741)),
                    New Rectangle(0, 0, 240, 80), GraphicsUnit.Pixel)
                myGraphics.Dispose()
            End If
            If m_GameTime >= -700 And m_GameTime <= -641 Then
                Dim myGraphics As Graphics
                myGraphics = Graphics.FromImage(CanvasWork)
                ' Holds the badge centred on the m_Screen_Width by m_Screen_Height canvas.
                myGraphics.DrawImage(PicGoodLuck1_1.Image,
                    New Rectangle(CInt((m_Screen_Width - 240) / 2), CInt((m_Screen_Height - 80) / 2), 240, 80),
                    New Rectangle(0, 0, 240, 80), GraphicsUnit.Pixel)
                myGraphics.Dispose()
            End If
            ' Shrinks the badge from the centred position, taking 6 by 2 pixels off the size and
            ' moving the corner by 3 by 1 each step. At -620, d = 21, so the size is 114 by 38,
            ' offset 63 and 21 from the centred corner.
            If m_GameTime >= -640 And m_GameTime <= -600 Then
                Dim myGraphics As Graphics
                myGraphics = Graphics.FromImage(CanvasWork)
                ' The / in (m_Screen_Width - 240) / 2 is floating division. CInt then rounds a .5
                ' result to the nearest even integer.
                myGraphics.DrawImage(PicGoodLuck1_1.Image,
                    New Rectangle(CInt((m_Screen_Width - 240) / 2 + 3 * (m_GameTime + 641)), CInt((m_Screen_Height - 80) / 2 + (m_GameTime + 641)),
                    240 - 6 * (m_GameTime + 641), 80 - 2 * (m_GameTime + 641)),
                    New Rectangle(0, 0, 240, 80), GraphicsUnit.Pixel)
                myGraphics.Dispose()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Two separate tests map Checked to 1 and unchecked to 0 in m_Lock_Panel_On.
    ''' </summary>
    Private Sub LockPanelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LockPanelToolStripMenuItem.Click
        If LockPanelToolStripMenuItem.Checked = True Then
            m_Lock_Panel_On = 1     '2023/03/04
        End If
        If LockPanelToolStripMenuItem.Checked = False Then
            m_Lock_Panel_On = 0     '2023/03/04
        End If
    End Sub

    ''' <summary>
    ''' Sets m_Gage_On to 1 or 0 from this item. The Up and Down gauge items also write this same
    ''' flag.
    ''' </summary>
    Private Sub ShotGageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShotGageToolStripMenuItem.Click   '2023/06/07
        If ShotGageToolStripMenuItem.Checked = True Then
            m_Gage_On = 1
        End If
        If ShotGageToolStripMenuItem.Checked = False Then
            m_Gage_On = 0
        End If
    End Sub

    ''' <summary>
    ''' Places the gauge at m_Gage_Y 0 and switches it on. It clears the Down item, so that only one
    ''' position appears selected. Unchecking this item leaves m_Gage_On and m_Gage_Y as they were.
    ''' </summary>
    Private Sub UpGageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpGageToolStripMenuItem.Click   '2024/02/17
        If UpGageToolStripMenuItem.Checked = True Then
            m_Gage_On = 1
            m_Gage_Y = 0
        End If
        DownGageToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' The mirror of the Up item: it sets m_Gage_Y to 450 and clears Up. It also turns m_Gage_On on
    ''' without changing the ShotGage item's check mark.
    ''' </summary>
    Private Sub DownGageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DownGageToolStripMenuItem.Click   '2024/02/17
        If DownGageToolStripMenuItem.Checked = True Then
            m_Gage_On = 1
            m_Gage_Y = 450
        End If
        UpGageToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Disabling Timer1 stops its Tick events, and enabling it again lets them continue. No game
    ''' field is reset here, so play resumes from the state it was in when paused.
    ''' </summary>
    Private Sub StopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StopToolStripMenuItem.Click
        If StopToolStripMenuItem.Checked = True Then
            Timer1.Enabled = False

        End If
        If StopToolStripMenuItem.Checked = False Then
            Timer1.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Maps this item's check state to m_Jiki_Suu_Gage_On, with 1 for checked and 0 for unchecked.
    ''' </summary>
    Private Sub JikiSuuGageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuuGageToolStripMenuItem.Click
        If JikiSuuGageToolStripMenuItem.Checked = True Then
            m_Jiki_Suu_Gage_On = 1      '2024/02/17
        End If
        If JikiSuuGageToolStripMenuItem.Checked = False Then
            m_Jiki_Suu_Gage_On = 0      '2024/02/17
        End If
    End Sub

    ''' <summary>
    ''' Maps this item's check state to m_Score_On, with 1 for checked and 0 for unchecked.
    ''' </summary>
    Private Sub ScoreGageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ScoreGageToolStripMenuItem.Click
        If ScoreGageToolStripMenuItem.Checked = True Then
            m_Score_On = 1      '2024/02/17
        End If
        If ScoreGageToolStripMenuItem.Checked = False Then
            m_Score_On = 0      '2024/02/17
        End If
    End Sub

    ''' <summary>
    ''' The first of a radio-style group for m_Jiki_Suu with values 0, 1, 2, 3, 4, 5, 10, 50 and
    ''' 100. Each handler writes its own value only when its item is checked, then clears the other
    ''' eight items. Unchecking the current item therefore leaves no check shown, while m_Jiki_Suu
    ''' keeps its last value.
    ''' </summary>
    Private Sub JikiSuu0ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu0ToolStripMenuItem.Click
        If JikiSuu0ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 0      '2024/02/18
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
    End Sub

    Private Sub JikiSuu1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu1ToolStripMenuItem.Click
        If JikiSuu1ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 1      '2024/02/18
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
    End Sub

    Private Sub JikiSuu2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu2ToolStripMenuItem.Click
        If JikiSuu2ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 2      '2024/02/18
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
    End Sub

    Private Sub JikiSuu3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu3ToolStripMenuItem.Click
        If JikiSuu3ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 3
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
    End Sub

    Private Sub JikiSuu4ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu4ToolStripMenuItem.Click
        If JikiSuu4ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 4
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
    End Sub

    Private Sub JikiSuu5ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu5ToolStripMenuItem.Click
        If JikiSuu5ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 5
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Same group pattern, with the value 10. A new value added to this group must also be cleared
    ''' in all of the sibling handlers.
    ''' </summary>
    Private Sub JikiSuu10ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu10ToolStripMenuItem.Click
        If JikiSuu10ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 10
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
    End Sub

    Private Sub JikiSuu50ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu50ToolStripMenuItem.Click
        If JikiSuu50ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 50
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' The last item of the group. Its list of items to clear must name every other m_Jiki_Suu
    ''' item.
    ''' </summary>
    Private Sub JikiSuu100ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu100ToolStripMenuItem.Click
        If JikiSuu100ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 100
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Chooses background 8 after InitData1_1, like the other stage items. It starts m_GameTime at
    ''' 0 instead of 200, so m_GameTime has to climb through 201 steps before Play_Sound_Bgm_1_1_1
    ''' starts bgm08.
    ''' </summary>
    Private Sub SpecialCdCgToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpecialCdCgToolStripMenuItem.Click
        If SpecialCdCgToolStripMenuItem.Checked = True Then
            InitData1_1()
            m_Back_No = 8
            m_GameTime = 0  '2024/09/10
        End If
        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        Stage4ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False
        StageEiroToolStripMenuItem.Checked = False
        LayerImageToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Maps this item's check state to m_CdCg_Lf_On, with 1 for checked and 0 for unchecked.
    ''' </summary>
    Private Sub LineFrame4ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LineFrame4ToolStripMenuItem.Click   '2024/09/15
        If LineFrame4ToolStripMenuItem.Checked = True Then
            m_CdCg_Lf_On = 1
        End If
        If LineFrame4ToolStripMenuItem.Checked = False Then
            m_CdCg_Lf_On = 0
        End If
    End Sub

    ''' <summary>
    ''' Maps this item's check state to m_Kz_Stfr_On, with 1 for checked and 0 for unchecked.
    ''' </summary>
    Private Sub KzStfrLineFrameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KzStfrLineFrameToolStripMenuItem.Click
        If KzStfrLineFrameToolStripMenuItem.Checked = True Then
            m_Kz_Stfr_On = 1
        End If
        If KzStfrLineFrameToolStripMenuItem.Checked = False Then
            m_Kz_Stfr_On = 0
        End If
    End Sub

    ''' <summary>
    ''' Plays the title opening over m_GameTime -1200 to -1000. Img00 spins in and then holds as the
    ''' backdrop. Three layers spin in, hold and then split apart vertically, and Img04 grows into
    ''' the top band. The draw order is Img01, Img03, Img02, so Img02 ends up on top where the
    ''' layers overlap.
    ''' </summary>
    Sub DrawOp_Cg1_1_1(ByVal CanvasWork As Bitmap, ByVal Img00 As Image, ByVal Img01 As Image, ByVal Img02 As Image, ByVal Img03 As Image, ByVal Img04 As Image)
        '2021/04/05 '2023/01/19
        If m_GameTime >= -1200 And m_GameTime <= -1164 Then
            Dim myGraphics As Graphics
            Dim myMatrix As New Matrix
            myMatrix.RotateAt(CSng(10 * (m_GameTime + 1200)), New Point(400, 300))
            myGraphics = Graphics.FromImage(CanvasWork)
            myGraphics.Transform = myMatrix
            myGraphics.DrawImage(Img00,
                CInt(400 - 11.1 * (m_GameTime + 1200)), CInt(300 - 8.3 * (m_GameTime + 1200)),
                CInt(22.2 * (m_GameTime + 1200)), CInt(16.6 * (m_GameTime + 1200)))
            myGraphics.Dispose()
            myMatrix.Dispose()
        End If
        If m_GameTime >= -1163 And m_GameTime <= -1000 Then
            Dim myGraphics As Graphics
            myGraphics = Graphics.FromImage(CanvasWork)
            myGraphics.DrawImage(Img00, 0, 0, m_Screen_Width, m_Screen_Height)
            myGraphics.Dispose()
        End If
        If m_GameTime >= -1200 And m_GameTime <= -1190 Then
            Dim myGraphics As Graphics
            Dim myMatrix As New Matrix
            ' The layers turn 36 degrees per step, so they make one full turn over 10 steps. At
            ' -1190, d = 10, the angle is 360 and the rectangle is (150, 260, 500, 80), exactly
            ' the rectangle held in the next window.
            myMatrix.RotateAt(CSng(36 * (m_GameTime + 1200)), New Point(400, 300))
            myGraphics = Graphics.FromImage(CanvasWork)
            myGraphics.Transform = myMatrix
            ' The expression uses only integers, so no CInt is needed. At d = 5 it is (275, 280,
            ' 250, 40), centred on (400,300).
            myGraphics.DrawImage(Img01, 400 - 25 * (m_GameTime + 1200), 300 - 4 * (m_GameTime + 1200), 50 * (m_GameTime + 1200), 8 * (m_GameTime + 1200))
            myGraphics.DrawImage(Img03, 400 - 25 * (m_GameTime + 1200), 300 - 4 * (m_GameTime + 1200), 50 * (m_GameTime + 1200), 8 * (m_GameTime + 1200))
            myGraphics.DrawImage(Img02, 400 - 25 * (m_GameTime + 1200), 300 - 4 * (m_GameTime + 1200), 50 * (m_GameTime + 1200), 8 * (m_GameTime + 1200))
            myGraphics.Dispose()
            myMatrix.Dispose()
        End If
        If m_GameTime >= -1190 And m_GameTime <= -1180 Then
            Dim myGraphics As Graphics
            myGraphics = Graphics.FromImage(CanvasWork)
            myGraphics.DrawImage(Img01, 150, 260, 500, 80)
            myGraphics.DrawImage(Img03, 150, 260, 500, 80)
            myGraphics.DrawImage(Img02, 150, 260, 500, 80)
            myGraphics.Dispose()
        End If
        If m_GameTime >= -1181 And m_GameTime <= -1170 Then
            Dim myGraphics As Graphics
            myGraphics = Graphics.FromImage(CanvasWork)
            ' The split moves Img01 up 21, Img03 up 16 and Img02 down 20 per step. At -1176, d =
            ' 5, their y positions are 155, 180 and 360. Step -1181 also falls in the hold window
            ' above, so both draw on that step.
            myGraphics.DrawImage(Img01, 150, 260 - 21 * (m_GameTime + 1181), 500, 80)
            myGraphics.DrawImage(Img03, 150, 260 - 16 * (m_GameTime + 1181), 500, 80)
            myGraphics.DrawImage(Img02, 150, 260 + 20 * (m_GameTime + 1181), 500, 80)
            myGraphics.Dispose()
        End If
        If m_GameTime >= -1169 And m_GameTime <= -1150 Then
            Dim myGraphics As Graphics
            myGraphics = Graphics.FromImage(CanvasWork)
            ' The layers are drawn at the same resting positions over -1169 to -1150 and over
            ' -1149 to -1000, so together the two windows hold the layers in place until -1000.
            myGraphics.DrawImage(Img01, 150, 8, 500, 80)
            myGraphics.DrawImage(Img03, 150, 68, 500, 80)
            myGraphics.DrawImage(Img02, 150, 500, 500, 80)
            myGraphics.Dispose()
        End If
        If m_GameTime >= -1149 And m_GameTime <= -1000 Then
            Dim myGraphics As Graphics
            myGraphics = Graphics.FromImage(CanvasWork)
            myGraphics.DrawImage(Img01, 150, 8, 500, 80)
            myGraphics.DrawImage(Img03, 150, 68, 500, 80)
            myGraphics.DrawImage(Img02, 150, 500, 500, 80)
            myGraphics.Dispose()
        End If
        If m_GameTime >= -1149 And m_GameTime <= -1140 Then
            Dim myGraphics As Graphics
            myGraphics = Graphics.FromImage(CanvasWork)
            ' Grows Img04 around (400,48) by 50 by 8 pixels per step. At -1140, d = 9, the
            ' rectangle is (175, 12, 450, 72), one step short of the held rectangle (150, 8, 500,
            ' 80), which has the same centre.
            myGraphics.DrawImage(Img04, 400 - 25 * (m_GameTime + 1149), 48 - 4 * (m_GameTime + 1149), 50 * (m_GameTime + 1149), 8 * (m_GameTime + 1149))
            myGraphics.Dispose()
        End If
        If m_GameTime >= -1139 And m_GameTime <= -1000 Then
            Dim myGraphics As Graphics
            myGraphics = Graphics.FromImage(CanvasWork)
            myGraphics.DrawImage(Img04, 150, 8, 500, 80)
            myGraphics.Dispose()
        End If
    End Sub

    Sub DrawTitleCg1_1_1(ByVal CanvasWork As Bitmap)
        '2023/01/19
        If m_GameTime >= -1200 And m_GameTime <= -1000 And m_Back_No = 0 Then
            ' Blacks out the canvas before the opening so that nothing from earlier frames shows
            ' through while the backdrop spins in.
            Dim myGraphics As Graphics
            myGraphics = Graphics.FromImage(CanvasWork)
            myGraphics.FillRectangle(Brushes.Black, 0, 0, m_Screen_Width, m_Screen_Height)
            myGraphics.Dispose()
            If m_Back_No >= 0 Then
                ' The arguments pass PicTitle01_Ptn02 as Img01, Ptn04 as Img02, Ptn03 as Img03 and
                ' Ptn05 as Img04. The draw order Img01, Img03, Img02 therefore paints Ptn02, then
                ' Ptn03, then Ptn04 on top.
                DrawOp_Cg1_1_1(CanvasWork, PicTitle01_Ptn01.Image, PicTitle01_Ptn02.Image,
                    PicTitle01_Ptn04.Image, PicTitle01_Ptn03.Image, PicTitle01_Ptn05.Image)
            End If
        End If
    End Sub

    Sub DrawDisplay_UpDate(ByVal CanvasWork As Bitmap)  '2023/01/19
        ' Assigns the Bitmap reference to the picture box without making a copy here, so the
        ' control shows this same canvas object.
        PicOnScreen1.Image = CanvasWork
    End Sub

    Sub Play_Sound_Bgm_1_1_1()  '2022/09/23 '2023/12/13
        ' Each track starts only on the single m_GameTime value that matches, so the track is not
        ' restarted on every step. Stop ends the previous loop first. BackgroundLoop returns at
        ' once and repeats the file. The relative sound paths are resolved against the current
        ' working directory.
        If m_Back_No = 0 And m_GameTime = -1198 Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play(
            "sound/bgm00_loop1_f_in_out.wav",
            AudioPlayMode.BackgroundLoop)
        End If
        ' Every stage background, 1 to 8, starts its own track at m_GameTime 201. This matches the
        ' start value of 200 set by most stage menu items.
        If m_Back_No = 1 And m_GameTime = 201 Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play(
            "sound/bgm01_loop3_f_in_out.wav",
            AudioPlayMode.BackgroundLoop)
        End If
        If m_Back_No = 2 And m_GameTime = 201 Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play(
            "sound/bgm02_loop3_f_in_out.wav",
            AudioPlayMode.BackgroundLoop)
        End If
        If m_Back_No = 3 And m_GameTime = 201 Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play(
            "sound/bgm03_loop3_f_in_out.wav",
            AudioPlayMode.BackgroundLoop)
        End If
        If m_Back_No = 4 And m_GameTime = 201 Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play(
            "sound/bgm04_loop3_f_in_out.wav",
            AudioPlayMode.BackgroundLoop)
        End If
        If m_Back_No = 5 And m_GameTime = 201 Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play(
            "sound/bgm05_loop3_f_in_out.wav",
            AudioPlayMode.BackgroundLoop)
        End If
        If m_Back_No = 6 And m_GameTime = 201 Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play(
            "sound/bgm06_loop3_f_in_out.wav",
            AudioPlayMode.BackgroundLoop)
        End If
        If m_Back_No = 7 And m_GameTime = 201 Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play(
            "sound/bgm07_loop3_f_in_out.wav",
            AudioPlayMode.BackgroundLoop)
        End If
        If m_Back_No = 8 And m_GameTime = 201 Then  '2023/12/13
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play(
            "sound/bgm08_loop3_f_in_out.wav",
            AudioPlayMode.BackgroundLoop)
        End If
    End Sub

End Class
