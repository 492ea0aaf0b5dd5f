Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws stage 3's pillars and ring rows onto the frame bitmap, all relative to the two
    ''' anchors. Pillars are centered in the rings by X offsets alone, so that holds only while both
    ''' anchors share the same Px.
    ''' </summary>
    Public Sub Draw_Back2_0_0(ByVal CanvasWork As System.Drawing.Bitmap)

        ' Everything in this method runs only when m_Back_No is 3. For any other value the bitmap
        ' is left unchanged. Inside, m_GameTime picks one of five blocks: 201–300, 301–502,
        ' 503–4800, 4801–5003, and 5004 upward. These ranges meet end to end without overlapping,
        ' so at most one block draws per call. Below 201 none of them runs, and only the
        ' Draw_Back3_0_0_Oku_Scr01_1 call puts anything on the bitmap.
        If m_Back_No = 3 Then

            ' Called before any pillar or ring so that everything below is drawn over its output.
            Call Draw_Back3_0_0_Oku_Scr01_1(CanvasWork)

            ' Closed layout. The left ring spans Px to Px+404 with its center at Px+202. The right
            ' ring spans Px+396 to Px+800 with its center at Px+598.
            If 201 <= m_GameTime And m_GameTime <= 300 Then
                '前から奥に向かっての流れ
                Dim G As System.Drawing.Graphics
                ' Each image gets its own Graphics on CanvasWork, and that Graphics is disposed
                ' before the next one is opened. So every DrawImage lands on the bitmap in source
                ' order, and a later image covers an earlier one where they overlap. The width and
                ' height arguments scale every ring to 404 by 164 and every pillar to 92 (or 46)
                ' by 600, whatever size the picture itself has.
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                ' Written as a center minus half the 404 width, plus a shift. Here the shift of
                ' 202 brings the left edge back to Px.
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 1200, 404, 164)

                G.Dispose()
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                ' The four lower ring images sit 300 rows apart, at Py-1200, Py-900, Py-600 and
                ' Py-300. With a height of 164, each leaves a 136-row gap before the next one
                ' starts. The nearest one ends at Py-136, so no ring image reaches the anchor row
                ' itself.
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 900, 404, 164)

                G.Dispose()
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 600, 404, 164)

                G.Dispose()
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                ' This is the last left-hand lower image. The four right-hand lower images that
                ' follow use the same four Y offsets, so each ring row is a left and right pair at
                ' one height.
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 300, 404, 164)

                G.Dispose()
                ' The left and right rings overlap in this layout. The left one ends at Px+404 and
                ' the right one starts at Px+396, leaving an 8-column band. In each pass the
                ' right-hand images are drawn after the left-hand ones, so the right ring shows on
                ' top in that band.
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                ' 598-202 puts the right ring's left edge at Px+396. The two ring centers are 396
                ' apart in this layout.
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 1200, 404, 164)

                G.Dispose()
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 900, 404, 164)

                G.Dispose()
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 600, 404, 164)

                G.Dispose()
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 300, 404, 164)



                '前から奥に向かっての流れ
                G.Dispose()
                ' Pillars take their position from the ch_Back0_0_1 anchor, while every ring uses
                ' ch_Back0_0_2. How the pillar stack sits vertically against the ring rows
                ' therefore depends on how the two anchors' Py values relate, and this method
                ' never ties them together.
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                ' Px+202-46 = Px+156, so this 92-wide pillar is centered at Px+202, the same as
                ' the left ring. Px+754-202 = Px+552 centers the right pillar at Px+598.
                G.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 202 - 46, ch_Back0_0_1_Py - 600, 92, 600)

                G.Dispose()
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                ' The two pillar images on a side are stacked at Py-600 and at Py, each 600 tall.
                ' Together they fill the 1200 rows from Py-600 to Py+600 with no gap and no
                ' overlap.
                G.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 202 - 46, ch_Back0_0_1_Py, 92, 600)

                G.Dispose()
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 754 - 202, ch_Back0_0_1_Py - 600, 92, 600)

                G.Dispose()
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                ' In this layout the two pillar centers, Px+202 and Px+598, are 396 columns apart,
                ' the same spacing as the two ring centers. Each pillar therefore stands in the
                ' middle of its own ring.
                G.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 754 - 202, ch_Back0_0_1_Py, 92, 600)


                ' Upper ring images are drawn after the pillars, so they cover the pillars. The
                ' lower ring images were drawn before, so the pillars cover those. Moving these
                ' calls changes which part of the ring shows in front.
                G.Dispose()
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                ' Each upper ring image uses the same X as its lower partner but sits 90 rows
                ' higher. For the top row the pair spans Py-1290 down to Py-1036, and the two
                ' images overlap by 74 rows. In that band the upper image, drawn later, is the one
                ' that shows.
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 90 - 1200, 404, 164)

                G.Dispose()
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 90 - 900, 404, 164)

                G.Dispose()
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 90 - 600, 404, 164)

                G.Dispose()
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 90 - 300, 404, 164)

                G.Dispose()
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 90 - 1200, 404, 164)

                G.Dispose()
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 90 - 900, 404, 164)

                G.Dispose()
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 90 - 600, 404, 164)

                G.Dispose()
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 90 - 300, 404, 164)
                G.Dispose()

            End If

            ' Opening. The shift d = m_GameTime - 301 runs from 0 to 201. Left items move left by
            ' d and right items move right by d. At 400, d = 99, so the left ring edge is at Px-99
            ' and the right ring edge at Px+495.
            If 301 <= m_GameTime And m_GameTime <= 502 Then
                '前から奥に向かっての流れ
                Dim G As System.Drawing.Graphics
                ' Each time block declares its own G inside its If. No Graphics variable is shared
                ' between blocks, and each block opens and disposes its own objects.
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                ' At m_GameTime 301 the shift is 0, and every X here equals its closed-layout
                ' value. The move therefore starts without a jump from the previous frame. Because
                ' d grows by one for each step of m_GameTime, each ring moves one pixel per step
                ' in its own direction.
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202 - (m_GameTime - 301), ch_Back0_0_2_Py - 1200, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202 - (m_GameTime - 301), ch_Back0_0_2_Py - 900, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202 - (m_GameTime - 301), ch_Back0_0_2_Py - 600, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202 - (m_GameTime - 301), ch_Back0_0_2_Py - 300, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                ' The two sides move apart by 2d in total, so their 8-column overlap narrows as 8
                ' - 2d. It is gone from d = 4, which is m_GameTime 305. After that the left and
                ' right ring images only touch or stand apart.
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202 + (m_GameTime - 301), ch_Back0_0_2_Py - 1200, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202 + (m_GameTime - 301), ch_Back0_0_2_Py - 900, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202 + (m_GameTime - 301), ch_Back0_0_2_Py - 600, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202 + (m_GameTime - 301), ch_Back0_0_2_Py - 300, 404, 164)
                G.Dispose()



                '前から奥に向かっての流れ
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                ' The pillars use the same d as the rings. Each pillar stays centered in its ring
                ' for the whole move, and changing one shift without the other breaks that.
                G.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 202 - 46 - (m_GameTime - 301), ch_Back0_0_1_Py - 600, 92, 600)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                ' Worked example: at m_GameTime 400, d = 99. The left pillar is drawn at Px+156-99
                ' = Px+57 and is centered at Px+103, which is also the left ring's center,
                ' Px+202-99. On the right, the pillar X of Px+552+99 = Px+651 gives a center of
                ' Px+697, equal to the right ring's center, Px+598+99.
                G.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 202 - 46 - (m_GameTime - 301), ch_Back0_0_1_Py, 92, 600)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 754 - 202 + (m_GameTime - 301), ch_Back0_0_1_Py - 600, 92, 600)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 754 - 202 + (m_GameTime - 301), ch_Back0_0_1_Py, 92, 600)
                G.Dispose()


                ' The upper ring images use the same d as the lower ones and are still drawn after
                ' the pillars. Each moving ring keeps its two halves aligned and keeps the same
                ' front-and-back order as in the closed layout.
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202 - (m_GameTime - 301), ch_Back0_0_2_Py - 90 - 1200, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202 - (m_GameTime - 301), ch_Back0_0_2_Py - 90 - 900, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202 - (m_GameTime - 301), ch_Back0_0_2_Py - 90 - 600, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202 - (m_GameTime - 301), ch_Back0_0_2_Py - 90 - 300, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202 + (m_GameTime - 301), ch_Back0_0_2_Py - 90 - 1200, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202 + (m_GameTime - 301), ch_Back0_0_2_Py - 90 - 900, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202 + (m_GameTime - 301), ch_Back0_0_2_Py - 90 - 600, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202 + (m_GameTime - 301), ch_Back0_0_2_Py - 90 - 300, 404, 164)
                G.Dispose()

            End If

            ' Open layout. The left ring spans Px-202 to Px+202 with its center at Px. The right
            ' ring spans Px+598 to Px+1002 with its center at Px+800. Nothing moves with time
            ' here; only the anchors move.
            If 503 <= m_GameTime And m_GameTime <= 4800 Then

                ' In this block G is used only for the ring images. The four pillar draws below
                ' use G4 to G7, and each of those is likewise opened, used once and disposed.
                Dim G As System.Drawing.Graphics
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                ' Here the X positions use the anchor alone. The left ring ends at Px+202 and the
                ' right ring starts at Px+598, leaving a 396-column gap, so the two rings never
                ' overlap in this range. Any motion on screen comes from the anchors, which this
                ' method only reads.
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 1200, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 900, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 600, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 300, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 1200, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 900, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 600, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 300, 404, 164)
                G.Dispose()



                ' This range draws the 46-wide pillar images instead of the 92-wide one. The left
                ' pillar spans Px to Px+46 and the right spans Px+754 to Px+800, so each has one
                ' edge on its ring's center line.
                Dim G4 As System.Drawing.Graphics
                ' The two sides use different pictures here: PicBack0_0_0_Bou0_0_1 on the left and
                ' PicBack0_0_0_Bou0_0_2 on the right. Each is scaled to 46 by 600 and stacked at
                ' Py-600 and Py, as the pillars are in the other blocks.
                G4 = System.Drawing.Graphics.FromImage(CanvasWork)
                G4.DrawImage(PicBack0_0_0_Bou0_0_1.Image, ch_Back0_0_1_Px, ch_Back0_0_1_Py - 600, 46, 600)
                G4.Dispose()

                Dim G5 As System.Drawing.Graphics
                G5 = System.Drawing.Graphics.FromImage(CanvasWork)
                G5.DrawImage(PicBack0_0_0_Bou0_0_1.Image, ch_Back0_0_1_Px, ch_Back0_0_1_Py, 46, 600)
                G5.Dispose()

                Dim G6 As System.Drawing.Graphics
                G6 = System.Drawing.Graphics.FromImage(CanvasWork)
                G6.DrawImage(PicBack0_0_0_Bou0_0_2.Image, ch_Back0_0_1_Px + 754, ch_Back0_0_1_Py - 600, 46, 600)
                G6.Dispose()

                Dim G7 As System.Drawing.Graphics
                G7 = System.Drawing.Graphics.FromImage(CanvasWork)
                G7.DrawImage(PicBack0_0_0_Bou0_0_2.Image, ch_Back0_0_1_Px + 754, ch_Back0_0_1_Py, 46, 600)
                G7.Dispose()


                G = System.Drawing.Graphics.FromImage(CanvasWork)
                ' These upper ring images take the same unshifted X as their lower partners, 90
                ' rows higher. They are drawn after the 46-wide pillars, so the same
                ' front-and-back order holds in the open layout.
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 90 - 1200, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 90 - 900, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 90 - 600, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202, ch_Back0_0_2_Py - 90 - 300, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 90 - 1200, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 90 - 900, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 90 - 600, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598, ch_Back0_0_2_Py - 90 - 300, 404, 164)
                G.Dispose()

            End If


            ' Closing. The shift d = m_GameTime - 4801 runs from 0 to 202, and left and right
            ' items now move toward each other. At 5003, d = 202: the left ring edge is at Px
            ' and the right at Px+396.
            If 4801 <= m_GameTime And m_GameTime <= 5003 Then
                '後から手前に向かってくる流れ
                '鳥大ヨコ
                Dim G6 As System.Drawing.Graphics
                G6 = System.Drawing.Graphics.FromImage(CanvasWork)
                ' At m_GameTime 4801 the shift is 0, and these X values equal the open layout's
                ' Px-202 and Px+598. The rings therefore start closing from exactly where the open
                ' block left them. Worked example: at 4900, d = 99, so the left ring is drawn from
                ' Px-103 and the right ring from Px+499, with centers at Px+99 and Px+701.
                G6.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + (m_GameTime - 4801), ch_Back0_0_2_Py - 1200, 404, 164)
                G6.Dispose()

                Dim G7 As System.Drawing.Graphics
                G7 = System.Drawing.Graphics.FromImage(CanvasWork)
                G7.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + (m_GameTime - 4801), ch_Back0_0_2_Py - 900, 404, 164)
                G7.Dispose()

                Dim G8 As System.Drawing.Graphics
                G8 = System.Drawing.Graphics.FromImage(CanvasWork)
                G8.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + (m_GameTime - 4801), ch_Back0_0_2_Py - 600, 404, 164)
                G8.Dispose()

                Dim G9 As System.Drawing.Graphics
                G9 = System.Drawing.Graphics.FromImage(CanvasWork)
                G9.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + (m_GameTime - 4801), ch_Back0_0_2_Py - 300, 404, 164)
                G9.Dispose()


                Dim G10 As System.Drawing.Graphics
                G10 = System.Drawing.Graphics.FromImage(CanvasWork)
                ' The right-hand images move left by d while the left-hand ones move right. The
                ' left ring's right edge is Px+202+d and the right ring's left edge is Px+598-d.
                ' They begin to overlap only from d = 199, at m_GameTime 5000, and reach the
                ' closed layout's 8-column overlap at d = 202.
                G10.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - (m_GameTime - 4801), ch_Back0_0_2_Py - 1200, 404, 164)
                G10.Dispose()

                Dim G11 As System.Drawing.Graphics
                G11 = System.Drawing.Graphics.FromImage(CanvasWork)
                G11.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - (m_GameTime - 4801), ch_Back0_0_2_Py - 900, 404, 164)
                G11.Dispose()

                Dim G12 As System.Drawing.Graphics
                G12 = System.Drawing.Graphics.FromImage(CanvasWork)
                G12.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - (m_GameTime - 4801), ch_Back0_0_2_Py - 600, 404, 164)
                G12.Dispose()

                Dim G13 As System.Drawing.Graphics
                G13 = System.Drawing.Graphics.FromImage(CanvasWork)
                G13.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - (m_GameTime - 4801), ch_Back0_0_2_Py - 300, 404, 164)
                G13.Dispose()



                '後から手前に向かってくる流れ
                '橋
                Dim G14 As System.Drawing.Graphics
                G14 = System.Drawing.Graphics.FromImage(CanvasWork)
                ' Px-46+d centers the 92-wide pillar at Px+d, the same as the left ring's center
                ' Px+d. The right pillar, Px+754-d, is centered at Px+800-d, matching the right
                ' ring.
                G14.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px - 46 + (m_GameTime - 4801), ch_Back0_0_1_Py - 600, 92, 600)
                G14.Dispose()

                Dim G15 As System.Drawing.Graphics
                G15 = System.Drawing.Graphics.FromImage(CanvasWork)
                ' At d = 0 these 92-wide pillars are centered on Px and Px+800. At d = 202,
                ' m_GameTime 5003, the left pillar reaches Px-46+202 = Px+156 and the right pillar
                ' Px+754-202 = Px+552. Those are the X values the closed layout uses, so the
                ' switch to that block on the next step matches in position.
                G15.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px - 46 + (m_GameTime - 4801), ch_Back0_0_1_Py, 92, 600)
                G15.Dispose()


                Dim G16 As System.Drawing.Graphics
                G16 = System.Drawing.Graphics.FromImage(CanvasWork)
                G16.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 754 - (m_GameTime - 4801), ch_Back0_0_1_Py - 600, 92, 600)
                G16.Dispose()

                Dim G17 As System.Drawing.Graphics
                G17 = System.Drawing.Graphics.FromImage(CanvasWork)
                G17.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 754 - (m_GameTime - 4801), ch_Back0_0_1_Py, 92, 600)
                G17.Dispose()


                Dim G18 As System.Drawing.Graphics
                G18 = System.Drawing.Graphics.FromImage(CanvasWork)
                ' The upper ring images follow the same d, with the same sign, as the lower images
                ' on their side. If a lower and an upper image disagreed in sign or offset, that
                ' ring's two halves would drift apart while it closes.
                G18.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + (m_GameTime - 4801), ch_Back0_0_2_Py - 90 - 1200, 404, 164)
                G18.Dispose()

                Dim G19 As System.Drawing.Graphics
                G19 = System.Drawing.Graphics.FromImage(CanvasWork)
                G19.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + (m_GameTime - 4801), ch_Back0_0_2_Py - 90 - 900, 404, 164)
                G19.Dispose()

                Dim G20 As System.Drawing.Graphics
                G20 = System.Drawing.Graphics.FromImage(CanvasWork)
                G20.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + (m_GameTime - 4801), ch_Back0_0_2_Py - 90 - 600, 404, 164)
                G20.Dispose()

                Dim G21 As System.Drawing.Graphics
                G21 = System.Drawing.Graphics.FromImage(CanvasWork)
                G21.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + (m_GameTime - 4801), ch_Back0_0_2_Py - 90 - 300, 404, 164)
                G21.Dispose()


                Dim G22 As System.Drawing.Graphics
                G22 = System.Drawing.Graphics.FromImage(CanvasWork)
                G22.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - (m_GameTime - 4801), ch_Back0_0_2_Py - 90 - 1200, 404, 164)
                G22.Dispose()

                Dim G23 As System.Drawing.Graphics
                G23 = System.Drawing.Graphics.FromImage(CanvasWork)
                G23.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - (m_GameTime - 4801), ch_Back0_0_2_Py - 90 - 900, 404, 164)
                G23.Dispose()

                Dim G24 As System.Drawing.Graphics
                G24 = System.Drawing.Graphics.FromImage(CanvasWork)
                G24.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - (m_GameTime - 4801), ch_Back0_0_2_Py - 90 - 600, 404, 164)
                G24.Dispose()

                Dim G25 As System.Drawing.Graphics
                G25 = System.Drawing.Graphics.FromImage(CanvasWork)
                G25.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - (m_GameTime - 4801), ch_Back0_0_2_Py - 90 - 300, 404, 164)
                G25.Dispose()
            End If


            ' No upper bound, so this closed layout stays for the rest of the stage. Its offsets
            ' repeat the 201–300 block exactly, and any change to one layout should be made in
            ' both.
            If 5004 <= m_GameTime Then

                ' This block takes over from m_GameTime 5004 onward. Its X positions are what the
                ' closing formulas give at their final shift of 202: Px-202+202 on the left and
                ' Px+598-202 on the right. The closing block's last frame and this block's first
                ' frame draw everything in the same place.
                Dim G As System.Drawing.Graphics
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 1200, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 900, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 600, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 300, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 1200, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 900, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 600, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_D_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 300, 404, 164)
                G.Dispose()



                '前から奥に向かっての流れ
                G = System.Drawing.Graphics.FromImage(CanvasWork)
                ' The pillars here again use the single 92-wide picture for both sides, centered
                ' at Px+202 and Px+598. This differs from the open layout's two 46-wide pictures.
                G.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 202 - 46, ch_Back0_0_1_Py - 600, 92, 600)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 202 - 46, ch_Back0_0_1_Py, 92, 600)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 754 - 202, ch_Back0_0_1_Py - 600, 92, 600)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack0_0_0_Bou0_0_0.Image, ch_Back0_0_1_Px + 754 - 202, ch_Back0_0_1_Py, 92, 600)
                G.Dispose()


                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 90 - 1200, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 90 - 900, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 90 - 600, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px - 202 + 202, ch_Back0_0_2_Py - 90 - 300, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                ' As in every block, these upper images come after all lower images and pillars,
                ' and right-hand images come after left-hand ones. In this range, the right ring's
                ' nearest upper image is the last thing drawn on the bitmap each call.
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 90 - 1200, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 90 - 900, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 90 - 600, 404, 164)
                G.Dispose()

                G = System.Drawing.Graphics.FromImage(CanvasWork)
                G.DrawImage(PicBack2_0_0_Waka_U_0_0_0.Image, ch_Back0_0_2_Px + 598 - 202, ch_Back0_0_2_Py - 90 - 300, 404, 164)
                G.Dispose()

            End If

        End If

    End Sub
End Class
