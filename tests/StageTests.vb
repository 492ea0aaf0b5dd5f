Imports System.Collections.Generic
Imports System.Linq

''' <summary>
''' Stage flow: the automatic progression at the end of Timer1_Tick (m_Version_No 0 and 1, the
''' high score), the stages started from the File menu (timeline, check marks, a shot that kills
''' an enemy, the items it drops) and the drawing of enemy slots 0 to 125 by DisplayTeki_0_125.
''' A tick costs tens of milliseconds, so the tests set m_GameTime just short of the tick they
''' are about instead of running whole timelines.
''' </summary>
Public Class StageTests

    ' The nine items of the File menu that start a timeline, in menu order.
    Private Shared ReadOnly StageItems As String() =
        {"Stage1", "Stage2", "Stage3", "Stage4", "Stage5", "StageEiro", "LayerImage", "SpecialCdCg", "StageAll"}

    ' The pose counters of an enemy slot, advanced only by the Ptn_Draw_Teki1_1_N56_B* drawers.
    Private Shared ReadOnly PoseCounters As String() =
        {"ch_Teki1_1_Rt1_1", "ch_Teki1_1_Rt1_2", "ch_Teki1_1_Rt1_3", "ch_Teki1_1_Rt1_4", "ch_Teki1_1_Rt1_5",
         "ch_Teki1_1_Rt1_6", "ch_Teki1_1_Rt1_7", "ch_Teki1_1_Rt1_8", "ch_Teki1_1_Rt1_9"}

    Private Shared Function Int(game As Game, name As String) As Integer
        Return CInt(game(name))
    End Function

    Private Shared Function Slots(game As Game, name As String) As Integer()
        Return CType(game(name), Integer())
    End Function

    Private Shared Sub AssertStage(game As Game, back As Integer, time As Integer)
        Assert.Equal(back, Int(game, "m_Back_No"))
        Assert.Equal(time, Int(game, "m_GameTime"))
    End Sub

    ''' <summary>Exactly the named item of the stage group carries a check mark.</summary>
    Private Shared Sub AssertOnlyChecked(game As Game, name As String)
        For Each other As String In StageItems
            Assert.True(game.Item(other).Checked = (other = name),
                        other & " checked: " & game.Item(other).Checked & " after " & name)
        Next
    End Sub

    ''' <summary>Ticks until the condition holds, at most max ticks, and returns the ticks run.</summary>
    Private Shared Function TickUntil(game As Game, condition As Func(Of Boolean), max As Integer, what As String) As Integer
        For n As Integer = 0 To max
            If condition() Then Return n
            If n < max Then game.Tick()
        Next
        Assert.True(False, what & " did not happen within " & max & " ticks (m_Back_No " &
                    Int(game, "m_Back_No") & ", m_GameTime " & Int(game, "m_GameTime") & ")")
        Return max
    End Function

    ' ---- Automatic progression -------------------------------------------------------------

    <Fact>
    Public Sub Version0AlternatesTitleAndStage1()
        Using game As New Game()
            Assert.Equal(0, Int(game, "m_Version_No"))
            AssertStage(game, 0, -1200)

            ' The title lasts until m_GameTime reaches 200, then stage 1 starts at 200.
            game("m_GameTime") = 198
            game.Tick()
            AssertStage(game, 0, 199)
            game.Tick()
            AssertStage(game, 1, 200)
            game.Tick()
            AssertStage(game, 1, 201)

            ' Stage 1 ends at 6000 and goes back to the title, not on to stage 2.
            game("m_GameTime") = 5998
            game.Tick()
            AssertStage(game, 1, 5999)
            game.Tick()
            AssertStage(game, 0, -1200)
            game.Tick()
            AssertStage(game, 0, -1199)

            ' And the title leads to stage 1 again.
            game("m_GameTime") = 198
            game.Tick(2)
            AssertStage(game, 1, 200)
        End Using
    End Sub

    <Fact>
    Public Sub Version1PlaysStagesOneToEightThenTheTitle()
        ' The last tick of each stage, and where the next one starts.
        Dim lastTick As Integer() = {0, 6000, 6000, 6000, 6000, 6000, 5600, 3800, 6600}
        Using game As New Game()
            game("m_Version_No") = 1

            game("m_GameTime") = 198
            game.Tick()
            AssertStage(game, 0, 199)
            game.Tick()
            AssertStage(game, 1, 200)

            For stage As Integer = 1 To 8
                Dim start As Integer = Int(game, "m_GameTime")
                game.Tick()
                AssertStage(game, stage, start + 1)

                ' The high score follows the score in every stage.
                game("m_Score") = 1000 * stage + 7
                game.Tick()
                Assert.True(Int(game, "m_Score") >= 1000 * stage + 7)
                Assert.Equal(Int(game, "m_Score"), Int(game, "m_HiScore"))

                ' Two ticks short of the end: one more tick stays, the next one moves on.
                game("m_GameTime") = lastTick(stage) - 2
                game.Tick()
                AssertStage(game, stage, lastTick(stage) - 1)
                game.Tick()
                If stage < 7 Then
                    AssertStage(game, stage + 1, 200)
                ElseIf stage = 7 Then
                    ' Stage 8 starts from 0.
                    AssertStage(game, 8, 0)
                Else
                    AssertStage(game, 0, -1200)
                End If
            Next

            ' After stage 8 the title runs again and leads to stage 1.
            game.Tick()
            AssertStage(game, 0, -1199)
            game("m_GameTime") = 198
            game.Tick(2)
            AssertStage(game, 1, 200)
        End Using
    End Sub

    <Fact>
    Public Sub HighScoreFollowsTheScore()
        Using game As New Game()
            Assert.Equal(0, Int(game, "m_HiScore"))

            ' On the title.
            game("m_Score") = 150
            game.Tick()
            Assert.Equal(150, Int(game, "m_HiScore"))

            ' Stage 1 clears the score one tick after it starts; the high score stays.
            game("m_GameTime") = 198
            game.Tick(3)
            AssertStage(game, 1, 201)
            Assert.Equal(0, Int(game, "m_Score"))
            Assert.Equal(150, Int(game, "m_HiScore"))

            ' A higher score is taken over on the next tick, a lower one is not.
            game("m_Score") = 400
            game.Tick()
            Dim high As Integer = Int(game, "m_HiScore")
            Assert.True(high >= 400)
            Assert.Equal(Int(game, "m_Score"), high)
            game("m_Score") = 10
            game.Tick()
            Assert.Equal(high, Int(game, "m_HiScore"))
            game("m_Score") = high + 1
            game.Tick()
            Assert.Equal(Int(game, "m_Score"), Int(game, "m_HiScore"))
            high = Int(game, "m_HiScore")

            ' The title after the stage keeps it.
            game("m_GameTime") = 5999
            game.Tick()
            AssertStage(game, 0, -1200)
            game("m_Score") = 0
            game.Tick()
            Assert.Equal(high, Int(game, "m_HiScore"))
        End Using
    End Sub

    ' ---- Stages from the File menu -------------------------------------------------------

    <Theory>
    <InlineData("Stage1", 1, 200)>
    <InlineData("Stage2", 2, 200)>
    <InlineData("Stage3", 3, 200)>
    <InlineData("Stage4", 4, 200)>
    <InlineData("Stage5", 5, 200)>
    <InlineData("StageEiro", 6, 200)>
    <InlineData("LayerImage", 7, 200)>
    <InlineData("SpecialCdCg", 8, 0)>
    <InlineData("StageAll", 0, -1200)>
    Public Sub FileMenuItemStartsItsTimeline(item As String, back As Integer, time As Integer)
        Using game As New Game()
            ' Start from another point of the title so that the menu's values are seen to be set.
            game.Tick(5)
            Assert.False(game.Item(item).Checked)
            game.Click(item)
            AssertStage(game, back, time)
            AssertOnlyChecked(game, item)
            Assert.Equal(1, Int(game, "ch_Jiki1_1_Active"))

            game.Tick(3)
            AssertStage(game, back, time + 3)
            AssertOnlyChecked(game, item)
        End Using
    End Sub

    <Fact>
    Public Sub FileMenuSwitchesBetweenStages()
        Using game As New Game()
            game.Click("Stage3")
            game.Tick(10)
            AssertStage(game, 3, 210)

            ' Another stage restarts the timeline and takes the check mark.
            game.Click("Stage5")
            AssertStage(game, 5, 200)
            AssertOnlyChecked(game, "Stage5")
            game.Tick(4)

            ' Clicking the checked item clears its mark and leaves the stage running.
            game.Click("Stage5")
            AssertStage(game, 5, 204)
            AssertOnlyChecked(game, Nothing)
            game.Tick()
            AssertStage(game, 5, 205)

            ' Stage All goes back to the title.
            game.Click("StageAll")
            AssertStage(game, 0, -1200)
            AssertOnlyChecked(game, "StageAll")

            ' The title's far layer no longer follows the ship, as it did in stage 2.
            game.Click("Stage2")
            game.Tick()
            Assert.NotEqual(0, game("ch_Back0_0_3_Px"))
            game.Click("StageAll")
            game("m_GameTime") = 100
            game.Tick()
            Assert.Equal(0, game("ch_Back0_0_3_Px"))
        End Using
    End Sub

    ''' <summary>
    ''' Starts the stage from the menu, lets the ship fly in, puts a turret (slot 126, as the stage
    ''' patterns do at 1000) straight ahead of it and holds Space. The hit turret explodes, scores
    ''' 32 and one kill, and drops items (one in stage 1, seven in stage 2, nine from stage 3 on)
    ''' that fall onto the ship and are picked up for 24 each.
    ''' </summary>
    <Theory>
    <InlineData("Stage1", 1, 1)>
    <InlineData("Stage2", 2, 7)>
    <InlineData("Stage3", 3, 9)>
    Public Sub ShotsThatHitScoreAndItemsArePickedUp(item As String, back As Integer, items As Integer)
        Using game As New Game()
            game.Click(item)
            AssertOnlyChecked(game, item)
            TickUntil(game, Function() Int(game, "m_GameTime") >= 291, 300, "the ship's fly-in")
            Assert.Equal(back, Int(game, "m_Back_No"))
            Dim shipX As Integer = Int(game, "ch_Jiki1_1_Px")
            Dim shipY As Integer = Int(game, "ch_Jiki1_1_Py")
            Assert.Equal(New Point(370, 460), New Point(shipX, shipY))

            Dim score As Integer = Int(game, "m_Score")
            Dim kills As Integer = Int(game, "m_Gekituisuu")
            Dim picked As Integer = Int(game, "m_Itemusuu")
            Assert.Equal(0, Slots(game, "ch_Teki1_1_Active")(126))
            game.Run("PutTeki1_1p", 126, shipX + 10, 200, 0, 0)
            Assert.Equal(1, Slots(game, "ch_Teki1_1_Active")(126))

            game.KeyDown(Keys.Space)
            TickUntil(game, Function() Slots(game, "ch_Teki1_1_BonBon")(126) = 1, 20, "a shot hitting the turret")
            game.KeyUp(Keys.Space)
            Assert.Equal(score, Int(game, "m_Score"))
            TickUntil(game, Function() Int(game, "m_Gekituisuu") > kills, 30, "the turret's explosion")
            Assert.Equal(kills + 1, Int(game, "m_Gekituisuu"))
            Assert.Equal(score + 32, Int(game, "m_Score"))
            Assert.Equal(0, Slots(game, "ch_Teki1_1_Active")(126))

            ' The items dropped during the explosion are on their way.
            Dim flying As Integer = 0
            For j As Integer = 0 To 8
                flying += CType(game("ch_Item1_1_Active"), Integer(,))(126, j)
            Next
            Assert.Equal(items, flying)

            TickUntil(game, Function() Int(game, "m_Itemusuu") >= picked + items, 120, "picking up the items")
            Assert.Equal(picked + items, Int(game, "m_Itemusuu"))
            Assert.Equal(score + 32 + 24 * items, Int(game, "m_Score"))
            Assert.Equal(back, Int(game, "m_Back_No"))
        End Using
    End Sub

    ' ---- Enemies in slots 0 to 125 ---------------------------------------------------------

    ''' <summary>
    ''' DisplayTeki_0_125 draws each active slot 0..125 with the drawer of the stage, and the
    ''' drawer advances the slot's pose counters while its Py is within 60..860, Rt1_1 by one a
    ''' frame in a cycle of 201 and Rt1_2 to Rt1_6 in windows of it. A slot that is not active is not drawn, so its counters stay,
    ''' even where its Py is inside that band.
    ''' </summary>
    <Theory>
    <InlineData("Stage1", 1, 339)>
    <InlineData("Stage2", 2, 339)>
    <InlineData("Stage3", 3, 339)>
    <InlineData("Stage4", 4, 499)>
    <InlineData("Stage5", 5, 499)>
    Public Sub ActiveEnemiesInSlots0To125AreDrawnEachFrame(item As String, back As Integer, firstSpawn As Integer)
        Using game As New Game()
            game.Click(item)
            AssertStage(game, back, 200)
            ' The first enemy of the stage's pattern comes at firstSpawn + 1.
            game("m_GameTime") = firstSpawn

            Dim active As Integer() = Slots(game, "ch_Teki1_1_Active")
            Dim py As Integer() = Slots(game, "ch_Teki1_1_Py")
            For k As Integer = 0 To 125
                Assert.Equal(0, active(k))
            Next
            ' Slot 120 is not used by any stage; park it inside the band where the drawers would
            ' advance its counters, still inactive.
            py(120) = 300
            Slots(game, "ch_Teki1_1_Px")(120) = 100
            Dim slot As Integer = -1
            TickUntil(game, Function()
                                slot = Array.FindIndex(Slots(game, "ch_Teki1_1_Active"), Function(a) a = 1)
                                Return slot >= 0 AndAlso slot <= 125
                            End Function, 5, "an enemy in slots 0..125")

            ' Above the band its pose is frozen.
            Dim rt1 As Integer() = Slots(game, "ch_Teki1_1_Rt1_1")
            Assert.True(py(slot) < 60)
            Assert.Equal(0, rt1(slot))
            TickUntil(game, Function() py(slot) >= 60, 200, "enemy " & slot & " entering the band")
            Assert.Equal(0, rt1(slot))

            Dim idle As New Dictionary(Of Integer, Integer())
            For Each k As Integer In {120, 125}
                idle(k) = PoseCounters.Select(Function(c) Slots(game, c)(k)).ToArray()
            Next

            For n As Integer = 1 To 25
                Assert.Equal(1, active(slot))
                Assert.InRange(py(slot), 60, 860)
                Dim before As Integer = rt1(slot)
                game.Tick()
                Assert.Equal((before + 1) Mod 201, rt1(slot))
            Next
            ' In 25 frames from 0, Rt1_2 has had its ten steps (frames 1-10) and Rt1_3 five of
            ' its ten (21-30).
            Assert.Equal(25, rt1(slot))
            Assert.Equal(10, Slots(game, "ch_Teki1_1_Rt1_2")(slot))
            Assert.Equal(5, Slots(game, "ch_Teki1_1_Rt1_3")(slot))

            For Each k As Integer In idle.Keys
                Assert.Equal(0, active(k))
                Assert.Equal(idle(k), PoseCounters.Select(Function(c) Slots(game, c)(k)).ToArray())
            Next
            Assert.Equal(back, Int(game, "m_Back_No"))
        End Using
    End Sub

    ''' <summary>
    ''' On stage 4 enemies 15 to 18 fire each pair outward, the left shot down to the left and the
    ''' right one down to the right, while enemies 22 to 25 fire theirs straight down.
    ''' </summary>
    <Fact>
    Public Sub Stage4SideGunsFireTheirPairsOutward()
        Using game As New Game()
            game.Click("Stage4")
            game("m_GameTime") = 1000
            For Each k As Integer In {15, 22}
                Slots(game, "ch_Teki1_1_Py")(k) = 200
                Slots(game, "ch_Teki1_1_V2_C_Tw_Val1_0_0_cnt")(k) = 4
            Next
            game.Tick()
            Dim dr As Double(,) = CType(game("ch_Teki1_1_V2_C_Tw_Val1_0_0_dr"), Double(,))
            Assert.True(Math.Cos(dr(15, 0)) < -0.3, "left shot of enemy 15 heads " & dr(15, 0))
            Assert.True(Math.Cos(dr(15, 10)) > 0.3, "right shot of enemy 15 heads " & dr(15, 10))
            Assert.True(Math.Abs(Math.Cos(dr(22, 0))) < 0.1, "left shot of enemy 22 heads " & dr(22, 0))
            Assert.True(Math.Abs(Math.Cos(dr(22, 10))) < 0.1, "right shot of enemy 22 heads " & dr(22, 10))
        End Using
    End Sub

    ''' <summary>
    ''' Stage 4's line of enemies 40 down to 29 enters from 1200, one every 10 ticks, so each has its
    ''' own tick and none flies on top of another.
    ''' </summary>
    <Fact>
    Public Sub Stage4LineEntersOneEnemyEveryTenTicks()
        Using game As New Game()
            game.Click("Stage4")
            game("m_GameTime") = 1195
            Dim active As Integer() = Slots(game, "ch_Teki1_1_Active")
            Dim entered As New Dictionary(Of Integer, Integer)
            For n As Integer = 1 To 120
                game.Tick()
                For k As Integer = 29 To 40
                    If active(k) = 1 AndAlso Not entered.ContainsKey(k) Then entered(k) = Int(game, "m_GameTime")
                Next
            Next
            For k As Integer = 29 To 40
                Assert.Equal(1200 + 10 * (40 - k), entered(k))
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Stage 2's background draws its twenty scrolling tiles through one Graphics that it frees, so
    ''' drawing it for many frames holds no more memory. A Graphics per tile left to the finalizer
    ''' grows the process by some 50 MB over 600 frames.
    ''' </summary>
    <Fact>
    Public Sub Stage2BackgroundFreesWhatItDrawsWith()
        Using game As New Game(), canvas As New Bitmap(800, 600)
            game.Click("Stage2")
            game("m_GameTime") = 300
            game.Run("Draw_Back1_0_0", canvas)
            Dim memory As Long = Process.GetCurrentProcess().WorkingSet64
            For n As Integer = 1 To 600
                game.Run("Draw_Back1_0_0", canvas)
            Next
            Dim grownMB As Long = (Process.GetCurrentProcess().WorkingSet64 - memory) \ (1024 * 1024)
            Assert.True(grownMB < 10, "grew by " & grownMB & " MB")
        End Using
    End Sub

End Class
