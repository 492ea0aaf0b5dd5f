Imports System.Reflection

''' <summary>
''' The player: picking the ship, flying it with keys or the mouse, firing and the lock-on
''' switches.
''' </summary>
Public Class PlayerTests

    ''' <summary>Raises PicOnScreen1's MouseMove or MouseClick at (x, y), as a real pointer does.</summary>
    Private Shared Sub Mouse(game As Game, eventName As String, x As Integer, y As Integer)
        ' The event is raised on the screen control itself, so the handlers run without a real
        ' pointer, window focus or message loop.
        Dim screen As PictureBox = game.Member(Of PictureBox)("PicOnScreen1")
        ' OnMouseMove and OnMouseClick are protected members of Control, so the lookup needs the
        ' NonPublic instance flags. An eventName with no matching On method makes GetMethod return
        ' Nothing, and Invoke then fails.
        Dim raise As MethodInfo = GetType(Control).GetMethod("On" & eventName, BindingFlags.Instance Or BindingFlags.NonPublic)
        ' Left button, one click and no wheel delta: the handlers get the arguments of a single
        ' left click or move at (x, y).
        raise.Invoke(screen, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    ''' <summary>
    ''' Starts stage 1 and skips the fly-in: the ship then stands at (370, 540) with the player's
    ''' controls live (m_GameTime 301).
    ''' </summary>
    Private Shared Sub StartStage(game As Game)
        ' These asserts pin the start point that the movement and shot tests measure from.
        game.StartStage1()
        Assert.Equal(370, game("ch_Jiki1_1_Px"))
        Assert.Equal(540, game("ch_Jiki1_1_Py"))
    End Sub

    ''' <summary>Holds a key for one tick, releases it for one more and returns how far field moved.</summary>
    Private Shared Function Steer(game As Game, key As Keys, field As String) As Integer
        ' Taking the field before the press makes the result a delta. The released second tick
        ' adds nothing when the ship stops, so 8 means exactly one step of 8.
        Dim before As Integer = game(field)
        game.KeyDown(key)
        game.Tick()
        game.KeyUp(key)
        game.Tick()
        Return game(field) - before
    End Function

    Private Shared Function Shot(game As Game, field As String, slot As Integer) As Integer
        ' Each shot field is an Integer array indexed by slot, so the cast fails for any field
        ' that is not an Integer().
        Return CType(game("ch_Jiki1_1_Shot1_1_" & field), Integer())(slot)
    End Function

    <Fact>
    Public Sub ArrowKeysPickTheShipOnlyWhileGameTimeIs101To200()
        Using game As New Game()
            ' 101 is the lower edge of the window. From the start, Right gives 2, Left gives 1 and
            ' Up gives 3, so each arrow picks a fixed ship rather than stepping.
            game("m_GameTime") = 101
            game.KeyDown(Keys.Right)
            Assert.Equal(2, game("m_Jiki_No"))
            game.KeyDown(Keys.Left)
            Assert.Equal(1, game("m_Jiki_No"))
            game.KeyDown(Keys.Up)
            Assert.Equal(3, game("m_Jiki_No"))
            game("m_GameTime") = 200
            ' At 200, Left picks 1 and Down picks 3 again, so the final 3 shows both keys still
            ' act at the upper edge.
            game.KeyDown(Keys.Left)
            game.KeyDown(Keys.Down)
            Assert.Equal(3, game("m_Jiki_No"))

            ' One tick either side of the window, Right would give 2 and Left 1, yet 3 stays, so
            ' both keys are ignored there.
            game("m_GameTime") = 100
            game.KeyDown(Keys.Right)
            Assert.Equal(3, game("m_Jiki_No"))
            game("m_GameTime") = 201
            game.KeyDown(Keys.Left)
            Assert.Equal(3, game("m_Jiki_No"))
        End Using
    End Sub

    <Fact>
    Public Sub ZXCKeysPickTheShipAtAnyTime()
        Using game As New Game()
            ' No m_GameTime is set, so these keys act at the game's starting time, which the
            ' arrows would ignore.
            game.KeyDown(Keys.X)
            Assert.Equal(2, game("m_Jiki_No"))
            game.KeyDown(Keys.C)
            Assert.Equal(3, game("m_Jiki_No"))
            game.KeyDown(Keys.Z)
            Assert.Equal(1, game("m_Jiki_No"))
        End Using
    End Sub

    <Fact>
    Public Sub MouseClicksCycleTheShipDuringTheSelectWindow()
        Using game As New Game()
            ' 150 lies inside the same window the arrow keys use.
            game("m_GameTime") = 150
            Dim picked As New List(Of Integer)
            For i As Integer = 1 To 8
                Mouse(game, "MouseClick", 400, 300)
                picked.Add(game("m_Jiki_No"))
            Next
            ' The seventh click only resets the counter.
            Assert.Equal({1, 2, 3, 1, 2, 3, 3, 1}, picked)

            ' The cycle would next give 2, so staying at 1 shows a click after the window leaves
            ' the ship alone.
            game("m_GameTime") = 201
            Mouse(game, "MouseClick", 400, 300)
            Assert.Equal(1, game("m_Jiki_No"))
        End Using
    End Sub

    <Fact>
    Public Sub JikiTypeMenuItemsPickTheShip()
        Using game As New Game()
            ' Each item sets the ship and takes the check mark from the item checked before it.
            game.Click("JikiType2")
            Assert.Equal(2, game("m_Jiki_No"))
            game.Click("JikiType3")
            Assert.Equal(3, game("m_Jiki_No"))
            Assert.False(game.Item("JikiType2").Checked)
            game.Click("JikiType1")
            Assert.Equal(1, game("m_Jiki_No"))
            Assert.False(game.Item("JikiType3").Checked)
            Assert.True(game.Item("JikiType1").Checked)
        End Using
    End Sub

    <Fact>
    Public Sub ArrowKeysMoveTheShipAndKeyUpStopsIt()
        Using game As New Game()
            StartStage(game)
            ' Up lowers Py, so Py grows down the screen. Every direction moves 8 in the held tick
            ' and nothing in the released one.
            Assert.Equal(8, Steer(game, Keys.Right, "ch_Jiki1_1_Px"))
            Assert.Equal(-8, Steer(game, Keys.Left, "ch_Jiki1_1_Px"))
            Assert.Equal(-8, Steer(game, Keys.Up, "ch_Jiki1_1_Py"))
            Assert.Equal(8, Steer(game, Keys.Down, "ch_Jiki1_1_Py"))
        End Using
    End Sub

    <Fact>
    Public Sub ArrowKeysAndMouseAreTurnedAQuarterWhenIgs1_1Is200()
        Using game As New Game()
            StartStage(game)
            ' At 200 the controls turn. Up and Down now move along X, while Right lowers Py and
            ' Left raises it.
            game("igs1_1") = 200
            Assert.Equal(-8, Steer(game, Keys.Up, "ch_Jiki1_1_Px"))
            Assert.Equal(8, Steer(game, Keys.Down, "ch_Jiki1_1_Px"))
            Assert.Equal(-8, Steer(game, Keys.Right, "ch_Jiki1_1_Py"))
            Assert.Equal(8, Steer(game, Keys.Left, "ch_Jiki1_1_Py"))

            ' The pointer at (100, 300) puts the ship at (270, 595). Compare (500, 300) giving
            ' (470, 270) in the MousePlay test.
            Mouse(game, "MouseMove", 100, 300)
            Assert.Equal(270, game("ch_Jiki1_1_Px"))
            Assert.Equal(595, game("ch_Jiki1_1_Py"))
        End Using
    End Sub

    <Fact>
    Public Sub MousePlaySteersTheShipWithThePointer()
        Using game As New Game()
            StartStage(game)
            game.Click("MousePlay")
            ' The item's starting check state is not assumed. One click, then a second if it came
            ' out checked, leaves mouse play off either way.
            If game.Item("MousePlay").Checked Then game.Click("MousePlay")
            Assert.Equal(0, game("m_Mouse_On"))
            Mouse(game, "MouseMove", 500, 300)
            Assert.Equal(370, game("ch_Jiki1_1_Px"))
            Assert.Equal(540, game("ch_Jiki1_1_Py"))

            ' Turned on again, the pointer at (500, 300) puts the ship 30 left of and 30 above it.
            game.Click("MousePlay")
            Mouse(game, "MouseMove", 500, 300)
            Assert.Equal(470, game("ch_Jiki1_1_Px"))
            Assert.Equal(270, game("ch_Jiki1_1_Py"))
        End Using
    End Sub

    <Fact>
    Public Sub FireKeysPickWeapons1To12AndKeyUpStopsFiring()
        Using game As New Game()
            ' Index n - 1 holds the key for weapon n: Space is 1, V is 2 and so on, up to L for
            ' 12.
            Dim fireKeys() As Keys = {Keys.Space, Keys.V, Keys.B, Keys.N, Keys.M, Keys.D, Keys.F, Keys.G, Keys.H, Keys.J, Keys.K, Keys.L}
            For n As Integer = 1 To 12
                game.KeyDown(fireKeys(n - 1))
                Assert.Equal(n, game("ch_Jiki1_1_Shot1_1_No"))
                ' KeyDown sets the fire flag to 1 and KeyUp clears it to 0. The weapon number
                ' survives the release.
                Assert.Equal(1, game("ch_Jiki1_1_Shot1_1_Py_Ft"))
                game.KeyUp(fireKeys(n - 1))
                Assert.Equal(0, game("ch_Jiki1_1_Shot1_1_Py_Ft"))
                Assert.Equal(n, game("ch_Jiki1_1_Shot1_1_No"))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ShotsLeaveTheShipAndFlyUpWhileFireIsHeld()
        Using game As New Game()
            StartStage(game)
            game.KeyDown(Keys.Space)
            game.Tick()
            Assert.Equal(1, Shot(game, "Active", 0))
            ' The first shot starts at (385, 480), which is 15 right of and 60 above the ship at
            ' (370, 540).
            Assert.Equal(385, Shot(game, "Px", 0))
            Assert.Equal(480, Shot(game, "Py", 0))
            ' Three more ticks take slot 0 from 480 to 390, 30 a tick, and slot 1 has fired by
            ' then.
            game.Tick(3)
            Assert.Equal(390, Shot(game, "Py", 0))
            Assert.Equal(1, Shot(game, "Active", 1))

            ' Six released ticks carry slot 0 on by 180 to 210 while slot 2 stays inactive, so
            ' only a held key launches new shots.
            game.KeyUp(Keys.Space)
            game.Tick(6)
            Assert.Equal(0, Shot(game, "Active", 2))
            Assert.Equal(210, Shot(game, "Py", 0))
        End Using
    End Sub

    <Fact>
    Public Sub HigherWeaponsAndShipsFireMoreStreams()
        Using game As New Game()
            StartStage(game)
            ' One tick from a Py_St of 0 fires slot 0 of every stream the weapon and ship use.
            Dim fire = Sub(key As Keys)
                           game("ch_Jiki1_1_Shot1_1_Py_St") = 0
                           game.KeyDown(key)
                           game.Tick()
                           game.KeyUp(key)
                       End Sub
            fire(Keys.Space)
            ' Each pair checks the first slot expected to fire and the next multiple of ten.
            ' Weapon 1 on ship 1 reaches slot 0 but not 10, and weapon 6 reaches 20 but not 30.
            Assert.Equal(1, Shot(game, "Active", 0))
            Assert.Equal(0, Shot(game, "Active", 10))
            fire(Keys.D)
            Assert.Equal(1, Shot(game, "Active", 20))
            Assert.Equal(0, Shot(game, "Active", 30))
            ' X changes the ship without touching the weapon, and Space then reselects weapon 1.
            ' Ship 2 reaches slot 40 but not 50, and ship 3 reaches 60.
            game.KeyDown(Keys.X)
            fire(Keys.Space)
            Assert.Equal(1, Shot(game, "Active", 40))
            Assert.Equal(0, Shot(game, "Active", 50))
            game.KeyDown(Keys.C)
            fire(Keys.Space)
            Assert.Equal(1, Shot(game, "Active", 60))
        End Using
    End Sub

    <Fact>
    Public Sub ShotNoMenuItemsPickTheWeaponAndFire()
        Using game As New Game()
            For n As Integer = 1 To 12
                ' The flag is cleared first, so the assert below proves the click itself starts
                ' firing.
                game("ch_Jiki1_1_Shot1_1_Py_Ft") = 0
                game.Click("ShotNo" & n)
                Assert.Equal(n, game("ch_Jiki1_1_Shot1_1_No"))
                Assert.Equal(1, game("ch_Jiki1_1_Shot1_1_Py_Ft"))
                Assert.True(game.Item("ShotNo" & n).Checked)
                ' The previous item, with 1 wrapping back to 12, must lose its mark.
                Assert.False(game.Item("ShotNo" & If(n = 1, 12, n - 1)).Checked)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub MouseClicksCycleTheWeaponAndFire()
        Using game As New Game()
            StartStage(game)
            Dim picked As New List(Of Integer)
            For i As Integer = 1 To 14
                game("ch_Jiki1_1_Shot1_1_Py_Ft") = 0
                Mouse(game, "MouseClick", 400, 300)
                Assert.Equal(1, game("ch_Jiki1_1_Shot1_1_Py_Ft"))
                picked.Add(game("ch_Jiki1_1_Shot1_1_No"))
            Next
            ' After 12 the weapon wraps to 1. The fourteenth click repeats 1 instead of stepping
            ' to 2, as the seventh click does in the ship cycle.
            Assert.Equal({1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 1, 1}, picked)

            ' Outside 291 to 5400 a click re-selects the current weapon without stepping on.
            game("m_GameTime") = 5401
            Mouse(game, "MouseClick", 400, 300)
            Assert.Equal(1, game("ch_Jiki1_1_Shot1_1_No"))
            ' At 5400, the last time inside the range, the click steps from 1 to 2.
            game("m_GameTime") = 5400
            Mouse(game, "MouseClick", 400, 300)
            Assert.Equal(2, game("ch_Jiki1_1_Shot1_1_No"))
        End Using
    End Sub

    <Fact>
    Public Sub LockMenuItemsSwitchMarkLaserAndPanel()
        Using game As New Game()
            ' The flag follows the check mark both ways, whatever the item starts with.
            For Each pair As String() In {New String() {"LockMark", "m_Lock_On"}, New String() {"LockLaser", "m_Laser_On"}, New String() {"LockPanel", "m_Lock_Panel_On"}}
                Dim seen As New List(Of Integer)
                For i As Integer = 1 To 2
                    game.Click(pair(0))
                    ' After each click the game flag must match the item's check mark.
                    Assert.Equal(If(game.Item(pair(0)).Checked, 1, 0), game(pair(1)))
                    seen.Add(game(pair(1)))
                Next
                Assert.Contains(0, seen)
                Assert.Contains(1, seen)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub LockKeysSwitchMarkAndLaser()
        Using game As New Game()
            game.KeyDown(Keys.E)
            Assert.Equal(0, game("m_Lock_On"))
            game.KeyDown(Keys.R)
            Assert.Equal(1, game("m_Lock_On"))
            game.KeyDown(Keys.T)
            Assert.Equal(0, game("m_Laser_On"))
            game.KeyDown(Keys.Y)
            Assert.Equal(1, game("m_Laser_On"))
        End Using
    End Sub

    <Fact>
    Public Sub LockLaserOffKeepsTheHomingLaserFromArming()
        Using game As New Game()
            StartStage(game)
            ' Keeping the array reference lets the later asserts see each tick's writes to slot 0,
            ' provided the game updates this same array.
            Dim armed As Integer() = game("bl_Ray2_ww1_Set_Active")
            ' Enemy slot 0 gets Py 100, which puts it on screen for the laser.
            CType(game("ch_Teki1_1_Py"), Integer())(0) = 100
            ' T turns the laser off, so after a tick slot 0 stays 0. Y turns it on, and the next
            ' tick sets slot 0 to 1.
            game.KeyDown(Keys.T)
            game.Tick()
            Assert.Equal(0, armed(0))
            game.KeyDown(Keys.Y)
            game.Tick()
            Assert.Equal(1, armed(0))
        End Using
    End Sub

End Class
