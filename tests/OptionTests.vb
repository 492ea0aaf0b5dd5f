''' <summary>
''' The option menus and keys: lives, invincible mode, the HUD gauges, Speed Up, Blade Circle and
''' the timer. The image files are 1x1 transparent stand-ins, so the HUD and blade tests give the
''' picture boxes a solid image of their own and look for it on the screen.
''' </summary>
Public Class OptionTests

    <Fact>
    Public Sub AHitCostsOneLifeOnceTheExplosionHasRun()
        Using game As New Game()
            game.StartStage1()
            game.Click("JikiSuu3")
            Hit(game)
            game.Tick(20)
            Assert.Equal(3, game("m_Jiki_Suu"))
            game.Tick()
            Assert.Equal(2, game("m_Jiki_Suu"))
            game.Tick(80)
            Assert.Equal(0, game("ch_Jiki1_1_BonBon"))
            Assert.Equal(2, game("m_Jiki_Suu"))
            Assert.Equal(1, game("ch_Jiki1_1_Active"))

            ' The next hit runs its own explosion and costs one more life.
            Hit(game)
            game.Tick(21)
            Assert.Equal(1, game("m_Jiki_Suu"))
        End Using
    End Sub

    <Fact>
    Public Sub LosingTheLastLifeRunsGameOverAndGivesFiveAgain()
        Using game As New Game()
            game.StartStage1()
            game.Click("JikiSuu1")
            Hit(game)
            game.Tick(21)
            Assert.Equal(0, game("m_Jiki_Suu"))
            Assert.Equal(2, game("ch_Jiki1_1_Active"))
            game.Tick(179)
            Assert.Equal(0, game("m_Jiki_Suu"))
            Assert.Equal(2, game("ch_Jiki1_1_Active"))
            game.Tick()
            Assert.Equal(5, game("m_Jiki_Suu"))
            Assert.Equal(1, game("ch_Jiki1_1_Active"))
        End Using
    End Sub

    <Fact>
    Public Sub JikiSuuItemsSetTheLivesAndCheckOnlyThemselves()
        Using game As New Game()
            ClickEachAfterEveryOther(game, "JikiSuu", {0, 1, 2, 3, 4, 5, 10, 50, 100},
                                     Sub(n) Assert.Equal(n, game("m_Jiki_Suu")))
        End Using
    End Sub

    <Fact>
    Public Sub InvincibleModeFromMenuAndKeysKeepsTheLives()
        Using game As New Game()
            game.StartStage1()
            game.Click("MutekiMode")
            Hit(game)
            game.Tick(30)
            Assert.Equal(5, game("m_Jiki_Suu"))
            game.KeyDown(Keys.U)
            Hit(game)
            game.Tick(21)
            Assert.Equal(4, game("m_Jiki_Suu"))

            game.KeyDown(Keys.I)
            Hit(game)
            game.Tick(30)
            Assert.Equal(4, game("m_Jiki_Suu"))
            game.Click("MutekiMode")
            Hit(game)
            game.Tick(21)
            Assert.Equal(3, game("m_Jiki_Suu"))
        End Using
    End Sub

    <Fact>
    Public Sub ShotGaugeMenuItemsShowAndPlaceTheGauge()
        Using game As New Game()
            game.StartStage1()
            Dim frame As Color = Mark(game, "PicGage0_3", 100, 26)
            game.Tick()
            Assert.False(Shows(game, frame, 136, 67))

            game.Click("ShotGage")
            game.Tick()
            Assert.True(Shows(game, frame, 136, 67))

            game.Click("DownGage")
            game.Tick()
            Assert.False(Shows(game, frame, 136, 67))
            Assert.True(Shows(game, frame, 136, 517))

            game.Click("UpGage")
            game.Tick()
            Assert.True(Shows(game, frame, 136, 67))
            Assert.False(Shows(game, frame, 136, 517))
            Assert.False(game.Item("DownGage").Checked)

            game.Click("ShotGage")
            game.Tick()
            Assert.False(Shows(game, frame, 136, 67))

            game.Click("DownGage")
            game.Tick()
            Assert.True(Shows(game, frame, 136, 517))
            Assert.False(game.Item("UpGage").Checked)
        End Using
    End Sub

    <Fact>
    Public Sub KeysF1ToF4ShowHideAndPlaceTheShotGauge()
        Using game As New Game()
            game.StartStage1()
            Dim frame As Color = Mark(game, "PicGage0_3", 100, 26)
            game.KeyDown(Keys.F2)
            game.Tick()
            Assert.True(Shows(game, frame, 136, 67))
            game.KeyDown(Keys.F4)
            game.Tick()
            Assert.True(Shows(game, frame, 136, 517))

            ' At the bottom the gauge gives way to a ship in the lower-left corner.
            game("ch_Jiki1_1_Px") = 100
            game.Tick()
            Assert.False(Shows(game, frame, 136, 517))
            game.KeyDown(Keys.F3)
            game.Tick()
            Assert.True(Shows(game, frame, 136, 67))

            game.KeyDown(Keys.F1)
            game.Tick()
            Assert.False(Shows(game, frame, 136, 67))
        End Using
    End Sub

    <Fact>
    Public Sub JikiSuuAndScoreGaugeItemsShowAndHideTheirParts()
        Using game As New Game()
            game.StartStage1()
            Dim icon As Color = Mark(game, "PicJikiSuu123", 48, 16)
            Dim badge As Color = Mark(game, "PicScoreLineCg123", 144, 28)
            game.Tick()
            Assert.True(Shows(game, icon, 148, 32))
            Assert.True(Shows(game, badge, 26, 16))

            ' The items start unchecked while both parts start shown, so two clicks visit both
            ' states whichever comes first.
            For k As Integer = 1 To 2
                game.Click("JikiSuuGage")
                game.Tick()
                Assert.Equal(game.Item("JikiSuuGage").Checked, Shows(game, icon, 148, 32))
                Assert.True(Shows(game, badge, 26, 16))
            Next
            For k As Integer = 1 To 2
                game.Click("ScoreGage")
                game.Tick()
                Assert.Equal(game.Item("ScoreGage").Checked, Shows(game, badge, 26, 16))
                Assert.Equal(game.Item("JikiSuuGage").Checked, Shows(game, icon, 148, 32))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SpeedUpMakesEachItemSpeedTheShipUpOnlyWhileOn()
        Using game As New Game()
            game.StartStage1()
            game("m_GameTime") = 1000
            game.Tick()
            game.KeyDown(Keys.P)
            PickUpItem(game)
            PickUpItem(game)
            Assert.Equal(2, game("ch_Item1_1_Jiki1_1_Speed"))
            Dim px As Integer = game("ch_Jiki1_1_Px")
            game.KeyDown(Keys.Right)
            game.Tick()
            game.KeyUp(Keys.Right)
            Assert.Equal(px + 10, game("ch_Jiki1_1_Px"))

            game("ch_Item1_1_Jiki1_1_Speed") = 6
            PickUpItem(game)
            Assert.Equal(6, game("ch_Item1_1_Jiki1_1_Speed"))

            game.KeyDown(Keys.O)
            PickUpItem(game)
            Assert.Equal(0, game("ch_Item1_1_Jiki1_1_Speed"))

            ' The item starts unchecked while Speed Up starts on, so two clicks visit both states.
            For k As Integer = 1 To 2
                game.Click("SpeedUp")
                Dim before As Integer = game("ch_Item1_1_Jiki1_1_Speed")
                PickUpItem(game)
                Assert.Equal(If(game.Item("SpeedUp").Checked, before + 1, 0), game("ch_Item1_1_Jiki1_1_Speed"))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub BladeCircleTurnsAroundTheShipForTheFirstFramesOfAHit()
        Using game As New Game()
            game.StartStage1()
            Dim blade As Color = Mark(game, "PicJiki1_Bc1_1", 120, 360)
            Dim x As Integer = game("ch_Jiki1_1_Px") + 25
            Dim y As Integer = game("ch_Jiki1_1_Py") - 60
            Hit(game)
            game.Tick()
            Assert.True(Shows(game, blade, x, y))
            game.Tick(20)
            Assert.True(Shows(game, blade, x, y))
            game.Tick()
            Assert.False(Shows(game, blade, x, y))

            ' The item starts unchecked while the blades start on, so two clicks visit both states.
            For k As Integer = 1 To 2
                game.Click("BladeCircle")
                Hit(game)
                game.Tick()
                Assert.Equal(game.Item("BladeCircle").Checked, Shows(game, blade, x, y))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub TimerItemsSetTheIntervalAndCheckOnlyThemselves()
        Using game As New Game()
            Dim timer As Timer = game.Member(Of Timer)("Timer1")
            ClickEachAfterEveryOther(game, "Timer", {5, 10, 15, 20, 25, 30, 35, 40, 45, 50, 60, 70, 80, 90, 100},
                                     Sub(ms) Assert.Equal(ms, timer.Interval))
        End Using
    End Sub

    <Fact>
    Public Sub StopItemAndKeysSAndAStopAndRestartTheTimer()
        Using game As New Game()
            Dim timer As Timer = game.Member(Of Timer)("Timer1")
            game.Click("Stop")
            Assert.False(timer.Enabled)
            Dim stoppedAt As Integer = game("m_GameTime")
            RunMessageLoop(300)
            Assert.Equal(stoppedAt, game("m_GameTime"))
            game.Click("Stop")
            Assert.True(timer.Enabled)
            RunMessageLoop(300)
            Assert.True(game("m_GameTime") > stoppedAt)

            game.KeyDown(Keys.S)
            Assert.False(timer.Enabled)
            game.KeyDown(Keys.S)
            Assert.False(timer.Enabled)
            game.KeyDown(Keys.A)
            Assert.True(timer.Enabled)
            game.KeyDown(Keys.A)
            Assert.True(timer.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' For every pair of items in a group, clicks the first and then the second, and checks that
    ''' the second alone is checked and has taken effect, so each handler clears every other item.
    ''' </summary>
    Private Shared Sub ClickEachAfterEveryOther(game As Game, prefix As String, values() As Integer, hasTakenEffect As Action(Of Integer))
        For Each picked As Integer In values
            For Each before As Integer In values
                If before <> picked Then
                    game.Click(prefix & before)
                    game.Click(prefix & picked)
                    hasTakenEffect(picked)
                    For Each other As Integer In values
                        Assert.Equal(other = picked, game.Item(prefix & other).Checked)
                    Next
                End If
            Next
        Next
    End Sub

    ''' <summary>Lets the real Timer1 run for about ms milliseconds.</summary>
    Private Shared Sub RunMessageLoop(ms As Integer)
        Dim clock As Stopwatch = Stopwatch.StartNew()
        While clock.ElapsedMilliseconds < ms
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        End While
    End Sub

    ''' <summary>
    ''' What every collision does to the ship, with the explosion count starting from 0 as it does
    ''' after an explosion has ended.
    ''' </summary>
    Private Shared Sub Hit(game As Game)
        game("ch_Jiki1_1_BonBon_Cnt") = 0
        game("ch_Jiki1_1_BonBon") = 1
    End Sub

    ''' <summary>Gives a picture box a solid image of the given size and returns its colour.</summary>
    Private Shared Function Mark(game As Game, picture As String, width As Integer, height As Integer) As Color
        Dim colour As Color = Color.FromArgb(255, 255, 0, 255)
        Dim img As New Bitmap(width, height)
        Using g As Graphics = Graphics.FromImage(img)
            g.Clear(colour)
        End Using
        game.Member(Of PictureBox)(picture).Image = img
        Return colour
    End Function

    Private Shared Function Shows(game As Game, colour As Color, x As Integer, y As Integer) As Boolean
        Dim screen As Bitmap = CType(game.Member(Of PictureBox)("PicOnScreen1").Image, Bitmap)
        Return screen.GetPixel(x, y).ToArgb() = colour.ToArgb()
    End Function

    ''' <summary>
    ''' Lays item slot (0, 0) on the centre of the ship and ticks the 21 frames the ship takes to
    ''' collect it.
    ''' </summary>
    Private Shared Sub PickUpItem(game As Game)
        SetItem(game, "ch_Item1_1_x", CInt(game("ch_Jiki1_1_Px")) + 9)
        SetItem(game, "ch_Item1_1_y", CInt(game("ch_Jiki1_1_Py")) + 22)
        SetItem(game, "ch_Item1_1_cnt1_1", 0)
        SetItem(game, "ch_Item1_1_drt1_1", 0)
        SetItem(game, "ch_Item1_1_Active2", 0)
        SetItem(game, "ch_Item1_1_Active", 1)
        game.Tick(21)
        Assert.Equal(2, CType(game("ch_Item1_1_Active2"), Array).GetValue(0, 0))
    End Sub

    Private Shared Sub SetItem(game As Game, field As String, value As Object)
        Dim slots As Array = CType(game(field), Array)
        slots.SetValue(Convert.ChangeType(value, slots.GetType().GetElementType()), 0, 0)
    End Sub

End Class
