' Advances per-enemy animation counters for enemy slots 126 to 165 and draws weapon, laser and
' body sprites onto the CanvasWork bitmap, then runs the countdown that retires a destroyed enemy.
' DrawBackObject1_1_1 reads and writes Form1's ch_Teki1_1_* arrays and reads the player position
' ch_Jiki1_1_Px/Py, m_Back_No, m_GameTime and m_Screen_Width/Height, so these must hold the
' current frame's values before it is called. For each slot the steps run in a fixed order:
' counter update, the odd m_Back_No block, the 4/6/8 block, the laser block for 1 to 4, then the
' 2/3 body block, so later draws land over earlier ones. Each rotated draw builds its own Matrix
' and Graphics and turns about (Px + 15, Py + 15) by a degree angle that moves one step per frame,
' depending on how a stored angle compares with the bearing to the player; it disposes both before
' the next block. One shared Random, m_Teki1_1_JitterRnd, supplies the shake of the firing flash.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Created once and shared, so every flash jitter in every frame draws from the same continuing
    ''' sequence rather than a fresh generator; each Next(10) call returns 0 to 9, which is
    ''' subtracted from a sprite's y to shake it upward by up to 9 pixels.
    ''' </summary>
    Private Shared ReadOnly m_Teki1_1_JitterRnd As New Random()


    ''' <summary>
    ''' Runs one frame of the enemy weapon animation and draws onto CanvasWork, which it does not
    ''' dispose; each Graphics it opens on the bitmap is disposed within its block. The counters
    ''' Rt1_1 to Rt1_5 and Rot1_1 to Rot1_3 persist between calls, so every count below is a count
    ''' of calls to this method.
    ''' </summary>
    Public Sub DrawBackObject1_1_1(ByVal CanvasWork As Bitmap)
        ' Only m_Back_No 1 to 8 do anything; for any other value no counter advances, nothing is
        ' drawn and a pending destruction countdown also waits.
        If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 3 Or m_Back_No = 4 Or m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7 Or m_Back_No = 8 Then


            ' Slots 126 to 165 are the forty enemies handled here; the code splits them into
            ' halves, 126 to 145 and 146 to 165, which differ in the angle offset added to the
            ' bearing, and the 2/3 body block splits them further into four groups.
            For T = 126 To 165  '敵index番号
                ' Slots with Active other than 1 are skipped entirely, including the countdown, so
                ' a retired enemy is untouched until Active is set back to 1.
                If ch_Teki1_1_Active(T) = 1 Then
                    ' BonBon 0 means the enemy is animated and drawn; nothing in this path changes
                    ' BonBon, so the countdown test further down cannot also run for the same slot
                    ' in the same frame.
                    If ch_Teki1_1_BonBon(T) = 0 Then

                        '敵はS型だけ
                        If T >= 126 And T <= 165 Then
                            If m_Back_No >= 1 Then
                                If m_Back_No >= 1 And m_Back_No <= 4 Then
                                    ' The counters move only once the enemy has reached Py 70; for
                                    ' Py below 70, Rt1_1 and the values derived from it keep
                                    ' whatever they held.
                                    If ch_Teki1_1_Py(T) >= 70 Then
                                        ' For m_Back_No 1 to 4 the sequence runs once. Starting
                                        ' from Rt1_1 = 0, frames 1 to 10 raise Rt1_2 by 10, frames
                                        ' 21 to 30 raise Rt1_3 by 10, frames 21 to 100 raise Rt1_5
                                        ' by 80, frames 91 to 100 take Rt1_3 back down by 10 and
                                        ' frames 111 to 120 take Rt1_2 back down by 10, so both
                                        ' spread values end where they started.
                                        If T >= 126 And T <= 145 Then
                                            ' Rt1_1 is advanced only while it lies in 0 to 131, so
                                            ' a negative value never moves; each If below tests
                                            ' the value already advanced in this frame.
                                            If ch_Teki1_1_Rt1_1(T) >= 0 And ch_Teki1_1_Rt1_1(T) <= 131 Then ch_Teki1_1_Rt1_1(T) += 1
                                            If ch_Teki1_1_Rt1_1(T) >= 1 And ch_Teki1_1_Rt1_1(T) <= 10 Then ch_Teki1_1_Rt1_2(T) += 1
                                            If ch_Teki1_1_Rt1_1(T) >= 21 And ch_Teki1_1_Rt1_1(T) <= 100 Then ch_Teki1_1_Rt1_5(T) += 1
                                            If ch_Teki1_1_Rt1_1(T) >= 21 And ch_Teki1_1_Rt1_1(T) <= 30 Then ch_Teki1_1_Rt1_3(T) += 1
                                            If ch_Teki1_1_Rt1_1(T) >= 91 And ch_Teki1_1_Rt1_1(T) <= 100 Then ch_Teki1_1_Rt1_3(T) -= 1
                                            If ch_Teki1_1_Rt1_1(T) >= 111 And ch_Teki1_1_Rt1_1(T) <= 120 Then ch_Teki1_1_Rt1_2(T) -= 1
                                            ' When the count reaches 131 it is pinned at 132 and
                                            ' Rt1_5 is cleared; because 132 is outside the
                                            ' 0-to-131 increment range, every later frame repeats
                                            ' this assignment and the sequence does not restart
                                            ' unless Rt1_1 is set back into 0 to 131.
                                            If ch_Teki1_1_Rt1_1(T) >= 131 Then
                                                ch_Teki1_1_Rt1_5(T) = 0
                                                ch_Teki1_1_Rt1_1(T) = 132
                                            End If
                                        End If
                                        ' The second half runs exactly the same one-shot sequence
                                        ' as the first.
                                        If T >= 146 And T <= 165 Then
                                            If ch_Teki1_1_Rt1_1(T) >= 0 And ch_Teki1_1_Rt1_1(T) <= 131 Then ch_Teki1_1_Rt1_1(T) += 1
                                            If ch_Teki1_1_Rt1_1(T) >= 1 And ch_Teki1_1_Rt1_1(T) <= 10 Then ch_Teki1_1_Rt1_2(T) += 1
                                            If ch_Teki1_1_Rt1_1(T) >= 21 And ch_Teki1_1_Rt1_1(T) <= 100 Then ch_Teki1_1_Rt1_5(T) += 1
                                            If ch_Teki1_1_Rt1_1(T) >= 21 And ch_Teki1_1_Rt1_1(T) <= 30 Then ch_Teki1_1_Rt1_3(T) += 1
                                            If ch_Teki1_1_Rt1_1(T) >= 91 And ch_Teki1_1_Rt1_1(T) <= 100 Then ch_Teki1_1_Rt1_3(T) -= 1
                                            If ch_Teki1_1_Rt1_1(T) >= 111 And ch_Teki1_1_Rt1_1(T) <= 120 Then ch_Teki1_1_Rt1_2(T) -= 1
                                            If ch_Teki1_1_Rt1_1(T) >= 131 Then
                                                ch_Teki1_1_Rt1_5(T) = 0
                                                ch_Teki1_1_Rt1_1(T) = 132
                                            End If
                                        End If
                                    End If

                                End If
                                ' For m_Back_No 5 to 8 the sequence repeats instead of stopping.
                                ' Rt1_2 and Rt1_3 each rise by 10 and fall by 10 per cycle, but
                                ' Rt1_5 gains 30 (frames 11 to 40) and Rt1_4 gains 40 (frames 51
                                ' to 90) each cycle and neither is reset here, so both keep
                                ' growing from one cycle to the next.
                                If m_Back_No >= 5 And m_Back_No <= 8 Then
                                    If ch_Teki1_1_Py(T) >= 70 Then
                                        If T >= 126 And T <= 145 Then
                                            ' Unlike the 1-to-4 sequence, Rt1_1 is incremented
                                            ' with no range check, so any starting value, even a
                                            ' negative one, eventually climbs to the reset at 641.
                                            ch_Teki1_1_Rt1_1(T) += 1
                                            ' In a single-line If, statements joined by a colon
                                            ' all belong to the Then part, so both Rt1_2 and Rt1_5
                                            ' change only in frames 11 to 20.
                                            If ch_Teki1_1_Rt1_1(T) >= 11 And ch_Teki1_1_Rt1_1(T) <= 20 Then ch_Teki1_1_Rt1_2(T) += 1 : ch_Teki1_1_Rt1_5(T) += 1
                                            If ch_Teki1_1_Rt1_1(T) >= 21 And ch_Teki1_1_Rt1_1(T) <= 30 Then ch_Teki1_1_Rt1_5(T) += 1
                                            If ch_Teki1_1_Rt1_1(T) >= 31 And ch_Teki1_1_Rt1_1(T) <= 40 Then ch_Teki1_1_Rt1_3(T) += 1 : ch_Teki1_1_Rt1_5(T) += 1
                                            ' The three Rt1_4 ranges, 51 to 60, 61 to 80 and 81 to
                                            ' 90, together add one per frame for every frame from
                                            ' 51 to 90.
                                            If ch_Teki1_1_Rt1_1(T) >= 51 And ch_Teki1_1_Rt1_1(T) <= 60 Then ch_Teki1_1_Rt1_4(T) += 1
                                            If ch_Teki1_1_Rt1_1(T) >= 61 And ch_Teki1_1_Rt1_1(T) <= 80 Then ch_Teki1_1_Rt1_4(T) += 1
                                            If ch_Teki1_1_Rt1_1(T) >= 81 And ch_Teki1_1_Rt1_1(T) <= 90 Then ch_Teki1_1_Rt1_4(T) += 1
                                            If ch_Teki1_1_Rt1_1(T) >= 101 And ch_Teki1_1_Rt1_1(T) <= 110 Then ch_Teki1_1_Rt1_3(T) -= 1
                                            If ch_Teki1_1_Rt1_1(T) >= 121 And ch_Teki1_1_Rt1_1(T) <= 130 Then ch_Teki1_1_Rt1_2(T) -= 1

                                            ' When the count reaches 641 it is set back to 0 in
                                            ' the same frame, and the next frame increments it to
                                            ' 1, so one cycle is 641 frames, covering the values 0
                                            ' through 640.
                                            If ch_Teki1_1_Rt1_1(T) >= 641 Then ch_Teki1_1_Rt1_1(T) = 0
                                        End If
                                        ' The second half repeats the cyclic sequence unchanged.
                                        If T >= 146 And T <= 165 Then
                                            ch_Teki1_1_Rt1_1(T) += 1
                                            If ch_Teki1_1_Rt1_1(T) >= 11 And ch_Teki1_1_Rt1_1(T) <= 20 Then ch_Teki1_1_Rt1_2(T) += 1 : ch_Teki1_1_Rt1_5(T) += 1
                                            If ch_Teki1_1_Rt1_1(T) >= 21 And ch_Teki1_1_Rt1_1(T) <= 30 Then ch_Teki1_1_Rt1_5(T) += 1
                                            If ch_Teki1_1_Rt1_1(T) >= 31 And ch_Teki1_1_Rt1_1(T) <= 40 Then ch_Teki1_1_Rt1_3(T) += 1 : ch_Teki1_1_Rt1_5(T) += 1
                                            If ch_Teki1_1_Rt1_1(T) >= 51 And ch_Teki1_1_Rt1_1(T) <= 60 Then ch_Teki1_1_Rt1_4(T) += 1
                                            If ch_Teki1_1_Rt1_1(T) >= 61 And ch_Teki1_1_Rt1_1(T) <= 80 Then ch_Teki1_1_Rt1_4(T) += 1
                                            If ch_Teki1_1_Rt1_1(T) >= 81 And ch_Teki1_1_Rt1_1(T) <= 90 Then ch_Teki1_1_Rt1_4(T) += 1
                                            If ch_Teki1_1_Rt1_1(T) >= 101 And ch_Teki1_1_Rt1_1(T) <= 110 Then ch_Teki1_1_Rt1_3(T) -= 1
                                            If ch_Teki1_1_Rt1_1(T) >= 121 And ch_Teki1_1_Rt1_1(T) <= 130 Then ch_Teki1_1_Rt1_2(T) -= 1

                                            If ch_Teki1_1_Rt1_1(T) >= 641 Then ch_Teki1_1_Rt1_1(T) = 0
                                        End If
                                    End If
                                End If
                                ' Odd m_Back_No values reach this block, but only m_Back_No 1
                                ' draws sprites in it; for the other odd values the Rot1_2
                                ' stepping from Py 140 still takes place.
                                If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
                                    ' Rotation starts only at Py 140, while the counters above
                                    ' already run from Py 70.
                                    If ch_Teki1_1_Py(T) >= 140 Then '2023/11/27　変更　Py()=>Py()
                                        If T >= 126 And T <= 145 Then
                                            ' A new matrix is built each frame, so the turn does
                                            ' not build up in the matrix; the accumulated angle
                                            ' lives only in Rot1_2.
                                            Dim gm1 As New Drawing2D.Matrix()
                                            ' The bearing is Atan2, in radians, from the enemy
                                            ' point (Px + 30, Py + 15) to the player point
                                            ' (Jiki_Px + 30, Jiki_Py + 30). With the player at
                                            ' (100, 300) and the enemy at (100, 150): dy = 330 -
                                            ' 165 = 165 and dx = 130 - 130 = 0, so the bearing is
                                            ' π/2, about 1.57.
                                            If ch_Teki1_1_Rot1_1(T) >= 0 + Math.Atan2((ch_Jiki1_1_Py + (60 \ 2)) - (ch_Teki1_1_Py(T) + (30 \ 2)), (ch_Jiki1_1_Px + (60 \ 2)) - (ch_Teki1_1_Px(T) + (60 \ 2))) Then
                                                ' With ordinary numbers one of the two branches
                                                ' always runs, since the ElseIf test is the
                                                ' complement of the If, so Rot1_2 moves by one
                                                ' degree every frame. It goes up while the stored
                                                ' Rot1_1 is at or above the bearing and down while
                                                ' it is below.
                                                ch_Teki1_1_Rot1_2(T) += 1
                                            ElseIf ch_Teki1_1_Rot1_1(T) < 0 + Math.Atan2((ch_Jiki1_1_Py + (60 \ 2)) - (ch_Teki1_1_Py(T) + (30 \ 2)), (ch_Jiki1_1_Px + (60 \ 2)) - (ch_Teki1_1_Px(T) + (60 \ 2))) Then
                                                ch_Teki1_1_Rot1_2(T) -= 1
                                            End If
                                            ' Matrix.RotateAt takes degrees, so Rot1_2 is used
                                            ' directly as a degree angle, turning everything drawn
                                            ' through this Graphics about (Px + 15, Py + 15), the
                                            ' middle of a 30-by-30 box at the enemy position; a
                                            ' Rot1_2 of 90 gives a quarter turn.
                                            gm1.RotateAt(ch_Teki1_1_Rot1_2(T), New Point(ch_Teki1_1_Px(T) + (30 \ 2), ch_Teki1_1_Py(T) + (30 \ 2)))
                                            ' A fresh Graphics on CanvasWork for each block keeps
                                            ' this rotation from applying to any other enemy or
                                            ' block.
                                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                            g.Transform = gm1

                                            ' Only m_Back_No 1 draws the weapon pair here.
                                            If m_Back_No = 1 Then
                                                ' m_GameTime splits at 1600: up to 1599 only the
                                                ' upper pair is drawn, and from 1600 on the lower
                                                ' pair is added; the two tests cover every integer
                                                ' time with no overlap.
                                                If m_GameTime <= 1600 - 1 Then
                                                    ''underwater
                                                    g.DrawImage(PicHou0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 3 - 18 - ch_Teki1_1_Rt1_2(T), ch_Teki1_1_Py(T) - 25 - +ch_Teki1_1_Rt1_3(T)), New Size(36, 50)), New Rectangle(New Point(0, 0), New Size(36, 50)), GraphicsUnit.Pixel)
                                                    ' Mirror of the draw above: the left sprite's x is
                                                    ' Px - 21 - Rt1_2 and this one's is Px + 15 + Rt1_2,
                                                    ' so the two 36-wide sprites sit symmetric about Px
                                                    ' + 15, the pivot's x. With Rt1_2 = 10 they are at
                                                    ' Px - 31 and Px + 25, 20 pixels further apart than
                                                    ' at 0, and their y, Py - 25 - Rt1_3, lifts both as
                                                    ' Rt1_3 rises.
                                                    g.DrawImage(PicHou0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 3 + 18 + ch_Teki1_1_Rt1_2(T), ch_Teki1_1_Py(T) - 25 - +ch_Teki1_1_Rt1_3(T)), New Size(36, 50)), New Rectangle(New Point(0, 0), New Size(36, 50)), GraphicsUnit.Pixel)
                                                End If
                                                ' From time 1600 both pairs are drawn, the lower
                                                ' pair first, so the upper pair paints over any
                                                ' overlap.
                                                If m_GameTime >= 1600 Then
                                                    ''underwater  2個目
                                                    g.DrawImage(PicHou0_2.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) + 2 - 13 - ch_Teki1_1_Rt1_3(T), ch_Teki1_1_Py(T) + (25) + ch_Teki1_1_Rt1_4(T)), New Size(26, 50)), New Rectangle(New Point(0, 0), New Size(26, 50)), GraphicsUnit.Pixel)
                                                    ' The lower pair is 26 wide, with left x = Px - 11 -
                                                    ' Rt1_3 and right x = Px + 15 + Rt1_3, so it is also
                                                    ' symmetric about Px + 15 but spreads with Rt1_3
                                                    ' rather than Rt1_2. Its y = Py + 25 + Rt1_4 moves
                                                    ' it down as Rt1_4 grows; Rt1_4 changes only in the
                                                    ' 5-to-8 counter block, so for m_Back_No 1 it keeps
                                                    ' whatever value it already had.
                                                    g.DrawImage(PicHou0_2.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) + 2 + 13 + ch_Teki1_1_Rt1_3(T), ch_Teki1_1_Py(T) + (25) + ch_Teki1_1_Rt1_4(T)), New Size(26, 50)), New Rectangle(New Point(0, 0), New Size(26, 50)), GraphicsUnit.Pixel)
                                                    ''underwater
                                                    g.DrawImage(PicHou0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 3 - 18 - ch_Teki1_1_Rt1_2(T), ch_Teki1_1_Py(T) - 25 - +ch_Teki1_1_Rt1_3(T)), New Size(36, 50)), New Rectangle(New Point(0, 0), New Size(36, 50)), GraphicsUnit.Pixel)
                                                    g.DrawImage(PicHou0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 3 + 18 + ch_Teki1_1_Rt1_2(T), ch_Teki1_1_Py(T) - 25 - +ch_Teki1_1_Rt1_3(T)), New Size(36, 50)), New Rectangle(New Point(0, 0), New Size(36, 50)), GraphicsUnit.Pixel)
                                                End If
                                            End If
                                            ' Both objects are released inside the T test, so each
                                            ' enemy's draw leaves no Graphics open on CanvasWork.
                                            g.Dispose()
                                            gm1.Dispose()
                                        End If
                                        ' The second half draws the same sprites, but the bearing
                                        ' it compares against is shifted by π/2, a quarter turn in
                                        ' radians.
                                        If T >= 146 And T <= 165 Then
                                            Dim gm1 As New Drawing2D.Matrix()
                                            ' Using the same positions as the first half, player
                                            ' (100, 300) and enemy (100, 150), the bearing becomes
                                            ' π/2 + π/2 = π, about 3.14. A stored Rot1_1 of 2
                                            ' would therefore step Rot1_2 up in the first half but
                                            ' down here.
                                            If ch_Teki1_1_Rot1_1(T) >= Math.PI / 2 + Math.Atan2((ch_Jiki1_1_Py + (60 \ 2)) - (ch_Teki1_1_Py(T) + (30 \ 2)), (ch_Jiki1_1_Px + (60 \ 2)) - (ch_Teki1_1_Px(T) + (60 \ 2))) Then
                                                ch_Teki1_1_Rot1_2(T) += 1
                                            ElseIf ch_Teki1_1_Rot1_1(T) < Math.PI / 2 + Math.Atan2((ch_Jiki1_1_Py + (60 \ 2)) - (ch_Teki1_1_Py(T) + (30 \ 2)), (ch_Jiki1_1_Px + (60 \ 2)) - (ch_Teki1_1_Px(T) + (60 \ 2))) Then
                                                ch_Teki1_1_Rot1_2(T) -= 1
                                            End If
                                            gm1.RotateAt(ch_Teki1_1_Rot1_2(T), New Point(ch_Teki1_1_Px(T) + (30 \ 2), ch_Teki1_1_Py(T) + (30 \ 2)))
                                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                            g.Transform = gm1
                                            ' The drawing is identical to the first half's,
                                            ' including the split at time 1600.
                                            If m_Back_No = 1 Then
                                                If m_GameTime <= 1600 - 1 Then
                                                    ''underwater
                                                    g.DrawImage(PicHou0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 3 - 18 - ch_Teki1_1_Rt1_2(T), ch_Teki1_1_Py(T) - 25 - +ch_Teki1_1_Rt1_3(T)), New Size(36, 50)), New Rectangle(New Point(0, 0), New Size(36, 50)), GraphicsUnit.Pixel)
                                                    g.DrawImage(PicHou0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 3 + 18 + ch_Teki1_1_Rt1_2(T), ch_Teki1_1_Py(T) - 25 - +ch_Teki1_1_Rt1_3(T)), New Size(36, 50)), New Rectangle(New Point(0, 0), New Size(36, 50)), GraphicsUnit.Pixel)
                                                End If
                                                If m_GameTime >= 1600 Then
                                                    ''underwater  2個目
                                                    g.DrawImage(PicHou0_2.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) + 2 - 13 - ch_Teki1_1_Rt1_3(T), ch_Teki1_1_Py(T) + (25) + ch_Teki1_1_Rt1_4(T)), New Size(26, 50)), New Rectangle(New Point(0, 0), New Size(26, 50)), GraphicsUnit.Pixel)
                                                    g.DrawImage(PicHou0_2.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) + 2 + 13 + ch_Teki1_1_Rt1_3(T), ch_Teki1_1_Py(T) + (25) + ch_Teki1_1_Rt1_4(T)), New Size(26, 50)), New Rectangle(New Point(0, 0), New Size(26, 50)), GraphicsUnit.Pixel)
                                                    ''underwater
                                                    g.DrawImage(PicHou0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 3 - 18 - ch_Teki1_1_Rt1_2(T), ch_Teki1_1_Py(T) - 25 - +ch_Teki1_1_Rt1_3(T)), New Size(36, 50)), New Rectangle(New Point(0, 0), New Size(36, 50)), GraphicsUnit.Pixel)
                                                    g.DrawImage(PicHou0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 3 + 18 + ch_Teki1_1_Rt1_2(T), ch_Teki1_1_Py(T) - 25 - +ch_Teki1_1_Rt1_3(T)), New Size(36, 50)), New Rectangle(New Point(0, 0), New Size(36, 50)), GraphicsUnit.Pixel)
                                                End If
                                            End If
                                            g.Dispose()
                                            gm1.Dispose()
                                        End If
                                        If m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
                                        End If
                                    Else
                                        ' Below 140 the m_Back_No 1 sprites are drawn through
                                        ' one fresh Graphics object with no transform, so they appear
                                        ' unrotated.
                                        If m_Back_No = 1 Then
                                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                            ' The same 1600 split and the same positions as the
                                            ' rotated path apply, so a sprite keeps its place as
                                            ' Py crosses 140 and only its turn changes.
                                            If m_GameTime <= 1600 - 1 Then
                                                ''underwater
                                                g.DrawImage(PicHou0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 3 - 18 - ch_Teki1_1_Rt1_2(T), ch_Teki1_1_Py(T) - 25 - +ch_Teki1_1_Rt1_3(T)), New Size(36, 50)), New Rectangle(New Point(0, 0), New Size(36, 50)), GraphicsUnit.Pixel)
                                                g.DrawImage(PicHou0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 3 + 18 + ch_Teki1_1_Rt1_2(T), ch_Teki1_1_Py(T) - 25 - +ch_Teki1_1_Rt1_3(T)), New Size(36, 50)), New Rectangle(New Point(0, 0), New Size(36, 50)), GraphicsUnit.Pixel)
                                            End If
                                            If m_GameTime >= 1600 Then
                                                ''underwater  2個目
                                                g.DrawImage(PicHou0_2.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) + 2 - 13 - ch_Teki1_1_Rt1_3(T), ch_Teki1_1_Py(T) + (25) + ch_Teki1_1_Rt1_4(T)), New Size(26, 50)), New Rectangle(New Point(0, 0), New Size(26, 50)), GraphicsUnit.Pixel)
                                                g.DrawImage(PicHou0_2.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) + 2 + 13 + ch_Teki1_1_Rt1_3(T), ch_Teki1_1_Py(T) + (25) + ch_Teki1_1_Rt1_4(T)), New Size(26, 50)), New Rectangle(New Point(0, 0), New Size(26, 50)), GraphicsUnit.Pixel)
                                                ''underwater
                                                g.DrawImage(PicHou0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 3 - 18 - ch_Teki1_1_Rt1_2(T), ch_Teki1_1_Py(T) - 25 - +ch_Teki1_1_Rt1_3(T)), New Size(36, 50)), New Rectangle(New Point(0, 0), New Size(36, 50)), GraphicsUnit.Pixel)
                                                g.DrawImage(PicHou0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 3 + 18 + ch_Teki1_1_Rt1_2(T), ch_Teki1_1_Py(T) - 25 - +ch_Teki1_1_Rt1_3(T)), New Size(36, 50)), New Rectangle(New Point(0, 0), New Size(36, 50)), GraphicsUnit.Pixel)
                                            End If
                                            g.Dispose()
                                        End If
                                        If m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
                                        End If
                                    End If
                                End If
                                If m_Back_No = 2 Then

                                End If

                                ' For m_Back_No 4, 6 and 8 from Py 70, Rot1_2 follows the same
                                ' one-degree stepping, but against a bearing plus π, measured from
                                ' the enemy point (Px + 15, Py + 15) to the player point (Jiki_Px
                                ' + 30, Jiki_Py + 25).
                                If m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                                    If ch_Teki1_1_Py(T) >= 70 Then

                                        Dim gm1 As New Drawing2D.Matrix()
                                        ' Example: with the player at (100, 300) and the enemy at
                                        ' (100, 150), dy = 325 - 165 = 160 and dx = 130 - 115 =
                                        ' 15, so Atan2 is about 1.48 and the compared value is
                                        ' about 1.48 + 3.14 = 4.62.
                                        If ch_Teki1_1_Rot1_1(T) >= Math.PI + Math.Atan2((ch_Jiki1_1_Py + (50 \ 2)) - (ch_Teki1_1_Py(T) + (30 \ 2)), (ch_Jiki1_1_Px + (60 \ 2)) - (ch_Teki1_1_Px(T) + (30 \ 2))) Then
                                            ch_Teki1_1_Rot1_2(T) += 1

                                        ElseIf ch_Teki1_1_Rot1_1(T) < Math.PI + Math.Atan2((ch_Jiki1_1_Py + (50 \ 2)) - (ch_Teki1_1_Py(T) + (30 \ 2)), (ch_Jiki1_1_Px + (60 \ 2)) - (ch_Teki1_1_Px(T) + (30 \ 2))) Then

                                            ch_Teki1_1_Rot1_2(T) -= 1
                                        End If
                                        gm1.RotateAt(1 * ch_Teki1_1_Rot1_2(T), New Point(ch_Teki1_1_Px(T) + (30 \ 2), ch_Teki1_1_Py(T) + (30 \ 2)))
                                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                        g.Transform = gm1
                                        g.Dispose()
                                        gm1.Dispose()

                                    Else

                                    End If

                                End If
                                ' Laser block for m_Back_No 1 to 4, limited to Py from 90 up to
                                ' m_Screen_Height + 150. It runs after the odd m_Back_No block, so for 1 the
                                ' laser and barrel are drawn over those sprites.
                                If m_Back_No >= 1 And m_Back_No <= 4 Then
                                    ' Outside this range, the Else branch below draws only the
                                    ' barrel, unrotated and without a laser.
                                    If ch_Teki1_1_Py(T) >= 90 And ch_Teki1_1_Py(T) <= m_Screen_Height + 150 Then
                                        If T >= 126 And T <= 145 Then
                                            Dim gm1 As New Drawing2D.Matrix()
                                            ' Rot1_1 is an Integer, so it takes the bearing rounded
                                            ' here and is then compared with the same expression.
                                            ' Rot1_3 rises by one in a frame where the bearing
                                            ' rounds up and falls by one where it rounds down, so
                                            ' the column sweeps. In the earlier rotation blocks, the
                                            ' comparisons for m_Back_No 1 and 3 read the Rot1_1
                                            ' stored on the previous frame.
                                            ch_Teki1_1_Rot1_1(T) = 0 + Math.Atan2((ch_Jiki1_1_Py + (60 \ 2)) - (ch_Teki1_1_Py(T) + (30 \ 2)), (ch_Jiki1_1_Px + (60 \ 2)) - (ch_Teki1_1_Px(T) + (30 \ 2)))
                                            ' Example: with the player at (100, 300) and the enemy
                                            ' at (100, 150), dy = 330 - 165 = 165 and dx = 130 -
                                            ' 115 = 15, so the bearing is about 1.48; this block
                                            ' measures from Px + 15, where the odd-number block
                                            ' uses Px + 30.
                                            If ch_Teki1_1_Rot1_1(T) >= 0 + Math.Atan2((ch_Jiki1_1_Py + (60 \ 2)) - (ch_Teki1_1_Py(T) + (30 \ 2)), (ch_Jiki1_1_Px + (60 \ 2)) - (ch_Teki1_1_Px(T) + (30 \ 2))) Then
                                                ch_Teki1_1_Rot1_3(T) += 1
                                            ElseIf ch_Teki1_1_Rot1_1(T) < 0 + Math.Atan2((ch_Jiki1_1_Py + (60 \ 2)) - (ch_Teki1_1_Py(T) + (30 \ 2)), (ch_Jiki1_1_Px + (60 \ 2)) - (ch_Teki1_1_Px(T) + (30 \ 2))) Then
                                                ch_Teki1_1_Rot1_3(T) -= 1
                                            End If
                                            ' Rot1_3, not Rot1_2, sets the laser's turn, so the
                                            ' column and the odd-block sprites can point in
                                            ' different directions even though both turn about (Px
                                            ' + 15, Py + 15).
                                            gm1.RotateAt(1 * ch_Teki1_1_Rot1_3(T), New Point(ch_Teki1_1_Px(T) + (30 \ 2), ch_Teki1_1_Py(T) + (30 \ 2)))
                                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                            g.Transform = gm1

                                            'レーザー表示
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 10 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            ' Together with the draw above, twelve 18-by-46
                                            ' segments share x = Px + 6 (15 - 9, which centres 18
                                            ' pixels on the 30-pixel body) and sit at y = Py - 8 +
                                            ' k × 10 × Rt1_5 for k = 1 to 12. With Rt1_5 = 0 all
                                            ' twelve overlap at Py - 8; with Rt1_5 = 3 the offsets
                                            ' are 30, 60 … 360; from Rt1_5 = 5 the 50-pixel step
                                            ' exceeds the 46-pixel height, so gaps appear between
                                            ' segments.
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 20 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 30 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 40 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 50 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 60 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 70 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 80 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 90 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            ' In the 1-to-4 sequence Rt1_5 reaches 80, which puts
                                            ' the last segment at Py - 8 + 9600; at frame 131
                                            ' Rt1_5 is cleared and the whole column collapses back
                                            ' onto Py - 8.
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 100 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 110 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 120 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            ' Rt1_1 from 21 to 40 is the firing window; in the
                                            ' 1-to-4 sequence it is passed once and lasts twenty
                                            ' frames.
                                            If ch_Teki1_1_Rt1_1(T) >= 21 And ch_Teki1_1_Rt1_1(T) <= 40 Then
                                                ' ystd2 refers to the shared generator rather than a
                                                ' new one, so the two Next calls below take
                                                ' successive values and the flash and barrel shake
                                                ' independently.
                                                Dim ystd2 As Random = m_Teki1_1_JitterRnd
                                                ' The flash sprite is 30 by 22 at x = Px and y = Py
                                                ' + 115 (−45 + 42 + 118) minus 0 to 9, which lands
                                                ' it at the bottom of the 120-tall barrel, since the
                                                ' barrel spans Py - 3 to Py + 117.
                                                g.DrawImage(PicHou0_6.Image, ch_Teki1_1_Px(T), ch_Teki1_1_Py(T) - 45 + 42 + 118 - ystd2.Next(10), 30, 22)
                                                ' The barrel under-layer is 50 by 120 at (Px - 10,
                                                ' Py - 3), lifted by 0 to 9 pixels; x = Px - 10
                                                ' centres the 50-pixel width on Px + 15.
                                                g.DrawImage(PicHou0_00.Image, ch_Teki1_1_Px(T) - 10, ch_Teki1_1_Py(T) - 45 + 42 - ystd2.Next(10), 50, 120)
                                            Else
                                                ' Outside the firing window the under-layer sits
                                                ' still at Py - 3.
                                                g.DrawImage(PicHou0_00.Image, ch_Teki1_1_Px(T) - 10, ch_Teki1_1_Py(T) - 45 + 42, 50, 120)
                                            End If
                                            ' PicHou0_0 is drawn last in the fixed barrel
                                            ' rectangle, so it covers the shaking layer and the
                                            ' flash wherever they overlap.
                                            g.DrawImage(PicHou0_0.Image, ch_Teki1_1_Px(T) - 10, ch_Teki1_1_Py(T) - 45 + 42, 50, 120)
                                            g.Dispose()
                                            gm1.Dispose()
                                        End If
                                        ' The second half draws the same laser and barrel; only
                                        ' its bearing offset differs.
                                        If T >= 146 And T <= 165 Then
                                            Dim gm1 As New Drawing2D.Matrix()
                                            ' The second half adds three quarter-turns (3π/2) to
                                            ' the bearing instead of 0. The >= test again compares
                                            ' the rounded bearing with itself, as above.
                                            ch_Teki1_1_Rot1_1(T) = (Math.PI / 2) * 3 + Math.Atan2((ch_Jiki1_1_Py + (60 \ 2)) - (ch_Teki1_1_Py(T) + (30 \ 2)), (ch_Jiki1_1_Px + (60 \ 2)) - (ch_Teki1_1_Px(T) + (30 \ 2)))
                                            If ch_Teki1_1_Rot1_1(T) >= (Math.PI / 2) * 3 + Math.Atan2((ch_Jiki1_1_Py + (60 \ 2)) - (ch_Teki1_1_Py(T) + (30 \ 2)), (ch_Jiki1_1_Px + (60 \ 2)) - (ch_Teki1_1_Px(T) + (30 \ 2))) Then
                                                ch_Teki1_1_Rot1_3(T) += 1
                                            ElseIf ch_Teki1_1_Rot1_1(T) < (Math.PI / 2) * 3 + Math.Atan2((ch_Jiki1_1_Py + (60 \ 2)) - (ch_Teki1_1_Py(T) + (30 \ 2)), (ch_Jiki1_1_Px + (60 \ 2)) - (ch_Teki1_1_Px(T) + (30 \ 2))) Then
                                                ch_Teki1_1_Rot1_3(T) -= 1
                                            End If
                                            gm1.RotateAt(1 * ch_Teki1_1_Rot1_3(T), New Point(ch_Teki1_1_Px(T) + (30 \ 2), ch_Teki1_1_Py(T) + (30 \ 2)))
                                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                            g.Transform = gm1

                                            'レーザー表示
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 10 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 20 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 30 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 40 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 50 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 60 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 70 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 80 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 90 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 100 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 110 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            g.DrawImage(PicHou0_5.Image, ch_Teki1_1_Px(T) + 30 \ 2 - 18 \ 2, ch_Teki1_1_Py(T) - 8 + 120 * ch_Teki1_1_Rt1_5(T), 18, 46)
                                            ' The same 21-to-40 firing window and the same shared
                                            ' jitter apply as in the first half.
                                            If ch_Teki1_1_Rt1_1(T) >= 21 And ch_Teki1_1_Rt1_1(T) <= 40 Then
                                                Dim ystd2 As Random = m_Teki1_1_JitterRnd
                                                g.DrawImage(PicHou0_6.Image, ch_Teki1_1_Px(T), ch_Teki1_1_Py(T) - 45 + 42 + 118 - ystd2.Next(10), 30, 22)
                                                g.DrawImage(PicHou0_00.Image, ch_Teki1_1_Px(T) - 10, ch_Teki1_1_Py(T) - 45 + 42 - ystd2.Next(10), 50, 120)
                                            Else
                                                g.DrawImage(PicHou0_00.Image, ch_Teki1_1_Px(T) - 10, ch_Teki1_1_Py(T) - 45 + 42, 50, 120)
                                            End If
                                            g.DrawImage(PicHou0_0.Image, ch_Teki1_1_Px(T) - 10, ch_Teki1_1_Py(T) - 45 + 42, 50, 120)
                                            g.Dispose()
                                            gm1.Dispose()

                                        End If
                                    Else


                                        ' This fallback covers Py below 90 or above
                                        ' m_Screen_Height + 150 and draws the barrel with no
                                        ' transform and no laser.
                                        If T >= 126 And T <= 145 Then
                                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                            ' When Rt1_1 is 1 to 10, the under-layer slides down:
                                            ' y = Py - 23 + 2 × Rt1_2. In the 1-to-4 sequence,
                                            ' with Rt1_2 starting at 0, frame 1 gives Py - 21 and
                                            ' frame 10 gives Py - 3, the resting position used
                                            ' afterwards. Because the counters run only from Py
                                            ' 70, on this path the slide appears only while Py is
                                            ' at least 70.
                                            If ch_Teki1_1_Rt1_1(T) >= 1 And ch_Teki1_1_Rt1_1(T) <= 10 Then g.DrawImage(PicHou0_00.Image, ch_Teki1_1_Px(T) - 10, ch_Teki1_1_Py(T) - 45 + 42 - 20 + (2 * ch_Teki1_1_Rt1_2(T)), 50, 120) Else g.DrawImage(PicHou0_00.Image, ch_Teki1_1_Px(T) - 10, ch_Teki1_1_Py(T) - 45 + 42, 50, 120)
                                            ' The top layer stays at Py - 3 throughout, so the
                                            ' slide moves only the layer beneath it.
                                            g.DrawImage(PicHou0_0.Image, ch_Teki1_1_Px(T) - 10, ch_Teki1_1_Py(T) - 45 + 42, 50, 120)
                                            g.Dispose()
                                        End If
                                        ' The second half is drawn the same way.
                                        If T >= 146 And T <= 165 Then
                                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                            If ch_Teki1_1_Rt1_1(T) >= 1 And ch_Teki1_1_Rt1_1(T) <= 10 Then g.DrawImage(PicHou0_00.Image, ch_Teki1_1_Px(T) - 10, ch_Teki1_1_Py(T) - 45 + 42 - 20 + (2 * ch_Teki1_1_Rt1_2(T)), 50, 120) Else g.DrawImage(PicHou0_00.Image, ch_Teki1_1_Px(T) - 10, ch_Teki1_1_Py(T) - 45 + 42, 50, 120)
                                            g.DrawImage(PicHou0_0.Image, ch_Teki1_1_Px(T) - 10, ch_Teki1_1_Py(T) - 45 + 42, 50, 120)
                                            g.Dispose()
                                        End If

                                    End If
                                End If

                                ' For m_Back_No 2 and 3 the enemy bodies are drawn after the
                                ' weapons, so they appear on top of the laser and barrel. The four
                                ' T groups below share one drawing and differ only in the bearing
                                ' offset, 0 for slots 126 to 145 and π/2 for 146 to 165.
                                If m_Back_No = 2 Or m_Back_No = 3 Then
                                    ' As in the odd-number block, rotation starts at Py 140, and
                                    ' the Else branch draws the bodies unrotated below that.
                                    If ch_Teki1_1_Py(T) >= 140 Then '2023/11/27　変更　Py()=>Py()
                                        If T >= 126 And T <= 130 Then  'S-1型
                                            Dim gm1 As New Drawing2D.Matrix()
                                            ' Rot1_2 is stepped here against the same bearing as
                                            ' in the odd-number block. For m_Back_No 3, which
                                            ' passes through both blocks, Rot1_2 can therefore
                                            ' move two degrees in one frame, or return to where it
                                            ' started if the two comparisons disagree after the
                                            ' laser block has stored a new Rot1_1.
                                            If ch_Teki1_1_Rot1_1(T) >= 0 + Math.Atan2((ch_Jiki1_1_Py + (60 \ 2)) - (ch_Teki1_1_Py(T) + (30 \ 2)), (ch_Jiki1_1_Px + (60 \ 2)) - (ch_Teki1_1_Px(T) + (60 \ 2))) Then
                                                ch_Teki1_1_Rot1_2(T) += 1
                                            ElseIf ch_Teki1_1_Rot1_1(T) < 0 + Math.Atan2((ch_Jiki1_1_Py + (60 \ 2)) - (ch_Teki1_1_Py(T) + (30 \ 2)), (ch_Jiki1_1_Px + (60 \ 2)) - (ch_Teki1_1_Px(T) + (60 \ 2))) Then
                                                ch_Teki1_1_Rot1_2(T) -= 1
                                            End If
                                            ' The body turns about the same pivot (Px + 15, Py +
                                            ' 15) as the weapons.
                                            gm1.RotateAt(ch_Teki1_1_Rot1_2(T), New Point(ch_Teki1_1_Px(T) + (30 \ 2), ch_Teki1_1_Py(T) + (30 \ 2)))
                                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                            g.Transform = gm1
                                            ' The source and destination rectangles are the same
                                            ' size, so the top-left region of each image is copied
                                            ' unscaled. m_Back_No 2 uses a 70-pixel body at (Px -
                                            ' 20, Py - 45) before time 1600 and an 80-pixel body
                                            ' at (Px - 25, Py - 50) from then on; both centre on
                                            ' (Px + 15, Py - 10), so the larger sprite grows
                                            ' around the same point.
                                            If m_Back_No = 2 Then
                                                If m_GameTime <= 1600 - 1 Then
                                                    ''TEKI
                                                    g.DrawImage(PicTeki1_0_4.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 20, ch_Teki1_1_Py(T) - 45), New Size(70, 70)), New Rectangle(New Point(0, 0), New Size(70, 70)), GraphicsUnit.Pixel)
                                                End If
                                                If m_GameTime >= 1600 Then
                                                    ''TEKI
                                                    g.DrawImage(PicTeki1_0_5.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 25, ch_Teki1_1_Py(T) - 50), New Size(80, 80)), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                                End If
                                            End If
                                            ' m_Back_No 3 uses a 90-pixel body at (Px - 30, Py -
                                            ' 65), then a 100-pixel body at (Px - 35, Py - 70);
                                            ' both centre on (Px + 15, Py - 20), so at either
                                            ' stage the body stays centred on the pivot's x.
                                            If m_Back_No = 3 Then
                                                If m_GameTime <= 1600 - 1 Then
                                                    ''TEKI
                                                    g.DrawImage(PicTeki1_0_6.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 30, ch_Teki1_1_Py(T) - 65), New Size(90, 90)), New Rectangle(New Point(0, 0), New Size(90, 90)), GraphicsUnit.Pixel)
                                                End If
                                                If m_GameTime >= 1600 Then
                                                    ''TEKI
                                                    g.DrawImage(PicTeki1_0_7.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 35, ch_Teki1_1_Py(T) - 70), New Size(100, 100)), New Rectangle(New Point(0, 0), New Size(100, 100)), GraphicsUnit.Pixel)
                                                End If
                                            End If
                                            g.Dispose()
                                            gm1.Dispose()

                                        End If
                                        ' Slots 131 to 145 repeat the 126-to-130 drawing exactly.
                                        If T >= 131 And T <= 145 Then  'S-2型
                                            Dim gm1 As New Drawing2D.Matrix()
                                            If ch_Teki1_1_Rot1_1(T) >= 0 + Math.Atan2((ch_Jiki1_1_Py + (60 \ 2)) - (ch_Teki1_1_Py(T) + (30 \ 2)), (ch_Jiki1_1_Px + (60 \ 2)) - (ch_Teki1_1_Px(T) + (60 \ 2))) Then
                                                ch_Teki1_1_Rot1_2(T) += 1
                                            ElseIf ch_Teki1_1_Rot1_1(T) < 0 + Math.Atan2((ch_Jiki1_1_Py + (60 \ 2)) - (ch_Teki1_1_Py(T) + (30 \ 2)), (ch_Jiki1_1_Px + (60 \ 2)) - (ch_Teki1_1_Px(T) + (60 \ 2))) Then
                                                ch_Teki1_1_Rot1_2(T) -= 1
                                            End If
                                            gm1.RotateAt(ch_Teki1_1_Rot1_2(T), New Point(ch_Teki1_1_Px(T) + (30 \ 2), ch_Teki1_1_Py(T) + (30 \ 2)))
                                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                            g.Transform = gm1


                                            If m_Back_No = 2 Then
                                                If m_GameTime <= 1600 - 1 Then
                                                    ''TEKI
                                                    g.DrawImage(PicTeki1_0_4.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 20, ch_Teki1_1_Py(T) - 45), New Size(70, 70)), New Rectangle(New Point(0, 0), New Size(70, 70)), GraphicsUnit.Pixel)
                                                End If
                                                If m_GameTime >= 1600 Then
                                                    ''TEKI
                                                    g.DrawImage(PicTeki1_0_5.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 25, ch_Teki1_1_Py(T) - 50), New Size(80, 80)), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                                End If
                                            End If
                                            If m_Back_No = 3 Then
                                                If m_GameTime <= 1600 - 1 Then
                                                    ''TEKI
                                                    g.DrawImage(PicTeki1_0_6.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 30, ch_Teki1_1_Py(T) - 65), New Size(90, 90)), New Rectangle(New Point(0, 0), New Size(90, 90)), GraphicsUnit.Pixel)
                                                End If
                                                If m_GameTime >= 1600 Then
                                                    ''TEKI
                                                    g.DrawImage(PicTeki1_0_7.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 35, ch_Teki1_1_Py(T) - 70), New Size(100, 100)), New Rectangle(New Point(0, 0), New Size(100, 100)), GraphicsUnit.Pixel)
                                                End If
                                            End If
                                            g.Dispose()
                                            gm1.Dispose()
                                        End If
                                        ' Slots 146 to 150 compare against the bearing plus π/2,
                                        ' as the second half does in the odd-number block.
                                        If T >= 146 And T <= 150 Then  'S-3型
                                            Dim gm1 As New Drawing2D.Matrix()
                                            If ch_Teki1_1_Rot1_1(T) >= Math.PI / 2 + Math.Atan2((ch_Jiki1_1_Py + (60 \ 2)) - (ch_Teki1_1_Py(T) + (30 \ 2)), (ch_Jiki1_1_Px + (60 \ 2)) - (ch_Teki1_1_Px(T) + (60 \ 2))) Then
                                                ch_Teki1_1_Rot1_2(T) += 1
                                            ElseIf ch_Teki1_1_Rot1_1(T) < Math.PI / 2 + Math.Atan2((ch_Jiki1_1_Py + (60 \ 2)) - (ch_Teki1_1_Py(T) + (30 \ 2)), (ch_Jiki1_1_Px + (60 \ 2)) - (ch_Teki1_1_Px(T) + (60 \ 2))) Then
                                                ch_Teki1_1_Rot1_2(T) -= 1
                                            End If
                                            gm1.RotateAt(ch_Teki1_1_Rot1_2(T), New Point(ch_Teki1_1_Px(T) + (30 \ 2), ch_Teki1_1_Py(T) + (30 \ 2)))
                                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                            g.Transform = gm1


                                            If m_Back_No = 2 Then
                                                If m_GameTime <= 1600 - 1 Then
                                                    ''TEKI
                                                    g.DrawImage(PicTeki1_0_4.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 20, ch_Teki1_1_Py(T) - 45), New Size(70, 70)), New Rectangle(New Point(0, 0), New Size(70, 70)), GraphicsUnit.Pixel)
                                                End If
                                                If m_GameTime >= 1600 Then
                                                    ''TEKI
                                                    g.DrawImage(PicTeki1_0_5.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 25, ch_Teki1_1_Py(T) - 50), New Size(80, 80)), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                                End If
                                            End If
                                            If m_Back_No = 3 Then
                                                If m_GameTime <= 1600 - 1 Then
                                                    ''TEKI
                                                    g.DrawImage(PicTeki1_0_6.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 30, ch_Teki1_1_Py(T) - 65), New Size(90, 90)), New Rectangle(New Point(0, 0), New Size(90, 90)), GraphicsUnit.Pixel)
                                                End If
                                                If m_GameTime >= 1600 Then
                                                    ''TEKI
                                                    g.DrawImage(PicTeki1_0_7.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 35, ch_Teki1_1_Py(T) - 70), New Size(100, 100)), New Rectangle(New Point(0, 0), New Size(100, 100)), GraphicsUnit.Pixel)
                                                End If
                                            End If
                                            g.Dispose()
                                            gm1.Dispose()

                                        End If
                                        ' Slots 151 to 165 match 146 to 150.
                                        If T >= 151 And T <= 165 Then
                                            Dim gm1 As New Drawing2D.Matrix()
                                            If ch_Teki1_1_Rot1_1(T) >= Math.PI / 2 + Math.Atan2((ch_Jiki1_1_Py + (60 \ 2)) - (ch_Teki1_1_Py(T) + (30 \ 2)), (ch_Jiki1_1_Px + (60 \ 2)) - (ch_Teki1_1_Px(T) + (60 \ 2))) Then
                                                ch_Teki1_1_Rot1_2(T) += 1
                                            ElseIf ch_Teki1_1_Rot1_1(T) < Math.PI / 2 + Math.Atan2((ch_Jiki1_1_Py + (60 \ 2)) - (ch_Teki1_1_Py(T) + (30 \ 2)), (ch_Jiki1_1_Px + (60 \ 2)) - (ch_Teki1_1_Px(T) + (60 \ 2))) Then
                                                ch_Teki1_1_Rot1_2(T) -= 1
                                            End If
                                            gm1.RotateAt(ch_Teki1_1_Rot1_2(T), New Point(ch_Teki1_1_Px(T) + (30 \ 2), ch_Teki1_1_Py(T) + (30 \ 2)))
                                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                            g.Transform = gm1
                                            If m_Back_No = 2 Then
                                                If m_GameTime <= 1600 - 1 Then
                                                    ''TEKI
                                                    g.DrawImage(PicTeki1_0_4.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 20, ch_Teki1_1_Py(T) - 45), New Size(70, 70)), New Rectangle(New Point(0, 0), New Size(70, 70)), GraphicsUnit.Pixel)
                                                End If
                                                If m_GameTime >= 1600 Then
                                                    ''TEKI
                                                    g.DrawImage(PicTeki1_0_5.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 25, ch_Teki1_1_Py(T) - 50), New Size(80, 80)), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                                End If
                                            End If
                                            If m_Back_No = 3 Then
                                                If m_GameTime <= 1600 - 1 Then
                                                    ''TEKI
                                                    g.DrawImage(PicTeki1_0_6.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 30, ch_Teki1_1_Py(T) - 65), New Size(90, 90)), New Rectangle(New Point(0, 0), New Size(90, 90)), GraphicsUnit.Pixel)
                                                End If
                                                If m_GameTime >= 1600 Then
                                                    ''TEKI
                                                    g.DrawImage(PicTeki1_0_7.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 35, ch_Teki1_1_Py(T) - 70), New Size(100, 100)), New Rectangle(New Point(0, 0), New Size(100, 100)), GraphicsUnit.Pixel)
                                                End If
                                            End If
                                            g.Dispose()
                                            gm1.Dispose()
                                        End If
                                    Else
                                        'S型
                                        If m_Back_No = 2 Or m_Back_No = 3 Then
                                            ' Below 140 these bodies are drawn through one fresh
                                            ' Graphics object, unrotated, at the same sizes and
                                            ' offsets.
                                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                            ' All four groups share the single Graphics opened
                                            ' above, and it is disposed once, after the last
                                            ' group.
                                            If T >= 126 And T <= 130 Then  'S-1型
                                                If m_Back_No = 2 Then
                                                    If m_GameTime <= 1600 - 1 Then
                                                        ''TEKI
                                                        g.DrawImage(PicTeki1_0_4.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 20, ch_Teki1_1_Py(T) - 45), New Size(70, 70)), New Rectangle(New Point(0, 0), New Size(70, 70)), GraphicsUnit.Pixel)
                                                    End If
                                                    If m_GameTime >= 1600 Then
                                                        ''TEKI
                                                        g.DrawImage(PicTeki1_0_5.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 25, ch_Teki1_1_Py(T) - 50), New Size(80, 80)), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                                    End If
                                                End If
                                                If m_Back_No = 3 Then
                                                    If m_GameTime <= 1600 - 1 Then
                                                        ''TEKI
                                                        g.DrawImage(PicTeki1_0_6.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 30, ch_Teki1_1_Py(T) - 65), New Size(90, 90)), New Rectangle(New Point(0, 0), New Size(90, 90)), GraphicsUnit.Pixel)
                                                    End If
                                                    If m_GameTime >= 1600 Then
                                                        ''TEKI
                                                        g.DrawImage(PicTeki1_0_7.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 35, ch_Teki1_1_Py(T) - 70), New Size(100, 100)), New Rectangle(New Point(0, 0), New Size(100, 100)), GraphicsUnit.Pixel)
                                                    End If
                                                End If

                                            End If
                                            If T >= 131 And T <= 145 Then  'S-2型

                                                If m_Back_No = 2 Then
                                                    If m_GameTime <= 1600 - 1 Then
                                                        ''TEKI
                                                        g.DrawImage(PicTeki1_0_4.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 20, ch_Teki1_1_Py(T) - 45), New Size(70, 70)), New Rectangle(New Point(0, 0), New Size(70, 70)), GraphicsUnit.Pixel)
                                                    End If
                                                    If m_GameTime >= 1600 Then
                                                        ''TEKI
                                                        g.DrawImage(PicTeki1_0_5.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 25, ch_Teki1_1_Py(T) - 50), New Size(80, 80)), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                                    End If
                                                End If
                                                If m_Back_No = 3 Then
                                                    If m_GameTime <= 1600 - 1 Then
                                                        ''TEKI
                                                        g.DrawImage(PicTeki1_0_6.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 30, ch_Teki1_1_Py(T) - 65), New Size(90, 90)), New Rectangle(New Point(0, 0), New Size(90, 90)), GraphicsUnit.Pixel)
                                                    End If
                                                    If m_GameTime >= 1600 Then
                                                        ''TEKI
                                                        g.DrawImage(PicTeki1_0_7.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 35, ch_Teki1_1_Py(T) - 70), New Size(100, 100)), New Rectangle(New Point(0, 0), New Size(100, 100)), GraphicsUnit.Pixel)
                                                    End If
                                                End If
                                            End If
                                            If T >= 146 And T <= 150 Then  'S-3型

                                                If m_Back_No = 2 Then
                                                    If m_GameTime <= 1600 - 1 Then
                                                        ''TEKI
                                                        g.DrawImage(PicTeki1_0_4.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 20, ch_Teki1_1_Py(T) - 45), New Size(70, 70)), New Rectangle(New Point(0, 0), New Size(70, 70)), GraphicsUnit.Pixel)
                                                    End If
                                                    If m_GameTime >= 1600 Then
                                                        ''TEKI
                                                        g.DrawImage(PicTeki1_0_5.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 25, ch_Teki1_1_Py(T) - 50), New Size(80, 80)), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                                    End If
                                                End If
                                                If m_Back_No = 3 Then
                                                    If m_GameTime <= 1600 - 1 Then
                                                        ''TEKI
                                                        g.DrawImage(PicTeki1_0_6.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 30, ch_Teki1_1_Py(T) - 65), New Size(90, 90)), New Rectangle(New Point(0, 0), New Size(90, 90)), GraphicsUnit.Pixel)
                                                    End If
                                                    If m_GameTime >= 1600 Then
                                                        ''TEKI
                                                        g.DrawImage(PicTeki1_0_7.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 35, ch_Teki1_1_Py(T) - 70), New Size(100, 100)), New Rectangle(New Point(0, 0), New Size(100, 100)), GraphicsUnit.Pixel)
                                                    End If
                                                End If

                                            End If
                                            If T >= 151 And T <= 165 Then
                                                If m_Back_No = 2 Then
                                                    If m_GameTime <= 1600 - 1 Then
                                                        ''TEKI
                                                        g.DrawImage(PicTeki1_0_4.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 20, ch_Teki1_1_Py(T) - 45), New Size(70, 70)), New Rectangle(New Point(0, 0), New Size(70, 70)), GraphicsUnit.Pixel)
                                                    End If
                                                    If m_GameTime >= 1600 Then
                                                        ''TEKI
                                                        g.DrawImage(PicTeki1_0_5.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 25, ch_Teki1_1_Py(T) - 50), New Size(80, 80)), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                                    End If
                                                End If
                                                If m_Back_No = 3 Then
                                                    If m_GameTime <= 1600 - 1 Then
                                                        ''TEKI
                                                        g.DrawImage(PicTeki1_0_6.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 30, ch_Teki1_1_Py(T) - 65), New Size(90, 90)), New Rectangle(New Point(0, 0), New Size(90, 90)), GraphicsUnit.Pixel)
                                                    End If
                                                    If m_GameTime >= 1600 Then
                                                        ''TEKI
                                                        g.DrawImage(PicTeki1_0_7.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 35, ch_Teki1_1_Py(T) - 70), New Size(100, 100)), New Rectangle(New Point(0, 0), New Size(100, 100)), GraphicsUnit.Pixel)
                                                    End If
                                                End If
                                            End If
                                            g.Dispose()

                                        End If

                                    End If
                                End If

                            End If
                        End If
                    End If
                    ' This is the destruction countdown; an enemy whose BonBon is above 0 is not
                    ' drawn by this method. A negative BonBon takes neither branch, so such a slot
                    ' is neither drawn nor counted down.
                    If ch_Teki1_1_BonBon(T) > 0 Then
                        ' Dx and Dy are zeroed on every frame of the countdown, not just the
                        ' first.
                        ch_Teki1_1_Dx(T) = 0
                        ch_Teki1_1_Dy(T) = 0
                        ' Starting from a BonBon_Cnt of 0, the count reaches 22 (20 + 1 + 1) on
                        ' the 22nd frame, which finishes the countdown.
                        ch_Teki1_1_BonBon_Cnt(T) += 1
                        If ch_Teki1_1_BonBon_Cnt(T) >= 20 + 1 + 1 Then

                            ' The retired enemy is parked at an x centred for a 30-pixel width,
                            ' for example (480 - 30) / 2 = 225 on a 480-wide screen, and at y =
                            ' -2550.
                            ch_Teki1_1_Px(T) = (m_Screen_Width - 30) / 2
                            ch_Teki1_1_Py(T) = -50 + (-2500)
                            ch_Teki1_1_Mrt1_1(T) = 0 : ch_Teki1_1_Mr1_1(T) = 0

                            ' BonBon_Cnt is left at 23, above the threshold; if BonBon becomes
                            ' positive again before BonBon_Cnt is set below 22, the very next
                            ' frame ends the countdown at once.
                            ch_Teki1_1_BonBon_Cnt(T) = 20 + 1 + 1 + 1
                            ch_Teki1_1_BonBon(T) = 0
                            ' Clearing BonBon and Active together ends the countdown and makes the
                            ' loop skip this slot until Active is set to 1 again.
                            ch_Teki1_1_Active(T) = 0
                            ' The reward is granted once per countdown, in the frame the threshold
                            ' is reached: 32 points, and one added to m_Gekituisuu.
                            m_Score += 32
                            m_Gekituisuu += 1
                        End If
                    End If
                End If


            Next T  '敵の数だけ繰り返し

        End If

    End Sub
End Class
