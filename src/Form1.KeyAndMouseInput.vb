' Keyboard and mouse handlers for Form1 that turn input into the shared fields read elsewhere in
' the class. They set the player's velocity and position, the firing flag and shot number, and the
' selected m_Jiki_No, and they toggle feature flags, Timer1, the window layout and the border
' style. Key presses set a value and the matching key release resets it, so KeyDown and KeyUp must
' use the same axis test. That test is whether igs1_1 equals 200, and the double-click handler
' also changes igs1_1. Mouse steering and mouse firing only take effect while m_Mouse_On is 1.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Arrow keys move only once m_GameTime reaches 201. From 101 through 200 they choose m_Jiki_No
    ''' instead: Left gives 1, Right gives 2, and Up or Down give 3. The speed magnitude is 8 +
    ''' ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level, so with an item speed of 0 and level 2 the
    ''' velocity is ±10.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Up
                If m_GameTime >= 201 Then
                    ' When igs1_1 is 200 the axes are swapped: Up and Down drive Dx, and Left and
                    ' Right drive Dy. Up and Left still raise the _2 counters, and Down and Right
                    ' raise the _1 counters.
                    If igs1_1 = 200 Then
                        ch_Jiki1_1_Dx = -(8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)
                        ' The Sx and Sy counters only grow while they are between 0 and 20. A
                        ' counter at 20 becomes 22 (or 24 for Sy) and then stops, because the next
                        ' check fails.
                        If ch_Jiki1_1_Sx1_2 >= 0 And ch_Jiki1_1_Sx1_2 <= 20 Then ch_Jiki1_1_Sx1_2 += 2
                        If ch_Jiki1_1_Sy1_2 >= 0 And ch_Jiki1_1_Sy1_2 <= 20 Then ch_Jiki1_1_Sy1_2 += 4

                    Else
                        ch_Jiki1_1_Dy = -(8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)
                    End If

                End If
                ' This runs independently of the movement block above. Before time 201 a press
                ' therefore only changes the selection, and from 201 onward it only moves.
                If m_GameTime >= 101 And m_GameTime <= 200 Then m_Jiki_No = 3

            Case Keys.Down
                If m_GameTime >= 201 Then
                    If igs1_1 = 200 Then
                        ch_Jiki1_1_Dx = (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)
                        If ch_Jiki1_1_Sx1_1 >= 0 And ch_Jiki1_1_Sx1_1 <= 20 Then ch_Jiki1_1_Sx1_1 += 2
                        If ch_Jiki1_1_Sy1_1 >= 0 And ch_Jiki1_1_Sy1_1 <= 20 Then ch_Jiki1_1_Sy1_1 += 4

                    Else
                        ch_Jiki1_1_Dy = (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)
                    End If

                End If
                If m_GameTime >= 101 And m_GameTime <= 200 Then m_Jiki_No = 3

            Case Keys.Left
                If m_GameTime >= 201 Then
                    If igs1_1 = 200 Then
                        ch_Jiki1_1_Dy = (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)
                    Else
                        ch_Jiki1_1_Dx = -(8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)
                        If ch_Jiki1_1_Sx1_2 >= 0 And ch_Jiki1_1_Sx1_2 <= 20 Then ch_Jiki1_1_Sx1_2 += 2
                        If ch_Jiki1_1_Sy1_2 >= 0 And ch_Jiki1_1_Sy1_2 <= 20 Then ch_Jiki1_1_Sy1_2 += 4

                    End If

                End If
                If m_GameTime >= 101 And m_GameTime <= 200 Then m_Jiki_No = 1

            Case Keys.Right
                If m_GameTime >= 201 Then
                    If igs1_1 = 200 Then
                        ch_Jiki1_1_Dy = -(8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)
                    Else
                        ch_Jiki1_1_Dx = (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)
                        If ch_Jiki1_1_Sx1_1 >= 0 And ch_Jiki1_1_Sx1_1 <= 20 Then ch_Jiki1_1_Sx1_1 += 2
                        If ch_Jiki1_1_Sy1_1 >= 0 And ch_Jiki1_1_Sy1_1 <= 20 Then ch_Jiki1_1_Sy1_1 += 4

                    End If

                End If
                If m_GameTime >= 101 And m_GameTime <= 200 Then m_Jiki_No = 2

            ' Each shot key sets the fire flag and picks one shot number: Space gives 1, V/B/N/M
            ' give 2–5, and D through L give 6–12. Form1_KeyUp clears the flag but leaves the
            ' number as it was.
            Case Keys.Space
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 1
            Case Keys.V
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 2
            Case Keys.B
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 3
            Case Keys.N
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 4
            Case Keys.M
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 5

            Case Keys.D
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 6
            Case Keys.F
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 7
            Case Keys.G
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 8
            Case Keys.H
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 9
            Case Keys.J
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 10

            Case Keys.K
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 11
            Case Keys.L
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 12

            ' Z, X and C set m_Jiki_No directly at any game time, unlike the arrow-key selection.
            Case Keys.Z
                m_Jiki_No = 1
            Case Keys.X
                m_Jiki_No = 2
            Case Keys.C
                m_Jiki_No = 3

            ' S stops Timer1 and A starts it again. These act as a pause and resume for whatever
            ' Timer1 drives.
            Case Keys.S
                If Timer1.Enabled Then
                    Timer1.Enabled = False
                End If

            Case Keys.A
                If Timer1.Enabled = False Then
                    Timer1.Enabled = True
                End If

            ' Paired keys set each mode flag to 0 or 1: E/R for lock-on, T/Y for laser, U/I for
            ' Muteki mode, O/P for speed-up, and F1/F2 for the gauge.
            Case Keys.E
                m_Lock_On = 0
            Case Keys.R
                m_Lock_On = 1

            Case Keys.T
                m_Laser_On = 0
            Case Keys.Y
                m_Laser_On = 1

            Case Keys.U
                m_Muteki_Mode = 0
            Case Keys.I
                m_Muteki_Mode = 1

            Case Keys.O
                m_SpeedUp_On = 0
            Case Keys.P
                m_SpeedUp_On = 1

            Case Keys.F1
                m_Gage_On = 0
            Case Keys.F2
                m_Gage_On = 1


            ' F3 and F4 place the gauge at Y = 0 or Y = 450.
            Case Keys.F3
                m_Gage_Y = 0
            Case Keys.F4
                m_Gage_Y = 450

            Case Keys.Escape
                Me.Close()

            ' These keys are matched but do nothing.
            Case Keys.PageUp
            Case Keys.PageDown
            Case Keys.End

            Case Keys.Home
            Case Keys.Q
            Case Keys.W


            Case Keys.LWin
            Case Keys.RWin
            Case Keys.Apps

            Case Keys.IMEAccept Or Keys.B

            Case Keys.Sleep

            Case Keys.NumPad0
            Case Keys.NumPad1
            Case Keys.NumPad2
            Case Keys.NumPad3
            Case Keys.NumPad4
            Case Keys.NumPad5
            Case Keys.NumPad6
            Case Keys.NumPad7
            Case Keys.NumPad8
            Case Keys.NumPad9
            Case Keys.Multiply
            Case Keys.Add
            Case Keys.Separator
            Case Keys.Subtract
            Case Keys.Decimal
            Case Keys.Divide

        End Select

    End Sub

    ''' <summary>
    ''' A release zeroes the velocity component the press set, using the same igs1_1 = 200 test. If
    ''' igs1_1 changed while the key was held, the other component is zeroed instead. Releases are
    ''' not gated by m_GameTime.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.Up
                If igs1_1 = 200 Then
                    ch_Jiki1_1_Dx = 0
                Else
                    ch_Jiki1_1_Dy = 0
                End If

            Case Keys.Down
                If igs1_1 = 200 Then
                    ch_Jiki1_1_Dx = 0
                Else
                    ch_Jiki1_1_Dy = 0
                End If

            Case Keys.Left
                If igs1_1 = 200 Then
                    ch_Jiki1_1_Dy = 0
                Else
                    ch_Jiki1_1_Dx = 0
                End If

            Case Keys.Right
                If igs1_1 = 200 Then
                    ch_Jiki1_1_Dy = 0
                Else
                    ch_Jiki1_1_Dx = 0
                End If


            ' Releasing any shot key clears the shared fire flag, even if another shot key is
            ' still held.
            Case Keys.Space
                ch_Jiki1_1_Shot1_1_Py_Ft = 0
            Case Keys.V
                ch_Jiki1_1_Shot1_1_Py_Ft = 0
            Case Keys.B
                ch_Jiki1_1_Shot1_1_Py_Ft = 0
            Case Keys.N
                ch_Jiki1_1_Shot1_1_Py_Ft = 0
            Case Keys.M
                ch_Jiki1_1_Shot1_1_Py_Ft = 0

            Case Keys.D
                ch_Jiki1_1_Shot1_1_Py_Ft = 0
            Case Keys.F
                ch_Jiki1_1_Shot1_1_Py_Ft = 0
            Case Keys.G
                ch_Jiki1_1_Shot1_1_Py_Ft = 0
            Case Keys.H
                ch_Jiki1_1_Shot1_1_Py_Ft = 0
            Case Keys.J
                ch_Jiki1_1_Shot1_1_Py_Ft = 0

            Case Keys.K
                ch_Jiki1_1_Shot1_1_Py_Ft = 0
            Case Keys.L
                ch_Jiki1_1_Shot1_1_Py_Ft = 0

            Case Keys.PageUp
            Case Keys.PageDown
            Case Keys.End

            Case Keys.Home
            Case Keys.C
            Case Keys.E

            Case Keys.I
            Case Keys.O
            Case Keys.P
            Case Keys.Q
            Case Keys.R
            Case Keys.S
            Case Keys.T
            Case Keys.U

        End Select


    End Sub

    ''' <summary>
    ''' Each double-click advances igs1_1 and applies the layout for the new value. At 0 and 5 the
    ''' form is 816×620 with the picture at the origin at screen size. At 1 the form is 1616×938
    ''' with a screen-sized picture at (400,160). At 2 the picture is 960×720, at 3 it is 1024×768,
    ''' and at 4 it is 1226×920, each placed inside that larger form.
    ''' </summary>
    Private Sub PicOnScreen1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicOnScreen1.DoubleClick


        igs1_1 += 1
        If igs1_1 = 0 Then
            Me.Size = New Size(816, 620)
            PicOnScreen1.Left = 0
            PicOnScreen1.Top = 0
            PicOnScreen1.Size = New Size(m_Screen_Width, m_Screen_Height)
        End If

        If igs1_1 = 1 Then
            Me.Left = 0
            Me.Top = 0
            Me.Size = New Size(1616, 938)
            PicOnScreen1.Left = 400
            PicOnScreen1.Top = 160
            PicOnScreen1.Size = New Size(m_Screen_Width, m_Screen_Height)
        End If

        If igs1_1 = 2 Then
            Me.Left = 0
            Me.Top = 0
            Me.Size = New Size(1616, 938)
            PicOnScreen1.Left = 320
            PicOnScreen1.Top = 100
            PicOnScreen1.Size = New Size(960, 720)
        End If

        If igs1_1 = 3 Then
            Me.Left = 0
            Me.Top = 0
            Me.Size = New Size(1616, 938)
            PicOnScreen1.Left = 288
            PicOnScreen1.Top = 76
            PicOnScreen1.Size = New Size(1024, 768)
        End If

        If igs1_1 = 4 Then
            Me.Left = 0
            Me.Top = 0
            Me.Size = New Size(1616, 938)
            PicOnScreen1.Left = 187
            PicOnScreen1.Top = 0
            PicOnScreen1.Size = New Size(1226, 920)
        End If

        If igs1_1 = 5 Then
            Me.Size = New Size(816, 620)
            PicOnScreen1.Left = 0
            PicOnScreen1.Top = 0
            PicOnScreen1.Size = New Size(m_Screen_Width, m_Screen_Height)
        End If

        ' Values of 6 or more wrap to -1 so that the next double-click lands on 0. If igs1_1 was
        ' 200, a double-click makes it 201, applies no layout, and resets it to -1.
        If igs1_1 >= 6 Then igs1_1 = -1

    End Sub

    ''' <summary>
    ''' Clicks cycle iwfs1_1 through 1 (no border), 2 (sizable) and 3 (no border). The fourth click
    ''' only resets the counter to 0, so the border stays off until the next click.
    ''' </summary>
    Private Sub Form1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

        iwfs1_1 += 1
        If iwfs1_1 = 1 Then Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        If iwfs1_1 = 2 Then Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        If iwfs1_1 = 3 Then Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        If iwfs1_1 >= 4 Then iwfs1_1 = 0

    End Sub

    ''' <summary>
    ''' Mouse steering is active only while m_Mouse_On is 1 and m_GameTime is from 291 through 5400.
    ''' The pointer sets the position directly instead of a velocity.
    ''' </summary>
    Private Sub PicOnScreen1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicOnScreen1.MouseMove
        If m_Mouse_On = 1 Then
            If m_GameTime >= 291 And m_GameTime <= 5400 Then
                ' In the swapped-axis state the pointer's Y drives Px, and its X drives Py in
                ' reverse, offset by the picture height.
                If igs1_1 = 200 Then
                    ch_Jiki1_1_Px = (e.Y - 30)
                    ch_Jiki1_1_Py = -(e.X) - 70 + PicOnScreen1.Height + 165
                Else
                    ' The offsets compensate for the picture being a different size from the
                    ' logical screen. Half the size difference is added, and Py is also shifted by
                    ' 20 per igs1_1 step above 1. For example, with equal sizes and igs1_1 = 3, a
                    ' pointer at (100,200) gives Px 70 and Py 90.
                    ch_Jiki1_1_Px = (e.X - 30) + (m_Screen_Width - PicOnScreen1.Width) / 2
                    ch_Jiki1_1_Py = (e.Y - 70) + (m_Screen_Height - PicOnScreen1.Height) / 2 - (20 * (igs1_1 - 1))
                End If

            End If
        End If
    End Sub

    Private Sub PicOnScreen1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicOnScreen1.MouseClick
        If m_Mouse_On = 1 Then
            If m_GameTime >= 291 And m_GameTime <= 5400 Then
                ' Only clicks inside the play window advance the shot number. Clicks outside it,
                ' with the mouse enabled, still fire the current number.
                Click_Shot_No += 1
            End If
            ' Counts 0 and 1 both select shot 1. A count of 13 or more fires shot 1 and resets the
            ' counter, so the next in-window click gives 1 again. The fire flag set here stays at
            ' 1 until other code clears it, for example a shot-key release in Form1_KeyUp.
            If Click_Shot_No = 0 Then ch_Jiki1_1_Shot1_1_Py_Ft = 1 : ch_Jiki1_1_Shot1_1_No = 1
            If Click_Shot_No = 1 Then ch_Jiki1_1_Shot1_1_Py_Ft = 1 : ch_Jiki1_1_Shot1_1_No = 1
            If Click_Shot_No = 2 Then ch_Jiki1_1_Shot1_1_Py_Ft = 1 : ch_Jiki1_1_Shot1_1_No = 2
            If Click_Shot_No = 3 Then ch_Jiki1_1_Shot1_1_Py_Ft = 1 : ch_Jiki1_1_Shot1_1_No = 3
            If Click_Shot_No = 4 Then ch_Jiki1_1_Shot1_1_Py_Ft = 1 : ch_Jiki1_1_Shot1_1_No = 4
            If Click_Shot_No = 5 Then ch_Jiki1_1_Shot1_1_Py_Ft = 1 : ch_Jiki1_1_Shot1_1_No = 5
            If Click_Shot_No = 6 Then ch_Jiki1_1_Shot1_1_Py_Ft = 1 : ch_Jiki1_1_Shot1_1_No = 6
            If Click_Shot_No = 7 Then ch_Jiki1_1_Shot1_1_Py_Ft = 1 : ch_Jiki1_1_Shot1_1_No = 7
            If Click_Shot_No = 8 Then ch_Jiki1_1_Shot1_1_Py_Ft = 1 : ch_Jiki1_1_Shot1_1_No = 8
            If Click_Shot_No = 9 Then ch_Jiki1_1_Shot1_1_Py_Ft = 1 : ch_Jiki1_1_Shot1_1_No = 9
            If Click_Shot_No = 10 Then ch_Jiki1_1_Shot1_1_Py_Ft = 1 : ch_Jiki1_1_Shot1_1_No = 10
            If Click_Shot_No = 11 Then ch_Jiki1_1_Shot1_1_Py_Ft = 1 : ch_Jiki1_1_Shot1_1_No = 11
            If Click_Shot_No = 12 Then ch_Jiki1_1_Shot1_1_Py_Ft = 1 : ch_Jiki1_1_Shot1_1_No = 12
            If Click_Shot_No >= 13 Then ch_Jiki1_1_Shot1_1_Py_Ft = 1 : ch_Jiki1_1_Shot1_1_No = 1 : Click_Shot_No = 0

            ' From time 101 through 200 each click cycles m_Jiki_No through 1, 2, 3, 1, 2, 3. The
            ' seventh click only resets Click_Jiki_No to 0 and leaves m_Jiki_No as it was.
            If m_GameTime >= 101 And m_GameTime <= 200 Then
                Click_Jiki_No += 1
                If Click_Jiki_No = 0 Then m_Jiki_No = 1
                If Click_Jiki_No = 1 Then m_Jiki_No = 1
                If Click_Jiki_No = 2 Then m_Jiki_No = 2
                If Click_Jiki_No = 3 Then m_Jiki_No = 3
                If Click_Jiki_No = 4 Then m_Jiki_No = 1
                If Click_Jiki_No = 5 Then m_Jiki_No = 2
                If Click_Jiki_No = 6 Then m_Jiki_No = 3
                If Click_Jiki_No >= 7 Then Click_Jiki_No = 0
            End If


        End If
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposes the components container when called from Dispose rather than a finalizer.
        ' Finally makes sure the base form is disposed even if that call throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
