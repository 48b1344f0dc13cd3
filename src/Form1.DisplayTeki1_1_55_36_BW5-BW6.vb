' Draws rotated 32x32 sprites for four fixed-size slot pools onto the bitmap the caller passes in,
' picking the sprite cell from the sheet in PicS_V_h_0_0_4 by the value of m_Back_No. Each pool is
' a set of parallel arrays indexed by slot (active, bonbon, x, y, dr, stf), so every array in a
' set needs at least as many elements as its loop visits: 180 for the BW5 sets and 216 for the BW6
' sets. For each slot it draws, the code makes a fresh Graphics with a rotation Matrix about the
' sprite's centre and paints the sprite. It then paints four scaled copies of a 16x16 cell from
' PicMyshot1ygy, but only once per slot, as guarded by that slot's stf flag. The only arrays these
' methods write are the stf flags, so other code must reset stf before those four images can be
' painted again. Slots are painted in index order, with the first set before the second, so later
' slots overlap earlier ones.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Paints the two BW5 pools. Only m_Back_No values 7, 8 and 9 produce output, and each picks a
    ''' different 32-pixel-wide column of the sprite sheet. With any other value both loops still
    ''' visit all 180 slots but draw nothing and leave stf untouched.
    ''' </summary>
    Public Sub DisplayTeki1_1_55_36_BW5_1_1(ByVal CanvasWork As Bitmap)
        Dim i As Integer
        ' Do ... Loop Until tests after the body, so starting at 0 and stopping once i passes 179
        ' visits indices 0 through 179 exactly once.
        i = 0
        Do
            ' A slot is drawn only when its active flag is exactly 1 and its bonbon flag is
            ' exactly 0. Any other values skip the slot entirely, including the stf update.
            If ch_Teki1_1_55_V36_BW5_Val0_0_0_active(i) = 1 Then
                If ch_Teki1_1_55_V36_BW5_Val0_0_0_bonbon(i) = 0 Then
                    ' The three m_Back_No checks are separate Ifs, but they compare one value
                    ' against distinct constants, so at most one branch runs. Each slot is
                    ' therefore painted at most once per call.
                    If m_Back_No = 7 Then
                        Dim m As Drawing.Drawing2D.Matrix = New Drawing.Drawing2D.Matrix
                        ' The pivot (x - 11 + 16, y - 11 + 16) = (x + 5, y + 5) is the centre of
                        ' the 32x32 destination square placed at (x - 11, y - 11), so the sprite
                        ' turns in place. dr is converted from radians to degrees and offset by
                        ' 270, and CInt rounds the result to whole degrees. Example: x = 100, y =
                        ' 50 and dr = pi/2 give 270 + 90 = 360 degrees about (105, 55), while dr =
                        ' 0 gives 270.
                        m.RotateAt(CInt(270 + ch_Teki1_1_55_V36_BW5_Val0_0_0_dr(i) * 180 / Math.PI), New Point(ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) - 11 + 16, ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) - 11 + 16))
                        ' A new Graphics per slot starts with an identity transform, so one slot's
                        ' rotation never carries over to the next. Everything drawn through g,
                        ' including the four extra images, is rotated. Graphics.FromImage fails on
                        ' bitmaps with an indexed pixel format, so CanvasWork must not be indexed.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        ' The source is the 32x32 cell starting at x = 64.
                        g.DrawImage(Me.PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) - 11, ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) - 11), New Size(32, 32)), New Rectangle(New Point(64, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        ' stf = 0 marks a slot whose four extra images have not yet been painted.
                        ' After they are drawn it becomes 1, so they appear only on the first call
                        ' that paints this slot in a matching branch.
                        If ch_Teki1_1_55_V36_BW5_Val0_0_0_stf(i) = 0 Then
                            ' Each extra image stretches the 16x16 cell at the sheet's origin to
                            ' 20x30 pixels. With x = 100 and y = 50 the top-left corners are (79,
                            ' 22), (111, 22), (87, 26) and (103, 26). That is an outer pair 32
                            ' pixels apart and an inner pair 16 pixels apart set 4 pixels lower,
                            ' both pairs centred on x = 105, the pivot's x.
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) - 5 - 16, ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) - 5 + 16, ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) - 5 - 8, ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) - 5 + 8, ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ' stf is set inside the branch. A slot whose m_Back_No did not match
                            ' keeps stf = 0 and still gets its extra images when a matching value
                            ' comes later.
                            ch_Teki1_1_55_V36_BW5_Val0_0_0_stf(i) = 1
                        End If
                        ' Both the Graphics and the Matrix hold GDI+ resources, and each loop can
                        ' create up to one of each per slot on every call. They are released as
                        ' soon as the slot is finished rather than left for the garbage collector.
                        g.Dispose()
                        m.Dispose()
                    End If
                    ' Identical steps to the 7 branch except for the source cell taken from the
                    ' sheet.
                    If m_Back_No = 8 Then
                        Dim m As Drawing.Drawing2D.Matrix = New Drawing.Drawing2D.Matrix
                        m.RotateAt(CInt(270 + ch_Teki1_1_55_V36_BW5_Val0_0_0_dr(i) * 180 / Math.PI), New Point(ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) - 11 + 16, ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) - 11 + 16))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        ' Stage 8 takes its cell at x = 160.
                        g.DrawImage(Me.PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) - 11, ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) - 11), New Size(32, 32)), New Rectangle(New Point(160, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_55_V36_BW5_Val0_0_0_stf(i) = 0 Then
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) - 5 - 16, ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) - 5 + 16, ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) - 5 - 8, ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) - 5 + 8, ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_55_V36_BW5_Val0_0_0_stf(i) = 1
                        End If
                        g.Dispose()
                        m.Dispose()
                    End If
                    If m_Back_No = 9 Then
                        Dim m As Drawing.Drawing2D.Matrix = New Drawing.Drawing2D.Matrix
                        m.RotateAt(CInt(270 + ch_Teki1_1_55_V36_BW5_Val0_0_0_dr(i) * 180 / Math.PI), New Point(ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) - 11 + 16, ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) - 11 + 16))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        ' For m_Back_No = 9 the cell starts at x = 96. Together with the 128 used
                        ' by the BW6 method, the sheet cells at 64, 96, 128 and 160 each map to
                        ' exactly one m_Back_No value (7, 9, 10 and 8).
                        g.DrawImage(Me.PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) - 11, ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) - 11), New Size(32, 32)), New Rectangle(New Point(96, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_55_V36_BW5_Val0_0_0_stf(i) = 0 Then
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) - 5 - 16, ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) - 5 + 16, ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) - 5 - 8, ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) - 5 + 8, ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_55_V36_BW5_Val0_0_0_stf(i) = 1
                        End If
                        g.Dispose()
                        m.Dispose()
                    End If
                End If
            End If
            ' The increment sits after all the Ifs, so skipped slots still advance the index.
            i = i + 1
        Loop Until i > 179
        ' The second BW5 set is drawn after the whole first set, so where sprites overlap the
        ' second set's sprites end up on top.
        Dim r As Integer
        r = 0
        Do
            ' Same tests and drawing as the first loop but on the _0_0_1 arrays with index r. The
            ' two sets share no arrays, so each slot keeps its own stf flag.
            If ch_Teki1_1_55_V36_BW5_Val0_0_1_active(r) = 1 Then
                If ch_Teki1_1_55_V36_BW5_Val0_0_1_bonbon(r) = 0 Then
                    If m_Back_No = 7 Then
                        Dim m As Drawing.Drawing2D.Matrix = New Drawing.Drawing2D.Matrix
                        m.RotateAt(CInt(270 + ch_Teki1_1_55_V36_BW5_Val0_0_1_dr(r) * 180 / Math.PI), New Point(ch_Teki1_1_55_V36_BW5_Val0_0_1_x(r) - 11 + 16, ch_Teki1_1_55_V36_BW5_Val0_0_1_y(r) - 11 + 16))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        ' Both sets use the same cell for a given m_Back_No (64 here), so sprites
                        ' from the two sets differ only in position and angle.
                        g.DrawImage(Me.PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_1_x(r) - 11, ch_Teki1_1_55_V36_BW5_Val0_0_1_y(r) - 11), New Size(32, 32)), New Rectangle(New Point(64, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_55_V36_BW5_Val0_0_1_stf(r) = 0 Then
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_1_x(r) - 5 - 16, ch_Teki1_1_55_V36_BW5_Val0_0_1_y(r) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_1_x(r) - 5 + 16, ch_Teki1_1_55_V36_BW5_Val0_0_1_y(r) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_1_x(r) - 5 - 8, ch_Teki1_1_55_V36_BW5_Val0_0_1_y(r) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_1_x(r) - 5 + 8, ch_Teki1_1_55_V36_BW5_Val0_0_1_y(r) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_55_V36_BW5_Val0_0_1_stf(r) = 1
                        End If
                        g.Dispose()
                        m.Dispose()
                    End If
                    If m_Back_No = 8 Then
                        Dim m As Drawing.Drawing2D.Matrix = New Drawing.Drawing2D.Matrix
                        m.RotateAt(CInt(270 + ch_Teki1_1_55_V36_BW5_Val0_0_1_dr(r) * 180 / Math.PI), New Point(ch_Teki1_1_55_V36_BW5_Val0_0_1_x(r) - 11 + 16, ch_Teki1_1_55_V36_BW5_Val0_0_1_y(r) - 11 + 16))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        g.DrawImage(Me.PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_1_x(r) - 11, ch_Teki1_1_55_V36_BW5_Val0_0_1_y(r) - 11), New Size(32, 32)), New Rectangle(New Point(160, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_55_V36_BW5_Val0_0_1_stf(r) = 0 Then
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_1_x(r) - 5 - 16, ch_Teki1_1_55_V36_BW5_Val0_0_1_y(r) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_1_x(r) - 5 + 16, ch_Teki1_1_55_V36_BW5_Val0_0_1_y(r) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_1_x(r) - 5 - 8, ch_Teki1_1_55_V36_BW5_Val0_0_1_y(r) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_1_x(r) - 5 + 8, ch_Teki1_1_55_V36_BW5_Val0_0_1_y(r) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_55_V36_BW5_Val0_0_1_stf(r) = 1
                        End If
                        g.Dispose()
                        m.Dispose()
                    End If
                    If m_Back_No = 9 Then
                        Dim m As Drawing.Drawing2D.Matrix = New Drawing.Drawing2D.Matrix
                        m.RotateAt(CInt(270 + ch_Teki1_1_55_V36_BW5_Val0_0_1_dr(r) * 180 / Math.PI), New Point(ch_Teki1_1_55_V36_BW5_Val0_0_1_x(r) - 11 + 16, ch_Teki1_1_55_V36_BW5_Val0_0_1_y(r) - 11 + 16))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        g.DrawImage(Me.PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_1_x(r) - 11, ch_Teki1_1_55_V36_BW5_Val0_0_1_y(r) - 11), New Size(32, 32)), New Rectangle(New Point(96, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_55_V36_BW5_Val0_0_1_stf(r) = 0 Then
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_1_x(r) - 5 - 16, ch_Teki1_1_55_V36_BW5_Val0_0_1_y(r) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_1_x(r) - 5 + 16, ch_Teki1_1_55_V36_BW5_Val0_0_1_y(r) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_1_x(r) - 5 - 8, ch_Teki1_1_55_V36_BW5_Val0_0_1_y(r) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW5_Val0_0_1_x(r) - 5 + 8, ch_Teki1_1_55_V36_BW5_Val0_0_1_y(r) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_55_V36_BW5_Val0_0_1_stf(r) = 1
                        End If
                        g.Dispose()
                        m.Dispose()
                    End If
                End If
            End If
            ' r runs 0 through 179, so the _0_0_1 arrays need the same 180 elements as the _0_0_0
            ' arrays.
            r = r + 1
        Loop Until r > 179
    End Sub

    ''' <summary>
    ''' Paints the two BW6 pools the same way as the BW5 method, but only when m_Back_No is 10. Each
    ''' loop covers 216 slots (0 through 215), so the BW6 arrays must hold at least 216 elements.
    ''' </summary>
    Public Sub DisplayTeki1_1_55_36_BW6_1_1(ByVal CanvasWork As Bitmap)
        Dim i As Integer
        i = 0
        Do
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_active(i) = 1 Then
                If ch_Teki1_1_55_V36_BW6_Val0_0_0_bonbon(i) = 0 Then
                    ' Only one m_Back_No value is handled here. For any other value both loops
                    ' still visit every slot but draw nothing and leave stf unchanged.
                    If m_Back_No = 10 Then
                        Dim m As Drawing.Drawing2D.Matrix = New Drawing.Drawing2D.Matrix
                        m.RotateAt(CInt(270 + ch_Teki1_1_55_V36_BW6_Val0_0_0_dr(i) * 180 / Math.PI), New Point(ch_Teki1_1_55_V36_BW6_Val0_0_0_x(i) - 11 + 16, ch_Teki1_1_55_V36_BW6_Val0_0_0_y(i) - 11 + 16))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        ' The BW6 sprite comes from the cell starting at x = 128, the one sheet
                        ' column no BW5 branch uses.
                        g.DrawImage(Me.PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW6_Val0_0_0_x(i) - 11, ch_Teki1_1_55_V36_BW6_Val0_0_0_y(i) - 11), New Size(32, 32)), New Rectangle(New Point(128, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_55_V36_BW6_Val0_0_0_stf(i) = 0 Then
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW6_Val0_0_0_x(i) - 5 - 16, ch_Teki1_1_55_V36_BW6_Val0_0_0_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW6_Val0_0_0_x(i) - 5 + 16, ch_Teki1_1_55_V36_BW6_Val0_0_0_y(i) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW6_Val0_0_0_x(i) - 5 - 8, ch_Teki1_1_55_V36_BW6_Val0_0_0_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW6_Val0_0_0_x(i) - 5 + 8, ch_Teki1_1_55_V36_BW6_Val0_0_0_y(i) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_55_V36_BW6_Val0_0_0_stf(i) = 1
                        End If
                        g.Dispose()
                        m.Dispose()
                    End If
                End If
            End If
            ' Loop Until i > 215 yields indices 0 through 215, 216 iterations.
            i = i + 1
        Loop Until i > 215
        ' The second BW6 set is painted after the first, so its sprites sit on top wherever the
        ' two overlap.
        Dim r As Integer
        r = 0
        Do
            If ch_Teki1_1_55_V36_BW6_Val0_0_1_active(r) = 1 Then
                If ch_Teki1_1_55_V36_BW6_Val0_0_1_bonbon(r) = 0 Then
                    If m_Back_No = 10 Then
                        Dim m As Drawing.Drawing2D.Matrix = New Drawing.Drawing2D.Matrix
                        m.RotateAt(CInt(270 + ch_Teki1_1_55_V36_BW6_Val0_0_1_dr(r) * 180 / Math.PI), New Point(ch_Teki1_1_55_V36_BW6_Val0_0_1_x(r) - 11 + 16, ch_Teki1_1_55_V36_BW6_Val0_0_1_y(r) - 11 + 16))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        ' Both BW6 sets use the cell at x = 128, so the sets look alike and differ
                        ' only in their array data.
                        g.DrawImage(Me.PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW6_Val0_0_1_x(r) - 11, ch_Teki1_1_55_V36_BW6_Val0_0_1_y(r) - 11), New Size(32, 32)), New Rectangle(New Point(128, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_55_V36_BW6_Val0_0_1_stf(r) = 0 Then
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW6_Val0_0_1_x(r) - 5 - 16, ch_Teki1_1_55_V36_BW6_Val0_0_1_y(r) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW6_Val0_0_1_x(r) - 5 + 16, ch_Teki1_1_55_V36_BW6_Val0_0_1_y(r) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW6_Val0_0_1_x(r) - 5 - 8, ch_Teki1_1_55_V36_BW6_Val0_0_1_y(r) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            g.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_55_V36_BW6_Val0_0_1_x(r) - 5 + 8, ch_Teki1_1_55_V36_BW6_Val0_0_1_y(r) - 10 - 14), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_55_V36_BW6_Val0_0_1_stf(r) = 1
                        End If
                        ' Released per slot for the same reason as in the BW5 loops: this loop can
                        ' allocate up to 216 of each per call.
                        g.Dispose()
                        m.Dispose()
                    End If
                End If
            End If
            r = r + 1
        Loop Until r > 215
    End Sub

End Class
