' Draws timed banner pictures onto a shared canvas bitmap, choosing each pose purely from
' m_GameTime and, in every method but DisplayGameStart1_1, from m_Back_No. Each banner follows one
' 221-tick timeline. It grows out of the canvas center over 20 ticks, holds for 40, spins one full
' turn over 101, holds for 40 more and shrinks back into the center over 20, after which its
' method draws nothing. Plain and scaled frames go through DrawCanvasImage, while spin frames
' build their own Graphics with a rotation Matrix. The methods keep only locals, so any animation
' comes solely from m_GameTime changing between calls.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------------------------------------
    'ここからPlayMode1_1背景関連スプライトの定義---------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------
    '************************************************************************************************
    '************************************************************************************************

    '------------------------------------------------------------------------------------------------------------
    'ここからPlayMode1_1背景関連スプライト処理メソッドの定義---------------------------------------------------
    '------------------------------------------------------------------------------------------------------------
    '
    Public Sub DisplayGameStart1_1(ByVal CanvasWork As Bitmap) 'ゲームスタートポップスター表示処理
        ' Disp is the top-left corner of the destination rectangle; in the grow and shrink phases
        ' it moves as the size changes so the banner's center stays put.
        Dim Disp As System.Drawing.Point 'ディスプレー表示座標
        Dim DispSize As System.Drawing.Size 'ディスプレー表示サイズ
        ' NSetWith is a Double because 13.75 per tick gives fractional half-widths. With Option
        ' Strict Off it is narrowed implicitly when passed to Point and Size, rounding to the
        ' nearest even integer.
        Dim NSetWith As Double 'ゲームタイマー算出値（横幅）
        ' NSetHeight can stay an Integer because 6 per tick always gives whole pixels.
        Dim NSetHeight As Integer 'ゲームタイマー算出値（縦幅）
        Dim RG2 As Graphics
        ' The matrix and its pivot are used only in the spin phase and are rebuilt on every call.
        Dim matRot2 As Drawing2D.Matrix 'アフィン変換処理対応
        Dim PntR2 As System.Drawing.Point 'アフィン変換処理表示座標

        'タイマー表示210から229まで回転拡大
        If m_GameTime >= 210 And m_GameTime <= 229 Then
            ' 13.75 is 275 / 20, one twentieth of the half-width per tick. At 229 the half-width
            ' is 261.25, so the width 522.5 rounds to 522, and the full 550 appears only when the
            ' hold phase takes over at 230.
            NSetWith = 13.75 * (m_GameTime - 210)
            ' 6 is 120 / 20, so at 229 the height is 2 * 114 = 228 of the full 240.
            NSetHeight = 6 * (m_GameTime - 210)
            ' (Screen_Width - 550) / 2 + 275 reduces to Screen_Width / 2, so subtracting the half-size keeps the
            ' banner's center fixed at the canvas center while it grows from size 0 at 210.
            Disp = New System.Drawing.Point((Screen_Width - 550) / 2 + 275 - NSetWith, (Screen_Height - 240) / 2 + 120 - NSetHeight)
            ' At 210 both sizes are 0, so the first frame of the grow phase has a zero-sized
            ' destination rectangle.
            DispSize = New System.Drawing.Size(2 * NSetWith, 2 * NSetHeight)
            ' The source rectangle is always the whole 550 by 240 picture, so all scaling comes
            ' from the destination size alone.
            DrawCanvasImage(CanvasWork, PicStart1_1.Image, New Rectangle(Disp, DispSize), New Rectangle(New Point(0, 0), New Size(550, 240))) 'キャンバス描画（サイズ可変）
        End If

        '２６９止まり
        If m_GameTime >= 230 And m_GameTime <= 269 Then
            ' This is the full-size rectangle that the grow phase converges on and that the spin
            ' and shrink phases start from, so consecutive phases line up.
            Disp = New Point((Screen_Width - 550) / 2, (Screen_Height - 240) / 2)
            DrawCanvasImage(CanvasWork, PicStart1_1.Image, New Rectangle(Disp, New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240))) 'キャンバス描画
        End If

        '２７０ー３７０にかけて回転アフィン変換する
        If m_GameTime >= 270 And m_GameTime <= 370 Then
            ' The pivot is the canvas center, which is also the banner's center, so the banner
            ' turns in place.
            PntR2 = New Point(Screen_Width / 2, Screen_Height / 2)
            ' A new Matrix is built each frame, so the angle is absolute, taken from m_GameTime,
            ' and never accumulates across calls.
            matRot2 = New Drawing2D.Matrix()
            ' At 3.6 degrees per tick, 270 gives 0°, 320 gives 180° and 370 gives 360°. That last
            ' pose matches 0°, so the hand-off to the hold at 371 shows no jump.
            matRot2.RotateAt(3.6 * (m_GameTime - 270), PntR2) '回転角度と中心座標の指定
            ' This Graphics is separate from DrawCanvasImage's so that the rotation applies to
            ' this one draw only.
            RG2 = Graphics.FromImage(CanvasWork)
            ' The transform must be set before DrawImage. The coordinates passed afterward are the
            ' unrotated hold rectangle, and the matrix turns them about the pivot.
            RG2.Transform = matRot2
            Disp = New Point((Screen_Width - 550) / 2, (Screen_Height - 240) / 2)
            RG2.DrawImage(PicStart1_1.Image, New Rectangle(Disp, New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
            ' Both objects are disposed on every one of the 101 spin frames, since a new pair is
            ' created each call.
            RG2.Dispose()
            matRot2.Dispose()
        End If

        '３７１ー４１０止まり
        If m_GameTime >= 371 And m_GameTime <= 410 Then
            ' The second hold lasts 40 ticks, 371 to 410, and draws the same rectangle as the
            ' first.
            Disp = New Point((Screen_Width - 550) / 2, (Screen_Height - 240) / 2)
            DrawCanvasImage(CanvasWork, PicStart1_1.Image, New Rectangle(Disp, New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240))) 'キャンバス描画
        End If

        '４１１ー４３０まで縮小
        If m_GameTime >= 411 And m_GameTime <= 430 Then
            ' At 411 the offset is 0, so the shrink starts at full size. At 430 it is 261.25,
            ' leaving a width of 550 - 522.5 = 27.5, which rounds to 28, and a height of 240 - 228
            ' = 12. From 431 on no branch matches and the banner disappears.
            NSetWith = 13.75 * (m_GameTime - 411)
            NSetHeight = 6 * (m_GameTime - 411)
            ' The corner moves inward by the same amount that is taken off each side of the size,
            ' which keeps the center fixed while the banner shrinks.
            Disp = New Point((Screen_Width - 550) / 2 + NSetWith, (Screen_Height - 240) / 2 + NSetHeight)
            DispSize = New Size(550 - 2 * NSetWith, 240 - 2 * NSetHeight)
            DrawCanvasImage(CanvasWork, PicStart1_1.Image, New Rectangle(Disp, DispSize), New Rectangle(New Point(0, 0), New Size(550, 240))) 'キャンバス描画（サイズ可変）
        End If

    End Sub '1P用ゲームスタートポップスター表示処理(m_GameTime 210-430)  
    '*************************************************************************************************

    Public Sub DisplayWarning1_1(ByVal CanvasWork As Bitmap) 'ボス出現「WARNING!」ピクチャー表示処理
        ' The locals mirror those in DisplayGameStart1_1; only the image, the time window and the
        ' m_Back_No gate differ.
        Dim Disp As System.Drawing.Point 'ディスプレー表示座標
        Dim DispSize As System.Drawing.Size 'ディスプレー表示サイズ
        Dim NSetWith As Double 'ゲームタイマー算出値（横幅）
        Dim NSetHeight As Integer 'ゲームタイマー算出値（縦幅）
        Dim RG2 As Graphics
        Dim matRot2 As Drawing2D.Matrix 'アフィン変換処理対応
        Dim PntR2 As System.Drawing.Point 'アフィン変換処理表示座標

        ' Only values 1 through 9 pass this gate. At 10, DisplayFinalWarning1_1 uses the same 2210
        ' to 2430 window, so the two methods never both draw in one frame.
        If m_Back_No >= 1 And m_Back_No <= 9 Then
            'タイマー表示2210から2229まで回転拡大
            If m_GameTime >= 2210 And m_GameTime <= 2229 Then
                ' This is the start banner's timeline shifted by 2000 ticks: grow from 2210 to
                ' 2229, hold until 2269, spin from 2270 to 2370, hold until 2410 and shrink from
                ' 2411 to 2430.
                NSetWith = 13.75 * (m_GameTime - 2210)
                NSetHeight = 6 * (m_GameTime - 2210)
                Disp = New System.Drawing.Point((Screen_Width - 550) / 2 + 275 - NSetWith, (Screen_Height - 240) / 2 + 120 - NSetHeight)
                DispSize = New System.Drawing.Size(2 * NSetWith, 2 * NSetHeight)
                DrawCanvasImage(CanvasWork, PicWarning1_1.Image, New Rectangle(Disp, DispSize), New Rectangle(New Point(0, 0), New Size(550, 240))) 'キャンバス描画（サイズ可変）
            End If

            '２２６９止まり
            If m_GameTime >= 2230 And m_GameTime <= 2269 Then
                Disp = New Point((Screen_Width - 550) / 2, (Screen_Height - 240) / 2)
                DrawCanvasImage(CanvasWork, PicWarning1_1.Image, New Rectangle(Disp, New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240))) 'キャンバス描画
            End If

            '２２７０ー２３７０にかけて回転アフィン変換する
            If m_GameTime >= 2270 And m_GameTime <= 2370 Then
                PntR2 = New Point(Screen_Width / 2, Screen_Height / 2)
                matRot2 = New Drawing2D.Matrix()
                ' Counting from 2270 makes the angle 0° when the spin starts and 360° at 2370.
                matRot2.RotateAt(3.6 * (m_GameTime - 2270), PntR2) '回転角度と中心座標の指定
                RG2 = Graphics.FromImage(CanvasWork)
                RG2.Transform = matRot2
                Disp = New Point((Screen_Width - 550) / 2, (Screen_Height - 240) / 2)
                RG2.DrawImage(PicWarning1_1.Image, New Rectangle(Disp, New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                RG2.Dispose()
                matRot2.Dispose()
            End If

            '２３７１ー２４１０止まり
            If m_GameTime >= 2371 And m_GameTime <= 2410 Then
                Disp = New Point((Screen_Width - 550) / 2, (Screen_Height - 240) / 2)
                DrawCanvasImage(CanvasWork, PicWarning1_1.Image, New Rectangle(Disp, New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240))) 'キャンバス描画
            End If

            '２４１１ー２４３０まで縮小
            If m_GameTime >= 2411 And m_GameTime <= 2430 Then
                ' Shrink arithmetic matches the start banner with a base of 2411, ending 28 by 12
                ' at 2430.
                NSetWith = 13.75 * (m_GameTime - 2411)
                NSetHeight = 6 * (m_GameTime - 2411)
                Disp = New Point((Screen_Width - 550) / 2 + NSetWith, (Screen_Height - 240) / 2 + NSetHeight)
                DispSize = New Size(550 - 2 * NSetWith, 240 - 2 * NSetHeight)
                DrawCanvasImage(CanvasWork, PicWarning1_1.Image, New Rectangle(Disp, DispSize), New Rectangle(New Point(0, 0), New Size(550, 240))) 'キャンバス描画（サイズ可変）
            End If

        End If

    End Sub '1P用ボス出現「WARNING!」ピクチャー表示処理(m_GameTime 2210-2430)  
    '*************************************************************************************************

    Public Sub DisplayGameClear1_1(ByVal CanvasWork As Bitmap) 'ボス撃破ステージクリア「STAGE CLEAR!」ピクチャー表示処理
        Dim Disp As System.Drawing.Point 'ディスプレー表示座標
        Dim DispSize As System.Drawing.Size 'ディスプレー表示サイズ
        Dim NSetWith As Double 'ゲームタイマー算出値（横幅）
        Dim NSetHeight As Integer 'ゲームタイマー算出値（縦幅）
        Dim RG2 As Graphics
        Dim matRot2 As Drawing2D.Matrix 'アフィン変換処理対応
        Dim PntR2 As System.Drawing.Point 'アフィン変換処理表示座標

        ' This method draws only while m_Back_No is 1 through 9. It shares the 3810 to 4030 window
        ' with DisplayGameClearAll1_1, which draws only at 10.
        If m_Back_No >= 1 And m_Back_No <= 9 Then
            'タイマー表示3810から3829まで回転拡大
            If m_GameTime >= 3810 And m_GameTime <= 3829 Then
                ' This timeline is the start banner's shifted by 3600 ticks.
                NSetWith = 13.75 * (m_GameTime - 3810)
                NSetHeight = 6 * (m_GameTime - 3810)
                Disp = New System.Drawing.Point((Screen_Width - 550) / 2 + 275 - NSetWith, (Screen_Height - 240) / 2 + 120 - NSetHeight)
                DispSize = New System.Drawing.Size(2 * NSetWith, 2 * NSetHeight)
                DrawCanvasImage(CanvasWork, PicClear1_1.Image, New Rectangle(Disp, DispSize), New Rectangle(New Point(0, 0), New Size(550, 240))) 'キャンバス描画（サイズ可変）
            End If

            '３８６９止まり
            If m_GameTime >= 3830 And m_GameTime <= 3869 Then
                Disp = New Point((Screen_Width - 550) / 2, (Screen_Height - 240) / 2)
                DrawCanvasImage(CanvasWork, PicClear1_1.Image, New Rectangle(Disp, New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240))) 'キャンバス描画
            End If

            '３８７０ー３９７０にかけて回転アフィン変換する
            If m_GameTime >= 3870 And m_GameTime <= 3970 Then
                PntR2 = New Point(Screen_Width / 2, Screen_Height / 2)
                matRot2 = New Drawing2D.Matrix()
                ' The angle is counted from 2270, not 3870. Since 3.6 * 1600 = 5760° is exactly 16
                ' full turns, each frame still shows the same pose as counting from 3870: 0° at
                ' 3870 and one extra turn by 3970. That holds only while the gap between the two
                ' bases stays a multiple of 100 ticks.
                matRot2.RotateAt(3.6 * (m_GameTime - 2270), PntR2) '回転角度と中心座標の指定
                RG2 = Graphics.FromImage(CanvasWork)
                RG2.Transform = matRot2
                Disp = New Point((Screen_Width - 550) / 2, (Screen_Height - 240) / 2)
                RG2.DrawImage(PicClear1_1.Image, New Rectangle(Disp, New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                RG2.Dispose()
                matRot2.Dispose()
            End If

            '３９７１ー４０１０止まり
            If m_GameTime >= 3971 And m_GameTime <= 4010 Then
                Disp = New Point((Screen_Width - 550) / 2, (Screen_Height - 240) / 2)
                DrawCanvasImage(CanvasWork, PicClear1_1.Image, New Rectangle(Disp, New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240))) 'キャンバス描画
            End If

            '４０１１ー４０３０まで縮小
            If m_GameTime >= 4011 And m_GameTime <= 4030 Then
                ' At 4030 the banner is down to 28 by 12; after that none of these ranges match.
                NSetWith = 13.75 * (m_GameTime - 4011)
                NSetHeight = 6 * (m_GameTime - 4011)
                Disp = New Point((Screen_Width - 550) / 2 + NSetWith, (Screen_Height - 240) / 2 + NSetHeight)
                DispSize = New Size(550 - 2 * NSetWith, 240 - 2 * NSetHeight)
                DrawCanvasImage(CanvasWork, PicClear1_1.Image, New Rectangle(Disp, DispSize), New Rectangle(New Point(0, 0), New Size(550, 240))) 'キャンバス描画（サイズ可変）
            End If

        End If

    End Sub '1P用ボス撃破ステージクリア「STAGE CLEAR!」ピクチャー表示処理(m_GameTime 3810-4030)  
    '*************************************************************************************************

    Public Sub DisplayNextStage1_1(ByVal CanvasWork As Bitmap) 'ボス撃破ステージクリア「NEXT STAGE!」ピクチャー表示処理
        Dim Disp As System.Drawing.Point 'ディスプレー表示座標
        Dim DispSize As System.Drawing.Size 'ディスプレー表示サイズ
        Dim NSetWith As Double 'ゲームタイマー算出値（横幅）
        ' The height rate and range match the full banners, so both halves grow and shrink
        ' vertically in step with them.
        Dim NSetHeight As Integer 'ゲームタイマー算出値（縦幅）
        Dim RG2 As Graphics
        Dim matRot2 As Drawing2D.Matrix 'アフィン変換処理対応
        Dim PntR2 As System.Drawing.Point 'アフィン変換処理表示座標

        'タイマー表示4110から4129まで回転拡大
        If m_Back_No >= 1 And m_Back_No <= 9 Then
            ' The NEXT STAGE image is split at x = 274 into two halves that are drawn and spun
            ' separately. This first set of blocks handles the left half, whose right edge sits at
            ' the canvas center, since Screen_Width / 2 - 274 + 274 = Screen_Width / 2.
            If m_GameTime >= 4110 And m_GameTime <= 4129 Then
                ' At 6.85 per tick the half-width is 130.15 at 4129, so the half reaches 260.3
                ' wide, rounded to 260, before snapping to 274 at 4130. Its center stays at Screen_Width /
                ' 2 - 137 throughout.
                NSetWith = 6.85 * (m_GameTime - 4110)
                ' The height follows the same 6 per tick as the other banners, reaching 228 at
                ' 4129.
                NSetHeight = 6 * (m_GameTime - 4110)
                Disp = New System.Drawing.Point((Screen_Width - 274) / 2 - 137 + 137 - NSetWith, (Screen_Height - 240) / 2 + 120 - NSetHeight)
                DispSize = New System.Drawing.Size(2 * NSetWith, 2 * NSetHeight)
                ' The source rectangle takes only columns 0 to 273 of PicNext1_1.Image.
                DrawCanvasImage(CanvasWork, PicNext1_1.Image, New Rectangle(Disp, DispSize), New Rectangle(New Point(0, 0), New Size(274, 240))) 'キャンバス描画（サイズ可変）
            End If

            '４１６９止まり
            If m_GameTime >= 4130 And m_GameTime <= 4169 Then
                ' At full size the left half spans Screen_Width / 2 - 274 to Screen_Width / 2,
                ' ending at the center line.
                Disp = New Point((Screen_Width - 274) / 2 - 137, (Screen_Height - 240) / 2)
                DrawCanvasImage(CanvasWork, PicNext1_1.Image, New Rectangle(Disp, New Size(274, 240)), New Rectangle(New Point(0, 0), New Size(274, 240))) 'キャンバス描画
            End If

            '４１７０ー４２７０にかけて回転アフィン変換する
            If m_GameTime >= 4170 And m_GameTime <= 4270 Then
                ' The pivot is a quarter of the canvas width, while this left half is centered at
                ' Screen_Width / 2 - 137. The two coincide only when Screen_Width is 548; with any other width the
                ' half swings around a point off its own center. The angle is negated so the left
                ' half turns counterclockwise, against the right half.
                PntR2 = New Point(Screen_Width / 4, Screen_Height / 2)
                matRot2 = New Drawing2D.Matrix()
                matRot2.RotateAt((-1) * 3.6 * (m_GameTime - 4170), PntR2) '回転角度と中心座標の指定
                RG2 = Graphics.FromImage(CanvasWork)
                RG2.Transform = matRot2
                ' The draw coordinates are the unrotated hold rectangle; only the matrix makes the
                ' half turn.
                Disp = New Point((Screen_Width - 274) / 2 - 137, (Screen_Height - 240) / 2)
                RG2.DrawImage(PicNext1_1.Image, New Rectangle(Disp, New Size(274, 240)), New Rectangle(New Point(0, 0), New Size(274, 240)), GraphicsUnit.Pixel)
                RG2.Dispose()
                matRot2.Dispose()
            End If

            '４２７１ー４３１０止まり
            If m_GameTime >= 4271 And m_GameTime <= 4310 Then
                Disp = New Point((Screen_Width - 274) / 2 - 137, (Screen_Height - 240) / 2)
                DrawCanvasImage(CanvasWork, PicNext1_1.Image, New Rectangle(Disp, New Size(274, 240)), New Rectangle(New Point(0, 0), New Size(274, 240))) 'キャンバス描画
            End If

            '４３１１ー４３３０まで縮小
            If m_GameTime >= 4311 And m_GameTime <= 4330 Then
                ' 6.85 is 137 / 20. At 4330 the width is 274 - 260.3 = 13.7, which rounds to 14,
                ' and the height is 12.
                NSetWith = 6.85 * (m_GameTime - 4311)
                NSetHeight = 6 * (m_GameTime - 4311)
                ' The corner moves right by the same amount the width loses on each side, keeping
                ' the left half centered at Screen_Width / 2 - 137.
                Disp = New Point((Screen_Width - 274) / 2 - 137 + NSetWith, (Screen_Height - 240) / 2 + NSetHeight)
                DispSize = New Size(274 - 2 * NSetWith, 240 - 2 * NSetHeight)
                DrawCanvasImage(CanvasWork, PicNext1_1.Image, New Rectangle(Disp, DispSize), New Rectangle(New Point(0, 0), New Size(274, 240))) 'キャンバス描画（サイズ可変）
            End If


            'タイマー表示4110から4129まで回転拡大
            If m_GameTime >= 4110 And m_GameTime <= 4129 Then
                ' The right-half blocks reuse the left half's time windows, so both halves animate
                ' in the same frame. Being drawn second, the right half paints over the left
                ' wherever the two overlap.
                NSetWith = 6.85 * (m_GameTime - 4110)
                NSetHeight = 6 * (m_GameTime - 4110)
                ' The two + 137 terms put this half's center at Screen_Width / 2 + 137, mirroring
                ' the left half about the canvas center.
                Disp = New System.Drawing.Point((Screen_Width - 274) / 2 + 137 + 137 - NSetWith, (Screen_Height - 240) / 2 + 120 - NSetHeight)
                DispSize = New System.Drawing.Size(2 * NSetWith, 2 * NSetHeight)
                ' The source starts at column 274, so this half draws columns 274 to 547 of the
                ' same picture.
                DrawCanvasImage(CanvasWork, PicNext1_1.Image, New Rectangle(Disp, DispSize), New Rectangle(New Point(274, 0), New Size(274, 240))) 'キャンバス描画（サイズ可変）
            End If

            '４１６９止まり
            If m_GameTime >= 4130 And m_GameTime <= 4169 Then
                ' The right half spans Screen_Width / 2 to Screen_Width / 2 + 274, so its left
                ' edge meets the left half's right edge at the center line.
                Disp = New Point((Screen_Width - 274) / 2 + 137, (Screen_Height - 240) / 2)
                DrawCanvasImage(CanvasWork, PicNext1_1.Image, New Rectangle(Disp, New Size(274, 240)), New Rectangle(New Point(274, 0), New Size(274, 240))) 'キャンバス描画
            End If

            '４１７０ー４２７０にかけて回転アフィン変換する
            If m_GameTime >= 4170 And m_GameTime <= 4270 Then
                ' This mirrors the left-half pivot. Three quarters of the width matches the right
                ' half's center, Screen_Width / 2 + 137, only when Screen_Width is 548. This half turns clockwise.
                PntR2 = New Point(Screen_Width * 3 / 4, Screen_Height / 2)
                matRot2 = New Drawing2D.Matrix()
                ' This angle has the same size as the left half's but the opposite sign. At 4270
                ' both reach a full turn and line up again for the hold at 4271.
                matRot2.RotateAt(3.6 * (m_GameTime - 4170), PntR2) '回転角度と中心座標の指定
                RG2 = Graphics.FromImage(CanvasWork)
                RG2.Transform = matRot2
                Disp = New Point((Screen_Width - 274) / 2 + 137, (Screen_Height - 240) / 2)
                ' The draw coordinates are again the unrotated hold rectangle for this half.
                RG2.DrawImage(PicNext1_1.Image, New Rectangle(Disp, New Size(274, 240)), New Rectangle(New Point(274, 0), New Size(274, 240)), GraphicsUnit.Pixel)
                RG2.Dispose()
                matRot2.Dispose()
            End If

            '４２７１ー４３１０止まり
            If m_GameTime >= 4271 And m_GameTime <= 4310 Then
                Disp = New Point((Screen_Width - 274) / 2 + 137, (Screen_Height - 240) / 2)
                DrawCanvasImage(CanvasWork, PicNext1_1.Image, New Rectangle(Disp, New Size(274, 240)), New Rectangle(New Point(274, 0), New Size(274, 240))) 'キャンバス描画
            End If

            '４３１１ー４３３０まで縮小
            If m_GameTime >= 4311 And m_GameTime <= 4330 Then
                NSetWith = 6.85 * (m_GameTime - 4311)
                NSetHeight = 6 * (m_GameTime - 4311)
                ' As with the left half, the corner moves inward by the amount the width loses on
                ' each side, ending 14 by 12 at 4330.
                Disp = New Point((Screen_Width - 274) / 2 + 137 + NSetWith, (Screen_Height - 240) / 2 + NSetHeight)
                DispSize = New Size(274 - 2 * NSetWith, 240 - 2 * NSetHeight)
                DrawCanvasImage(CanvasWork, PicNext1_1.Image, New Rectangle(Disp, DispSize), New Rectangle(New Point(274, 0), New Size(274, 240))) 'キャンバス描画（サイズ可変）
            End If

        End If

    End Sub '1P用ボス撃破ステージクリア「NEXT STAGE!」ピクチャー表示処理(m_GameTime 4110-4330)  
    '*************************************************************************************************

    Public Sub DisplayFinalWarning1_1(ByVal CanvasWork As Bitmap) 'ラストボス出現「FINAL WARNING!」ピクチャー表示処理
        Dim Disp As System.Drawing.Point 'ディスプレー表示座標
        Dim DispSize As System.Drawing.Size 'ディスプレー表示サイズ
        Dim NSetWith As Double 'ゲームタイマー算出値（横幅）
        Dim NSetHeight As Integer 'ゲームタイマー算出値（縦幅）
        Dim RG2 As Graphics
        Dim matRot2 As Drawing2D.Matrix 'アフィン変換処理対応
        Dim PntR2 As System.Drawing.Point 'アフィン変換処理表示座標

        ' This banner draws only when m_Back_No is exactly 10, the one value the DisplayWarning1_1
        ' gate excludes.
        If m_Back_No = 10 Then
            'タイマー表示2210から2229まで回転拡大
            If m_GameTime >= 2210 And m_GameTime <= 2229 Then
                NSetWith = 13.75 * (m_GameTime - 2210)
                NSetHeight = 6 * (m_GameTime - 2210)
                Disp = New System.Drawing.Point((Screen_Width - 550) / 2 + 275 - NSetWith, (Screen_Height - 240) / 2 + 120 - NSetHeight)
                DispSize = New System.Drawing.Size(2 * NSetWith, 2 * NSetHeight)
                DrawCanvasImage(CanvasWork, PicFinalWarning1_1.Image, New Rectangle(Disp, DispSize), New Rectangle(New Point(0, 0), New Size(550, 240))) 'キャンバス描画（サイズ可変）
            End If

            '２２６９止まり
            If m_GameTime >= 2230 And m_GameTime <= 2269 Then
                Disp = New Point((Screen_Width - 550) / 2, (Screen_Height - 240) / 2)
                DrawCanvasImage(CanvasWork, PicFinalWarning1_1.Image, New Rectangle(Disp, New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240))) 'キャンバス描画
            End If

            '２２７０ー２３７０にかけて回転アフィン変換する
            If m_GameTime >= 2270 And m_GameTime <= 2370 Then
                PntR2 = New Point(Screen_Width / 2, Screen_Height / 2)
                matRot2 = New Drawing2D.Matrix()
                ' The spin runs from 0° at 2270 to 360° at 2370, the same as in DisplayWarning1_1.
                matRot2.RotateAt(3.6 * (m_GameTime - 2270), PntR2) '回転角度と中心座標の指定
                RG2 = Graphics.FromImage(CanvasWork)
                RG2.Transform = matRot2
                Disp = New Point((Screen_Width - 550) / 2, (Screen_Height - 240) / 2)
                RG2.DrawImage(PicFinalWarning1_1.Image, New Rectangle(Disp, New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                RG2.Dispose()
                matRot2.Dispose()
            End If

            '２３７１ー２４１０止まり
            If m_GameTime >= 2371 And m_GameTime <= 2410 Then
                Disp = New Point((Screen_Width - 550) / 2, (Screen_Height - 240) / 2)
                DrawCanvasImage(CanvasWork, PicFinalWarning1_1.Image, New Rectangle(Disp, New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240))) 'キャンバス描画
            End If

            '２４１１ー２４３０まで縮小
            If m_GameTime >= 2411 And m_GameTime <= 2430 Then
                NSetWith = 13.75 * (m_GameTime - 2411)
                NSetHeight = 6 * (m_GameTime - 2411)
                ' The shrink ends at 2430, after which none of these ranges match.
                Disp = New Point((Screen_Width - 550) / 2 + NSetWith, (Screen_Height - 240) / 2 + NSetHeight)
                DispSize = New Size(550 - 2 * NSetWith, 240 - 2 * NSetHeight)
                DrawCanvasImage(CanvasWork, PicFinalWarning1_1.Image, New Rectangle(Disp, DispSize), New Rectangle(New Point(0, 0), New Size(550, 240))) 'キャンバス描画（サイズ可変）
            End If

        End If

    End Sub '1P用ラストボス出現「FINAL WARNING!」ピクチャー表示処理(m_GameTime 2210-2430)  
    '*************************************************************************************************

    Public Sub DisplayGameClearAll1_1(ByVal CanvasWork As Bitmap) 'ラストボス撃破完全クリア「GAME CLEAR」ピクチャー表示処理
        Dim Disp As System.Drawing.Point 'ディスプレー表示座標
        Dim DispSize As System.Drawing.Size 'ディスプレー表示サイズ
        Dim NSetWith As Double 'ゲームタイマー算出値（横幅）
        Dim NSetHeight As Integer 'ゲームタイマー算出値（縦幅）
        Dim RG2 As Graphics
        Dim matRot2 As Drawing2D.Matrix 'アフィン変換処理対応
        Dim PntR2 As System.Drawing.Point 'アフィン変換処理表示座標

        ' This banner draws only when m_Back_No is exactly 10, the complement of the
        ' DisplayGameClear1_1 gate within the same window.
        If m_Back_No = 10 Then
            'タイマー表示3810から3829まで回転拡大
            If m_GameTime >= 3810 And m_GameTime <= 3829 Then
                NSetWith = 13.75 * (m_GameTime - 3810)
                NSetHeight = 6 * (m_GameTime - 3810)
                Disp = New System.Drawing.Point((Screen_Width - 550) / 2 + 275 - NSetWith, (Screen_Height - 240) / 2 + 120 - NSetHeight)
                DispSize = New System.Drawing.Size(2 * NSetWith, 2 * NSetHeight)
                DrawCanvasImage(CanvasWork, PicClearAll1_1.Image, New Rectangle(Disp, DispSize), New Rectangle(New Point(0, 0), New Size(550, 240))) 'キャンバス描画（サイズ可変）
            End If

            '３８６９止まり
            If m_GameTime >= 3830 And m_GameTime <= 3869 Then
                Disp = New Point((Screen_Width - 550) / 2, (Screen_Height - 240) / 2)
                DrawCanvasImage(CanvasWork, PicClearAll1_1.Image, New Rectangle(Disp, New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240))) 'キャンバス描画
            End If

            '３８７０ー３９７０にかけて回転アフィン変換する
            If m_GameTime >= 3870 And m_GameTime <= 3970 Then
                PntR2 = New Point(Screen_Width / 2, Screen_Height / 2)
                matRot2 = New Drawing2D.Matrix()
                ' As in DisplayGameClear1_1, counting from 2270 adds exactly 16 full turns, so the
                ' pose at 3870 is 0° and the spin matches the other banners frame for frame.
                matRot2.RotateAt(3.6 * (m_GameTime - 2270), PntR2) '回転角度と中心座標の指定
                RG2 = Graphics.FromImage(CanvasWork)
                RG2.Transform = matRot2
                Disp = New Point((Screen_Width - 550) / 2, (Screen_Height - 240) / 2)
                RG2.DrawImage(PicClearAll1_1.Image, New Rectangle(Disp, New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                RG2.Dispose()
                matRot2.Dispose()
            End If

            '３９７１ー４０１０止まり
            If m_GameTime >= 3971 And m_GameTime <= 4010 Then
                Disp = New Point((Screen_Width - 550) / 2, (Screen_Height - 240) / 2)
                DrawCanvasImage(CanvasWork, PicClearAll1_1.Image, New Rectangle(Disp, New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240))) 'キャンバス描画
            End If

            '４０１１ー４０３０まで縮小
            If m_GameTime >= 4011 And m_GameTime <= 4030 Then
                ' At 4011 the banner is full size; at 4030 it is 28 by 12, and it vanishes from
                ' 4031.
                NSetWith = 13.75 * (m_GameTime - 4011)
                NSetHeight = 6 * (m_GameTime - 4011)
                Disp = New Point((Screen_Width - 550) / 2 + NSetWith, (Screen_Height - 240) / 2 + NSetHeight)
                DispSize = New Size(550 - 2 * NSetWith, 240 - 2 * NSetHeight)
                DrawCanvasImage(CanvasWork, PicClearAll1_1.Image, New Rectangle(Disp, DispSize), New Rectangle(New Point(0, 0), New Size(550, 240))) 'キャンバス描画（サイズ可変）
            End If

        End If

    End Sub '1P用ラストボス撃破クリア「GAME CLEAR」ピクチャー表示処理(m_GameTime 3810-4030)  
    '*************************************************************************************************


    Private Sub DrawCanvasImage(ByVal CanvasWork As Bitmap, ByVal SrcImage As Image, ByVal DestRect As Rectangle, ByVal SrcRect As Rectangle) 'キャンバス描画共通処理
        ' Each call opens its own Graphics on CanvasWork with no transform set, so the rotation
        ' used in the spin blocks never carries over. The Using block disposes it even if
        ' DrawImage throws.
        Using G As Graphics = Graphics.FromImage(CanvasWork)
            ' With GraphicsUnit.Pixel the source rectangle is read in image pixels and stretched
            ' or squeezed to fill DestRect, which is how the grow and shrink phases scale the
            ' banner.
            G.DrawImage(SrcImage, DestRect, SrcRect, GraphicsUnit.Pixel)
        End Using
    End Sub

End Class
