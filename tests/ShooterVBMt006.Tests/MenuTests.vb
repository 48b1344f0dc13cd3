''' <summary>
''' The right-click menu and the option keys, picked as a user picks them.
''' </summary>
Public Class MenuTests

    ''' <summary>
    ''' Each tuple holds a menu item name, the field it drives and the value expected after the
    ''' first pick. A second pick must give one minus that value, so each case checks a 0/1 toggle
    ''' from its starting side: FilterToolStripMenuItem goes 1 then 0, and GageToolStripMenuItem
    ''' goes 0 then 1.
    ''' </summary>
    <Fact>
    Public Sub OptionAndPlayStyleItemsToggleTheirFlags()
        Using g As New Game()
            For Each c In {Tuple.Create("GageToolStripMenuItem", "m_Gage_On", 0), Tuple.Create("DToolStripMenuItem", "D2_1D", 0),
                           Tuple.Create("FilterToolStripMenuItem", "m_Filter_On", 1), Tuple.Create("LockMarkToolStripMenuItem", "m_Lock_On", 0),
                           Tuple.Create("LockLaserToolStripMenuItem", "m_Laser_On", 0), Tuple.Create("BladeCircleToolStripMenuItem", "m_Jiki_BladeCircle", 0),
                           Tuple.Create("SpeedUpToolStripMenuItem", "m_SpeedUp_On", 0), Tuple.Create("MutekiModeToolStripMenuItem", "m_Muteki_Mode", 1)}
                g.Pick(c.Item1)
                Assert.Equal(c.Item3, g(c.Item2))
                g.Pick(c.Item1)
                Assert.Equal(1 - c.Item3, g(c.Item2))
            Next
            ' Timer1 is read once and kept, so both stop picks are checked against the same Timer
            ' object: the first pick must disable it and the second must enable it again.
            Dim timer As Timer = g("Timer1")
            g.Pick("StopToolStripMenuItem")
            Assert.False(timer.Enabled)
            g.Pick("StopToolStripMenuItem")
            Assert.True(timer.Enabled)
            ' The Form item switches the window between borderless and sizable, and the two picks
            ' leave it back at Sizable.
            g.Pick("FormToolStripMenuItem")
            Assert.Equal(FormBorderStyle.None, g.Form.FormBorderStyle)
            g.Pick("FormToolStripMenuItem")
            Assert.Equal(FormBorderStyle.Sizable, g.Form.FormBorderStyle)
            ' BGM: stops and plays again (there is no sound device here).
            g.Pick("BgmToolStripMenuItem")
            ' The check mark is the only result asserted here; the first pick clears it and the
            ' second restores it.
            Assert.False(CType(g("BgmToolStripMenuItem"), ToolStripMenuItem).Checked)
            g.Pick("BgmToolStripMenuItem")
            Assert.True(CType(g("BgmToolStripMenuItem"), ToolStripMenuItem).Checked)
        End Using
    End Sub

    ''' <summary>
    ''' Each key sets its field to a fixed value rather than toggling it, so the cases run in order
    ''' and each assertion depends only on the last key for that field. The pairs (W then Q, O then
    ''' P, and so on) visit both values, and m_Gage_On also takes 2 through F3.
    ''' </summary>
    <Fact>
    Public Sub OptionKeysSetTheSameValues()
        Using g As New Game()
            For Each c In {Tuple.Create(Keys.W, "D2_1D", 0), Tuple.Create(Keys.Q, "D2_1D", 1),
                           Tuple.Create(Keys.E, "m_Lock_On", 0), Tuple.Create(Keys.R, "m_Lock_On", 1),
                           Tuple.Create(Keys.T, "m_Laser_On", 0), Tuple.Create(Keys.Y, "m_Laser_On", 1),
                           Tuple.Create(Keys.I, "m_Muteki_Mode", 1), Tuple.Create(Keys.U, "m_Muteki_Mode", 0),
                           Tuple.Create(Keys.O, "m_SpeedUp_On", 0), Tuple.Create(Keys.P, "m_SpeedUp_On", 1),
                           Tuple.Create(Keys.F1, "m_Gage_On", 0), Tuple.Create(Keys.F3, "m_Gage_On", 2),
                           Tuple.Create(Keys.F4, "m_Gage_On", 0), Tuple.Create(Keys.F2, "m_Gage_On", 1),
                           Tuple.Create(Keys.F6, "m_Filter_On", 1), Tuple.Create(Keys.F5, "m_Filter_On", 0),
                           Tuple.Create(Keys.F7, "m_Shot_Stf_On", 0), Tuple.Create(Keys.F8, "m_Shot_Stf_On", 1)}
                g.Key(c.Item1)
                Assert.Equal(c.Item3, g(c.Item2))
            Next
            ' S must disable the same Timer1 instance, and A must enable it again.
            Dim timer As Timer = g("Timer1")
            g.Key(Keys.S)
            Assert.False(timer.Enabled)
            g.Key(Keys.A)
            Assert.True(timer.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TimerSpeedSetsTheIntervalAndUnchecksTheOthers()
        Using g As New Game()
            ' Picking the 20 item must set Timer1's interval to 20 and clear the 40 item's check,
            ' so the speed items act as one group.
            g.Pick("Timer20ToolStripMenuItem")
            Assert.Equal(20, CType(g("Timer1"), Timer).Interval)
            Assert.False(CType(g("Timer40ToolStripMenuItem"), ToolStripMenuItem).Checked)
        End Using
    End Sub

    <Fact>
    Public Sub ScreenLayoutsPlaceTheScreens()
        Using g As New Game()
            ' s1 and s2 are fetched once, so every bounds assertion checks the same PictureBox
            ' objects as the layouts change.
            Dim s1 As PictureBox = g("PicOnScreen1")
            Dim s2 As PictureBox = g("PicOnScreen2")
            g.Pick("YokoToolStripMenuItem")
            ' Yoko is layout number 2 and lays the first screen sideways, 720 wide by 550 tall.
            Assert.Equal(2, g("Screen_Layout_No"))
            Assert.Equal(New Rectangle(280, 85, 720, 550), s1.Bounds)
            ' Normal restores the upright 550x720 screen at x 365 and clears Yoko's check mark.
            g.Pick("NormalToolStripMenuItem")
            Assert.Equal(New Rectangle(365, 0, 550, 720), s1.Bounds)
            Assert.False(CType(g("YokoToolStripMenuItem"), ToolStripMenuItem).Checked)
            ' Dual screen puts two 550-wide screens side by side, and the second starts where the
            ' first ends: 90 + 550 = 640.
            g.Pick("DualScreenToolStripMenuItem")
            Assert.Equal(New Rectangle(90, 0, 550, 720), s1.Bounds)
            Assert.Equal(New Rectangle(640, 0, 550, 720), s2.Bounds)
            ' The second screen's visibility is asserted only after a tick.
            g.Tick()
            Assert.True(s2.Visible)
            ' A double-click steps the layout: 5 -> 6, which wraps to -1, -> 0 (the normal 550x720 screen).
            For i As Integer = 1 To 2
                g.Call("PicOnScreen1_DoubleClick", s1, EventArgs.Empty)
            Next
            Assert.Equal(0, g("Screen_Layout_No"))
            ' At layout 0 the screen sits at the origin, unlike Normal's x of 365.
            Assert.Equal(New Rectangle(0, 0, 550, 720), s1.Bounds)
            ' A click on the form itself toggles the border style just as the Form menu item does.
            g.Call("Form1_Click", g.Form, EventArgs.Empty)
            Assert.Equal(FormBorderStyle.None, g.Form.FormBorderStyle)
            g.Call("Form1_Click", g.Form, EventArgs.Empty)
            Assert.Equal(FormBorderStyle.Sizable, g.Form.FormBorderStyle)
        End Using
    End Sub

    <Fact>
    Public Sub ExitAndEscapeCloseTheWindow()
        Using g As New Game()
            ' Exit and Escape each get a fresh Game, because closing disposes the form and the
            ' second check can't reuse that window.
            g.Pick("ExitToolStripMenuItem")
            Assert.True(g.Form.IsDisposed)
        End Using
        Using g As New Game()
            g.Key(Keys.Escape)
            Assert.True(g.Form.IsDisposed)
        End Using
    End Sub

End Class
