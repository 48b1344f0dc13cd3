' Draws rotated projectile sprites onto the bitmap passed in by the caller. Every method scans a
' two-dimensional slot table indexed by row (iCount) and slot (jCount). It keeps slots whose
' active flag is 1 and whose bonbon flag is 0, then filters on the form's m_Back_No and a row
' range. Each kept slot gets its own Matrix and Graphics, which rotate a fixed pixel slice of a
' picture box image about the slot's centre by its dr angle; both objects are disposed straight
' after. The methods only read form state, so their call order matters only in that later draws
' paint over earlier ones on the same canvas.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	
	
	''' <summary>
	''' Handles rows 170–174 and 180–184 of the Val0_0_0 table, on stage 7 only. Each visible slot
	''' gets a 24 x 40 body slice plus two 20 x 40 side pieces, and all three turn as one unit.
	''' </summary>
	Sub DisplayTeki1_1_Hou_V1_36_Val0_0_0_D7(ByVal CanvasWork As Bitmap)
		Dim iCount As Integer
		Dim jCount As Integer
		Dim objGrp As Graphics
		Dim objMtx As System.Drawing.Drawing2D.Matrix

		'       だ円
		For iCount = 170 To 174
			' Slots 0 to 35 give 36 per row, so the Val0_0_0 arrays need a second dimension of at
			' least 36 and a first dimension reaching 189.
			For jCount = 0 To 35
				' Both flags must agree: active = 1 marks the slot in use and bonbon = 0 is
				' required as well; any other value in either array skips the slot silently.
				If ch_Teki1_1_Hou_V1_36_Val0_0_0_active(iCount, jCount) = 1 Then
					If ch_Teki1_1_Hou_V1_36_Val0_0_0_bonbon(iCount, jCount) = 0 Then
						' The row test repeats the loop bounds, so within this loop only m_Back_No
						' = 7 can fail. VB's And evaluates both operands, which is harmless here
						' because neither has side effects.
						If m_Back_No = 7 And (iCount >= 170 And iCount <= 174) Then
							'中心点設定
							objMtx = New System.Drawing.Drawing2D.Matrix
							' dr is in radians and is turned into whole degrees with 90
							' subtracted, for example dr = π/2 gives 0 (no turn), dr = 0 gives
							' -90, and dr = 1 gives CInt(-32.70) = -33. The pivot (x - 7 + 12, y -
							' 15 + 20) = (x + 5, y + 5) is the centre of the 24 x 40 body
							' rectangle drawn at (x - 7, y - 15).
							objMtx.RotateAt(CInt(-90 + ch_Teki1_1_Hou_V1_36_Val0_0_0_dr(iCount, jCount) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_V1_36_Val0_0_0_x(iCount, jCount) - 7 + 12, ch_Teki1_1_Hou_V1_36_Val0_0_0_y(iCount, jCount) - 15 + 20))

							'書き込むビットマップファイルのグラフィックスオブジェクト生成
							objGrp = Graphics.FromImage(CanvasWork)

							' The one transform applies to all three DrawImage calls, so the side
							' pieces orbit the same pivot as the body. The pieces sit 40 px above
							' the body's top edge's offset of 15, at y - 35, and their horizontal
							' spread comes from the per-row value ch_Teki1_1_Rt1_2(iCount), shared
							' by all 36 slots. With x = 100 and Rt = 10, piece A starts at
							' CInt(100 - 25 - 7) = 68 and piece B at CInt(100 + 15 + 7) = 122.
							' Their centres are 78 and 132, each 27 px from the pivot column 105,
							' so a larger Rt widens the pair symmetrically.
							objGrp.Transform = objMtx

							'ビットマップファイル描画
							'デバイスの論理座標を考慮する
							objGrp.DrawImage(PicTeki1_0_1_Ht1_0_1.Image, New Rectangle(New Point(ch_Teki1_1_Hou_V1_36_Val0_0_0_x(iCount, jCount) - 7, ch_Teki1_1_Hou_V1_36_Val0_0_0_y(iCount, jCount) - 15), New Size(24, 40)), New Rectangle(New Point(0, 0), New Size(24, 40)), GraphicsUnit.Pixel)

							'はねA
							objGrp.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_V1_36_Val0_0_0_x(iCount, jCount) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(iCount)), ch_Teki1_1_Hou_V1_36_Val0_0_0_y(iCount, jCount) - 15 - 20), New Size(20, 40)), New Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)

							'はねB
							objGrp.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_V1_36_Val0_0_0_x(iCount, jCount) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(iCount)), ch_Teki1_1_Hou_V1_36_Val0_0_0_y(iCount, jCount) - 15 - 20), New Size(20, 40)), New Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)
							' A new Graphics is created and freed for each visible slot, so no
							' transform leaks into the next slot's drawing.
							objGrp.Dispose()
							objMtx.Dispose()
						End If
					End If
				End If
			Next jCount
		Next iCount

		'       弾
		For iCount = 180 To 184
			' Uses the same Val0_0_0 arrays, image slices and geometry as the loop above; only the
			' row range differs, so rows 180–184 render exactly like rows 170–174.
			For jCount = 0 To 35
				If ch_Teki1_1_Hou_V1_36_Val0_0_0_active(iCount, jCount) = 1 Then
					If ch_Teki1_1_Hou_V1_36_Val0_0_0_bonbon(iCount, jCount) = 0 Then
						' As in the first loop, the row range here always holds, leaving m_Back_No
						' = 7 as the only effective filter.
						If m_Back_No = 7 And (iCount >= 180 And iCount <= 184) Then
							'中心点設定
							Dim objMtx2 As New System.Drawing.Drawing2D.Matrix
							' objMtx2 is declared inside the block, so each visible slot builds a
							' fresh matrix from the identity before RotateAt is applied.
							objMtx2.RotateAt(CInt(-90 + ch_Teki1_1_Hou_V1_36_Val0_0_0_dr(iCount, jCount) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_V1_36_Val0_0_0_x(iCount, jCount) - 7 + 12, ch_Teki1_1_Hou_V1_36_Val0_0_0_y(iCount, jCount) - 15 + 20))

							'書き込むビットマップファイルのグラフィックスオブジェクト生成
							Dim objGrp2 As Graphics
							' Graphics.FromImage throws for bitmaps with an indexed pixel format,
							' so CanvasWork must use a non-indexed format.
							objGrp2 = Graphics.FromImage(CanvasWork)

							objGrp2.Transform = objMtx2

							'ビットマップファイル描画
							'デバイスの論理座標を考慮する
							objGrp2.DrawImage(PicTeki1_0_1_Ht1_0_1.Image, New Rectangle(New Point(ch_Teki1_1_Hou_V1_36_Val0_0_0_x(iCount, jCount) - 7, ch_Teki1_1_Hou_V1_36_Val0_0_0_y(iCount, jCount) - 15), New Size(24, 40)), New Rectangle(New Point(0, 0), New Size(24, 40)), GraphicsUnit.Pixel)

							'はねA
							objGrp2.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_V1_36_Val0_0_0_x(iCount, jCount) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(iCount)), ch_Teki1_1_Hou_V1_36_Val0_0_0_y(iCount, jCount) - 15 - 20), New Size(20, 40)), New Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)

							'はねB
							objGrp2.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_V1_36_Val0_0_0_x(iCount, jCount) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(iCount)), ch_Teki1_1_Hou_V1_36_Val0_0_0_y(iCount, jCount) - 15 - 20), New Size(20, 40)), New Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)
							objGrp2.Dispose()
							objMtx2.Dispose()
						End If
					End If
				End If
			Next jCount
		Next iCount
	End Sub
	''' <summary>
	''' Mirrors the Val0_0_0 method over the Val0_0_1 arrays but takes the interleaved rows 175–179
	''' and 185–189, so the two methods together cover rows 170–189. It still reads the shared
	''' ch_Teki1_1_Rt1_2 spread by row, again on stage 7 only.
	''' </summary>
	Sub DisplayTeki1_1_Hou_V1_36_Val0_0_1_D7(ByVal CanvasWork As Bitmap)
		Dim iCount As Integer
		Dim jCount As Integer
		Dim objGrp As Graphics
		Dim objMtx As System.Drawing.Drawing2D.Matrix

		'       だ円
		For iCount = 175 To 179
			' 36 slots per row, as in the Val0_0_0 method; the Val0_0_1 arrays need the same
			' bounds up to row 189.
			For jCount = 0 To 35
				If ch_Teki1_1_Hou_V1_36_Val0_0_1_active(iCount, jCount) = 1 Then
					If ch_Teki1_1_Hou_V1_36_Val0_0_1_bonbon(iCount, jCount) = 0 Then
						' The row check again mirrors the loop bounds, so m_Back_No = 7 is the
						' only condition that can turn drawing off.
						If m_Back_No = 7 And (iCount >= 175 And iCount <= 179) Then
							'中心点設定
							objMtx = New System.Drawing.Drawing2D.Matrix
							objMtx.RotateAt(CInt(-90 + ch_Teki1_1_Hou_V1_36_Val0_0_1_dr(iCount, jCount) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_V1_36_Val0_0_1_x(iCount, jCount) - 7 + 12, ch_Teki1_1_Hou_V1_36_Val0_0_1_y(iCount, jCount) - 15 + 20))

							'書き込むビットマップファイルのグラフィックスオブジェクト生成
							objGrp = Graphics.FromImage(CanvasWork)

							objGrp.Transform = objMtx

							'ビットマップファイル描画
							'デバイスの論理座標を考慮する
							objGrp.DrawImage(PicTeki1_0_1_Ht1_0_1.Image, New Rectangle(New Point(ch_Teki1_1_Hou_V1_36_Val0_0_1_x(iCount, jCount) - 7, ch_Teki1_1_Hou_V1_36_Val0_0_1_y(iCount, jCount) - 15), New Size(24, 40)), New Rectangle(New Point(0, 0), New Size(24, 40)), GraphicsUnit.Pixel)

							'はねA
							objGrp.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_V1_36_Val0_0_1_x(iCount, jCount) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(iCount)), ch_Teki1_1_Hou_V1_36_Val0_0_1_y(iCount, jCount) - 15 - 20), New Size(20, 40)), New Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)

							'はねB
							objGrp.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_V1_36_Val0_0_1_x(iCount, jCount) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(iCount)), ch_Teki1_1_Hou_V1_36_Val0_0_1_y(iCount, jCount) - 15 - 20), New Size(20, 40)), New Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)
							objGrp.Dispose()
							objMtx.Dispose()
						End If
					End If
				End If
			Next jCount
		Next iCount

		'       弾
		For iCount = 185 To 189
			For jCount = 0 To 35
				If ch_Teki1_1_Hou_V1_36_Val0_0_1_active(iCount, jCount) = 1 Then
					If ch_Teki1_1_Hou_V1_36_Val0_0_1_bonbon(iCount, jCount) = 0 Then
						If m_Back_No = 7 And (iCount >= 185 And iCount <= 189) Then
							'中心点設定
							Dim objMtx2 As New System.Drawing.Drawing2D.Matrix
							objMtx2.RotateAt(CInt(-90 + ch_Teki1_1_Hou_V1_36_Val0_0_1_dr(iCount, jCount) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_V1_36_Val0_0_1_x(iCount, jCount) - 7 + 12, ch_Teki1_1_Hou_V1_36_Val0_0_1_y(iCount, jCount) - 15 + 20))

							'書き込むビットマップファイルのグラフィックスオブジェクト生成
							Dim objGrp2 As Graphics
							objGrp2 = Graphics.FromImage(CanvasWork)

							objGrp2.Transform = objMtx2

							'ビットマップファイル描画
							'デバイスの論理座標を考慮する
							objGrp2.DrawImage(PicTeki1_0_1_Ht1_0_1.Image, New Rectangle(New Point(ch_Teki1_1_Hou_V1_36_Val0_0_1_x(iCount, jCount) - 7, ch_Teki1_1_Hou_V1_36_Val0_0_1_y(iCount, jCount) - 15), New Size(24, 40)), New Rectangle(New Point(0, 0), New Size(24, 40)), GraphicsUnit.Pixel)

							'はねA
							objGrp2.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_V1_36_Val0_0_1_x(iCount, jCount) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(iCount)), ch_Teki1_1_Hou_V1_36_Val0_0_1_y(iCount, jCount) - 15 - 20), New Size(20, 40)), New Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)

							'はねB
							objGrp2.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_V1_36_Val0_0_1_x(iCount, jCount) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(iCount)), ch_Teki1_1_Hou_V1_36_Val0_0_1_y(iCount, jCount) - 15 - 20), New Size(20, 40)), New Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)
							objGrp2.Dispose()
							objMtx2.Dispose()
						End If
					End If
				End If
			Next jCount
		Next iCount
	End Sub
	''' <summary>
	''' Draws rows 0–14 with five slots each from the V1_5 table. Odd stages 1, 3, 5, 7 and 9 use a
	''' 16 x 32 slice, and even stages 2 to 10 use a 32 x 32 slice, both taken from the top-left of
	''' the same image; other stage numbers draw nothing.
	''' </summary>
	Sub DisplayTeki1_1_V1_5_Val0_0_0(ByVal CanvasWork As Bitmap)
		Dim iCount As Integer
		Dim jCount As Integer
		Dim objGrp As Graphics
		Dim objMtx As System.Drawing.Drawing2D.Matrix

		'8 キャラクタ描画/////////////////////////
		For iCount = 0 To ch_Teki1_1_MAX
			' Five slots per row (0 to 4); rows above 14 are still scanned up to ch_Teki1_1_MAX
			' but never pass the row test below.
			For jCount = 0 To 4
				If ch_Teki1_1_V1_5_Val0_0_0_active(iCount, jCount) = 1 Then
					If ch_Teki1_1_V1_5_Val0_0_0_bonbon(iCount, jCount) = 0 Then
						'縦ミサイル
						If (m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9) And (iCount >= 0 And iCount <= 14) Then
							'中心点設定
							objMtx = New System.Drawing.Drawing2D.Matrix
							' The pivot (x - 3 + 8, y - 11 + 16) = (x + 5, y + 5) is the centre of
							' the 16 x 32 rectangle placed at (x - 3, y - 11).
							objMtx.RotateAt(CInt(-90 + ch_Teki1_1_V1_5_Val0_0_0_dr(iCount, jCount) * 180 / Math.PI), New Point(ch_Teki1_1_V1_5_Val0_0_0_x(iCount, jCount) - 3 + 8, ch_Teki1_1_V1_5_Val0_0_0_y(iCount, jCount) - 11 + 16))

							'書き込むビットマップファイルのグラフィックスオブジェクト生成
							objGrp = Graphics.FromImage(CanvasWork)

							objGrp.Transform = objMtx

							'ビットマップファイル描画
							'デバイスの論理座標を考慮する
							objGrp.DrawImage(PicS_V_h_0_0_1.Image, New Rectangle(New Point(ch_Teki1_1_V1_5_Val0_0_0_x(iCount, jCount) - 3, ch_Teki1_1_V1_5_Val0_0_0_y(iCount, jCount) - 11), New Size(16, 32)), New Rectangle(New Point(0, 0), New Size(16, 32)), GraphicsUnit.Pixel)
							' Disposing here keeps each slot's rotation from carrying over into
							' the even-stage block below, which creates its own pair.
							objGrp.Dispose()
							objMtx.Dispose()
						End If

						'横ミサイル
						'2008/06/10
						If (m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10) And (iCount >= 0 And iCount <= 14) Then
							'中心点設定
							objMtx = New System.Drawing.Drawing2D.Matrix
							' The 32 x 32 rectangle at (x - 11, y - 11) also centres on (x + 5, y
							' + 5), so odd and even stages turn the sprite about the same screen
							' point. The two stage sets are disjoint, so at most one of the two
							' blocks draws per slot.
							objMtx.RotateAt(CInt(-90 + ch_Teki1_1_V1_5_Val0_0_0_dr(iCount, jCount) * 180 / Math.PI), New Point(ch_Teki1_1_V1_5_Val0_0_0_x(iCount, jCount) - 11 + 16, ch_Teki1_1_V1_5_Val0_0_0_y(iCount, jCount) - 11 + 16))

							'書き込むビットマップファイルのグラフィックスオブジェクト生成
							objGrp = Graphics.FromImage(CanvasWork)

							objGrp.Transform = objMtx

							'ビットマップファイル描画
							'デバイスの論理座標を考慮する
							objGrp.DrawImage(PicS_V_h_0_0_1.Image, New Rectangle(New Point(ch_Teki1_1_V1_5_Val0_0_0_x(iCount, jCount) - 11, ch_Teki1_1_V1_5_Val0_0_0_y(iCount, jCount) - 11), New Size(32, 32)), New Rectangle(New Point(0, 0), New Size(32, 32)), GraphicsUnit.Pixel)
							objGrp.Dispose()
							objMtx.Dispose()
						End If
					End If
				End If
			Next jCount
		Next iCount
	End Sub

	''' <summary>
	''' Draws on stages 2 and 4 only, and only for row 18 or 19. The two stages differ only in the
	''' source column of the 16 x 32 slice. The pivot is the slice centre, (x + 5, y + 5).
	''' </summary>
	Sub DisplayTeki1_1_V1_2_Val0_0_0(ByVal CanvasWork As Bitmap)
		Dim iCount As Integer
		Dim jCount As Integer
		Dim objGrp As Graphics
		Dim objMtx As System.Drawing.Drawing2D.Matrix

		'8 キャラクタ描画/////////////////////////
		For iCount = 0 To ch_Teki1_1_MAX
			' The upper bound ch_Teki1_1_V1_2_Val0_0_0_MAX is inclusive, so the arrays must hold
			' MAX + 1 slots per row.
			For jCount = 0 To ch_Teki1_1_V1_2_Val0_0_0_MAX
				If ch_Teki1_1_V1_2_Val0_0_0_active(iCount, jCount) = 1 Then
					If ch_Teki1_1_V1_2_Val0_0_0_bonbon(iCount, jCount) = 0 Then
						' Stages 2 and 4 are tested in separate If blocks; m_Back_No can match
						' only one, so a slot is drawn once at most.
						If m_Back_No = 2 And (iCount = 18 Or iCount = 19) Then
							'中心点設定
							objMtx = New System.Drawing.Drawing2D.Matrix
							' Stage 2 takes its source column from x = 64.
							objMtx.RotateAt(CInt(-90 + ch_Teki1_1_V1_2_Val0_0_0_dr(iCount, jCount) * 180 / Math.PI), New Point(ch_Teki1_1_V1_2_Val0_0_0_x(iCount, jCount) - 3 + 8, ch_Teki1_1_V1_2_Val0_0_0_y(iCount, jCount) - 11 + 16))

							'書き込むビットマップファイルのグラフィックスオブジェクト生成
							objGrp = Graphics.FromImage(CanvasWork)

							objGrp.Transform = objMtx

							'ビットマップファイル描画
							'デバイスの論理座標を考慮する
							objGrp.DrawImage(PicS_V_h_0_0_2.Image, New Rectangle(New Point(ch_Teki1_1_V1_2_Val0_0_0_x(iCount, jCount) - 3, ch_Teki1_1_V1_2_Val0_0_0_y(iCount, jCount) - 11), New Size(16, 32)), New Rectangle(New Point(64, 0), New Size(16, 32)), GraphicsUnit.Pixel)
							objGrp.Dispose()
							objMtx.Dispose()
						End If

						'2008/06/10
						If m_Back_No = 4 And (iCount = 18 Or iCount = 19) Then
							'中心点設定
							objMtx = New System.Drawing.Drawing2D.Matrix
							' Same angle formula and pivot as the stage 2 block, so switching
							' stage changes only which column of the strip is shown.
							objMtx.RotateAt(CInt(-90 + ch_Teki1_1_V1_2_Val0_0_0_dr(iCount, jCount) * 180 / Math.PI), New Point(ch_Teki1_1_V1_2_Val0_0_0_x(iCount, jCount) - 3 + 8, ch_Teki1_1_V1_2_Val0_0_0_y(iCount, jCount) - 11 + 16))

							'書き込むビットマップファイルのグラフィックスオブジェクト生成
							objGrp = Graphics.FromImage(CanvasWork)

							objGrp.Transform = objMtx

							'ビットマップファイル描画
							'デバイスの論理座標を考慮する
							objGrp.DrawImage(PicS_V_h_0_0_2.Image, New Rectangle(New Point(ch_Teki1_1_V1_2_Val0_0_0_x(iCount, jCount) - 3, ch_Teki1_1_V1_2_Val0_0_0_y(iCount, jCount) - 11), New Size(16, 32)), New Rectangle(New Point(128, 0), New Size(16, 32)), GraphicsUnit.Pixel)
							objGrp.Dispose()
							objMtx.Dispose()
						End If
					End If
				End If
			Next jCount
		Next iCount
	End Sub

	''' <summary>
	''' Draws on stages 6 and 8 with up to 40 shots per row. Stage 6 reads column 96 (slice 6) and
	''' stage 8 column 128 (slice 8). The row filter is the same as in the V1_2 method.
	''' </summary>
	Sub DisplayTeki1_1_V1_4_ek_Val0_0_0(ByVal CanvasWork As Bitmap)
		Dim iCount As Integer
		Dim jCount As Integer
		Dim objGrp As Graphics
		Dim objMtx As System.Drawing.Drawing2D.Matrix

		'8 キャラクタ描画/////////////////////////
		For iCount = 0 To ch_Teki1_1_MAX
			' Slot count is fixed at 40 (0 to 39), unlike the V1_2 method, which takes its bound
			' from a MAX value; the arrays need at least 40 columns.
			For jCount = 0 To 39
				If ch_Teki1_1_V1_4_ek_Val0_0_0_active(iCount, jCount) = 1 Then
					If ch_Teki1_1_V1_4_ek_Val0_0_0_bonbon(iCount, jCount) = 0 Then
						If m_Back_No = 6 And (iCount = 18 Or iCount = 19) Then
							'中心点設定
							objMtx = New System.Drawing.Drawing2D.Matrix
							' An angle of dr = π gives -90 + 180 = 90 degrees clockwise about (x +
							' 5, y + 5), the centre of the 16 x 32 slice.
							objMtx.RotateAt(CInt(-90 + ch_Teki1_1_V1_4_ek_Val0_0_0_dr(iCount, jCount) * 180 / Math.PI), New Point(ch_Teki1_1_V1_4_ek_Val0_0_0_x(iCount, jCount) - 3 + 8, ch_Teki1_1_V1_4_ek_Val0_0_0_y(iCount, jCount) - 11 + 16))

							'書き込むビットマップファイルのグラフィックスオブジェクト生成
							objGrp = Graphics.FromImage(CanvasWork)

							objGrp.Transform = objMtx

							'ビットマップファイル描画
							'デバイスの論理座標を考慮する
							objGrp.DrawImage(PicS_V_h_0_0_2.Image, New Rectangle(New Point(ch_Teki1_1_V1_4_ek_Val0_0_0_x(iCount, jCount) - 3, ch_Teki1_1_V1_4_ek_Val0_0_0_y(iCount, jCount) - 11), New Size(16, 32)), New Rectangle(New Point(96, 0), New Size(16, 32)), GraphicsUnit.Pixel)
							' One Graphics per visible slot keeps each shot's rotation separate
							' from the next.
							objGrp.Dispose()
							objMtx.Dispose()
						End If

						'2008/06/10
						If m_Back_No = 8 And (iCount = 18 Or iCount = 19) Then
							'中心点設定
							objMtx = New System.Drawing.Drawing2D.Matrix
							objMtx.RotateAt(CInt(-90 + ch_Teki1_1_V1_4_ek_Val0_0_0_dr(iCount, jCount) * 180 / Math.PI), New Point(ch_Teki1_1_V1_4_ek_Val0_0_0_x(iCount, jCount) - 3 + 8, ch_Teki1_1_V1_4_ek_Val0_0_0_y(iCount, jCount) - 11 + 16))

							'書き込むビットマップファイルのグラフィックスオブジェクト生成
							objGrp = Graphics.FromImage(CanvasWork)

							objGrp.Transform = objMtx

							'ビットマップファイル描画
							'デバイスの論理座標を考慮する
							objGrp.DrawImage(PicS_V_h_0_0_2.Image, New Rectangle(New Point(ch_Teki1_1_V1_4_ek_Val0_0_0_x(iCount, jCount) - 3, ch_Teki1_1_V1_4_ek_Val0_0_0_y(iCount, jCount) - 11), New Size(16, 32)), New Rectangle(New Point(128, 0), New Size(16, 32)), GraphicsUnit.Pixel)
							objGrp.Dispose()
							objMtx.Dispose()
						End If
					End If
				End If
			Next jCount
		Next iCount
	End Sub
	''' <summary>
	''' Draws on stages 9 and 10 with up to 80 shots per row. Stage 9 reads column 64, and stage 10
	''' reads column 96.
	''' </summary>
	Sub DisplayTeki1_1_V1_8_ek_Val0_0_0(ByVal CanvasWork As Bitmap)
		Dim iCount As Integer
		Dim jCount As Integer
		Dim objGrp As Graphics
		Dim objMtx As System.Drawing.Drawing2D.Matrix

		'8 キャラクタ描画/////////////////////////
		For iCount = 0 To ch_Teki1_1_MAX
			' Slot count is fixed at 80 (0 to 79), so the V1_8_ek arrays need at least 80 columns
			' per row.
			For jCount = 0 To 79
				If ch_Teki1_1_V1_8_ek_Val0_0_0_active(iCount, jCount) = 1 Then
					If ch_Teki1_1_V1_8_ek_Val0_0_0_bonbon(iCount, jCount) = 0 Then
						' Only rows 18 and 19 draw, and the two If blocks are mutually exclusive
						' on m_Back_No.
						If m_Back_No = 9 And (iCount = 18 Or iCount = 19) Then
							'中心点設定
							objMtx = New System.Drawing.Drawing2D.Matrix
							objMtx.RotateAt(CInt(-90 + ch_Teki1_1_V1_8_ek_Val0_0_0_dr(iCount, jCount) * 180 / Math.PI), New Point(ch_Teki1_1_V1_8_ek_Val0_0_0_x(iCount, jCount) - 3 + 8, ch_Teki1_1_V1_8_ek_Val0_0_0_y(iCount, jCount) - 11 + 16))

							'書き込むビットマップファイルのグラフィックスオブジェクト生成
							objGrp = Graphics.FromImage(CanvasWork)

							objGrp.Transform = objMtx

							'ビットマップファイル描画
							'デバイスの論理座標を考慮する
							objGrp.DrawImage(PicS_V_h_0_0_2.Image, New Rectangle(New Point(ch_Teki1_1_V1_8_ek_Val0_0_0_x(iCount, jCount) - 3, ch_Teki1_1_V1_8_ek_Val0_0_0_y(iCount, jCount) - 11), New Size(16, 32)), New Rectangle(New Point(64, 0), New Size(16, 32)), GraphicsUnit.Pixel)
							objGrp.Dispose()
							objMtx.Dispose()
						End If

						'2008/06/10
						If m_Back_No = 10 And (iCount = 18 Or iCount = 19) Then
							'中心点設定
							objMtx = New System.Drawing.Drawing2D.Matrix
							objMtx.RotateAt(CInt(-90 + ch_Teki1_1_V1_8_ek_Val0_0_0_dr(iCount, jCount) * 180 / Math.PI), New Point(ch_Teki1_1_V1_8_ek_Val0_0_0_x(iCount, jCount) - 3 + 8, ch_Teki1_1_V1_8_ek_Val0_0_0_y(iCount, jCount) - 11 + 16))

							'書き込むビットマップファイルのグラフィックスオブジェクト生成
							objGrp = Graphics.FromImage(CanvasWork)

							objGrp.Transform = objMtx

							'ビットマップファイル描画
							'デバイスの論理座標を考慮する
							objGrp.DrawImage(PicS_V_h_0_0_2.Image, New Rectangle(New Point(ch_Teki1_1_V1_8_ek_Val0_0_0_x(iCount, jCount) - 3, ch_Teki1_1_V1_8_ek_Val0_0_0_y(iCount, jCount) - 11), New Size(16, 32)), New Rectangle(New Point(96, 0), New Size(16, 32)), GraphicsUnit.Pixel)
							objGrp.Dispose()
							objMtx.Dispose()
						End If
					End If
				End If
			Next jCount
		Next iCount
	End Sub

	''' <summary>
	''' Draws rows 18 and 19 of the V1_4_cs table on stage 1 only, with 40 slots per row. The 16 x
	''' 32 slice starts at column 32 of the strip image, so it spans columns 32 to 47, and it turns
	''' about (x + 5, y + 5).
	''' </summary>
	Sub DisplayTeki1_1_V1_4_cs_Val0_0_0(ByVal CanvasWork As Bitmap)
		Dim iCount As Integer
		Dim jCount As Integer
		Dim objGrp As Graphics
		Dim objMtx As System.Drawing.Drawing2D.Matrix

		'8 キャラクタ描画/////////////////////////
		For iCount = 0 To ch_Teki1_1_MAX
			' Fixed 40 slots (0 to 39); the V1_4_cs arrays need that many columns.
			For jCount = 0 To 39
				If ch_Teki1_1_V1_4_cs_Val0_0_0_active(iCount, jCount) = 1 Then
					If ch_Teki1_1_V1_4_cs_Val0_0_0_bonbon(iCount, jCount) = 0 Then
						' A single stage test here, so on every other stage this method draws
						' nothing.
						If m_Back_No = 1 And (iCount = 18 Or iCount = 19) Then
							'中心点設定
							objMtx = New System.Drawing.Drawing2D.Matrix
							objMtx.RotateAt(CInt(-90 + ch_Teki1_1_V1_4_cs_Val0_0_0_dr(iCount, jCount) * 180 / Math.PI), New Point(ch_Teki1_1_V1_4_cs_Val0_0_0_x(iCount, jCount) - 3 + 8, ch_Teki1_1_V1_4_cs_Val0_0_0_y(iCount, jCount) - 11 + 16))

							'書き込むビットマップファイルのグラフィックスオブジェクト生成
							objGrp = Graphics.FromImage(CanvasWork)

							objGrp.Transform = objMtx

							'ビットマップファイル描画
							'デバイスの論理座標を考慮する
							objGrp.DrawImage(PicS_V_h_0_0_2.Image, New Rectangle(New Point(ch_Teki1_1_V1_4_cs_Val0_0_0_x(iCount, jCount) - 3, ch_Teki1_1_V1_4_cs_Val0_0_0_y(iCount, jCount) - 11), New Size(16, 32)), New Rectangle(New Point(32, 0), New Size(16, 32)), GraphicsUnit.Pixel)
							objGrp.Dispose()
							objMtx.Dispose()
						End If
					End If
				End If
			Next jCount
		Next iCount
	End Sub
	''' <summary>
	''' Draws on stage 3 only. The source column is 64.
	''' </summary>
	Sub DisplayTeki1_1_V1_6_cs_Val0_0_0(ByVal CanvasWork As Bitmap)
		Dim iCount As Integer
		Dim jCount As Integer
		Dim objGrp As Graphics
		Dim objMtx As System.Drawing.Drawing2D.Matrix

		'8 キャラクタ描画/////////////////////////
		For iCount = 0 To ch_Teki1_1_MAX
			' The bound ch_Teki1_1_V1_6_cs_Val0_0_0_MAX is inclusive, giving MAX + 1 slots per
			' row.
			For jCount = 0 To ch_Teki1_1_V1_6_cs_Val0_0_0_MAX
				If ch_Teki1_1_V1_6_cs_Val0_0_0_active(iCount, jCount) = 1 Then
					If ch_Teki1_1_V1_6_cs_Val0_0_0_bonbon(iCount, jCount) = 0 Then
						' Stage 3 shares source column 64 with stage 2 in the V1_2 method, so both
						' stages show the same slice.
						If m_Back_No = 3 And (iCount = 18 Or iCount = 19) Then
							'中心点設定
							objMtx = New System.Drawing.Drawing2D.Matrix
							objMtx.RotateAt(CInt(-90 + ch_Teki1_1_V1_6_cs_Val0_0_0_dr(iCount, jCount) * 180 / Math.PI), New Point(ch_Teki1_1_V1_6_cs_Val0_0_0_x(iCount, jCount) - 3 + 8, ch_Teki1_1_V1_6_cs_Val0_0_0_y(iCount, jCount) - 11 + 16))

							'書き込むビットマップファイルのグラフィックスオブジェクト生成
							objGrp = Graphics.FromImage(CanvasWork)

							objGrp.Transform = objMtx

							'ビットマップファイル描画
							'デバイスの論理座標を考慮する
							objGrp.DrawImage(PicS_V_h_0_0_2.Image, New Rectangle(New Point(ch_Teki1_1_V1_6_cs_Val0_0_0_x(iCount, jCount) - 3, ch_Teki1_1_V1_6_cs_Val0_0_0_y(iCount, jCount) - 11), New Size(16, 32)), New Rectangle(New Point(64, 0), New Size(16, 32)), GraphicsUnit.Pixel)
							objGrp.Dispose()
							objMtx.Dispose()
						End If
					End If
				End If
			Next jCount
		Next iCount
	End Sub
	''' <summary>
	''' Draws rows 18 and 19 of the V1_8_cs table on stage 5 only, with 80 slots per row. The slice
	''' comes from column 96 (pixels 96 to 111) of the strip image, is copied at 1:1 scale and turns
	''' about (x + 5, y + 5).
	''' </summary>
	Sub DisplayTeki1_1_V1_8_cs_Val0_0_0(ByVal CanvasWork As Bitmap)
		Dim iCount As Integer
		Dim jCount As Integer
		Dim objGrp As Graphics
		Dim objMtx As System.Drawing.Drawing2D.Matrix

		'8 キャラクタ描画/////////////////////////
		For iCount = 0 To ch_Teki1_1_MAX
			' Fixed 80 slots (0 to 79) per row, matching the V1_8_ek method's bound.
			For jCount = 0 To 79
				If ch_Teki1_1_V1_8_cs_Val0_0_0_active(iCount, jCount) = 1 Then
					If ch_Teki1_1_V1_8_cs_Val0_0_0_bonbon(iCount, jCount) = 0 Then
						' On stage 5 this is the only method here that draws rows 18 and 19.
						If m_Back_No = 5 And (iCount = 18 Or iCount = 19) Then
							'中心点設定
							objMtx = New System.Drawing.Drawing2D.Matrix
							objMtx.RotateAt(CInt(-90 + ch_Teki1_1_V1_8_cs_Val0_0_0_dr(iCount, jCount) * 180 / Math.PI), New Point(ch_Teki1_1_V1_8_cs_Val0_0_0_x(iCount, jCount) - 3 + 8, ch_Teki1_1_V1_8_cs_Val0_0_0_y(iCount, jCount) - 11 + 16))

							'書き込むビットマップファイルのグラフィックスオブジェクト生成
							objGrp = Graphics.FromImage(CanvasWork)

							objGrp.Transform = objMtx

							'ビットマップファイル描画
							'デバイスの論理座標を考慮する
							objGrp.DrawImage(PicS_V_h_0_0_2.Image, New Rectangle(New Point(ch_Teki1_1_V1_8_cs_Val0_0_0_x(iCount, jCount) - 3, ch_Teki1_1_V1_8_cs_Val0_0_0_y(iCount, jCount) - 11), New Size(16, 32)), New Rectangle(New Point(96, 0), New Size(16, 32)), GraphicsUnit.Pixel)
							objGrp.Dispose()
							objMtx.Dispose()
						End If
					End If
				End If
			Next jCount
		Next iCount
	End Sub

End Class
