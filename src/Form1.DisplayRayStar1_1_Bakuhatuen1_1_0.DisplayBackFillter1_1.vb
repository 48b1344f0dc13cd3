' Draws two layers onto a work bitmap supplied by the caller. The first is a grid of sprite
' instances read from the shared active, x and y arrays, with each sprite's size chosen by its
' column index. The second, drawn only when the filter flag is 1, is a background image tiled
' twice, one copy above the other. Each draw opens its own Graphics on the bitmap and disposes it
' straight after. Whichever method the caller runs later paints on top of the other.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Walks 9 rows by 129 columns (SS 0–8, TT 0–128), so the shared arrays must be at least that
	''' large or indexing throws. Only cells whose active flag is exactly 1 are drawn.
	''' </summary>
	Sub DisplayRayStar1_1_Bakuhatuen1_1_0(ByVal CanvasWork As Bitmap)
		Dim SS As Integer
		Dim TT As Integer
		
		For SS = 0 To 8
			For TT = 0 To 128
				If ch_Raystar1_1_Bakuhatuen1_1_0_active(SS, TT) = 1 Then
					' The column bands pick the size, and each sprite is centred on (x, y) by
					' subtracting half its size. For example, TT = 20 falls in 16–31 and draws
					' 40x40 at (x-20, y-20). Sizes go 20, 40, 60, 80 over columns 0–64, then
					' repeat over 65–128.
					If (TT >= 0) And (TT <= 15) Then
						Dim GB As Graphics = Graphics.FromImage(CanvasWork)
						' This band samples an 80x80 source region, while every later band samples
						' 32x32.
						GB.DrawImage(Me.PicRaystar1_hn1.Image, New Rectangle(New Point(ch_Raystar1_1_Bakuhatuen1_1_0_x(SS, TT) - (10), ch_Raystar1_1_Bakuhatuen1_1_0_y(SS, TT) - (10)), New Size(20, 20)), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
						GB.Dispose()
					End If
					If (TT >= 16) And (TT <= 31) Then
						Dim GB As Graphics = Graphics.FromImage(CanvasWork)
						GB.DrawImage(Me.PicRaystar1_hn1.Image, New Rectangle(New Point(ch_Raystar1_1_Bakuhatuen1_1_0_x(SS, TT) - (20), ch_Raystar1_1_Bakuhatuen1_1_0_y(SS, TT) - (20)), New Size(40, 40)), New Rectangle(New Point(0, 0), New Size(32, 32)), GraphicsUnit.Pixel)
						GB.Dispose()
					End If
					If (TT >= 32) And (TT <= 47) Then
						Dim GB As Graphics = Graphics.FromImage(CanvasWork)
						GB.DrawImage(Me.PicRaystar1_hn1.Image, New Rectangle(New Point(ch_Raystar1_1_Bakuhatuen1_1_0_x(SS, TT) - (30), ch_Raystar1_1_Bakuhatuen1_1_0_y(SS, TT) - (30)), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(32, 32)), GraphicsUnit.Pixel)
						GB.Dispose()
					End If
					If (TT >= 48) And (TT <= 64) Then
						Dim GB As Graphics = Graphics.FromImage(CanvasWork)
						GB.DrawImage(Me.PicRaystar1_hn1.Image, New Rectangle(New Point(ch_Raystar1_1_Bakuhatuen1_1_0_x(SS, TT) - (40), ch_Raystar1_1_Bakuhatuen1_1_0_y(SS, TT) - (40)), New Size(80, 80)), New Rectangle(New Point(0, 0), New Size(32, 32)), GraphicsUnit.Pixel)
						GB.Dispose()
					End If
					If (TT >= 65) And (TT <= 75) Then
						Dim GB As Graphics = Graphics.FromImage(CanvasWork)
						GB.DrawImage(Me.PicRaystar1_hn1.Image, New Rectangle(New Point(ch_Raystar1_1_Bakuhatuen1_1_0_x(SS, TT) - (10), ch_Raystar1_1_Bakuhatuen1_1_0_y(SS, TT) - (10)), New Size(20, 20)), New Rectangle(New Point(0, 0), New Size(32, 32)), GraphicsUnit.Pixel)
						GB.Dispose()
					End If
					If (TT >= 76) And (TT <= 85) Then
						Dim GB As Graphics = Graphics.FromImage(CanvasWork)
						GB.DrawImage(Me.PicRaystar1_hn1.Image, New Rectangle(New Point(ch_Raystar1_1_Bakuhatuen1_1_0_x(SS, TT) - (20), ch_Raystar1_1_Bakuhatuen1_1_0_y(SS, TT) - (20)), New Size(40, 40)), New Rectangle(New Point(0, 0), New Size(32, 32)), GraphicsUnit.Pixel)
						GB.Dispose()
					End If
					If (TT >= 86) And (TT <= 100) Then
						Dim GB As Graphics = Graphics.FromImage(CanvasWork)
						GB.DrawImage(Me.PicRaystar1_hn1.Image, New Rectangle(New Point(ch_Raystar1_1_Bakuhatuen1_1_0_x(SS, TT) - (30), ch_Raystar1_1_Bakuhatuen1_1_0_y(SS, TT) - (30)), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(32, 32)), GraphicsUnit.Pixel)
						GB.Dispose()
					End If
					' The bands 0–15 through 101–128 cover every column up to the loop bound of
					' 128 with no overlap, so each active cell is drawn exactly once.
					If (TT >= 101) And (TT <= 128) Then
						Dim GB As Graphics = Graphics.FromImage(CanvasWork)
						GB.DrawImage(Me.PicRaystar1_hn1.Image, New Rectangle(New Point(ch_Raystar1_1_Bakuhatuen1_1_0_x(SS, TT) - (40), ch_Raystar1_1_Bakuhatuen1_1_0_y(SS, TT) - (40)), New Size(80, 80)), New Rectangle(New Point(0, 0), New Size(32, 32)), GraphicsUnit.Pixel)
						GB.Dispose()
					End If
				End If
			Next 
		Next 
	End Sub
	
	
	Sub DisplayBackFillter1_1(ByVal CanvasWork As Bitmap)
		' Any flag value other than 1 leaves the canvas untouched.
		If m_Filter_On = 1 Then
			Dim GB As Graphics
			GB = Graphics.FromImage(CanvasWork)
			' This copy sits one height Screen_Height above the second, so the two stack vertically: with
			' Py = 100 and Screen_Height = 480 they span -380 to 580.
			GB.DrawImage(Me.PicBack0_0_0_f0_0_0.Image, ch_Back0_0_9_Px, ch_Back0_0_9_Py - (Screen_Height), Screen_Width, Screen_Height)
			' Both copies are stretched to Screen_Width by Screen_Height and share the same
			' horizontal position.
			GB.DrawImage(Me.PicBack0_0_0_f0_0_0.Image, ch_Back0_0_9_Px, ch_Back0_0_9_Py, Screen_Width, Screen_Height)
			GB.Dispose()
		End If
	End Sub
End Class
