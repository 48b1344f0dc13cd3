' Draws rotated sprites onto a bitmap supplied by the caller, reading per-slot state from the
' form's two-dimensional arrays. Each method scans fixed index ranges. For a slot whose active
' flag is 1, whose bonbon flag is 0 and which passes the method's m_Back_No test, it builds a
' rotation matrix from the slot's dr angle, opens a Graphics on CanvasWork, draws one or two
' images and disposes both objects. Every sprite is rotated about the point (x + 5, y + 5) worked
' out from its stored x and y, whatever its size and offset. The methods only read the shared
' arrays, except DisplayTeki1_1_S_V_36_6_h1_1, which also writes the stf flags. Draws made later
' on the same bitmap land on top of earlier ones, so call order decides overlap.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	
	
	
	
''' <summary>
''' Draws the slots in row 55 of the Val0_0_0 and Val0_0_1 array sets, all of the first set before
''' any of the second, so second-set sprites cover first-set ones where they overlap. Both sets
''' share one image strip, and the frame depends on m_Back_No and, for value 10, on whether iX is
''' even or odd.
''' </summary>
Public Sub DisplayTeki1_1_S_V_36_6_h1_1(ByVal CanvasWork As System.Drawing.Bitmap)
	
	
	Dim iX As Integer
	
	Dim hr As Integer
	' grDC and rotaX are reused for every sprite in both passes, and each sprite gets a new
	' instance of each. Both are disposed before the next sprite, so no transform carries over.
	Dim grDC As Graphics
	Dim rotaX As System.Drawing.Drawing2D.Matrix
	
	
	' Only values 8 and 10 lead to a drawing below. For 1, 2, 4 and 6 the loops run but draw
	' nothing.
	If (m_Back_No = 1) Or (m_Back_No = 2) Or (m_Back_No = 4) Or (m_Back_No = 6) Or (m_Back_No = 8) Or (m_Back_No = 10) Then
		' Only hr = 55 is acted on. If ch_Teki1_1_MAX is below 55 the method draws nothing, and
		' the arrays need a row 55 and columns 0 to 215 for the indexing to succeed.
		For hr = 0 To ch_Teki1_1_MAX
			For iX = 0 To 215
				If (hr = 55) Then
					
					' A slot is drawn only while active is 1 and bonbon is 0. Any other value in
					' either flag skips it entirely, including the one-time overlay.
					If (ch_Teki1_1_V36_6_Val0_0_0_active(hr, iX) = 1) Then
						
						If (ch_Teki1_1_V36_6_Val0_0_0_bonbon(hr, iX) = 0) Then
							
							If m_Back_No = 8 Then
								rotaX = New System.Drawing.Drawing2D.Matrix()
								' dr is in radians, and -90 is added after converting to degrees,
								' so dr = π/2 gives no rotation. For dr = 1.0 the angle is -90 +
								' 57.30 = -32.70, which CInt rounds to -33. The centre (x - 3 + 8,
								' y - 11 + 16) is the middle of the 16x32 destination box drawn
								' next.
								rotaX.RotateAt(CInt(-90 + ch_Teki1_1_V36_6_Val0_0_0_dr(hr, iX) * 180 / Math.PI), New Point(ch_Teki1_1_V36_6_Val0_0_0_x(hr, iX) - 3 + 8, ch_Teki1_1_V36_6_Val0_0_0_y(hr, iX) - 11 + 16))
								' The Transform has to be set before DrawImage, because it applies
								' only to drawing done through this Graphics afterwards.
								grDC = Graphics.FromImage(CanvasWork)
								grDC.Transform = rotaX
								' For m_Back_No 8, every slot uses the 16x32 frame starting at x =
								' 128 in the strip, copied at 1:1 scale to (x - 3, y - 11).
								grDC.DrawImage(Me.PicS_V_h_0_0_1.Image, New Rectangle(New Point(ch_Teki1_1_V36_6_Val0_0_0_x(hr, iX) - 3, ch_Teki1_1_V36_6_Val0_0_0_y(hr, iX) - 11), New Size(16, 32)), New Rectangle(New Point(128, 0), New Size(16, 32)), System.Drawing.GraphicsUnit.Pixel)
								
								
								' The overlay is drawn only while stf is 0. It scales a 16x16
								' source to 20x30 at (x - 5, y - 28), centred on the same column x
								' + 5 and reaching 17 pixels above the sprite's top edge, and it
								' shares the sprite's rotation.
								If ch_Teki1_1_V36_6_Val0_0_0_stf(hr, iX) = 0 Then
									grDC.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_V36_6_Val0_0_0_x(hr, iX) - 5, ch_Teki1_1_V36_6_Val0_0_0_y(hr, iX) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), System.Drawing.GraphicsUnit.Pixel)
									' Setting stf to 1 means later calls skip the overlay for this
									' slot, so it shows on just one drawn frame. The 8 and 10
									' branches check the same flag.
									ch_Teki1_1_V36_6_Val0_0_0_stf(hr, iX) = 1
								End If
								' Disposing here, inside the branch, frees the Graphics and matrix
								' for each sprite, because a new pair is made for every drawn
								' slot.
								grDC.Dispose()
								rotaX.Dispose()
								
							End If
							
							' Same placement and rotation as the value 8 branch. Only the source
							' frame differs.
							If m_Back_No = 10 Then
								rotaX = New System.Drawing.Drawing2D.Matrix()
								rotaX.RotateAt(CInt(-90 + ch_Teki1_1_V36_6_Val0_0_0_dr(hr, iX) * 180 / Math.PI), New Point(ch_Teki1_1_V36_6_Val0_0_0_x(hr, iX) - 3 + 8, ch_Teki1_1_V36_6_Val0_0_0_y(hr, iX) - 11 + 16))
								grDC = Graphics.FromImage(CanvasWork)
								grDC.Transform = rotaX
								' The listed values are exactly the even numbers from 0 to 214, so
								' over the loop range 0 to 215 this picks even iX. For example, iX
								' 6 takes the frame at x = 0 and iX 7 the frame at x = 32.
								If (iX = 0) Or (iX = 2) Or (iX = 4) Or (iX = 6) Or (iX = 8) Or (iX = 10) Or (iX = 12) Or (iX = 14) Or (iX = 16) Or (iX = 18) Or (iX = 20) Or (iX = 22) Or (iX = 24) Or (iX = 26) Or (iX = 28) Or (iX = 30) Or (iX = 32) Or (iX = 34) Or (iX = 36) Or (iX = 38) Or (iX = 40) Or (iX = 42) Or (iX = 44) Or (iX = 46) Or (iX = 48) Or (iX = 50) Or (iX = 52) Or (iX = 54) Or (iX = 56) Or (iX = 58) Or (iX = 60) Or (iX = 62) Or (iX = 64) Or (iX = 66) Or (iX = 68) Or (iX = 70) Or (iX = 72) Or (iX = 74) Or (iX = 76) Or (iX = 78) Or (iX = 80) Or (iX = 82) Or (iX = 84) Or (iX = 86) Or (iX = 88) Or (iX = 90) Or (iX = 92) Or (iX = 94) Or (iX = 96) Or (iX = 98) Or (iX = 100) Or (iX = 102) Or (iX = 104) Or (iX = 106) Or (iX = 108) Or (iX = 110) Or (iX = 112) Or (iX = 114) Or (iX = 116) Or (iX = 118) Or (iX = 120) Or (iX = 122) Or (iX = 124) Or (iX = 126) Or (iX = 128) Or (iX = 130) Or (iX = 132) Or (iX = 134) Or (iX = 136) Or (iX = 138) Or (iX = 140) Or (iX = 142) Or (iX = 144) Or (iX = 146) Or (iX = 148) Or (iX = 150) Or (iX = 152) Or (iX = 154) Or (iX = 156) Or (iX = 158) Or (iX = 160) Or (iX = 162) Or (iX = 164) Or (iX = 166) Or (iX = 168) Or (iX = 170) Or (iX = 172) Or (iX = 174) Or (iX = 176) Or (iX = 178) Or (iX = 180) Or (iX = 182) Or (iX = 184) Or (iX = 186) Or (iX = 188) Or (iX = 190) Or (iX = 192) Or (iX = 194) Or (iX = 196) Or (iX = 198) Or (iX = 200) Or (iX = 202) Or (iX = 204) Or (iX = 206) Or (iX = 208) Or (iX = 210) Or (iX = 212) Or (iX = 214) Then
									grDC.DrawImage(Me.PicS_V_h_0_0_1.Image, New Rectangle(New Point(ch_Teki1_1_V36_6_Val0_0_0_x(hr, iX) - 3, ch_Teki1_1_V36_6_Val0_0_0_y(hr, iX) - 11), New Size(16, 32)), New Rectangle(New Point(0, 0), New Size(16, 32)), System.Drawing.GraphicsUnit.Pixel)
								Else
									' Odd iX uses the 16x32 frame at x = 32 of the same strip.
									grDC.DrawImage(Me.PicS_V_h_0_0_1.Image, New Rectangle(New Point(ch_Teki1_1_V36_6_Val0_0_0_x(hr, iX) - 3, ch_Teki1_1_V36_6_Val0_0_0_y(hr, iX) - 11), New Size(16, 32)), New Rectangle(New Point(32, 0), New Size(16, 32)), System.Drawing.GraphicsUnit.Pixel)
								End If
								
								
								' Same one-time overlay rule as in the value 8 branch, applied to
								' this slot's stf flag.
								If ch_Teki1_1_V36_6_Val0_0_0_stf(hr, iX) = 0 Then
									grDC.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_V36_6_Val0_0_0_x(hr, iX) - 5, ch_Teki1_1_V36_6_Val0_0_0_y(hr, iX) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), System.Drawing.GraphicsUnit.Pixel)
									ch_Teki1_1_V36_6_Val0_0_0_stf(hr, iX) = 1
								End If
								grDC.Dispose()
								rotaX.Dispose()
							End If
							
							
						End If
					End If
					
				End If
				
			Next iX
		Next hr
		
		' Second pass, identical in guards, geometry and frames but reading the Val0_0_1 arrays
		' and their own stf flags. It starts only after the first pass has finished.
		For hr = 0 To ch_Teki1_1_MAX
			For iX = 0 To 215
				If (hr = 55) Then
					
					If (ch_Teki1_1_V36_6_Val0_0_1_active(hr, iX) = 1) Then
						
						If (ch_Teki1_1_V36_6_Val0_0_1_bonbon(hr, iX) = 0) Then
							
							If m_Back_No = 8 Then
								rotaX = New System.Drawing.Drawing2D.Matrix()
								' Same angle formula and the same (x + 5, y + 5) centre as in the
								' first pass.
								rotaX.RotateAt(CInt(-90 + ch_Teki1_1_V36_6_Val0_0_1_dr(hr, iX) * 180 / Math.PI), New Point(ch_Teki1_1_V36_6_Val0_0_1_x(hr, iX) - 3 + 8, ch_Teki1_1_V36_6_Val0_0_1_y(hr, iX) - 11 + 16))
								grDC = Graphics.FromImage(CanvasWork)
								grDC.Transform = rotaX
								grDC.DrawImage(Me.PicS_V_h_0_0_1.Image, New Rectangle(New Point(ch_Teki1_1_V36_6_Val0_0_1_x(hr, iX) - 3, ch_Teki1_1_V36_6_Val0_0_1_y(hr, iX) - 11), New Size(16, 32)), New Rectangle(New Point(128, 0), New Size(16, 32)), System.Drawing.GraphicsUnit.Pixel)
								
								
								If ch_Teki1_1_V36_6_Val0_0_1_stf(hr, iX) = 0 Then
									grDC.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_V36_6_Val0_0_1_x(hr, iX) - 5, ch_Teki1_1_V36_6_Val0_0_1_y(hr, iX) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), System.Drawing.GraphicsUnit.Pixel)
									ch_Teki1_1_V36_6_Val0_0_1_stf(hr, iX) = 1
								End If
								grDC.Dispose()
								rotaX.Dispose()
								
							End If
							
							
							If m_Back_No = 10 Then
								rotaX = New System.Drawing.Drawing2D.Matrix()
								rotaX.RotateAt(CInt(-90 + ch_Teki1_1_V36_6_Val0_0_1_dr(hr, iX) * 180 / Math.PI), New Point(ch_Teki1_1_V36_6_Val0_0_1_x(hr, iX) - 3 + 8, ch_Teki1_1_V36_6_Val0_0_1_y(hr, iX) - 11 + 16))
								grDC = Graphics.FromImage(CanvasWork)
								grDC.Transform = rotaX
								' Same even-index test as in the first pass, choosing the frame at
								' x = 0 for even iX and x = 32 for odd iX.
								If (iX = 0) Or (iX = 2) Or (iX = 4) Or (iX = 6) Or (iX = 8) Or (iX = 10) Or (iX = 12) Or (iX = 14) Or (iX = 16) Or (iX = 18) Or (iX = 20) Or (iX = 22) Or (iX = 24) Or (iX = 26) Or (iX = 28) Or (iX = 30) Or (iX = 32) Or (iX = 34) Or (iX = 36) Or (iX = 38) Or (iX = 40) Or (iX = 42) Or (iX = 44) Or (iX = 46) Or (iX = 48) Or (iX = 50) Or (iX = 52) Or (iX = 54) Or (iX = 56) Or (iX = 58) Or (iX = 60) Or (iX = 62) Or (iX = 64) Or (iX = 66) Or (iX = 68) Or (iX = 70) Or (iX = 72) Or (iX = 74) Or (iX = 76) Or (iX = 78) Or (iX = 80) Or (iX = 82) Or (iX = 84) Or (iX = 86) Or (iX = 88) Or (iX = 90) Or (iX = 92) Or (iX = 94) Or (iX = 96) Or (iX = 98) Or (iX = 100) Or (iX = 102) Or (iX = 104) Or (iX = 106) Or (iX = 108) Or (iX = 110) Or (iX = 112) Or (iX = 114) Or (iX = 116) Or (iX = 118) Or (iX = 120) Or (iX = 122) Or (iX = 124) Or (iX = 126) Or (iX = 128) Or (iX = 130) Or (iX = 132) Or (iX = 134) Or (iX = 136) Or (iX = 138) Or (iX = 140) Or (iX = 142) Or (iX = 144) Or (iX = 146) Or (iX = 148) Or (iX = 150) Or (iX = 152) Or (iX = 154) Or (iX = 156) Or (iX = 158) Or (iX = 160) Or (iX = 162) Or (iX = 164) Or (iX = 166) Or (iX = 168) Or (iX = 170) Or (iX = 172) Or (iX = 174) Or (iX = 176) Or (iX = 178) Or (iX = 180) Or (iX = 182) Or (iX = 184) Or (iX = 186) Or (iX = 188) Or (iX = 190) Or (iX = 192) Or (iX = 194) Or (iX = 196) Or (iX = 198) Or (iX = 200) Or (iX = 202) Or (iX = 204) Or (iX = 206) Or (iX = 208) Or (iX = 210) Or (iX = 212) Or (iX = 214) Then
									grDC.DrawImage(Me.PicS_V_h_0_0_1.Image, New Rectangle(New Point(ch_Teki1_1_V36_6_Val0_0_1_x(hr, iX) - 3, ch_Teki1_1_V36_6_Val0_0_1_y(hr, iX) - 11), New Size(16, 32)), New Rectangle(New Point(0, 0), New Size(16, 32)), System.Drawing.GraphicsUnit.Pixel)
								Else
									grDC.DrawImage(Me.PicS_V_h_0_0_1.Image, New Rectangle(New Point(ch_Teki1_1_V36_6_Val0_0_1_x(hr, iX) - 3, ch_Teki1_1_V36_6_Val0_0_1_y(hr, iX) - 11), New Size(16, 32)), New Rectangle(New Point(32, 0), New Size(16, 32)), System.Drawing.GraphicsUnit.Pixel)
								End If
								
								
								' The overlay is gated by the Val0_0_1 stf flag, which is
								' independent of the first set's flag for the same indices.
								If ch_Teki1_1_V36_6_Val0_0_1_stf(hr, iX) = 0 Then
									grDC.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_V36_6_Val0_0_1_x(hr, iX) - 5, ch_Teki1_1_V36_6_Val0_0_1_y(hr, iX) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), System.Drawing.GraphicsUnit.Pixel)
									ch_Teki1_1_V36_6_Val0_0_1_stf(hr, iX) = 1
								End If
								grDC.Dispose()
								rotaX.Dispose()
							End If
							
						End If
					End If
					
				End If
				
			Next iX
		Next hr
		
	End If
	
End Sub
	
''' <summary>
''' Draws the 32x40 image at 1:1 scale for every third row from 190 to 211, across columns 0 to 4.
''' Any m_Back_No of 1 or more allows drawing.
''' </summary>
Public Sub DisplayTeki1_1_Hou_V1_5_Val0_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
		
		Dim iX As Integer
		Dim im As Integer
		
	' The loop covers rows 190 to 213, so the array's first dimension must reach 213 even though
	' the last drawn row is 211.
	For iX = 190 To 190 + 23
			
		For im = 0 To 4
			If ch_Teki1_1_Hou_V1_5_Val0_0_0_active(iX, im) = 1 Then
				If ch_Teki1_1_Hou_V1_5_Val0_0_0_bonbon(iX, im) = 0 Then
					' Zero or negative m_Back_No suppresses drawing here, unlike the other
					' methods, which require one exact value.
					If m_Back_No >= 1 Then
						' The listed rows are 190 + 3k for k = 0 to 7. Rows 191, 192, 194 and the
						' like are checked for active and bonbon but never drawn.
						If (iX = 190) Or (iX = 193) Or (iX = 196) Or (iX = 199) Or (iX = 202) Or (iX = 205) Or (iX = 208) Or (iX = 211) Then
							
							Dim rotaX As New System.Drawing.Drawing2D.Matrix()
							' The centre (x - 11 + 16, y - 15 + 20) = (x + 5, y + 5) is the middle
							' of the 32x40 box at (x - 11, y - 15). For dr = 0 the image is turned
							' -90 degrees.
							rotaX.RotateAt(CInt(-90 + ch_Teki1_1_Hou_V1_5_Val0_0_0_dr(iX, im) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_V1_5_Val0_0_0_x(iX, im) - 11 + 16, ch_Teki1_1_Hou_V1_5_Val0_0_0_y(iX, im) - 15 + 20))
							Dim grDC As Graphics = Graphics.FromImage(CanvasWork)
							grDC.Transform = rotaX
							grDC.DrawImage(Me.PicTeki3_0_1_Ht1_0_1.Image, New Rectangle(New Point(ch_Teki1_1_Hou_V1_5_Val0_0_0_x(iX, im) - 11, ch_Teki1_1_Hou_V1_5_Val0_0_0_y(iX, im) - 15), New Size(32, 40)), New Rectangle(New Point(0, 0), New Size(32, 40)), System.Drawing.GraphicsUnit.Pixel)
							grDC.Dispose()
							rotaX.Dispose()
							
						End If
					End If
				End If
			End If
		Next im
	Next iX
End Sub
	
''' <summary>
''' For m_Back_No 5, draws the 24x40 image at 1:1 scale for the Val0_0_0 slots in rows 170 to 174
''' and then rows 180 to 184, each across columns 0 to 35. Rows 175 to 179 and 185 to 189 are
''' handled by DisplayTeki1_1_Hou_V1_36_Val0_0_1.
''' </summary>
Public Sub DisplayTeki1_1_Hou_V1_36_Val0_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
		
	Dim iX As Integer
	Dim im As Integer
	
	For iX = 170 To 174
		For im = 0 To 35
			If ch_Teki1_1_Hou_V1_36_Val0_0_0_active(iX, im) = 1 Then
				If ch_Teki1_1_Hou_V1_36_Val0_0_0_bonbon(iX, im) = 0 Then
					If m_Back_No = 5 Then
						' Inside this loop the row test always holds, so every active, non-bonbon
						' slot is drawn when m_Back_No is 5.
						If (iX >= 170) And (iX <= 174) Then
							Dim rotaX As New System.Drawing.Drawing2D.Matrix()
							' The 24x40 box at (x - 7, y - 15) has its middle at (x - 7 + 12, y -
							' 15 + 20) = (x + 5, y + 5). That is the pivot.
							rotaX.RotateAt(CInt(-90 + ch_Teki1_1_Hou_V1_36_Val0_0_0_dr(iX, im) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_V1_36_Val0_0_0_x(iX, im) - 7 + 12, ch_Teki1_1_Hou_V1_36_Val0_0_0_y(iX, im) - 15 + 20))
							Dim grDC As Graphics = Graphics.FromImage(CanvasWork)
							grDC.Transform = rotaX
							grDC.DrawImage(Me.PicTeki1_0_1_Ht1_0_1.Image, New Rectangle(New Point(ch_Teki1_1_Hou_V1_36_Val0_0_0_x(iX, im) - 7, ch_Teki1_1_Hou_V1_36_Val0_0_0_y(iX, im) - 15), New Size(24, 40)), New Rectangle(New Point(0, 0), New Size(24, 40)), System.Drawing.GraphicsUnit.Pixel)
							grDC.Dispose()
							rotaX.Dispose()
							
						End If
					End If
					
				End If
			End If
		Next im
	Next iX
	
	' Second block of five rows, drawn after the first with identical rules, so its sprites cover
	' the earlier block's sprites where they overlap.
	For iX = 180 To 184
		For im = 0 To 35
			If ch_Teki1_1_Hou_V1_36_Val0_0_0_active(iX, im) = 1 Then
				If ch_Teki1_1_Hou_V1_36_Val0_0_0_bonbon(iX, im) = 0 Then
					If m_Back_No = 5 Then
						If (iX >= 180) And (iX <= 184) Then
							Dim rotaX As New System.Drawing.Drawing2D.Matrix()
							rotaX.RotateAt(CInt(-90 + ch_Teki1_1_Hou_V1_36_Val0_0_0_dr(iX, im) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_V1_36_Val0_0_0_x(iX, im) - 7 + 12, ch_Teki1_1_Hou_V1_36_Val0_0_0_y(iX, im) - 15 + 20))
							Dim grDC As Graphics = Graphics.FromImage(CanvasWork)
							grDC.Transform = rotaX
							grDC.DrawImage(Me.PicTeki1_0_1_Ht1_0_1.Image, New Rectangle(New Point(ch_Teki1_1_Hou_V1_36_Val0_0_0_x(iX, im) - 7, ch_Teki1_1_Hou_V1_36_Val0_0_0_y(iX, im) - 15), New Size(24, 40)), New Rectangle(New Point(0, 0), New Size(24, 40)), System.Drawing.GraphicsUnit.Pixel)
							grDC.Dispose()
							rotaX.Dispose()
							
						End If
					End If
					
				End If
			End If
		Next im
	Next iX
End Sub
	
''' <summary>
''' Same drawing as DisplayTeki1_1_Hou_V1_36_Val0_0_0, using the same image and geometry for
''' m_Back_No 5, but reading the Val0_0_1 arrays over rows 175 to 179 and 185 to 189.
''' </summary>
Public Sub DisplayTeki1_1_Hou_V1_36_Val0_0_1(ByVal CanvasWork As System.Drawing.Bitmap)
		
		
	Dim iX As Integer
	Dim im As Integer
	
	' These five rows sit between the two blocks that the Val0_0_0 method scans.
	For iX = 175 To 179
		For im = 0 To 35
			If ch_Teki1_1_Hou_V1_36_Val0_0_1_active(iX, im) = 1 Then
				If ch_Teki1_1_Hou_V1_36_Val0_0_1_bonbon(iX, im) = 0 Then
					If m_Back_No = 5 Then
						If (iX >= 175) And (iX <= 179) Then
							Dim rotaX As New System.Drawing.Drawing2D.Matrix()
							rotaX.RotateAt(CInt(-90 + ch_Teki1_1_Hou_V1_36_Val0_0_1_dr(iX, im) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_V1_36_Val0_0_1_x(iX, im) - 7 + 12, ch_Teki1_1_Hou_V1_36_Val0_0_1_y(iX, im) - 15 + 20))
							Dim grDC As Graphics = Graphics.FromImage(CanvasWork)
							grDC.Transform = rotaX
							grDC.DrawImage(Me.PicTeki1_0_1_Ht1_0_1.Image, New Rectangle(New Point(ch_Teki1_1_Hou_V1_36_Val0_0_1_x(iX, im) - 7, ch_Teki1_1_Hou_V1_36_Val0_0_1_y(iX, im) - 15), New Size(24, 40)), New Rectangle(New Point(0, 0), New Size(24, 40)), System.Drawing.GraphicsUnit.Pixel)
							grDC.Dispose()
							rotaX.Dispose()
							
						End If
					End If
					
				End If
			End If
		Next im
	Next iX
	
	' Last block, rows 185 to 189, again covering columns 0 to 35 and drawn after rows 175 to 179.
	For iX = 185 To 189
		For im = 0 To 35
			If ch_Teki1_1_Hou_V1_36_Val0_0_1_active(iX, im) = 1 Then
				If ch_Teki1_1_Hou_V1_36_Val0_0_1_bonbon(iX, im) = 0 Then
					If m_Back_No = 5 Then
						If (iX >= 185) And (iX <= 189) Then
							Dim rotaX As New System.Drawing.Drawing2D.Matrix()
							rotaX.RotateAt(CInt(-90 + ch_Teki1_1_Hou_V1_36_Val0_0_1_dr(iX, im) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_V1_36_Val0_0_1_x(iX, im) - 7 + 12, ch_Teki1_1_Hou_V1_36_Val0_0_1_y(iX, im) - 15 + 20))
							Dim grDC As Graphics = Graphics.FromImage(CanvasWork)
							grDC.Transform = rotaX
							grDC.DrawImage(Me.PicTeki1_0_1_Ht1_0_1.Image, New Rectangle(New Point(ch_Teki1_1_Hou_V1_36_Val0_0_1_x(iX, im) - 7, ch_Teki1_1_Hou_V1_36_Val0_0_1_y(iX, im) - 15), New Size(24, 40)), New Rectangle(New Point(0, 0), New Size(24, 40)), System.Drawing.GraphicsUnit.Pixel)
							grDC.Dispose()
							rotaX.Dispose()
							
						End If
					End If
					
				End If
			End If
		Next im
	Next iX
End Sub
	
''' <summary>
''' For m_Back_No 6, the counterpart of DisplayTeki1_1_Hou_V1_36_Val0_0_0 over the same rows 170 to
''' 174 and 180 to 184. It draws the taller 16x50 image PicTeki1_0_1_Ht1_0_2 instead.
''' </summary>
Public Sub DisplayTeki1_1_Hou_V1_36_Val0_0_0_D6(ByVal CanvasWork As System.Drawing.Bitmap)
		
		
	Dim iX As Integer
	Dim im As Integer
	
	For iX = 170 To 174
		For im = 0 To 35
			If ch_Teki1_1_Hou_V1_36_Val0_0_0_active(iX, im) = 1 Then
				If ch_Teki1_1_Hou_V1_36_Val0_0_0_bonbon(iX, im) = 0 Then
					If m_Back_No = 6 Then
						If (iX >= 170) And (iX <= 174) Then
							Dim rotaX As New System.Drawing.Drawing2D.Matrix()
							' The 16x50 box at (x - 3, y - 20) has its middle at (x - 3 + 8, y -
							' 20 + 25) = (x + 5, y + 5), the same pivot as in every other method,
							' although this box extends further above y.
							rotaX.RotateAt(CInt(-90 + ch_Teki1_1_Hou_V1_36_Val0_0_0_dr(iX, im) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_V1_36_Val0_0_0_x(iX, im) - 3 + 8, ch_Teki1_1_Hou_V1_36_Val0_0_0_y(iX, im) - 20 + 25))
							Dim grDC As Graphics = Graphics.FromImage(CanvasWork)
							grDC.Transform = rotaX
							' The whole 16x50 source is copied at 1:1 scale, so only the rotation
							' changes the drawn shape.
							grDC.DrawImage(Me.PicTeki1_0_1_Ht1_0_2.Image, New Rectangle(New Point(ch_Teki1_1_Hou_V1_36_Val0_0_0_x(iX, im) - 3, ch_Teki1_1_Hou_V1_36_Val0_0_0_y(iX, im) - 20), New Size(16, 50)), New Rectangle(New Point(0, 0), New Size(16, 50)), System.Drawing.GraphicsUnit.Pixel)
							grDC.Dispose()
							rotaX.Dispose()
							
						End If
					End If
					
				End If
			End If
		Next im
	Next iX
	
	' Same rules for rows 180 to 184, drawn after rows 170 to 174.
	For iX = 180 To 184
		For im = 0 To 35
			If ch_Teki1_1_Hou_V1_36_Val0_0_0_active(iX, im) = 1 Then
				If ch_Teki1_1_Hou_V1_36_Val0_0_0_bonbon(iX, im) = 0 Then
					If m_Back_No = 6 Then
						If (iX >= 180) And (iX <= 184) Then
							Dim rotaX As New System.Drawing.Drawing2D.Matrix()
							rotaX.RotateAt(CInt(-90 + ch_Teki1_1_Hou_V1_36_Val0_0_0_dr(iX, im) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_V1_36_Val0_0_0_x(iX, im) - 3 + 8, ch_Teki1_1_Hou_V1_36_Val0_0_0_y(iX, im) - 20 + 25))
							Dim grDC As Graphics = Graphics.FromImage(CanvasWork)
							grDC.Transform = rotaX
							grDC.DrawImage(Me.PicTeki1_0_1_Ht1_0_2.Image, New Rectangle(New Point(ch_Teki1_1_Hou_V1_36_Val0_0_0_x(iX, im) - 3, ch_Teki1_1_Hou_V1_36_Val0_0_0_y(iX, im) - 20), New Size(16, 50)), New Rectangle(New Point(0, 0), New Size(16, 50)), System.Drawing.GraphicsUnit.Pixel)
							grDC.Dispose()
							rotaX.Dispose()
							
						End If
					End If
					
				End If
			End If
		Next im
	Next iX
End Sub
	
''' <summary>
''' For m_Back_No 6, the counterpart of DisplayTeki1_1_Hou_V1_36_Val0_0_1. It reads the Val0_0_1
''' arrays over rows 175 to 179 and 185 to 189 and draws the 16x50 image with the (x + 5, y + 5)
''' pivot.
''' </summary>
Public Sub DisplayTeki1_1_Hou_V1_36_Val0_0_1_D6(ByVal CanvasWork As System.Drawing.Bitmap)
		
		
	Dim iX As Integer
	Dim im As Integer
	
	' First of two blocks of five rows, each scanning columns 0 to 35.
	For iX = 175 To 179
		For im = 0 To 35
			If ch_Teki1_1_Hou_V1_36_Val0_0_1_active(iX, im) = 1 Then
				If ch_Teki1_1_Hou_V1_36_Val0_0_1_bonbon(iX, im) = 0 Then
					If m_Back_No = 6 Then
						If (iX >= 175) And (iX <= 179) Then
							Dim rotaX As New System.Drawing.Drawing2D.Matrix()
							rotaX.RotateAt(CInt(-90 + ch_Teki1_1_Hou_V1_36_Val0_0_1_dr(iX, im) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_V1_36_Val0_0_1_x(iX, im) - 3 + 8, ch_Teki1_1_Hou_V1_36_Val0_0_1_y(iX, im) - 20 + 25))
							Dim grDC As Graphics = Graphics.FromImage(CanvasWork)
							grDC.Transform = rotaX
							grDC.DrawImage(Me.PicTeki1_0_1_Ht1_0_2.Image, New Rectangle(New Point(ch_Teki1_1_Hou_V1_36_Val0_0_1_x(iX, im) - 3, ch_Teki1_1_Hou_V1_36_Val0_0_1_y(iX, im) - 20), New Size(16, 50)), New Rectangle(New Point(0, 0), New Size(16, 50)), System.Drawing.GraphicsUnit.Pixel)
							grDC.Dispose()
							rotaX.Dispose()
							
						End If
					End If
					
				End If
			End If
		Next im
	Next iX
	
	' Second block, rows 185 to 189, drawn last, so its sprites end up on top within this method.
	For iX = 185 To 189
		For im = 0 To 35
			If ch_Teki1_1_Hou_V1_36_Val0_0_1_active(iX, im) = 1 Then
				If ch_Teki1_1_Hou_V1_36_Val0_0_1_bonbon(iX, im) = 0 Then
					If m_Back_No = 6 Then
						If (iX >= 185) And (iX <= 189) Then
							Dim rotaX As New System.Drawing.Drawing2D.Matrix()
							rotaX.RotateAt(CInt(-90 + ch_Teki1_1_Hou_V1_36_Val0_0_1_dr(iX, im) * 180 / Math.PI), New Point(ch_Teki1_1_Hou_V1_36_Val0_0_1_x(iX, im) - 3 + 8, ch_Teki1_1_Hou_V1_36_Val0_0_1_y(iX, im) - 20 + 25))
							Dim grDC As Graphics = Graphics.FromImage(CanvasWork)
							grDC.Transform = rotaX
							grDC.DrawImage(Me.PicTeki1_0_1_Ht1_0_2.Image, New Rectangle(New Point(ch_Teki1_1_Hou_V1_36_Val0_0_1_x(iX, im) - 3, ch_Teki1_1_Hou_V1_36_Val0_0_1_y(iX, im) - 20), New Size(16, 50)), New Rectangle(New Point(0, 0), New Size(16, 50)), System.Drawing.GraphicsUnit.Pixel)
							grDC.Dispose()
							rotaX.Dispose()
							
						End If
					End If
					
				End If
			End If
		Next im
	Next iX
End Sub
End Class
