''' <summary>
''' Checks the game loop from load. Timer1 is running as soon as a Game is made, and each tick
''' advances m_GameTime by one and puts a new frame image on PicOnScreen1. The frame a tick replaces
''' is disposed, so reading its Width throws ArgumentException. The Version item must open a visible
''' form named Version1, and two clicks on the Score item move m_Score_On from 0 back to 1.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub LoadStartsTheLoopAndTickDrawsAFrame()
        Using g As New Game()
            Assert.True(CType(g("Timer1"), Timer).Enabled)
            Dim t As Integer = g("m_GameTime")
            g.Tick()
            Assert.Equal(t + 1, g("m_GameTime"))
            Dim frame As Image = CType(g("PicOnScreen1"), PictureBox).Image
            Assert.NotNull(frame)
            ' Each frame frees the one it replaces.
            g.Tick()
            Assert.Throws(Of ArgumentException)(Function() frame.Width)
        End Using
    End Sub

    <Fact>
    Public Sub AboutVersionShowsTheVersionWindow()
        Using g As New Game()
            CType(g("VersionToolStripMenuItem"), ToolStripMenuItem).PerformClick()
            Dim v As Form = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.Name = "Version1")
            Assert.True(v.Visible)
            Assert.Equal("Version", v.Text)
            Assert.Contains("ShooterVBMt006", v.Controls(0).Text)
            v.Close()
        End Using
    End Sub

    <Fact>
    Public Sub OptionScoreClickHidesAndShowsTheScore()
        Using g As New Game()
            Dim item As ToolStripMenuItem = g("ScoreToolStripMenuItem")
            item.PerformClick()
            Assert.Equal(0, g("m_Score_On"))
            item.PerformClick()
            Assert.Equal(1, g("m_Score_On"))
        End Using
    End Sub

End Class
