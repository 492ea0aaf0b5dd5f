' Draws rotated enemy bullet sprites for backgrounds 4 and 5, and sets up, spawns and moves
' per-enemy explosion particles and aimed bullet volleys kept in shared slot arrays. Each Draw
' method walks a fixed number of slots, skips any slot that is not active or whose bonbon flag is
' nonzero, rotates a fresh Graphics about the slot's point (x+5, y+5) by its dr angle, and draws
' one sprite centred on that point onto the caller's canvas bitmap. The Init methods park every
' slot far off screen and clear its state, and Put fills a volley slot only while its active flag
' is 0, so Init has to run before volleys start. Move spawns particles at an enemy during its
' bonbon count window and then advances them until they leave the screen. All angles are kept in
' radians.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws up to 20 slots with the PicBsf3_4_Val01 sprite, and only while m_Back_No is 4; nothing
    ''' is drawn for any other background.
    ''' </summary>
    Public Sub DrawTeki1_1_56_St4_V2_Tw_Enk_Val2_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No = 4 Then

            Dim Kazu As Integer
            For Kazu = 0 To 20 - 1
                If ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_active(Kazu) = 1 Then
                    If ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_bonbon(Kazu) = 0 Then
                        If m_Back_No = 4 Then


                            Dim g As Graphics
                            Dim mtx As New System.Drawing.Drawing2D.Matrix
                            ' dr is in radians and is turned into degrees less 90, so a dr of pi/2
                            ' draws the sprite unrotated; CInt rounds to a whole degree, for
                            ' example dr = 0.5 gives 28.65 - 90 = -61.35, which becomes -61.
                            mtx.RotateAt(CInt(-90 + (ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_dr(Kazu) * 180 / Math.PI)), New Point(ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_x(Kazu) + 5, ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_y(Kazu) + 5))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = mtx
                            ' The 32 by 54 destination starts at (x-11, y-22), so its centre is
                            ' (x-11+16, y-22+27) = (x+5, y+5), the same point the matrix rotates
                            ' about; the sprite therefore turns on its own centre.
                            g.DrawImage(PicBsf3_4_Val01.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_x(Kazu) - (11), ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_y(Kazu) - (22)), New Size(32, 54)), New Rectangle(New Point(0, 0), New Size(32, 54)), GraphicsUnit.Pixel)
                            ' A new Graphics and Matrix are made and disposed for every drawn
                            ' slot, so neither outlives one sprite.
                            g.Dispose()
                            mtx.Dispose()
                        End If
                    End If
                End If
            Next Kazu
        End If
    End Sub

    ''' <summary>
    ''' Same pass as the Val2 method over its own 20 slots, with the larger PicBsf3_4_Val02 sprite.
    ''' </summary>
    Public Sub DrawTeki1_1_56_St4_V2_Tw_Enk_Val3_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No = 4 Then

            Dim Kazu As Integer
            For Kazu = 0 To 20 - 1
                If ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_active(Kazu) = 1 Then
                    If ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_bonbon(Kazu) = 0 Then
                        If m_Back_No = 4 Then


                            Dim g As Graphics
                            Dim mtx As New System.Drawing.Drawing2D.Matrix
                            mtx.RotateAt(CInt(-90 + (ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_dr(Kazu) * 180 / Math.PI)), New Point(ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_x(Kazu) + 5, ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_y(Kazu) + 5))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = mtx
                            ' A 64 by 60 box at (x-27, y-25) centres on (x-27+32, y-25+30) = (x+5,
                            ' y+5), matching the pivot.
                            g.DrawImage(PicBsf3_4_Val02.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_x(Kazu) - (27), ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_y(Kazu) - (25)), New Size(64, 60)), New Rectangle(New Point(0, 0), New Size(64, 60)), GraphicsUnit.Pixel)
                            g.Dispose()
                            mtx.Dispose()
                        End If
                    End If
                End If
            Next Kazu
        End If
    End Sub


    ''' <summary>
    ''' Draws 30 slots with the long PicBsf3_0_Val01 sprite and, on the frame its stf flag is 1, a
    ''' power-up item drawn on top with the same rotation.
    ''' </summary>
    Public Sub DrawTeki1_1_56_St4_V3_Val0_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No = 4 Then

            Dim Kazu As Integer
            For Kazu = 0 To 30 - 1
                If ch_Teki1_1_56_St4_V3_Val0_0_0_active(Kazu) = 1 Then
                    If ch_Teki1_1_56_St4_V3_Val0_0_0_bonbon(Kazu) = 0 Then
                        If m_Back_No = 4 Then


                            Dim g As Graphics
                            Dim mtx As New System.Drawing.Drawing2D.Matrix
                            mtx.RotateAt(CInt(-90 + (ch_Teki1_1_56_St4_V3_Val0_0_0_dr(Kazu) * 180 / Math.PI)), New Point(ch_Teki1_1_56_St4_V3_Val0_0_0_x(Kazu) + 5, ch_Teki1_1_56_St4_V3_Val0_0_0_y(Kazu) + 5))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = mtx
                            ' The 18 by 82 box at (x-4, y-36) centres on (x+5, y+5).
                            g.DrawImage(PicBsf3_0_Val01.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V3_Val0_0_0_x(Kazu) - (4), ch_Teki1_1_56_St4_V3_Val0_0_0_y(Kazu) - (36)), New Size(18, 82)), New Rectangle(New Point(0, 0), New Size(18, 82)), GraphicsUnit.Pixel)

                            'パワーアップアイテム
                            If ch_Teki1_1_56_St4_V3_Val0_0_0_stf(Kazu) = 1 Then
                                ' The 36 by 38 item centres on (x-13+18, y-42+19) = (x+5, y-23),
                                ' 28 pixels above the pivot in the rotated frame, so it turns with
                                ' the bullet.
                                g.DrawImage(PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V3_Val0_0_0_x(Kazu) - (13), ch_Teki1_1_56_St4_V3_Val0_0_0_y(Kazu) - (14 + 28)), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                                ' Clearing stf right after drawing shows the item for just one
                                ' pass; it appears again only when stf is set back to 1.
                                ch_Teki1_1_56_St4_V3_Val0_0_0_stf(Kazu) = 0
                            End If
                            g.Dispose()
                            mtx.Dispose()

                        End If
                    End If
                End If
            Next Kazu
        End If
    End Sub


    ''' <summary>
    ''' Same drawing and one-pass power-up item as the Val0_0_0 method, over its own 30 slots.
    ''' </summary>
    Public Sub DrawTeki1_1_56_St4_V3_Val0_0_1(ByVal CanvasWork As Bitmap)
        If m_Back_No = 4 Then

            Dim Kazu As Integer
            For Kazu = 0 To 30 - 1
                If ch_Teki1_1_56_St4_V3_Val0_0_1_active(Kazu) = 1 Then
                    If ch_Teki1_1_56_St4_V3_Val0_0_1_bonbon(Kazu) = 0 Then
                        If m_Back_No = 4 Then


                            Dim g As Graphics
                            Dim mtx As New System.Drawing.Drawing2D.Matrix
                            mtx.RotateAt(CInt(-90 + (ch_Teki1_1_56_St4_V3_Val0_0_1_dr(Kazu) * 180 / Math.PI)), New Point(ch_Teki1_1_56_St4_V3_Val0_0_1_x(Kazu) + 5, ch_Teki1_1_56_St4_V3_Val0_0_1_y(Kazu) + 5))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = mtx
                            g.DrawImage(PicBsf3_0_Val01.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V3_Val0_0_1_x(Kazu) - (4), ch_Teki1_1_56_St4_V3_Val0_0_1_y(Kazu) - (36)), New Size(18, 82)), New Rectangle(New Point(0, 0), New Size(18, 82)), GraphicsUnit.Pixel)

                            'パワーアップアイテム
                            If ch_Teki1_1_56_St4_V3_Val0_0_1_stf(Kazu) = 1 Then
                                g.DrawImage(PicTeki1_0_13_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V3_Val0_0_1_x(Kazu) - (13), ch_Teki1_1_56_St4_V3_Val0_0_1_y(Kazu) - (14 + 28)), New Size(36, 38)), New Rectangle(New Point(0, 0), New Size(36, 38)), GraphicsUnit.Pixel)
                                ' Cleared here as well, so another item needs stf set to 1 again.
                                ch_Teki1_1_56_St4_V3_Val0_0_1_stf(Kazu) = 0
                            End If
                            g.Dispose()
                            mtx.Dispose()

                        End If
                    End If
                End If
            Next Kazu
        End If
    End Sub


    ''' <summary>
    ''' Draws up to 40 slots with the PicBsf3_4_Val03 sprite while m_Back_No is 4.
    ''' </summary>
    Public Sub DrawTeki1_1_56_St4_V4_Tw_Enk_Val0_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No = 4 Then

            Dim Kazu As Integer
            For Kazu = 0 To 40 - 1
                If ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_active(Kazu) = 1 Then
                    If ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_bonbon(Kazu) = 0 Then
                        If m_Back_No = 4 Then


                            Dim g As Graphics
                            Dim mtx As New System.Drawing.Drawing2D.Matrix
                            mtx.RotateAt(CInt(-90 + (ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dr(Kazu) * 180 / Math.PI)), New Point(ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_x(Kazu) + 5, ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_y(Kazu) + 5))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = mtx
                            ' The 22 by 56 box at (x-6, y-23) centres on (x+5, y+5).
                            g.DrawImage(PicBsf3_4_Val03.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_x(Kazu) - (6), ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_y(Kazu) - (23)), New Size(22, 56)), New Rectangle(New Point(0, 0), New Size(22, 56)), GraphicsUnit.Pixel)
                            g.Dispose()
                            mtx.Dispose()
                        End If
                    End If
                End If
            Next Kazu
        End If
    End Sub

    ''' <summary>
    ''' One set of 36 slots is drawn with a different sprite for each background: PicBsf3_0_Val03
    ''' when m_Back_No is 4 and PicBsf2_1_Val01 when it is 5; any other value draws nothing.
    ''' </summary>
    Public Sub DrawTeki1_1_56_St4_V36_Val0_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No = 4 Then

            Dim Kazu As Integer

            For Kazu = 0 To 36 - 1
                If ch_Teki1_1_56_St4_V36_Val0_0_0_active(Kazu) = 1 Then
                    If ch_Teki1_1_56_St4_V36_Val0_0_0_bonbon(Kazu) = 0 Then

                        Dim g As Graphics
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        mtx.RotateAt(CInt(-90 + (ch_Teki1_1_56_St4_V36_Val0_0_0_dr(Kazu) * 180 / Math.PI)), New Point(ch_Teki1_1_56_St4_V36_Val0_0_0_x(Kazu) + 5, ch_Teki1_1_56_St4_V36_Val0_0_0_y(Kazu) + 5))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        ' The 18 by 54 box at (x-4, y-22) centres on (x+5, y+5).
                        g.DrawImage(PicBsf3_0_Val03.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V36_Val0_0_0_x(Kazu) - (4), ch_Teki1_1_56_St4_V36_Val0_0_0_y(Kazu) - (22)), New Size(18, 54)), New Rectangle(New Point(0, 0), New Size(18, 54)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()

                    End If
                End If
            Next Kazu
        End If

        ' The two background tests cannot both hold, so at most one of the two loops runs in a
        ' call.
        If m_Back_No = 5 Then

            Dim Kazu As Integer

            For Kazu = 0 To 36 - 1
                If ch_Teki1_1_56_St4_V36_Val0_0_0_active(Kazu) = 1 Then
                    If ch_Teki1_1_56_St4_V36_Val0_0_0_bonbon(Kazu) = 0 Then

                        Dim g As Graphics
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        mtx.RotateAt(CInt(-90 + (ch_Teki1_1_56_St4_V36_Val0_0_0_dr(Kazu) * 180 / Math.PI)), New Point(ch_Teki1_1_56_St4_V36_Val0_0_0_x(Kazu) + 5, ch_Teki1_1_56_St4_V36_Val0_0_0_y(Kazu) + 5))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        ' The smaller 16 by 38 box at (x-3, y-14) still centres on (x+5, y+5), so
                        ' the same slot data fits either sprite.
                        g.DrawImage(PicBsf2_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V36_Val0_0_0_x(Kazu) - (3), ch_Teki1_1_56_St4_V36_Val0_0_0_y(Kazu) - (14)), New Size(16, 38)), New Rectangle(New Point(0, 0), New Size(16, 38)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()

                    End If
                End If
            Next Kazu
        End If

    End Sub

    ''' <summary>
    ''' Same two-background drawing as the Val0_0_0 method, applied to its own 36 slots.
    ''' </summary>
    Public Sub DrawTeki1_1_56_St4_V36_Val0_0_1(ByVal CanvasWork As Bitmap)
        If m_Back_No = 4 Then

            Dim Kazu As Integer

            For Kazu = 0 To 36 - 1
                If ch_Teki1_1_56_St4_V36_Val0_0_1_active(Kazu) = 1 Then
                    If ch_Teki1_1_56_St4_V36_Val0_0_1_bonbon(Kazu) = 0 Then

                        Dim g As Graphics
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        mtx.RotateAt(CInt(-90 + (ch_Teki1_1_56_St4_V36_Val0_0_1_dr(Kazu) * 180 / Math.PI)), New Point(ch_Teki1_1_56_St4_V36_Val0_0_1_x(Kazu) + 5, ch_Teki1_1_56_St4_V36_Val0_0_1_y(Kazu) + 5))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        g.DrawImage(PicBsf3_0_Val03.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V36_Val0_0_1_x(Kazu) - (4), ch_Teki1_1_56_St4_V36_Val0_0_1_y(Kazu) - (22)), New Size(18, 54)), New Rectangle(New Point(0, 0), New Size(18, 54)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()

                    End If
                End If
            Next Kazu
        End If

        If m_Back_No = 5 Then

            Dim Kazu As Integer

            For Kazu = 0 To 36 - 1
                If ch_Teki1_1_56_St4_V36_Val0_0_1_active(Kazu) = 1 Then
                    If ch_Teki1_1_56_St4_V36_Val0_0_1_bonbon(Kazu) = 0 Then

                        Dim g As Graphics
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        mtx.RotateAt(CInt(-90 + (ch_Teki1_1_56_St4_V36_Val0_0_1_dr(Kazu) * 180 / Math.PI)), New Point(ch_Teki1_1_56_St4_V36_Val0_0_1_x(Kazu) + 5, ch_Teki1_1_56_St4_V36_Val0_0_1_y(Kazu) + 5))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        g.DrawImage(PicBsf2_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V36_Val0_0_1_x(Kazu) - (3), ch_Teki1_1_56_St4_V36_Val0_0_1_y(Kazu) - (14)), New Size(16, 38)), New Rectangle(New Point(0, 0), New Size(16, 38)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()

                    End If
                End If
            Next Kazu
        End If

    End Sub

    ''' <summary>
    ''' Draws up to 40 slots with the wide PicBsf3_5_Val01 sprite while m_Back_No is 4.
    ''' </summary>
    Public Sub DrawTeki1_1_56_St4_V4_Yw_Enk_Val0_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No = 4 Then

            Dim Kazu As Integer
            For Kazu = 0 To 40 - 1
                If ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_active(Kazu) = 1 Then
                    If ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_bonbon(Kazu) = 0 Then
                        If m_Back_No = 4 Then


                            Dim g As Graphics
                            Dim mtx As New System.Drawing.Drawing2D.Matrix
                            mtx.RotateAt(CInt(-90 + (ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dr(Kazu) * 180 / Math.PI)), New Point(ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_x(Kazu) + 5, ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_y(Kazu) + 5))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = mtx
                            ' The 42 by 54 box at (x-16, y-22) centres on (x+5, y+5).
                            g.DrawImage(PicBsf3_5_Val01.Image, New Rectangle(New Point(ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_x(Kazu) - (16), ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_y(Kazu) - (22)), New Size(42, 54)), New Rectangle(New Point(0, 0), New Size(42, 54)), GraphicsUnit.Pixel)
                            g.Dispose()
                            mtx.Dispose()

                        End If
                    End If
                End If
            Next Kazu
        End If

    End Sub

    ''' <summary>
    ''' Both loops include their upper bounds, so every particle array must hold ch_Teki1_1_MAX + 1
    ''' rows and ch_Teki1_1_Bakuhatuen1_1_0_MAX + 1 columns.
    ''' </summary>
    Public Sub InitTeki1_1_Bakuhatuen1_1_0()
        Dim tCnt As Integer
        Dim Kazu As Integer

        For tCnt = 0 To ch_Teki1_1_MAX
            For Kazu = 0 To ch_Teki1_1_Bakuhatuen1_1_0_MAX
                ' Parked slots sit at (-2550, -3550), far outside the area Move keeps, and they
                ' stay still because Move only advances active slots.
                ch_Teki1_1_Bakuhatuen1_1_0_x(tCnt, Kazu) = -2550
                ch_Teki1_1_Bakuhatuen1_1_0_y(tCnt, Kazu) = -3550
                ch_Teki1_1_Bakuhatuen1_1_0_dx(tCnt, Kazu) = 0
                ch_Teki1_1_Bakuhatuen1_1_0_dy(tCnt, Kazu) = 0
                ch_Teki1_1_Bakuhatuen1_1_0_active(tCnt, Kazu) = 0
            Next Kazu
            ch_Teki1_1_Bakuhatuen1_1_0_cnt(tCnt) = 0
        Next tCnt

    End Sub

    ''' <summary>
    ''' Runs once per call for every enemy and particle slot: it first refills free slots of an
    ''' exploding enemy, then moves each active particle and frees it once it is off screen.
    ''' </summary>
    Public Sub MoveTeki1_1_Bakuhatuen1_1_0()

        ' A new Random is created on every call, and each spawned particle draws four values from
        ' it.
        Dim rnd As New Random

        Dim tCnt As Integer
        Dim Kazu As Integer


        For tCnt = 0 To ch_Teki1_1_MAX

            For Kazu = 0 To ch_Teki1_1_Bakuhatuen1_1_0_MAX
                ' Particles spawn only while the enemy's bonbon count is in 1..18, so during those
                ' 18 counts every free slot is refilled at once and slots freed in that window are
                ' reused.
                If ch_Teki1_1_BonBon_Cnt(tCnt) >= 1 And ch_Teki1_1_BonBon_Cnt(tCnt) <= (0 + 18) Then
                    ' The enemy must also still be active, and only a free slot is filled, so a
                    ' particle in flight is never restarted.
                    If ch_Teki1_1_Bakuhatuen1_1_0_active(tCnt, Kazu) = 0 And ch_Teki1_1_Active(tCnt) = 1 Then
                        ' The start point is offset 15 pixels right and down from the enemy's Px,
                        ' Py.
                        ch_Teki1_1_Bakuhatuen1_1_0_x(tCnt, Kazu) = ch_Teki1_1_Px(tCnt) + 15
                        ch_Teki1_1_Bakuhatuen1_1_0_y(tCnt, Kazu) = ch_Teki1_1_Py(tCnt) + 15
                        ' Each Next(32) gives 0..31, so the difference runs from -31 to 31 and the
                        ' shift by 8 makes -39..23, biased toward negative; for example 20 - 5 - 8
                        ' = 7.
                        ch_Teki1_1_Bakuhatuen1_1_0_dx(tCnt, Kazu) = rnd.Next(0 + 32) - rnd.Next(0 + 32) - (0 + 8)
                        ch_Teki1_1_Bakuhatuen1_1_0_dy(tCnt, Kazu) = rnd.Next(0 + 32) - rnd.Next(0 + 32) - (0 + 8)
                        ch_Teki1_1_Bakuhatuen1_1_0_active(tCnt, Kazu) = 1
                    End If
                End If
                ' A particle spawned above is also moved in the same call, so it never sits at its
                ' spawn point.
                If ch_Teki1_1_Bakuhatuen1_1_0_active(tCnt, Kazu) = 1 Then
                    ch_Teki1_1_Bakuhatuen1_1_0_x(tCnt, Kazu) += ch_Teki1_1_Bakuhatuen1_1_0_dx(tCnt, Kazu)
                    ch_Teki1_1_Bakuhatuen1_1_0_y(tCnt, Kazu) += ch_Teki1_1_Bakuhatuen1_1_0_dy(tCnt, Kazu)

                    If ch_Teki1_1_Bakuhatuen1_1_0_dx(tCnt, Kazu) = 0 Then
                        ch_Teki1_1_Bakuhatuen1_1_0_dx(tCnt, Kazu) = 0
                    End If
                    ' Because this runs after the move, a particle whose dy came out 0 stays on
                    ' its row for one call and then rises 20 pixels each call after.
                    If ch_Teki1_1_Bakuhatuen1_1_0_dy(tCnt, Kazu) = 0 Then
                        ch_Teki1_1_Bakuhatuen1_1_0_dy(tCnt, Kazu) = -20
                    End If

                    ' The 100-pixel margin lets a particle leave the 0..m_Screen_Width by 0..m_Screen_Height area
                    ' completely before its slot is freed.
                    If ch_Teki1_1_Bakuhatuen1_1_0_x(tCnt, Kazu) <= 0 - (100) Or ch_Teki1_1_Bakuhatuen1_1_0_x(tCnt, Kazu) >= m_Screen_Width + (100) Or ch_Teki1_1_Bakuhatuen1_1_0_y(tCnt, Kazu) <= 0 - (100) Or ch_Teki1_1_Bakuhatuen1_1_0_y(tCnt, Kazu) >= m_Screen_Height + (100) Then
                        ch_Teki1_1_Bakuhatuen1_1_0_x(tCnt, Kazu) = -2550
                        ch_Teki1_1_Bakuhatuen1_1_0_y(tCnt, Kazu) = -3550
                        ch_Teki1_1_Bakuhatuen1_1_0_active(tCnt, Kazu) = 0
                    End If
                End If
            Next Kazu
        Next tCnt
    End Sub


    ''' <summary>
    ''' Both loops include their upper bounds, as in the particle Init, and every per-bullet field,
    ''' including the active flag Put tests, is cleared.
    ''' </summary>
    Public Sub InitTeki1_1_V_Val1_1_0()
        Dim tCnt As Integer
        Dim Kazu As Integer

        For tCnt = 0 To ch_Teki1_1_MAX
            For Kazu = 0 To ch_Teki1_1_V_Val1_1_0_MAX
                ' Inactive bullets are parked 2550 pixels beyond the right edge, vertically at
                ' (m_Screen_Height - 10) / 2.
                ch_Teki1_1_V_Val1_1_0_x(tCnt, Kazu) = m_Screen_Width + 2550
                ch_Teki1_1_V_Val1_1_0_y(tCnt, Kazu) = (m_Screen_Height - 10) / 2
                ch_Teki1_1_V_Val1_1_0_dx(tCnt, Kazu) = 0
                ch_Teki1_1_V_Val1_1_0_dy(tCnt, Kazu) = 0
                ch_Teki1_1_V_Val1_1_0_dr(tCnt, Kazu) = 0
                ch_Teki1_1_V_Val1_1_0_drt(tCnt, Kazu) = 0
                ch_Teki1_1_V_Val1_1_0_acnt(tCnt, Kazu) = 0
                ch_Teki1_1_V_Val1_1_0_stf(tCnt, Kazu) = 0
                ch_Teki1_1_V_Val1_1_0_bonbon(tCnt, Kazu) = 0
                ch_Teki1_1_V_Val1_1_0_bonbon_cnt(tCnt, Kazu) = 0
                ch_Teki1_1_V_Val1_1_0_active(tCnt, Kazu) = 0
            Next Kazu
            ' The per-enemy counter is reset once per enemy, after all its bullet slots.
            ch_Teki1_1_V_Val1_1_0_cnt(tCnt) = 0
        Next tCnt

    End Sub

    ''' <summary>
    ''' Kazu0 picks the enemy and Kazu1 the bullet slot within that enemy's volley; the slot's index
    ''' fixes the bullet's angle within the volley.
    ''' </summary>
    Public Sub PutTeki1_1_V_Val1_1_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' An active slot is left untouched, so calling Put again for a bullet in flight does
        ' nothing.
        If ch_Teki1_1_V_Val1_1_0_active(Kazu0, Kazu1) = 0 Then

            ' Bullets start 10 pixels right and down from the enemy's Px, Py.
            ch_Teki1_1_V_Val1_1_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
            ch_Teki1_1_V_Val1_1_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10

            ' Speed is set only for indices in 0..47. Any other index
            ' keeps the dx and dy it already had.
            If (Kazu1 >= (0) And Kazu1 <= 47) Then
                ch_Teki1_1_V_Val1_1_0_dx(Kazu0, Kazu1) = 9
                ch_Teki1_1_V_Val1_1_0_dy(Kazu0, Kazu1) = 9
            End If
            ' The base angle is pi plus atan2 of the bullet's centre (x+5, y+5) minus the player's
            ' point (Px+30, Py+30), which points from the bullet toward that point; indices 0..4
            ' add -20, -10, 0, 10 and 20 degrees to it.
            If ((Kazu1 >= (0) And Kazu1 <= (4))) Then ch_Teki1_1_V_Val1_1_0_dr(Kazu0, Kazu1) = 10 * Kazu1 * Math.PI / 180 - 20 * Math.PI / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V_Val1_1_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V_Val1_1_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
            ' Indices 5..9 add 18, 14, 10, 6 and 2 degrees, for example 4 * (9 - 7) + 2 = 10 for
            ' index 7.
            If ((Kazu1 >= (5) And Kazu1 <= (9))) Then ch_Teki1_1_V_Val1_1_0_dr(Kazu0, Kazu1) = 4 * (9 - Kazu1) * Math.PI / 180 + 2 * Math.PI / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V_Val1_1_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V_Val1_1_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
            ' Indices 10..14 mirror the group above, adding -18, -14, -10, -6 and -2 degrees.
            If ((Kazu1 >= (10) And Kazu1 <= (14))) Then ch_Teki1_1_V_Val1_1_0_dr(Kazu0, Kazu1) = -4 * (14 - Kazu1) * Math.PI / 180 - 2 * Math.PI / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V_Val1_1_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V_Val1_1_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
            ' Indices 15..32 are 18 bullets 20 degrees apart, from -10 degrees at index 32 up to
            ' 20 * 17 - 10 = 330 at index 15, so they ring the whole circle.
            If ((Kazu1 >= (15) And Kazu1 <= (32))) Then ch_Teki1_1_V_Val1_1_0_dr(Kazu0, Kazu1) = 20 * (32 - Kazu1) * Math.PI / 180 - 10 * Math.PI / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V_Val1_1_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V_Val1_1_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
            ' The remaining indices step 6 degrees apart, starting at -45 degrees for the last
            ' index.
            If ((Kazu1 >= (33) And Kazu1 <= 47)) Then ch_Teki1_1_V_Val1_1_0_dr(Kazu0, Kazu1) = 6 * (47 - Kazu1) * Math.PI / 180 - 45 * Math.PI / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V_Val1_1_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V_Val1_1_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))


            ' drt and acnt start at 0 for every new bullet, whatever the slot held before.
            ch_Teki1_1_V_Val1_1_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V_Val1_1_0_acnt(Kazu0, Kazu1) = 0
            ' stf is set to 1 at every launch, and bonbon and its count are cleared so the bullet
            ' starts unexploded.
            ch_Teki1_1_V_Val1_1_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V_Val1_1_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V_Val1_1_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' The active flag is set last, after every other field of the slot has been filled.
            ch_Teki1_1_V_Val1_1_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub

End Class
