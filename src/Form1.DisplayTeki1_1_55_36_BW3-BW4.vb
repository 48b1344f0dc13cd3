' Draws enemy bullets, held in parallel per-index arrays, onto a bitmap the caller passes in, with
' one rotated 32x32 sprite for each live bullet. DisplayTeki1_1_55_36_BW3_1_1 walks two pools of
' 108 slots and draws only while m_Back_No is 4 or 5. DisplayTeki1_1_55_36_BW4_1_1 walks two pools
' of 144 slots and draws only while m_Back_No is 6. A slot is drawn when its active flag is 1 and
' its bonbon flag is 0, and its x, y and dr arrays give its position and heading. Each slot's stf
' flag carries state between calls: the first draw also paints four extra sprites and sets stf to
' 1, so later calls skip them while stf stays 1.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Renders both BW3 pools onto CanvasWork in slot order, pool 0_0_0 first, so sprites from pool
    ''' 0_0_1 cover those of the first pool where they overlap. When m_Back_No is neither 4 nor 5
    ''' nothing is drawn and no stf flag is touched, so a pending set of extras waits for a call
    ''' made under 4 or 5.
    ''' </summary>
    Public Sub DisplayTeki1_1_55_36_BW3_1_1(ByVal CanvasWork As Bitmap)

        Dim i As Integer
        ' Reassigned for each drawn bullet; every Matrix and Graphics created in the loop is
        ' disposed before the next slot, so nothing is held across iterations.
        Dim rot As Drawing2D.Matrix
        Dim g As Graphics

        '@@@敵 BulletShots W3-36*
        For i = 0 To 107
            ' Slots whose active value is not 1 are skipped entirely; every array read in this
            ' loop must hold at least 108 elements or the index throws.
            If ch_Teki1_1_55_V36_BW3_Val0_0_0_active(i) = 1 Then
                ' A nonzero bonbon suppresses the draw even for an active slot, and also leaves
                ' stf unchanged.
                If ch_Teki1_1_55_V36_BW3_Val0_0_0_bonbon(i) = 0 Then
                    ' The two m_Back_No tests are separate Ifs, but the value cannot be 4 and 5 at
                    ' once, so at most one branch runs per slot; the branches differ only in the
                    ' sprite-sheet column.
                    If m_Back_No = 4 Then
                        'Bullet
                        rot = New Drawing2D.Matrix
                        ' dr is in radians; converting it to degrees and adding 270 gives the
                        ' rotation, which CInt rounds to a whole degree. Example: dr = 0.5 gives
                        ' 0.5*180/PI ≈ 28.65, so 298.65 rounds to 299 degrees; dr = PI/2 gives
                        ' exactly 360, a full turn. The pivot (x-11+16, y-11+16) = (x+5, y+5) is
                        ' the centre of the 32x32 box drawn at (x-11, y-11), so the sprite spins
                        ' in place.
                        rot.RotateAt(CInt(270 + ch_Teki1_1_55_V36_BW3_Val0_0_0_dr(i) * 180 / PI), New Point(ch_Teki1_1_55_V36_BW3_Val0_0_0_x(i) - 11 + 16, ch_Teki1_1_55_V36_BW3_Val0_0_0_y(i) - 11 + 16))
                        ' A fresh Graphics is opened on CanvasWork for each bullet so each one
                        ' gets its own transform. Because Transform is set before any DrawImage,
                        ' every sprite below, including the four extras, is rotated about the same
                        ' pivot.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = rot
                        ' Copies the 32x32 cell at column 1 (pixel x 32), row 0 of the sheet,
                        ' unscaled, into the rotated box.
                        Call g.DrawImage(PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW3_Val0_0_0_x(i) - 11, ch_Teki1_1_55_V36_BW3_Val0_0_0_y(i) - 11), New Size(32, 32)), New Rectangle(New Point(1 * 32, 0 * 32), New Size(32, 32)), GraphicsUnit.Pixel)
                        ' stf 0 marks a bullet whose extras have not yet been drawn; this block
                        ' runs once per slot because stf stays 1 afterward.
                        If ch_Teki1_1_55_V36_BW3_Val0_0_0_stf(i) = 0 Then
                            ' Each extra is the 16x16 cell at (0,0) of PicMyshot1ygy stretched to
                            ' 20x30, so it is scaled non-uniformly. The four boxes sit at (x-21,
                            ' y-28), (x+11, y-28), (x-13, y-24) and (x+3, y-24). That makes an
                            ' outer pair 32 apart and an inner pair 16 apart, with the inner pair
                            ' 4 pixels lower, all above the bullet in unrotated space.
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW3_Val0_0_0_x(i) - 5 - 16, ch_Teki1_1_55_V36_BW3_Val0_0_0_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW3_Val0_0_0_x(i) - 5 + 16, ch_Teki1_1_55_V36_BW3_Val0_0_0_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW3_Val0_0_0_x(i) - 5 - 8, ch_Teki1_1_55_V36_BW3_Val0_0_0_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW3_Val0_0_0_x(i) - 5 + 8, ch_Teki1_1_55_V36_BW3_Val0_0_0_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            ' Set only after all four extras are drawn in this call; a later call
                            ' for the same slot draws only the bullet.
                            ch_Teki1_1_55_V36_BW3_Val0_0_0_stf(i) = 1
                        End If
                        ' Released per slot so the loop does not pile up one Graphics and one
                        ' Matrix per bullet.
                        g.Dispose()
                        rot.Dispose()
                    End If
                    '5面
                    If m_Back_No = 5 Then
                        'Bullet
                        rot = New Drawing2D.Matrix
                        rot.RotateAt(CInt(270 + ch_Teki1_1_55_V36_BW3_Val0_0_0_dr(i) * 180 / PI), New Point(ch_Teki1_1_55_V36_BW3_Val0_0_0_x(i) - 11 + 16, ch_Teki1_1_55_V36_BW3_Val0_0_0_y(i) - 11 + 16))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = rot
                        ' Same geometry as the m_Back_No = 4 branch; only the source cell changes,
                        ' to column 2 (pixel x 64).
                        Call g.DrawImage(PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW3_Val0_0_0_x(i) - 11, ch_Teki1_1_55_V36_BW3_Val0_0_0_y(i) - 11), New Size(32, 32)), New Rectangle(New Point(64, 0 * 32), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_55_V36_BW3_Val0_0_0_stf(i) = 0 Then
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW3_Val0_0_0_x(i) - 5 - 16, ch_Teki1_1_55_V36_BW3_Val0_0_0_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW3_Val0_0_0_x(i) - 5 + 16, ch_Teki1_1_55_V36_BW3_Val0_0_0_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW3_Val0_0_0_x(i) - 5 - 8, ch_Teki1_1_55_V36_BW3_Val0_0_0_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW3_Val0_0_0_x(i) - 5 + 8, ch_Teki1_1_55_V36_BW3_Val0_0_0_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_55_V36_BW3_Val0_0_0_stf(i) = 1
                        End If
                        g.Dispose()
                        rot.Dispose()
                    End If
                End If
            End If
        Next i



        'Type3 2_2
        For i = 0 To 107
            ' Second BW3 pool, with the same logic as the first but its own 0_0_1 arrays and stf
            ' flags, so a slot index in one pool has no link to the same index in the other.
            If ch_Teki1_1_55_V36_BW3_Val0_0_1_active(i) = 1 Then
                If ch_Teki1_1_55_V36_BW3_Val0_0_1_bonbon(i) = 0 Then
                    If m_Back_No = 4 Then
                        'Bullet
                        rot = New Drawing2D.Matrix
                        rot.RotateAt(CInt(270 + ch_Teki1_1_55_V36_BW3_Val0_0_1_dr(i) * 180 / PI), New Point(ch_Teki1_1_55_V36_BW3_Val0_0_1_x(i) - 11 + 16, ch_Teki1_1_55_V36_BW3_Val0_0_1_y(i) - 11 + 16))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = rot
                        ' The m_Back_No 4 cell at pixel x 32 again, matching the first pool.
                        Call g.DrawImage(PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW3_Val0_0_1_x(i) - 11, ch_Teki1_1_55_V36_BW3_Val0_0_1_y(i) - 11), New Size(32, 32)), New Rectangle(New Point(1 * 32, 0 * 32), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_55_V36_BW3_Val0_0_1_stf(i) = 0 Then
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW3_Val0_0_1_x(i) - 5 - 16, ch_Teki1_1_55_V36_BW3_Val0_0_1_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW3_Val0_0_1_x(i) - 5 + 16, ch_Teki1_1_55_V36_BW3_Val0_0_1_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW3_Val0_0_1_x(i) - 5 - 8, ch_Teki1_1_55_V36_BW3_Val0_0_1_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW3_Val0_0_1_x(i) - 5 + 8, ch_Teki1_1_55_V36_BW3_Val0_0_1_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_55_V36_BW3_Val0_0_1_stf(i) = 1
                        End If
                        g.Dispose()
                        rot.Dispose()
                    End If
                    '5面
                    If m_Back_No = 5 Then
                        'Bullet
                        rot = New Drawing2D.Matrix
                        rot.RotateAt(CInt(270 + ch_Teki1_1_55_V36_BW3_Val0_0_1_dr(i) * 180 / PI), New Point(ch_Teki1_1_55_V36_BW3_Val0_0_1_x(i) - 11 + 16, ch_Teki1_1_55_V36_BW3_Val0_0_1_y(i) - 11 + 16))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = rot
                        ' m_Back_No 5 uses the pixel x 64 cell, as in the first pool.
                        Call g.DrawImage(PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW3_Val0_0_1_x(i) - 11, ch_Teki1_1_55_V36_BW3_Val0_0_1_y(i) - 11), New Size(32, 32)), New Rectangle(New Point(64, 0 * 32), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_55_V36_BW3_Val0_0_1_stf(i) = 0 Then
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW3_Val0_0_1_x(i) - 5 - 16, ch_Teki1_1_55_V36_BW3_Val0_0_1_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW3_Val0_0_1_x(i) - 5 + 16, ch_Teki1_1_55_V36_BW3_Val0_0_1_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW3_Val0_0_1_x(i) - 5 - 8, ch_Teki1_1_55_V36_BW3_Val0_0_1_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW3_Val0_0_1_x(i) - 5 + 8, ch_Teki1_1_55_V36_BW3_Val0_0_1_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_55_V36_BW3_Val0_0_1_stf(i) = 1
                        End If
                        g.Dispose()
                        rot.Dispose()
                    End If
                End If
            End If
        Next i
    End Sub


    ''' <summary>
    ''' Renders both BW4 pools, 144 slots each, with the same rotation, pivot and one-time extras as
    ''' the BW3 routine. It draws only when m_Back_No is 6 and always uses the pixel x 64 cell; any
    ''' other m_Back_No value draws nothing and leaves stf as it is.
    ''' </summary>
    Public Sub DisplayTeki1_1_55_36_BW4_1_1(ByVal CanvasWork As Bitmap)

        Dim i As Integer
        Dim rot As Drawing2D.Matrix
        Dim g As Graphics

        '@@@敵 BulletShots W4-36
        For i = 0 To 143
            ' The arrays of this pool must hold at least 144 elements for the 0 to 143 loop.
            If ch_Teki1_1_55_V36_BW4_Val0_0_0_active(i) = 1 Then
                If ch_Teki1_1_55_V36_BW4_Val0_0_0_bonbon(i) = 0 Then
                    '6
                    If m_Back_No = 6 Then
                        'Bullet
                        rot = New Drawing2D.Matrix
                        ' Same angle formula: dr = -PI/2 gives 270 - 90 = 180 degrees, turning the
                        ' sprite upside down; the pivot again lands on (x+5, y+5).
                        rot.RotateAt(CInt(270 + ch_Teki1_1_55_V36_BW4_Val0_0_0_dr(i) * 180 / PI), New Point(ch_Teki1_1_55_V36_BW4_Val0_0_0_x(i) - 11 + 16, ch_Teki1_1_55_V36_BW4_Val0_0_0_y(i) - 11 + 16))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = rot
                        ' There is a single branch here, so the column is fixed at pixel x 64, the
                        ' same cell the BW3 routine uses for m_Back_No 5.
                        Call g.DrawImage(PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW4_Val0_0_0_x(i) - 11, ch_Teki1_1_55_V36_BW4_Val0_0_0_y(i) - 11), New Size(32, 32)), New Rectangle(New Point(64, 0 * 32), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_55_V36_BW4_Val0_0_0_stf(i) = 0 Then
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW4_Val0_0_0_x(i) - 5 - 16, ch_Teki1_1_55_V36_BW4_Val0_0_0_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW4_Val0_0_0_x(i) - 5 + 16, ch_Teki1_1_55_V36_BW4_Val0_0_0_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW4_Val0_0_0_x(i) - 5 - 8, ch_Teki1_1_55_V36_BW4_Val0_0_0_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW4_Val0_0_0_x(i) - 5 + 8, ch_Teki1_1_55_V36_BW4_Val0_0_0_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            ' Marks the extras as drawn for this slot of the first BW4 pool only.
                            ch_Teki1_1_55_V36_BW4_Val0_0_0_stf(i) = 1
                        End If
                        g.Dispose()
                        rot.Dispose()
                    End If
                End If
            End If
        Next i

        ' Second BW4 pool, drawn after the first so its sprites land on top where they overlap.
        For i = 0 To 143
            If ch_Teki1_1_55_V36_BW4_Val0_0_1_active(i) = 1 Then
                If ch_Teki1_1_55_V36_BW4_Val0_0_1_bonbon(i) = 0 Then
                    '6
                    If m_Back_No = 6 Then
                        'Bullet
                        rot = New Drawing2D.Matrix
                        rot.RotateAt(CInt(270 + ch_Teki1_1_55_V36_BW4_Val0_0_1_dr(i) * 180 / PI), New Point(ch_Teki1_1_55_V36_BW4_Val0_0_1_x(i) - 11 + 16, ch_Teki1_1_55_V36_BW4_Val0_0_1_y(i) - 11 + 16))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = rot
                        Call g.DrawImage(PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW4_Val0_0_1_x(i) - 11, ch_Teki1_1_55_V36_BW4_Val0_0_1_y(i) - 11), New Size(32, 32)), New Rectangle(New Point(64, 0 * 32), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_55_V36_BW4_Val0_0_1_stf(i) = 0 Then
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW4_Val0_0_1_x(i) - 5 - 16, ch_Teki1_1_55_V36_BW4_Val0_0_1_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW4_Val0_0_1_x(i) - 5 + 16, ch_Teki1_1_55_V36_BW4_Val0_0_1_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW4_Val0_0_1_x(i) - 5 - 8, ch_Teki1_1_55_V36_BW4_Val0_0_1_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            Call g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW4_Val0_0_1_x(i) - 5 + 8, ch_Teki1_1_55_V36_BW4_Val0_0_1_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0 * 16, 0 * 16), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_55_V36_BW4_Val0_0_1_stf(i) = 1
                        End If
                        g.Dispose()
                        ' Disposed inside the m_Back_No = 6 branch, so slots that fail any test
                        ' never allocate either object.
                        rot.Dispose()
                    End If
                End If
            End If
        Next i
    End Sub
End Class
