Imports VB = Microsoft.VisualBasic
Imports System
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic.Strings
Imports System.Threading.Thread
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each stage item applies its stage only if the item is checked once the click has been
    ''' handled. It then clears the seven other items in the stage group. Nothing enforces this
    ''' exclusivity except these lists. A new stage item must be added to the clear list of every
    ''' stage handler, and its own handler must clear all the others.
    ''' </summary>
    Private Sub Stage3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Stage3ToolStripMenuItem.Click

        ' The handler reads this item's Checked but never writes it, so the selected state is
        ' owned by the menu item, and this handler only reacts to it and to the states of the
        ' seven others.
        If Stage3ToolStripMenuItem.Checked = True Then

            ' InitData1_1 runs first, so the m_Back_No and m_GameTime values set next are the ones
            ' that stand afterwards, whatever that call does to them.
            Call InitData1_1()
            ' m_Back_No takes the stage number itself, 3 here and 4 in the stage 4 handler, so a
            ' new stage item would keep that correspondence by assigning its own number.
            m_Back_No = 3
            ' Both stage handlers shown here start the stage with a game time of 200.
            m_GameTime = 200

        End If
        ' The others are cleared even when the click left this item unchecked. In that case no
        ' stage is checked and m_Back_No keeps its previous value.
        Stage1ToolStripMenuItem.Checked = False
        ' Stage3 is the one item left out of this list. Clearing it here as well would uncheck the
        ' item whose check just triggered InitData1_1, leaving the group empty although a stage
        ' was started. Each stage handler likewise omits only itself.
        Stage2ToolStripMenuItem.Checked = False

        Stage4ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False
        StageEiroToolStripMenuItem.Checked = False
        ' LayerImage, SpecialCdCg and StageAll sit in the same exclusive group as the numbered
        ' stages. Starting stage 3 therefore also drops a check on any of those three, even though
        ' they are not named after a stage number.
        LayerImageToolStripMenuItem.Checked = False
        SpecialCdCgToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Switching from stage 3 to stage 4 calls InitData1_1 again before the new values are set.
    ''' Every stage start goes through the same initialising call and then gets the same game time
    ''' of 200.
    ''' </summary>
    Private Sub Stage4ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Stage4ToolStripMenuItem.Click

        ' This follows the same pattern as stage 3. Only the value given to m_Back_No differs.
        If Stage4ToolStripMenuItem.Checked = True Then

            Call InitData1_1()
            m_Back_No = 4
            ' 200 lies inside the 101 to 200 window of the key and mouse handlers. Right after a
            ' stage starts, the arrow keys and clicks pick a ship rather than steer it, because
            ' movement keys act from 201 and mouse steering from 291.
            m_GameTime = 200

        End If
        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False

        ' This line removes the stage 3 check when stage 4 is chosen after it, and only Stage4 is
        ' missing from the list.
        Stage3ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False
        StageEiroToolStripMenuItem.Checked = False
        LayerImageToolStripMenuItem.Checked = False
        SpecialCdCgToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False

    End Sub


    ''' <summary>
    ''' Version1.Show opens the form without blocking, so this handler returns at once and Timer1
    ''' keeps running behind it. The handler does not read or change any Checked state.
    ''' </summary>
    Private Sub VersionBoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VersionBoxToolStripMenuItem.Click

        Version1.Show()

    End Sub

    ''' <summary>
    ''' The flag follows the check mark as 1 or 0 on every click, so it always matches the item
    ''' after this handler runs. The laser, speed-up, invincibility, blade circle and mouse handlers
    ''' below use the same two-state mapping.
    ''' </summary>
    Private Sub LockMarkToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LockMarkToolStripMenuItem.Click

        ' The E and R keys write m_Lock_On directly and leave this item untouched. After such a
        ' key press the check mark and the flag can disagree until the item is clicked again and
        ' this handler brings them back in step.
        If LockMarkToolStripMenuItem.Checked = True Then
            m_Lock_On = 1
        End If
        ' This is a separate test rather than an Else, but Checked cannot change between the two
        ' tests, so exactly one of them applies.
        If LockMarkToolStripMenuItem.Checked = False Then
            m_Lock_On = 0
        End If

    End Sub

    ''' <summary>
    ''' T and Y set m_Laser_On from the keyboard without updating this item, the same split between
    ''' keys and check mark as the lock mark.
    ''' </summary>
    Private Sub LockLaserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LockLaserToolStripMenuItem.Click

        If LockLaserToolStripMenuItem.Checked = True Then
            m_Laser_On = 1
        End If
        If LockLaserToolStripMenuItem.Checked = False Then
            m_Laser_On = 0
        End If

    End Sub

    ''' <summary>
    ''' O and P write m_SpeedUp_On from the keyboard and leave this check mark unchanged, so the two
    ''' can differ until this handler runs.
    ''' </summary>
    Private Sub SpeedUpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpeedUpToolStripMenuItem.Click

        If SpeedUpToolStripMenuItem.Checked = True Then
            m_SpeedUp_On = 1
        End If
        If SpeedUpToolStripMenuItem.Checked = False Then
            m_SpeedUp_On = 0

        End If

    End Sub

    Private Sub MutekiModeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MutekiModeToolStripMenuItem.Click

        If MutekiModeToolStripMenuItem.Checked = True Then
            m_Muteki_Mode = 1
        End If
        If MutekiModeToolStripMenuItem.Checked = False Then
            m_Muteki_Mode = 0
        End If

    End Sub

    ''' <summary>
    ''' None of the key or mouse handlers writes m_Jiki_BladeCircle. Unlike lock, laser, speed-up
    ''' and invincibility, its check mark and flag cannot drift apart through keyboard input.
    ''' </summary>
    Private Sub BladeCircleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BladeCircleToolStripMenuItem.Click

        If BladeCircleToolStripMenuItem.Checked = True Then
            m_Jiki_BladeCircle = 1
        End If
        If BladeCircleToolStripMenuItem.Checked = False Then
            m_Jiki_BladeCircle = 0

        End If

    End Sub

    ''' <summary>
    ''' m_Mouse_On gates both MouseMove and MouseClick on PicOnScreen1. At 0 the pointer neither
    ''' steers, fires nor cycles ships, while the keyboard handlers keep working because they never
    ''' test this flag.
    ''' </summary>
    Private Sub MousePlayToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MousePlayToolStripMenuItem.Click

        If MousePlayToolStripMenuItem.Checked = True Then
            m_Mouse_On = 1
        End If
        If MousePlayToolStripMenuItem.Checked = False Then
            ' Turning mouse play off leaves Click_Shot_No and Click_Jiki_No as they are, so both
            ' click cycles resume from where they stopped when the item is checked again.
            m_Mouse_On = 0
        End If

    End Sub

    ''' <summary>
    ''' Timer1.Interval is in milliseconds, so a smaller choice means more ticks per second. For
    ''' example, 5 gives at most 200 ticks, 20 gives about 50 and 100 gives 10. The steps are 5 ms
    ''' up to 50 and 10 ms from 50 to 100, fifteen items in all. Each handler clears the other
    ''' fourteen.
    ''' </summary>
    Private Sub Timer5ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer5ToolStripMenuItem.Click

        ' Unchecking the current item leaves the interval where it was, while every item in the
        ' group ends up unchecked.
        If Timer5ToolStripMenuItem.Checked = True Then
            ' Only Interval is written here. The S and A keys switch Timer1.Enabled and leave
            ' Interval alone, so a rate chosen from this menu survives a pause and resume, and a
            ' rate can be chosen while the timer is stopped.
            Timer1.Interval = 5
        End If
        ' Adding a new interval item means adding it to this list in all fifteen timer handlers.
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    Private Sub Timer10ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer10ToolStripMenuItem.Click

        If Timer10ToolStripMenuItem.Checked = True Then
            ' 1000 / 10 = 100 ticks per second at most, twice the rate of the 20 ms item.
            Timer1.Interval = 10
        End If

        ' Timer10 is the only item this list omits, so after a click on it at most that one item
        ' in the group stays checked.
        Timer5ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    Private Sub Timer15ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer15ToolStripMenuItem.Click

        If Timer15ToolStripMenuItem.Checked = True Then
            ' 1000 / 15 is about 66.7 ticks per second, between the 10 and 20 ms rates.
            Timer1.Interval = 15
        End If

        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    Private Sub Timer20ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer20ToolStripMenuItem.Click

        If Timer20ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 20
        End If

        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    Private Sub Timer25ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer25ToolStripMenuItem.Click

        If Timer25ToolStripMenuItem.Checked = True Then
            ' 1000 / 25 = 40 ticks per second at most.
            Timer1.Interval = 25
        End If

        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    Private Sub Timer30ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer30ToolStripMenuItem.Click

        If Timer30ToolStripMenuItem.Checked = True Then
            ' 1000 / 30 is about 33.3 ticks per second.
            Timer1.Interval = 30
        End If

        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    Private Sub Timer35ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer35ToolStripMenuItem.Click

        If Timer35ToolStripMenuItem.Checked = True Then
            ' 1000 / 35 is about 28.6 ticks per second.
            Timer1.Interval = 35
        End If

        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    Private Sub Timer40ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer40ToolStripMenuItem.Click

        If Timer40ToolStripMenuItem.Checked = True Then
            ' 1000 / 40 = 25 ticks per second, half the rate of the 20 ms item.
            Timer1.Interval = 40
        End If

        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    Private Sub Timer45ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer45ToolStripMenuItem.Click

        If Timer45ToolStripMenuItem.Checked = True Then
            ' 1000 / 45 is about 22.2 ticks per second.
            Timer1.Interval = 45
        End If

        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    Private Sub Timer50ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer50ToolStripMenuItem.Click

        If Timer50ToolStripMenuItem.Checked = True Then
            ' 50 ms gives 20 ticks per second and is the last item on the 5 ms grid. The remaining
            ' items step by 10 ms.
            Timer1.Interval = 50
        End If

        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        ' Timer60 follows Timer45 in this list because there is no 55 ms item. The gap marks where
        ' the step changes from 5 to 10 ms.
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    Private Sub Timer60ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer60ToolStripMenuItem.Click

        If Timer60ToolStripMenuItem.Checked = True Then
            ' 1000 / 60 is about 16.7 ticks per second.
            Timer1.Interval = 60
        End If

        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    Private Sub Timer70ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer70ToolStripMenuItem.Click

        If Timer70ToolStripMenuItem.Checked = True Then
            ' 1000 / 70 is about 14.3 ticks per second.
            Timer1.Interval = 70
        End If

        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    Private Sub Timer80ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer80ToolStripMenuItem.Click

        If Timer80ToolStripMenuItem.Checked = True Then
            ' 1000 / 80 = 12.5 ticks per second.
            Timer1.Interval = 80
        End If

        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    Private Sub Timer90ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer90ToolStripMenuItem.Click

        If Timer90ToolStripMenuItem.Checked = True Then
            ' 1000 / 90 is about 11.1 ticks per second.
            Timer1.Interval = 90
        End If

        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    Private Sub Timer100ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer100ToolStripMenuItem.Click

        If Timer100ToolStripMenuItem.Checked = True Then
            ' 100 ms is the longest interval offered, so this is the slowest rate the menu can
            ' set.
            Timer1.Interval = 100
        End If

        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False

    End Sub


    ''' <summary>
    ''' igs1_1 records the chosen screen size. The four Screen handlers set it to 1, 2, 3 and 4 in
    ''' the order they appear.
    ''' </summary>
    Private Sub Screen800600DotToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Screen800600DotToolStripMenuItem.Click

        If Screen800600DotToolStripMenuItem.Checked = True Then
            ' This is a direct assignment, unlike the += 1 step of the double-click handler.
            ' Whatever igs1_1 held before is replaced, including 200 with its swapped arrow and
            ' mouse axes, so choosing a size also returns the controls to their normal
            ' orientation. The next double-click then moves on to layout 2.
            igs1_1 = 1
            ' Right after the assignment this test always passes, so the block runs exactly when
            ' the item is checked.
            If igs1_1 = 1 Then

                ' The form is moved to the screen's top-left corner and gets the same outer size
                ' for every choice. Only the picture box position and size change.
                Left = 0
                Top = 0

                ' 16 * 101 = 1616, so the form is always 1616 by 938.
                Size = New Size(16 * 101, 938)

                ' (400, 160) and the m_Screen_Width by m_Screen_Height size are the same values
                ' double-click layout 1 uses. The two paths give the same picture and must be
                ' edited together.
                PicOnScreen1.Left = 400
                PicOnScreen1.Top = 160

                ' Unlike the other three sizes, this one takes its width and height from m_Screen_Width and
                ' m_Screen_Height.
                PicOnScreen1.Size = New Size(m_Screen_Width, m_Screen_Height)

            End If
        End If
        ' Only the three other screen items are cleared. Unchecking this one keeps the current
        ' layout and igs1_1.
        Screen1024768DotToolStripMenuItem.Checked = False
        Screen960720DotToolStripMenuItem.Checked = False
        Screen1226920DotToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Layout 2 from this item matches the second double-click step exactly: form position and
    ''' size, picture offset and picture size.
    ''' </summary>
    Private Sub Screen960720DotToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Screen960720DotToolStripMenuItem.Click

        If Screen960720DotToolStripMenuItem.Checked = True Then
            ' From here a double-click steps igs1_1 to 3 and shows the 1024 by 768 layout, the
            ' same one Screen1024768 gives.
            igs1_1 = 2
            If igs1_1 = 2 Then

                Left = 0
                Top = 0

                Size = New Size(16 * 101, 938)

                ' The right edge lands at 320 + 960 = 1280 and the bottom at 100 + 720 = 820.
                PicOnScreen1.Left = 320
                PicOnScreen1.Top = 100

                ' This is a fixed 960 by 720 rather than m_Screen_Width by m_Screen_Height.
                ' MouseMove adds (m_Screen_Width - PicOnScreen1.Width) / 2 to Px, so that term is
                ' zero only when m_Screen_Width equals 960.
                PicOnScreen1.Size = New Size(960, 720)

            End If
        End If
        Screen800600DotToolStripMenuItem.Checked = False
        Screen1024768DotToolStripMenuItem.Checked = False
        Screen1226920DotToolStripMenuItem.Checked = False

    End Sub

    Private Sub Screen1024768DotToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Screen1024768DotToolStripMenuItem.Click

        If Screen1024768DotToolStripMenuItem.Checked = True Then
            ' MouseMove subtracts 20 * (igs1_1 - 1) from Py, which gives 0 for the first size, 20
            ' for the second and 40 at this value. The mouse mapping therefore depends on this
            ' number as well as on the picture size.
            igs1_1 = 3
            If igs1_1 = 3 Then

                Left = 0
                Top = 0

                Size = New Size(16 * 101, 938)

                ' The right edge lands at 288 + 1024 = 1312 and the bottom at 76 + 768 = 844.
                PicOnScreen1.Left = 288
                PicOnScreen1.Top = 76

                ' With this size, the X term in MouseMove is (m_Screen_Width - 1024) / 2 and its Y
                ' term is (m_Screen_Height - 768) / 2.
                PicOnScreen1.Size = New Size(1024, 768)

            End If
        End If
        Screen800600DotToolStripMenuItem.Checked = False
        Screen960720DotToolStripMenuItem.Checked = False
        Screen1226920DotToolStripMenuItem.Checked = False

    End Sub

    Private Sub Screen1226920DotToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Screen1226920DotToolStripMenuItem.Click

        If Screen1226920DotToolStripMenuItem.Checked = True Then
            ' At 4, MouseMove subtracts 60 from Py. A double-click from here moves igs1_1 to 5,
            ' which shrinks the form back to 816 by 620 and puts the picture at the corner with
            ' its m_Screen_Width by m_Screen_Height size.
            igs1_1 = 4
            If igs1_1 = 4 Then

                Left = 0
                Top = 0

                Size = New Size(16 * 101, 938)

                ' The right edge lands at 187 + 1226 = 1413 and the bottom at 0 + 920 = 920,
                ' against a form whose outer size is 1616 by 938.
                PicOnScreen1.Left = 187
                ' Top 0 puts the picture against the form's top edge, the only one of the four
                ' sizes with no top margin.
                PicOnScreen1.Top = 0

                PicOnScreen1.Size = New Size(1226, 920)

            End If
        End If
        ' Screen1226920, the clicked item, is the one missing from this list.
        Screen800600DotToolStripMenuItem.Checked = False
        Screen1024768DotToolStripMenuItem.Checked = False
        Screen960720DotToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' m_Jiki_No takes 1, 2 or 3 from these three items. Unchecking the current one leaves the
    ''' value unchanged and no item checked.
    ''' </summary>
    Private Sub JikiType1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiType1ToolStripMenuItem.Click

        ' The Z, X and C keys, the arrow keys and mouse clicks during game time 101 to 200 also
        ' write m_Jiki_No. None of them updates these check marks, so the checked ship type can
        ' differ from the ship in use.
        If JikiType1ToolStripMenuItem.Checked = True Then

            m_Jiki_No = 1

        End If
        JikiType2ToolStripMenuItem.Checked = False
        JikiType3ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Ship 2 is also chosen by X, by Right during game time 101 to 200, and by the second and
    ''' fifth clicks of the MouseClick cycle.
    ''' </summary>
    Private Sub JikiType2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiType2ToolStripMenuItem.Click

        If JikiType2ToolStripMenuItem.Checked = True Then

            m_Jiki_No = 2

        End If
        JikiType1ToolStripMenuItem.Checked = False
        JikiType3ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Ship 3 is also chosen by C, by Up or Down during game time 101 to 200, and by the third and
    ''' sixth clicks of the MouseClick cycle.
    ''' </summary>
    Private Sub JikiType3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiType3ToolStripMenuItem.Click

        If JikiType3ToolStripMenuItem.Checked = True Then
            m_Jiki_No = 3
        End If
        JikiType1ToolStripMenuItem.Checked = False
        JikiType2ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Every shot handler sets ch_Jiki1_1_Shot1_1_Py_Ft to 1 together with the shot number. A new
    ''' shot handler should set both to keep that pairing.
    ''' </summary>
    Private Sub ShotNo1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShotNo1ToolStripMenuItem.Click

        ' Only the checked case writes the two fields. Unchecking ShotNo1 leaves both the fire
        ' flag and the shot number as they were, while the other eleven items still lose their
        ' checks.
        If ShotNo1ToolStripMenuItem.Checked = True Then

            ' In the keyboard code, releasing a weapon key is what zeroes this flag. None of these
            ' menu handlers writes 0 to it, so a menu choice raises the flag without a matching
            ' release.
            ch_Jiki1_1_Shot1_1_Py_Ft = 1

            ' Shot 1 is also what Space gives, and what MouseClick gives when its counter is 0 or
            ' 1 or wraps at 13.
            ch_Jiki1_1_Shot1_1_No = 1

        End If
        ' The shot group has twelve items, ShotNo1 to ShotNo12, and each handler clears the eleven
        ' others.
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
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Shot 2 is also the V key and the second click of the MouseClick cycle.
    ''' </summary>
    Private Sub ShotNo2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShotNo2ToolStripMenuItem.Click

        If ShotNo2ToolStripMenuItem.Checked = True Then

            ch_Jiki1_1_Shot1_1_Py_Ft = 1

            ch_Jiki1_1_Shot1_1_No = 2

        End If
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Shot 3 is also the B key in KeyDown and a counter of 3 in MouseClick.
    ''' </summary>
    Private Sub ShotNo3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShotNo3ToolStripMenuItem.Click

        If ShotNo3ToolStripMenuItem.Checked = True Then

            ch_Jiki1_1_Shot1_1_Py_Ft = 1

            ch_Jiki1_1_Shot1_1_No = 3

        End If
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Shot 4 is also the N key and a counter of 4 in MouseClick.
    ''' </summary>
    Private Sub ShotNo4ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShotNo4ToolStripMenuItem.Click

        If ShotNo4ToolStripMenuItem.Checked = True Then

            ch_Jiki1_1_Shot1_1_Py_Ft = 1

            ch_Jiki1_1_Shot1_1_No = 4

        End If
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False


    End Sub

    ''' <summary>
    ''' Shot 5 is also the M key, the last of the V to M row that covers shots 2 to 5.
    ''' </summary>
    Private Sub ShotNo5ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShotNo5ToolStripMenuItem.Click

        If ShotNo5ToolStripMenuItem.Checked = True Then

            ch_Jiki1_1_Shot1_1_Py_Ft = 1

            ch_Jiki1_1_Shot1_1_No = 5

        End If
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False

        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False


    End Sub

    ''' <summary>
    ''' Shot 6 is also the D key, and the keyboard maps shots 6 to 10 onto D, F, G, H and J.
    ''' </summary>
    Private Sub ShotNo6ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShotNo6ToolStripMenuItem.Click

        If ShotNo6ToolStripMenuItem.Checked = True Then

            ch_Jiki1_1_Shot1_1_Py_Ft = 1

            ch_Jiki1_1_Shot1_1_No = 6

        End If
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False

        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False


    End Sub

    ''' <summary>
    ''' Shot 7 is also the F key and a counter of 7 in MouseClick.
    ''' </summary>
    Private Sub ShotNo7ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShotNo7ToolStripMenuItem.Click

        If ShotNo7ToolStripMenuItem.Checked = True Then

            ch_Jiki1_1_Shot1_1_Py_Ft = 1

            ch_Jiki1_1_Shot1_1_No = 7

        End If
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False

        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Shot 8 is also the G key and a counter of 8 in MouseClick.
    ''' </summary>
    Private Sub ShotNo8ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShotNo8ToolStripMenuItem.Click

        If ShotNo8ToolStripMenuItem.Checked = True Then

            ch_Jiki1_1_Shot1_1_Py_Ft = 1

            ch_Jiki1_1_Shot1_1_No = 8

        End If
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False

        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Shot 9 is also the H key and a counter of 9 in MouseClick.
    ''' </summary>
    Private Sub ShotNo9ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShotNo9ToolStripMenuItem.Click

        If ShotNo9ToolStripMenuItem.Checked = True Then

            ch_Jiki1_1_Shot1_1_Py_Ft = 1

            ch_Jiki1_1_Shot1_1_No = 9

        End If
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False

        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Shot 10 is also the J key and a counter of 10 in MouseClick.
    ''' </summary>
    Private Sub ShotNo10ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShotNo10ToolStripMenuItem.Click

        If ShotNo10ToolStripMenuItem.Checked = True Then

            ch_Jiki1_1_Shot1_1_Py_Ft = 1

            ch_Jiki1_1_Shot1_1_No = 10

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

        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' The handlers here give ch_Jiki1_1_Shot1_1_No values from 1 to 11.
    ''' </summary>
    Private Sub ShotNo11ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShotNo11ToolStripMenuItem.Click

        ' Shot 11 is also the K key. Shot 12 comes from the L key and from MouseClick when its
        ' counter reaches 12, and both set the fire flag to 1 alongside the number, the same
        ' pairing as here.
        If ShotNo11ToolStripMenuItem.Checked = True Then

            ch_Jiki1_1_Shot1_1_Py_Ft = 1

            ch_Jiki1_1_Shot1_1_No = 11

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

        ' ShotNo12 is still cleared here, so choosing shot 11 unchecks it like the rest of the
        ' group.
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub

End Class
