' Renders the player's shots, the fragments they leave, the lock-on laser and the lock-on markers
' onto a Bitmap passed in by the caller, reading position, angle and flag arrays held elsewhere in
' Form1. Each routine opens its own Graphics on that Bitmap and disposes it before returning.
' Rotated sprites get a separate, short-lived Graphics with a RotateAt transform, so the unrotated
' canvas Graphics stays free for upright drawing. The shot routine also writes state: it clears
' one-frame flash flags, and when a flagged shot overlaps an enemy it clears the shot's active
' flag and its per-enemy flag. The laser and marker routines draw nothing until m_GameTime reaches
' 201 and their on-switch is 1, and m_Jiki_No chooses the sprite set throughout.
Partial Public Class Form1
    '												    Enmy |*|
    Inherits System.Windows.Forms.Form

    '*****
    Public Sub Draw_Jiki1_1_Shot1_1(ByVal CanvasWork As System.Drawing.Bitmap)
        ' Walks all 70 shot slots. A slot is drawn only while its Active flag is 1 and m_Jiki_No
        ' is 1, 2 or 3, so any other ship number skips every shot, flash and hit test for the
        ' frame.
        Dim i As Integer
        Dim j As Integer
        ' Untransformed Graphics for screen-space drawing; all slots share it and it is disposed
        ' once after the loop.
        Dim gCanvas As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)

        For i = 0 To 69
            If ch_Jiki1_1_Shot1_1_Active(i) = 1 Then
                If m_Jiki_No = 1 Or m_Jiki_No = 2 Or m_Jiki_No = 3 Then
                    Dim rotate As New System.Drawing.Drawing2D.Matrix()
                    ' Dr is in radians and is turned into degrees before the fixed 90 is added, so
                    ' Dr = -π/2 gives 0 degrees and the sprite is drawn unrotated. The pivot
                    ' (Px+15, Py+40) is the same for every sprite variant below.
                    rotate.RotateAt(90 + ch_Jiki1_1_Shot1_1_Dr(i) * 180 / Math.PI, New System.Drawing.Point(ch_Jiki1_1_Shot1_1_Px(i) + 15, ch_Jiki1_1_Shot1_1_Py(i) + 40))
                    ' A fresh Graphics per shot carries only this shot's rotation; setting the
                    ' transform on gCanvas instead would leave it applied to the later upright
                    ' drawing.
                    Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                    g.Transform = rotate
                    ' ch_Jiki1_1_Shot1_1_No picks one of twelve sprites and only one test can
                    ' match. A value outside 1 to 12 draws no shot sprite and leaves Stf set, but
                    ' the hit test below still runs.
                    If ch_Jiki1_1_Shot1_1_No = 1 Then
                        ' Every variant's offsets and size put the sprite's centre at (Px+15,
                        ' Py+30). Here -3 + 36/2 = 15 and 3 + 54/2 = 30; for variant 2, -17 + 64/2
                        ' = 15 and 5 + 50/2 = 30. The rotation pivot therefore sits 10 pixels
                        ' below the centre, on the same vertical line.
                        g.DrawImage(PicJiki1_1Shot1_1.Image, ch_Jiki1_1_Shot1_1_Px(i) - 3, ch_Jiki1_1_Shot1_1_Py(i) + 3, 36, 54)
                        If ch_Jiki1_1_Shot1_1_Stf(i) = 1 Then
                            ' gCanvas has no transform, so the two flashes stay upright
                            ' at ship x+8 and x+32 whatever the shot's angle.
                            gCanvas.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Px + 20 - 12, ch_Jiki1_1_Py - 28, 20, 34)
                            gCanvas.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Px + 20 + 12, ch_Jiki1_1_Py - 28, 20, 34)
                            ' Clearing Stf makes the muzzle flash a one-frame effect; it shows
                            ' again only after something else sets the flag back to 1.
                            ch_Jiki1_1_Shot1_1_Stf(i) = 0
                        End If
                    End If
                    If ch_Jiki1_1_Shot1_1_No = 2 Then
                        g.DrawImage(PicJiki1_1Shot1_2.Image, ch_Jiki1_1_Shot1_1_Px(i) - 17, ch_Jiki1_1_Shot1_1_Py(i) + 5, 64, 50)
                        If ch_Jiki1_1_Shot1_1_Stf(i) = 1 Then
                            ' The flash image changes with the variant, but its size and both
                            ' positions are the same for every variant.
                            gCanvas.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Px + 20 - 12, ch_Jiki1_1_Py - 28, 20, 34)
                            gCanvas.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Px + 20 + 12, ch_Jiki1_1_Py - 28, 20, 34)
                            ch_Jiki1_1_Shot1_1_Stf(i) = 0
                        End If
                    End If
                    If ch_Jiki1_1_Shot1_1_No = 3 Then
                        g.DrawImage(PicJiki1_1Shot1_3.Image, ch_Jiki1_1_Shot1_1_Px(i) - 5, ch_Jiki1_1_Shot1_1_Py(i) - 4, 40, 68)
                        If ch_Jiki1_1_Shot1_1_Stf(i) = 1 Then
                            gCanvas.DrawImage(PicMyshot1ygb.Image, ch_Jiki1_1_Px + 20 - 12, ch_Jiki1_1_Py - 28, 20, 34)
                            gCanvas.DrawImage(PicMyshot1ygb.Image, ch_Jiki1_1_Px + 20 + 12, ch_Jiki1_1_Py - 28, 20, 34)
                            ch_Jiki1_1_Shot1_1_Stf(i) = 0
                        End If
                    End If
                    If ch_Jiki1_1_Shot1_1_No = 4 Then
                        g.DrawImage(PicJiki1_1Shot1_4.Image, ch_Jiki1_1_Shot1_1_Px(i), ch_Jiki1_1_Shot1_1_Py(i) + 7, 30, 46)
                        If ch_Jiki1_1_Shot1_1_Stf(i) = 1 Then
                            gCanvas.DrawImage(PicMyshot1ygmb.Image, ch_Jiki1_1_Px + 20 - 12, ch_Jiki1_1_Py - 28, 20, 34)
                            gCanvas.DrawImage(PicMyshot1ygmb.Image, ch_Jiki1_1_Px + 20 + 12, ch_Jiki1_1_Py - 28, 20, 34)
                            ch_Jiki1_1_Shot1_1_Stf(i) = 0
                        End If
                    End If
                    If ch_Jiki1_1_Shot1_1_No = 5 Then
                        g.DrawImage(PicJiki1_1Shot1_5.Image, ch_Jiki1_1_Shot1_1_Px(i) - 12, ch_Jiki1_1_Shot1_1_Py(i) + 3, 54, 54)
                        If ch_Jiki1_1_Shot1_1_Stf(i) = 1 Then
                            gCanvas.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Px + 20 - 12, ch_Jiki1_1_Py - 28, 20, 34)
                            gCanvas.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Px + 20 + 12, ch_Jiki1_1_Py - 28, 20, 34)
                            ch_Jiki1_1_Shot1_1_Stf(i) = 0
                        End If
                    End If
                    If ch_Jiki1_1_Shot1_1_No = 6 Then
                        g.DrawImage(PicJiki1_1Shot1_6.Image, ch_Jiki1_1_Shot1_1_Px(i) - 3, ch_Jiki1_1_Shot1_1_Py(i) + 1, 36, 58)
                        If ch_Jiki1_1_Shot1_1_Stf(i) = 1 Then
                            gCanvas.DrawImage(PicMyshot1ygmb.Image, ch_Jiki1_1_Px + 20 - 12, ch_Jiki1_1_Py - 28, 20, 34)
                            gCanvas.DrawImage(PicMyshot1ygmb.Image, ch_Jiki1_1_Px + 20 + 12, ch_Jiki1_1_Py - 28, 20, 34)
                            ch_Jiki1_1_Shot1_1_Stf(i) = 0
                        End If
                    End If
                    If ch_Jiki1_1_Shot1_1_No = 7 Then
                        g.DrawImage(PicJiki1_1Shot1_7.Image, ch_Jiki1_1_Shot1_1_Px(i) - 1, ch_Jiki1_1_Shot1_1_Py(i) + 5, 32, 50)
                        If ch_Jiki1_1_Shot1_1_Stf(i) = 1 Then
                            gCanvas.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Px + 20 - 12, ch_Jiki1_1_Py - 28, 20, 34)
                            gCanvas.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Px + 20 + 12, ch_Jiki1_1_Py - 28, 20, 34)
                            ch_Jiki1_1_Shot1_1_Stf(i) = 0
                        End If
                    End If
                    If ch_Jiki1_1_Shot1_1_No = 8 Then
                        g.DrawImage(PicJiki1_1Shot1_8.Image, ch_Jiki1_1_Shot1_1_Px(i) - 12, ch_Jiki1_1_Shot1_1_Py(i) + 5, 54, 50)
                        If ch_Jiki1_1_Shot1_1_Stf(i) = 1 Then
                            gCanvas.DrawImage(PicMyshot1ygp.Image, ch_Jiki1_1_Px + 20 - 12, ch_Jiki1_1_Py - 28, 20, 34)
                            gCanvas.DrawImage(PicMyshot1ygp.Image, ch_Jiki1_1_Px + 20 + 12, ch_Jiki1_1_Py - 28, 20, 34)
                            ch_Jiki1_1_Shot1_1_Stf(i) = 0
                        End If
                    End If
                    If ch_Jiki1_1_Shot1_1_No = 9 Then
                        g.DrawImage(PicJiki1_1Shot1_9.Image, ch_Jiki1_1_Shot1_1_Px(i) - 7, ch_Jiki1_1_Shot1_1_Py(i) + 8, 44, 44)
                        If ch_Jiki1_1_Shot1_1_Stf(i) = 1 Then
                            gCanvas.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Px + 20 - 12, ch_Jiki1_1_Py - 28, 20, 34)
                            gCanvas.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Px + 20 + 12, ch_Jiki1_1_Py - 28, 20, 34)
                            ch_Jiki1_1_Shot1_1_Stf(i) = 0
                        End If
                    End If
                    If ch_Jiki1_1_Shot1_1_No = 10 Then
                        g.DrawImage(PicJiki1_1Shot1_10.Image, ch_Jiki1_1_Shot1_1_Px(i), ch_Jiki1_1_Shot1_1_Py(i) + 5, 30, 50)
                        If ch_Jiki1_1_Shot1_1_Stf(i) = 1 Then
                            gCanvas.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Px + 20 - 12, ch_Jiki1_1_Py - 28, 20, 34)
                            gCanvas.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Px + 20 + 12, ch_Jiki1_1_Py - 28, 20, 34)
                            ch_Jiki1_1_Shot1_1_Stf(i) = 0
                        End If
                    End If
                    If ch_Jiki1_1_Shot1_1_No = 11 Then
                        g.DrawImage(PicJiki1_1Shot1_11.Image, ch_Jiki1_1_Shot1_1_Px(i), ch_Jiki1_1_Shot1_1_Py(i) + 5, 30, 50)
                        If ch_Jiki1_1_Shot1_1_Stf(i) = 1 Then
                            gCanvas.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Px + 20 - 12, ch_Jiki1_1_Py - 28, 20, 34)
                            gCanvas.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Px + 20 + 12, ch_Jiki1_1_Py - 28, 20, 34)
                            ch_Jiki1_1_Shot1_1_Stf(i) = 0
                        End If
                    End If
                    If ch_Jiki1_1_Shot1_1_No = 12 Then
                        g.DrawImage(PicJiki1_1Shot1_12.Image, ch_Jiki1_1_Shot1_1_Px(i), ch_Jiki1_1_Shot1_1_Py(i) + 5, 30, 50)
                        If ch_Jiki1_1_Shot1_1_Stf(i) = 1 Then
                            gCanvas.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Px + 20 - 12, ch_Jiki1_1_Py - 28, 20, 34)
                            gCanvas.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Px + 20 + 12, ch_Jiki1_1_Py - 28, 20, 34)
                            ch_Jiki1_1_Shot1_1_Stf(i) = 0
                        End If
                    End If
                    ' Hit test against every enemy slot from 0 to ch_Teki1_1_MAX inclusive, still
                    ' using this shot's rotated Graphics.
                    For j = 0 To ch_Teki1_1_MAX
                        ' Only shot-enemy pairs whose Stb flag is 1 are tested. The flag is
                        ' cleared on a hit, so each pair bursts at most once until it is set
                        ' again.
                        If ch_Jiki1_1_Shot1_1_Stb(i, j) = 1 Then
                            ' Axis-aligned overlap of the shot's 30x30 box at (Px, Py) with the
                            ' enemy's 30x60 box, ignoring rotation. It counts only for enemies at
                            ' Py >= -120 with BonBon 0. Example: shot Px = 100 and enemy Px = 125
                            ' overlap on x because 130 >= 125 and 100 <= 155.
                            If ch_Teki1_1_Py(j) >= -120 And ch_Teki1_1_BonBon(j) = 0 And ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(j) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(j) + 30 And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(j) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(j) + 60 Then
                                ' The four burst images go through the rotated g, so they turn
                                ' with the shot about its pivot. Their x follows the shot (Px -24,
                                ' +24, -12, +12), while their y follows the enemy (Py+30 and
                                ' Py+20).
                                g.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(i) - 24, ch_Teki1_1_Py(j) + 30, 30, 38)
                                g.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(i) + 24, ch_Teki1_1_Py(j) + 30, 30, 38)
                                g.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(i) - 12, ch_Teki1_1_Py(j) + 20, 30, 38)
                                g.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(i) + 12, ch_Teki1_1_Py(j) + 20, 30, 38)
                                ' The shot sprite was already drawn above, so a hitting shot still
                                ' appears on this frame. The j loop keeps running after Active is
                                ' cleared, so every other flagged enemy that overlaps on this
                                ' frame also gets a burst and its flag cleared.
                                ch_Jiki1_1_Shot1_1_Active(i) = 0
                                ch_Jiki1_1_Shot1_1_Stb(i, j) = 0
                            End If
                        End If
                    Next
                    ' The per-shot Graphics and its Matrix are released each iteration, because a
                    ' new pair is created for the next active shot.
                    g.Dispose()
                    rotate.Dispose()
                End If
            End If
        Next i
        gCanvas.Dispose()
    End Sub

    '    ***** Draw Jiki1_1_Shot1_1_Stb *****
    Public Sub Draw_Jiki1_1_Stb1_1_Shot1_1(ByVal CanvasWork As System.Drawing.Bitmap)
        ' Draws every active fragment, indexed by enemy, shot slot 0 to 69 and fragment 0 to 7,
        ' upright and regardless of m_Jiki_No.
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)

        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 69
                ' k is both the fragment index and its frame, so fragment k always uses the k-th
                ' cell of the sprite strip.
                For k = 0 To 7    '7
                    If ch_Jiki1_1_Stb1_1_Shot1_1_Active(i, j, k) = 1 Then
                        ' Copies the 8x8 source cell at x = 8k (k = 3 reads pixels 24 to 31) into
                        ' an 8x8 box centred on (Px, Py), with the source rectangle in pixel
                        ' units.
                        g.DrawImage(PicHahenen_0_7.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) - 4, ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) - 4), New System.Drawing.Size(8, 8)), New System.Drawing.Rectangle(New System.Drawing.Point(8 * k, 0), New System.Drawing.Size(8, 8)), System.Drawing.GraphicsUnit.Pixel)
                    End If
                Next k
            Next j
        Next i
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Draws lock-on laser segments and then their sparks over whatever is already on the Bitmap.
    ''' Nothing is drawn before m_GameTime reaches 201 or while m_Laser_On is not 1.
    ''' </summary>
    Public Sub DrawJiki1_1_LockLaser(ByVal CanvasWork As System.Drawing.Bitmap)
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim gCanvas As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)

        If m_GameTime >= 201 Then
            If m_Laser_On = 1 Then
                ' i runs over 58 slots and also indexes ch_Teki1_1_Active and ch_Teki1_1_BonBon,
                ' so the segment arrays share their first index with the enemy arrays.
                For i = 0 To 57
                    ' j spans 0 to 18, but only 1 to 16 is drawn; indices 0, 17 and 18 are never
                    ' rendered here.
                    For j = 0 To 16 + 2
                        If j >= 1 And j <= 16 Then
                            ' A segment is drawn only while its own flag is 1 and its enemy is
                            ' active with BonBon 0.
                            If sp_bl_1y_Ray2_ww1_active(i, j) = 1 And ch_Teki1_1_Active(i) = 1 And ch_Teki1_1_BonBon(i) = 0 Then
                                If m_Jiki_No = 1 Then
                                    Dim rotate As New System.Drawing.Drawing2D.Matrix()
                                    ' The angle is the sum of two radian angles, Dr and Dr2,
                                    ' converted to degrees plus 90. The pivot is the segment point
                                    ' itself, so the sprite spins in place. Example: Dr + Dr2 =
                                    ' -π/2 gives 0 degrees.
                                    rotate.RotateAt(90 + (bl_Ray2_ww1_Dr(i, j) + bl_Ray2_ww1_Dr2(i, j)) * 180 / Math.PI, New System.Drawing.Point(sp_bl_1y_Ray2_ww1_x(i, j), sp_bl_1y_Ray2_ww1_y(i, j)))
                                    Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                    g.Transform = rotate
                                    ' The sprite is centred on the segment point: it is 20 wide
                                    ' and 50 tall, hence offsets -10 and -25. Ship numbers 2 and 3
                                    ' use a 20x40 sprite with offsets -10 and -20.
                                    g.DrawImage(PicJ_L_1_1.Image, CSng(sp_bl_1y_Ray2_ww1_x(i, j) - 10), CSng(sp_bl_1y_Ray2_ww1_y(i, j) - 25), 20, 50)
                                    g.Dispose()
                                    rotate.Dispose()
                                End If
                                If m_Jiki_No = 2 Then
                                    Dim rotate As New System.Drawing.Drawing2D.Matrix()
                                    rotate.RotateAt(90 + (bl_Ray2_ww1_Dr(i, j) + bl_Ray2_ww1_Dr2(i, j)) * 180 / Math.PI, New System.Drawing.Point(sp_bl_1y_Ray2_ww1_x(i, j), sp_bl_1y_Ray2_ww1_y(i, j)))
                                    Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                    g.Transform = rotate
                                    g.DrawImage(PicJ_L_1_2.Image, CSng(sp_bl_1y_Ray2_ww1_x(i, j) - 10), CSng(sp_bl_1y_Ray2_ww1_y(i, j) - 20), 20, 40)
                                    g.Dispose()
                                    rotate.Dispose()
                                End If
                                If m_Jiki_No = 3 Then
                                    Dim rotate As New System.Drawing.Drawing2D.Matrix()
                                    rotate.RotateAt(90 + (bl_Ray2_ww1_Dr(i, j) + bl_Ray2_ww1_Dr2(i, j)) * 180 / Math.PI, New System.Drawing.Point(sp_bl_1y_Ray2_ww1_x(i, j), sp_bl_1y_Ray2_ww1_y(i, j)))
                                    Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                    g.Transform = rotate
                                    g.DrawImage(PicJ_L_1_3.Image, CSng(sp_bl_1y_Ray2_ww1_x(i, j) - 10), CSng(sp_bl_1y_Ray2_ww1_y(i, j) - 20), 20, 40)
                                    g.Dispose()
                                    rotate.Dispose()
                                End If
                            End If
                        End If
                    Next j
                Next i
                ' This second pass runs after all segments, so sparks always land on top. It
                ' checks only each spark's own flag, not whether the enemy is active.
                For i = 0 To 57
                    For j = 0 To 16 + 2
                        For k = 0 To 7
                            If j >= 1 And j <= 16 Then
                                If ch_Jiki1_1_Stb1_1_RayShot1_1_Active(i, j, k) = 1 Then
                                    If m_Jiki_No = 1 Then
                                        ' Spark size grows with k as a 2k square centred on (Px,
                                        ' Py). So k = 7 gives a 14x14 image at (Px-7, Py-7), and k
                                        ' = 0 gives a zero-sized box. Only the image differs
                                        ' between ship numbers.
                                        gCanvas.DrawImage(PicMyshot1ygb.Image, ch_Jiki1_1_Stb1_1_RayShot1_1_Px(i, j, k) - k, ch_Jiki1_1_Stb1_1_RayShot1_1_Py(i, j, k) - k, 2 * k, 2 * k)
                                    End If
                                    If m_Jiki_No = 2 Then
                                        gCanvas.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Stb1_1_RayShot1_1_Px(i, j, k) - k, ch_Jiki1_1_Stb1_1_RayShot1_1_Py(i, j, k) - k, 2 * k, 2 * k)
                                    End If
                                    If m_Jiki_No = 3 Then
                                        gCanvas.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Stb1_1_RayShot1_1_Px(i, j, k) - k, ch_Jiki1_1_Stb1_1_RayShot1_1_Py(i, j, k) - k, 2 * k, 2 * k)
                                    End If
                                End If
                            End If
                        Next k
                    Next j
                Next i
            End If
        End If
        gCanvas.Dispose()
    End Sub

    '    ***** LockMk1 *****
    Public Sub DrawJiki1_1_Lock1_1(ByVal CanvasWork As System.Drawing.Bitmap)
        ' Draws at most one lock-on marker per enemy slot from 0 to ch_Teki1_1_MAX. A marker
        ' appears only after m_GameTime reaches 201, while m_Lock_On is 1 and while its own flag
        ' is 1.
        Dim i As Integer
        Dim gCanvas As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)

        If m_GameTime >= 201 Then
            If m_Lock_On = 1 Then
                For i = 0 To ch_Teki1_1_MAX
                    If ch_Jiki1_1_Lock1_1_Active(i) = 1 Then
                        ' Markers are drawn only while BonBon_Cnt is between 0 and 20 inclusive;
                        ' that same count also shrinks the marker below.
                        If ch_Teki1_1_BonBon_Cnt(i) >= 0 And ch_Teki1_1_BonBon_Cnt(i) <= 20 Then
                            If m_Jiki_No = 1 Then
                                ' Backgrounds 1, 3, 5 and 7 get a spinning marker through a
                                ' rotated Graphics. Every other m_Back_No draws it upright on
                                ' gCanvas in the same box.
                                If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
                                    Dim rotate As New System.Drawing.Drawing2D.Matrix()
                                    ' The spin is 18 degrees per unit of cn about the marker
                                    ' point, so cn = 5 turns it 90 degrees and cn = 20 makes a
                                    ' full turn.
                                    rotate.RotateAt(18 * ch_Jiki1_1_Lock1_1_cn(i), New System.Drawing.Point(ch_Jiki1_1_Lock1_1_x(i), ch_Jiki1_1_Lock1_1_y(i)))
                                    Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                    g.Transform = rotate
                                    ' With s = cn - BonBon_Cnt, the box is 4s square at (x - 2s, y
                                    ' - 2s), so it stays centred on (x, y). Example: cn = 10 with
                                    ' BonBon_Cnt = 0 gives 40x40 at x-20, BonBon_Cnt = 5 gives
                                    ' 20x20 at x-10, and equal values give a zero-sized box.
                                    g.DrawImage(PicLockMk1_1.Image, ch_Jiki1_1_Lock1_1_x(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + 2 * ch_Teki1_1_BonBon_Cnt(i), ch_Jiki1_1_Lock1_1_y(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + 2 * ch_Teki1_1_BonBon_Cnt(i), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i))
                                    g.Dispose()
                                    rotate.Dispose()
                                Else
                                    gCanvas.DrawImage(PicLockMk1_1.Image, ch_Jiki1_1_Lock1_1_x(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + 2 * ch_Teki1_1_BonBon_Cnt(i), ch_Jiki1_1_Lock1_1_y(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + 2 * ch_Teki1_1_BonBon_Cnt(i), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i))
                                End If
                            End If
                            ' Ship numbers 2 and 3 repeat the same spin, size and background logic
                            ' with their own marker image.
                            If m_Jiki_No = 2 Then
                                If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
                                    Dim rotate As New System.Drawing.Drawing2D.Matrix()
                                    rotate.RotateAt(18 * ch_Jiki1_1_Lock1_1_cn(i), New System.Drawing.Point(ch_Jiki1_1_Lock1_1_x(i), ch_Jiki1_1_Lock1_1_y(i)))
                                    Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                    g.Transform = rotate
                                    g.DrawImage(PicLockMk1_2.Image, ch_Jiki1_1_Lock1_1_x(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + 2 * ch_Teki1_1_BonBon_Cnt(i), ch_Jiki1_1_Lock1_1_y(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + 2 * ch_Teki1_1_BonBon_Cnt(i), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i))
                                    g.Dispose()
                                    rotate.Dispose()
                                Else
                                    gCanvas.DrawImage(PicLockMk1_2.Image, ch_Jiki1_1_Lock1_1_x(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + 2 * ch_Teki1_1_BonBon_Cnt(i), ch_Jiki1_1_Lock1_1_y(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + 2 * ch_Teki1_1_BonBon_Cnt(i), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i))
                                End If
                            End If
                            If m_Jiki_No = 3 Then
                                If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
                                    Dim rotate As New System.Drawing.Drawing2D.Matrix()
                                    rotate.RotateAt(18 * ch_Jiki1_1_Lock1_1_cn(i), New System.Drawing.Point(ch_Jiki1_1_Lock1_1_x(i), ch_Jiki1_1_Lock1_1_y(i)))
                                    Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                    g.Transform = rotate
                                    g.DrawImage(PicLockMk1_3.Image, ch_Jiki1_1_Lock1_1_x(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + 2 * ch_Teki1_1_BonBon_Cnt(i), ch_Jiki1_1_Lock1_1_y(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + 2 * ch_Teki1_1_BonBon_Cnt(i), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i))
                                    g.Dispose()
                                    rotate.Dispose()
                                Else
                                    gCanvas.DrawImage(PicLockMk1_3.Image, ch_Jiki1_1_Lock1_1_x(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + 2 * ch_Teki1_1_BonBon_Cnt(i), ch_Jiki1_1_Lock1_1_y(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + 2 * ch_Teki1_1_BonBon_Cnt(i), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i))
                                End If
                            End If
                        End If
                    End If
                Next i
            End If
        End If
        gCanvas.Dispose()
    End Sub

    '*****
End Class
