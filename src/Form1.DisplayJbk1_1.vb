' Draws one enemy formation onto the given bitmap for the current frame, and advances the counters
' that animate it. Nothing is drawn unless the background number, the game time window and the
' active flag all match. The persistent fields ch_Jbk1_1_Rt1_1 to Rt1_4 form a step counter and
' three pose values. Ships 1 and 2 share one repeating cycle, and ship 3 uses a longer one.
' m_Jiki_No then picks one of three layouts, each with two arms that rotate about a pivot while
' firing a jittering laser. Each call moves the animation one step, so it is meant to run once per
' frame in time order.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Updates the counters before drawing, so the pose drawn is the one for this call's step.
	''' Pieces drawn later in the body paint over earlier ones. Launch pads come first, then each
	''' rotated arm with its laser, then the unrotated body.
	''' </summary>
	Public Sub DisplayJbk1_1(ByVal CanvasWork As System.Drawing.Bitmap)
        ' Each arm gets a new Random. Next(12) - Next(12) gives an x jitter of -11 to 11. Next(24)
        ' - Next(24) gives a width jitter of -23 to 23, so the 120-wide laser is drawn 97 to 143
        ' wide and flickers from frame to frame.
        Dim rnd1 As System.Random
        Dim rnd2 As System.Random
        '雑魚１オブジェクト表示
        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then
            ' In VB And binds tighter than Or, so this reads as 201..701 or 2801..3971. Outside
            ' both windows the method returns without touching the counters, so they keep their
            ' values until the next window.
            If ((m_GameTime >= 201 And m_GameTime <= 701 Or m_GameTime >= 2801 And m_GameTime <= 3971)) Then

                ' The active flag gates the counter updates as well as the drawing. While it is
                ' not 1, the animation does not advance.
                If ch_Jbk1_1_Active = 1 Then
                    ' Ships 1 and 2 share one cycle driven by Rt1_1. Steps 1-10 raise Rt1_2 by 2
                    ' each, 11-20 raise Rt1_3, and 21-30 raise Rt1_4. Steps 31-40 hold. Steps
                    ' 41-70 lower Rt1_4, Rt1_3 and Rt1_2 in that order, and 71-80 hold. Starting
                    ' from 0, each pose value peaks at 20 and returns to 0, for a net change of
                    ' zero per cycle.
                    If m_Jiki_No = 1 Or m_Jiki_No = 2 Then
                        If m_GameTime >= 291 And m_GameTime <= 600 Then ch_Jbk1_1_Rt1_1 += 1
                        ' Setting 90 here is caught by the reset to 0 below in the same call. Step
                        ' 0 matches no range, so from 601 to 701 the pose stays where it was.
                        If m_GameTime >= 601 And m_GameTime <= 701 Then ch_Jbk1_1_Rt1_1 = 90
                        ' Counting restarts at 2801. The outer time check stops calls after 3971,
                        ' so that is the last step taken.
                        If m_GameTime >= 2801 And m_GameTime <= 4001 Then ch_Jbk1_1_Rt1_1 += 1
                        ' Worked example: after step 10 Rt1_2 is 2 × 10 = 20. Rt1_3 does not start
                        ' moving until step 11.
                        If ch_Jbk1_1_Rt1_1 >= 1 And ch_Jbk1_1_Rt1_1 <= 10 Then ch_Jbk1_1_Rt1_2 += 2
                        If ch_Jbk1_1_Rt1_1 >= 11 And ch_Jbk1_1_Rt1_1 <= 20 Then ch_Jbk1_1_Rt1_3 += 2
                        If ch_Jbk1_1_Rt1_1 >= 21 And ch_Jbk1_1_Rt1_1 <= 30 Then ch_Jbk1_1_Rt1_4 += 2
                        If ch_Jbk1_1_Rt1_1 >= 41 And ch_Jbk1_1_Rt1_1 <= 50 Then ch_Jbk1_1_Rt1_4 -= 2
                        If ch_Jbk1_1_Rt1_1 >= 51 And ch_Jbk1_1_Rt1_1 <= 60 Then ch_Jbk1_1_Rt1_3 -= 2
                        If ch_Jbk1_1_Rt1_1 >= 61 And ch_Jbk1_1_Rt1_1 <= 70 Then ch_Jbk1_1_Rt1_2 -= 2
                        ' Because the reset happens after the increments, the step values seen
                        ' while drawing run 1..80 and then 0. The next call makes it 1 again, so
                        ' one cycle spans 81 calls.
                        If ch_Jbk1_1_Rt1_1 >= 81 Then
                            ch_Jbk1_1_Rt1_1 = 0
                        End If
                    End If
                    ' Ship 3 uses a 90-step cycle. Its counters are reset at the start of each
                    ' time window rather than carried over.
                    If m_Jiki_No = 3 Then
                        If m_GameTime = 290 Then
                            ' Starting at -70 delays motion. Rt1_1 reaches 1 at game time 361, so
                            ' the formation holds still for the first 70 steps of the window.
                            ch_Jbk1_1_Rt1_1 = -70
                            ch_Jbk1_1_Rt1_2 = 0
                            ch_Jbk1_1_Rt1_3 = 0
                            ch_Jbk1_1_Rt1_4 = 0
                        End If
                        ' The extra step in Rt1_4's swing makes this cycle ten steps longer than
                        ' ships 1 and 2.
                        If m_GameTime >= 291 And m_GameTime <= 680 Then ch_Jbk1_1_Rt1_1 += 1
                        ' As with ships 1 and 2, 100 is reset to 0 at once by the check at the
                        ' end. From 681 to 701 no pose value changes.
                        If m_GameTime >= 681 And m_GameTime <= 701 Then ch_Jbk1_1_Rt1_1 = 100
                        If m_GameTime = 2801 Then
                            ch_Jbk1_1_Rt1_1 = -70
                            ch_Jbk1_1_Rt1_2 = 0
                            ch_Jbk1_1_Rt1_3 = 0
                            ch_Jbk1_1_Rt1_4 = 0
                        End If
                        ' Starts at 2802 because 2801 is the reset step, mirroring 290 and 291 in
                        ' the first window.
                        If m_GameTime >= 2802 And m_GameTime <= 4001 Then ch_Jbk1_1_Rt1_1 += 1
                        If ch_Jbk1_1_Rt1_1 >= 1 And ch_Jbk1_1_Rt1_1 <= 10 Then ch_Jbk1_1_Rt1_2 += 2
                        If ch_Jbk1_1_Rt1_1 >= 11 And ch_Jbk1_1_Rt1_1 <= 20 Then ch_Jbk1_1_Rt1_3 += 2
                        ' Rt1_4 only swings inside these sub-windows. From 581 to 680 it holds its
                        ' last value while Rt1_2 and Rt1_3 keep cycling.
                        If m_GameTime >= 291 And m_GameTime <= 580 Or m_GameTime >= 2802 And m_GameTime <= 3971 Then
                            ' Traced from 0: steps 21-30 give +20, 41-50 bring it back to 0, 51-60
                            ' take it to -20, and 61-70 return it to 0. The arms swing one way and
                            ' then the other.
                            If ch_Jbk1_1_Rt1_1 >= 21 And ch_Jbk1_1_Rt1_1 <= 30 Then ch_Jbk1_1_Rt1_4 += 2
                            If ch_Jbk1_1_Rt1_1 >= 41 And ch_Jbk1_1_Rt1_1 <= 50 Then ch_Jbk1_1_Rt1_4 -= 2
                            If ch_Jbk1_1_Rt1_1 >= 51 And ch_Jbk1_1_Rt1_1 <= 60 Then ch_Jbk1_1_Rt1_4 -= 2
                            If ch_Jbk1_1_Rt1_1 >= 61 And ch_Jbk1_1_Rt1_1 <= 70 Then ch_Jbk1_1_Rt1_4 += 2
                        End If
                        ' Unwinding runs in reverse order of the build-up, Rt1_3 then Rt1_2. Both
                        ' are back to 0 by step 90, and step 91 restarts the cycle.
                        If ch_Jbk1_1_Rt1_1 >= 71 And ch_Jbk1_1_Rt1_1 <= 80 Then ch_Jbk1_1_Rt1_3 -= 2
                        If ch_Jbk1_1_Rt1_1 >= 81 And ch_Jbk1_1_Rt1_1 <= 90 Then ch_Jbk1_1_Rt1_2 -= 2
                        If ch_Jbk1_1_Rt1_1 >= 91 Then
                            ch_Jbk1_1_Rt1_1 = 0
                        End If
                    End If

                    ' The formation is mirrored about Px. Every left piece subtracts an offset and
                    ' its right twin adds the same offset. Rt1_2 spreads pieces sideways and Rt1_3
                    ' pushes them apart or down.
                    If m_Jiki_No = 1 Then
                        'レーザー武器
                        '背景発射台
                        DrawCanvasImage(CanvasWork, PicJbk1_1_0_Bkf1_1_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(((ch_Jbk1_1_Px - 25) - 40) - 1 * ch_Jbk1_1_Rt1_2, (ch_Jbk1_1_Py - 25) + 6 * ch_Jbk1_1_Rt1_3 + 110), New System.Drawing.Size(80, 32 * ch_Jbk1_1_BkfCnt1_1)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(80, 290)))
                        ' The pad's x matches the 80-wide piece drawn at Px - 65 - Rt1_2. Its y is
                        ' 110 below the top of the 60x140 piece, whose y also adds 6 × Rt1_3. Its
                        ' height is 32 × ch_Jbk1_1_BkfCnt1_1, scaled from a 290-high source; for
                        ' example, 3 gives a 96-pixel-high pad.
                        DrawCanvasImage(CanvasWork, PicJbk1_1_0_Bkf1_1_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(((ch_Jbk1_1_Px - 25) + 40) + 1 * ch_Jbk1_1_Rt1_2, (ch_Jbk1_1_Py - 25) + 6 * ch_Jbk1_1_Rt1_3 + 110), New System.Drawing.Size(80, 32 * ch_Jbk1_1_BkfCnt1_1)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(80, 290)))

                        '左レーザー
                        '詳細位置設定
                        rnd1 = New System.Random()
                        '回転
                        Dim mat1 As New System.Drawing.Drawing2D.Matrix()
                        ' At Rt1_4 = 20 the left arm turns -7 × 20 = -140 degrees, and the right
                        ' arm turns +140. The pivot sits on the arm's vertical centre line, 30 px
                        ' in from its 60 width's left edge, and 254 px below the top of the
                        ' 284-high arm. The arm tip therefore swings around a point near its base.
                        mat1.RotateAt(-7 * ch_Jbk1_1_Rt1_4, New System.Drawing.Point((((ch_Jbk1_1_Px - 15) - 60) - ch_Jbk1_1_Rt1_3) + 30, (ch_Jbk1_1_Py - 40) + 10 - 260 + 254))
                        '回転の中心点を設定する
                        With System.Drawing.Graphics.FromImage(CanvasWork)
                            ' The rotation applies to both the laser and the arm drawn through
                            ' this Graphics, so they turn together. The Graphics is disposed at
                            ' End With, so the later DrawCanvasImage calls do not receive this
                            ' matrix.
                            .Transform = mat1
                            ' The laser starts 30 px left of the arm, so its nominal 120 width is
                            ' centred on the 60-wide arm, and 20 px below the arm top. Its height
                            ' -40 × (Rt1_3 + Rt1_4) is 0 until the arms open and reaches -1600 at
                            ' 20 and 20. The source column 120 × (m_Back_No - 1) picks the laser
                            ' strip for the background, for example x = 480 for background 5.
                            .DrawImage(PicJbk_Laser0_0_1_Ptn0_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt((((ch_Jbk1_1_Px - 15) - 60) - ch_Jbk1_1_Rt1_3) + -30.0 + (rnd1.Next(12) - rnd1.Next(12))), (ch_Jbk1_1_Py - 40) + 10 - 260 + 20), New System.Drawing.Size(120 + (rnd1.Next(24) - rnd1.Next(24)), -40 * ch_Jbk1_1_Rt1_3 - 40 * ch_Jbk1_1_Rt1_4)), New System.Drawing.Rectangle(New System.Drawing.Point(120 * (m_Back_No - 1), 0), New System.Drawing.Size(120, 720)), System.Drawing.GraphicsUnit.Pixel)
                            '敵
                            .DrawImage(PicJbk1_1_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(((ch_Jbk1_1_Px - 15) - 60) - ch_Jbk1_1_Rt1_3, (ch_Jbk1_1_Py - 40) + 10 - 260), New System.Drawing.Size(60, 284)), New System.Drawing.Rectangle(New System.Drawing.Point(560, 0), New System.Drawing.Size(60, 284)), System.Drawing.GraphicsUnit.Pixel)
                            ' The arm is drawn after the laser, so within this rotated pair it
                            ' covers the laser where they overlap.
                            .Dispose()
                        End With
                        mat1.Dispose()

                        '右レーザー
                        '詳細位置設定
                        rnd2 = New System.Random()
                        '回転
                        Dim mat2 As New System.Drawing.Drawing2D.Matrix()
                        ' Mirror of the left arm: the angle's sign is flipped and the offsets are
                        ' added, so the two arms open symmetrically.
                        mat2.RotateAt(7 * ch_Jbk1_1_Rt1_4, New System.Drawing.Point((((ch_Jbk1_1_Px - 15) + 60) + ch_Jbk1_1_Rt1_3) + 30, (ch_Jbk1_1_Py - 40) + 10 - 260 + 254))
                        '回転の中心点を設定する
                        With System.Drawing.Graphics.FromImage(CanvasWork)
                            .Transform = mat2
                            ' Same laser geometry as the left arm, mirrored about Px.
                            .DrawImage(PicJbk_Laser0_0_1_Ptn0_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt((((ch_Jbk1_1_Px - 15) + 60) + ch_Jbk1_1_Rt1_3) + -30.0 + (rnd2.Next(12) - rnd2.Next(12))), (ch_Jbk1_1_Py - 40) + 10 - 260 + 20), New System.Drawing.Size(120 + (rnd2.Next(24) - rnd2.Next(24)), -40 * ch_Jbk1_1_Rt1_3 - 40 * ch_Jbk1_1_Rt1_4)), New System.Drawing.Rectangle(New System.Drawing.Point(120 * (m_Back_No - 1), 0), New System.Drawing.Size(120, 720)), System.Drawing.GraphicsUnit.Pixel)
                            '敵
                            .DrawImage(PicJbk1_1_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(((ch_Jbk1_1_Px - 15) + 60) + ch_Jbk1_1_Rt1_3, (ch_Jbk1_1_Py - 40) + 10 - 260), New System.Drawing.Size(60, 284)), New System.Drawing.Rectangle(New System.Drawing.Point(560, 0), New System.Drawing.Size(60, 284)), System.Drawing.GraphicsUnit.Pixel)
                            .Dispose()
                        End With
                        mat2.Dispose()

                        '敵
                        DrawCanvasImage(CanvasWork, PicJbk1_1_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(((ch_Jbk1_1_Px - 75) - 65) - 40 - 2 * ch_Jbk1_1_Rt1_3, ((ch_Jbk1_1_Py - 75) + 10) + 40 + 2 * ch_Jbk1_1_Rt1_3), New System.Drawing.Size(170, 170)), New System.Drawing.Rectangle(New System.Drawing.Point(620, 0), New System.Drawing.Size(170, 170)))
                        ' Both 170x170 pieces move 2 px outward and 2 px down per unit of Rt1_3.
                        ' At Rt1_3 = 20 each sits 40 px farther out and 40 px lower than at rest.
                        DrawCanvasImage(CanvasWork, PicJbk1_1_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(((ch_Jbk1_1_Px - 75) + 65) + 40 + 2 * ch_Jbk1_1_Rt1_3, ((ch_Jbk1_1_Py - 75) + 10) + 40 + 2 * ch_Jbk1_1_Rt1_3), New System.Drawing.Size(170, 170)), New System.Drawing.Rectangle(New System.Drawing.Point(790, 0), New System.Drawing.Size(170, 170)))
                        ' The 90x90 centre piece has no counter terms, so it stays fixed at the
                        ' formation's position while everything else spreads.
                        DrawCanvasImage(CanvasWork, PicJbk1_1_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Jbk1_1_Px - 30, ch_Jbk1_1_Py - 30), New System.Drawing.Size(90, 90)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(90, 90)))
                        DrawCanvasImage(CanvasWork, PicJbk1_1_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(((ch_Jbk1_1_Px - 15) - 40) - 1 * ch_Jbk1_1_Rt1_2, (ch_Jbk1_1_Py - 25) + 6 * ch_Jbk1_1_Rt1_3), New System.Drawing.Size(60, 140)), New System.Drawing.Rectangle(New System.Drawing.Point(500, 0), New System.Drawing.Size(60, 140)))
                        DrawCanvasImage(CanvasWork, PicJbk1_1_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(((ch_Jbk1_1_Px - 15) + 40) + 1 * ch_Jbk1_1_Rt1_2, (ch_Jbk1_1_Py - 25) + 6 * ch_Jbk1_1_Rt1_3), New System.Drawing.Size(60, 140)), New System.Drawing.Rectangle(New System.Drawing.Point(500, 0), New System.Drawing.Size(60, 140)))
                        DrawCanvasImage(CanvasWork, PicJbk1_1_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point((ch_Jbk1_1_Px - 25) - 40 - 1 * ch_Jbk1_1_Rt1_2, (ch_Jbk1_1_Py - 25) + 4 * ch_Jbk1_1_Rt1_3), New System.Drawing.Size(80, 80)), New System.Drawing.Rectangle(New System.Drawing.Point(420, 0), New System.Drawing.Size(80, 80)))
                        DrawCanvasImage(CanvasWork, PicJbk1_1_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point((ch_Jbk1_1_Px - 25) + 40 + 1 * ch_Jbk1_1_Rt1_2, (ch_Jbk1_1_Py - 25) + 4 * ch_Jbk1_1_Rt1_3), New System.Drawing.Size(80, 80)), New System.Drawing.Rectangle(New System.Drawing.Point(420, 0), New System.Drawing.Size(80, 80)))
                        ' This pair moves 4 px per unit of Rt1_2, faster than the 1 px pairs
                        ' below. At Rt1_2 = 20 they sit 80 px farther apart, compared with 20 px
                        ' for the others.
                        DrawCanvasImage(CanvasWork, PicJbk1_1_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(((ch_Jbk1_1_Px - 40) - 55) - 4 * ch_Jbk1_1_Rt1_2, (ch_Jbk1_1_Py - 40) - 30), New System.Drawing.Size(110, 110)), New System.Drawing.Rectangle(New System.Drawing.Point(200, 0), New System.Drawing.Size(110, 110)))
                        DrawCanvasImage(CanvasWork, PicJbk1_1_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(((ch_Jbk1_1_Px - 40) + 55) + 4 * ch_Jbk1_1_Rt1_2, (ch_Jbk1_1_Py - 40) - 30), New System.Drawing.Size(110, 110)), New System.Drawing.Rectangle(New System.Drawing.Point(310, 0), New System.Drawing.Size(110, 110)))
                        DrawCanvasImage(CanvasWork, PicJbk1_1_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(((ch_Jbk1_1_Px - 40) - 55) - 1 * ch_Jbk1_1_Rt1_2, (ch_Jbk1_1_Py - 40) + 10), New System.Drawing.Size(110, 110)), New System.Drawing.Rectangle(New System.Drawing.Point(90, 0), New System.Drawing.Size(110, 110)))
                        DrawCanvasImage(CanvasWork, PicJbk1_1_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(((ch_Jbk1_1_Px - 40) + 55) + 1 * ch_Jbk1_1_Rt1_2, (ch_Jbk1_1_Py - 40) + 10), New System.Drawing.Size(110, 110)), New System.Drawing.Rectangle(New System.Drawing.Point(90, 0), New System.Drawing.Size(110, 110)))
                    End If

                    ' Ship 2 positions pieces with fractional multipliers of Rt1_2 (1.3, 2.5, 2.8,
                    ' 3.3). The results are Doubles, so each x is converted to Int32 before
                    ' building a Point. VB rounds these half to even.
                    If m_Jiki_No = 2 Then
                        'レーザー（３ＷＡＹ）
                        '背景発射台
                        DrawCanvasImage(CanvasWork, PicJbk1_2_0_Bkf1_1_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(((ch_Jbk1_1_Px - 35) - 50) - 1.3 * ch_Jbk1_1_Rt1_2 + 10.0), (ch_Jbk1_1_Py - 20) - 35 - 30 + 60 + 140), New System.Drawing.Size(80, 32 * ch_Jbk1_1_BkfCnt1_1)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(80, 284)))
                        ' The 80-wide pad is offset 10 px into the 100-wide piece drawn at the
                        ' same base x, so it is centred under that piece. Its y, Py + 115, is 140
                        ' below that piece's top.
                        DrawCanvasImage(CanvasWork, PicJbk1_2_0_Bkf1_1_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(((ch_Jbk1_1_Px - 35) + 50) + 1.3 * ch_Jbk1_1_Rt1_2 + 10.0), (ch_Jbk1_1_Py - 20) - 35 - 30 + 60 + 140), New System.Drawing.Size(80, 32 * ch_Jbk1_1_BkfCnt1_1)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(80, 284)))

                        '左レーザー
                        '詳細位置設定
                        rnd1 = New System.Random()
                        '回転
                        Dim mat1 As New System.Drawing.Drawing2D.Matrix()
                        ' The angle is 2.25 degrees per unit of Rt1_4, rounded half to even by
                        ' CType. For example, Rt1_4 = 2 gives 4.5, which becomes 4. The pivot is
                        ' 25 px right of and 25 px below the top-left of the 50x200 arm.
                        mat1.RotateAt(CType(2.25 * ch_Jbk1_1_Rt1_4, Int32), New System.Drawing.Point((CType(((ch_Jbk1_1_Px - 10) - 45) - 45 - 3.3 * ch_Jbk1_1_Rt1_2 + 25.0, Int32)), (((ch_Jbk1_1_Py - 20) - 35) - 30) - 60 + 50 + 25))
                        '回転の中心点を設定する
                        With System.Drawing.Graphics.FromImage(CanvasWork)
                            .Transform = mat1
                            ' Unlike ship 1, the height 40 × (Rt1_3 + Rt1_4) is positive here, so
                            ' the laser runs downward. It starts 180 px below the arm top and is
                            ' centred on the arm, since x is 35 px left of the arm and the nominal
                            ' width is 120.
                            .DrawImage(PicJbk_Laser0_0_1_Ptn0_0_2.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CType(((ch_Jbk1_1_Px - 10 - 45) - 45) - 3.3 * ch_Jbk1_1_Rt1_2 + (-35.0) + (rnd1.Next(12) - rnd1.Next(12)), Int32), (((ch_Jbk1_1_Py - 20) - 35) - 30) - 60 + 50 + 180), New System.Drawing.Size(120 + (rnd1.Next(24) - rnd1.Next(24)), 40 * ch_Jbk1_1_Rt1_3 + 40 * ch_Jbk1_1_Rt1_4)), New System.Drawing.Rectangle(New System.Drawing.Point(120 * (m_Back_No - 1), 0), New System.Drawing.Size(120, 720)), System.Drawing.GraphicsUnit.Pixel)
                            ' The arm is drawn after the laser through the same rotated Graphics,
                            ' so it turns about the same pivot and covers the laser's top.
                            .DrawImage(PicJbk1_2_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CType((((ch_Jbk1_1_Px - 10) - 45) - 45) - 3.3 * ch_Jbk1_1_Rt1_2, Int32), ((ch_Jbk1_1_Py - 20) - 35) - 30 - 60 + 50), New System.Drawing.Size(50, 200)), New System.Drawing.Rectangle(New System.Drawing.Point(500, 0), New System.Drawing.Size(50, 200)), System.Drawing.GraphicsUnit.Pixel)
                            ' Disposing here drops the rotation before the right arm builds its
                            ' own Graphics and matrix.
                            .Dispose()
                        End With
                        mat1.Dispose()

                        '右レーザー
                        '詳細位置設定
                        rnd2 = New System.Random()
                        '回転
                        Dim mat2 As New System.Drawing.Drawing2D.Matrix()
                        ' Mirror of the left arm, with the opposite angle sign and offsets added
                        ' to Px.
                        mat2.RotateAt(CType(-2.25 * ch_Jbk1_1_Rt1_4, Int32), New System.Drawing.Point((CType(((ch_Jbk1_1_Px - 10) + 45) + 45 + 3.3 * ch_Jbk1_1_Rt1_2 + 25.0, Int32)), (((ch_Jbk1_1_Py - 20) - 35) - 30) - 60 + 50 + 25))
                        '回転の中心点を設定する
                        With System.Drawing.Graphics.FromImage(CanvasWork)
                            .Transform = mat2
                            .DrawImage(PicJbk_Laser0_0_1_Ptn0_0_2.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CType(((ch_Jbk1_1_Px - 10 + 45) + 45) + 3.3 * ch_Jbk1_1_Rt1_2 + (-35.0) + (rnd2.Next(12) - rnd2.Next(12)), Int32), (((ch_Jbk1_1_Py - 20) - 35) - 30) - 60 + 50 + 180), New System.Drawing.Size(120 + (rnd2.Next(24) - rnd2.Next(24)), 40 * ch_Jbk1_1_Rt1_3 + 40 * ch_Jbk1_1_Rt1_4)), New System.Drawing.Rectangle(New System.Drawing.Point(120 * (m_Back_No - 1), 0), New System.Drawing.Size(120, 720)), System.Drawing.GraphicsUnit.Pixel)
                            .DrawImage(PicJbk1_2_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CType((((ch_Jbk1_1_Px - 10) + 45) + 45) + 3.3 * ch_Jbk1_1_Rt1_2, Int32), ((ch_Jbk1_1_Py - 20) - 35) - 30 - 60 + 50), New System.Drawing.Size(50, 200)), New System.Drawing.Rectangle(New System.Drawing.Point(500, 0), New System.Drawing.Size(50, 200)), System.Drawing.GraphicsUnit.Pixel)
                            .Dispose()
                        End With
                        mat2.Dispose()

                        '敵
                        DrawCanvasImage(CanvasWork, PicJbk1_2_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point((CType(((ch_Jbk1_1_Px - 15) - 30) - 2.5 * ch_Jbk1_1_Rt1_2, Int32)), ((ch_Jbk1_1_Py - 20) - 35) - 30), New System.Drawing.Size(60, 60)), New System.Drawing.Rectangle(New System.Drawing.Point(70, 0), New System.Drawing.Size(60, 60)))
                        ' This pair moves 2.5 px per unit of Rt1_2. At Rt1_2 = 20 each shifts 50
                        ' px outward.
                        DrawCanvasImage(CanvasWork, PicJbk1_2_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point((CType(((ch_Jbk1_1_Px - 15) + 30) + 2.5 * ch_Jbk1_1_Rt1_2, Int32)), ((ch_Jbk1_1_Py - 20) - 35) - 30), New System.Drawing.Size(60, 60)), New System.Drawing.Rectangle(New System.Drawing.Point(130, 0), New System.Drawing.Size(60, 60)))
                        ' The centre piece and the two pieces below reuse the 70x70 source at (0,
                        ' 0). Only the centre one stays fixed; the other two shift by Rt1_2.
                        DrawCanvasImage(CanvasWork, PicJbk1_2_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Jbk1_1_Px - 20, ch_Jbk1_1_Py - 20), New System.Drawing.Size(70, 70)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(70, 70)))
                        DrawCanvasImage(CanvasWork, PicJbk1_2_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point((ch_Jbk1_1_Px - 20) - 35 - 1 * ch_Jbk1_1_Rt1_2, (ch_Jbk1_1_Py - 20) - 35), New System.Drawing.Size(70, 70)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(70, 70)))
                        DrawCanvasImage(CanvasWork, PicJbk1_2_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(((ch_Jbk1_1_Px - 20) + 35) + 1 * ch_Jbk1_1_Rt1_2, (ch_Jbk1_1_Py - 20) - 35), New System.Drawing.Size(70, 70)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(70, 70)))
                        ' At Rt1_2 = 20 this pair shifts 3.3 × 20 = 66 px. This matches the arms'
                        ' base x, which keeps the 90x90 pieces aligned with the rotating arms
                        ' above them.
                        DrawCanvasImage(CanvasWork, PicJbk1_2_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CType(((ch_Jbk1_1_Px - 30) - 45) - 3.3 * ch_Jbk1_1_Rt1_2, Int32), (((ch_Jbk1_1_Py - 20) - 35) - 30) - 60), New System.Drawing.Size(90, 90)), New System.Drawing.Rectangle(New System.Drawing.Point(190, 0), New System.Drawing.Size(90, 90)))
                        DrawCanvasImage(CanvasWork, PicJbk1_2_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CType(((ch_Jbk1_1_Px - 30) + 45) + 3.3 * ch_Jbk1_1_Rt1_2, Int32), (((ch_Jbk1_1_Py - 20) - 35) - 30) - 60), New System.Drawing.Size(90, 90)), New System.Drawing.Rectangle(New System.Drawing.Point(190, 0), New System.Drawing.Size(90, 90)))
                        ' The topmost pair sits 90 px above the 90x90 pieces and spreads 2.8 px
                        ' per unit of Rt1_2.
                        DrawCanvasImage(CanvasWork, PicJbk1_2_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CType(((ch_Jbk1_1_Px - 45) - 60) - 2.8 * ch_Jbk1_1_Rt1_2, Int32), ((((ch_Jbk1_1_Py - 20) - 35) - 30) - 60) - 90), New System.Drawing.Size(120, 120)), New System.Drawing.Rectangle(New System.Drawing.Point(280, 0), New System.Drawing.Size(120, 120)))
                        DrawCanvasImage(CanvasWork, PicJbk1_2_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CType(((ch_Jbk1_1_Px - 45) + 60) + 2.8 * ch_Jbk1_1_Rt1_2, Int32), ((((ch_Jbk1_1_Py - 20) - 35) - 30) - 60) - 90), New System.Drawing.Size(120, 120)), New System.Drawing.Rectangle(New System.Drawing.Point(280, 0), New System.Drawing.Size(120, 120)))
                        ' These 100x200 pieces share the 1.3 × Rt1_2 spread with the pads drawn
                        ' first, so the pads stay under them.
                        DrawCanvasImage(CanvasWork, PicJbk1_2_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CType(((ch_Jbk1_1_Px - 35) - 50) - 1.3 * ch_Jbk1_1_Rt1_2, Int32), (((ch_Jbk1_1_Py - 20) - 35) - 30) + 60), New System.Drawing.Size(100, 200)), New System.Drawing.Rectangle(New System.Drawing.Point(400, 0), New System.Drawing.Size(100, 200)))
                        DrawCanvasImage(CanvasWork, PicJbk1_2_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CType(((ch_Jbk1_1_Px - 35) + 50) + 1.3 * ch_Jbk1_1_Rt1_2, Int32), (((ch_Jbk1_1_Py - 20) - 35) - 30) + 60), New System.Drawing.Size(100, 200)), New System.Drawing.Rectangle(New System.Drawing.Point(400, 0), New System.Drawing.Size(100, 200)))
                    End If

                    ' Ship 3 reverses the angle signs used by ship 2. Its laser heights are
                    ' negative as in ship 1.
                    If m_Jiki_No = 3 Then
                        'レーザー（５ＷＡＹ）
                        '背景発射台
                        DrawCanvasImage(CanvasWork, PicJbk1_3_0_Bkf1_1_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(((ch_Jbk1_1_Px - 45) - 60) - 2.1 * ch_Jbk1_1_Rt1_2 + 8.0), ((ch_Jbk1_1_Py - 25) + 30) + 30 + 70 + 40), New System.Drawing.Size(104, 36 * ch_Jbk1_1_BkfCnt1_1)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(104, 338)))
                        ' The 104-wide pad is offset 8 px into the 120-wide piece drawn at the
                        ' same base x, leaving 8 px on each side. Its y, Py + 145, is 40 below
                        ' that piece's top. Its height is 36 × ch_Jbk1_1_BkfCnt1_1 from a 338-high
                        ' source.
                        DrawCanvasImage(CanvasWork, PicJbk1_3_0_Bkf1_1_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(((ch_Jbk1_1_Px - 45) + 60) + 2.1 * ch_Jbk1_1_Rt1_2 + 8.0), ((ch_Jbk1_1_Py - 25) + 30) + 30 + 70 + 40), New System.Drawing.Size(104, 36 * ch_Jbk1_1_BkfCnt1_1)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(104, 338)))
                        '発射台
                        DrawCanvasImage(CanvasWork, PicJbk1_3_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point((((ch_Jbk1_1_Px - 35) - 50) - 20) - 4 * ch_Jbk1_1_Rt1_2, ((ch_Jbk1_1_Py - 25) + 30) - 60 - 35), New System.Drawing.Size(100, 100)), New System.Drawing.Rectangle(New System.Drawing.Point(510, 0), New System.Drawing.Size(100, 100)))
                        ' These pads spread 4 px per unit of Rt1_2, the same rate as the arms
                        ' drawn next, so each arm stays over its pad.
                        DrawCanvasImage(CanvasWork, PicJbk1_3_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point((((ch_Jbk1_1_Px - 35) + 50) + 20) + 4 * ch_Jbk1_1_Rt1_2, ((ch_Jbk1_1_Py - 25) + 30) - 60 - 35), New System.Drawing.Size(100, 100)), New System.Drawing.Rectangle(New System.Drawing.Point(610, 0), New System.Drawing.Size(100, 100)))

                        '左レーザー
                        '詳細位置設定
                        rnd1 = New System.Random()
                        '回転
                        Dim mat1 As New System.Drawing.Drawing2D.Matrix()
                        ' Ship 3 turns 2.25 degrees per step with signs opposite to ship 2, and
                        ' since Rt1_4 goes negative each arm swings up to 45 degrees either way.
                        ' The pivot height adds 160 to the top of the 70-wide lower arm piece.
                        mat1.RotateAt(CType(-2.25 * ch_Jbk1_1_Rt1_4, Int32), New System.Drawing.Point((((ch_Jbk1_1_Px - 20) - 55) - 65) - 4 * ch_Jbk1_1_Rt1_2 + 30, ((((ch_Jbk1_1_Py - 25) + 30) - 60) - 35) - 90 + 160))
                        '回転の中心点を設定する
                        With System.Drawing.Graphics.FromImage(CanvasWork)
                            ' The rotation covers the laser and both arm pieces below, so all
                            ' three turn as one unit.
                            .Transform = mat1
                            ' The height is -40 × (Rt1_3 + Rt1_4). With Rt1_3 at 20, Rt1_4 = 20
                            ' gives -1600, 0 gives -800, and -20 gives 0. The laser shrinks away
                            ' completely at the far end of the swing.
                            .DrawImage(PicJbk_Laser0_0_1_Ptn0_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt((((ch_Jbk1_1_Px - 15) - 55) - 65) - 4 * ch_Jbk1_1_Rt1_2 + -30.0 + (rnd1.Next(12) - rnd1.Next(12))), ((((ch_Jbk1_1_Py - 25) + 30) - 60) - 35) - 90 - 100 + 20), New System.Drawing.Size(120 + (rnd1.Next(24) - rnd1.Next(24)), -40 * ch_Jbk1_1_Rt1_3 - 40 * ch_Jbk1_1_Rt1_4)), New System.Drawing.Rectangle(New System.Drawing.Point(120 * (m_Back_No - 1), 0), New System.Drawing.Size(120, 720)), System.Drawing.GraphicsUnit.Pixel)
                            '敵
                            .DrawImage(PicJbk1_3_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(((ch_Jbk1_1_Px - 15) - 55) - 65 - 4 * ch_Jbk1_1_Rt1_2, (((ch_Jbk1_1_Py - 25) + 30) - 60) - 35 - 90 - 100), New System.Drawing.Size(60, 180)), New System.Drawing.Rectangle(New System.Drawing.Point(780, 0), New System.Drawing.Size(60, 180)), System.Drawing.GraphicsUnit.Pixel)
                            ' The 70x210 lower piece starts 100 px below the 60x180 upper piece.
                            ' It is drawn last, so it covers the overlap with both the upper piece
                            ' and the laser.
                            .DrawImage(PicJbk1_3_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(((ch_Jbk1_1_Px - 20) - 55) - 65 - 4 * ch_Jbk1_1_Rt1_2, (((ch_Jbk1_1_Py - 25) + 30) - 60) - 35 - 90), New System.Drawing.Size(70, 210)), New System.Drawing.Rectangle(New System.Drawing.Point(710, 0), New System.Drawing.Size(70, 210)), System.Drawing.GraphicsUnit.Pixel)
                            .Dispose()
                        End With
                        mat1.Dispose()

                        '右レーザー
                        '詳細位置設定
                        rnd2 = New System.Random()
                        '回転
                        Dim mat2 As New System.Drawing.Drawing2D.Matrix()
                        ' Mirror of the left arm, with the positive angle and offsets added to Px.
                        mat2.RotateAt(CType(2.25 * ch_Jbk1_1_Rt1_4, Int32), New System.Drawing.Point(((((ch_Jbk1_1_Px - 20) + 55) + 65) + 4 * ch_Jbk1_1_Rt1_2) + 30, ((((ch_Jbk1_1_Py - 25) + 30) - 60) - 35) - 90 + 160))
                        '回転の中心点を設定する
                        With System.Drawing.Graphics.FromImage(CanvasWork)
                            .Transform = mat2
                            ' Same geometry as the left laser, mirrored about Px.
                            .DrawImage(PicJbk_Laser0_0_1_Ptn0_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(((((ch_Jbk1_1_Px - 15) + 55) + 65) + 4 * ch_Jbk1_1_Rt1_2) + -30.0 + (rnd1.Next(12) - rnd1.Next(12))), ((((ch_Jbk1_1_Py - 25) + 30) - 60) - 35) - 90 - 100 + 20), New System.Drawing.Size(120 + (rnd1.Next(24) - rnd1.Next(24)), -40 * ch_Jbk1_1_Rt1_3 - 40 * ch_Jbk1_1_Rt1_4)), New System.Drawing.Rectangle(New System.Drawing.Point(120 * (m_Back_No - 1), 0), New System.Drawing.Size(120, 720)), System.Drawing.GraphicsUnit.Pixel)
                            '敵
                            .DrawImage(PicJbk1_3_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CType(((ch_Jbk1_1_Px - 15) + 55) + 65 + 4 * ch_Jbk1_1_Rt1_2, Int32), (((ch_Jbk1_1_Py - 25) + 30) - 60) - 35 - 90 - 100), New System.Drawing.Size(60, 180)), New System.Drawing.Rectangle(New System.Drawing.Point(780, 0), New System.Drawing.Size(60, 180)), System.Drawing.GraphicsUnit.Pixel)
                            .DrawImage(PicJbk1_3_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CType(((ch_Jbk1_1_Px - 20) + 55) + 65 + 4 * ch_Jbk1_1_Rt1_2, Int32), (((ch_Jbk1_1_Py - 25) + 30) - 60) - 35 - 90), New System.Drawing.Size(70, 210)), New System.Drawing.Rectangle(New System.Drawing.Point(710, 0), New System.Drawing.Size(70, 210)), System.Drawing.GraphicsUnit.Pixel)
                            ' Disposing before the body draws keeps the right arm's rotation off
                            ' them.
                            .Dispose()
                        End With
                        mat2.Dispose()

                        ' The body pieces spread at rates from 0.5 to 2.1 px per unit of Rt1_2.
                        ' The fractional ones are rounded half to even by CType; for example, 0.5
                        ' × 5 = 2.5 becomes 2.
                        DrawCanvasImage(CanvasWork, PicJbk1_3_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(((ch_Jbk1_1_Px - 30) - 45) - 1 * ch_Jbk1_1_Rt1_2, ((ch_Jbk1_1_Py - 25) + 30) - 60), New System.Drawing.Size(90, 90)), New System.Drawing.Rectangle(New System.Drawing.Point(80, 0), New System.Drawing.Size(90, 90)))
                        DrawCanvasImage(CanvasWork, PicJbk1_3_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point((ch_Jbk1_1_Px - 30) + 45 + 1 * ch_Jbk1_1_Rt1_2, ((ch_Jbk1_1_Py - 25) + 30) - 60), New System.Drawing.Size(90, 90)), New System.Drawing.Rectangle(New System.Drawing.Point(80, 0), New System.Drawing.Size(90, 90)))
                        ' The 110x110 pair sits 85 px above the 90x90 pair. It moves only 0.9 px
                        ' per unit, so it barely spreads.
                        DrawCanvasImage(CanvasWork, PicJbk1_3_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CType((ch_Jbk1_1_Px - 40) - 55 - 0.9 * ch_Jbk1_1_Rt1_2, Int32), (((ch_Jbk1_1_Py - 25) + 30) - 60) - 85), New System.Drawing.Size(110, 110)), New System.Drawing.Rectangle(New System.Drawing.Point(170, 0), New System.Drawing.Size(110, 110)))
                        DrawCanvasImage(CanvasWork, PicJbk1_3_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CType((ch_Jbk1_1_Px - 40) + 55 + 0.9 * ch_Jbk1_1_Rt1_2, Int32), (((ch_Jbk1_1_Py - 25) + 30) - 60) - 85), New System.Drawing.Size(110, 110)), New System.Drawing.Rectangle(New System.Drawing.Point(170, 0), New System.Drawing.Size(110, 110)))
                        ' The 80x80 centre piece has no counter terms and anchors the formation at
                        ' Px, Py.
                        DrawCanvasImage(CanvasWork, PicJbk1_3_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Jbk1_1_Px - 25, ch_Jbk1_1_Py - 25), New System.Drawing.Size(80, 80)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(80, 80)))
                        DrawCanvasImage(CanvasWork, PicJbk1_3_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CType((ch_Jbk1_1_Px - 25) - 40 - 0.5 * ch_Jbk1_1_Rt1_2, Int32), (ch_Jbk1_1_Py - 25) + 30), New System.Drawing.Size(80, 80)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(80, 80)))
                        DrawCanvasImage(CanvasWork, PicJbk1_3_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CType((ch_Jbk1_1_Px - 25) + 40 + 0.5 * ch_Jbk1_1_Rt1_2, Int32), (ch_Jbk1_1_Py - 25) + 30), New System.Drawing.Size(80, 80)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(80, 80)))
                        DrawCanvasImage(CanvasWork, PicJbk1_3_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(((ch_Jbk1_1_Px - 40) - 55) - 2 * ch_Jbk1_1_Rt1_2, ((ch_Jbk1_1_Py - 25) + 30) + 30), New System.Drawing.Size(110, 110)), New System.Drawing.Rectangle(New System.Drawing.Point(280, 0), New System.Drawing.Size(110, 110)))
                        DrawCanvasImage(CanvasWork, PicJbk1_3_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point((ch_Jbk1_1_Px - 40) + 55 + 2 * ch_Jbk1_1_Rt1_2, ((ch_Jbk1_1_Py - 25) + 30) + 30), New System.Drawing.Size(110, 110)), New System.Drawing.Rectangle(New System.Drawing.Point(280, 0), New System.Drawing.Size(110, 110)))
                        ' The 120x120 pieces spread 2.1 px per unit of Rt1_2, the same as the pads
                        ' drawn first, which keeps each pad centred beneath its piece.
                        DrawCanvasImage(CanvasWork, PicJbk1_3_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CType(((ch_Jbk1_1_Px - 45) - 60) - 2.1 * ch_Jbk1_1_Rt1_2, Int32), (((ch_Jbk1_1_Py - 25) + 30) + 30) + 70), New System.Drawing.Size(120, 120)), New System.Drawing.Rectangle(New System.Drawing.Point(390, 0), New System.Drawing.Size(120, 120)))
                        DrawCanvasImage(CanvasWork, PicJbk1_3_0.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CType(((ch_Jbk1_1_Px - 45) + 60) + 2.1 * ch_Jbk1_1_Rt1_2, Int32), (((ch_Jbk1_1_Py - 25) + 30) + 30) + 70), New System.Drawing.Size(120, 120)), New System.Drawing.Rectangle(New System.Drawing.Point(390, 0), New System.Drawing.Size(120, 120)))
                    End If

                End If

            End If

        End If
    End Sub

End Class
