' Draws rotating shot sprites onto a caller-supplied bitmap, one method per shot pattern, each
' walking two parallel sets of per-slot arrays (active, bonbon, stf, x, y, dr). A slot is drawn
' only when active is 1, bonbon is 0 and m_Back_No passes that method's stage test. A drawn slot
' gets a 32 by 32 cell of PicS_V_h_0_0_6, turned to the slot's heading about its own centre. On
' its first drawn frame it also gets four extra sprites from PicMyshot1ygy, after which stf marks
' them as shown. The methods write nothing back except stf and the pixels of CanvasWork.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Draws the two 180-slot BW5 sets, and only while m_Back_No is 9. On any other stage both
    ''' loops still visit every slot but draw nothing and leave stf at 0, so the four extra sprites
    ''' wait for the first frame drawn on stage 9.
    ''' </summary>
    Public Sub DisplayJbk1_1_V36_BW5_1_1(ByVal CanvasWork As Bitmap)

        ' G and matrix are reassigned for each drawn slot and disposed at the end of that slot, so
        ' neither carries anything into the next iteration.
        Dim G As System.Drawing.Graphics
        Dim matrix As System.Drawing.Drawing2D.Matrix

        '弾　表示(Jbk1_1_BW5_Val0_0_0)
        Dim ctr As Integer
        For ctr = 0 To 179
            ' All three tests must pass: active exactly 1, bonbon exactly 0, and the stage check.
            ' Any other value, such as 2 in active or 1 in bonbon, skips the slot for this frame.
            If ch_Jbk1_1_BW5_Val0_0_0_active(ctr) = 1 Then
                If ch_Jbk1_1_BW5_Val0_0_0_bonbon(ctr) = 0 Then
                    If m_Back_No = 9 Then
                        matrix = New System.Drawing.Drawing2D.Matrix
                        ' The angle is 270 plus dr converted from radians to degrees, rounded by
                        ' CInt to whole degrees, with halves going to the even neighbour. For
                        ' example, dr = 0 gives 270, and dr = PI/2 gives 360, a full turn that
                        ' leaves the sprite unrotated. The pivot is (x + 5, y + 5), the centre of
                        ' the 32 by 32 target that starts at (x - 11, y - 11), so the sprite spins
                        ' in place. With x = 100 and y = 50 the target is (89, 39) to (121, 71)
                        ' and the pivot is (105, 55).
                        matrix.RotateAt(CInt((270 + ch_Jbk1_1_BW5_Val0_0_0_dr(ctr) * 180 / PI)), New Point(ch_Jbk1_1_BW5_Val0_0_0_x(ctr) - 11 + 16, ch_Jbk1_1_BW5_Val0_0_0_y(ctr) - 11 + 16))
                        ' A fresh Graphics per slot means the transform set next applies to this
                        ' slot alone. A shared Graphics would carry one slot's rotation into the
                        ' next unless it were reset.
                        G = Graphics.FromImage(CanvasWork)
                        G.Transform = matrix
                        ' The source rectangle takes the 32-pixel-wide cell that starts at x = 32
                        ' on the sheet. The other methods run the same code with x = 96, x = 128
                        ' or x = 160, so this offset alone decides which cell a burst shows.
                        G.DrawImage(PicS_V_h_0_0_6.Image, New Rectangle(New Point(ch_Jbk1_1_BW5_Val0_0_0_x(ctr) - 11, ch_Jbk1_1_BW5_Val0_0_0_y(ctr) - 11), New Size(32, 32)), New Rectangle(New Point(32, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        ' stf at 0 means this slot's four extra sprites have not been shown yet.
                        ' They are drawn in the same rotated frame as the shot, so they turn with
                        ' it.
                        If ch_Jbk1_1_BW5_Val0_0_0_stf(ctr) = 0 Then
                            ' Each extra sprite stretches the 16 by 16 top-left cell of
                            ' PicMyshot1ygy to 20 by 30. With x = 100 and y = 50 the targets start
                            ' at (79, 22), (111, 22), (87, 26) and (103, 26). Their centres are at
                            ' x = 89, 121, 97 and 113, so each pair sits symmetric about the
                            ' pivot's x of 105, and the sprites lie mostly above the pivot before
                            ' rotation.
                            G.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbk1_1_BW5_Val0_0_0_x(ctr) - 5 - 16, ch_Jbk1_1_BW5_Val0_0_0_y(ctr) - 10 - 18), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbk1_1_BW5_Val0_0_0_x(ctr) - 5 + 16, ch_Jbk1_1_BW5_Val0_0_0_y(ctr) - 10 - 18), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbk1_1_BW5_Val0_0_0_x(ctr) - 5 - 8, ch_Jbk1_1_BW5_Val0_0_0_y(ctr) - 10 - 14), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbk1_1_BW5_Val0_0_0_x(ctr) - 5 + 8, ch_Jbk1_1_BW5_Val0_0_0_y(ctr) - 10 - 14), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ' Set once the four draws are done, so every later frame of this slot
                            ' draws only the shot while stf stays 1.
                            ch_Jbk1_1_BW5_Val0_0_0_stf(ctr) = 1
                        End If
                        ' Both objects are disposed here because each drawn slot created its own
                        ' pair.
                        G.Dispose()
                        matrix.Dispose()
                    End If
                End If
            End If
        Next

        '弾　表示(Jbk1_1_BW5_Val0_0_1)
        For ctr = 0 To 179
            ' This set is drawn after the first one. Where shots of the two sets overlap, this
            ' set's sprites land on top, and within a set higher slots cover lower ones.
            If ch_Jbk1_1_BW5_Val0_0_1_active(ctr) = 1 Then
                If ch_Jbk1_1_BW5_Val0_0_1_bonbon(ctr) = 0 Then
                    If m_Back_No = 9 Then
                        ' Declared inside the If, so their scope is one drawn slot, unlike G and
                        ' matrix, which are visible in the whole method.
                        Dim G1 As System.Drawing.Graphics
                        Dim matrix2 As System.Drawing.Drawing2D.Matrix
                        matrix2 = New System.Drawing.Drawing2D.Matrix
                        ' Pivot and angle follow the first set's rule: pivot (x + 5, y + 5), angle
                        ' 270 plus dr in degrees.
                        matrix2.RotateAt(CInt((270 + ch_Jbk1_1_BW5_Val0_0_1_dr(ctr) * 180 / PI)), New Point(ch_Jbk1_1_BW5_Val0_0_1_x(ctr) - 11 + 16, ch_Jbk1_1_BW5_Val0_0_1_y(ctr) - 11 + 16))
                        G1 = Graphics.FromImage(CanvasWork)
                        G1.Transform = matrix2
                        ' The same cell at x = 32 as the first set, so the two BW5 sets look alike
                        ' and differ only in which arrays feed them.
                        G1.DrawImage(PicS_V_h_0_0_6.Image, New Rectangle(New Point(ch_Jbk1_1_BW5_Val0_0_1_x(ctr) - 11, ch_Jbk1_1_BW5_Val0_0_1_y(ctr) - 11), New Size(32, 32)), New Rectangle(New Point(32, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Jbk1_1_BW5_Val0_0_1_stf(ctr) = 0 Then
                            G1.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbk1_1_BW5_Val0_0_1_x(ctr) - 5 - 16, ch_Jbk1_1_BW5_Val0_0_1_y(ctr) - 10 - 18), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G1.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbk1_1_BW5_Val0_0_1_x(ctr) - 5 + 16, ch_Jbk1_1_BW5_Val0_0_1_y(ctr) - 10 - 18), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G1.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbk1_1_BW5_Val0_0_1_x(ctr) - 5 - 8, ch_Jbk1_1_BW5_Val0_0_1_y(ctr) - 10 - 14), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G1.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbk1_1_BW5_Val0_0_1_x(ctr) - 5 + 8, ch_Jbk1_1_BW5_Val0_0_1_y(ctr) - 10 - 14), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ' Each set has its own stf array, so the extra sprites are tracked per
                            ' set and per slot.
                            ch_Jbk1_1_BW5_Val0_0_1_stf(ctr) = 1
                        End If
                        G1.Dispose()
                        matrix2.Dispose()
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Draws the two 36-slot BW1 sets with the sheet cell at x = 128, but only while m_Back_No is
    ''' 2, 4, 6, 8 or 10. On 9, the BW5 stage, or any other value, nothing is drawn and stf stays 0.
    ''' </summary>
    Public Sub DisplayJbkf1_1_V36_BW1_1(ByVal CanvasWork As Bitmap)

        Dim G As System.Drawing.Graphics
        Dim matrix As System.Drawing.Drawing2D.Matrix
        Dim ctr As Integer


        '弾　表示(Jbkf1_1_BW_Val0_0_0)

        For ctr = 0 To 35
            If ch_Jbkf1_1_BW_Val0_0_0_active(ctr) = 1 Then
                If ch_Jbkf1_1_BW_Val0_0_0_bonbon(ctr) = 0 Then
                    ' Or evaluates all five comparisons. The result is true only for the even
                    ' stages 2 to 10, so 0, 12 and every odd value fail.
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                        matrix = New System.Drawing.Drawing2D.Matrix
                        ' As in BW5, the 270-degree base means a slot with dr = PI/2 turns a full
                        ' 360 and is drawn unrotated.
                        matrix.RotateAt(CInt((270 + ch_Jbkf1_1_BW_Val0_0_0_dr(ctr) * 180 / PI)), New Point(ch_Jbkf1_1_BW_Val0_0_0_x(ctr) - 11 + 16, ch_Jbkf1_1_BW_Val0_0_0_y(ctr) - 11 + 16))
                        G = Graphics.FromImage(CanvasWork)
                        G.Transform = matrix
                        ' The cell at x = 128 is what sets BW1 apart from the other methods; slot
                        ' count and stage rule aside, the steps are identical.
                        G.DrawImage(PicS_V_h_0_0_6.Image, New Rectangle(New Point(ch_Jbkf1_1_BW_Val0_0_0_x(ctr) - 11, ch_Jbkf1_1_BW_Val0_0_0_y(ctr) - 11), New Size(32, 32)), New Rectangle(New Point(128, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        ' The extra sprites appear only on the first frame this slot is drawn on
                        ' an even stage.
                        If ch_Jbkf1_1_BW_Val0_0_0_stf(ctr) = 0 Then
                            G.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW_Val0_0_0_x(ctr) - 5 - 16, ch_Jbkf1_1_BW_Val0_0_0_y(ctr) - 10 - 18), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW_Val0_0_0_x(ctr) - 5 + 16, ch_Jbkf1_1_BW_Val0_0_0_y(ctr) - 10 - 18), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW_Val0_0_0_x(ctr) - 5 - 8, ch_Jbkf1_1_BW_Val0_0_0_y(ctr) - 10 - 14), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW_Val0_0_0_x(ctr) - 5 + 8, ch_Jbkf1_1_BW_Val0_0_0_y(ctr) - 10 - 14), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ' Marks the slot so later frames skip the four extra sprites.
                            ch_Jbkf1_1_BW_Val0_0_0_stf(ctr) = 1
                        End If
                        G.Dispose()
                        matrix.Dispose()
                    End If
                End If
            End If
        Next

        '弾　表示(Jbkf1_1_BW_Val0_0_1)

        For ctr = 0 To 35
            ' The second BW1 set is drawn after the first with the same stage rule, so its shots
            ' cover the first set's where they overlap.
            If ch_Jbkf1_1_BW_Val0_0_1_active(ctr) = 1 Then
                If ch_Jbkf1_1_BW_Val0_0_1_bonbon(ctr) = 0 Then
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                        Dim G1 As System.Drawing.Graphics
                        Dim matrix2 As System.Drawing.Drawing2D.Matrix
                        matrix2 = New System.Drawing.Drawing2D.Matrix
                        ' Rounding by CInt means headings that differ by less than half a degree
                        ' produce the same rotation.
                        matrix2.RotateAt(CInt((270 + ch_Jbkf1_1_BW_Val0_0_1_dr(ctr) * 180 / PI)), New Point(ch_Jbkf1_1_BW_Val0_0_1_x(ctr) - 11 + 16, ch_Jbkf1_1_BW_Val0_0_1_y(ctr) - 11 + 16))
                        G1 = Graphics.FromImage(CanvasWork)
                        G1.Transform = matrix2
                        ' Uses the same x = 128 cell as the first BW1 set.
                        G1.DrawImage(PicS_V_h_0_0_6.Image, New Rectangle(New Point(ch_Jbkf1_1_BW_Val0_0_1_x(ctr) - 11, ch_Jbkf1_1_BW_Val0_0_1_y(ctr) - 11), New Size(32, 32)), New Rectangle(New Point(128, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Jbkf1_1_BW_Val0_0_1_stf(ctr) = 0 Then
                            G1.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW_Val0_0_1_x(ctr) - 5 - 16, ch_Jbkf1_1_BW_Val0_0_1_y(ctr) - 10 - 18), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G1.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW_Val0_0_1_x(ctr) - 5 + 16, ch_Jbkf1_1_BW_Val0_0_1_y(ctr) - 10 - 18), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G1.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW_Val0_0_1_x(ctr) - 5 - 8, ch_Jbkf1_1_BW_Val0_0_1_y(ctr) - 10 - 14), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G1.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW_Val0_0_1_x(ctr) - 5 + 8, ch_Jbkf1_1_BW_Val0_0_1_y(ctr) - 10 - 14), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ' This is the only write to this set's arrays; position, heading and
                            ' the active and bonbon flags are only read.
                            ch_Jbkf1_1_BW_Val0_0_1_stf(ctr) = 1
                        End If
                        G1.Dispose()
                        matrix2.Dispose()
                    End If
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' The steps match the BW1 method, including its stage rule, but with 72-slot sets. The cell
    ''' offset is 160.
    ''' </summary>
    Public Sub DisplayJbkf1_1_V36_BW2_1_1(ByVal CanvasWork As Bitmap)

        ' Same per-slot Graphics and Matrix lifecycle as BW1, here over 72 slots per set.
        Dim G As System.Drawing.Graphics
        Dim matrix As System.Drawing.Drawing2D.Matrix
        Dim ctr As Integer

        '弾　表示(Jbkf1_1_BW2_Val0_0_0)

        For ctr = 0 To 71
            If ch_Jbkf1_1_BW2_Val0_0_0_active(ctr) = 1 Then
                If ch_Jbkf1_1_BW2_Val0_0_0_bonbon(ctr) = 0 Then
                    ' Stage rule identical to BW1, so BW1, BW2 and BW3 shots can all appear on the
                    ' same even stages.
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                        matrix = New System.Drawing.Drawing2D.Matrix
                        ' The pivot (x + 5, y + 5) keeps the 32-pixel sprite centred on its own
                        ' rotation point whatever the heading.
                        matrix.RotateAt(CInt((270 + ch_Jbkf1_1_BW2_Val0_0_0_dr(ctr) * 180 / PI)), New Point(ch_Jbkf1_1_BW2_Val0_0_0_x(ctr) - 11 + 16, ch_Jbkf1_1_BW2_Val0_0_0_y(ctr) - 11 + 16))
                        G = Graphics.FromImage(CanvasWork)
                        G.Transform = matrix
                        ' The cell's left edge is x = 160.
                        G.DrawImage(PicS_V_h_0_0_6.Image, New Rectangle(New Point(ch_Jbkf1_1_BW2_Val0_0_0_x(ctr) - 11, ch_Jbkf1_1_BW2_Val0_0_0_y(ctr) - 11), New Size(32, 32)), New Rectangle(New Point(160, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        ' As in the other methods, the four extra sprites are drawn only while stf
                        ' is 0.
                        If ch_Jbkf1_1_BW2_Val0_0_0_stf(ctr) = 0 Then
                            G.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW2_Val0_0_0_x(ctr) - 5 - 16, ch_Jbkf1_1_BW2_Val0_0_0_y(ctr) - 10 - 18), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW2_Val0_0_0_x(ctr) - 5 + 16, ch_Jbkf1_1_BW2_Val0_0_0_y(ctr) - 10 - 18), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW2_Val0_0_0_x(ctr) - 5 - 8, ch_Jbkf1_1_BW2_Val0_0_0_y(ctr) - 10 - 14), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW2_Val0_0_0_x(ctr) - 5 + 8, ch_Jbkf1_1_BW2_Val0_0_0_y(ctr) - 10 - 14), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Jbkf1_1_BW2_Val0_0_0_stf(ctr) = 1
                        End If
                        ' Disposed per slot, matching the creation inside this If.
                        G.Dispose()
                        matrix.Dispose()
                    End If
                End If
            End If
        Next

        '弾　表示(Jbkf1_1_BW2_Val0_0_1)

        For ctr = 0 To 71
            ' The second BW2 set has its own 72 slots and its own stf flags.
            If ch_Jbkf1_1_BW2_Val0_0_1_active(ctr) = 1 Then
                If ch_Jbkf1_1_BW2_Val0_0_1_bonbon(ctr) = 0 Then
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                        Dim G1 As System.Drawing.Graphics
                        Dim matrix2 As System.Drawing.Drawing2D.Matrix
                        matrix2 = New System.Drawing.Drawing2D.Matrix
                        ' A heading of dr = PI adds 180 degrees, giving 450, which draws the same
                        ' as 90.
                        matrix2.RotateAt(CInt((270 + ch_Jbkf1_1_BW2_Val0_0_1_dr(ctr) * 180 / PI)), New Point(ch_Jbkf1_1_BW2_Val0_0_1_x(ctr) - 11 + 16, ch_Jbkf1_1_BW2_Val0_0_1_y(ctr) - 11 + 16))
                        G1 = Graphics.FromImage(CanvasWork)
                        G1.Transform = matrix2
                        ' Same x = 160 cell as the first BW2 set.
                        G1.DrawImage(PicS_V_h_0_0_6.Image, New Rectangle(New Point(ch_Jbkf1_1_BW2_Val0_0_1_x(ctr) - 11, ch_Jbkf1_1_BW2_Val0_0_1_y(ctr) - 11), New Size(32, 32)), New Rectangle(New Point(160, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Jbkf1_1_BW2_Val0_0_1_stf(ctr) = 0 Then
                            G1.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW2_Val0_0_1_x(ctr) - 5 - 16, ch_Jbkf1_1_BW2_Val0_0_1_y(ctr) - 10 - 18), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G1.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW2_Val0_0_1_x(ctr) - 5 + 16, ch_Jbkf1_1_BW2_Val0_0_1_y(ctr) - 10 - 18), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G1.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW2_Val0_0_1_x(ctr) - 5 - 8, ch_Jbkf1_1_BW2_Val0_0_1_y(ctr) - 10 - 14), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G1.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW2_Val0_0_1_x(ctr) - 5 + 8, ch_Jbkf1_1_BW2_Val0_0_1_y(ctr) - 10 - 14), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Jbkf1_1_BW2_Val0_0_1_stf(ctr) = 1
                        End If
                        ' Released before the next slot creates its own pair.
                        G1.Dispose()
                        matrix2.Dispose()
                    End If
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Draws the two 108-slot BW3 sets on the even stages 2 to 10, using the sheet cell at x = 96.
    ''' That cell lies between the BW5 cell at 32 and the BW1 cell at 128.
    ''' </summary>
    Public Sub DisplayJbkf1_1_V36_BW3_1_1(ByVal CanvasWork As Bitmap)

        Dim G As System.Drawing.Graphics
        Dim matrix As System.Drawing.Drawing2D.Matrix
        Dim ctr As Integer

        '弾　表示(Jbkf1_1_BW3_Val0_0_0)

        For ctr = 0 To 107
            If ch_Jbkf1_1_BW3_Val0_0_0_active(ctr) = 1 Then
                If ch_Jbkf1_1_BW3_Val0_0_0_bonbon(ctr) = 0 Then
                    ' A slot that is active on a non-matching stage is skipped without touching
                    ' stf, so its extra sprites still show on its first even-stage frame.
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                        matrix = New System.Drawing.Drawing2D.Matrix
                        matrix.RotateAt(CInt((270 + ch_Jbkf1_1_BW3_Val0_0_0_dr(ctr) * 180 / PI)), New Point(ch_Jbkf1_1_BW3_Val0_0_0_x(ctr) - 11 + 16, ch_Jbkf1_1_BW3_Val0_0_0_y(ctr) - 11 + 16))
                        G = Graphics.FromImage(CanvasWork)
                        G.Transform = matrix
                        ' The x = 96 source cell is the only drawing difference from BW1 and BW2.
                        G.DrawImage(PicS_V_h_0_0_6.Image, New Rectangle(New Point(ch_Jbkf1_1_BW3_Val0_0_0_x(ctr) - 11, ch_Jbkf1_1_BW3_Val0_0_0_y(ctr) - 11), New Size(32, 32)), New Rectangle(New Point(96, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        ' Gate for the one-time extra sprites, checked after the shot itself is
                        ' drawn so they sit on top of it.
                        If ch_Jbkf1_1_BW3_Val0_0_0_stf(ctr) = 0 Then
                            G.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW3_Val0_0_0_x(ctr) - 5 - 16, ch_Jbkf1_1_BW3_Val0_0_0_y(ctr) - 10 - 18), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW3_Val0_0_0_x(ctr) - 5 + 16, ch_Jbkf1_1_BW3_Val0_0_0_y(ctr) - 10 - 18), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW3_Val0_0_0_x(ctr) - 5 - 8, ch_Jbkf1_1_BW3_Val0_0_0_y(ctr) - 10 - 14), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW3_Val0_0_0_x(ctr) - 5 + 8, ch_Jbkf1_1_BW3_Val0_0_0_y(ctr) - 10 - 14), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ' Set to 1 so this slot never redraws the extra sprites while the flag
                            ' stays set.
                            ch_Jbkf1_1_BW3_Val0_0_0_stf(ctr) = 1
                        End If
                        G.Dispose()
                        matrix.Dispose()
                    End If
                End If
            End If
        Next

        '弾　表示(Jbkf1_1_BW3_Val0_0_1)

        For ctr = 0 To 107
            ' The second BW3 set follows the first, and where they overlap its shots cover the
            ' first set's.
            If ch_Jbkf1_1_BW3_Val0_0_1_active(ctr) = 1 Then
                If ch_Jbkf1_1_BW3_Val0_0_1_bonbon(ctr) = 0 Then
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                        Dim G1 As System.Drawing.Graphics
                        Dim matrix2 As System.Drawing.Drawing2D.Matrix
                        matrix2 = New System.Drawing.Drawing2D.Matrix
                        ' Angle and pivot are derived exactly as in the first set.
                        matrix2.RotateAt(CInt((270 + ch_Jbkf1_1_BW3_Val0_0_1_dr(ctr) * 180 / PI)), New Point(ch_Jbkf1_1_BW3_Val0_0_1_x(ctr) - 11 + 16, ch_Jbkf1_1_BW3_Val0_0_1_y(ctr) - 11 + 16))
                        G1 = Graphics.FromImage(CanvasWork)
                        G1.Transform = matrix2
                        ' Same x = 96 cell, so both BW3 sets share one look.
                        G1.DrawImage(PicS_V_h_0_0_6.Image, New Rectangle(New Point(ch_Jbkf1_1_BW3_Val0_0_1_x(ctr) - 11, ch_Jbkf1_1_BW3_Val0_0_1_y(ctr) - 11), New Size(32, 32)), New Rectangle(New Point(96, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Jbkf1_1_BW3_Val0_0_1_stf(ctr) = 0 Then
                            G1.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW3_Val0_0_1_x(ctr) - 5 - 16, ch_Jbkf1_1_BW3_Val0_0_1_y(ctr) - 10 - 18), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G1.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW3_Val0_0_1_x(ctr) - 5 + 16, ch_Jbkf1_1_BW3_Val0_0_1_y(ctr) - 10 - 18), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G1.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW3_Val0_0_1_x(ctr) - 5 - 8, ch_Jbkf1_1_BW3_Val0_0_1_y(ctr) - 10 - 14), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            G1.DrawImage(PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jbkf1_1_BW3_Val0_0_1_x(ctr) - 5 + 8, ch_Jbkf1_1_BW3_Val0_0_1_y(ctr) - 10 - 14), New Size(20, 20 + 10)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ' Flags this slot in the second set only; the first set's stf is
                            ' independent.
                            ch_Jbkf1_1_BW3_Val0_0_1_stf(ctr) = 1
                        End If
                        ' Disposal closes out the per-slot Graphics and Matrix, leaving only the
                        ' drawn pixels in CanvasWork.
                        G1.Dispose()
                        matrix2.Dispose()
                    End If
                End If
            End If
        Next

    End Sub
End Class
