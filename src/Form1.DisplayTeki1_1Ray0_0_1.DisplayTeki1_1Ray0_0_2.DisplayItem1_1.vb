' Draws two families of segmented beams and a set of item pickups onto a bitmap canvas that the
' caller passes in. All positions, angles, flags and counters come from Form1 fields indexed per
' object. Each beam method walks a grid of 56 slots by N beams by 16 segments, turns each active
' segment's tile about its own point, and picks the tile's sheet row from the segment number.
' Where a segment's flash flag is 1, it draws a one-time spinning flash and then sets the flag to
' 2. The item methods advance a per-item counter that opens and closes the two halves of the item
' sprite, and spin the item only on even background numbers. Each draw creates and disposes its
' own Graphics, so one rotation never carries into the next draw.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Media

Partial Public Class Form1
	Inherits System.Windows.Forms.Form



	''' <summary>
	''' Draws each active segment of the first beam family, plus any pending flash, but only in game
	''' time 201 to 4300, with m_Back_No at least 1 and m_Laser_On equal to 1. c runs over 56 slots
	''' and i up to ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX. Every array for a segment shares the index (c,
	''' i, j).
	''' </summary>
	Public Sub DisplayTeki1_1Ray0_0_1(ByVal CanvasWork As System.Drawing.Bitmap)
		
		Dim c As Integer
		Dim i As Object, j As Integer
        If m_GameTime >= 201 And m_GameTime <= 4300 And m_Back_No >= 1 Then
            If m_Laser_On = 1 Then
                For c = 0 To 55
                    For i = 0 To ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX
                        ' j starts at 0, but the test below skips it, so only segments 1 to 16 are
                        ' ever read here.
                        For j = 0 To 16
                            If j >= 1 And j <= 16 Then
                                If sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_active(c, i, j) = 1 Then
                                    ' The beam tile needs m_Jiki_No to be at least 1, but the
                                    ' flash block below only needs the segment to be active. A
                                    ' pending flash is therefore still drawn and marked done when
                                    ' m_Jiki_No is 0.
                                    If m_Jiki_No >= 1 Then
                                        Dim g2d_matrix As Drawing2D.Matrix
                                        g2d_matrix = New Drawing2D.Matrix()
                                        ' Dr and Dr2 are radians; their sum is turned into degrees
                                        ' and 270 is added. A sum of 0 turns the tile 270 degrees,
                                        ' and a sum of π/2 gives 360, leaving it as it sits on the
                                        ' sheet. The pivot is the segment's x, y, which is also
                                        ' the centre of the 40 by 50 destination box.
                                        g2d_matrix.RotateAt(270 + (bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(c, i, j) + bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr2(c, i, j)) * 180 / Math.PI, New Point(sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(c, i, j), sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(c, i, j)))

                                        'Graphicsオブジェクトの作成
                                        Dim g2d As Graphics = Graphics.FromImage(CanvasWork)
                                        ' The Graphics is made fresh for this segment and disposed
                                        ' right after the draw, so this transform applies to this
                                        ' one tile only.
                                        g2d.Transform = g2d_matrix
                                        ' Segment 1 reads the sheet row at y 670 and segment 2 the
                                        ' row at y 610, both in column x 0. The destination is
                                        ' offset by -20 and -25 so the 40 by 50 tile is centred on
                                        ' x, y.
                                        If j = 1 Then g2d.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(c, i, j) - 20, sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(c, i, j) - 25), New Size(40, 50)), New Rectangle(New Point(0, 670), New Size(40, 50)), GraphicsUnit.Pixel)
                                        If j = 2 Then g2d.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(c, i, j) - 20, sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(c, i, j) - 25), New Size(40, 50)), New Rectangle(New Point(0, 610), New Size(40, 50)), GraphicsUnit.Pixel)
                                        ' Segments 3 to 14 take rows that step up the sheet by 50
                                        ' pixels: j = 3 reads from y 560 and j = 4 from y 510.
                                        ' Segments 15 and 16 get no beam sprite here, only a
                                        ' possible flash below.
                                        If j >= 3 And j <= 14 Then g2d.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(c, i, j) - 20, sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(c, i, j) - 25), New Size(40, 50)), New Rectangle(New Point(0, 560 - 50 * (j - 3)), New Size(40, 50)), GraphicsUnit.Pixel)
                                        g2d.Dispose()
                                        g2d_matrix.Dispose()
                                    End If
                                    ' The flash spins one way for i 0 to 3 (-36 degrees per game
                                    ' tick) and the other way for i 4 to 7 (+36). For i above 7 no
                                    ' flash is drawn here, and stf is left at 1.
                                    If i >= 0 And i <= 3 Then
                                        If bl_Teki1_1_Ray0_0_1_ww0_0_1_stf(c, i, j) = 1 Then
                                            Dim g2d_matrix As Drawing2D.Matrix
                                            g2d_matrix = New Drawing2D.Matrix()
                                            ' The pivot is x, y + 46 (the -40 + 86), below the
                                            ' segment point. At 36 degrees per tick the angle
                                            ' repeats every 10 ticks; for example, m_GameTime 205
                                            ' gives -7380, the same as 180 degrees.
                                            g2d_matrix.RotateAt(-36 * m_GameTime, New Point(sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(c, i, j), sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(c, i, j) - 40 + 86))
                                            Dim g2d As Graphics = Graphics.FromImage(CanvasWork)
                                            g2d.Transform = g2d_matrix
                                            ' The 64 by 64 flash starts at x - 32, y + 14, so its
                                            ' centre lands on the pivot. With x 100 and y 200 it
                                            ' covers 68 to 132 across and 214 to 278 down, centred
                                            ' on (100, 246).
                                            g2d.DrawImage(PicB_Laser0_0_1_Fs0_0_1.Image, CInt(sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(c, i, j) - 32), CInt(sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(c, i, j) - 32 - 40 + 86), 64, 64)
                                            g2d.Dispose()
                                            g2d_matrix.Dispose()
                                            ' Moving stf from 1 to 2 makes the flash last a single
                                            ' call. It shows again only if other code sets stf
                                            ' back to 1.
                                            bl_Teki1_1_Ray0_0_1_ww0_0_1_stf(c, i, j) = 2
                                        End If
                                    End If
                                    If i >= 4 And i <= 7 Then
                                        If bl_Teki1_1_Ray0_0_1_ww0_0_1_stf(c, i, j) = 1 Then
                                            Dim g2d_matrix As Drawing2D.Matrix
                                            g2d_matrix = New Drawing2D.Matrix()
                                            g2d_matrix.RotateAt(36 * m_GameTime, New Point(sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(c, i, j), sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(c, i, j) - 40 + 86))
                                            Dim g2d As Graphics = Graphics.FromImage(CanvasWork)
                                            g2d.Transform = g2d_matrix
                                            g2d.DrawImage(PicB_Laser0_0_1_Fs0_0_1.Image, CInt(sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(c, i, j) - 32), CInt(sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(c, i, j) - 32 - 40 + 86), 64, 64)
                                            g2d.Dispose()
                                            g2d_matrix.Dispose()
                                            bl_Teki1_1_Ray0_0_1_ww0_0_1_stf(c, i, j) = 2
                                        End If
                                    End If
                                End If
                            End If
                        Next
                    Next
                Next
            End If
        End If
	End Sub
	
	
	''' <summary>
	''' Same drawing as DisplayTeki1_1Ray0_0_1 for the second beam family, using its own arrays and
	''' its own MAX bound. Its tiles come from column x 160 of the same sheet, and its flash groups
	''' are i 0 to 4 and i 5 to 9.
	''' </summary>
	Public Sub DisplayTeki1_1Ray0_0_2(ByVal CanvasWork As System.Drawing.Bitmap)
		
		Dim c As Integer
		Dim i As Object, j As Integer
        If m_GameTime >= 201 And m_GameTime <= 4300 And m_Back_No >= 1 Then
            If m_Laser_On = 1 Then
                For c = 0 To 55
                    For i = 0 To ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX
                        For j = 0 To 16
                            If j >= 1 And j <= 16 Then
                                If sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_active(c, i, j) = 1 Then
                                    If m_Jiki_No >= 1 Then
                                        Dim g2d_matrix As Drawing2D.Matrix
                                        g2d_matrix = New Drawing2D.Matrix()
                                        g2d_matrix.RotateAt(270 + (bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr(c, i, j) + bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr2(c, i, j)) * 180 / Math.PI, New Point(sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(c, i, j), sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(c, i, j)))

                                        'Graphicsオブジェクトの作成
                                        Dim g2d As Graphics = Graphics.FromImage(CanvasWork)
                                        g2d.Transform = g2d_matrix
                                        ' The rows match the first family (670, 610, then 560
                                        ' stepping up by 50); only the source column moves to x
                                        ' 160. In both columns, j = 14 reads the row at y 10.
                                        If j = 1 Then g2d.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(c, i, j) - 20, sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(c, i, j) - 25), New Size(40, 50)), New Rectangle(New Point(160, 670), New Size(40, 50)), GraphicsUnit.Pixel)
                                        If j = 2 Then g2d.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(c, i, j) - 20, sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(c, i, j) - 25), New Size(40, 50)), New Rectangle(New Point(160, 610), New Size(40, 50)), GraphicsUnit.Pixel)
                                        If j >= 3 And j <= 14 Then g2d.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(c, i, j) - 20, sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(c, i, j) - 25), New Size(40, 50)), New Rectangle(New Point(160, 560 - 50 * (j - 3)), New Size(40, 50)), GraphicsUnit.Pixel)
                                        g2d.Dispose()
                                        g2d_matrix.Dispose()
                                    End If
                                    ' For i 0 to 4 the flash turns -36 degrees per tick, and for i
                                    ' 5 to 9 it turns +36. For i above 9, stf is never moved to 2
                                    ' here.
                                    If i >= 0 And i <= 4 Then
                                        If bl_Teki1_1_Ray0_0_2_ww0_0_2_stf(c, i, j) = 1 Then
                                            Dim g2d_matrix As Drawing2D.Matrix
                                            g2d_matrix = New Drawing2D.Matrix()
                                            g2d_matrix.RotateAt(-36 * m_GameTime, New Point(sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(c, i, j), sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(c, i, j) - 40 + 86))
                                            Dim g2d As Graphics = Graphics.FromImage(CanvasWork)
                                            g2d.Transform = g2d_matrix
                                            g2d.DrawImage(PicB_Laser0_0_1_Fs0_0_1.Image, CInt(sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(c, i, j) - 32), CInt(sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(c, i, j) - 32 - 40 + 86), 64, 64)
                                            g2d.Dispose()
                                            g2d_matrix.Dispose()
                                            bl_Teki1_1_Ray0_0_2_ww0_0_2_stf(c, i, j) = 2
                                        End If
                                    End If
                                    If i >= 5 And i <= 9 Then
                                        If bl_Teki1_1_Ray0_0_2_ww0_0_2_stf(c, i, j) = 1 Then
                                            Dim g2d_matrix As Drawing2D.Matrix
                                            g2d_matrix = New Drawing2D.Matrix()
                                            g2d_matrix.RotateAt(36 * m_GameTime, New Point(sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(c, i, j), sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(c, i, j) - 40 + 86))
                                            Dim g2d As Graphics = Graphics.FromImage(CanvasWork)
                                            g2d.Transform = g2d_matrix
                                            g2d.DrawImage(PicB_Laser0_0_1_Fs0_0_1.Image, CInt(sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(c, i, j) - 32), CInt(sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(c, i, j) - 32 - 40 + 86), 64, 64)
                                            g2d.Dispose()
                                            g2d_matrix.Dispose()
                                            bl_Teki1_1_Ray0_0_2_ww0_0_2_stf(c, i, j) = 2
                                        End If
                                    End If
                                End If
                            End If
                        Next
                    Next
                Next
            End If
        End If
	End Sub
	
	
    ''' <summary>
    ''' Draws a grid of items, i from 0 to ch_Teki1_1_MAX and j from 0 to 8, during game time 201 to
    ''' 3900. An item is handled when either its Active or its Active2 flag is 1.
    ''' </summary>
    Public Sub DisplayItem1_1(ByVal CanvasWork As System.Drawing.Bitmap)

        Dim i, j As Integer
        If m_GameTime >= 201 And m_GameTime <= 3900 Then
            For i = 0 To ch_Teki1_1_MAX
                For j = 0 To 8
                    If ch_Item1_1_Active(i, j) = 1 Or ch_Item1_1_Active2(i, j) = 1 Then
                        ' acnt advances once per call and drives acn as an open-close pulse.
                        ' Starting from acnt 0 and acn 0, calls 1 to 5 raise acn to 2, 4, 6, 8,
                        ' 10, and calls 6 to 10 bring it back to 0. Call 11 leaves acn alone and
                        ' resets acnt to 0, so one cycle is 11 calls. The counter advances even
                        ' when m_Back_No matches neither list below and nothing is drawn.
                        ch_Item1_1_acnt(i, j) += 1
                        If ch_Item1_1_acnt(i, j) >= 1 And ch_Item1_1_acnt(i, j) <= 5 Then
                            ch_Item1_1_acn(i, j) += 2
                        End If
                        If ch_Item1_1_acnt(i, j) >= 6 And ch_Item1_1_acnt(i, j) <= 10 Then
                            ch_Item1_1_acn(i, j) -= 2
                        End If
                        If ch_Item1_1_acnt(i, j) >= 11 Then ch_Item1_1_acnt(i, j) = 0

                        ' On odd background numbers the item is drawn upright, since RotateAt with
                        ' angle 0 leaves the matrix as identity.
                        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                            Dim g2d_matrix As Drawing2D.Matrix
                            g2d_matrix = New Drawing2D.Matrix()
                            g2d_matrix.RotateAt(0, New Point(ch_Item1_1_x(i, j) + 16, ch_Item1_1_y(i, j) + 16))
                            'Graphicsオブジェクトの作成
                            Dim g2d As Graphics = Graphics.FromImage(CanvasWork)
                            g2d.Transform = g2d_matrix
                            ' The 32 by 32 base goes first, then the left and right 16-pixel
                            ' halves of PicItem1_1 are drawn over it, pushed outward by acn. At
                            ' acn 10 the left half spans x - 10 to x + 6 and the right half spans
                            ' x + 26 to x + 42.
                            g2d.DrawImage(PicItem1_0.Image, New Rectangle(New Point(ch_Item1_1_x(i, j), ch_Item1_1_y(i, j)), New Size(32, 32)), New Rectangle(New Point(0, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                            g2d.DrawImage(PicItem1_1.Image, New Rectangle(New Point(ch_Item1_1_x(i, j) - ch_Item1_1_acn(i, j), ch_Item1_1_y(i, j)), New Size(16, 32)), New Rectangle(New Point(0, 0), New Size(16, 32)), GraphicsUnit.Pixel)
                            g2d.DrawImage(PicItem1_1.Image, New Rectangle(New Point(ch_Item1_1_x(i, j) + 16 + ch_Item1_1_acn(i, j), ch_Item1_1_y(i, j)), New Size(16, 32)), New Rectangle(New Point(16, 0), New Size(16, 32)), GraphicsUnit.Pixel)
                            g2d.Dispose()
                            g2d_matrix.Dispose()
                        End If
                        If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                            Dim g2d_matrix As Drawing2D.Matrix
                            g2d_matrix = New Drawing2D.Matrix()
                            ' On even background numbers the whole item, base and halves together,
                            ' turns about its centre x + 16, y + 16 at 6 degrees per tick, one
                            ' full turn every 60 ticks. With m_Back_No outside 1 to 10, nothing is
                            ' drawn.
                            g2d_matrix.RotateAt(6 * m_GameTime, New Point(ch_Item1_1_x(i, j) + 16, ch_Item1_1_y(i, j) + 16))
                            'Graphicsオブジェクトの作成
                            Dim g2d As Graphics = Graphics.FromImage(CanvasWork)
                            g2d.Transform = g2d_matrix
                            g2d.DrawImage(PicItem1_0.Image, New Rectangle(New Point(ch_Item1_1_x(i, j), ch_Item1_1_y(i, j)), New Size(32, 32)), New Rectangle(New Point(0, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                            g2d.DrawImage(PicItem1_1.Image, New Rectangle(New Point(ch_Item1_1_x(i, j) - ch_Item1_1_acn(i, j), ch_Item1_1_y(i, j)), New Size(16, 32)), New Rectangle(New Point(0, 0), New Size(16, 32)), GraphicsUnit.Pixel)
                            g2d.DrawImage(PicItem1_1.Image, New Rectangle(New Point(ch_Item1_1_x(i, j) + 16 + ch_Item1_1_acn(i, j), ch_Item1_1_y(i, j)), New Size(16, 32)), New Rectangle(New Point(16, 0), New Size(16, 32)), GraphicsUnit.Pixel)
                            g2d.Dispose()
                            g2d_matrix.Dispose()
                        End If

                    End If
                Next
            Next
        End If
    End Sub
	
    ''' <summary>
    ''' Same pulse and drawing as DisplayItem1_1, applied to a one-dimensional list from 0 to
    ''' ch_Item1_1_55_MAX. This list is shown only in game time 3000 to 3900, a window inside
    ''' DisplayItem1_1's.
    ''' </summary>
    Public Sub DisplayItem1_1_55(ByVal CanvasWork As System.Drawing.Bitmap)

        Dim i As Integer
		
		If m_GameTime >= 3000 And m_GameTime <= 3900 Then
			
            For i = 0 To ch_Item1_1_55_MAX
                If ch_Item1_1_55_Active(i) = 1 Or ch_Item1_1_55_Active2(i) = 1 Then
                    ' These acnt and acn arrays are separate from the grid's, so each list keeps
                    ' its own 11-call cycle, and the two can be out of step.
                    ch_Item1_1_55_acnt(i) += 1
                    If ch_Item1_1_55_acnt(i) >= 1 And ch_Item1_1_55_acnt(i) <= 5 Then
                        ch_Item1_1_55_acn(i) += 2
                    End If
                    If ch_Item1_1_55_acnt(i) >= 6 And ch_Item1_1_55_acnt(i) <= 10 Then
                        ch_Item1_1_55_acn(i) -= 2
                    End If
                    If ch_Item1_1_55_acnt(i) >= 11 Then ch_Item1_1_55_acnt(i) = 0

                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                        Dim g2d_matrix As Drawing2D.Matrix
                        g2d_matrix = New Drawing2D.Matrix()
                        g2d_matrix.RotateAt(0, New Point(ch_Item1_1_55_x(i) + 16, ch_Item1_1_55_y(i) + 16))
                        'Graphicsオブジェクトの作成
                        Dim g2d As Graphics = Graphics.FromImage(CanvasWork)
                        g2d.Transform = g2d_matrix
                        g2d.DrawImage(PicItem1_0.Image, New Rectangle(New Point(ch_Item1_1_55_x(i), ch_Item1_1_55_y(i)), New Size(32, 32)), New Rectangle(New Point(0, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        g2d.DrawImage(PicItem1_1.Image, New Rectangle(New Point(ch_Item1_1_55_x(i) - ch_Item1_1_55_acn(i), ch_Item1_1_55_y(i)), New Size(16, 32)), New Rectangle(New Point(0, 0), New Size(16, 32)), GraphicsUnit.Pixel)
                        g2d.DrawImage(PicItem1_1.Image, New Rectangle(New Point(ch_Item1_1_55_x(i) + 16 + ch_Item1_1_55_acn(i), ch_Item1_1_55_y(i)), New Size(16, 32)), New Rectangle(New Point(16, 0), New Size(16, 32)), GraphicsUnit.Pixel)
                        g2d.Dispose()
                        g2d_matrix.Dispose()
                    End If
                    ' The spin rule and the spread of the halves are the same as for the grid.
                    ' Items keep pulsing but are not drawn when m_Back_No is 0 or above 10.
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                        Dim g2d_matrix As Drawing2D.Matrix
                        g2d_matrix = New Drawing2D.Matrix()
                        g2d_matrix.RotateAt(6 * m_GameTime, New Point(ch_Item1_1_55_x(i) + 16, ch_Item1_1_55_y(i) + 16))
                        'Graphicsオブジェクトの作成
                        Dim g2d As Graphics = Graphics.FromImage(CanvasWork)
                        g2d.Transform = g2d_matrix
                        g2d.DrawImage(PicItem1_0.Image, New Rectangle(New Point(ch_Item1_1_55_x(i), ch_Item1_1_55_y(i)), New Size(32, 32)), New Rectangle(New Point(0, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        g2d.DrawImage(PicItem1_1.Image, New Rectangle(New Point(ch_Item1_1_55_x(i) - ch_Item1_1_55_acn(i), ch_Item1_1_55_y(i)), New Size(16, 32)), New Rectangle(New Point(0, 0), New Size(16, 32)), GraphicsUnit.Pixel)
                        g2d.DrawImage(PicItem1_1.Image, New Rectangle(New Point(ch_Item1_1_55_x(i) + 16 + ch_Item1_1_55_acn(i), ch_Item1_1_55_y(i)), New Size(16, 32)), New Rectangle(New Point(16, 0), New Size(16, 32)), GraphicsUnit.Pixel)
                        g2d.Dispose()
                        g2d_matrix.Dispose()
                    End If

                End If
            Next
			
		End If
	End Sub
End Class
