''' <summary>
''' Keyboard and mouse play through Form1's own handlers.
''' </summary>
Public Class InputTests

    <Fact>
    Public Sub ShipChoiceKeysWorkOnlyInTheChoiceWindow()
        ' Stage 0 at clock 150 is the ship choice. Each key is checked right after it is pressed,
        ' and the list ends on ship 1 so that the later C press can be seen doing nothing.
        Using g As Game = Game.At(0, 150)
            For Each c In {Tuple.Create(Keys.X, 2), Tuple.Create(Keys.C, 3), Tuple.Create(Keys.Z, 1),
                           Tuple.Create(Keys.Right, 2), Tuple.Create(Keys.Up, 3), Tuple.Create(Keys.Left, 1)}
                g.Key(c.Item1)
                Assert.Equal(c.Item2, g("m_Jiki_No"))
            Next
            ' At clock 201 the choice is over, so C, which chose ship 3 above, must leave ship 1
            ' in place.
            g("m_GameTime") = 201
            g.Key(Keys.C)
            Assert.Equal(1, g("m_Jiki_No"))
        End Using
    End Sub

    <Fact>
    Public Sub ArrowsFlyTheShipAndKeyUpStopsIt()
        Using g As Game = Game.Playing()
            ' Holding Left moves the ship left over three ticks. After key up, three more ticks
            ' must leave Px unchanged.
            Dim x As Integer = g("ch_Jiki1_1_Px")
            g.Key(Keys.Left)
            g.Tick(3)
            Assert.True(g("ch_Jiki1_1_Px") < x)
            g.Key(Keys.Left, True)
            x = g("ch_Jiki1_1_Px")
            g.Tick(3)
            Assert.Equal(x, g("ch_Jiki1_1_Px"))
            ' Sideways layout: Up moves the ship left.
            g("Screen_Layout_No") = 2
            ' In layout 2 a vertical arrow moves Px instead, and Dy must stay 0.
            g.Key(Keys.Up)
            g.Tick(3)
            Assert.True(g("ch_Jiki1_1_Px") < x)
            Assert.Equal(0, g("ch_Jiki1_1_Dy"))
        End Using
    End Sub

    <Fact>
    Public Sub SpaceFiresShotsThatClimbAndBStepsThePattern()
        Using g As Game = Game.Playing()
            ' Space only raises the fire flag. The shot appears in slot 1 on the next tick, and
            ' its Py falls on the tick after.
            g.Key(Keys.Space)
            Assert.Equal(1, g("ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft"))
            g.Tick()
            Assert.Equal(1, g.Arr("ch_Jiki1_1_Shot1_1_3Wt1_1_Active").GetValue(1))
            Dim y As Integer = g.Arr("ch_Jiki1_1_Shot1_1_3Wt1_1_Py").GetValue(1)
            g.Tick()
            Assert.True(g.Arr("ch_Jiki1_1_Shot1_1_3Wt1_1_Py").GetValue(1) < y)
            g.Key(Keys.Space, True)
            Assert.Equal(0, g("ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft"))
            g("ch_Jiki1_1_Shot1_1_3Wt1_1_No") = 10
            ' B steps the pattern from 10 to 11, and the next B wraps it to 0.
            g.Key(Keys.B)
            Assert.Equal(11, g("ch_Jiki1_1_Shot1_1_3Wt1_1_No"))
            g.Key(Keys.B)
            Assert.Equal(0, g("ch_Jiki1_1_Shot1_1_3Wt1_1_No"))
            ' Shot > No 5: pattern 4 for the ship, 7 for the helpers of ship 2.
            g("m_Jiki_No") = 2
            ' Pick goes through PerformClick. No1 is picked first and must end unchecked once No5
            ' is chosen.
            g.Pick("ShotNo1ToolStripMenuItem")
            g.Pick("ShotNo5ToolStripMenuItem")
            Assert.Equal(4, g("ch_Jiki1_1_Shot1_1_3Wt1_1_No"))
            Assert.Equal(7, g("ch_Jbk1_2_Shot1_1_3Wt1_1_No"))
            Assert.Equal(7, g("ch_Jbk1_2_Shot1_1_3Wt1_2_No"))
            Assert.False(CType(g("ShotNo1ToolStripMenuItem"), ToolStripMenuItem).Checked)
        End Using
    End Sub

    <Fact>
    Public Sub MouseMovesTheShipOnlyWithMousePlayAndAClickFires()
        Using g As Game = Game.Playing()
            Dim move = Sub(x As Integer, y As Integer) g.Call("PicOnScreen1_MouseMove", g.Form, New MouseEventArgs(MouseButtons.None, 0, x, y, 0))
            ' With mouse play on, the pointer at (300, 500) puts the ship at (275, 450), which is
            ' 25 left of and 50 above the pointer. After the menu turns mouse play off, moving the
            ' pointer must leave Px at 275.
            move(300, 500)
            Assert.Equal(275, g("ch_Jiki1_1_Px"))
            Assert.Equal(450, g("ch_Jiki1_1_Py"))
            g.Call("PicOnScreen1_Click", g.Form, EventArgs.Empty)
            Assert.Equal(1, g("ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft"))
            g.Pick("MousePlayToolStripMenuItem")
            Assert.Equal(0, g("m_Mouse_On"))
            move(100, 600)
            Assert.Equal(275, g("ch_Jiki1_1_Px"))
        End Using
    End Sub

End Class
