''' <summary>
''' Lives, auto-play and the stage clock, ticked as Timer1 ticks them.
''' </summary>
Public Class PlayTests

    <Fact>
    Public Sub TheOpeningLeadsToStageOneWhereTheShipIsPlaced()
        Using g As New Game()
            Dim last As Integer
            ' The opening runs while m_Back_No is 0. last keeps the clock from the final opening
            ' tick, so the clock must reach 749 and then read 0 once the stage begins.
            While g("m_Back_No") = 0
                last = g("m_GameTime")
                g.Tick()
            End While
            Assert.Equal(749, last)
            Assert.Equal(0, g("m_GameTime"))
            ' After 291 more ticks the ship's x is 250 and its y lies between 360 and 660, which
            ' is 720 minus 60.
            g.Tick(291)
            Assert.Equal(250, g("ch_Jiki1_1_Px"))
            Assert.InRange(CInt(g("ch_Jiki1_1_Py")), 360, 720 - 60)
        End Using
    End Sub

    <Fact>
    Public Sub HitsTakeLivesUntilGameOverAndPlayerThreeRestarts()
        Using g As Game = Game.Playing()
            ' With two lives, setting BonBon to 1 and ticking 21 times costs one life while Active
            ' stays 1. A second hit, set after 60 more ticks, takes the last life, so Active
            ' becomes 2 and the game-over counter starts.
            g("m_Jiki_Suu") = 2
            g("ch_Jiki1_1_BonBon") = 1
            g.Tick(21)
            Assert.Equal(1, g("m_Jiki_Suu"))
            Assert.Equal(1, g("ch_Jiki1_1_Active"))
            g.Tick(60)
            g("ch_Jiki1_1_BonBon") = 1
            g.Tick(25)
            Assert.Equal(0, g("m_Jiki_Suu"))
            Assert.Equal(2, g("ch_Jiki1_1_Active"))
            Assert.True(g("ch_GameOver_cnt") > 0)
            ' Choosing three lives from the menu restarts play: lives 3, Active 1, counter 0.
            g.Pick("JikiSuu3ToolStripMenuItem")
            Assert.Equal(3, g("m_Jiki_Suu"))
            Assert.Equal(1, g("ch_Jiki1_1_Active"))
            Assert.Equal(0, g("ch_GameOver_cnt"))
        End Using
    End Sub

    <Fact>
    Public Sub AutoPlayFliesTheShipUntilOff()
        Using g As Game = Game.Playing()
            ' With auto-play at 2 the ship's x must change within 30 ticks. Once auto-play is off,
            ' 30 ticks with no input must leave x unchanged.
            g.Pick("AutoPlayOn2ToolStripMenuItem")
            Assert.Equal(2, g("m_AutoPlay_On"))
            Dim x As Integer = g("ch_Jiki1_1_Px")
            g.Tick(30)
            Assert.NotEqual(x, g("ch_Jiki1_1_Px"))
            g.Pick("AutoPlayOffToolStripMenuItem")
            Assert.Equal(0, g("m_AutoPlay_On"))
            x = g("ch_Jiki1_1_Px")
            g.Tick(30)
            Assert.Equal(x, g("ch_Jiki1_1_Px"))
        End Using
    End Sub

    <Fact>
    Public Sub StageOneEndsBackInTheOpeningUnlessVersionOne()
        ' After Game.At(1, 4400) the stage has already ended, with m_Back_No at 0 and the clock at
        ' -400.
        Using g As Game = Game.At(1, 4400)
            Assert.Equal(0, g("m_Back_No"))
            Assert.Equal(-400, g("m_GameTime"))
        End Using
        Using g As New Game()
            ' With m_Version 1, one tick from 4399 moves to m_Back_No 2 instead, and two more
            ' ticks must replace the form's background image object.
            g("m_Version") = 1
            g("m_Back_No") = 1
            g("m_GameTime") = 4399
            g.Tick()
            Assert.Equal(2, g("m_Back_No"))
            Dim wall As Image = g.Form.BackgroundImage
            g.Tick(2)
            Assert.NotSame(wall, g.Form.BackgroundImage)
        End Using
    End Sub

End Class
