' Draws timed overlays onto a bitmap supplied by the caller: the record table after a game, the
' completion banner, the stage-number caption and a game-over picture. Each method picks what to
' draw from the shared frame counters m_GameTime or ch_GameOver_cnt. It must therefore be called
' on each frame being built. Every element opens and disposes its own Graphics on CanvasWork. It
' grows from its centre over a short window, holds at full size, then shrinks back to its centre.
' The record table and the completion banner draw only when m_Back_No is 10, and their windows
' (7111 to 8030 and 8100 to 8320) do not overlap, so the table is gone before the banner starts.
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	'画面サイズの保存用
	
	'自機死亡用カウント
	
    Sub DisplayKirokuHyou1_1(ByVal CanvasWork As Bitmap)

        '記録画像表示中
        If m_Back_No = 10 Then

            ' CutTime shifts every window below to absolute frame times, so the title appears at
            ' 211 + 6900 = 7111; changing it moves the whole table at once.
            Dim CutTime As Integer = 6900 '1ゲームの終了時間設定

            '記録登場BK
            If m_GameTime >= 211 + CutTime And m_GameTime <= 220 + CutTime Then
                ' The title grows about its centre (275, 100). At offset k = m_GameTime - 7111 it
                ' is 28k by 4k at (275 - 14k, 100 - 2k), so at k = 9 it is 252 by 36 at (149, 82),
                ' one step short of the full frame drawn next.
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                BK.DrawImage(PicKiroku1_1.Image, 275 - 14 * (m_GameTime - (211 + CutTime)), 100 - 2 * (m_GameTime - (211 + CutTime)), 28 * (m_GameTime - (211 + CutTime)), 4 * (m_GameTime - (211 + CutTime)))
                BK.Dispose()
            End If
            If m_GameTime >= 221 + CutTime And m_GameTime <= 1120 + CutTime Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                ' Full-size title, held from 7121 to 8020; this rectangle equals the growth
                ' formula at k = 10, which keeps the two phases seamless.
                BK.DrawImage(PicKiroku1_1.Image, 135, 80, 280, 40)
                BK.Dispose()
            End If
            If m_GameTime >= 1121 + CutTime And m_GameTime <= 1130 + CutTime Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                ' Reverse of the growth: at offset 0 it is full size, and at offset 9 it is 28 by
                ' 4 centred on (275, 100), after which nothing is drawn.
                BK.DrawImage(PicKiroku1_1.Image, 135 + 14 * (m_GameTime - (1121 + CutTime)), 80 + 2 * (m_GameTime - (1121 + CutTime)), 280 - 28 * (m_GameTime - (1121 + CutTime)), 40 - 4 * (m_GameTime - (1121 + CutTime)))
                BK.Dispose()
            End If

            'フォント確保
            Dim fn As New Font("Geneva", 8, FontStyle.Bold)
            Dim fn2 As New Font("Geneva", 20, FontStyle.Bold)

            'ブラシの確保
            Dim br1 As New SolidBrush(Color.Cyan)
            'point確保
            Dim pt1 As New Point(216, 143)
            ' Anchors sit 50 pixels apart and come in label/value pairs, each pair inside one
            ' panel; for example 143 and 193 both fall inside the first panel, which spans y 130
            ' to 220.
            Dim pt2 As New Point(216, 193)
            Dim pt3 As New Point(216, 243)
            Dim pt4 As New Point(216, 293)
            Dim pt5 As New Point(216, 343)
            Dim pt6 As New Point(216, 393)
            Dim pt7 As New Point(216, 443)
            Dim pt8 As New Point(216, 493)
            Dim pt9 As New Point(216, 543)
            Dim pt10 As New Point(216, 593)

            '記録表登場フレーム
            If m_GameTime >= (231 + CutTime) And m_GameTime <= (240 + CutTime) Then
                ' Panels are five copies of one 280 by 90 frame stacked 100 pixels apart, with
                ' tops from 130 to 530. Each grows about its centre (here 275, 175) by 28 by 9 per
                ' frame. The 4.5F makes the y argument a Single, so the call resolves to the
                ' floating-point DrawImage overload.
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                BK.DrawImage(PicKirokuHyou1_1.Image, 275 - 14 * (m_GameTime - (231 + CutTime)), 175 - 4.5F * (m_GameTime - (231 + CutTime)), 28 * (m_GameTime - (231 + CutTime)), 9 * (m_GameTime - (231 + CutTime)))
                BK.Dispose()
            End If
            ' Panel one stays full size from 7141 to 8010.
            If m_GameTime >= (241 + CutTime) And m_GameTime <= (1110 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                BK.DrawImage(PicKirokuHyou1_1.Image, 135, 130, 280, 90)
                BK.Dispose()
            End If

            ' Panels leave in reverse order of arrival. This top panel shrinks from 8011, after
            ' the lower ones, which shrink from 7991, 7971, 7951 and 7931, so the table folds from
            ' the bottom up.
            If m_GameTime >= (1111 + CutTime) And m_GameTime <= (1120 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                BK.DrawImage(PicKirokuHyou1_1.Image, 135 + 14 * (m_GameTime - (1111 + CutTime)), 130 + 4.5F * (m_GameTime - (1111 + CutTime)), 280 - 28 * (m_GameTime - (1111 + CutTime)), 90 - 9 * (m_GameTime - (1111 + CutTime)))
                BK.Dispose()
            End If


            'テロップ
            'SCORE
            If m_GameTime >= (241 + CutTime) And m_GameTime <= (1110 + CutTime) Then
                ' Each label uses its panel's full-size window, so it is never drawn over a panel
                ' that is still growing or shrinking.
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                BK.DrawString("SCORE: ", fn, br1, pt1)
                BK.Dispose()
            End If
            If m_GameTime >= (261 + CutTime) And m_GameTime <= (1100 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                ' The value appears 20 frames after its label and goes 10 frames before it. Str
                ' gives a non-negative number a leading space, so the figure is indented by one
                ' character.
                BK.DrawString(Str(m_Score), fn, br1, pt2)
                BK.Dispose()
            End If
            If m_GameTime >= (271 + CutTime) And m_GameTime <= (280 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                ' The second panel arrives 40 frames after the first. Each later panel repeats
                ' this pattern, starting 40 frames on with its centre 100 pixels lower.
                BK.DrawImage(PicKirokuHyou1_1.Image, 275 - 14 * (m_GameTime - (271 + CutTime)), 275 - 4.5F * (m_GameTime - (271 + CutTime)), 28 * (m_GameTime - (271 + CutTime)), 9 * (m_GameTime - (271 + CutTime)))
                BK.Dispose()
            End If
            If m_GameTime >= (281 + CutTime) And m_GameTime <= (1090 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                BK.DrawImage(PicKirokuHyou1_1.Image, 135, 230, 280, 90)
                BK.Dispose()
            End If

            If m_GameTime >= (1091 + CutTime) And m_GameTime <= (1100 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                BK.DrawImage(PicKirokuHyou1_1.Image, 135 + 14 * (m_GameTime - (1091 + CutTime)), 230 + 4.5F * (m_GameTime - (1091 + CutTime)), 280 - 28 * (m_GameTime - (1091 + CutTime)), 90 - 9 * (m_GameTime - (1091 + CutTime)))
                BK.Dispose()
            End If

            'GEKITUI
            If m_GameTime >= (281 + CutTime) And m_GameTime <= (1090 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                BK.DrawString("GEKITUI : ", fn, br1, pt3)
                BK.Dispose()
            End If
            If m_GameTime >= (301 + CutTime) And m_GameTime <= (1080 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                BK.DrawString(Str(m_Gekituisuu), fn, br1, pt4)
                BK.Dispose()
            End If

            If m_GameTime >= (311 + CutTime) And m_GameTime <= (320 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                BK.DrawImage(PicKirokuHyou1_1.Image, 275 - 14 * (m_GameTime - (311 + CutTime)), 375 - 4.5F * (m_GameTime - (311 + CutTime)), 28 * (m_GameTime - (311 + CutTime)), 9 * (m_GameTime - (311 + CutTime)))
                BK.Dispose()
            End If
            If m_GameTime >= (321 + CutTime) And m_GameTime <= (1070 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                BK.DrawImage(PicKirokuHyou1_1.Image, 135, 330, 280, 90)
                BK.Dispose()
            End If

            If m_GameTime >= (1071 + CutTime) And m_GameTime <= (1080 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                BK.DrawImage(PicKirokuHyou1_1.Image, 135 + 14 * (m_GameTime - (1071 + CutTime)), 330 + 4.5F * (m_GameTime - (1071 + CutTime)), 280 - 28 * (m_GameTime - (1071 + CutTime)), 90 - 9 * (m_GameTime - (1071 + CutTime)))
                BK.Dispose()
            End If

            'ITEM
            If m_GameTime >= (321 + CutTime) And m_GameTime <= (1070 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                BK.DrawString("ITEM : ", fn, br1, pt5)
                BK.Dispose()
            End If
            If m_GameTime >= (341 + CutTime) And m_GameTime <= (1060 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                BK.DrawString(Str(m_Itemusuu), fn, br1, pt6)
                BK.Dispose()
            End If

            If m_GameTime >= (351 + CutTime) And m_GameTime <= (360 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                BK.DrawImage(PicKirokuHyou1_1.Image, 275 - 14 * (m_GameTime - (351 + CutTime)), 475 - 4.5F * (m_GameTime - (351 + CutTime)), 28 * (m_GameTime - (351 + CutTime)), 9 * (m_GameTime - (351 + CutTime)))
                BK.Dispose()
            End If
            If m_GameTime >= (361 + CutTime) And m_GameTime <= (1050 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                BK.DrawImage(PicKirokuHyou1_1.Image, 135, 430, 280, 90)
                BK.Dispose()
            End If

            If m_GameTime >= (1051 + CutTime) And m_GameTime <= (1060 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                BK.DrawImage(PicKirokuHyou1_1.Image, 135 + 14 * (m_GameTime - (1051 + CutTime)), 430 + 4.5F * (m_GameTime - (1051 + CutTime)), 280 - 28 * (m_GameTime - (1051 + CutTime)), 90 - 9 * (m_GameTime - (1051 + CutTime)))
                BK.Dispose()
            End If

            'GAME TIME
            If m_GameTime >= (361 + CutTime) And m_GameTime <= (1050 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                BK.DrawString("GAME TIME : ", fn, br1, pt7)
                BK.Dispose()
            End If
            If m_GameTime >= (381 + CutTime) And m_GameTime <= (1040 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                ' This shows m_GameTime as it stands at this call, so within this window the
                ' figure is between 7281 and 7940.
                BK.DrawString(Str(m_GameTime), fn, br1, pt8)
                BK.Dispose()
            End If

            If m_GameTime >= (391 + CutTime) And m_GameTime <= (400 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                BK.DrawImage(PicKirokuHyou1_1.Image, 275 - 14 * (m_GameTime - (391 + CutTime)), 575 - 4.5F * (m_GameTime - (391 + CutTime)), 28 * (m_GameTime - (391 + CutTime)), 9 * (m_GameTime - (391 + CutTime)))
                BK.Dispose()
            End If
            If m_GameTime >= (401 + CutTime) And m_GameTime <= (1030 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                BK.DrawImage(PicKirokuHyou1_1.Image, 135, 530, 280, 90)
                BK.Dispose()
            End If

            If m_GameTime >= (1031 + CutTime) And m_GameTime <= (1040 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                BK.DrawImage(PicKirokuHyou1_1.Image, 135 + 14 * (m_GameTime - (1031 + CutTime)), 530 + 4.5F * (m_GameTime - (1031 + CutTime)), 280 - 28 * (m_GameTime - (1031 + CutTime)), 90 - 9 * (m_GameTime - (1031 + CutTime)))
                BK.Dispose()
            End If

            'TOTAL
            If m_GameTime >= (401 + CutTime) And m_GameTime <= (1030 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                BK.DrawString("TOTAL : ", fn, br1, pt9)
                BK.Dispose()
            End If
            If m_GameTime >= (421 + CutTime) And m_GameTime <= (1020 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                ' TOTAL is the plain sum of the four shown values, including the current
                ' m_GameTime; for example, score 500, 12 kills and 3 items at frame 7321 give
                ' 7836.
                BK.DrawString(Str(m_Score + m_Gekituisuu + m_Itemusuu + m_GameTime), fn, br1, pt10)
                BK.Dispose()
            End If
            ' The fonts and the brush are released once, after every block above has finished with
            ' them.
            fn.Dispose()
            fn2.Dispose()
            br1.Dispose()


        End If

    End Sub
    Sub DisplayCompleteGameOverAll1_1(ByVal CanvasWork As Bitmap)

        '記録表示中
        If m_Back_No = 10 Then

            ' This offset places the banner sequence at frames 8100 to 8320, after the record
            ' table's last frame at 8030.
            Dim CutTime As Integer = 3990 '1ゲームの終了時間設定

            If m_GameTime >= (4110 + CutTime) And m_GameTime <= (4129 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                ' The banner grows from nothing about the screen centre (Screen_Width / 2, Screen_Height / 2). At
                ' offset 19 it is 522.5 by 228, and from the next frame it is the full 550 by 240.
                ' Fractional values are converted to Integer for Point and Size.
                BK.DrawImage(PicOverAll1_1.Image, New Rectangle(New Point((Screen_Width - 550) / 2 + 275 - 13.75 * (m_GameTime - (4110 + CutTime)), (Screen_Height - 240) / 2 + 120 - 6 * (m_GameTime - (4110 + CutTime))), New Size(27.5 * (m_GameTime - (4110 + CutTime)), 12 * (m_GameTime - (4110 + CutTime)))), New Rectangle(0, 0, 550, 240), System.Drawing.GraphicsUnit.Pixel) '縮小
                BK.Dispose()
            End If

            If m_GameTime >= (4130 + CutTime) And m_GameTime <= (4169 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                ' The banner is held full size and centred from 8120 to 8159; source and
                ' destination are both 550 by 240, so it is drawn unscaled.
                BK.DrawImage(PicOverAll1_1.Image, New Rectangle((Screen_Width - 550) / 2, (Screen_Height - 240) / 2, 550, 240), New Rectangle(0, 0, 550, 240), System.Drawing.GraphicsUnit.Pixel)
                BK.Dispose()

            End If

            If m_GameTime >= (4170 + CutTime) And m_GameTime <= (4270 + CutTime) Then
                Dim gr As Graphics
                Dim mtx As New Drawing2D.Matrix

                ' The angle rises 3.6 degrees per frame, so from 8160 to 8260 it turns from 0 to
                ' 360 degrees. That is one full clockwise turn on screen about the screen centre,
                ' ending upright.
                mtx.RotateAt(3.6 * (m_GameTime - (4170 + CutTime)), New Point(Screen_Width / 2, Screen_Height / 2))

                gr = Graphics.FromImage(CanvasWork)

                ' The transform applies only to what this Graphics draws. The Graphics is disposed
                ' straight after, so later draws on the bitmap are unrotated.
                gr.Transform = mtx


                gr.DrawImage(PicOverAll1_1.Image, New Rectangle((Screen_Width - 550) / 2, (Screen_Height - 240) / 2, 550, 240), New Rectangle(0, 0, 550, 240), System.Drawing.GraphicsUnit.Pixel)
                gr.Dispose()
                mtx.Dispose()


            End If

            If m_GameTime >= (4271 + CutTime) And m_GameTime <= (4310 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                ' Upright again from 8261 to 8300, matching the orientation at the end of the
                ' turn.
                BK.DrawImage(PicOverAll1_1.Image, New Rectangle((Screen_Width - 550) / 2, (Screen_Height - 240) / 2, 550, 240), New Rectangle(0, 0, 550, 240), System.Drawing.GraphicsUnit.Pixel)
                BK.Dispose()

            End If

            If m_GameTime >= (4311 + CutTime) And m_GameTime <= (4330 + CutTime) Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                ' Shrinks toward the centre by 27.5 by 12 per frame; at 8320 (offset 19) it is
                ' 27.5 by 12 before conversion to Integer, and nothing is drawn afterwards.
                BK.DrawImage(PicOverAll1_1.Image, New Rectangle(New Point((Screen_Width - 550) / 2 + 13.75 * (m_GameTime - (4311 + CutTime)), (Screen_Height - 240) / 2 + 6 * (m_GameTime - (4311 + CutTime))), New Size(550 - 27.5 * (m_GameTime - (4311 + CutTime)), 240 - 12 * (m_GameTime - (4311 + CutTime)))), New Rectangle(0, 0, 550, 240), System.Drawing.GraphicsUnit.Pixel) '縮小
                BK.Dispose()
            End If


        End If

    End Sub
    Sub DisplayStageNo1_1(ByVal CanvasWork As Bitmap)

        'ステージNO表示
        If m_Back_No >= 1 And m_Back_No <= 10 Then

            ' These windows are not shifted by any offset, so the caption shows in every stage
            ' from 1 to 10 at frames 471 to 600.
            If m_GameTime >= 471 And m_GameTime <= 500 Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                ' The source row picks this stage's caption from a strip of 300-by-50 rows; stage
                ' 3 reads y 100 to 150. The caption widens about x = 275 by 10 pixels per frame
                ' and is 290 wide at frame 500.
                BK.DrawImage(PicStageNo1_1.Image, New Rectangle(New Point(275 - 5 * (m_GameTime - 471), 335), New Size(10 * (m_GameTime - 471), 50)), New Rectangle(0, 50 * (m_Back_No - 1), 300, 50), System.Drawing.GraphicsUnit.Pixel)
                BK.Dispose()
            End If
            If m_GameTime >= 501 And m_GameTime <= 570 Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                ' 275 - 300 / 2 is 125; the caption is held at full width from 501 to 570.
                BK.DrawImage(PicStageNo1_1.Image, New Rectangle(New Point(275 - 300 / 2, 335), New Size(300, 50)), New Rectangle(0, 50 * (m_Back_No - 1), 300, 50), System.Drawing.GraphicsUnit.Pixel)
                BK.Dispose()
            End If
            If m_GameTime >= 571 And m_GameTime <= 600 Then
                Dim BK As Graphics = Graphics.FromImage(CanvasWork)
                ' Narrows symmetrically by 10 pixels per frame, down to 10 wide at frame 600.
                BK.DrawImage(PicStageNo1_1.Image, New Rectangle(New Point(275 - 300 / 2 + 5 * (m_GameTime - 571), 335), New Size(300 - 10 * (m_GameTime - 571), 50)), New Rectangle(0, 50 * (m_Back_No - 1), 300, 50), System.Drawing.GraphicsUnit.Pixel)
                BK.Dispose()
            End If

        End If

    End Sub

    'No.166追加ここから(ゲームオーバー時のCG絵表示処理追加)
    Sub DisplayGameOverCg1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image)

        'ゲームオーバーCGカットイン名表示部　登場時

        If ch_GameOver_cnt >= 241 And ch_GameOver_cnt <= 250 Then
            Dim BK As Graphics = Graphics.FromImage(CanvasWork)
            ' Timed by ch_GameOver_cnt, not m_GameTime. Only the top-left 550 by 320 of Img is
            ' drawn. It grows about (275, 398) by 55 by 32 per count, so at count 245 it is 220 by
            ' 128 at (165, 334).
            BK.DrawImage(Img, New Rectangle(New Point(275 - 55 / 2 * (ch_GameOver_cnt - 241), 398 - 16 * (ch_GameOver_cnt - 241)), New Size(55 * (ch_GameOver_cnt - 241), 32 * (ch_GameOver_cnt - 241))), New Rectangle(0, 0, 550, 4 * 80), System.Drawing.GraphicsUnit.Pixel)
            BK.Dispose()
        End If
        If ch_GameOver_cnt >= 251 And ch_GameOver_cnt <= 400 Then
            Dim BK As Graphics = Graphics.FromImage(CanvasWork)
            ' Full size from 251 to 400; this matches the growth formula at offset 10, so the
            ' picture does not jump.
            BK.DrawImage(Img, New Rectangle(New Point(0, 238), New Size(550, 320)), New Rectangle(0, 0, 550, 4 * 80), System.Drawing.GraphicsUnit.Pixel)
            BK.Dispose()
        End If
        'ゲームオーバーCGカットイン名表示部　退場時
        If ch_GameOver_cnt >= 401 And ch_GameOver_cnt <= 410 Then
            Dim BK As Graphics = Graphics.FromImage(CanvasWork)
            ' Mirror of the entrance: the picture shrinks back toward (275, 398) and is 55 by 32
            ' at count 410.
            BK.DrawImage(Img, New Rectangle(New Point(0 + 55 / 2 * (ch_GameOver_cnt - 401), 238 + 16 * (ch_GameOver_cnt - 401)), New Size(550 - 55 * (ch_GameOver_cnt - 401), 320 - 32 * (ch_GameOver_cnt - 401))), New Rectangle(0, 0, 550, 4 * 80), System.Drawing.GraphicsUnit.Pixel)
            BK.Dispose()
        End If

    End Sub

    'No.166追加ここまで

End Class
