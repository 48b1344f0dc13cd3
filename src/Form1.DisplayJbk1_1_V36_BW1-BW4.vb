' Draws rotated 32x32 sprites from four sets of slots onto a bitmap the caller supplies, each set
' gated by the form-level m_Back_No. Each method scans two parallel groups of form-level arrays
' (suffix _0_0_0 and _0_0_1) holding, per slot, active and bonbon flags, an x/y position, an angle
' dr in radians and an stf flag. For each slot it draws, a fresh Matrix and Graphics rotate the
' canvas about the sprite's centre, copy one frame from a strip image, and add four smoke puffs on
' the first draw. The methods do not call each other, so the caller's order decides which set
' overlaps which.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' First set: 36 slots per group, drawn when m_Back_No is 1, 3, 5, 7, 9 or 10, using the frame
    ''' at source x 128 of the strip.
    ''' </summary>
    Sub DisplayJbk1_1_V36_BW1_1(ByVal CanvasWork As Bitmap)
        ' g and matrix are rebuilt and disposed for every slot drawn, so nothing carries over from
        ' one slot's rotation to the next.
        Dim g As Graphics
        Dim matrix As System.Drawing.Drawing2D.Matrix

        Dim i1 As Integer
        ' The bound 35 means each _0_0_0 array must hold at least 36 elements, or indexing throws.
        For i1 = 0 To 35
            ' A slot is drawn only when active is exactly 1 and bonbon exactly 0; any other value
            ' skips it without touching stf.
            If ch_Jbk1_1_BW_Val0_0_0_active(i1) = 1 Then
                If ch_Jbk1_1_BW_Val0_0_0_bonbon(i1) = 0 Then
                    ' The background test sits inside the loop but has the same result for every
                    ' slot, so with any other m_Back_No the whole set draws nothing.
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 _
                        Or m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then

                        matrix = New System.Drawing.Drawing2D.Matrix
                        ' The angle is 270 plus dr in degrees, rounded to a whole degree by CInt;
                        ' dr = 0 gives 270, and dr = π/2 gives 360. The pivot x-11+16 = x+5 is the
                        ' centre of the 32x32 target that starts at x-11, so x = 100, y = 50 draws
                        ' at (89,39) and turns about (105,55).
                        matrix.RotateAt(CInt(270 + ch_Jbk1_1_BW_Val0_0_0_dr(i1) * 180 / Math.PI), New Point(ch_Jbk1_1_BW_Val0_0_0_x(i1) - 11 + 16, ch_Jbk1_1_BW_Val0_0_0_y(i1) - 11 + 16))

                        g = Graphics.FromImage(CanvasWork)
                        ' The transform must be set before any DrawImage call, because only calls
                        ' made after it are rotated.
                        g.Transform = matrix

                        ' Source and target are both 32x32, so the frame is copied at 1:1 scale
                        ' and is only rotated.
                        g.DrawImage(PicS_V_h_0_0_6.Image, _
                                  New Rectangle(New Point(ch_Jbk1_1_BW_Val0_0_0_x(i1) - 11, ch_Jbk1_1_BW_Val0_0_0_y(i1) - 11), New Size(32, 32)), _
                                  New Rectangle(New Point(128, 0), New Size(32, 32)), GraphicsUnit.Pixel)

                        ' stf = 0 marks a slot whose smoke has not been drawn yet. The puffs use
                        ' the same rotated Graphics, so they turn with the sprite about the same
                        ' pivot.
                        If ch_Jbk1_1_BW_Val0_0_0_stf(i1) = 0 Then
                            '煙を追加。
                            g.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW_Val0_0_0_x(i1) - 5 - 16, ch_Jbk1_1_BW_Val0_0_0_y(i1) - 10 - 18), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW_Val0_0_0_x(i1) - 5 + 16, ch_Jbk1_1_BW_Val0_0_0_y(i1) - 10 - 18), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW_Val0_0_0_x(i1) - 5 - 8, ch_Jbk1_1_BW_Val0_0_0_y(i1) - 10 - 14), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW_Val0_0_0_x(i1) - 5 + 8, ch_Jbk1_1_BW_Val0_0_0_y(i1) - 10 - 14), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ' Setting stf right after the four puffs limits smoke to the first
                            ' frame a slot is drawn. It returns only if other code sets stf back
                            ' to 0.
                            ch_Jbk1_1_BW_Val0_0_0_stf(i1) = 1
                        End If
                        ' Both objects are disposed inside the If, so only ones created for this
                        ' slot are released. This keeps GDI+ objects from building up over many
                        ' slots per call.
                        g.Dispose()
                        matrix.Dispose()

                    End If
                End If
            End If
        Next

        Dim i2 As Integer
        ' The second group repeats the first one's steps on its own _0_0_1 arrays, which also need
        ' at least 36 elements.
        For i2 = 0 To 35
            If ch_Jbk1_1_BW_Val0_0_1_active(i2) = 1 Then
                If ch_Jbk1_1_BW_Val0_0_1_bonbon(i2) = 0 Then
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 _
                        Or m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then

                        ' g2 and matrix2 are scoped to this block, so each drawn slot gets its own
                        ' pair, which is disposed before the next iteration.
                        Dim g2 As Graphics
                        Dim matrix2 As System.Drawing.Drawing2D.Matrix
                        matrix2 = New System.Drawing.Drawing2D.Matrix
                        ' Same angle and pivot rule as the first group: the pivot is x+5, y+5 and
                        ' the angle is 270 plus dr in whole degrees.
                        matrix2.RotateAt(CInt(270 + ch_Jbk1_1_BW_Val0_0_1_dr(i2) * 180 / Math.PI), New Point(ch_Jbk1_1_BW_Val0_0_1_x(i2) - 11 + 16, ch_Jbk1_1_BW_Val0_0_1_y(i2) - 11 + 16))

                        g2 = Graphics.FromImage(CanvasWork)
                        g2.Transform = matrix2

                        ' The second group uses the same frame at x 128 as the first, so the two
                        ' groups look alike and differ only in their slot data.
                        g2.DrawImage(PicS_V_h_0_0_6.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW_Val0_0_1_x(i2) - 11, ch_Jbk1_1_BW_Val0_0_1_y(i2) - 11), New Size(32, 32)), _
                                          New Rectangle(New Point(128, 0), New Size(32, 32)), GraphicsUnit.Pixel)

                        ' Smoke here is drawn once per slot and tracked by this group's own stf
                        ' array, apart from the first group's.
                        If ch_Jbk1_1_BW_Val0_0_1_stf(i2) = 0 Then
                            '煙を追加。
                            g2.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW_Val0_0_1_x(i2) - 5 - 16, ch_Jbk1_1_BW_Val0_0_1_y(i2) - 10 - 18), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g2.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW_Val0_0_1_x(i2) - 5 + 16, ch_Jbk1_1_BW_Val0_0_1_y(i2) - 10 - 18), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g2.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW_Val0_0_1_x(i2) - 5 - 8, ch_Jbk1_1_BW_Val0_0_1_y(i2) - 10 - 14), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g2.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW_Val0_0_1_x(i2) - 5 + 8, ch_Jbk1_1_BW_Val0_0_1_y(i2) - 10 - 14), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ' Marks this slot's smoke as done so later calls draw only the sprite.
                            ch_Jbk1_1_BW_Val0_0_1_stf(i2) = 1
                        End If
                        ' Disposed per slot for the same reason as in the first group.
                        g2.Dispose()
                        matrix2.Dispose()

                    End If
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Second set of blast effects, with 72 slots in each group. They are drawn only when m_Back_No
    ''' is 3. The frame's source x is 160.
    ''' </summary>
    Sub DisplayJbk1_1_V36_BW2_1_1(ByVal CanvasWork As Bitmap)
        Dim g As Graphics
        Dim matrix As System.Drawing.Drawing2D.Matrix

        Dim i1 As Integer
        ' The bound 71 requires each _0_0_0 array of this set to hold at least 72 elements.
        For i1 = 0 To 71
            If ch_Jbk1_1_BW2_Val0_0_0_active(i1) = 1 Then
                If ch_Jbk1_1_BW2_Val0_0_0_bonbon(i1) = 0 Then
                    ' The first set also draws when m_Back_No is 3, so on that background both
                    ' sets appear on the canvas in the order the caller runs them.
                    If m_Back_No = 3 Then

                        matrix = New System.Drawing.Drawing2D.Matrix
                        ' The angle and pivot follow the same rule as the first set: 270 + dr in
                        ' degrees, turning about (x+5, y+5).
                        matrix.RotateAt(CInt(270 + ch_Jbk1_1_BW2_Val0_0_0_dr(i1) * 180 / Math.PI), New Point(ch_Jbk1_1_BW2_Val0_0_0_x(i1) - 11 + 16, ch_Jbk1_1_BW2_Val0_0_0_y(i1) - 11 + 16))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        g.DrawImage(PicS_V_h_0_0_6.Image, _
                                  New Rectangle(New Point(ch_Jbk1_1_BW2_Val0_0_0_x(i1) - 11, ch_Jbk1_1_BW2_Val0_0_0_y(i1) - 11), New Size(32, 32)), _
                                  New Rectangle(New Point(160, 0), New Size(32, 32)), GraphicsUnit.Pixel)

                        ' As in the first set, the four puffs are drawn once under the sprite's
                        ' rotation, and then stf locks them out.
                        If ch_Jbk1_1_BW2_Val0_0_0_stf(i1) = 0 Then
                            '煙を追加。
                            g.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW2_Val0_0_0_x(i1) - 5 - 16, ch_Jbk1_1_BW2_Val0_0_0_y(i1) - 10 - 18), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW2_Val0_0_0_x(i1) - 5 + 16, ch_Jbk1_1_BW2_Val0_0_0_y(i1) - 10 - 18), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW2_Val0_0_0_x(i1) - 5 - 8, ch_Jbk1_1_BW2_Val0_0_0_y(i1) - 10 - 14), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW2_Val0_0_0_x(i1) - 5 + 8, ch_Jbk1_1_BW2_Val0_0_0_y(i1) - 10 - 14), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ' Smoke for this slot will not be drawn again unless stf is reset
                            ' elsewhere.
                            ch_Jbk1_1_BW2_Val0_0_0_stf(i1) = 1
                        End If
                        ' Released per slot, inside the If, so slots that are skipped create and
                        ' free nothing.
                        g.Dispose()
                        matrix.Dispose()

                    End If
                End If
            End If
        Next

        Dim i2 As Integer
        ' The second group needs at least 72 elements per _0_0_1 array, like the first.
        For i2 = 0 To 71
            If ch_Jbk1_1_BW2_Val0_0_1_active(i2) = 1 Then
                If ch_Jbk1_1_BW2_Val0_0_1_bonbon(i2) = 0 Then
                    If m_Back_No = 3 Then

                        Dim g2 As Graphics
                        Dim matrix2 As System.Drawing.Drawing2D.Matrix
                        matrix2 = New System.Drawing.Drawing2D.Matrix
                        ' The rotation rule is the same as in the first group: for x = 200, y = 80
                        ' the pivot is (205,85).
                        matrix2.RotateAt(CInt(270 + ch_Jbk1_1_BW2_Val0_0_1_dr(i2) * 180 / Math.PI), New Point(ch_Jbk1_1_BW2_Val0_0_1_x(i2) - 11 + 16, ch_Jbk1_1_BW2_Val0_0_1_y(i2) - 11 + 16))

                        g2 = Graphics.FromImage(CanvasWork)
                        g2.Transform = matrix2

                        g2.DrawImage(PicS_V_h_0_0_6.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW2_Val0_0_1_x(i2) - 11, ch_Jbk1_1_BW2_Val0_0_1_y(i2) - 11), New Size(32, 32)), _
                                          New Rectangle(New Point(160, 0), New Size(32, 32)), GraphicsUnit.Pixel)

                        ' This group's stf flags are separate from the first group's, so each
                        ' group keeps its own smoke-once state.
                        If ch_Jbk1_1_BW2_Val0_0_1_stf(i2) = 0 Then
                            '煙を追加。
                            g2.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW2_Val0_0_1_x(i2) - 5 - 16, ch_Jbk1_1_BW2_Val0_0_1_y(i2) - 10 - 18), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g2.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW2_Val0_0_1_x(i2) - 5 + 16, ch_Jbk1_1_BW2_Val0_0_1_y(i2) - 10 - 18), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g2.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW2_Val0_0_1_x(i2) - 5 - 8, ch_Jbk1_1_BW2_Val0_0_1_y(i2) - 10 - 14), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g2.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW2_Val0_0_1_x(i2) - 5 + 8, ch_Jbk1_1_BW2_Val0_0_1_y(i2) - 10 - 14), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ' Set after all four puffs, so smoke appears in exactly one frame per
                            ' slot.
                            ch_Jbk1_1_BW2_Val0_0_1_stf(i2) = 1
                        End If
                        g2.Dispose()
                        matrix2.Dispose()

                    End If
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Third set: 108 slots per group, drawn only when m_Back_No is 5, with the frame at source x
    ''' 96. The first set also draws on background 5.
    ''' </summary>
    Sub DisplayJbk1_1_V36_BW3_1_1(ByVal CanvasWork As Bitmap)
        Dim g As Graphics
        Dim matrix As System.Drawing.Drawing2D.Matrix

        Dim i1 As Integer
        ' Each _0_0_0 array of this set must hold at least 108 elements (indices 0 to 107).
        For i1 = 0 To 107
            If ch_Jbk1_1_BW3_Val0_0_0_active(i1) = 1 Then
                If ch_Jbk1_1_BW3_Val0_0_0_bonbon(i1) = 0 Then
                    ' With any other background, nothing in this set is drawn and no stf flag
                    ' changes.
                    If m_Back_No = 5 Then

                        matrix = New System.Drawing.Drawing2D.Matrix
                        ' The angle is 270 plus dr in whole degrees; dr = π gives 450, the same
                        ' turn as 90. The pivot is (x+5, y+5).
                        matrix.RotateAt(CInt(270 + ch_Jbk1_1_BW3_Val0_0_0_dr(i1) * 180 / Math.PI), New Point(ch_Jbk1_1_BW3_Val0_0_0_x(i1) - 11 + 16, ch_Jbk1_1_BW3_Val0_0_0_y(i1) - 11 + 16))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        ' The frame comes from x 96 of the same strip, next to the first set's
                        ' 128, so this set draws a different frame of that strip.
                        g.DrawImage(PicS_V_h_0_0_6.Image, _
                                  New Rectangle(New Point(ch_Jbk1_1_BW3_Val0_0_0_x(i1) - 11, ch_Jbk1_1_BW3_Val0_0_0_y(i1) - 11), New Size(32, 32)), _
                                  New Rectangle(New Point(96, 0), New Size(32, 32)), GraphicsUnit.Pixel)


                        ' The puff layout is the same as in the other sets: two pairs at offsets
                        ' ±16 and ±8 around x-5, lifted 28 and 24 pixels above y.
                        If ch_Jbk1_1_BW3_Val0_0_0_stf(i1) = 0 Then
                            '煙を追加。
                            g.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW3_Val0_0_0_x(i1) - 5 - 16, ch_Jbk1_1_BW3_Val0_0_0_y(i1) - 10 - 18), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW3_Val0_0_0_x(i1) - 5 + 16, ch_Jbk1_1_BW3_Val0_0_0_y(i1) - 10 - 18), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW3_Val0_0_0_x(i1) - 5 - 8, ch_Jbk1_1_BW3_Val0_0_0_y(i1) - 10 - 14), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW3_Val0_0_0_x(i1) - 5 + 8, ch_Jbk1_1_BW3_Val0_0_0_y(i1) - 10 - 14), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            ' The once-only flag is set here, after all four puffs are drawn.
                            ch_Jbk1_1_BW3_Val0_0_0_stf(i1) = 1
                        End If
                        ' The per-slot Graphics and Matrix are freed before the next slot.
                        g.Dispose()
                        matrix.Dispose()
                    End If
                End If
            End If
        Next

        Dim i2 As Integer
        ' The second group also needs arrays with indices up to 107.
        For i2 = 0 To 107
            If ch_Jbk1_1_BW3_Val0_0_1_active(i2) = 1 Then
                If ch_Jbk1_1_BW3_Val0_0_1_bonbon(i2) = 0 Then
                    ' The check is repeated per slot here too, and its result does not change
                    ' within a call.
                    If m_Back_No = 5 Then

                        Dim g2 As Graphics
                        Dim matrix2 As System.Drawing.Drawing2D.Matrix
                        matrix2 = New System.Drawing.Drawing2D.Matrix
                        ' The same rotation rule: for x = 50, y = 60 the target starts at (39,49)
                        ' and turns about (55,65).
                        matrix2.RotateAt(CInt(270 + ch_Jbk1_1_BW3_Val0_0_1_dr(i2) * 180 / Math.PI), New Point(ch_Jbk1_1_BW3_Val0_0_1_x(i2) - 11 + 16, ch_Jbk1_1_BW3_Val0_0_1_y(i2) - 11 + 16))

                        g2 = Graphics.FromImage(CanvasWork)
                        g2.Transform = matrix2

                        ' Like the first group, this one draws the frame at x 96.
                        g2.DrawImage(PicS_V_h_0_0_6.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW3_Val0_0_1_x(i2) - 11, ch_Jbk1_1_BW3_Val0_0_1_y(i2) - 11), New Size(32, 32)), _
                                          New Rectangle(New Point(96, 0), New Size(32, 32)), GraphicsUnit.Pixel)

                        If ch_Jbk1_1_BW3_Val0_0_1_stf(i2) = 0 Then
                            '煙を追加。
                            g2.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW3_Val0_0_1_x(i2) - 5 - 16, ch_Jbk1_1_BW3_Val0_0_1_y(i2) - 10 - 18), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g2.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW3_Val0_0_1_x(i2) - 5 + 16, ch_Jbk1_1_BW3_Val0_0_1_y(i2) - 10 - 18), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g2.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW3_Val0_0_1_x(i2) - 5 - 8, ch_Jbk1_1_BW3_Val0_0_1_y(i2) - 10 - 14), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g2.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW3_Val0_0_1_x(i2) - 5 + 8, ch_Jbk1_1_BW3_Val0_0_1_y(i2) - 10 - 14), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ' Smoke for this slot is now suppressed for later frames.
                            ch_Jbk1_1_BW3_Val0_0_1_stf(i2) = 1
                        End If
                        ' Released per slot so that drawing up to 108 slots per group does not
                        ' build up graphics objects.
                        g2.Dispose()
                        matrix2.Dispose()

                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fourth set of blast effects, with 144 slots in each group. They are drawn only when
    ''' m_Back_No is 7. The frame's source x is 64, not the 160 the second set uses.
    ''' </summary>
    Sub DisplayJbk1_1_V36_BW4_1_1(ByVal CanvasWork As Bitmap)
        ' g and matrix are reused across iterations and are only valid between their creation and
        ' disposal in each slot's block.
        Dim g As Graphics
        Dim matrix As System.Drawing.Drawing2D.Matrix

        Dim i1 As Integer
        ' Each _0_0_0 array of this set must hold at least 144 elements (indices 0 to 143).
        For i1 = 0 To 143
            If ch_Jbk1_1_BW4_Val0_0_0_active(i1) = 1 Then
                If ch_Jbk1_1_BW4_Val0_0_0_bonbon(i1) = 0 Then
                    ' The first set also draws when m_Back_No is 7, so on that background both
                    ' sets are drawn.
                    If m_Back_No = 7 Then

                        matrix = New System.Drawing.Drawing2D.Matrix
                        ' The rotation is 270 + dr in degrees, rounded by CInt, turning about the
                        ' sprite's centre (x+5, y+5).
                        matrix.RotateAt(CInt(270 + ch_Jbk1_1_BW4_Val0_0_0_dr(i1) * 180 / Math.PI), New Point(ch_Jbk1_1_BW4_Val0_0_0_x(i1) - 11 + 16, ch_Jbk1_1_BW4_Val0_0_0_y(i1) - 11 + 16))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        ' The frame is taken from source x 64 at 1:1 scale, then rotated by the
                        ' transform.
                        g.DrawImage(PicS_V_h_0_0_6.Image, _
                                  New Rectangle(New Point(ch_Jbk1_1_BW4_Val0_0_0_x(i1) - 11, ch_Jbk1_1_BW4_Val0_0_0_y(i1) - 11), New Size(32, 32)), _
                                  New Rectangle(New Point(64, 0), New Size(32, 32)), GraphicsUnit.Pixel)

                        ' As in every set, the smoke is drawn only while stf is 0 and is rotated
                        ' with the sprite.
                        If ch_Jbk1_1_BW4_Val0_0_0_stf(i1) = 0 Then
                            '煙を追加。
                            g.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW4_Val0_0_0_x(i1) - 5 - 16, ch_Jbk1_1_BW4_Val0_0_0_y(i1) - 10 - 18), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW4_Val0_0_0_x(i1) - 5 + 16, ch_Jbk1_1_BW4_Val0_0_0_y(i1) - 10 - 18), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW4_Val0_0_0_x(i1) - 5 - 8, ch_Jbk1_1_BW4_Val0_0_0_y(i1) - 10 - 14), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW4_Val0_0_0_x(i1) - 5 + 8, ch_Jbk1_1_BW4_Val0_0_0_y(i1) - 10 - 14), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ' stf = 1 stops smoke from being drawn again for this slot.
                            ch_Jbk1_1_BW4_Val0_0_0_stf(i1) = 1
                        End If
                        ' Freed inside the If so that only objects created for this slot are
                        ' disposed.
                        g.Dispose()
                        matrix.Dispose()
                    End If
                End If
            End If
        Next

        Dim i2 As Integer
        ' The second group needs arrays with indices up to 143 as well.
        For i2 = 0 To 143
            If ch_Jbk1_1_BW4_Val0_0_1_active(i2) = 1 Then
                If ch_Jbk1_1_BW4_Val0_0_1_bonbon(i2) = 0 Then
                    ' This group is skipped entirely unless the background is 7.
                    If m_Back_No = 7 Then

                        Dim g2 As Graphics
                        Dim matrix2 As System.Drawing.Drawing2D.Matrix
                        matrix2 = New System.Drawing.Drawing2D.Matrix
                        ' The same angle and pivot rule as the first group of this set.
                        matrix2.RotateAt(CInt(270 + ch_Jbk1_1_BW4_Val0_0_1_dr(i2) * 180 / Math.PI), New Point(ch_Jbk1_1_BW4_Val0_0_1_x(i2) - 11 + 16, ch_Jbk1_1_BW4_Val0_0_1_y(i2) - 11 + 16))

                        g2 = Graphics.FromImage(CanvasWork)
                        g2.Transform = matrix2

                        ' Uses the same x 64 frame as the first group of this set.
                        g2.DrawImage(PicS_V_h_0_0_6.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW4_Val0_0_1_x(i2) - 11, ch_Jbk1_1_BW4_Val0_0_1_y(i2) - 11), New Size(32, 32)), _
                                          New Rectangle(New Point(64, 0), New Size(32, 32)), GraphicsUnit.Pixel)

                        ' The smoke-once state is kept in this group's own stf array.
                        If ch_Jbk1_1_BW4_Val0_0_1_stf(i2) = 0 Then
                            '煙を追加。
                            g2.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW4_Val0_0_1_x(i2) - 5 - 16, ch_Jbk1_1_BW4_Val0_0_1_y(i2) - 10 - 18), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g2.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW4_Val0_0_1_x(i2) - 5 + 16, ch_Jbk1_1_BW4_Val0_0_1_y(i2) - 10 - 18), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g2.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW4_Val0_0_1_x(i2) - 5 - 8, ch_Jbk1_1_BW4_Val0_0_1_y(i2) - 10 - 14), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)

                            g2.DrawImage(PicMyshot1ygy.Image, _
                                          New Rectangle(New Point(ch_Jbk1_1_BW4_Val0_0_1_x(i2) - 5 + 8, ch_Jbk1_1_BW4_Val0_0_1_y(i2) - 10 - 14), New Size(20, 30)), _
                                          New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ' Marks the smoke as drawn so later calls draw only the rotated
                            ' sprite.
                            ch_Jbk1_1_BW4_Val0_0_1_stf(i2) = 1
                        End If
                        ' The last per-slot release; nothing created in this method outlives the
                        ' iteration that made it.
                        g2.Dispose()
                        matrix2.Dispose()

                    End If
                End If
            End If
        Next
    End Sub

End Class
