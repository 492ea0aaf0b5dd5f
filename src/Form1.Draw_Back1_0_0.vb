' Composes one background layout onto a caller-supplied bitmap, and only when m_Back_No is 2. Two
' pattern routines paint the base first. A single Graphics then overlays two columns of frame
' images and a pair of vertical bars, with their horizontal placement chosen by m_GameTime. From
' 201 to 300 the columns sit close together, from 301 to 502 they slide apart one pixel per unit
' of m_GameTime, and from 503 to 4800 they hold a wide layout. From 4801 to 5001 they slide back
' together, and from 5002 on they stay close. Every position is an offset from ch_Back0_0_1_Px/Py
' or ch_Back0_0_2_Px/Py, which are read here but never written.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Below 201 only the two pattern routines draw, because every overlay block starts at 201 or
    ''' later. The five time ranges are adjacent and disjoint, so for any integer m_GameTime of 201
    ''' or more exactly one block runs.
    ''' </summary>
    Public Sub Draw_Back1_0_0(CanvasWork As Bitmap)
        ' For any other m_Back_No the method returns without touching CanvasWork.
        If m_Back_No = 2 Then
            ' This Graphics is only drawn through after the two pattern calls, so every overlay
            ' below lands on top of what those calls put on the canvas.
            Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
            ' Order matters here: whatever these two calls paint becomes the backdrop that the
            ' frames and bars are layered over.
            Ptn_DrawBack0_0_0(CanvasWork, PicBack1_0_0.Image)
            Ptn_DrawBack0_0_0_a(CanvasWork, PicBack1_0_0_a.Image)

            ' Close layout, before any motion. The left column sits at x = ch_Back0_0_2_Px, since
            ' the -202 + 202 cancels. The right column sits at Px + 396, so the two 404-wide
            ' frames overlap by 8 pixels in the middle.
            If m_GameTime >= 201 And m_GameTime <= 300 Then
                '下に流れる
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 1200, 404, 164) '枠
                ' Each column holds four frames stepping 300 pixels upward, from Py - 300 to Py -
                ' 1200. Each frame is 164 tall, which leaves a 136-pixel gap between neighbours.
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 900, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 600, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 300, 404, 164) '枠

                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 1200, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 900, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 600, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 300, 404, 164) '枠

                'BOUND0_0_0
                g.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 202 - 46, ch_Back0_0_1_Py - 600, 92, 600)
                ' Each bar is a 92 by 600 image drawn twice, at Py - 600 and at Py, forming one
                ' 1200-tall strip per side. In this layout the left strip is at Px + 156 and the
                ' right at Px + 552.
                g.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 202 - 46, ch_Back0_0_1_Py, 92, 600)
                g.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 754 - 202, ch_Back0_0_1_Py - 600, 92, 600)
                g.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 754 - 202, ch_Back0_0_1_Py, 92, 600)

                '上にながれる
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 90 - 1200, 404, 164) '枠
                ' The U frames reuse the D columns but sit 90 pixels higher. A U frame spans Py -
                ' 90 - k to Py + 74 - k, so it overlaps the D frame at the same k by 74 pixels.
                ' Being drawn last, U frames cover both the D frames and the bars wherever they
                ' meet.
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 90 - 900, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 90 - 600, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 90 - 300, 404, 164) '枠

                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 90 - 1200, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 90 - 900, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 90 - 600, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 90 - 300, 404, 164) '枠

            End If

            ' Opening slide. Let d = m_GameTime - 301, which runs from 0 to 201. Left items move
            ' left by d and right items move right by d. At 502 the left column is at Px - 201 and
            ' the right at Px + 597, each one pixel inside the wide layout that takes over at 503.
            If m_GameTime >= 301 And m_GameTime <= 502 Then
                '下に流れる
                '左下
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202 - (m_GameTime - 301), ch_Back0_0_2_Py - 1200, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202 - (m_GameTime - 301), ch_Back0_0_2_Py - 900, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202 - (m_GameTime - 301), ch_Back0_0_2_Py - 600, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202 - (m_GameTime - 301), ch_Back0_0_2_Py - 300, 404, 164) '枠

                '右下
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202 + (m_GameTime - 301), ch_Back0_0_2_Py - 1200, 404, 164) '枠
                ' The right column is at Px + 396 + d. For example, m_GameTime 401 gives d = 100
                ' and puts it at Px + 496.
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202 + (m_GameTime - 301), ch_Back0_0_2_Py - 900, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202 + (m_GameTime - 301), ch_Back0_0_2_Py - 600, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202 + (m_GameTime - 301), ch_Back0_0_2_Py - 300, 404, 164) '枠

                'BOUND0_0_0
                '左
                g.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 202 - 46 - (m_GameTime - 301), ch_Back0_0_1_Py - 600, 92, 600)
                ' The bars travel with the frames. The left bar, at Px + 156 - d, reaches Px - 45
                ' at 502; the right bar, at Px + 552 + d, reaches Px + 753. From 503 the narrow
                ' 46-wide images replace them at Px and Px + 754.
                g.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 202 - 46 - (m_GameTime - 301), ch_Back0_0_1_Py, 92, 600)

                '右
                g.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 754 - 202 + (m_GameTime - 301), ch_Back0_0_1_Py - 600, 92, 600)
                g.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 754 - 202 + (m_GameTime - 301), ch_Back0_0_1_Py, 92, 600)

                '上にながれる
                '左
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202 - (m_GameTime - 301), ch_Back0_0_2_Py - 90 - 1200, 404, 164) '枠
                ' The U frames use the same d as the D frames, so every D/U pair stays aligned
                ' while the columns separate.
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202 - (m_GameTime - 301), ch_Back0_0_2_Py - 90 - 900, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202 - (m_GameTime - 301), ch_Back0_0_2_Py - 90 - 600, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202 - (m_GameTime - 301), ch_Back0_0_2_Py - 90 - 300, 404, 164) '枠

                '右
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202 + (m_GameTime - 301), ch_Back0_0_2_Py - 90 - 1200, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202 + (m_GameTime - 301), ch_Back0_0_2_Py - 90 - 900, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202 + (m_GameTime - 301), ch_Back0_0_2_Py - 90 - 600, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202 + (m_GameTime - 301), ch_Back0_0_2_Py - 90 - 300, 404, 164) '枠

            End If


            ' Wide resting layout, held for the longest span. No m_GameTime term appears here, so
            ' only changes to the anchor fields move anything. Left frames span Px - 202 to Px +
            ' 202 and right frames start at Px + 598, leaving a 396-pixel gap.
            If m_GameTime >= 503 And m_GameTime <= 4800 Then
                '通常状態 下降
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 1200, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 900, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 600, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 300, 404, 164) '枠

                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 1200, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 900, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 600, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 300, 404, 164) '枠

                'BOUND0_0_0
                '左
                g.DrawImage(PicBack0_0_0_Bou0_0_1.Image, ch_Back0_0_1_Px, ch_Back0_0_1_Py - 600, 46, 600)
                g.DrawImage(PicBack0_0_0_Bou0_0_1.Image, ch_Back0_0_1_Px, ch_Back0_0_1_Py, 46, 600)

                '右
                g.DrawImage(PicBack0_0_0_Bou0_0_2.Image, ch_Back0_0_1_Px + 754, ch_Back0_0_1_Py - 600, 46, 600)
                g.DrawImage(PicBack0_0_0_Bou0_0_2.Image, ch_Back0_0_1_Px + 754, ch_Back0_0_1_Py, 46, 600)

                '上にながれる
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 90 - 1200, 404, 164) '枠
                ' The U frames again mirror the D x positions exactly, with only the 90-pixel
                ' upward shift between them.
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 90 - 900, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 90 - 600, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 90 - 300, 404, 164) '枠

                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 90 - 1200, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 90 - 900, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 90 - 600, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 90 - 300, 404, 164) '枠

            End If

            ' Closing slide. Let e = m_GameTime - 4801, which runs from 0 to 200. The left column
            ' moves right and the right column moves left. At 5001 they stand at Px - 2 and Px +
            ' 398, two pixels short of the close layout that 5002 snaps to.
            If m_GameTime >= 4801 And m_GameTime <= 5001 Then
                'ワープ状態 中央へ移動
                '左
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + (m_GameTime - 4801), ch_Back0_0_2_Py - 1200, 404, 164) '枠
                ' Left frames at Px - 202 + e. For example, m_GameTime 4901 gives e = 100 and
                ' places them at Px - 102.
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + (m_GameTime - 4801), ch_Back0_0_2_Py - 900, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + (m_GameTime - 4801), ch_Back0_0_2_Py - 600, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + (m_GameTime - 4801), ch_Back0_0_2_Py - 300, 404, 164) '枠

                '右
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - (m_GameTime - 4801), ch_Back0_0_2_Py - 1200, 404, 164) '枠
                ' Right frames at Px + 598 - e, the mirror of the left column, so the gap between
                ' the columns shrinks by 2 pixels per unit of m_GameTime.
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - (m_GameTime - 4801), ch_Back0_0_2_Py - 900, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - (m_GameTime - 4801), ch_Back0_0_2_Py - 600, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - (m_GameTime - 4801), ch_Back0_0_2_Py - 300, 404, 164) '枠

                'BOUND0_0_0
                '左
                g.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px - 46 + (m_GameTime - 4801), ch_Back0_0_1_Py - 600, 92, 600)
                g.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px - 46 + (m_GameTime - 4801), ch_Back0_0_1_Py, 92, 600)

                '右
                g.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 754 - (m_GameTime - 4801), ch_Back0_0_1_Py - 600, 92, 600)
                g.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 754 - (m_GameTime - 4801), ch_Back0_0_1_Py, 92, 600)

                '上にながれる
                '左
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + (m_GameTime - 4801), ch_Back0_0_2_Py - 90 - 1200, 404, 164) '枠
                ' The U frames share e with the D frames, so the 90-pixel vertical offset stays
                ' fixed throughout the closing slide.
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + (m_GameTime - 4801), ch_Back0_0_2_Py - 90 - 900, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + (m_GameTime - 4801), ch_Back0_0_2_Py - 90 - 600, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + (m_GameTime - 4801), ch_Back0_0_2_Py - 90 - 300, 404, 164) '枠

                '右
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - (m_GameTime - 4801), ch_Back0_0_2_Py - 90 - 1200, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - (m_GameTime - 4801), ch_Back0_0_2_Py - 90 - 900, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - (m_GameTime - 4801), ch_Back0_0_2_Py - 90 - 600, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - (m_GameTime - 4801), ch_Back0_0_2_Py - 90 - 300, 404, 164) '枠

            End If

            ' There is no upper bound. From 5002 onward the close layout of the 201 to 300 block
            ' is redrawn unchanged, so the display holds there for every later m_GameTime.
            If m_GameTime >= 5002 Then
                'ワープ状態 中央へ移動完了
                '左
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 1200, 404, 164) '枠
                ' These positions match the first block exactly: left column at Px, right column
                ' at Px + 396.
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 900, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 600, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 300, 404, 164) '枠

                '右
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 1200, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 900, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 600, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 300, 404, 164) '枠

                'BOUND0_0_0
                '左
                g.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 202 - 46, ch_Back0_0_1_Py - 600, 92, 600)
                ' The bars are back at Px + 156 and Px + 552, the same close positions as before
                ' the opening slide.
                g.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 202 - 46, ch_Back0_0_1_Py, 92, 600)

                '右
                g.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 754 - 202, ch_Back0_0_1_Py - 600, 92, 600)
                g.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 754 - 202, ch_Back0_0_1_Py, 92, 600)

                '上にながれる
                '左
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 90 - 1200, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 90 - 900, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 90 - 600, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 90 - 300, 404, 164) '枠

                '右
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 90 - 1200, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 90 - 900, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 90 - 600, 404, 164) '枠
                g.DrawImage(PicBack1_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 90 - 300, 404, 164) '枠

            End If
            ' A new Graphics is created on every call and released here. Disposing it does not
            ' dispose CanvasWork, which stays with the caller.
            g.Dispose()

        End If


    End Sub

End Class
