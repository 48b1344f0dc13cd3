' Draws the per-frame overlays of the game onto a caller-supplied Bitmap: the opening sequence for
' back number 0, the spinning title card for back numbers 1 to 12, the ending picture series for
' back number 11, the score line and the shaking game-over sign. Each method decides what to draw
' only from shared form state, chiefly m_GameTime, m_Back_No and m_Jiki_No, so the caller invokes
' them once per frame in the order it wants the layers stacked. Three of them
' (DisplayStartText1_1, DisplayTitlePtn and DisplayEndCg1_1_Ptn) fill the canvas with black first
' when in range, so anything drawn earlier in that frame is lost. The game-over sign keeps its
' progress in ch_GameOver_cnt, which advances one step per call while the sign is shown. Pictures
' come from the Image of the form's Pic… members and are drawn either through a rotated Graphics
' or through DrawGageImage and DrawCanvasImage.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Draws the game-over sign once m_GameTime is at least 201 and ch_Jiki1_1_Active is 2 or more.
    ''' The three ship branches differ only in the picture passed to DisplayGameOverCg1_1 and in the
    ''' text colour (yellow, orange-red, cyan). Any other m_Jiki_No draws nothing and leaves
    ''' ch_GameOver_cnt untouched. Every text position is jittered by a few pixels on each call, so
    ''' the words shake from frame to frame.
    ''' </summary>
    Public Sub DisplayGameOver1_1(ByVal CanvasWork As Bitmap)
        '●ゲームオーバー看板表示
        If m_GameTime >= 0201 Then
            ' With a value of 0 or 1 the sign is not drawn. The counter keeps its value meanwhile,
            ' so a later loss resumes from that count rather than from zero.
            If ch_Jiki1_1_Active >= 2 Then   '●自機消滅中

                If m_Jiki_No = 1 Then
                    DisplayGameOverCg1_1(CanvasWork, PicGameOverCG_J01.Image)

                    ' A new Random on each call supplies the jitter. r1 is also reused below for
                    ' the x offset of every hint line.
                    Dim r1 As New Random
                    Dim GameOverText As New Font("Geneva", 32, FontStyle.Bold)
                    Dim GameOverTextBrush As New SolidBrush(Color.Yellow)
                    ' Each Next(10) gives 0 to 9, so each coordinate lands at most 9 pixels either
                    ' side of (172, 330). For example, x draws of 7 and 2 give x = 177.
                    Dim GameOverText1Locate As New Point(172 + r1.Next(10) - r1.Next(10), 330 + r1.Next(10) - r1.Next(10))
                    ' The Graphics, Font and Brush are made fresh on every call and disposed right
                    ' after drawing, so their GDI resources are released each frame instead of
                    ' waiting for finalization.
                    Dim GameOverGr As Graphics = Graphics.FromImage(CanvasWork)
                    GameOverGr.DrawString("GAME OVER", GameOverText, GameOverTextBrush, GameOverText1Locate)
                    GameOverGr.Dispose()
                    GameOverText.Dispose()
                    GameOverTextBrush.Dispose()

                    ' The counter is shared form state and advances once per call, before the
                    ' windows below are tested. The first call after a reset therefore shows only
                    ' GAME OVER, at count 1.
                    ch_GameOver_cnt += 1
                    ' The five hint lines sit in nested windows: 40–600, 80–560, 120–520, 160–480
                    ' and 200–440. Each appears 40 calls after the one above it and vanishes 40
                    ' calls earlier, so the lines build from the top down and clear from the
                    ' bottom up. At count 300 all five show; at count 580 only this first line
                    ' remains.
                    If ch_GameOver_cnt >= 40 And ch_GameOver_cnt <= 600 Then
                        Dim r2 As New Random
                        Dim ContinueText As New Font("Geneva", 16, FontStyle.Bold)
                        Dim ContinueTextBrush As New SolidBrush(Color.Yellow)
                        ' x mixes r1 and r2 and y uses r2 twice, each Next(5) giving 0 to 4, so a
                        ' hint wobbles up to 4 pixels either way. The base y values step by 30
                        ' (394, 424, 454, 484, 514) to stack the lines.
                        Dim ContinueTextLocate As New Point(172 + r1.Next(5) - r2.Next(5), 394 + r2.Next(5) - r2.Next(5))
                        Dim ContinueGr As Graphics = Graphics.FromImage(CanvasWork)
                        ContinueGr.DrawString("Play Continue", ContinueText, ContinueTextBrush, ContinueTextLocate)
                        ContinueGr.Dispose()
                        ContinueText.Dispose()
                        ContinueTextBrush.Dispose()
                    End If

                    ' The second hint sits 30 pixels below the first, opens 40 calls later and
                    ' closes 40 calls sooner.
                    If ch_GameOver_cnt >= 80 And ch_GameOver_cnt <= 560 Then
                        Dim r3 As New Random
                        Dim ContinueText As New Font("Geneva", 16, FontStyle.Bold)
                        Dim ContinueTextBrush As New SolidBrush(Color.Yellow)
                        Dim ContinueTextLocate As New Point(172 + r1.Next(5) - r3.Next(5), 424 + r3.Next(5) - r3.Next(5))
                        Dim ContinueGr As Graphics = Graphics.FromImage(CanvasWork)
                        ContinueGr.DrawString("Right Click Player", ContinueText, ContinueTextBrush, ContinueTextLocate)
                        ContinueGr.Dispose()
                        ContinueText.Dispose()
                        ContinueTextBrush.Dispose()
                    End If

                    If ch_GameOver_cnt >= 120 And ch_GameOver_cnt <= 520 Then
                        Dim r4 As New Random
                        Dim ContinueText As New Font("Geneva", 16, FontStyle.Bold)
                        Dim ContinueTextBrush As New SolidBrush(Color.Yellow)
                        Dim ContinueTextLocate As New Point(172 + r1.Next(5) - r4.Next(5), 454 + r4.Next(5) - r4.Next(5))
                        Dim ContinueGr As Graphics = Graphics.FromImage(CanvasWork)
                        ContinueGr.DrawString("Select Jiki Suu", ContinueText, ContinueTextBrush, ContinueTextLocate)
                        ContinueGr.Dispose()
                        ContinueText.Dispose()
                        ContinueTextBrush.Dispose()
                    End If


                    ' The fourth hint line starts at 160, so the start counts keep their 40-step spacing
                    ' (40, 80, 120, 160, 200).
                    If ch_GameOver_cnt >= 160 And ch_GameOver_cnt <= 480 Then
                        Dim r5 As New Random
                        Dim ContinueText As New Font("Geneva", 16, FontStyle.Bold)
                        Dim ContinueTextBrush As New SolidBrush(Color.Yellow)
                        Dim ContinueTextLocate As New Point(172 + r1.Next(5) - r5.Next(5), 484 + r5.Next(5) - r5.Next(5))
                        Dim ContinueGr As Graphics = Graphics.FromImage(CanvasWork)
                        ContinueGr.DrawString("Try Shooting", ContinueText, ContinueTextBrush, ContinueTextLocate)
                        ContinueGr.Dispose()
                        ContinueText.Dispose()
                        ContinueTextBrush.Dispose()
                    End If

                    ' The last hint shows for 241 calls, 200 through 440 inclusive, the shortest
                    ' of the five windows; the first shows for 561.
                    If ch_GameOver_cnt >= 200 And ch_GameOver_cnt <= 440 Then
                        Dim r6 As New Random
                        Dim ContinueText As New Font("Geneva", 16, FontStyle.Bold)
                        Dim ContinueTextBrush As New SolidBrush(Color.Yellow)
                        Dim ContinueTextLocate As New Point(172 + r1.Next(5) - r6.Next(5), 514 + r6.Next(5) - r6.Next(5))
                        Dim ContinueGr As Graphics = Graphics.FromImage(CanvasWork)
                        ContinueGr.DrawString("Good Luck", ContinueText, ContinueTextBrush, ContinueTextLocate)
                        ContinueGr.Dispose()
                        ContinueText.Dispose()
                        ContinueTextBrush.Dispose()
                    End If

                    ' Once the count passes 600 it wraps to 0, so the next call starts again at 1
                    ' and the sequence repeats every 601 calls for as long as the ship stays gone.
                    ' The call that reaches 601 draws only GAME OVER, since every hint window ends
                    ' by 600.
                    If ch_GameOver_cnt >= 601 Then
                        ch_GameOver_cnt = 0
                    End If
                End If

                ' Same sequence as ship 1, with the second game-over picture and orange-red text.
                ' It shares ch_GameOver_cnt, so a change of ship number mid-sequence continues
                ' from the current count.
                If m_Jiki_No = 2 Then
                    DisplayGameOverCg1_1(CanvasWork, PicGameOverCG_J02.Image)

                    Dim r1 As New Random
                    Dim GameOverText As New Font("Geneva", 32, FontStyle.Bold)
                    Dim GameOverTextBrush As New SolidBrush(Color.OrangeRed)
                    Dim GameOverText1Locate As New Point(172 + r1.Next(10) - r1.Next(10), 330 + r1.Next(10) - r1.Next(10))
                    Dim GameOverGr As Graphics = Graphics.FromImage(CanvasWork)
                    GameOverGr.DrawString("GAME OVER", GameOverText, GameOverTextBrush, GameOverText1Locate)
                    GameOverGr.Dispose()
                    GameOverText.Dispose()
                    GameOverTextBrush.Dispose()

                    ch_GameOver_cnt += 1
                    If ch_GameOver_cnt >= 40 And ch_GameOver_cnt <= 600 Then
                        Dim r2 As New Random
                        Dim ContinueText As New Font("Geneva", 16, FontStyle.Bold)
                        Dim ContinueTextBrush As New SolidBrush(Color.OrangeRed)
                        Dim ContinueTextLocate As New Point(172 + r1.Next(5) - r2.Next(5), 394 + r2.Next(5) - r2.Next(5))
                        Dim ContinueGr As Graphics = Graphics.FromImage(CanvasWork)
                        ContinueGr.DrawString("Play Continue", ContinueText, ContinueTextBrush, ContinueTextLocate)
                        ContinueGr.Dispose()
                        ContinueText.Dispose()
                        ContinueTextBrush.Dispose()
                    End If

                    If ch_GameOver_cnt >= 80 And ch_GameOver_cnt <= 560 Then
                        Dim r3 As New Random
                        Dim ContinueText As New Font("Geneva", 16, FontStyle.Bold)
                        Dim ContinueTextBrush As New SolidBrush(Color.OrangeRed)
                        Dim ContinueTextLocate As New Point(172 + r1.Next(5) - r3.Next(5), 424 + r3.Next(5) - r3.Next(5))
                        Dim ContinueGr As Graphics = Graphics.FromImage(CanvasWork)
                        ContinueGr.DrawString("Right Click Player", ContinueText, ContinueTextBrush, ContinueTextLocate)
                        ContinueGr.Dispose()
                        ContinueText.Dispose()
                        ContinueTextBrush.Dispose()
                    End If

                    If ch_GameOver_cnt >= 120 And ch_GameOver_cnt <= 520 Then
                        Dim r4 As New Random
                        Dim ContinueText As New Font("Geneva", 16, FontStyle.Bold)
                        Dim ContinueTextBrush As New SolidBrush(Color.OrangeRed)
                        Dim ContinueTextLocate As New Point(172 + r1.Next(5) - r4.Next(5), 454 + r4.Next(5) - r4.Next(5))
                        Dim ContinueGr As Graphics = Graphics.FromImage(CanvasWork)
                        ContinueGr.DrawString("Select Jiki Suu", ContinueText, ContinueTextBrush, ContinueTextLocate)
                        ContinueGr.Dispose()
                        ContinueText.Dispose()
                        ContinueTextBrush.Dispose()
                    End If

                    If ch_GameOver_cnt >= 160 And ch_GameOver_cnt <= 480 Then
                        Dim r5 As New Random
                        Dim ContinueText As New Font("Geneva", 16, FontStyle.Bold)
                        Dim ContinueTextBrush As New SolidBrush(Color.OrangeRed)
                        Dim ContinueTextLocate As New Point(172 + r1.Next(5) - r5.Next(5), 484 + r5.Next(5) - r5.Next(5))
                        Dim ContinueGr As Graphics = Graphics.FromImage(CanvasWork)
                        ContinueGr.DrawString("Try Shooting", ContinueText, ContinueTextBrush, ContinueTextLocate)
                        ContinueGr.Dispose()
                        ContinueText.Dispose()
                        ContinueTextBrush.Dispose()

                    End If


                    If ch_GameOver_cnt >= 200 And ch_GameOver_cnt <= 440 Then
                        Dim r6 As New Random
                        Dim ContinueText As New Font("Geneva", 16, FontStyle.Bold)
                        Dim ContinueTextBrush As New SolidBrush(Color.OrangeRed)
                        Dim ContinueTextLocate As New Point(172 + r1.Next(5) - r6.Next(5), 514 + r6.Next(5) - r6.Next(5))
                        Dim ContinueGr As Graphics = Graphics.FromImage(CanvasWork)
                        ContinueGr.DrawString("Good Luck", ContinueText, ContinueTextBrush, ContinueTextLocate)
                        ContinueGr.Dispose()
                        ContinueText.Dispose()
                        ContinueTextBrush.Dispose()
                    End If

                    If ch_GameOver_cnt >= 601 Then
                        ch_GameOver_cnt = 0
                    End If
                End If

                ' Same sequence again, with the third game-over picture and cyan text.
                If m_Jiki_No = 3 Then
                    DisplayGameOverCg1_1(CanvasWork, PicGameOverCG_J03.Image)

                    Dim r1 As New Random
                    Dim GameOverText As New Font("Geneva", 32, FontStyle.Bold)
                    Dim GameOverTextBrush As New SolidBrush(Color.Cyan)
                    Dim GameOverText1Locate As New Point(172 + r1.Next(10) - r1.Next(10), 330 + r1.Next(10) - r1.Next(10))
                    Dim GameOverGr As Graphics = Graphics.FromImage(CanvasWork)
                    GameOverGr.DrawString("GAME OVER", GameOverText, GameOverTextBrush, GameOverText1Locate)
                    GameOverGr.Dispose()
                    GameOverText.Dispose()
                    GameOverTextBrush.Dispose()

                    ch_GameOver_cnt += 1
                    If ch_GameOver_cnt >= 40 And ch_GameOver_cnt <= 600 Then
                        Dim r2 As New Random
                        Dim ContinueText As New Font("Geneva", 16, FontStyle.Bold)
                        Dim ContinueTextBrush As New SolidBrush(Color.Cyan)
                        Dim ContinueTextLocate As New Point(172 + r1.Next(5) - r2.Next(5), 394 + r2.Next(5) - r2.Next(5))
                        Dim ContinueGr As Graphics = Graphics.FromImage(CanvasWork)
                        ContinueGr.DrawString("Play Continue", ContinueText, ContinueTextBrush, ContinueTextLocate)
                        ContinueGr.Dispose()
                        ContinueText.Dispose()
                        ContinueTextBrush.Dispose()
                    End If

                    If ch_GameOver_cnt >= 80 And ch_GameOver_cnt <= 560 Then
                        Dim r3 As New Random
                        Dim ContinueText As New Font("Geneva", 16, FontStyle.Bold)
                        Dim ContinueTextBrush As New SolidBrush(Color.Cyan)
                        Dim ContinueTextLocate As New Point(172 + r1.Next(5) - r3.Next(5), 424 + r3.Next(5) - r3.Next(5))
                        Dim ContinueGr As Graphics = Graphics.FromImage(CanvasWork)
                        ContinueGr.DrawString("Right Click Player", ContinueText, ContinueTextBrush, ContinueTextLocate)
                        ContinueGr.Dispose()
                        ContinueText.Dispose()
                        ContinueTextBrush.Dispose()
                    End If

                    If ch_GameOver_cnt >= 120 And ch_GameOver_cnt <= 520 Then
                        Dim r4 As New Random
                        Dim ContinueText As New Font("Geneva", 16, FontStyle.Bold)
                        Dim ContinueTextBrush As New SolidBrush(Color.Cyan)
                        Dim ContinueTextLocate As New Point(172 + r1.Next(5) - r4.Next(5), 454 + r4.Next(5) - r4.Next(5))
                        Dim ContinueGr As Graphics = Graphics.FromImage(CanvasWork)
                        ContinueGr.DrawString("Select Jiki Suu", ContinueText, ContinueTextBrush, ContinueTextLocate)
                        ContinueGr.Dispose()
                        ContinueText.Dispose()
                        ContinueTextBrush.Dispose()
                    End If


                    If ch_GameOver_cnt >= 160 And ch_GameOver_cnt <= 480 Then
                        Dim r5 As New Random
                        Dim ContinueText As New Font("Geneva", 16, FontStyle.Bold)
                        Dim ContinueTextBrush As New SolidBrush(Color.Cyan)
                        Dim ContinueTextLocate As New Point(172 + r1.Next(5) - r5.Next(5), 484 + r5.Next(5) - r5.Next(5))
                        Dim ContinueGr As Graphics = Graphics.FromImage(CanvasWork)
                        ContinueGr.DrawString("Try Shooting", ContinueText, ContinueTextBrush, ContinueTextLocate)
                        ContinueGr.Dispose()
                        ContinueText.Dispose()
                        ContinueTextBrush.Dispose()
                    End If

                    If ch_GameOver_cnt >= 200 And ch_GameOver_cnt <= 440 Then
                        Dim r6 As New Random
                        Dim ContinueText As New Font("Geneva", 16, FontStyle.Bold)
                        Dim ContinueTextBrush As New SolidBrush(Color.Cyan)
                        Dim ContinueTextLocate As New Point(172 + r1.Next(5) - r6.Next(5), 514 + r6.Next(5) - r6.Next(5))
                        Dim ContinueGr As Graphics = Graphics.FromImage(CanvasWork)
                        ContinueGr.DrawString("Good Luck", ContinueText, ContinueTextBrush, ContinueTextLocate)
                        ContinueGr.Dispose()
                        ContinueText.Dispose()
                        ContinueTextBrush.Dispose()
                    End If

                    If ch_GameOver_cnt >= 601 Then
                        ch_GameOver_cnt = 0
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws the score and high score in 6-point bold text along the top edge, tinted to match the
    ''' current ship, once m_GameTime reaches 201 and m_Score_On is 1. It clears nothing, so it
    ''' overlays whatever the caller has already drawn. An m_Jiki_No other than 1 to 3 shows
    ''' nothing.
    ''' </summary>
    Public Sub DisplayScore(ByVal CanvasWork As Bitmap)
        '●スコア表示１
        If m_GameTime >= 0201 Then
            If m_Score_On = 1 Then
                If m_Jiki_No = 1 Then
                    Dim ScoreText As New Font("Geneva", 6, FontStyle.Bold)
                    Dim ScoreTextBrush As New SolidBrush(Color.Yellow)
                    Dim ScoreText1Locate As New Point(2, 2)
                    Dim ScoreGr As Graphics = Graphics.FromImage(CanvasWork)
                    ' Str puts a leading space before a non-negative number, so a score of 1500
                    ' reads "SCORE :  1500" with two spaces.
                    ScoreGr.DrawString("SCORE : " & Str(m_Score), ScoreText, ScoreTextBrush, ScoreText1Locate)

                    ' The high score starts at x 135 on the same top line. One Graphics draws both
                    ' strings before everything is disposed.
                    Dim ScoreText2Locate As New Point(135, 2)
                    Dim ScoreTextBrush2 As New SolidBrush(Color.Yellow)
                    ScoreGr.DrawString("HISCORE : " & Str(m_HiScore), ScoreText, ScoreTextBrush2, ScoreText2Locate)
                    ScoreGr.Dispose()
                    ScoreText.Dispose()
                    ScoreTextBrush.Dispose()
                    ScoreTextBrush2.Dispose()
                End If

                If m_Jiki_No = 2 Then
                    Dim ScoreText As New Font("Geneva", 6, FontStyle.Bold)
                    Dim ScoreTextBrush As New SolidBrush(Color.OrangeRed)
                    Dim ScoreText1Locate As New Point(2, 2)
                    Dim ScoreGr As Graphics = Graphics.FromImage(CanvasWork)
                    ScoreGr.DrawString("SCORE : " & Str(m_Score), ScoreText, ScoreTextBrush, ScoreText1Locate)

                    Dim ScoreText2Locate As New Point(135, 2)
                    Dim ScoreTextBrush2 As New SolidBrush(Color.OrangeRed)
                    ScoreGr.DrawString("HISCORE : " & Str(m_HiScore), ScoreText, ScoreTextBrush2, ScoreText2Locate)
                    ScoreGr.Dispose()
                    ScoreText.Dispose()
                    ScoreTextBrush.Dispose()
                    ScoreTextBrush2.Dispose()
                End If

                If m_Jiki_No = 3 Then
                    Dim ScoreText As New Font("Geneva", 6, FontStyle.Bold)
                    Dim ScoreTextBrush As New SolidBrush(Color.Cyan)
                    Dim ScoreText1Locate As New Point(2, 2)
                    Dim ScoreGr As Graphics = Graphics.FromImage(CanvasWork)
                    ScoreGr.DrawString("SCORE : " & Str(m_Score), ScoreText, ScoreTextBrush, ScoreText1Locate)

                    Dim ScoreText2Locate As New Point(135, 2)
                    Dim ScoreTextBrush2 As New SolidBrush(Color.Cyan)
                    ScoreGr.DrawString("HISCORE : " & Str(m_HiScore), ScoreText, ScoreTextBrush2, ScoreText2Locate)
                    ScoreGr.Dispose()
                    ScoreText.Dispose()
                    ScoreTextBrush.Dispose()
                    ScoreTextBrush2.Dispose()
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Opening sequence for back number 0, covering game time -400 to 750. Every call first clears
    ''' the whole Screen_Width x Screen_Height area to black, so each frame is built from scratch.
    ''' </summary>
    Public Sub DisplayStartText1_1(ByVal CanvasWork As Bitmap)
        ' The outer tests limit all work to back number 0 and frames -400 to 750. Outside them the
        ' canvas is left untouched, not cleared.
        If m_Back_No = 0 Then
            If m_GameTime >= -0400 And m_GameTime <= 0750 Then

                Dim ClearGr As Graphics = Graphics.FromImage(CanvasWork)
                ClearGr.FillRectangle(Brushes.Black, 0, 0, Screen_Width, Screen_Height)
                ClearGr.Dispose()

                If m_Back_No = 0 Then
                    If m_GameTime >= -0400 And m_GameTime <= -0364 Then
                        Dim Mtx As New System.Drawing.Drawing2D.Matrix
                        ' With t = m_GameTime + 400 running from 0 to 36, the picture turns 10
                        ' degrees per frame (one full turn) while it grows about (275, 360). At t
                        ' = 36 the rectangle is x 0, y 0, 551 x 720, since CInt(-0.4) = 0 and
                        ' CInt(550.8) = 551. The fixed centre and sizes assume a 550 x 720 canvas
                        ' and do not follow Screen_Width and Screen_Height.
                        Mtx.RotateAt(10 * (m_GameTime + 0400), New Point(275, 360))
                        ' The rotation lives only on this Graphics, which is disposed before End
                        ' With, so later draws in the same frame are unrotated.
                        With System.Drawing.Graphics.FromImage(CanvasWork)
                            .Transform = Mtx
                            .DrawImage(PicTitle00.Image, CInt(275 - 7.65 * (m_GameTime + 0400)), 360 - 10 * (m_GameTime + 0400), CInt(15.3 * (m_GameTime + 0400)), 20 * (m_GameTime + 0400))
                            .Dispose()
                        End With
                        Mtx.Dispose()
                    End If

                    ' From -363 to -200 the title picture holds full screen. Frame -200 also
                    ' matches the next block, which then draws the start-text picture on top at
                    ' zero size, since its t is 0.
                    If m_GameTime >= -0363 And m_GameTime <= -0200 Then
                        DrawGageImage(CanvasWork, PicTitle00.Image, 0, 0, Screen_Width, Screen_Height)
                    End If

                    ' Second spin-in with the same geometry as the first, but for PicStartText1_0
                    ' and timed from -200, ending at -164.
                    If m_GameTime >= -0200 And m_GameTime <= -0164 Then
                        Dim Mtx As New System.Drawing.Drawing2D.Matrix
                        Mtx.RotateAt(10 * (m_GameTime + 0200), New Point(275, 360))
                        With System.Drawing.Graphics.FromImage(CanvasWork)
                            .Transform = Mtx
                            .DrawImage(PicStartText1_0.Image, CInt(275 - 7.65 * (m_GameTime + 0200)), 360 - 10 * (m_GameTime + 0200), CInt(15.3 * (m_GameTime + 0200)), 20 * (m_GameTime + 0200))
                            .Dispose()
                        End With
                        Mtx.Dispose()
                    End If

                    ' From -163 to 750 the start-text picture stays as the full-screen backdrop
                    ' under the later layers.
                    If m_GameTime >= -0163 And m_GameTime <= 0750 Then
                        DrawGageImage(CanvasWork, PicStartText1_0.Image, 0, 0, Screen_Width, Screen_Height)
                    End If

                    ' Drawn after the backdrop so it overlays it, with its left edge 410 pixels in
                    ' from the right side. At frame 0, t = 143, its top is at Screen_Height - 901.
                    If m_GameTime >= -0143 And m_GameTime <= 0750 Then
                        ' The 400 x 4000 strip starts 100 pixels below the bottom edge at frame
                        ' -143 and climbs 7 pixels per frame. By frame -43 its top is at Screen_Height -
                        ' 600.
                        DrawGageImage(CanvasWork, PicStartText1_1.Image, Screen_Width - 410, Screen_Height + 100 - 7 * (m_GameTime + 0143), 400, 4000)
                    End If

                    ' The good-luck card zooms out from the screen centre over frames 501 to 510.
                    ' With t = m_GameTime - 501 the box is 54t x 24t, its corner half its size up
                    ' and left of the centre, so at frame 505 it is 216 x 96. The source is always
                    ' the 548 x 240 region at the picture's top left.
                    If m_GameTime >= 0501 And m_GameTime <= 0510 Then
                        DrawCanvasImage(CanvasWork, PicGoodLuck1_1.Image, New Rectangle(New Point(CInt(Screen_Width / 2 - 27 * (m_GameTime - 501)), CInt(Screen_Height / 2 - 12 * (m_GameTime - 501))), New Size(54 * (m_GameTime - 501), 24 * (m_GameTime - 501))), New Rectangle(New Point(0, 0), New Size(548, 240)))
                    End If

                    If m_GameTime >= 0511 And m_GameTime <= 0620 Then
                        ' Frames 511 to 620 hold the card at 540 x 240, centred. Frame 510 ended
                        ' at 486 x 216, so this step jumps up to full size.
                        DrawCanvasImage(CanvasWork, PicGoodLuck1_1.Image, New Rectangle(New Point(CInt((Screen_Width - 540) / 2), CInt((Screen_Height - 240) / 2)), New Size(540, 240)), New Rectangle(New Point(0, 0), New Size(548, 240)))
                    End If

                    If m_GameTime >= 0621 And m_GameTime <= 0630 Then
                        ' Frames 621 to 630 shrink the card back. With t = m_GameTime - 621 it is
                        ' 540 - 54t by 240 - 24t, matching the held size at 621 and reaching 54 x
                        ' 24 at 630. After 630 the card is gone while the backdrop and strip run
                        ' on to 750.
                        DrawCanvasImage(CanvasWork, PicGoodLuck1_1.Image, New Rectangle(New Point(CInt(Screen_Width / 2 - 270 + 27 * (m_GameTime - 621)), CInt(Screen_Height / 2 - 120 + 12 * (m_GameTime - 621))), New Size(540 - 54 * (m_GameTime - 621), 240 - 24 * (m_GameTime - 621))), New Rectangle(New Point(0, 0), New Size(548, 240)))
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared title-card animation for frames 0 to 100: clear to black, spin the picture in about
    ''' the screen centre for frames 0 to 36, then hold it full screen for frames 37 to 100. Suu10
    ''' is the turn per frame in degrees, so 10 and -10 both make one full turn by frame 36, in
    ''' opposite directions. Outside frames 0 to 100 nothing is drawn and the canvas is kept.
    ''' </summary>
    Public Sub DisplayTitlePtn(ByVal CanvasWork As Bitmap, ByVal ImageName As Image, ByVal Suu10 As Integer)

        If m_GameTime >= 0 And m_GameTime <= 0100 Then
            Dim ClearGr As Graphics = Graphics.FromImage(CanvasWork)
            ClearGr.FillRectangle(Brushes.Black, 0, 0, Screen_Width, Screen_Height)
            ClearGr.Dispose()

            If m_Back_No >= 0 Then
                If m_GameTime >= 0 And m_GameTime <= 0036 Then
                    Dim Mtx As New System.Drawing.Drawing2D.Matrix
                    ' CInt keeps the angle whole. At frame 18 with Suu10 = -10, the picture is
                    ' turned -180 degrees about the centre and drawn 270 x 360.
                    Mtx.RotateAt(CInt(Suu10 * (m_GameTime - 0) * 1), New Point(CInt(Screen_Width / 2), CInt(Screen_Height / 2)))
                    With System.Drawing.Graphics.FromImage(CanvasWork)
                        .Transform = Mtx
                        ' The size grows by 15 x 20 per frame about the screen centre, reaching
                        ' 540 x 720 at frame 36. At frame 37 the picture is redrawn stretched to
                        ' Screen_Width x Screen_Height.
                        .DrawImage(ImageName, CInt((Screen_Width / 2) - 7.5 * (m_GameTime - 0) * 1), CInt((Screen_Height / 2) - 10 * (m_GameTime - 0) * 1), 15 * (m_GameTime - 0) * 1, 20 * (m_GameTime - 0) * 1)
                        .Dispose()
                    End With
                    Mtx.Dispose()
                End If

                If m_GameTime >= 0037 And m_GameTime <= 0100 Then
                    DrawGageImage(CanvasWork, ImageName, 0, 0, Screen_Width, Screen_Height)
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Picks the title picture by back number. Numbers n and n + 6 share a picture for n from 1 to
    ''' 6, and the spin direction alternates from one pair to the next. Back numbers outside 1 to
    ''' 12, including 0, draw nothing here.
    ''' </summary>
    Public Sub DisplayTitle(ByVal CanvasWork As Bitmap)
        If m_Back_No = 1 Or m_Back_No = 7 Then
            DisplayTitlePtn(CanvasWork, PicTitle01.Image, 10)
        End If

        If m_Back_No = 2 Or m_Back_No = 8 Then
            DisplayTitlePtn(CanvasWork, PicTitle02.Image, -10)
        End If

        If m_Back_No = 3 Or m_Back_No = 9 Then
            DisplayTitlePtn(CanvasWork, PicTitle03.Image, 10)
        End If

        If m_Back_No = 4 Or m_Back_No = 10 Then
            DisplayTitlePtn(CanvasWork, PicTitle04.Image, -10)
        End If

        If m_Back_No = 5 Or m_Back_No = 11 Then
            DisplayTitlePtn(CanvasWork, PicTitle05.Image, 10)
        End If

        If m_Back_No = 6 Or m_Back_No = 12 Then
            DisplayTitlePtn(CanvasWork, PicTitle06.Image, -10)
        End If
    End Sub


    ''' <summary>
    ''' Plays one ending picture in a 200-frame slot that starts after frame Suu200: spin in for
    ''' slot frames 1 to 36, hold full screen for 37 to 163, then spin out for 164 to 200. The
    ''' canvas is cleared on every call, so only this picture shows in the frame.
    ''' </summary>
    Public Sub DisplayEndCg1_1_Ptn(ByVal CanvasWork As Bitmap, ByVal ImageCg As Image, ByVal Suu200 As Integer)
        Dim ClearGr As Graphics = Graphics.FromImage(CanvasWork)
        ClearGr.FillRectangle(Brushes.Black, 0, 0, Screen_Width, Screen_Height)
        ClearGr.Dispose()

        ' With t = m_GameTime - (1 + Suu200) running 0 to 35, the picture turns 10 degrees a frame
        ' about (275, 360) and ends at 350 degrees, not a full turn. At t = 35 the box is x 7, y
        ' 10, 536 x 700, because CInt rounds 535.5 to the even 536. The hold phase then snaps it
        ' to full screen.
        If m_GameTime >= 1 + Suu200 And m_GameTime <= 36 + Suu200 Then
            Dim Mtx As New System.Drawing.Drawing2D.Matrix
            Mtx.RotateAt(10 * (m_GameTime - (1 + Suu200)), New Point(275, 360))
            With System.Drawing.Graphics.FromImage(CanvasWork)
                .Transform = Mtx
                .DrawImage(ImageCg, CInt(275 - 7.65 * (m_GameTime - (1 + Suu200))), CInt(360 - 10 * (m_GameTime - (1 + Suu200))), CInt(15.3 * (m_GameTime - (1 + Suu200))), 20 * (m_GameTime - (1 + Suu200)))
                .Dispose()
            End With
            Mtx.Dispose()
        End If

        If m_GameTime >= 37 + Suu200 And m_GameTime <= 163 + Suu200 Then
            DrawGageImage(CanvasWork, ImageCg, 0, 0, Screen_Width, Screen_Height)
        End If

        '終わる-------------------------------------------------------------
        If m_GameTime >= 164 + Suu200 And m_GameTime <= 200 + Suu200 Then
            ' The exit reverses the entry. With t = m_GameTime - (164 + Suu200) from 0 to 36, the
            ' picture turns -10 degrees a frame and shrinks from 550 x 720 toward (275, 360). At t
            ' = 18 it is turned -180 degrees and drawn at x 138, y 180, 275 x 360. The 550 x 720
            ' size and the centre are fixed and do not follow Screen_Width and Screen_Height.
            Dim Mtx As New System.Drawing.Drawing2D.Matrix
            Mtx.RotateAt(-10 * (m_GameTime - (164 + Suu200)), New Point(275, 360))
            With System.Drawing.Graphics.FromImage(CanvasWork)
                .Transform = Mtx
                .DrawImage(ImageCg, CInt(0 + 7.65 * (m_GameTime - (164 + Suu200))), CInt(0 + 10 * (m_GameTime - (164 + Suu200))), CInt(550 - 7.65 * 2 * (m_GameTime - (164 + Suu200))), 720 - 10 * 2 * (m_GameTime - (164 + Suu200)))
                .Dispose()
            End With
            Mtx.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Runs the ending for back number 11 as thirteen back-to-back 200-frame slots, frames 1 to
    ''' 2600. Slot k shows PicEndCg_k with offset (k - 1) x 200, so the slot routine sees the same 1
    ''' to 200 timing each time. For example, frame 450 falls in the third slot, offset 400, which
    ''' is slot frame 50 in the hold phase. Outside 1 to 2600, or for other back numbers, nothing is
    ''' drawn and the canvas is not cleared.
    ''' </summary>
    Public Sub DisplayEndCg1_1(ByVal CanvasWork As Bitmap)
        '終わり
        If m_Back_No = 11 Then
            If m_GameTime >= 1 And m_GameTime <= 200 Then
                DisplayEndCg1_1_Ptn(CanvasWork, PicEndCg_01.Image, 0)
            End If

            ' Slot boundaries line up exactly with the routine's ranges. Frame 201 is slot frame 1
            ' of the second picture, so each picture starts again from zero size.
            If m_GameTime >= 201 And m_GameTime <= 400 Then
                DisplayEndCg1_1_Ptn(CanvasWork, PicEndCg_02.Image, 200)
            End If

            If m_GameTime >= 401 And m_GameTime <= 600 Then
                DisplayEndCg1_1_Ptn(CanvasWork, PicEndCg_03.Image, 400)
            End If

            If m_GameTime >= 601 And m_GameTime <= 800 Then
                DisplayEndCg1_1_Ptn(CanvasWork, PicEndCg_04.Image, 600)
            End If

            If m_GameTime >= 801 And m_GameTime <= 1000 Then
                DisplayEndCg1_1_Ptn(CanvasWork, PicEndCg_05.Image, 800)
            End If

            If m_GameTime >= 1001 And m_GameTime <= 1200 Then
                DisplayEndCg1_1_Ptn(CanvasWork, PicEndCg_06.Image, 1000)
            End If

            If m_GameTime >= 1201 And m_GameTime <= 1400 Then
                DisplayEndCg1_1_Ptn(CanvasWork, PicEndCg_07.Image, 1200)
            End If

            If m_GameTime >= 1401 And m_GameTime <= 1600 Then
                DisplayEndCg1_1_Ptn(CanvasWork, PicEndCg_08.Image, 1400)
            End If

            If m_GameTime >= 1601 And m_GameTime <= 1800 Then
                DisplayEndCg1_1_Ptn(CanvasWork, PicEndCg_09.Image, 1600)
            End If

            If m_GameTime >= 1801 And m_GameTime <= 2000 Then
                DisplayEndCg1_1_Ptn(CanvasWork, PicEndCg_10.Image, 1800)
            End If

            If m_GameTime >= 2001 And m_GameTime <= 2200 Then
                DisplayEndCg1_1_Ptn(CanvasWork, PicEndCg_11.Image, 2000)
            End If

            If m_GameTime >= 2201 And m_GameTime <= 2400 Then
                DisplayEndCg1_1_Ptn(CanvasWork, PicEndCg_12.Image, 2200)
            End If

            If m_GameTime >= 2401 And m_GameTime <= 2600 Then
                DisplayEndCg1_1_Ptn(CanvasWork, PicEndCg_13.Image, 2400)
            End If
        End If

    End Sub
End Class
