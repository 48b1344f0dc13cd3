Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
    '1-55面
	
    ''' <summary>
    ''' Draws the two 36-enemy groups for stage 1. Every array of both groups must hold at least 36
    ''' entries. For any other stage nothing is drawn and stf is left unchanged.
    ''' </summary>
    Sub DisplayTeki1_1_55_36_LW1_1(ByVal CanvasWork As System.Drawing.Bitmap)
        ' Slots 0 to 35 are visited. A slot is drawn only when active is exactly 1 and bonbon is
        ' exactly 0, so any other value skips both the sprite and its trail and leaves stf as it
        ' was.
        For loopA As Integer = 0 To 36 - 1
            If ch_Teki1_1_55_V36_LW_Val0_0_0_active(loopA) = 1 Then
                If ch_Teki1_1_55_V36_LW_Val0_0_0_bonbon(loopA) = 0 Then
                    ' objMtx and objGr are only declared here. They get values only inside the
                    ' stage branch, so a slot on any other stage allocates nothing.
                    Dim objMtx As System.Drawing.Drawing2D.Matrix
                    Dim objGr As System.Drawing.Graphics
                    '1-1面
                    If m_Back_No = 1 Then
                        ' A new Matrix starts as the identity, so the rotation added next is the
                        ' only transform on this enemy.
                        objMtx = New System.Drawing.Drawing2D.Matrix
                        ' dr is in radians. It becomes whole degrees plus 90, so dr = 0 turns the
                        ' sprite 90 degrees, and dr = 0.5 gives CInt(118.65) = 119. The pivot x -
                        ' 11 + 16 = x + 5 is the centre of the 32 x 32 box drawn at (x - 11, y -
                        ' 11), so the sprite spins in place.
                        objMtx.RotateAt(CInt(90.0R + ch_Teki1_1_55_V36_LW_Val0_0_0_dr(loopA) * 180.0R / Math.PI), New Point(ch_Teki1_1_55_V36_LW_Val0_0_0_x(loopA) - 11 + 16, ch_Teki1_1_55_V36_LW_Val0_0_0_y(loopA) - 11 + 16))
                        ' Each enemy gets a new Graphics, so one enemy's rotation never carries
                        ' over to the next.
                        objGr = Graphics.FromImage(CanvasWork)
                        ' From here on every DrawImage on objGr goes through this rotation, both
                        ' the body sprite and the trail marks drawn below.
                        objGr.Transform = objMtx
                        ' Stage 1 takes the 32 x 32 cell at x = 128 of the sheet, the fifth cell
                        ' in the row.
                        objGr.DrawImage(PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW_Val0_0_0_x(loopA) - 11, ch_Teki1_1_55_V36_LW_Val0_0_0_y(loopA) - 11), New Size(32, 32)), New Rectangle(New Point(128, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        '軌跡残し
                        '未処理
                        If ch_Teki1_1_55_V36_LW_Val0_0_0_stf(loopA) = 0 Then
                            ' The trail marks use the same rotated transform, so they turn with
                            ' the enemy around its centre. Each 16 x 16 source cell is stretched
                            ' to 20 x 30. Before rotation the three marks land at (x - 21, y -
                            ' 28), (x + 11, y - 28) and (x - 5, y - 22).
                            objGr.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW_Val0_0_0_x(loopA) - 5 - 16, ch_Teki1_1_55_V36_LW_Val0_0_0_y(loopA) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ' This mark spans x + 11 to x + 31, and the first spans x - 21 to x -
                            ' 1. Their centres, x + 21 and x - 11, average to x + 5, the pivot, so
                            ' the pair sits evenly on either side of the sprite before rotation.
                            objGr.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW_Val0_0_0_x(loopA) - 5 + 16, ch_Teki1_1_55_V36_LW_Val0_0_0_y(loopA) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ' The third mark spans x - 5 to x + 15, so it is centred on the pivot
                            ' x + 5 as well. Its top is at y - 22, six pixels below the outer
                            ' pair, so the three marks form a shallow V that turns with the
                            ' sprite.
                            objGr.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW_Val0_0_0_x(loopA) - 5, ch_Teki1_1_55_V36_LW_Val0_0_0_y(loopA) - 10 - 12), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            '2重処理防止
                            ch_Teki1_1_55_V36_LW_Val0_0_0_stf(loopA) = 1
                        End If
                        ' The Graphics and the Matrix are released once per drawn enemy. With up
                        ' to 36 enemies per group, no GDI+ objects are left waiting for the
                        ' garbage collector.
                        objGr.Dispose()
                        objMtx.Dispose()
                    End If
                End If
            End If
        Next

        ' The second group is drawn after the first, so it lands on top where they overlap.
        For loopA As Integer = 0 To 36 - 1
            ' The second group keeps its own active, bonbon, stf, x, y and dr arrays, so nothing
            ' set in the first loop affects which slots are drawn here.
            If ch_Teki1_1_55_V36_LW_Val0_0_1_active(loopA) = 1 Then
                If ch_Teki1_1_55_V36_LW_Val0_0_1_bonbon(loopA) = 0 Then
                    ' These are fresh per iteration, just as in the first loop, and are only
                    ' assigned on stage 1.
                    Dim objMtx As System.Drawing.Drawing2D.Matrix
                    Dim objGr As System.Drawing.Graphics
                    '1-1面
                    If m_Back_No = 1 Then
                        ' This is a new identity matrix for this enemy alone.
                        objMtx = New System.Drawing.Drawing2D.Matrix
                        ' Same rotation as the first loop: radians to degrees plus 90, about the
                        ' sprite centre (x + 5, y + 5).
                        objMtx.RotateAt(CInt(90.0R + ch_Teki1_1_55_V36_LW_Val0_0_1_dr(loopA) * 180.0R / Math.PI), New Point(ch_Teki1_1_55_V36_LW_Val0_0_1_x(loopA) - 11 + 16, ch_Teki1_1_55_V36_LW_Val0_0_1_y(loopA) - 11 + 16))
                        ' A new Graphics means the previous enemy's transform is never inherited.
                        objGr = Graphics.FromImage(CanvasWork)
                        objGr.Transform = objMtx
                        ' Both groups use the cell at x = 128 on stage 1, so an enemy from either
                        ' group looks the same.
                        objGr.DrawImage(PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW_Val0_0_1_x(loopA) - 11, ch_Teki1_1_55_V36_LW_Val0_0_1_y(loopA) - 11), New Size(32, 32)), New Rectangle(New Point(128, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        '軌跡残し
                        '未処理
                        If ch_Teki1_1_55_V36_LW_Val0_0_1_stf(loopA) = 0 Then
                            ' The trail layout matches the first group: two outer marks centred 16
                            ' pixels either side of x + 5, with tops at y - 28.
                            objGr.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW_Val0_0_1_x(loopA) - 5 - 16, ch_Teki1_1_55_V36_LW_Val0_0_1_y(loopA) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            objGr.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW_Val0_0_1_x(loopA) - 5 + 16, ch_Teki1_1_55_V36_LW_Val0_0_1_y(loopA) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ' The middle mark again starts at y - 22 and is centred on x + 5.
                            objGr.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW_Val0_0_1_x(loopA) - 5, ch_Teki1_1_55_V36_LW_Val0_0_1_y(loopA) - 10 - 12), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            '2重処理防止
                            ch_Teki1_1_55_V36_LW_Val0_0_1_stf(loopA) = 1
                        End If
                        ' Disposal happens per enemy here too, after all drawing on objGr is done.
                        objGr.Dispose()
                        objMtx.Dispose()
                    End If
                End If
            End If
        Next
	End Sub
	
	''' <summary>
	''' Draws the two 108-enemy groups for stages 2 and 3, with a different sprite cell per stage.
	''' Every array needs at least 108 entries. Other stages draw nothing and leave stf unchanged.
	''' </summary>
	Sub DisplayTeki1_1_55_36_LW3_1_1(ByVal CanvasWork As System.Drawing.Bitmap)
        ' Slots 0 to 107 are visited, three times the 36 of the stage 1 routine. Each _0_0_0 LW3
        ' array must therefore have at least 108 elements, or indexing throws.
        For loopA As Integer = 0 To 108 - 1
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_active(loopA) = 1 Then
                If ch_Teki1_1_55_V36_LW3_Val0_0_0_bonbon(loopA) = 0 Then
                    ' Both stage branches below share these variables. m_Back_No holds one value,
                    ' so at most one branch assigns and disposes them per enemy.
                    Dim objMtx As System.Drawing.Drawing2D.Matrix
                    Dim objGr As System.Drawing.Graphics
                    '2-1面
                    If m_Back_No = 2 Then
                        ' This is a new identity matrix for the stage 2 rotation.
                        objMtx = New System.Drawing.Drawing2D.Matrix
                        ' The rotation is the same as in the stage 1 routine: dr in radians
                        ' becomes whole degrees plus 90, turned about x + 5, y + 5. For example,
                        ' dr = π gives 90 + 180 = 270.
                        objMtx.RotateAt(CInt(90.0R + ch_Teki1_1_55_V36_LW3_Val0_0_0_dr(loopA) * 180.0R / Math.PI), New Point(ch_Teki1_1_55_V36_LW3_Val0_0_0_x(loopA) - 11 + 16, ch_Teki1_1_55_V36_LW3_Val0_0_0_y(loopA) - 11 + 16))
                        objGr = Graphics.FromImage(CanvasWork)
                        ' The rotation now applies to the sprite and to the trail marks drawn
                        ' next.
                        objGr.Transform = objMtx
                        ' Stage 2 takes the cell at x = 96, the fourth in the row.
                        objGr.DrawImage(PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW3_Val0_0_0_x(loopA) - 11, ch_Teki1_1_55_V36_LW3_Val0_0_0_y(loopA) - 11), New Size(32, 32)), New Rectangle(New Point(96, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        '軌跡残し
                        '未処理
                        If ch_Teki1_1_55_V36_LW3_Val0_0_0_stf(loopA) = 0 Then
                            ' The stf flag is shared by the stage 2 and stage 3 branches. Once
                            ' either branch sets it, neither draws this slot's trail again until
                            ' stf is reset to 0 elsewhere.
                            objGr.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW3_Val0_0_0_x(loopA) - 5 - 16, ch_Teki1_1_55_V36_LW3_Val0_0_0_y(loopA) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            objGr.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW3_Val0_0_0_x(loopA) - 5 + 16, ch_Teki1_1_55_V36_LW3_Val0_0_0_y(loopA) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ' The centred third mark, with its top at y - 22, completes the same
                            ' three-mark pattern used on stage 1.
                            objGr.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW3_Val0_0_0_x(loopA) - 5, ch_Teki1_1_55_V36_LW3_Val0_0_0_y(loopA) - 10 - 12), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            '2重処理防止
                            ch_Teki1_1_55_V36_LW3_Val0_0_0_stf(loopA) = 1
                        End If
                        ' Each stage branch releases only the objects it created.
                        objGr.Dispose()
                        objMtx.Dispose()
                    End If
                    '3-1面
                    If m_Back_No = 3 Then
                        ' This branch is reached only when m_Back_No is 3, so it never runs in the
                        ' same call as the stage 2 branch.
                        objMtx = New System.Drawing.Drawing2D.Matrix
                        ' Same rotation and pivot as the stage 2 block; only the source cell
                        ' differs.
                        objMtx.RotateAt(CInt(90.0R + ch_Teki1_1_55_V36_LW3_Val0_0_0_dr(loopA) * 180.0R / Math.PI), New Point(ch_Teki1_1_55_V36_LW3_Val0_0_0_x(loopA) - 11 + 16, ch_Teki1_1_55_V36_LW3_Val0_0_0_y(loopA) - 11 + 16))
                        ' A new Graphics is created for the stage 3 enemy with its own rotation.
                        objGr = Graphics.FromImage(CanvasWork)
                        objGr.Transform = objMtx
                        ' This constant equals 64 and serves here as a pixel offset, the third
                        ' 32-pixel cell in the row. Changing the constant moves this source
                        ' rectangle too.
                        objGr.DrawImage(PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW3_Val0_0_0_x(loopA) - 11, ch_Teki1_1_55_V36_LW3_Val0_0_0_y(loopA) - 11), New Size(32, 32)), New Rectangle(New Point(64, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        '軌跡残し
                        '未処理
                        If ch_Teki1_1_55_V36_LW3_Val0_0_0_stf(loopA) = 0 Then
                            ' These are the same three trail marks as on stage 2, drawn only while
                            ' stf is still 0.
                            objGr.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW3_Val0_0_0_x(loopA) - 5 - 16, ch_Teki1_1_55_V36_LW3_Val0_0_0_y(loopA) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            objGr.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW3_Val0_0_0_x(loopA) - 5 + 16, ch_Teki1_1_55_V36_LW3_Val0_0_0_y(loopA) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            objGr.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW3_Val0_0_0_x(loopA) - 5, ch_Teki1_1_55_V36_LW3_Val0_0_0_y(loopA) - 10 - 12), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            '2重処理防止
                            ch_Teki1_1_55_V36_LW3_Val0_0_0_stf(loopA) = 1
                        End If
                        ' The Graphics and Matrix made for this stage 3 enemy are released here.
                        objGr.Dispose()
                        objMtx.Dispose()
                    End If
                End If
            End If
        Next

        ' The second LW3 group also needs at least 108 elements in each _0_0_1 array. It is drawn
        ' after the first group, so it covers the first where they overlap.
        For loopA As Integer = 0 To 108 - 1
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_active(loopA) = 1 Then
                If ch_Teki1_1_55_V36_LW3_Val0_0_1_bonbon(loopA) = 0 Then
                    ' These are again declared per slot and only assigned inside the stage 2 or
                    ' stage 3 branch.
                    Dim objMtx As System.Drawing.Drawing2D.Matrix
                    Dim objGr As System.Drawing.Graphics
                    '2-1面
                    If m_Back_No = 2 Then
                        ' Stage 2 for the second group uses the same rotation rule as for the
                        ' first group.
                        objMtx = New System.Drawing.Drawing2D.Matrix
                        objMtx.RotateAt(CInt(90.0R + ch_Teki1_1_55_V36_LW3_Val0_0_1_dr(loopA) * 180.0R / Math.PI), New Point(ch_Teki1_1_55_V36_LW3_Val0_0_1_x(loopA) - 11 + 16, ch_Teki1_1_55_V36_LW3_Val0_0_1_y(loopA) - 11 + 16))
                        objGr = Graphics.FromImage(CanvasWork)
                        objGr.Transform = objMtx
                        ' On stage 2 both LW3 groups take the cell at x = 96.
                        objGr.DrawImage(PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW3_Val0_0_1_x(loopA) - 11, ch_Teki1_1_55_V36_LW3_Val0_0_1_y(loopA) - 11), New Size(32, 32)), New Rectangle(New Point(96, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        '軌跡残し
                        '未処理
                        If ch_Teki1_1_55_V36_LW3_Val0_0_1_stf(loopA) = 0 Then
                            ' The trail marks are drawn only while this group's own stf entry is
                            ' 0.
                            objGr.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW3_Val0_0_1_x(loopA) - 5 - 16, ch_Teki1_1_55_V36_LW3_Val0_0_1_y(loopA) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            objGr.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW3_Val0_0_1_x(loopA) - 5 + 16, ch_Teki1_1_55_V36_LW3_Val0_0_1_y(loopA) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            objGr.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW3_Val0_0_1_x(loopA) - 5, ch_Teki1_1_55_V36_LW3_Val0_0_1_y(loopA) - 10 - 12), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            '2重処理防止
                            ch_Teki1_1_55_V36_LW3_Val0_0_1_stf(loopA) = 1
                        End If
                        ' The per-enemy objects for the stage 2 branch are released here.
                        objGr.Dispose()
                        objMtx.Dispose()
                    End If
                    '3-1面
                    If m_Back_No = 3 Then
                        ' This is a new identity matrix for the second group on stage 3.
                        objMtx = New System.Drawing.Drawing2D.Matrix
                        objMtx.RotateAt(CInt(90.0R + ch_Teki1_1_55_V36_LW3_Val0_0_1_dr(loopA) * 180.0R / Math.PI), New Point(ch_Teki1_1_55_V36_LW3_Val0_0_1_x(loopA) - 11 + 16, ch_Teki1_1_55_V36_LW3_Val0_0_1_y(loopA) - 11 + 16))
                        objGr = Graphics.FromImage(CanvasWork)
                        objGr.Transform = objMtx
                        ' On stage 3 both LW3 groups take the cell at x = 64, so the two groups
                        ' match on each stage.
                        objGr.DrawImage(PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW3_Val0_0_1_x(loopA) - 11, ch_Teki1_1_55_V36_LW3_Val0_0_1_y(loopA) - 11), New Size(32, 32)), New Rectangle(New Point(64, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        '軌跡残し
                        '未処理
                        If ch_Teki1_1_55_V36_LW3_Val0_0_1_stf(loopA) = 0 Then
                            ' This is the same trail layout, centred on x + 5 before rotation.
                            objGr.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW3_Val0_0_1_x(loopA) - 5 - 16, ch_Teki1_1_55_V36_LW3_Val0_0_1_y(loopA) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            objGr.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW3_Val0_0_1_x(loopA) - 5 + 16, ch_Teki1_1_55_V36_LW3_Val0_0_1_y(loopA) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            objGr.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_LW3_Val0_0_1_x(loopA) - 5, ch_Teki1_1_55_V36_LW3_Val0_0_1_y(loopA) - 10 - 12), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            '2重処理防止
                            ch_Teki1_1_55_V36_LW3_Val0_0_1_stf(loopA) = 1
                        End If
                        ' These are the last Graphics and Matrix created in this routine.
                        objGr.Dispose()
                        objMtx.Dispose()
                    End If
                End If
            End If
        Next
	End Sub
End Class
