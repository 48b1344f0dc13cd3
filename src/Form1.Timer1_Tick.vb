' Runs the game from the Timer1 tick: each tick draws one frame into a new bitmap and shows it,
' then advances m_GameTime and runs movement, pattern setting and stage progression for the next
' frame. Drawing comes before every update, so each frame shows the state left by the previous
' tick. The calls share state through form fields: m_GameTime counts ticks within a stage,
' m_Back_No is the stage, and m_Game_Level, m_Jiki_No and position arrays such as ch_Teki1_1_Py
' decide which Set calls start patterns. Most Move calls sit outside those tests, so patterns
' already started keep moving. The stage blocks reset m_GameTime to 0 or -400 when a stage reaches
' its tick limit.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "


    ''' <summary>
    ''' Each tick builds and shows one frame, then advances the game. Everything is drawn from the
    ''' state the previous tick left. m_GameTime is then incremented, and only after that are
    ''' positions moved, patterns set and the stage advanced. So a change made by a Move or Set call
    ''' here first appears on screen on the next tick. Every time window below is tested against the
    ''' already incremented m_GameTime.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick


        ' A fresh bitmap is allocated on every tick and handed to PicOnScreen1 below. The bitmap
        ' it replaces is disposed after the swap, so this method releases the previous frame's
        ' bitmap each tick rather than reusing it.
        Dim BITMAP1 As New Bitmap(Screen_Width, Screen_Height) ' 型宣言

        ' Stage changes below set m_GameTime to 0 or -400, and the increment happens after this
        ' test, so the value 1 is seen once per stage. After a reset to 0 it is seen on the second
        ' tick; after a -400 reset, on the 402nd tick.
        If m_GameTime = 1 Then
            Call Kabegami_Change()
        End If


        ' The initialisers run twice per stage, at 100 and again at 200, both before the
        ' increment. After a -400 reset the first of them comes on the 501st tick.
        If m_GameTime = 100 Or m_GameTime = 200 Then
            Call InitJiki1_1()
            Call InitData1_1()
            Call InitItem1_1() 'ワープ穴
            Call InitItem1_1_55()
            Call InitRaystar1_1()
            Call InitRaystar1_1_Bakuhatuen1_1_0()
        End If

        ' The counters are zeroed only on entering stage 1, one tick after the second
        ' initialisation. The stage blocks further down copy m_Score into m_HiScore on every tick
        ' in which it is higher. So the previous run's best is already held there when this line
        ' clears m_Score.
        If m_Back_No = 1 And m_GameTime = 201 Then
            m_Score = 0
            m_Gekituisuu = 0 '撃破数
            m_Itemusuu = 0 '出現したケーキの数
            m_CoinItemusuu = 0 '出現した宝の数
            m_Totalsuu = 0 '出現した物の数
        End If

        ' Drawing order is layer order: each call paints over what earlier calls drew on BITMAP1.
        ' The background and backdrop come first, and the text screens, score, title and gauge
        ' come last, on top of everything.
        Call DisplayJikiSelect1_1(BITMAP1)
        Call DisplayBack1_1(BITMAP1)
        Call DisplayBackObject1_1(BITMAP1)

        ' The Teki1_1 layers and the items sit above the background but under the Jiki, Jbk and
        ' shot layers drawn further down.
        Call DisplayTeki1_1(BITMAP1)
        Call DisplayItem1_1(BITMAP1)
        Call DisplayItem1_1_55(BITMAP1)

        Call DisplayJikiBladeCirecle1_1(BITMAP1)
        Call DisplayJikiLBladeCirecle1_1(BITMAP1)

        Call DisplayTeki1_1_Hou_V1_5_Val0_0_0(BITMAP1)
        Call DisplayTeki1_1_Hou_V1_36_Val0_0_0(BITMAP1)
        Call DisplayTeki1_1_Hou_V1_36_Val0_0_1(BITMAP1)

        Call DisplayTeki1_1_V1_5_Val0_0_0(BITMAP1)
        Call DisplayTeki1_1_V1_2_Val0_0_0(BITMAP1)
        Call DisplayTeki1_1_V1_4_ek_Val0_0_0(BITMAP1)

        Call DisplayTeki1_1_V1_8_ek_Val0_0_0(BITMAP1)
        Call DisplayTeki1_1_V1_6_Val0_0_0(BITMAP1)
        Call DisplayTeki1_1_V1_4_cs_Val0_0_0(BITMAP1)
        Call DisplayTeki1_1_V1_6_cs_Val0_0_0(BITMAP1)
        Call DisplayTeki1_1_V1_8_cs_Val0_0_0(BITMAP1)
        Call DisplayTeki1_1_V1_10_cs_Val0_0_0(BITMAP1)
        Call DisplayTeki1_1_V1_10_Val0_0_0(BITMAP1)
        Call DisplayTeki1_1_V1_12_Val0_0_0(BITMAP1)
        Call DisplayTeki1_1_V1_16_Val0_0_0(BITMAP1)
        Call DisplayTeki1_1_V1_20_Val0_0_0(BITMAP1)

        Call DisplayTeki1_1_V_En_Val1_1_0_s1_2(BITMAP1)

        Call DisplayTeki1_1_S_V_36_h1_1(BITMAP1)
        Call DisplayTeki1_1_S_V_36_3_h1_1(BITMAP1)
        Call DisplayTeki1_1_S_V_36_4_h1_1(BITMAP1)
        Call DisplayTeki1_1_S_V_36_5_h1_1(BITMAP1)
        Call DisplayTeki1_1_S_V_36_6_h1_1(BITMAP1)
        Call DisplayTeki1_1_55_36_LW1_1(BITMAP1)
        Call DisplayTeki1_1_55_36_LW3_1_1(BITMAP1)
        Call DisplayTeki1_1_55_36_BW1_1(BITMAP1)
        Call DisplayTeki1_1_55_36_BW2_1_1(BITMAP1)
        Call DisplayTeki1_1_55_36_BW3_1_1(BITMAP1)
        Call DisplayTeki1_1_55_36_BW4_1_1(BITMAP1)
        Call DisplayTeki1_1_55_36_BW5_1_1(BITMAP1)
        Call DisplayTeki1_1_55_36_BW6_1_1(BITMAP1)

        Call DisplayTeki1_1Ray0_0(BITMAP1)
        Call DisplayTeki1_1Ray0_1(BITMAP1)

        Call DisplayTeki1_1Ray0_0_0(BITMAP1)
        Call DisplayTeki1_1Ray0_0_1(BITMAP1)
        Call DisplayTeki1_1Ray0_0_2(BITMAP1)

        ' The Jiki, Jbk and Jbkf layers and their shots are drawn after every Teki layer, so they
        ' cover them wherever both occupy the same pixels.
        Call DisplayJikiShot1_1(BITMAP1)
        Call DisplayJiki1_1(BITMAP1)
        Call DisplayJbk1_1(BITMAP1)
        Call DisplayJbkf1_1_V36_BW1_1(BITMAP1)
        Call DisplayJbkf1_1_V36_BW2_1_1(BITMAP1)
        Call DisplayJbkf1_1_V36_BW3_1_1(BITMAP1)

        Call DisplayJiki1_1Ray1_1(BITMAP1)

        Call DisplayJbk1_1_V36_BW1_1(BITMAP1)
        Call DisplayJbk1_1_V36_BW2_1_1(BITMAP1)
        Call DisplayJbk1_1_V36_BW3_1_1(BITMAP1)
        Call DisplayJbk1_1_V36_BW4_1_1(BITMAP1)
        Call DisplayJbk1_1_V36_BW5_1_1(BITMAP1)

        Call DisplayJbk1_2Shot1_1(BITMAP1)
        Call DisplayJbk1_2Shot1_2(BITMAP1)
        Call DisplayJbk1_3Shot1_1(BITMAP1)
        Call DisplayJbk1_3Shot1_2(BITMAP1)
        Call DisplayJiki1_1LockMark1_1(BITMAP1)
        Call DisplayJiki1_1LockPanel1_1(BITMAP1)
        ' The backdrop filter is painted after all sprites, so it lies over them. It comes before
        ' the game-state text screens, which therefore stay uncovered by it.
        Call DisplayBackFillter1_1(BITMAP1)

        ' Each of these screens is called on every tick. Nothing here checks the game state, so
        ' whether any of them draws is decided inside the calls.
        Call DisplayGameStart1_1(BITMAP1)
        Call DisplayStageNo1_1(BITMAP1)
        Call DisplayWarning1_1(BITMAP1)
        Call DisplayFinalWarning1_1(BITMAP1)
        Call DisplayGameClear1_1(BITMAP1)
        Call DisplayNextStage1_1(BITMAP1)
        Call DisplayGameClearAll1_1(BITMAP1)
        Call DisplayNextEnd1_1(BITMAP1)
        Call DisplayStaffRoll1_1(BITMAP1)
        Call DisplayEndTextImage1_1(BITMAP1)
        Call DisplayCD_R1_1(BITMAP1)
        Call DisplayTheEnd1_1(BITMAP1)
        Call DisplayScoreRanking1_1(BITMAP1)
        Call DisplayKirokuHyou1_1(BITMAP1)
        Call DisplayCompleteGameOverAll1_1(BITMAP1)
        Call DisplayGameOver1_1(BITMAP1)

        Call DisplayScore(BITMAP1)
        Call DisplayStartText1_1(BITMAP1)
        Call DisplayTitle(BITMAP1)
        Call DisplayEndCg1_1(BITMAP1)
        Call DisplayGage1_1(BITMAP1)

        ' The old image is captured before the swap so it can be disposed once PicOnScreen1 no
        ' longer refers to it. Disposing it first would leave the control holding a disposed
        ' bitmap when it repaints.
        Dim oldImage As Image = PicOnScreen1.Image
        PicOnScreen1.Image = BITMAP1
        ' RotateFlip turns the bitmap that was just assigned, in place. A 90 degree turn swaps its
        ' width and height, so the box shows a Screen_Height-wide, Screen_Width-high frame.
        If Screen_Layout_No = 2 Then
            PicOnScreen1.Image.RotateFlip(System.Drawing.RotateFlipType.Rotate90FlipNone)
        End If

        ' Layout 5 puts the same bitmap object, not a copy, into the second box too, so both boxes
        ' show identical pixels. Layout 2 is not 5, so a rotated frame is never placed in this
        ' box. PicOnScreen2 is reassigned before the dispose below.
        If Screen_Layout_No = 5 Then
            PicOnScreen2.Image = BITMAP1
            PicOnScreen2.Visible = True
            PicOnScreen2.Enabled = True
        Else
            PicOnScreen2.Visible = False
            PicOnScreen2.Enabled = False
        End If
        If oldImage IsNot Nothing Then
            oldImage.Dispose()
        End If

        ' From here on, every time test sees the next frame's value. A tick that drew with
        ' m_GameTime = 200 runs the updates below with 201, the first value the 201 to 520 windows
        ' accept.
        m_GameTime += 1

        Call MoveBack0_0_0()

        Call MoveJbk1_1()
        Call MoveJbkf1_1()
        Call MoveJiki1_1()
        Call MoveJiki1_1Shot1_1_3Wt1_1()
        Call MoveJiki1_1_Stb1_1_Shot1_1_3Wt1_1()
        Call MoveJiki1_1_Ray1_1()
        Call MoveJiki1_1_Stb1_1_RayShot1_1()

        Call PutJiki1_1_Lock1_1()

        Call Put_Ptn_Teki_No_01_01()
        Call MoveJiki1_1_Bakuhatuen1_1_0()

        Call AutoPlay_Jiki1_1()

        ' Every Jbk BW Set and Move call for stages 1, 3, 5, 7, 9 and 10 sits inside this test.
        ' With any other m_Jiki_No those patterns are neither started nor moved.
        If m_Jiki_No = 1 Then
            ' m_Game_Level >= 0 accepts every non-negative level, so only a negative level
            ' excludes these blocks. The Teki blocks further down need level 1, 2 or 3.
            If m_Game_Level >= 0 Then
                ' And binds tighter than Or, so this reads (201 to 520 Or 2801 to 3800) And a Py
                ' between -30 and Screen_Height + 30. For example, m_GameTime 3000 with
                ' ch_Jbk1_1_Py 100 passes, while m_GameTime 1000 fails whatever the position.
                If (m_GameTime >= 201 And m_GameTime <= 520 Or m_GameTime >= 2801 And m_GameTime <= 3800) And (ch_Jbk1_1_Py >= -30 And ch_Jbk1_1_Py <= (Screen_Height + 30)) Then
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then
                        Call SetJbk1_1_BW_Val0_0_0()
                        Call SetJbk1_1_BW_Val0_0_1()
                    End If
                End If
            End If


            ' The movers run on every tick of these stages, outside the time window. So patterns
            ' already set keep moving after setting stops.
            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then
                Call MoveJbk1_1_BW_Val0_0_0()
                Call MoveJbk1_1_BW_Val0_0_1()
            End If

            ' Stage 3 also gets this BW2 pair, but only in the first window, 201 to 520. Stages 5,
            ' 7 and 9 get BW3, BW4 and BW5 below in the same way, while stages 1 and 10 get only
            ' the first pair.
            If m_Game_Level >= 0 Then
                If m_GameTime >= 201 And m_GameTime <= 520 And (ch_Jbk1_1_Py >= -30 And ch_Jbk1_1_Py <= (Screen_Height + 30)) Then
                    If m_Back_No = 3 Then
                        Call SetJbk1_1_BW2_Val0_0_0()
                        Call SetJbk1_1_BW2_Val0_0_1()
                    End If
                End If
            End If

            If m_Back_No = 3 Then
                Call MoveJbk1_1_BW2_Val0_0_0()
                Call MoveJbk1_1_BW2_Val0_0_1()
            End If

            If m_Game_Level >= 0 Then
                If m_GameTime >= 201 And m_GameTime <= 520 And (ch_Jbk1_1_Py >= -30 And ch_Jbk1_1_Py <= (Screen_Height + 30)) Then
                    If m_Back_No = 5 Then
                        Call SetJbk1_1_BW3_Val0_0_0()
                        Call SetJbk1_1_BW3_Val0_0_1()
                    End If
                End If
            End If
            If m_Back_No = 5 Then
                Call MoveJbk1_1_BW3_Val0_0_0()
                Call MoveJbk1_1_BW3_Val0_0_1()
            End If

            If m_Game_Level >= 0 Then
                If m_GameTime >= 201 And m_GameTime <= 520 And (ch_Jbk1_1_Py >= -30 And ch_Jbk1_1_Py <= (Screen_Height + 30)) Then
                    If m_Back_No = 7 Then
                        Call SetJbk1_1_BW4_Val0_0_0()
                        Call SetJbk1_1_BW4_Val0_0_1()
                    End If
                End If
            End If
            If m_Back_No = 7 Then
                Call MoveJbk1_1_BW4_Val0_0_0()
                Call MoveJbk1_1_BW4_Val0_0_1()
            End If

            If m_Game_Level >= 0 Then
                If m_GameTime >= 201 And m_GameTime <= 520 And (ch_Jbk1_1_Py >= -30 And ch_Jbk1_1_Py <= (Screen_Height + 30)) Then
                    If m_Back_No = 9 Then
                        Call SetJbk1_1_BW5_Val0_0_0()
                        Call SetJbk1_1_BW5_Val0_0_1()
                    End If
                End If
            End If
            If m_Back_No = 9 Then
                Call MoveJbk1_1_BW5_Val0_0_0()
                Call MoveJbk1_1_BW5_Val0_0_1()
            End If

        End If 'If m_Jiki_No = 1 Then
        ' These eight movers for the Jbk1_2 and Jbk1_3 shots run on every tick, whatever the
        ' stage, level or m_Jiki_No.
        Call MoveJbk1_2Shot1_1_3Wt1_1()
        Call MoveJbk1_2_Stb1_1_Shot1_1_3Wt1_1()
        Call MoveJbk1_2Shot1_1_3Wt1_2()
        Call MoveJbk1_2_Stb1_1_Shot1_1_3Wt1_2()
        Call MoveJbk1_3Shot1_1_3Wt1_1()
        Call MoveJbk1_3_Stb1_1_Shot1_1_3Wt1_1()
        Call MoveJbk1_3Shot1_1_3Wt1_2()
        Call MoveJbk1_3_Stb1_1_Shot1_1_3Wt1_2()

        ' The even stages plus stage 10, which also has the Jbk pair above, pick one of three Jbkf
        ' pairs by m_Jiki_No: BW for 1, BW2 for 2 and BW3 for 3. The window is 1401 to 4000. The
        ' bottom margin is Screen_Height + 60, wider than the +30 used for Jbk.
        If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
            If m_Game_Level >= 0 Then
                If m_Jiki_No = 1 Then
                    If m_GameTime >= 1401 And m_GameTime <= 4000 And (ch_Jbkf1_1_Py >= -30 And ch_Jbkf1_1_Py <= (Screen_Height + 60)) Then
                        Call SetJbkf1_1_BW_Val0_0_0()
                        Call SetJbkf1_1_BW_Val0_0_1()
                    End If
                End If
            End If

            ' Unlike the Set calls, the movers for all three Jbkf pairs run on these stages
            ' whatever m_Jiki_No is.
            Call MoveJbkf1_1_BW_Val0_0_0()
            Call MoveJbkf1_1_BW_Val0_0_1()
        End If
        If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
            If m_Game_Level >= 0 Then
                If m_Jiki_No = 2 Then
                    If m_GameTime >= 1401 And m_GameTime <= 4000 And (ch_Jbkf1_1_Py >= -30 And ch_Jbkf1_1_Py <= (Screen_Height + 60)) Then
                        Call SetJbkf1_1_BW2_Val0_0_0()
                        Call SetJbkf1_1_BW2_Val0_0_1()
                    End If
                End If
            End If
            Call MoveJbkf1_1_BW2_Val0_0_0()
            Call MoveJbkf1_1_BW2_Val0_0_1()
        End If

        If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
            If m_Game_Level >= 0 Then
                If m_Jiki_No = 3 Then
                    If m_GameTime >= 1401 And m_GameTime <= 4000 And (ch_Jbkf1_1_Py >= -30 And ch_Jbkf1_1_Py <= (Screen_Height + 60)) Then
                        Call SetJbkf1_1_BW3_Val0_0_0()
                        Call SetJbkf1_1_BW3_Val0_0_1()
                    End If
                End If
            End If
            Call MoveJbkf1_1_BW3_Val0_0_0()
            Call MoveJbkf1_1_BW3_Val0_0_1()
        End If

        ' For m_Version 0, progression alternates stages 0 and 1. Stage 0 ends when m_GameTime
        ' reaches 750 (375 * 2): the time goes back to 0 and m_Back_No to 1. Because the stage 1
        ' test follows in the same tick, it then runs with m_GameTime 0 and only updates
        ' m_HiScore.
        If m_Version = 0 Then
            If m_Back_No = 0 Then 'カーメィカ
                If m_Score > m_HiScore Then
                    m_HiScore = m_Score
                End If
                ' Using >= still ends the stage if the limit was passed without being hit exactly.
                If m_GameTime >= 375 * 2 Then
                    m_GameTime = 0
                    m_Back_No += 1
                End If
            End If
            If m_Back_No = 1 Then 'インフェを倒す 
                If m_Score > m_HiScore Then
                    m_HiScore = m_Score
                End If
                ' Stage 1 lasts 4400 ticks (1100 * 4). Resetting to -400 rather than 0 adds 400
                ' ticks to stage 0 during which every positive time window below is closed. So
                ' stage 0's 750 limit is reached 1150 ticks after this reset.
                If m_GameTime >= 1100 * 4 Then       'DARX
                    m_GameTime = -400
                    m_Back_No = 0
                End If

            End If
        End If
        ' With m_Version 1, stage 0 runs for 750 ticks, stages 1 to 9 for 4400 each, stage 10 for
        ' 8740 (2185 * 4) and stage 11 for 2600 (650 * 4). Then play returns to stage 0 with
        ' m_GameTime -400. No other m_Version value advances m_Back_No in this method.
        If m_Version = 1 Then
            If m_Back_No = 0 Then 'カーメィカ
                If m_Score > m_HiScore Then
                    m_HiScore = m_Score
                End If
                If m_GameTime >= 375 * 2 Then
                    m_GameTime = 0
                    m_Back_No += 1
                End If
            End If
            ' Example: at m_GameTime 4400, stage 4 becomes stage 5 with time 0. When stage 9
            ' becomes 10, the stage 10 block below runs in the same tick with time 0 and only
            ' updates m_HiScore.
            If m_Back_No >= 1 And m_Back_No <= 9 Then 'エッガ
                If m_Score > m_HiScore Then
                    m_HiScore = m_Score
                End If
                If m_GameTime >= 1100 * 4 Then       'DARX
                    m_GameTime = 0
                    m_Back_No += 1
                End If
            End If
            If m_Back_No = 10 Then 'オニキーチK
                If m_Score > m_HiScore Then
                    m_HiScore = m_Score
                End If
                If m_GameTime >= 2185 * 4 Then
                    m_GameTime = 0
                    m_Back_No += 1
                End If
            End If
            ' Stage 11 is matched only by the Set blocks below that test m_Back_No >= 1 or test no
            ' stage at all.
            If m_Back_No = 11 Then 'インフェを倒す
                If m_Score > m_HiScore Then
                    m_HiScore = m_Score
                End If
                If m_GameTime >= 650 * 4 Then 'GL
                    m_GameTime = -400
                    m_Back_No = 0
                End If

            End If
        End If

        ' MoveTeki1_1 is called once per slot for a fixed list: 0 to 19, 28 to 30, 52, 55, 126 to
        ' 130, 136 to 140, 146 to 150, 156 to 160 and 170 to 213. This method moves no other slots
        ' this way.
        Call MoveTeki1_1(0)
        Call MoveTeki1_1(1)
        Call MoveTeki1_1(2)
        Call MoveTeki1_1(3)
        Call MoveTeki1_1(4)
        Call MoveTeki1_1(5)
        Call MoveTeki1_1(6)
        Call MoveTeki1_1(7)
        Call MoveTeki1_1(8)
        Call MoveTeki1_1(9)
        Call MoveTeki1_1(10)
        Call MoveTeki1_1(11)
        Call MoveTeki1_1(12)
        Call MoveTeki1_1(13)
        Call MoveTeki1_1(14)
        Call MoveTeki1_1(15)
        Call MoveTeki1_1(16)
        Call MoveTeki1_1(17)
        Call MoveTeki1_1(18)
        Call MoveTeki1_1(19)
        Call MoveTeki1_1(28)
        Call MoveTeki1_1(29)
        Call MoveTeki1_1(30)
        Call MoveTeki1_1(52)
        Call MoveTeki1_1(55)
        Call MoveTeki1_1(126)
        Call MoveTeki1_1(127)
        Call MoveTeki1_1(128)
        Call MoveTeki1_1(129)
        Call MoveTeki1_1(130)
        Call MoveTeki1_1(136)
        Call MoveTeki1_1(137)
        Call MoveTeki1_1(138)
        Call MoveTeki1_1(139)
        Call MoveTeki1_1(140)
        Call MoveTeki1_1(146)
        Call MoveTeki1_1(147)
        Call MoveTeki1_1(148)
        Call MoveTeki1_1(149)
        Call MoveTeki1_1(150)
        Call MoveTeki1_1(156)
        Call MoveTeki1_1(157)
        Call MoveTeki1_1(158)
        Call MoveTeki1_1(159)
        Call MoveTeki1_1(160)
        Call MoveTeki1_1(170)
        Call MoveTeki1_1(171)
        Call MoveTeki1_1(172)
        Call MoveTeki1_1(173)
        Call MoveTeki1_1(174)
        Call MoveTeki1_1(175)
        Call MoveTeki1_1(176)
        Call MoveTeki1_1(177)
        Call MoveTeki1_1(178)
        Call MoveTeki1_1(179)
        Call MoveTeki1_1(180)
        Call MoveTeki1_1(181)
        Call MoveTeki1_1(182)
        Call MoveTeki1_1(183)
        Call MoveTeki1_1(184)
        Call MoveTeki1_1(185)
        Call MoveTeki1_1(186)
        Call MoveTeki1_1(187)
        Call MoveTeki1_1(188)
        Call MoveTeki1_1(189)
        Call MoveTeki1_1(190)
        Call MoveTeki1_1(191)
        Call MoveTeki1_1(192)
        Call MoveTeki1_1(193)
        Call MoveTeki1_1(194)
        Call MoveTeki1_1(195)
        Call MoveTeki1_1(196)
        Call MoveTeki1_1(197)
        Call MoveTeki1_1(198)
        Call MoveTeki1_1(199)
        Call MoveTeki1_1(200)
        Call MoveTeki1_1(201)
        Call MoveTeki1_1(202)
        Call MoveTeki1_1(203)
        Call MoveTeki1_1(204)
        Call MoveTeki1_1(205)
        Call MoveTeki1_1(206)
        Call MoveTeki1_1(207)
        Call MoveTeki1_1(208)
        Call MoveTeki1_1(209)
        Call MoveTeki1_1(210)
        Call MoveTeki1_1(211)
        Call MoveTeki1_1(212)
        Call MoveTeki1_1(213)

        Call MoveTeki1_1_Ray0_0()
        Call MoveTeki1_1_Ray0_1()
        Call MoveTeki1_1_Ray0_0_0()
        Call MoveTeki1_1_Ray0_0_1()
        Call MoveTeki1_1_Ray0_0_2()
        Call MoveTeki1_1_Bakuhatuen1_1_0()
        ' The slot explosion mover depends on the stage: _0 for stages 1 to 3, _1 for stages 4 to
        ' 10, and neither for stages 0 and 11.
        If m_Back_No >= 1 And m_Back_No <= 3 Then
            Call MoveTeki1_1_55_Bakuhatuen1_1_0()
        End If
        If m_Back_No >= 4 And m_Back_No <= 10 Then
            Call MoveTeki1_1_55_Bakuhatuen1_1_1()

        End If

        ' From here the Teki patterns follow one shape. A level test comes first, then a loop over
        ' slot indices that calls Set for each slot passing the time and height tests. The
        ' matching Move call sits outside the tests, so a started pattern keeps moving after its
        ' window closes or the stage changes.
        If m_Game_Level >= 1 Then
            Dim i As Integer
            ' Only enemies in the middle band, at least 100 from the top and at most Screen_Height - 100,
            ' start this pattern. The loop bound is inclusive.
            For i = 0 To ch_Teki1_1_MAX
                If m_GameTime >= 200 And m_GameTime <= 3800 And (ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= (Screen_Height - 100)) Then
                    Call SetTeki1_1_V_En_Val1_1_0(i)
                End If
            Next i
        End If


        Call MoveTeki1_1_V_En_Val1_1_0()

        ' The second En pattern uses the same tests as the first. Its Set runs only after the
        ' first pattern's Move in the same tick.
        If m_Game_Level >= 1 Then
            Dim i As Integer
            For i = 0 To ch_Teki1_1_MAX
                If m_GameTime >= 200 And m_GameTime <= 3800 And (ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= (Screen_Height - 100)) Then
                    Call SetTeki1_1_V_En_Val1_1_1(i)

                End If
            Next i
        End If

        Call MoveTeki1_1_V_En_Val1_1_1()

        ' Stage-specific patterns over slots 0 to 125 are V1_2 on stages 2 and 4, V1_4_ek on 6 and
        ' 8, V1_8_ek on 9 and 10, V1_4_cs on 1, V1_6_cs on 3, V1_8_cs on 5 and V1_10_cs on 7.
        ' Their band starts at -30, so a slot at Py = -10 qualifies here but not for the En
        ' patterns above, which start at 100.
        If m_Back_No = 2 Or m_Back_No = 4 Then
            If m_Game_Level >= 1 Then
                Dim i As Integer
                For i = 0 To 125
                    If m_GameTime >= 200 And m_GameTime <= 3800 And (ch_Teki1_1_Py(i) >= -30 And ch_Teki1_1_Py(i) <= (Screen_Height - 100)) Then
                        Call SetTeki1_1_V1_2_Val0_0_0(i)
                    End If
                Next i
            End If
        End If

        Call MoveTeki1_1_V1_2_Val0_0_0()

        If m_Back_No = 6 Or m_Back_No = 8 Then
            If m_Game_Level >= 1 Then
                Dim i As Integer
                For i = 0 To 125
                    If m_GameTime >= 200 And m_GameTime <= 3800 And (ch_Teki1_1_Py(i) >= -30 And ch_Teki1_1_Py(i) <= (Screen_Height - 100)) Then
                        Call SetTeki1_1_V1_4_ek_Val0_0_0(i)
                    End If
                Next i
            End If
        End If
        Call MoveTeki1_1_V1_4_ek_Val0_0_0()

        If m_Back_No = 9 Or m_Back_No = 10 Then
            If m_Game_Level >= 1 Then
                Dim i As Integer
                For i = 0 To 125
                    If m_GameTime >= 200 And m_GameTime <= 3800 And (ch_Teki1_1_Py(i) >= -30 And ch_Teki1_1_Py(i) <= (Screen_Height - 100)) Then
                        Call SetTeki1_1_V1_8_ek_Val0_0_0(i)

                    End If
                Next i
            End If
        End If
        Call MoveTeki1_1_V1_8_ek_Val0_0_0()

        If m_Back_No = 1 Then
            If m_Game_Level >= 1 Then
                Dim i As Integer
                For i = 0 To 125
                    If m_GameTime >= 200 And m_GameTime <= 3800 And (ch_Teki1_1_Py(i) >= -30 And ch_Teki1_1_Py(i) <= (Screen_Height - 100)) Then
                        Call SetTeki1_1_V1_4_cs_Val0_0_0(i)

                    End If
                Next i
            End If
        End If
        Call MoveTeki1_1_V1_4_cs_Val0_0_0()

        If m_Back_No = 3 Then
            If m_Game_Level >= 1 Then
                Dim i As Integer
                For i = 0 To 125
                    If m_GameTime >= 200 And m_GameTime <= 3800 And (ch_Teki1_1_Py(i) >= -30 And ch_Teki1_1_Py(i) <= (Screen_Height - 100)) Then
                        Call SetTeki1_1_V1_6_cs_Val0_0_0(i)
                    End If
                Next i
            End If
        End If
        Call MoveTeki1_1_V1_6_cs_Val0_0_0()

        If m_Back_No = 5 Then
            If m_Game_Level >= 1 Then
                Dim i As Integer
                For i = 0 To 125
                    If m_GameTime >= 200 And m_GameTime <= 3800 And (ch_Teki1_1_Py(i) >= -30 And ch_Teki1_1_Py(i) <= (Screen_Height - 100)) Then
                        Call SetTeki1_1_V1_8_cs_Val0_0_0(i)
                    End If
                Next i
            End If
        End If
        Call MoveTeki1_1_V1_8_cs_Val0_0_0()

        If m_Back_No = 7 Then
            If m_Game_Level >= 1 Then
                Dim i As Integer
                For i = 0 To 125
                    If m_GameTime >= 200 And m_GameTime <= 3800 And (ch_Teki1_1_Py(i) >= -30 And ch_Teki1_1_Py(i) <= (Screen_Height - 100)) Then
                        Call SetTeki1_1_V1_10_cs_Val0_0_0(i)
                    End If
                Next i
            End If
        End If

        Call MoveTeki1_1_V1_10_cs_Val0_0_0()

        ' This covers slots 190 to 213 only, on every stage from 1 up, including 11, within the
        ' 100 to Screen_Height - 100 band.
        If m_Back_No >= 1 Then
            If m_Game_Level >= 1 Then
                Dim i As Integer
                For i = 190 To 213
                    If m_GameTime >= 200 And m_GameTime <= 3800 And (ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= (Screen_Height - 100)) Then
                        Call SetTeki1_1_Hou_V1_5_Val0_0_0(i)
                    End If
                Next i
            End If
        End If
        Call MoveTeki1_1_Hou_V1_5_Val0_0_0()

        '実際は５ではないが、７と９とは二回放射なので不適用
        If m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7 Then
            ' The 20 slots 170 to 189 are split into blocks of five. Slots 170 to 174 and 180 to
            ' 184 take the _0 pattern here, and 175 to 179 and 185 to 189 take the _1 pattern
            ' below. Their band keeps 40 from both the top and the bottom.
            If m_Game_Level >= 1 Then
                Dim i As Integer
                For i = 170 To 174
                    If m_GameTime >= 200 And m_GameTime <= 3800 And (ch_Teki1_1_Py(i) >= 40 And ch_Teki1_1_Py(i) <= (Screen_Height - 40)) Then
                        Call SetTeki1_1_Hou_V1_36_Val0_0_0(i)
                    End If
                Next i
                For i = 180 To 184
                    If m_GameTime >= 200 And m_GameTime <= 3800 And (ch_Teki1_1_Py(i) >= 40 And ch_Teki1_1_Py(i) <= (Screen_Height - 40)) Then
                        Call SetTeki1_1_Hou_V1_36_Val0_0_0(i)
                    End If
                Next i
            End If
        End If
        Call MoveTeki1_1_Hou_V1_36_Val0_0_0()
        '実際は５ではないが、７と９とは二回放射なので不適用
        If m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7 Then
            If m_Game_Level >= 1 Then
                Dim i As Integer
                For i = 175 To 179
                    If m_GameTime >= 200 And m_GameTime <= 3800 And (ch_Teki1_1_Py(i) >= 40 And ch_Teki1_1_Py(i) <= (Screen_Height - 40)) Then
                        Call SetTeki1_1_Hou_V1_36_Val0_0_1(i)
                    End If
                Next i
                For i = 185 To 189
                    If m_GameTime >= 200 And m_GameTime <= 3800 And (ch_Teki1_1_Py(i) >= 40 And ch_Teki1_1_Py(i) <= (Screen_Height - 40)) Then
                        Call SetTeki1_1_Hou_V1_36_Val0_0_1(i)
                    End If
                Next i
            End If
        End If
        Call MoveTeki1_1_Hou_V1_36_Val0_0_1()

        ' This covers slots 0 to 14 on stages from 1 up, with a band from -20 to Screen_Height -
        ' 100.
        If m_Back_No >= 1 Then
            If m_Game_Level >= 1 Then
                Dim i As Integer
                For i = 0 To 14
                    If m_GameTime >= 200 And m_GameTime <= 3800 And (ch_Teki1_1_Py(i) >= -20 And ch_Teki1_1_Py(i) <= (Screen_Height - 100)) Then
                        Call SetTeki1_1_V1_5_Val0_0_0(i)
                    End If
                Next i
            End If
        End If
        Call MoveTeki1_1_V1_5_Val0_0_0()

        '22になる前
        If m_Back_No = 1 Then
            ' V1_6 is set from two blocks: stage 1 here with a band from -20, and stages 2 and 4
            ' below with a band from 100. The stage 2 and 4 block runs after
            ' MoveTeki1_1_V1_6_Val0_0_0, so a pattern it sets is first moved on the next tick.
            If m_Game_Level >= 1 Then
                Dim i As Integer
                For i = 0 To 125
                    If m_GameTime >= 200 And m_GameTime <= 3800 And (ch_Teki1_1_Py(i) >= -20 And ch_Teki1_1_Py(i) <= (Screen_Height - 100)) Then
                        Call SetTeki1_1_V1_6_Val0_0_0(i)
                    End If
                Next i
            End If
        End If

        Call MoveTeki1_1_V1_6_Val0_0_0()

        '22になる前に24最初の出現場所
        If m_Back_No = 2 Or m_Back_No = 4 Then
            If m_Game_Level >= 1 Then
                Dim i As Integer
                For i = 0 To 125
                    If m_GameTime >= 200 And m_GameTime <= 3800 And (ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= (Screen_Height - 100)) Then
                        Call SetTeki1_1_V1_6_Val0_0_0(i)
                    End If
                Next i
            End If
        End If

        '22になる前に31になる前
        If m_Back_No = 6 Or m_Back_No = 8 Then
            ' Stages 6 and 8 start V1_10 here. Unlike V1_6 above, its mover follows this block.
            If m_Game_Level >= 1 Then
                Dim i As Integer
                For i = 0 To 125
                    If m_GameTime >= 200 And m_GameTime <= 3800 And (ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= (Screen_Height - 100)) Then
                        Call SetTeki1_1_V1_10_Val0_0_0(i)
                    End If
                Next i
            End If
        End If

        Call MoveTeki1_1_V1_10_Val0_0_0()


        '出現?スーパー目がある時のバグ対策
        If m_Back_No = 1 Or m_Back_No = 3 Then
            ' These use the 100 to Screen_Height - 100 band for three stage pairs: V1_12 on 1 and
            ' 3, V1_16 on 5 and 7, and V1_20 on 9 and 10.
            If m_Game_Level >= 1 Then
                Dim i As Integer
                For i = 0 To 125
                    If m_GameTime >= 200 And m_GameTime <= 3800 And (ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= (Screen_Height - 100)) Then
                        Call SetTeki1_1_V1_12_Val0_0_0(i)
                    End If
                Next i
            End If
        End If

        Call MoveTeki1_1_V1_12_Val0_0_0()
        If m_Back_No = 5 Or m_Back_No = 7 Then
            If m_Game_Level >= 1 Then
                Dim i As Integer
                For i = 0 To 125
                    If m_GameTime >= 200 And m_GameTime <= 3800 And (ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= (Screen_Height - 100)) Then
                        Call SetTeki1_1_V1_16_Val0_0_0(i)
                    End If
                Next i
            End If
        End If

        Call MoveTeki1_1_V1_16_Val0_0_0()
        If m_Back_No = 9 Or m_Back_No = 10 Then
            If m_Game_Level >= 1 Then
                Dim i As Integer
                For i = 0 To 125
                    If m_GameTime >= 200 And m_GameTime <= 3800 And (ch_Teki1_1_Py(i) >= 100 And ch_Teki1_1_Py(i) <= (Screen_Height - 100)) Then
                        Call SetTeki1_1_V1_20_Val0_0_0(i)
                    End If
                Next i
            End If
        End If

        Call MoveTeki1_1_V1_20_Val0_0_0()
        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
            ' This needs level 2 or higher and covers odd stages 1 to 9. Stage 10 appears in the
            ' even-stage lists below instead.
            If m_Game_Level >= 2 Then
                Dim i As Integer
                For i = 0 To 160
                    ' Two windows with a gap: 400 to 2600 and 3030 to 3800, giving a pause between
                    ' 2601 and 3029. The loop bound is 160, not ch_Teki1_1_MAX.
                    If ((m_GameTime >= 400 And m_GameTime <= 2600) Or (m_GameTime >= 3030 And m_GameTime <= 3800)) And (ch_Teki1_1_Py(i) >= 50 And ch_Teki1_1_Py(i) <= (Screen_Height - 100)) Then
                        Call SetTeki1_1_V36_Val0_0_0(i)
                    End If
                Next i
            End If
        End If


        ' Both the _0 and _1 movers run on every tick. Within this method only the _0 pattern is
        ' set, for V36 and for V36_3 to V36_6 alike.
        Call MoveTeki1_1_V36_Val0_0_0()

        Call MoveTeki1_1_V36_Val0_0_1()

        If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
            ' V36_3 uses only the late window, 3030 to 3800, over slots 0 to 125 on the even
            ' stages and 10.
            If m_Game_Level >= 2 Then
                Dim i As Integer
                For i = 0 To 125
                    If ((m_GameTime >= 3030 And m_GameTime <= 3800)) And (ch_Teki1_1_Py(i) >= 50 And ch_Teki1_1_Py(i) <= (Screen_Height - 100)) Then
                        Call SetTeki1_1_V36_3_Val0_0_0(i)
                    End If
                Next i
            End If
        End If

        Call MoveTeki1_1_V36_3_Val0_0_0()

        Call MoveTeki1_1_V36_3_Val0_0_1()

        If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
            ' V36_4 uses one continuous window, 400 to 3800, over slots 0 to 160 like V36. Stage
            ' 8, for example, sets V36_3, V36_4, V36_5 and V36_6.
            If m_Game_Level >= 2 Then
                Dim i As Integer
                For i = 0 To 160
                    If ((m_GameTime >= 400 And m_GameTime <= 3800)) And (ch_Teki1_1_Py(i) >= 50 And ch_Teki1_1_Py(i) <= (Screen_Height - 100)) Then
                        Call SetTeki1_1_V36_4_Val0_0_0(i)
                    End If
                Next i
            End If
        End If

        Call MoveTeki1_1_V36_4_Val0_0_0()

        Call MoveTeki1_1_V36_4_Val0_0_1()

        If m_Back_No = 6 Or m_Back_No = 8 Then
            If m_Game_Level >= 2 Then
                Dim i As Integer
                For i = 0 To 125
                    If ((m_GameTime >= 3030 And m_GameTime <= 3800)) And (ch_Teki1_1_Py(i) >= 50 And ch_Teki1_1_Py(i) <= (Screen_Height - 100)) Then
                        Call SetTeki1_1_V36_5_Val0_0_0(i)
                    End If
                Next i
            End If
        End If

        Call MoveTeki1_1_V36_5_Val0_0_0()

        Call MoveTeki1_1_V36_5_Val0_0_1()

        If m_Back_No = 8 Or m_Back_No = 10 Then
            If m_Game_Level >= 2 Then
                Dim i As Integer
                For i = 0 To 125
                    If (m_GameTime >= 3030 And m_GameTime <= 3800) And (ch_Teki1_1_Py(i) >= 50 And ch_Teki1_1_Py(i) <= (Screen_Height - 100)) Then
                        Call SetTeki1_1_V36_6_Val0_0_0(i)
                    End If
                Next i
            End If
        End If

        Call MoveTeki1_1_V36_6_Val0_0_0()

        Call MoveTeki1_1_V36_6_Val0_0_1()

        ' The slot 55 patterns take no slot index. By stage: LW on 1, LW3 on 2 and 3, and from
        ' level 3 BW on 1 and 3, BW2 on 5, BW3 on 4 and 5, BW4 on 6, BW5 on 7 to 9 and BW6 on 10.
        ' Stages 1, 3 and 5 can therefore start two of them in one tick.
        If m_Game_Level >= 1 Then

            ' These patterns depend only on the position of slot 55, between 0 and Screen_Height - 30. The
            ' level 3 blocks below accept slot 55 from -30.
            If m_GameTime >= 3030 And m_GameTime <= 3800 And (ch_Teki1_1_Py(55) >= 0 And ch_Teki1_1_Py(55) <= (Screen_Height - 30)) Then

                If m_Back_No = 1 Then 'DEV 2枚増やしたため

                    Call SetTeki1_1_55_V36_LW_Val0_0_0()

                    Call SetTeki1_1_55_V36_LW_Val0_0_1()

                End If
            End If
        End If

        Call MoveTeki1_1_55_V36_LW_Val0_0_0()
        Call MoveTeki1_1_55_V36_LW_Val0_0_1()

        If m_Game_Level >= 1 Then

            If m_GameTime >= 3030 And m_GameTime <= 3800 And (ch_Teki1_1_Py(55) >= 0 And ch_Teki1_1_Py(55) <= (Screen_Height - 30)) Then

                If m_Back_No = 2 Or m_Back_No = 3 Then 'DEV 2枚増やしたため

                    Call SetTeki1_1_55_V36_LW3_Val0_0_0()
                    Call SetTeki1_1_55_V36_LW3_Val0_0_1()

                End If
            End If
        End If

        Call MoveTeki1_1_55_V36_LW3_Val0_0_0()
        Call MoveTeki1_1_55_V36_LW3_Val0_0_1()

        ' From level 3 the top of slot 55's band widens to -30. At Py = -10, BW can start but LW
        ' cannot.
        If m_Game_Level >= 3 Then

            If m_GameTime >= 3030 And m_GameTime <= 3800 And (ch_Teki1_1_Py(55) >= -30 And ch_Teki1_1_Py(55) <= (Screen_Height - 30)) Then

                If m_Back_No = 1 Or m_Back_No = 3 Then

                    Call SetTeki1_1_55_V36_BW_Val0_0_0()

                    Call SetTeki1_1_55_V36_BW_Val0_0_1()

                End If
            End If
        End If

        Call MoveTeki1_1_55_V36_BW_Val0_0_0()
        Call MoveTeki1_1_55_V36_BW_Val0_0_1()


        If m_Game_Level >= 3 Then

            If m_GameTime >= 3030 And m_GameTime <= 3800 And (ch_Teki1_1_Py(55) >= -30 And ch_Teki1_1_Py(55) <= (Screen_Height - 30)) Then

                If m_Back_No = 5 Then

                    Call SetTeki1_1_55_V36_BW2_Val0_0_0()

                    Call SetTeki1_1_55_V36_BW2_Val0_0_1()


                End If
            End If
        End If

        Call MoveTeki1_1_55_V36_BW2_Val0_0_0()
        Call MoveTeki1_1_55_V36_BW2_Val0_0_1()

        If m_Game_Level >= 3 Then

            If m_GameTime >= 3030 And m_GameTime <= 3800 And (ch_Teki1_1_Py(55) >= -30 And ch_Teki1_1_Py(55) <= (Screen_Height - 30)) Then

                If m_Back_No = 4 Or m_Back_No = 5 Then


                    Call SetTeki1_1_55_V36_BW3_Val0_0_0()
                    Call SetTeki1_1_55_V36_BW3_Val0_0_1()
                End If
            End If
        End If

        Call MoveTeki1_1_55_V36_BW3_Val0_0_0()
        Call MoveTeki1_1_55_V36_BW3_Val0_0_1()

        If m_Game_Level >= 3 Then

            If m_GameTime >= 3030 And m_GameTime <= 3800 And (ch_Teki1_1_Py(55) >= -30 And ch_Teki1_1_Py(55) <= (Screen_Height - 30)) Then

                If m_Back_No = 6 Then

                    Call SetTeki1_1_55_V36_BW4_Val0_0_0()
                    Call SetTeki1_1_55_V36_BW4_Val0_0_1()
                End If
            End If
        End If

        Call MoveTeki1_1_55_V36_BW4_Val0_0_0()
        Call MoveTeki1_1_55_V36_BW4_Val0_0_1()

        If m_Game_Level >= 3 Then

            If m_GameTime >= 3030 And m_GameTime <= 3800 And (ch_Teki1_1_Py(55) >= -30 And ch_Teki1_1_Py(55) <= (Screen_Height - 30)) Then

                If m_Back_No = 7 Or m_Back_No = 8 Or m_Back_No = 9 Then

                    Call SetTeki1_1_55_V36_BW5_Val0_0_0()
                    Call SetTeki1_1_55_V36_BW5_Val0_0_1()

                End If
            End If
        End If

        Call MoveTeki1_1_55_V36_BW5_Val0_0_0()
        Call MoveTeki1_1_55_V36_BW5_Val0_0_1()

        If m_Game_Level >= 3 Then

            If m_GameTime >= 3030 And m_GameTime <= 3800 And (ch_Teki1_1_Py(55) >= -30 And ch_Teki1_1_Py(55) <= (Screen_Height - 30)) Then

                If m_Back_No = 10 Then

                    Call SetTeki1_1_55_V36_BW6_Val0_0_0()
                    Call SetTeki1_1_55_V36_BW6_Val0_0_1()

                End If
            End If
        End If
        Call MoveTeki1_1_55_V36_BW6_Val0_0_0()
        Call MoveTeki1_1_55_V36_BW6_Val0_0_1()

        ' The items move on every tick; their initialisers ran at 100 and 200.
        Call MoveItem1_1()
        Call MoveItem1_1_55()

        ' In stage 10 only, the lock layer is set during 5000 to 5900 (1000 * 5 to 1000 * 5 +
        ' 900), well inside stage 10's 8740 ticks. Its movers run only while m_Back_No is 10, so
        ' the layer stops moving when stage 11 begins.
        If m_Back_No = 10 Then
            If m_GameTime >= 1000 * 5 And m_GameTime <= 1000 * 5 + 900 Then

                Call SetLock_Layer_Ob_V6_Val0_0_0()

                Call SetLock_Layer_Ob_V6_Val0_0_1()

            End If

            Call MoveLock_Layer_Ob_V6_Val0_0_0()
            Call MoveLock_Layer_Ob_V6_Val0_0_1()
        End If

        ' Raystar is set and moved, and its explosion moved, only on stage 1, with no time test
        ' here. Its initialiser still runs at 100 and 200 of every stage.
        If m_Back_No = 1 Then
            Call SetRaystar1_1()
            Call MoveRaystar1_1()
            Call MoveRaystar1_1_Bakuhatuen1_1_0()

        End If
    End Sub

#End Region

End Class
