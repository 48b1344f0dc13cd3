''' <summary>
''' The enemy layer (DisplayTeki1_1) as Timer1_Tick runs it in stage 1.
''' </summary>
Public Class EnemyTests

    <Fact>
    Public Sub AHitEnemyExplodesScoresDropsAnItemAndLeaves()
        ' At clock 340 of stage 1, enemy slot 1 is active. The test moves its Py to 300 and sets
        ' BonBon to 1, then expects the slot to leave within 22 ticks.
        Using g As Game = Game.At(1, 340)
            Assert.Equal(1, g.Arr("ch_Teki1_1_Active").GetValue(1))
            Dim score As Integer = g("m_Score")
            Dim kills As Integer = g("m_Gekituisuu")
            g.Arr("ch_Teki1_1_Py").SetValue(300, 1)
            g.Arr("ch_Teki1_1_BonBon").SetValue(1, 1)
            Dim debris As Boolean = False
            Dim item As Boolean = False
            ' Debris and item are sampled on every tick, so a brief appearance within the 22 ticks
            ' still counts. Debris is searched over all 65 entries, 0 to 64, of row 1.
            For i As Integer = 1 To 22
                g.Tick()
                Dim d As Array = g.Arr("ch_Teki1_1_Bakuhatuen1_1_0_active")
                For j As Integer = 0 To 64
                    If d.GetValue(1, j) = 1 Then debris = True
                Next
                If g.Arr("ch_Item1_1_Active").GetValue(1, 0) = 1 Then item = True
            Next
            Assert.Equal(0, g.Arr("ch_Teki1_1_Active").GetValue(1))
            ' The score must rise by at least 32 times 2, which is 64, and the kill count must
            ' rise too.
            Assert.True(g("m_Score") >= score + 32 * 2)
            Assert.True(g("m_Gekituisuu") > kills)
            Assert.True(debris)
            Assert.True(item)
        End Using
    End Sub

    <Fact>
    Public Sub TheBossSwingsItsEmittersAndDiesTheSameWay()
        ' At clock 3030 slot 55 is active. Its Rt1_2 is recorded for 91 ticks and must peak at
        ' exactly 20 and be back to 0 on the last tick.
        Using g As Game = Game.At(1, 3030)
            Assert.Equal(1, g.Arr("ch_Teki1_1_Active").GetValue(55))
            Dim rt As New List(Of Integer)
            For i As Integer = 1 To 91
                g.Tick()
                rt.Add(g.Arr("ch_Teki1_1_Rt1_2").GetValue(55))
            Next
            Assert.Equal(20, rt.Max())
            Assert.Equal(0, rt.Last())
            Dim score As Integer = g("m_Score")
            g.Arr("ch_Teki1_1_BonBon").SetValue(1, 55)
            Dim debris As Boolean = False
            For i As Integer = 1 To 22
                g.Tick()
                ' Cast flattens the debris array whatever its rank, so any entry equal to 1
                ' counts.
                If g.Arr("ch_Teki1_1_55_Bakuhatuen1_1_0_active").Cast(Of Integer)().Contains(1) Then debris = True
            Next
            Assert.Equal(0, g.Arr("ch_Teki1_1_Active").GetValue(55))
            ' Slot 55 must add at least 32 times 56, which is 1792 points.
            Assert.True(g("m_Score") >= score + 32 * 56)
            Assert.True(debris)
        End Using
    End Sub

    <Fact>
    Public Sub TheLayerDrawsTheEnemyPicture()
        Using g As Game = Game.At(1, 340)
            Dim red As New Bitmap(40, 40)
            Graphics.FromImage(red).Clear(Color.Red)
            ' A solid red 40 by 40 bitmap replaces the enemy picture, so the drawn frame can be
            ' checked pixel by pixel.
            CType(g("PicTeki1_0_1"), PictureBox).Image = red
            g.Arr("ch_Teki1_1_Px").SetValue(200, 1)
            g.Arr("ch_Teki1_1_Py").SetValue(300, 1)
            g.Tick()
            Dim frame As Bitmap = CType(g("PicOnScreen1"), PictureBox).Image
            ' With the enemy at (200, 300), pixel (215, 315) lies inside the red square. Row 360
            ' lies 20 rows below the square's bottom edge at 340 and must not be red.
            Assert.Equal(Color.Red.ToArgb(), frame.GetPixel(200 + 15, 300 + 15).ToArgb())
            Assert.NotEqual(Color.Red.ToArgb(), frame.GetPixel(200 + 15, 300 + 60).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub EnemyShotsMoveOncePerTick()
        Using g As Game = Game.At(1, 500)
            g.Arr("ch_Teki1_1_V1_6_Val0_0_0_x").SetValue(100, 0, 0)
            g.Arr("ch_Teki1_1_V1_6_Val0_0_0_y").SetValue(100, 0, 0)
            g.Arr("ch_Teki1_1_V1_6_Val0_0_0_dx").SetValue(14, 0, 0)
            g.Arr("ch_Teki1_1_V1_6_Val0_0_0_dy").SetValue(14, 0, 0)
            ' One tick must move the shot from y 100 to 114, a single dy of 14, and raise St from
            ' -10 to -9. A second move in the same tick would give 128.
            g.Arr("ch_Teki1_1_V1_6_Val0_0_0_dr").SetValue(Math.PI / 2, 0, 0)
            g.Arr("ch_Teki1_1_V1_6_Val0_0_0_active").SetValue(1, 0, 0)
            g.Arr("bl_Teki1_1_Ray0_0_ww0_0_Set_Active").SetValue(1, 0)
            g.Arr("bl_Teki1_1_Ray0_0_ww0_0_St").SetValue(-10, 0)
            g.Tick()
            Assert.Equal(114, g.Arr("ch_Teki1_1_V1_6_Val0_0_0_y").GetValue(0, 0))
            Assert.Equal(-9, g.Arr("bl_Teki1_1_Ray0_0_ww0_0_St").GetValue(0))
        End Using
    End Sub

    <Fact>
    Public Sub StageThreeFiresItsFifthRingWhileTheFourthFlies()
        Using g As Game = Game.At(3, 500)
            g.Arr("ch_Teki1_1_Px").SetValue(200, 0)
            g.Arr("ch_Teki1_1_Py").SetValue(200, 0)
            ' With cnt at 19 and the enemy at (200, 200), six ticks must leave all eighteen slots,
            ' 27 to 44, active in row 0.
            g.Arr("ch_Teki1_1_V_En_Val1_1_1_cnt").SetValue(19, 0)
            g.Tick(6)
            For slot As Integer = 27 To 44
                Assert.Equal(1, g.Arr("ch_Teki1_1_V_En_Val1_1_1_active").GetValue(0, slot))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub TheStageInitClearsEveryRaySegment()
        Using g As Game = Game.At(1, 100)
            ' Segment (0, 1, 5) of each of the three ray arrays is made active at x 100. After one
            ' tick all three must be inactive, and the first must be back at x -2550.
            g.Arr("sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_active").SetValue(1, 0, 1, 5)
            g.Arr("sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x").SetValue(100.0, 0, 1, 5)
            For Each kind As String In {"1_ww0_0_1", "2_ww0_0_2"}
                g.Arr("sp_bl_1y_Teki1_1_Ray0_0_" & kind & "_active").SetValue(1, 0, 1, 5)
                g.Arr("sp_bl_1y_Teki1_1_Ray0_0_" & kind & "_x").SetValue(100.0, 0, 1, 5)
            Next
            g.Tick()
            Assert.Equal(0, g.Arr("sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_active").GetValue(0, 1, 5))
            Assert.Equal(-2550.0, g.Arr("sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x").GetValue(0, 1, 5))
            For Each kind As String In {"1_ww0_0_1", "2_ww0_0_2"}
                Assert.Equal(0, g.Arr("sp_bl_1y_Teki1_1_Ray0_0_" & kind & "_active").GetValue(0, 1, 5))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub TheFourteenthBeamSegmentReadsTheSheetsTopRow()
        Using g As Game = Game.At(1, 300)
            ' The sheet is 200 by 720 and all red. Segment 14 sits at (100, 100), with Dr a
            ' quarter turn and Dr2 zero.
            Dim sheet As New Bitmap(200, 720)
            Graphics.FromImage(sheet).Clear(Color.Red)
            CType(g("PicB_Laser0_0_1_Ptn0_0_1_D40_0_1"), PictureBox).Image = sheet
            g.Arr("ch_Teki1_1_Active").SetValue(1, 0)
            g.Arr("sp_bl_1y_Teki1_1_Ray0_0_ww0_0_active").SetValue(1, 0, 14)
            g.Arr("sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x").SetValue(100.0, 0, 14)
            g.Arr("sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y").SetValue(100.0, 0, 14)
            g.Arr("bl_Teki1_1_Ray0_0_ww0_0_Dr").SetValue(Math.PI / 2, 0, 14)
            g.Arr("bl_Teki1_1_Ray0_0_ww0_0_Dr2").SetValue(0.0, 0, 14)
            Dim canvas As New Bitmap(200, 200)
            ' The ray routine is called alone on a fresh canvas, so a red pixel at (100, 90), 10
            ' rows above the segment, can only come from it.
            g.Call("DisplayTeki1_1Ray0_0", canvas)
            Assert.Equal(Color.Red.ToArgb(), canvas.GetPixel(100, 90).ToArgb())
        End Using
    End Sub

End Class
