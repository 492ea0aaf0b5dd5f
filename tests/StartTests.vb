''' <summary>
''' Checks that a new game starts with its timer enabled and game time at -1200, that each tick adds
''' one, and that each tick shows a new 800 by 600 frame.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub TitleSequenceRunsFromTheStart()
        Using game As New Game()
            Assert.True(game.Member(Of Timer)("Timer1").Enabled)
            Assert.Equal(-1200, game("m_GameTime"))
            game.Tick(3)
            Assert.Equal(-1197, game("m_GameTime"))
            Dim screen As PictureBox = game.Member(Of PictureBox)("PicOnScreen1")
            Dim frame As Image = screen.Image
            Assert.Equal(New Size(800, 600), frame.Size)
            game.Tick()
            ' A different image object shows the tick assigned a new frame.
            Assert.NotSame(frame, screen.Image)
        End Using
    End Sub

End Class
