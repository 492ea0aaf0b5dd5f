Imports System.Reflection
Imports System.Linq

''' <summary>
''' Window layout and border, the right-click menu, the Display frame items, the version box, the
''' ending panels and closing the form.
''' </summary>
Public Class WindowTests

    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic

    <Fact>
    Public Sub ScreenItemsPlaceAndSizeThePicture()
        Using game As New Game()
            Dim screen As PictureBox = game.Member(Of PictureBox)("PicOnScreen1")
            Dim items() As String = {"Screen800600Dot", "Screen960720Dot", "Screen1024768Dot", "Screen1226920Dot"}
            Dim places() As Rectangle = {New Rectangle(400, 160, 800, 600), New Rectangle(320, 100, 960, 720),
                                         New Rectangle(288, 76, 1024, 768), New Rectangle(187, 0, 1226, 920)}
            For i As Integer = 0 To 3
                game.Click(items(i))
                Assert.Equal(New Rectangle(0, 0, 1616, 938), game.Form.Bounds)
                Assert.Equal(places(i), screen.Bounds)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub TitleBarItemAndFormClicksSetTheBorder()
        Using game As New Game()
            game.Click("TitleBar")
            Assert.Equal(FormBorderStyle.Sizable, game.Form.FormBorderStyle)
            game.Click("TitleBar")
            Assert.Equal(FormBorderStyle.None, game.Form.FormBorderStyle)
            game.Click("TitleBar")
            Assert.Equal(FormBorderStyle.Sizable, game.Form.FormBorderStyle)

            ' Four clicks make one cycle: None, Sizable, None, then one that changes nothing.
            Dim expected() As FormBorderStyle = {FormBorderStyle.None, FormBorderStyle.Sizable, FormBorderStyle.None,
                                                 FormBorderStyle.None, FormBorderStyle.None, FormBorderStyle.Sizable}
            For Each border As FormBorderStyle In expected
                game.Run("OnClick", EventArgs.Empty)
                Assert.Equal(border, game.Form.FormBorderStyle)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClicksOnThePictureCycleTheLayouts()
        Using game As New Game()
            Dim screen As PictureBox = game.Member(Of PictureBox)("PicOnScreen1")
            Dim small As New Rectangle(0, 0, 800, 600)
            Dim places() As Rectangle = {small, New Rectangle(400, 160, 800, 600), New Rectangle(320, 100, 960, 720),
                                         New Rectangle(288, 76, 1024, 768), New Rectangle(187, 0, 1226, 920), small}
            For i As Integer = 0 To 5
                DoubleClick(screen)
                Assert.Equal(places(i), screen.Bounds)
                If places(i) = small Then
                    Assert.Equal(New Size(816, 620), game.Form.Size)
                Else
                    Assert.Equal(New Rectangle(0, 0, 1616, 938), game.Form.Bounds)
                End If
            Next

            ' The seventh double-click only rewinds the cycle; the eighth applies the first layout
            ' again, even over a window the user has resized.
            DoubleClick(screen)
            Assert.Equal(small, screen.Bounds)
            game.Form.Size = New Size(1000, 700)
            screen.Bounds = New Rectangle(5, 5, 100, 100)
            DoubleClick(screen)
            Assert.Equal(New Size(816, 620), game.Form.Size)
            Assert.Equal(small, screen.Bounds)
        End Using
    End Sub

    <Fact>
    Public Sub RightClickOnThePictureOpensTheFormsMenu()
        Using game As New Game()
            Dim menu As ContextMenuStrip = game.Member(Of ContextMenuStrip)("ContextMenuStrip1")
            Assert.Same(menu, game.Form.ContextMenuStrip)
            Dim opened As Integer = 0
            AddHandler menu.Opened, Sub() opened += 1
            Try
                RightClick(game.Member(Of PictureBox)("PicOnScreen1"), New Point(50, 40))
                Assert.Equal(1, opened)
                Assert.True(menu.Visible)

                ' An item reached through the open menu runs its handler.
                Dim formMenu As ToolStripMenuItem = CType(menu.Items("FormToolStripMenuItem"), ToolStripMenuItem)
                formMenu.DropDownItems("TitleBarToolStripMenuItem").PerformClick()
                Assert.Equal(FormBorderStyle.Sizable, game.Form.FormBorderStyle)
                formMenu.DropDownItems("TitleBarToolStripMenuItem").PerformClick()
                Assert.Equal(FormBorderStyle.None, game.Form.FormBorderStyle)
            Finally
                menu.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub LineFrameItemsSwitchTheEndingFramesOnAndOff()
        Using game As New Game()
            ' The shipped pictures are transparent placeholders, so solid ones make the frames
            ' visible.
            Paint(game, "PicCdCg_Lf_0_0", Color.Red)
            Paint(game, "PicStaffLineCg01", Color.Lime)

            ' Each flag starts on while its item starts unchecked, so the first click keeps it on.
            game.Click("SpecialCdCg")
            For Each isOn As Boolean In {True, False, True}
                game.Click("LineFrame4")
                Assert.Equal(If(isOn, Color.Red, Color.Black).ToArgb(), PixelAt(game, 100, 20, 20).ToArgb())
            Next

            game.Click("StageEiro")
            For Each isOn As Boolean In {True, False, True}
                game.Click("KzStfrLineFrame")
                game("ch_StaffRoll1_1_Px") = 150
                game("ch_StaffRoll1_1_Py") = 100
                Assert.Equal(If(isOn, Color.Lime, Color.Black).ToArgb(), PixelAt(game, 1500, 100, 60).ToArgb())
            Next
        End Using
    End Sub

    <Fact>
    Public Sub VersionBoxOpensAWindowWithTheProgramsNameAndVersion()
        Using game As New Game()
            game.Click("VersionBox")
            Dim box As Version1 = Application.OpenForms.OfType(Of Version1)().Single()
            Try
                Assert.True(box.Visible)
                Dim program As Assembly = GetType(Form1).Assembly
                Dim text As String = box.Controls.OfType(Of Label)().Single().Text
                Assert.Contains(program.GetCustomAttribute(Of AssemblyProductAttribute)().Product, text)
                Assert.Contains(program.GetCustomAttribute(Of AssemblyInformationalVersionAttribute)().InformationalVersion, text)
            Finally
                box.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub EndingRunsTheStaffRollPanelsAndPicturesInTheirWindows()
        Using game As New Game()
            Paint(game, "PicEndCg01", Color.Blue)
            Paint(game, "PicRanking0_1", Color.Magenta)
            Paint(game, "PicKiroku0_1", Color.Orange)
            Paint(game, "PicCdCg03s", Color.Cyan)

            ' Stage 6 (Stage Eiro): the staff roll is placed on 1199, rises 4 px a tick through 2200,
            ' then stops. The first end picture fills the screen in 201 to 400.
            game.Click("StageEiro")
            Frame(game, 1199)
            Assert.Equal(150, game("ch_StaffRoll1_1_Px"))
            Assert.Equal(700, game("ch_StaffRoll1_1_Py"))
            Frame(game, 1200)
            Assert.Equal(696, game("ch_StaffRoll1_1_Py"))
            game("ch_StaffRoll1_1_Py") = 100
            Frame(game, 2200)
            Assert.Equal(96, game("ch_StaffRoll1_1_Py"))
            Frame(game, 2201)
            Assert.Equal(96, game("ch_StaffRoll1_1_Py"))
            Assert.Equal(150, game("ch_StaffRoll1_1_Px"))

            Assert.Equal(Color.Blue.ToArgb(), PixelAt(game, 300, 400, 300).ToArgb())

            ' Stage 7: the records table (top right) and the score ranking heading (centre) come in
            ' from 5282; the table has gone by 5722 and the heading has shrunk off this spot by 5763.
            game.Click("LayerImage")
            Dim times() As Integer = {5281, 5500, 5722, 5763}
            Dim records() As Boolean = {False, True, False, False}
            Dim ranking() As Boolean = {False, True, True, False}
            For i As Integer = 0 To 3
                Dim shown As Bitmap = Frame(game, times(i))
                Assert.Equal(records(i), shown.GetPixel(700, 40).ToArgb() = Color.Orange.ToArgb())
                Assert.Equal(ranking(i), shown.GetPixel(540, 405).ToArgb() = Color.Magenta.ToArgb())
            Next

            ' Special CdCg: the second picture of the first pair holds at the centre on 300.
            game.Click("SpecialCdCg")
            Assert.Equal(Color.Cyan.ToArgb(), PixelAt(game, 300, 400, 300).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub ExitItemAndEscapeKeyCloseTheForm()
        Using game As New Game()
            Dim closed As Integer = 0
            AddHandler game.Form.FormClosed, Sub() closed += 1
            game.Click("Exit")
            Assert.Equal(1, closed)
            Assert.True(game.Form.IsDisposed)
        End Using
        Using game As New Game()
            Dim closed As Integer = 0
            AddHandler game.Form.FormClosed, Sub() closed += 1
            game.KeyDown(Keys.Escape)
            Assert.Equal(1, closed)
            Assert.True(game.Form.IsDisposed)
        End Using
    End Sub

    ''' <summary>Runs one tick that ends on the given game time and returns the frame it shows.</summary>
    Private Shared Function Frame(game As Game, time As Integer) As Bitmap
        game("m_GameTime") = time - 1
        game.Tick()
        Return CType(game.Member(Of PictureBox)("PicOnScreen1").Image, Bitmap)
    End Function

    Private Shared Function PixelAt(game As Game, time As Integer, x As Integer, y As Integer) As Color
        Return Frame(game, time).GetPixel(x, y)
    End Function

    ''' <summary>Gives a picture control a solid image large enough for every source rectangle.</summary>
    Private Shared Sub Paint(game As Game, name As String, colour As Color)
        Dim image As New Bitmap(1000, 1000)
        Using g As Graphics = Graphics.FromImage(image)
            g.Clear(colour)
        End Using
        game.Member(Of PictureBox)(name).Image = image
    End Sub

    Private Shared Sub DoubleClick(target As Control)
        GetType(Control).GetMethod("OnDoubleClick", Flags).Invoke(target, {EventArgs.Empty})
    End Sub

    ''' <summary>Sends a right button press and release to the control's window procedure.</summary>
    Private Shared Sub RightClick(target As Control, at As Point)
        Dim wndProc As MethodInfo = GetType(Control).GetMethod("WndProc", Flags)
        Dim position As New IntPtr(at.X Or (at.Y << 16))
        wndProc.Invoke(target, {Message.Create(target.Handle, &H204, New IntPtr(2), position)})
        wndProc.Invoke(target, {Message.Create(target.Handle, &H205, IntPtr.Zero, position)})
        Application.DoEvents()
    End Sub

End Class
