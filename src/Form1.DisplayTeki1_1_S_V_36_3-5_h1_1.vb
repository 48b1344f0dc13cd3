' Renders rotated 16x32 sprites into the bitmap passed by the caller, reading position, angle and
' status from two-dimensional arrays indexed by a row (ch_Teki1_1_i) and a slot (ch_Teki1_1_ii).
' Each of the three methods walks two array sets, Val0_0_0 and then Val0_0_1, with the same
' per-slot steps. A slot is skipped unless active is 1 and bonbon is 0. Otherwise it is rotated
' about its own centre, a cell cut from a sprite sheet is drawn, and on the first draw only a
' second image is overlaid and stf is set to 1. The shared field m_Back_No decides whether
' anything is drawn and, in the 36_4 method, which sheet is used. Rows are filtered against
' ch_Teki1_1_num, so that field must hold the wanted row before the call.
Option Strict Off
Option Explicit On

Imports System
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	'””Êe‚Ì•\Ž¦(Ž©‹@)
	Public Sub DisplayTeki1_1_S_V_36_3_h1_1(ByVal CanvasWork As Bitmap)
		
		' Outer gate for the whole method; when it fails nothing is touched. Only the m_Back_No =
		' 2 branches below draw, so values 1, 4, 6 and 8 pass this test but leave the bitmap and
		' the stf flags unchanged.
		If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 4 Or _
		   m_Back_No = 6 Or m_Back_No = 8 Then
			
			' Every row up to ch_Teki1_1_MAX is visited, but the test below lets only the row
			' equal to ch_Teki1_1_num through. If ch_Teki1_1_num lies outside 0..ch_Teki1_1_MAX,
			' this set draws nothing.
			For ch_Teki1_1_i As Integer = 0 To ch_Teki1_1_MAX
				
				' Slots 0 to 107, so 108 per row for this pattern; every array read below must
				' have at least that many columns, or the index is out of range.
				For ch_Teki1_1_ii As Integer = 0 To 107
					
					If ch_Teki1_1_i = ch_Teki1_1_num + 0 Then
						
						'”ð‘Ö^ŽÀ’e
						If ch_Teki1_1_V36_3_Val0_0_0_active(ch_Teki1_1_i, ch_Teki1_1_ii) = 1 Then
							
							' Only slots flagged active (1) with bonbon still 0 are drawn; any
							' other value in either array hides the slot for this frame.
							If ch_Teki1_1_V36_3_Val0_0_0_bonbon(ch_Teki1_1_i, ch_Teki1_1_ii) = 0 Then
								
								If m_Back_No = 2 Then
									' dr is read as radians: the angle is dr turned into degrees
									' minus 90, rounded by CInt. Example: dr = π/2 gives 0° (no
									' turn), dr = 0 gives -90°, and dr = 1 gives -90 + 57.30 =
									' -32.70, which rounds to -33. The pivot (x + 5, y + 5) is the
									' centre of the 16x32 target at (x - 3, y - 11), since 8 and
									' 16 are half its width and height, so the sprite spins in
									' place.
									Dim matObj As New Drawing2D.Matrix
									'•ÏŠ·Œ´“_‚ðŽw’è‚·‚é
									matObj.RotateAt(CInt(-90 + ch_Teki1_1_V36_3_Val0_0_0_dr(ch_Teki1_1_i, ch_Teki1_1_ii) * 180 / Math.PI), _
									New System.Drawing.Point(ch_Teki1_1_V36_3_Val0_0_0_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3 + 8, ch_Teki1_1_V36_3_Val0_0_0_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11 + 16))
									' A new Graphics over the caller's bitmap is opened for each
									' drawn slot and disposed below, so the transform set here
									' applies only to this slot's drawing and never carries into
									' the next slot.
									Dim g As Graphics = Graphics.FromImage(CanvasWork)
									g.Transform = matObj
									' The source cell is column 3, row 1 of a grid of 16x32 cells:
									' (3 - 1) * 16 = 32 and (1 - 1) * 32 = 0, giving the rectangle
									' (32, 0, 16, 32). The destination has the same size, so the
									' cell is copied unscaled and then rotated.
									g.DrawImage(PicS_V_h_0_0_1.Image, _
												New Rectangle(New Point(ch_Teki1_1_V36_3_Val0_0_0_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3, ch_Teki1_1_V36_3_Val0_0_0_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11), New Size(16, 32)), _
												New Rectangle(New Point((3 - 1) * 16, (1 - 1) * 32), New Size(16, 32)), GraphicsUnit.Pixel)
									
									' stf works as a one-shot flag. While it is 0, the extra image
									' is drawn and the flag is set, so the image shows only on the
									' first frame the slot is drawn. Setting stf back to 0
									' elsewhere would show it again.
									If ch_Teki1_1_V36_3_Val0_0_0_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 0 Then
										' The 16x16 source is stretched to 20x30 and placed at (x
										' - 5, y - 28), above the sprite. It is drawn under the
										' same transform, so it turns with the sprite around the
										' same pivot.
										g.DrawImage(PicMyshot1ygy.Image, _
													New Rectangle(New Point(ch_Teki1_1_V36_3_Val0_0_0_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 5, ch_Teki1_1_V36_3_Val0_0_0_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 10 - 18), New Size(20, 30)), _
													New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
										ch_Teki1_1_V36_3_Val0_0_0_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 1
									End If
									' The Graphics is released first, then the matrix, once all
									' drawing that uses the transform is finished.
									g.Dispose()
									matObj.Dispose()
								End If
								
							End If
							
						End If
						
					End If
					
				Next ch_Teki1_1_ii
				
			Next ch_Teki1_1_i
			
			' Second pass over the Val0_0_1 arrays, with the same row filter (num - 0 equals num),
			' the same slot count and the same drawing. It runs after the first pass, so its
			' sprites are painted on top wherever the two overlap.
			For ch_Teki1_1_i As Integer = 0 To ch_Teki1_1_MAX
				
				For ch_Teki1_1_ii As Integer = 0 To 107
					
					If ch_Teki1_1_i = ch_Teki1_1_num - 0 Then
						
						'”ð‘Ö^ŽÀ’e
						If ch_Teki1_1_V36_3_Val0_0_1_active(ch_Teki1_1_i, ch_Teki1_1_ii) = 1 Then
							
							If ch_Teki1_1_V36_3_Val0_0_1_bonbon(ch_Teki1_1_i, ch_Teki1_1_ii) = 0 Then
								
								' As in the first set, only m_Back_No = 2 draws here, using the
								' same sheet and cell (32, 0).
								If m_Back_No = 2 Then
									Dim matObj As New Drawing2D.Matrix
									'•ÏŠ·Œ´“_‚ðŽw’è‚·‚é
									matObj.RotateAt(CInt(-90 + ch_Teki1_1_V36_3_Val0_0_1_dr(ch_Teki1_1_i, ch_Teki1_1_ii) * 180 / Math.PI), _
									New System.Drawing.Point(ch_Teki1_1_V36_3_Val0_0_1_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3 + 8, ch_Teki1_1_V36_3_Val0_0_1_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11 + 16))
									Dim g As Graphics = Graphics.FromImage(CanvasWork)
									g.Transform = matObj
									' This uses the same sheet and cell as the first set, so both
									' sets look alike on screen and differ only in the arrays they
									' read.
									g.DrawImage(PicS_V_h_0_0_1.Image, _
												New Rectangle(New Point(ch_Teki1_1_V36_3_Val0_0_1_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3, ch_Teki1_1_V36_3_Val0_0_1_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11), New Size(16, 32)), _
												New Rectangle(New Point((3 - 1) * 16, (1 - 1) * 32), New Size(16, 32)), GraphicsUnit.Pixel)
									
									If ch_Teki1_1_V36_3_Val0_0_1_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 0 Then
										g.DrawImage(PicMyshot1ygy.Image, _
													New Rectangle(New Point(ch_Teki1_1_V36_3_Val0_0_1_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 5, ch_Teki1_1_V36_3_Val0_0_1_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 10 - 18), New Size(20, 30)), _
													New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
										ch_Teki1_1_V36_3_Val0_0_1_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 1
									End If
									g.Dispose()
									matObj.Dispose()
								End If
								
							End If
							
						End If
						
					End If
					
				Next ch_Teki1_1_ii
				
			Next ch_Teki1_1_i
			
		End If
		
	End Sub
	
	'””Êe‚Ì•\Ž¦(Ž©‹@)
	Public Sub DisplayTeki1_1_S_V_36_4_h1_1(ByVal CanvasWork As Bitmap)
		
		' This method also accepts m_Back_No = 10. Every accepted value except 1 has its own
		' branch below that picks a sprite sheet; 1 passes this gate but matches no branch.
		If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 4 Or _
		   m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
			
			For ch_Teki1_1_i As Integer = 0 To ch_Teki1_1_MAX
				
				' 144 slots per row (0 to 143) for this pattern; the arrays need at least that
				' many columns.
				For ch_Teki1_1_ii As Integer = 0 To 143
					
					' Rows drawn are ch_Teki1_1_num itself plus two blocks of five. Example: num =
					' 10 admits rows 10, 81 to 85 and 91 to 95. Rows above ch_Teki1_1_MAX are
					' never reached by the loop.
					If ch_Teki1_1_i = ch_Teki1_1_num + 0 Or _
					  (ch_Teki1_1_i >= ch_Teki1_1_num + 71 And ch_Teki1_1_i <= ch_Teki1_1_num + 75) Or _
					  (ch_Teki1_1_i >= ch_Teki1_1_num + 81 And ch_Teki1_1_i <= ch_Teki1_1_num + 85) Then
						
						'”ð‘Ö^ŽÀ’e
						If ch_Teki1_1_V36_4_Val0_0_0_active(ch_Teki1_1_i, ch_Teki1_1_ii) = 1 Then
							
							If ch_Teki1_1_V36_4_Val0_0_0_bonbon(ch_Teki1_1_i, ch_Teki1_1_ii) = 0 Then
								
								' The five m_Back_No branches are separate If blocks, but
								' m_Back_No is not changed inside them, so at most one runs per
								' slot. Sheets by value: 2 and 8 use PicS_V_h_0_0_2, 4 and 10 use
								' PicS_V_h_0_0_1, and 6 uses PicS_V_h_0_0_3. Every branch cuts the
								' cell at (64, 0), which is column 5 of 16-wide cells.
								If m_Back_No = 2 Then
									Dim matObj As New Drawing2D.Matrix
									'•ÏŠ·Œ´“_‚ðŽw’è‚·‚é
									matObj.RotateAt(CInt(-90 + ch_Teki1_1_V36_4_Val0_0_0_dr(ch_Teki1_1_i, ch_Teki1_1_ii) * 180 / Math.PI), _
									New System.Drawing.Point(ch_Teki1_1_V36_4_Val0_0_0_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3 + 8, ch_Teki1_1_V36_4_Val0_0_0_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11 + 16))
									Dim g As Graphics = Graphics.FromImage(CanvasWork)
									g.Transform = matObj
									' The source x offset here is 64. The row is 0 and the size is
									' 16x32, as in the other branches.
									g.DrawImage(PicS_V_h_0_0_2.Image, _
												New Rectangle(New Point(ch_Teki1_1_V36_4_Val0_0_0_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3, ch_Teki1_1_V36_4_Val0_0_0_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11), New Size(16, 32)), _
												New Rectangle(New Point(64, (1 - 1) * 32), New Size(16, 32)), GraphicsUnit.Pixel)
									
									If ch_Teki1_1_V36_4_Val0_0_0_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 0 Then
										g.DrawImage(PicMyshot1ygy.Image, _
													New Rectangle(New Point(ch_Teki1_1_V36_4_Val0_0_0_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 5, ch_Teki1_1_V36_4_Val0_0_0_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 10 - 18), New Size(20, 30)), _
													New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
										ch_Teki1_1_V36_4_Val0_0_0_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 1
									End If
									g.Dispose()
									matObj.Dispose()
								End If
								
								' Same steps as the branch above; only the sheet differs. The stf
								' flag is shared by all branches, so the one-shot overlay belongs
								' to the slot, not to the sheet.
								If m_Back_No = 4 Then
									Dim matObj As New Drawing2D.Matrix
									'•ÏŠ·Œ´“_‚ðŽw’è‚·‚é
									matObj.RotateAt(CInt(-90 + ch_Teki1_1_V36_4_Val0_0_0_dr(ch_Teki1_1_i, ch_Teki1_1_ii) * 180 / Math.PI), _
									New System.Drawing.Point(ch_Teki1_1_V36_4_Val0_0_0_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3 + 8, ch_Teki1_1_V36_4_Val0_0_0_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11 + 16))
									Dim g As Graphics = Graphics.FromImage(CanvasWork)
									g.Transform = matObj
									g.DrawImage(PicS_V_h_0_0_1.Image, _
												New Rectangle(New Point(ch_Teki1_1_V36_4_Val0_0_0_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3, ch_Teki1_1_V36_4_Val0_0_0_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11), New Size(16, 32)), _
												New Rectangle(New Point(64, (1 - 1) * 32), New Size(16, 32)), GraphicsUnit.Pixel)
									
									If ch_Teki1_1_V36_4_Val0_0_0_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 0 Then
										g.DrawImage(PicMyshot1ygy.Image, _
													New Rectangle(New Point(ch_Teki1_1_V36_4_Val0_0_0_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 5, ch_Teki1_1_V36_4_Val0_0_0_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 10 - 18), New Size(20, 30)), _
													New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
										ch_Teki1_1_V36_4_Val0_0_0_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 1
									End If
									g.Dispose()
									matObj.Dispose()
								End If
								
								' For m_Back_No = 6 the cell comes from PicS_V_h_0_0_3, the only
								' place that sheet is read in this file.
								If m_Back_No = 6 Then
									Dim matObj As New Drawing2D.Matrix
									'•ÏŠ·Œ´“_‚ðŽw’è‚·‚é
									matObj.RotateAt(CInt(-90 + ch_Teki1_1_V36_4_Val0_0_0_dr(ch_Teki1_1_i, ch_Teki1_1_ii) * 180 / Math.PI), _
									New System.Drawing.Point(ch_Teki1_1_V36_4_Val0_0_0_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3 + 8, ch_Teki1_1_V36_4_Val0_0_0_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11 + 16))
									Dim g As Graphics = Graphics.FromImage(CanvasWork)
									g.Transform = matObj
									g.DrawImage(PicS_V_h_0_0_3.Image, _
												New Rectangle(New Point(ch_Teki1_1_V36_4_Val0_0_0_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3, ch_Teki1_1_V36_4_Val0_0_0_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11), New Size(16, 32)), _
												New Rectangle(New Point(64, (1 - 1) * 32), New Size(16, 32)), GraphicsUnit.Pixel)
									
									If ch_Teki1_1_V36_4_Val0_0_0_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 0 Then
										g.DrawImage(PicMyshot1ygy.Image, _
													New Rectangle(New Point(ch_Teki1_1_V36_4_Val0_0_0_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 5, ch_Teki1_1_V36_4_Val0_0_0_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 10 - 18), New Size(20, 30)), _
													New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
										ch_Teki1_1_V36_4_Val0_0_0_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 1
									End If
									g.Dispose()
									matObj.Dispose()
								End If
								
								' Draws from PicS_V_h_0_0_2, like the m_Back_No = 2 branch, so
								' values 2 and 8 give the same look here.
								If m_Back_No = 8 Then
									Dim matObj As New Drawing2D.Matrix
									'•ÏŠ·Œ´“_‚ðŽw’è‚·‚é
									matObj.RotateAt(CInt(-90 + ch_Teki1_1_V36_4_Val0_0_0_dr(ch_Teki1_1_i, ch_Teki1_1_ii) * 180 / Math.PI), _
									New System.Drawing.Point(ch_Teki1_1_V36_4_Val0_0_0_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3 + 8, ch_Teki1_1_V36_4_Val0_0_0_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11 + 16))
									Dim g As Graphics = Graphics.FromImage(CanvasWork)
									g.Transform = matObj
									g.DrawImage(PicS_V_h_0_0_2.Image, _
												New Rectangle(New Point(ch_Teki1_1_V36_4_Val0_0_0_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3, ch_Teki1_1_V36_4_Val0_0_0_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11), New Size(16, 32)), _
												New Rectangle(New Point(64, (1 - 1) * 32), New Size(16, 32)), GraphicsUnit.Pixel)
									
									If ch_Teki1_1_V36_4_Val0_0_0_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 0 Then
										g.DrawImage(PicMyshot1ygy.Image, _
													New Rectangle(New Point(ch_Teki1_1_V36_4_Val0_0_0_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 5, ch_Teki1_1_V36_4_Val0_0_0_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 10 - 18), New Size(20, 30)), _
													New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
										ch_Teki1_1_V36_4_Val0_0_0_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 1
									End If
									g.Dispose()
									matObj.Dispose()
								End If
								
								' Draws from PicS_V_h_0_0_1, like the m_Back_No = 4 branch.
								If m_Back_No = 10 Then
									Dim matObj As New Drawing2D.Matrix
									'•ÏŠ·Œ´“_‚ðŽw’è‚·‚é
									matObj.RotateAt(CInt(-90 + ch_Teki1_1_V36_4_Val0_0_0_dr(ch_Teki1_1_i, ch_Teki1_1_ii) * 180 / Math.PI), _
									New System.Drawing.Point(ch_Teki1_1_V36_4_Val0_0_0_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3 + 8, ch_Teki1_1_V36_4_Val0_0_0_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11 + 16))
									Dim g As Graphics = Graphics.FromImage(CanvasWork)
									g.Transform = matObj
									g.DrawImage(PicS_V_h_0_0_1.Image, _
												New Rectangle(New Point(ch_Teki1_1_V36_4_Val0_0_0_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3, ch_Teki1_1_V36_4_Val0_0_0_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11), New Size(16, 32)), _
												New Rectangle(New Point(64, (1 - 1) * 32), New Size(16, 32)), GraphicsUnit.Pixel)
									
									If ch_Teki1_1_V36_4_Val0_0_0_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 0 Then
										g.DrawImage(PicMyshot1ygy.Image, _
													New Rectangle(New Point(ch_Teki1_1_V36_4_Val0_0_0_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 5, ch_Teki1_1_V36_4_Val0_0_0_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 10 - 18), New Size(20, 30)), _
													New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
										ch_Teki1_1_V36_4_Val0_0_0_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 1
									End If
									g.Dispose()
									matObj.Dispose()
								End If
								
							End If
							
						End If
						
					End If
					
				Next ch_Teki1_1_ii
				
			Next ch_Teki1_1_i
			
			' Second set, Val0_0_1, with its own row filter but the same 144-slot count and the
			' same sheet for each m_Back_No as the first set; it paints after the first set, so it
			' lands on top.
			For ch_Teki1_1_i As Integer = 0 To ch_Teki1_1_MAX
				
				For ch_Teki1_1_ii As Integer = 0 To 143
					
					' This set draws row ch_Teki1_1_num, rows num + 91 to num + 95, and rows from
					' num + 101 up to 160. Rows above ch_Teki1_1_MAX are still cut off by the loop bound.
					If ch_Teki1_1_i = ch_Teki1_1_num - 0 Or _
					  (ch_Teki1_1_i >= ch_Teki1_1_num + 91 And ch_Teki1_1_i <= ch_Teki1_1_num + 95) Or _
					  (ch_Teki1_1_i >= ch_Teki1_1_num + 101 And ch_Teki1_1_i <= 160) Then
						
						'”ð‘Ö^ŽÀ’e
						If ch_Teki1_1_V36_4_Val0_0_1_active(ch_Teki1_1_i, ch_Teki1_1_ii) = 1 Then
							
							' Same active/bonbon gate as the first set, now read from the Val0_0_1
							' arrays.
							If ch_Teki1_1_V36_4_Val0_0_1_bonbon(ch_Teki1_1_i, ch_Teki1_1_ii) = 0 Then
								
								' Each set repeats all five branches, so a change to the sheet
								' mapping or the cell offset must be made in both sets to keep
								' them matching.
								If m_Back_No = 2 Then
									Dim matObj As New Drawing2D.Matrix
									'•ÏŠ·Œ´“_‚ðŽw’è‚·‚é
									matObj.RotateAt(CInt(-90 + ch_Teki1_1_V36_4_Val0_0_1_dr(ch_Teki1_1_i, ch_Teki1_1_ii) * 180 / Math.PI), _
									New System.Drawing.Point(ch_Teki1_1_V36_4_Val0_0_1_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3 + 8, ch_Teki1_1_V36_4_Val0_0_1_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11 + 16))
									Dim g As Graphics = Graphics.FromImage(CanvasWork)
									g.Transform = matObj
									g.DrawImage(PicS_V_h_0_0_2.Image, _
												New Rectangle(New Point(ch_Teki1_1_V36_4_Val0_0_1_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3, ch_Teki1_1_V36_4_Val0_0_1_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11), New Size(16, 32)), _
												New Rectangle(New Point(64, (1 - 1) * 32), New Size(16, 32)), GraphicsUnit.Pixel)
									
									If ch_Teki1_1_V36_4_Val0_0_1_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 0 Then
										g.DrawImage(PicMyshot1ygy.Image, _
													New Rectangle(New Point(ch_Teki1_1_V36_4_Val0_0_1_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 5, ch_Teki1_1_V36_4_Val0_0_1_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 10 - 18), New Size(20, 30)), _
													New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
										ch_Teki1_1_V36_4_Val0_0_1_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 1
									End If
									g.Dispose()
									matObj.Dispose()
								End If
								
								If m_Back_No = 4 Then
									Dim matObj As New Drawing2D.Matrix
									'•ÏŠ·Œ´“_‚ðŽw’è‚·‚é
									matObj.RotateAt(CInt(-90 + ch_Teki1_1_V36_4_Val0_0_1_dr(ch_Teki1_1_i, ch_Teki1_1_ii) * 180 / Math.PI), _
									New System.Drawing.Point(ch_Teki1_1_V36_4_Val0_0_1_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3 + 8, ch_Teki1_1_V36_4_Val0_0_1_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11 + 16))
									Dim g As Graphics = Graphics.FromImage(CanvasWork)
									g.Transform = matObj
									g.DrawImage(PicS_V_h_0_0_1.Image, _
												New Rectangle(New Point(ch_Teki1_1_V36_4_Val0_0_1_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3, ch_Teki1_1_V36_4_Val0_0_1_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11), New Size(16, 32)), _
												New Rectangle(New Point(64, (1 - 1) * 32), New Size(16, 32)), GraphicsUnit.Pixel)
									
									If ch_Teki1_1_V36_4_Val0_0_1_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 0 Then
										g.DrawImage(PicMyshot1ygy.Image, _
													New Rectangle(New Point(ch_Teki1_1_V36_4_Val0_0_1_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 5, ch_Teki1_1_V36_4_Val0_0_1_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 10 - 18), New Size(20, 30)), _
													New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
										ch_Teki1_1_V36_4_Val0_0_1_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 1
									End If
									g.Dispose()
									matObj.Dispose()
								End If
								
								If m_Back_No = 6 Then
									Dim matObj As New Drawing2D.Matrix
									'•ÏŠ·Œ´“_‚ðŽw’è‚·‚é
									matObj.RotateAt(CInt(-90 + ch_Teki1_1_V36_4_Val0_0_1_dr(ch_Teki1_1_i, ch_Teki1_1_ii) * 180 / Math.PI), _
									New System.Drawing.Point(ch_Teki1_1_V36_4_Val0_0_1_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3 + 8, ch_Teki1_1_V36_4_Val0_0_1_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11 + 16))
									Dim g As Graphics = Graphics.FromImage(CanvasWork)
									g.Transform = matObj
									g.DrawImage(PicS_V_h_0_0_3.Image, _
												New Rectangle(New Point(ch_Teki1_1_V36_4_Val0_0_1_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3, ch_Teki1_1_V36_4_Val0_0_1_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11), New Size(16, 32)), _
												New Rectangle(New Point(64, (1 - 1) * 32), New Size(16, 32)), GraphicsUnit.Pixel)
									
									If ch_Teki1_1_V36_4_Val0_0_1_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 0 Then
										g.DrawImage(PicMyshot1ygy.Image, _
													New Rectangle(New Point(ch_Teki1_1_V36_4_Val0_0_1_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 5, ch_Teki1_1_V36_4_Val0_0_1_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 10 - 18), New Size(20, 30)), _
													New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
										ch_Teki1_1_V36_4_Val0_0_1_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 1
									End If
									g.Dispose()
									matObj.Dispose()
								End If
								
								If m_Back_No = 8 Then
									Dim matObj As New Drawing2D.Matrix
									'•ÏŠ·Œ´“_‚ðŽw’è‚·‚é
									matObj.RotateAt(CInt(-90 + ch_Teki1_1_V36_4_Val0_0_1_dr(ch_Teki1_1_i, ch_Teki1_1_ii) * 180 / Math.PI), _
									New System.Drawing.Point(ch_Teki1_1_V36_4_Val0_0_1_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3 + 8, ch_Teki1_1_V36_4_Val0_0_1_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11 + 16))
									Dim g As Graphics = Graphics.FromImage(CanvasWork)
									g.Transform = matObj
									g.DrawImage(PicS_V_h_0_0_2.Image, _
												New Rectangle(New Point(ch_Teki1_1_V36_4_Val0_0_1_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3, ch_Teki1_1_V36_4_Val0_0_1_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11), New Size(16, 32)), _
												New Rectangle(New Point(64, (1 - 1) * 32), New Size(16, 32)), GraphicsUnit.Pixel)
									
									If ch_Teki1_1_V36_4_Val0_0_1_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 0 Then
										g.DrawImage(PicMyshot1ygy.Image, _
													New Rectangle(New Point(ch_Teki1_1_V36_4_Val0_0_1_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 5, ch_Teki1_1_V36_4_Val0_0_1_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 10 - 18), New Size(20, 30)), _
													New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
										ch_Teki1_1_V36_4_Val0_0_1_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 1
									End If
									g.Dispose()
									matObj.Dispose()
								End If
								
								If m_Back_No = 10 Then
									Dim matObj As New Drawing2D.Matrix
									'•ÏŠ·Œ´“_‚ðŽw’è‚·‚é
									matObj.RotateAt(CInt(-90 + ch_Teki1_1_V36_4_Val0_0_1_dr(ch_Teki1_1_i, ch_Teki1_1_ii) * 180 / Math.PI), _
									New System.Drawing.Point(ch_Teki1_1_V36_4_Val0_0_1_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3 + 8, ch_Teki1_1_V36_4_Val0_0_1_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11 + 16))
									Dim g As Graphics = Graphics.FromImage(CanvasWork)
									g.Transform = matObj
									g.DrawImage(PicS_V_h_0_0_1.Image, _
												New Rectangle(New Point(ch_Teki1_1_V36_4_Val0_0_1_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3, ch_Teki1_1_V36_4_Val0_0_1_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11), New Size(16, 32)), _
												New Rectangle(New Point(64, (1 - 1) * 32), New Size(16, 32)), GraphicsUnit.Pixel)
									
									If ch_Teki1_1_V36_4_Val0_0_1_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 0 Then
										g.DrawImage(PicMyshot1ygy.Image, _
													New Rectangle(New Point(ch_Teki1_1_V36_4_Val0_0_1_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 5, ch_Teki1_1_V36_4_Val0_0_1_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 10 - 18), New Size(20, 30)), _
													New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
										ch_Teki1_1_V36_4_Val0_0_1_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 1
									End If
									g.Dispose()
									matObj.Dispose()
								End If
								
							End If
							
						End If
						
					End If
					
				Next ch_Teki1_1_ii
				
			Next ch_Teki1_1_i
			
		End If
		
	End Sub
	
	'””Êe‚Ì•\Ž¦(Ž©‹@)
	Public Sub DisplayTeki1_1_S_V_36_5_h1_1(ByVal CanvasWork As Bitmap)
		
		' Same gate as the 36_3 method, without 10, but only the m_Back_No = 6 branch below draws.
		If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 4 Or _
		   m_Back_No = 6 Or m_Back_No = 8 Then
			
			For ch_Teki1_1_i As Integer = 0 To ch_Teki1_1_MAX
				
				' 180 slots per row (0 to 179) for this pattern; the arrays need at least that
				' many columns.
				For ch_Teki1_1_ii As Integer = 0 To 179
					
					If ch_Teki1_1_i = ch_Teki1_1_num + 0 Then
						
						'”ð‘Ö^ŽÀ’e
						If ch_Teki1_1_V36_5_Val0_0_0_active(ch_Teki1_1_i, ch_Teki1_1_ii) = 1 Then
							
							If ch_Teki1_1_V36_5_Val0_0_0_bonbon(ch_Teki1_1_i, ch_Teki1_1_ii) = 0 Then
								
								' This pattern draws only when m_Back_No = 6. For that value it
								' uses PicS_V_h_0_0_1, not the _3 sheet that the 36_4 method uses.
								If m_Back_No = 6 Then
									Dim matObj As New Drawing2D.Matrix
									'•ÏŠ·Œ´“_‚ðŽw’è‚·‚é
									matObj.RotateAt(CInt(-90 + ch_Teki1_1_V36_5_Val0_0_0_dr(ch_Teki1_1_i, ch_Teki1_1_ii) * 180 / Math.PI), _
									New System.Drawing.Point(ch_Teki1_1_V36_5_Val0_0_0_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3 + 8, ch_Teki1_1_V36_5_Val0_0_0_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11 + 16))
									Dim g As Graphics = Graphics.FromImage(CanvasWork)
									g.Transform = matObj
									' The source cell is column 7: (7 - 1) * 16 = 96 and row 0,
									' giving (96, 0, 16, 32), again drawn unscaled at 16x32.
									g.DrawImage(PicS_V_h_0_0_1.Image, _
												New Rectangle(New Point(ch_Teki1_1_V36_5_Val0_0_0_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3, ch_Teki1_1_V36_5_Val0_0_0_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11), New Size(16, 32)), _
												New Rectangle(New Point((7 - 1) * 16, (1 - 1) * 32), New Size(16, 32)), GraphicsUnit.Pixel)
									
									If ch_Teki1_1_V36_5_Val0_0_0_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 0 Then
										g.DrawImage(PicMyshot1ygy.Image, _
													New Rectangle(New Point(ch_Teki1_1_V36_5_Val0_0_0_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 5, ch_Teki1_1_V36_5_Val0_0_0_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 10 - 18), New Size(20, 30)), _
													New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
										ch_Teki1_1_V36_5_Val0_0_0_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 1
									End If
									g.Dispose()
									matObj.Dispose()
								End If
								
							End If
							
						End If
						
					End If
					
				Next ch_Teki1_1_ii
				
			Next ch_Teki1_1_i
			
			' Val0_0_1 pass, identical to the one above apart from the arrays it reads. It paints
			' after that pass, so its sprites land on top where they overlap.
			For ch_Teki1_1_i As Integer = 0 To ch_Teki1_1_MAX
				
				For ch_Teki1_1_ii As Integer = 0 To 179
					
					If ch_Teki1_1_i = ch_Teki1_1_num - 0 Then
						
						'”ð‘Ö^ŽÀ’e
						If ch_Teki1_1_V36_5_Val0_0_1_active(ch_Teki1_1_i, ch_Teki1_1_ii) = 1 Then
							
							If ch_Teki1_1_V36_5_Val0_0_1_bonbon(ch_Teki1_1_i, ch_Teki1_1_ii) = 0 Then
								
								' Only m_Back_No = 6 draws here too, with the same sheet and cell
								' as the first set.
								If m_Back_No = 6 Then
									Dim matObj As New Drawing2D.Matrix
									'•ÏŠ·Œ´“_‚ðŽw’è‚·‚é
									matObj.RotateAt(CInt(-90 + ch_Teki1_1_V36_5_Val0_0_1_dr(ch_Teki1_1_i, ch_Teki1_1_ii) * 180 / Math.PI), _
									New System.Drawing.Point(ch_Teki1_1_V36_5_Val0_0_1_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3 + 8, ch_Teki1_1_V36_5_Val0_0_1_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11 + 16))
									Dim g As Graphics = Graphics.FromImage(CanvasWork)
									g.Transform = matObj
									g.DrawImage(PicS_V_h_0_0_1.Image, _
												New Rectangle(New Point(ch_Teki1_1_V36_5_Val0_0_1_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 3, ch_Teki1_1_V36_5_Val0_0_1_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 11), New Size(16, 32)), _
												New Rectangle(New Point((7 - 1) * 16, (1 - 1) * 32), New Size(16, 32)), GraphicsUnit.Pixel)
									
									' Apart from the pixels drawn, the stf writes here and in the
									' first pass are the only state this method changes.
									If ch_Teki1_1_V36_5_Val0_0_1_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 0 Then
										g.DrawImage(PicMyshot1ygy.Image, _
													New Rectangle(New Point(ch_Teki1_1_V36_5_Val0_0_1_x(ch_Teki1_1_i, ch_Teki1_1_ii) - 5, ch_Teki1_1_V36_5_Val0_0_1_y(ch_Teki1_1_i, ch_Teki1_1_ii) - 10 - 18), New Size(20, 30)), _
													New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
										ch_Teki1_1_V36_5_Val0_0_1_stf(ch_Teki1_1_i, ch_Teki1_1_ii) = 1
									End If
									g.Dispose()
									matObj.Dispose()
								End If
								
							End If
							
						End If
						
					End If
					
				Next ch_Teki1_1_ii
				
			Next ch_Teki1_1_i
			
		End If
		
	End Sub
End Class
