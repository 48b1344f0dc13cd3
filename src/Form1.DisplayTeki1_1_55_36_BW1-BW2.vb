' Draws rotated 32-pixel sprites onto the caller's work bitmap, picking the sprite cell from the
' current m_Back_No value. Each method walks parallel per-slot arrays (active, bonbon, x, y, dr,
' stf) and only reads them, except that stf is set to 1. For each slot that is active and has
' bonbon 0, a Graphics is opened on CanvasWork with a rotation about the sprite centre and the
' 32x32 cell is drawn. While stf is still 0, four stretched copies of a 16x16 image are also drawn
' above it under the same rotation, and then stf is latched. DisplayTeki1_1_55_36_BW1_1 serves
' m_Back_No 1 and 3 over 36 slots per array group, and DisplayTeki1_1_55_36_BW2_1_1 serves 5 over
' 72.
Imports System.Math
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the 36-slot groups Val0_0_0 and Val0_0_1. The two loops are identical apart from the
    ''' array group, so a change to one must be mirrored in the other. The second group is painted
    ''' over the first where they overlap.
    ''' </summary>
    Public Sub DisplayTeki1_1_55_36_BW1_1(ByVal CanvasWork As Bitmap)

        ' Slots 0 to 35 are visited in order, so a higher slot is painted over a lower one. The
        ' arrays must have at least 36 elements or this indexing throws.
        For i As Integer = 0 To 35
            ' Only slots with active exactly 1 and bonbon exactly 0 are drawn; any other values
            ' skip the slot without touching stf.
            If ch_Teki1_1_55_V36_BW_Val0_0_0_active(i) = 1 Then
                If ch_Teki1_1_55_V36_BW_Val0_0_0_bonbon(i) = 0 Then
                    ' m_Back_No 1 and 3 share all geometry and differ only in the source cell. If
                    ' m_Back_No is neither, the slot is not drawn and its stf stays as it was.
                    If m_Back_No = 1 Then
                        Dim g As Graphics
                        Dim m As New Matrix
                        Dim Xd As Integer : Dim Yd As Integer
                        ' Xd and Yd put the top-left of the 32x32 destination 11 pixels up and
                        ' left of (x, y), so its centre sits at (x + 5, y + 5). For example, x =
                        ' 100 and y = 60 give a box from (89, 49) with centre (105, 65).
                        Xd = 11
                        Yd = 11
                        ' dr is converted from radians to degrees, offset by 270, and rounded by
                        ' CInt to a whole degree, so the sprite turns in 1 degree steps. For
                        ' example, dr = 0 gives 270 and dr = PI / 2 gives 360, the same as 0. The
                        ' pivot is the destination box centre, so the sprite spins in place rather
                        ' than orbiting.
                        m.RotateAt(CInt(270 + ch_Teki1_1_55_V36_BW_Val0_0_0_dr(i) * 180 / PI), New Point(CInt(ch_Teki1_1_55_V36_BW_Val0_0_0_x(i) - Xd + 16), CInt(ch_Teki1_1_55_V36_BW_Val0_0_0_y(i) - Yd + 16)))
                        ' A fresh Graphics is created for every slot and disposed at the end of
                        ' the branch, so the transform of one slot never carries into the next.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        ' Copies the cell at x 96 of the strip 1:1 into the 32x32 box under the
                        ' rotation.
                        g.DrawImage(PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW_Val0_0_0_x(i) - Xd, ch_Teki1_1_55_V36_BW_Val0_0_0_y(i) - Yd), New Size(32, 32)), New Rectangle(New Point(96, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        ' The four extra images are drawn only while stf is 0. Setting it to 1
                        ' afterwards means they appear on one frame per slot until stf is reset to
                        ' 0.
                        If ch_Teki1_1_55_V36_BW_Val0_0_0_stf(i) = 0 Then
                            ' Each extra copy stretches the 16x16 top-left cell of PicMyshot1ygy
                            ' into a 20x30 box, 1.25 times wider and 1.875 times taller. They form
                            ' an outer pair at x - 21 and x + 11 with top y - 28 and an inner pair
                            ' at x - 13 and x + 3 with top y - 24. All of them turn with the
                            ' sprite because g.Transform is still set.
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW_Val0_0_0_x(i) - 5 - 16, ch_Teki1_1_55_V36_BW_Val0_0_0_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW_Val0_0_0_x(i) - 5 + 16, ch_Teki1_1_55_V36_BW_Val0_0_0_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW_Val0_0_0_x(i) - 5 - 8, ch_Teki1_1_55_V36_BW_Val0_0_0_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW_Val0_0_0_x(i) - 5 + 8, ch_Teki1_1_55_V36_BW_Val0_0_0_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ' Latched right after the four draws, inside the background branch
                            ' that drew them.
                            ch_Teki1_1_55_V36_BW_Val0_0_0_stf(i) = 1
                        End If
                        ' Both objects wrap GDI+ resources and are released here for every drawn
                        ' slot, not left for finalization.
                        g.Dispose() : m.Dispose()
                    End If
                    ' Same as the m_Back_No = 1 branch, except the source cell starts at x 128,
                    ' the next 32-pixel cell along the strip.
                    If m_Back_No = 3 Then
                        Dim g As Graphics
                        Dim m As New Matrix
                        Dim Xd As Integer : Dim Yd As Integer
                        Xd = 11
                        Yd = 11
                        m.RotateAt(CInt(270 + ch_Teki1_1_55_V36_BW_Val0_0_0_dr(i) * 180 / PI), New Point(CInt(ch_Teki1_1_55_V36_BW_Val0_0_0_x(i) - Xd + 16), CInt(ch_Teki1_1_55_V36_BW_Val0_0_0_y(i) - Yd + 16)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        ' Only this source offset differs from the branch above; the destination
                        ' box and pivot are unchanged.
                        g.DrawImage(PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW_Val0_0_0_x(i) - Xd, ch_Teki1_1_55_V36_BW_Val0_0_0_y(i) - Yd), New Size(32, 32)), New Rectangle(New Point(128, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_55_V36_BW_Val0_0_0_stf(i) = 0 Then
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW_Val0_0_0_x(i) - 5 - 16, ch_Teki1_1_55_V36_BW_Val0_0_0_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW_Val0_0_0_x(i) - 5 + 16, ch_Teki1_1_55_V36_BW_Val0_0_0_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW_Val0_0_0_x(i) - 5 - 8, ch_Teki1_1_55_V36_BW_Val0_0_0_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW_Val0_0_0_x(i) - 5 + 8, ch_Teki1_1_55_V36_BW_Val0_0_0_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_55_V36_BW_Val0_0_0_stf(i) = 1
                        End If
                        g.Dispose() : m.Dispose()
                    End If
                End If
            End If
        Next i

        ' Second group of 36 slots, drawn after the first so it lands on top. Its stf flags are
        ' separate from those of Val0_0_0.
        For i As Integer = 0 To 35
            If ch_Teki1_1_55_V36_BW_Val0_0_1_active(i) = 1 Then
                If ch_Teki1_1_55_V36_BW_Val0_0_1_bonbon(i) = 0 Then
                    If m_Back_No = 1 Then
                        Dim g As Graphics
                        Dim m As New Matrix
                        Dim Xd As Integer : Dim Yd As Integer
                        Xd = 11
                        Yd = 11
                        m.RotateAt(CInt(270 + ch_Teki1_1_55_V36_BW_Val0_0_1_dr(i) * 180 / PI), New Point(CInt(ch_Teki1_1_55_V36_BW_Val0_0_1_x(i) - Xd + 16), CInt(ch_Teki1_1_55_V36_BW_Val0_0_1_y(i) - Yd + 16)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        g.DrawImage(PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW_Val0_0_1_x(i) - Xd, ch_Teki1_1_55_V36_BW_Val0_0_1_y(i) - Yd), New Size(32, 32)), New Rectangle(New Point(96, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_55_V36_BW_Val0_0_1_stf(i) = 0 Then
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW_Val0_0_1_x(i) - 5 - 16, ch_Teki1_1_55_V36_BW_Val0_0_1_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW_Val0_0_1_x(i) - 5 + 16, ch_Teki1_1_55_V36_BW_Val0_0_1_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW_Val0_0_1_x(i) - 5 - 8, ch_Teki1_1_55_V36_BW_Val0_0_1_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW_Val0_0_1_x(i) - 5 + 8, ch_Teki1_1_55_V36_BW_Val0_0_1_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_55_V36_BW_Val0_0_1_stf(i) = 1
                        End If
                        g.Dispose() : m.Dispose()
                    End If
                    If m_Back_No = 3 Then
                        Dim g As Graphics
                        Dim m As New Matrix
                        Dim Xd As Integer : Dim Yd As Integer
                        Xd = 11
                        Yd = 11
                        m.RotateAt(CInt(270 + ch_Teki1_1_55_V36_BW_Val0_0_1_dr(i) * 180 / PI), New Point(CInt(ch_Teki1_1_55_V36_BW_Val0_0_1_x(i) - Xd + 16), CInt(ch_Teki1_1_55_V36_BW_Val0_0_1_y(i) - Yd + 16)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        g.DrawImage(PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW_Val0_0_1_x(i) - Xd, ch_Teki1_1_55_V36_BW_Val0_0_1_y(i) - Yd), New Size(32, 32)), New Rectangle(New Point(128, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_55_V36_BW_Val0_0_1_stf(i) = 0 Then
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW_Val0_0_1_x(i) - 5 - 16, ch_Teki1_1_55_V36_BW_Val0_0_1_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW_Val0_0_1_x(i) - 5 + 16, ch_Teki1_1_55_V36_BW_Val0_0_1_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW_Val0_0_1_x(i) - 5 - 8, ch_Teki1_1_55_V36_BW_Val0_0_1_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW_Val0_0_1_x(i) - 5 + 8, ch_Teki1_1_55_V36_BW_Val0_0_1_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_55_V36_BW_Val0_0_1_stf(i) = 1
                        End If
                        g.Dispose() : m.Dispose()
                    End If
                End If
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Draws the BW2 groups with 72 slots each, responding only to m_Back_No 5 and taking the
    ''' sprite from the cell at x 32. The stretched extras and stf latch behave as in
    ''' DisplayTeki1_1_55_36_BW1_1.
    ''' </summary>
    Public Sub DisplayTeki1_1_55_36_BW2_1_1(ByVal CanvasWork As Bitmap)

        ' The BW2 arrays need at least 72 elements, and slots are painted in index order.
        For i As Integer = 0 To 71
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_active(i) = 1 Then
                If ch_Teki1_1_55_V36_BW2_Val0_0_0_bonbon(i) = 0 Then
                    ' For any other m_Back_No the slot is skipped and its stf is left as it was,
                    ' so the extras still show the first time it is drawn with value 5.
                    If m_Back_No = 5 Then
                        Dim g As Graphics
                        Dim m As New Matrix
                        Dim Xd As Integer : Dim Yd As Integer
                        Xd = 11
                        Yd = 11
                        ' Same pivot and angle rule as BW1, with the centre at (x + 5, y + 5). For
                        ' example, dr = PI gives 270 + 180 = 450, which draws the same as 90.
                        m.RotateAt(CInt(270 + ch_Teki1_1_55_V36_BW2_Val0_0_0_dr(i) * 180 / PI), New Point(CInt(ch_Teki1_1_55_V36_BW2_Val0_0_0_x(i) - Xd + 16), CInt(ch_Teki1_1_55_V36_BW2_Val0_0_0_y(i) - Yd + 16)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        ' Uses the cell at x 32, a different part of the same strip that BW1 reads
                        ' at 96 and 128.
                        g.DrawImage(PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW2_Val0_0_0_x(i) - Xd, ch_Teki1_1_55_V36_BW2_Val0_0_0_y(i) - Yd), New Size(32, 32)), New Rectangle(New Point(32, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        ' Drawn once per stf cycle, with the same four offsets and stretch as in
                        ' BW1.
                        If ch_Teki1_1_55_V36_BW2_Val0_0_0_stf(i) = 0 Then
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW2_Val0_0_0_x(i) - 5 - 16, ch_Teki1_1_55_V36_BW2_Val0_0_0_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW2_Val0_0_0_x(i) - 5 + 16, ch_Teki1_1_55_V36_BW2_Val0_0_0_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW2_Val0_0_0_x(i) - 5 - 8, ch_Teki1_1_55_V36_BW2_Val0_0_0_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW2_Val0_0_0_x(i) - 5 + 8, ch_Teki1_1_55_V36_BW2_Val0_0_0_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_55_V36_BW2_Val0_0_0_stf(i) = 1
                        End If
                        g.Dispose() : m.Dispose()
                    End If
                End If
            End If
        Next i

        ' Second 72-slot group, with identical logic on the Val0_0_1 arrays, painted over the
        ' first.
        For i As Integer = 0 To 71
            If ch_Teki1_1_55_V36_BW2_Val0_0_1_active(i) = 1 Then
                If ch_Teki1_1_55_V36_BW2_Val0_0_1_bonbon(i) = 0 Then
                    If m_Back_No = 5 Then
                        Dim g As Graphics
                        Dim m As New Matrix
                        Dim Xd As Integer : Dim Yd As Integer
                        Xd = 11
                        Yd = 11
                        m.RotateAt(CInt(270 + ch_Teki1_1_55_V36_BW2_Val0_0_1_dr(i) * 180 / PI), New Point(CInt(ch_Teki1_1_55_V36_BW2_Val0_0_1_x(i) - Xd + 16), CInt(ch_Teki1_1_55_V36_BW2_Val0_0_1_y(i) - Yd + 16)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        g.DrawImage(PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW2_Val0_0_1_x(i) - Xd, ch_Teki1_1_55_V36_BW2_Val0_0_1_y(i) - Yd), New Size(32, 32)), New Rectangle(New Point(32, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_55_V36_BW2_Val0_0_1_stf(i) = 0 Then
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW2_Val0_0_1_x(i) - 5 - 16, ch_Teki1_1_55_V36_BW2_Val0_0_1_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW2_Val0_0_1_x(i) - 5 + 16, ch_Teki1_1_55_V36_BW2_Val0_0_1_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW2_Val0_0_1_x(i) - 5 - 8, ch_Teki1_1_55_V36_BW2_Val0_0_1_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW2_Val0_0_1_x(i) - 5 + 8, ch_Teki1_1_55_V36_BW2_Val0_0_1_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_55_V36_BW2_Val0_0_1_stf(i) = 1
                        End If
                        ' The Graphics and Matrix are released for each slot before the next
                        ' iteration creates new ones.
                        g.Dispose() : m.Dispose()
                    End If
                End If
            End If
        Next i
    End Sub


End Class
