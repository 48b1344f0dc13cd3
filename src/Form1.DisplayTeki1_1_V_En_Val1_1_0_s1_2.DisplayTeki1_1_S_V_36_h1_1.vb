' Paints rotated sprites onto a caller-supplied bitmap from parallel two-dimensional arrays
' indexed by (i, j). Each element carries an active flag, a bonbon flag, a position x, y and an
' angle dr in radians. Both methods read the shared m_Back_No to choose which elements are drawn
' and which source image and cell are used. Every draw builds its own Graphics on the bitmap with
' a Matrix that rotates about the sprite's centre, then disposes both, so one element's rotation
' never carries over to the next. The first method also steps the acnt counters, and the second
' draws a one-time overlay guarded by the stf flags, so both change form state as well as pixels.
Option Strict Off
Option Explicit On

Imports System.Media.SoundPlayer
Imports System.Drawing.Drawing2D

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' This value serves both as the source x offset into PicS_V_h_0_0_3 and as the top of the last
    ''' index range in the second loop of DisplayTeki1_1_S_V_36_h1_1. Changing it moves both.
    ''' </summary>
    ''' <summary>
    ''' Paints the two V_En sets onto CanvasWork and steps their acnt counters. The arrays must be
    ''' allocated with at least 246 by 72 elements before the call, or indexing throws.
    ''' </summary>
    Public Sub DisplayTeki1_1_V_En_Val1_1_0_s1_2(ByVal CanvasWork As Bitmap)
Dim i As Integer
Dim j As Integer
' Both passes walk i up to ch_Teki1_1_MAX and j from 0 to 71, so every array read here must have
' upper bounds of at least those values in each dimension.
For i = 0 To ch_Teki1_1_MAX
    For j = 0 To 71

        ' Only elements whose active flag is 1 and whose bonbon flag is 0 are stepped or drawn;
        ' any other value in either flag skips the element entirely.
        If ch_Teki1_1_V_En_Val1_1_0_active(i, j) = 1 Then
            If ch_Teki1_1_V_En_Val1_1_0_bonbon(i, j) = 0 Then

                ' The counter only moves when m_Back_No is 3 or more, while the drawing below
                ' needs m_Back_No equal to 1, so within one call an element is either stepped or
                ' drawn, never both.
                If (m_Back_No < 3) = False Then
                ' acnt cycles through 0 to 10: a value of 10 becomes 11 here and is then reset to
                ' 0 by the next test, and 11 becomes 12 and is reset too. A negative acnt is
                ' neither incremented nor reset, so it stays where it is; a value above 11 skips
                ' the increment and is reset to 0.
                If (ch_Teki1_1_V_En_Val1_1_0_acnt(i, j) >= 0) And (ch_Teki1_1_V_En_Val1_1_0_acnt(i, j) <= 11) Then
                    ch_Teki1_1_V_En_Val1_1_0_acnt(i, j) += 1
                End If
                ' The reset test runs after the increment, so once this block ends the counter is
                ' below 11 in every case.
                If (ch_Teki1_1_V_En_Val1_1_0_acnt(i, j) < 11) = False Then
                    ch_Teki1_1_V_En_Val1_1_0_acnt(i, j) = 0
                End If
                End If

                ' Only row i = 55 is painted by this method, and only when m_Back_No is 1; every
                ' other row in this set is at most stepped.
                If m_Back_No = 1 And i = 55 Then
        Dim Mx As Matrix
        Dim grx As Graphics
        Mx = New Matrix
        ' The angle is dr converted from radians to degrees minus 90, rounded by CInt; for example
        ' dr = π/2 gives 90 - 90 = 0 degrees and dr = π gives 90. The pivot (x + 5, y + 5) is the
        ' centre of the 16 by 32 destination placed at (x - 3, y - 11), since 8 and 16 are half
        ' its width and height, so the sprite turns in place.
        Mx.RotateAt(CInt(-90 + ch_Teki1_1_V_En_Val1_1_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V_En_Val1_1_0_x(i, j) - 3 + 8, ch_Teki1_1_V_En_Val1_1_0_y(i, j) - 11 + 16))
        ' A new Graphics per element means the rotation applies to this sprite only and is
        ' discarded with that Graphics at the dispose below.
        grx = Graphics.FromImage(CanvasWork)
        grx.Transform = Mx
        ' Copies the 16 by 32 cell at x offset 160 of PicS_V_h_0_0_3's image, pixel for pixel,
        ' into the rotated destination. Changing the destination size without moving the pivot
        ' would shift the turning point off centre.
        grx.DrawImage(Me.PicS_V_h_0_0_3.Image, New Rectangle(New Point(ch_Teki1_1_V_En_Val1_1_0_x(i, j) - 3, ch_Teki1_1_V_En_Val1_1_0_y(i, j) - 11), New Size(16, 32)), New Rectangle(New Point(160, 0), New Size(16, 32)), GraphicsUnit.Pixel)
        ' Graphics and Matrix wrap GDI+ handles, so they are released at the end of each element
        ' instead of being left to the finaliser.
        grx.Dispose()
        Mx.Dispose()
                End If
            End If
        End If

    Next
Next
' Repeats the first pass for the _1 arrays with the same rules: the same 0 to 10 acnt cycle, the
' same row 55 and m_Back_No = 1 condition, and the same source cell. The two sets behave alike
' only while both passes are edited together.
For i = 0 To ch_Teki1_1_MAX
    For j = 0 To 71

        If ch_Teki1_1_V_En_Val1_1_1_active(i, j) = 1 Then
            If ch_Teki1_1_V_En_Val1_1_1_bonbon(i, j) = 0 Then

                If (m_Back_No < 3) = False Then
                If (ch_Teki1_1_V_En_Val1_1_1_acnt(i, j) >= 0) And (ch_Teki1_1_V_En_Val1_1_1_acnt(i, j) <= 11) Then
                    ch_Teki1_1_V_En_Val1_1_1_acnt(i, j) += 1
                End If
                If (ch_Teki1_1_V_En_Val1_1_1_acnt(i, j) < 11) = False Then
                    ch_Teki1_1_V_En_Val1_1_1_acnt(i, j) = 0
                End If
                End If

        If m_Back_No = 1 And i = 55 Then
        Dim Mx As Matrix
        Dim grx As Graphics
        Mx = New Matrix
        ' Same centre pivot and degree conversion as the first pass, now read from the _1 position
        ' and angle arrays.
        Mx.RotateAt(CInt(-90 + ch_Teki1_1_V_En_Val1_1_1_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V_En_Val1_1_1_x(i, j) - 3 + 8, ch_Teki1_1_V_En_Val1_1_1_y(i, j) - 11 + 16))
        grx = Graphics.FromImage(CanvasWork)
        grx.Transform = Mx
        grx.DrawImage(Me.PicS_V_h_0_0_3.Image, New Rectangle(New Point(ch_Teki1_1_V_En_Val1_1_1_x(i, j) - 3, ch_Teki1_1_V_En_Val1_1_1_y(i, j) - 11), New Size(16, 32)), New Rectangle(New Point(160, 0), New Size(16, 32)), GraphicsUnit.Pixel)
        grx.Dispose()
        Mx.Dispose()
        End If

            End If
        End If

    Next
Next
    End Sub
''' <summary>
''' Draws the two V36 sets, each 36 columns wide, for the odd m_Back_No values 1 to 9, choosing
''' sprite size, source image and cell per value, and stamps a one-time overlay on each drawn
''' element whose stf flag is still 0.
''' </summary>
Public Sub DisplayTeki1_1_S_V_36_h1_1(ByVal CanvasWork As Bitmap)
    ' Any even value, or one outside 1 to 9, makes the call do nothing at all, leaving the stf
    ' flags untouched.
    If (m_Back_No = 1) Or (m_Back_No = 3) Or (m_Back_No = 5) Or (m_Back_No = 7) Or (m_Back_No = 9) Then
    Dim i As Integer
    Dim j As Integer
    For i = 0 To ch_Teki1_1_MAX
        ' j only reaches 35 here, so these arrays need a second-dimension upper bound of at least
        ' 35.
        For j = 0 To 35
            ' And binds tighter than Or, so the test reads as i in 15 to 19, or 55, or 126 to 130,
            ' or 136 to 140; for example i = 128 passes and i = 131 does not. Rows above
            ' ch_Teki1_1_MAX are never reached by the loop, whatever this test allows.
            If (i >= 15) And (i <= 19) Or i = 55 Or (i >= 126) And (i <= 130) Or (i >= 136) And (i <= 140) Then
            If ch_Teki1_1_V36_Val0_0_0_active(i, j) = 1 Then
                If ch_Teki1_1_V36_Val0_0_0_bonbon(i, j) = 0 Then
                    ' Each m_Back_No branch is a separate If, but the value can match only one of
                    ' them, so at most one sprite is drawn per element per call.
                    If m_Back_No = 1 Then
                        Dim Mx As Matrix
                        Dim grx As Graphics
                        Mx = New Matrix
                        ' The pivot (x + 5, y + 5) centres the 16 by 32 rectangle at (x - 3, y -
                        ' 11). The angle uses the same radians-to-degrees-minus-90 rule as the
                        ' other method.
                        Mx.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 3 + 8, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 11 + 16))
                        grx = Graphics.FromImage(CanvasWork)
                        grx.Transform = Mx
                        grx.DrawImage(Me.PicS_V_h_0_0_1.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 3, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 11), New Size(16, 32)), New Rectangle(New Point(0, 0), New Size(16, 32)), GraphicsUnit.Pixel)
                        ' The overlay is drawn only while stf is 0, and stf is then set to 1, so
                        ' it appears on the first call that draws this element; this method never
                        ' sets stf back to 0. It uses the same Graphics and transform, so it turns
                        ' with the sprite.
                        If ch_Teki1_1_V36_Val0_0_0_stf(i, j) = 0 Then
                            ' Stretches the 16 by 16 source cell to 20 by 30 at (x - 5, y - 28), a
                            ' scale of 1.25 across and 1.875 down. Its horizontal centre x + 5
                            ' lines up with the pivot, and it spans y - 28 to y + 2, reaching 17
                            ' pixels above the sprite's top edge at y - 11.
                            grx.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 5, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_V36_Val0_0_0_stf(i, j) = 1
                        End If
                        grx.Dispose()
                        Mx.Dispose()
                    End If
                    If m_Back_No = 3 Then
                        Dim Mx As Matrix
                        Dim grx As Graphics
                        Mx = New Matrix
                        ' For the 32 by 32 size the rectangle starts at (x - 11, y - 11), and -11
                        ' + 16 puts the pivot at (x + 5, y + 5) again, so sprites of both sizes
                        ' share one centre.
                        Mx.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 11 + 16, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 11 + 16))
                        grx = Graphics.FromImage(CanvasWork)
                        grx.Transform = Mx
                        ' Takes the 32 by 32 cell at x 32 of PicS_V_h_0_0_1, the neighbour of the
                        ' cell at x 0.
                        grx.DrawImage(Me.PicS_V_h_0_0_1.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 11, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 11), New Size(32, 32)), New Rectangle(New Point(32, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_V36_Val0_0_0_stf(i, j) = 0 Then
                            grx.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 5, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_V36_Val0_0_0_stf(i, j) = 1
                        End If
                        grx.Dispose()
                        Mx.Dispose()
                    End If
                    If m_Back_No = 5 Then
                        Dim Mx As Matrix
                        Dim grx As Graphics
                        Mx = New Matrix
                        Mx.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 11 + 16, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 11 + 16))
                        grx = Graphics.FromImage(CanvasWork)
                        grx.Transform = Mx
                        ' This value takes its sprite from PicS_V_h_0_0_4 instead, using the 32 by
                        ' 32 cell at the origin, with the same placement and pivot as value 3.
                        grx.DrawImage(Me.PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 11, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 11), New Size(32, 32)), New Rectangle(New Point(0, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_V36_Val0_0_0_stf(i, j) = 0 Then
                            grx.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 5, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_V36_Val0_0_0_stf(i, j) = 1
                        End If
                        grx.Dispose()
                        Mx.Dispose()
                    End If
                    If m_Back_No = 7 Then
                        Dim Mx As Matrix
                        Dim grx As Graphics
                        Mx = New Matrix
                        Mx.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 3 + 8, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 11 + 16))
                        grx = Graphics.FromImage(CanvasWork)
                        grx.Transform = Mx
                        ' The listed values are exactly the even j from 0 to 34, which is j Mod 2
                        ' = 0 over the 0 to 35 range. For example, j = 6 takes the cell at x 0 and
                        ' j = 7 takes the cell at x 32, so neighbouring columns alternate.
                        If (j = 0) Or (j = 2) Or (j = 4) Or (j = 6) Or (j = 8) Or (j = 10) Or (j = 12) Or (j = 14) Or (j = 16) Or (j = 18) Or (j = 20) Or (j = 22) Or (j = 24) Or (j = 26) Or (j = 28) Or (j = 30) Or (j = 32) Or (j = 34) Then
                            grx.DrawImage(Me.PicS_V_h_0_0_1.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 3, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 11), New Size(16, 32)), New Rectangle(New Point(0, 0), New Size(16, 32)), GraphicsUnit.Pixel)
                        Else
                            grx.DrawImage(Me.PicS_V_h_0_0_1.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 3, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 11), New Size(16, 32)), New Rectangle(New Point(32, 0), New Size(16, 32)), GraphicsUnit.Pixel)
                        End If
                        If ch_Teki1_1_V36_Val0_0_0_stf(i, j) = 0 Then
                            grx.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 5, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_V36_Val0_0_0_stf(i, j) = 1
                        End If
                        grx.Dispose()
                        Mx.Dispose()
                    End If
                    If m_Back_No = 9 Then
                        Dim Mx As Matrix
                        Dim grx As Graphics
                        Mx = New Matrix
                        Mx.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 11 + 16, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 11 + 16))
                        grx = Graphics.FromImage(CanvasWork)
                        grx.Transform = Mx
                        ' Same even/odd alternation as value 7, but with 32 by 32 cells and the 32
                        ' by 32 placement at (x - 11, y - 11).
                        If (j = 0) Or (j = 2) Or (j = 4) Or (j = 6) Or (j = 8) Or (j = 10) Or (j = 12) Or (j = 14) Or (j = 16) Or (j = 18) Or (j = 20) Or (j = 22) Or (j = 24) Or (j = 26) Or (j = 28) Or (j = 30) Or (j = 32) Or (j = 34) Then
                            grx.DrawImage(Me.PicS_V_h_0_0_1.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 11, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 11), New Size(32, 32)), New Rectangle(New Point(0, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        Else
                            grx.DrawImage(Me.PicS_V_h_0_0_1.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 11, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 11), New Size(32, 32)), New Rectangle(New Point(32, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        End If
                        If ch_Teki1_1_V36_Val0_0_0_stf(i, j) = 0 Then
                            grx.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 5, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_V36_Val0_0_0_stf(i, j) = 1
                        End If
                        grx.Dispose()
                        Mx.Dispose()
                    End If
                End If
            End If
            End If
        Next
    Next
    ' A second pass over the _1 arrays with the same branches. Its row filter keeps 146 to 150 and
    ' 156 to 160 in place of 126 to 130 and 136 to 140, so rows 15 to 19 and 55 are drawn from
    ' both sets.
    For i = 0 To ch_Teki1_1_MAX
        For j = 0 To 35
            If (i >= 15) And (i <= 19) Or i = 55 Or (i >= 146) And (i <= 150) Or (i >= 156) And (i <= 160) Then
            If ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1 Then
                If ch_Teki1_1_V36_Val0_0_1_bonbon(i, j) = 0 Then
                    If m_Back_No = 1 Then
                        Dim Mx As Matrix
                        Dim grx As Graphics
                        Mx = New Matrix
                        Mx.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 3 + 8, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 11 + 16))
                        grx = Graphics.FromImage(CanvasWork)
                        grx.Transform = Mx
                        grx.DrawImage(Me.PicS_V_h_0_0_1.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 3, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 11), New Size(16, 32)), New Rectangle(New Point(0, 0), New Size(16, 32)), GraphicsUnit.Pixel)
                        ' stf is kept separately for this set, so element (i, j) here gets its own
                        ' one-time overlay, independent of the same index in the first set.
                        If ch_Teki1_1_V36_Val0_0_1_stf(i, j) = 0 Then
                            grx.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 5, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_V36_Val0_0_1_stf(i, j) = 1
                        End If
                        grx.Dispose()
                        Mx.Dispose()
                    End If
                    If m_Back_No = 3 Then
                        Dim Mx As Matrix
                        Dim grx As Graphics
                        Mx = New Matrix
                        Mx.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 11 + 16, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 11 + 16))
                        grx = Graphics.FromImage(CanvasWork)
                        grx.Transform = Mx
                        grx.DrawImage(Me.PicS_V_h_0_0_1.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 11, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 11), New Size(32, 32)), New Rectangle(New Point(32, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_V36_Val0_0_1_stf(i, j) = 0 Then
                            grx.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 5, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_V36_Val0_0_1_stf(i, j) = 1
                        End If
                        grx.Dispose()
                        Mx.Dispose()
                    End If
                    If m_Back_No = 5 Then
                        Dim Mx As Matrix
                        Dim grx As Graphics
                        Mx = New Matrix
                        Mx.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 11 + 16, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 11 + 16))
                        grx = Graphics.FromImage(CanvasWork)
                        grx.Transform = Mx
                        grx.DrawImage(Me.PicS_V_h_0_0_4.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 11, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 11), New Size(32, 32)), New Rectangle(New Point(0, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        If ch_Teki1_1_V36_Val0_0_1_stf(i, j) = 0 Then
                            grx.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 5, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_V36_Val0_0_1_stf(i, j) = 1
                        End If
                        grx.Dispose()
                        Mx.Dispose()
                    End If
                    If m_Back_No = 7 Then
                        Dim Mx As Matrix
                        Dim grx As Graphics
                        Mx = New Matrix
                        Mx.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 3 + 8, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 11 + 16))
                        grx = Graphics.FromImage(CanvasWork)
                        grx.Transform = Mx
                        If (j = 0) Or (j = 2) Or (j = 4) Or (j = 6) Or (j = 8) Or (j = 10) Or (j = 12) Or (j = 14) Or (j = 16) Or (j = 18) Or (j = 20) Or (j = 22) Or (j = 24) Or (j = 26) Or (j = 28) Or (j = 30) Or (j = 32) Or (j = 34) Then
                            grx.DrawImage(Me.PicS_V_h_0_0_1.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 3, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 11), New Size(16, 32)), New Rectangle(New Point(0, 0), New Size(16, 32)), GraphicsUnit.Pixel)
                        Else
                            grx.DrawImage(Me.PicS_V_h_0_0_1.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 3, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 11), New Size(16, 32)), New Rectangle(New Point(32, 0), New Size(16, 32)), GraphicsUnit.Pixel)
                        End If
                        If ch_Teki1_1_V36_Val0_0_1_stf(i, j) = 0 Then
                            grx.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 5, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_V36_Val0_0_1_stf(i, j) = 1
                        End If
                        grx.Dispose()
                        Mx.Dispose()
                    End If
                    If m_Back_No = 9 Then
                        Dim Mx As Matrix
                        Dim grx As Graphics
                        Mx = New Matrix
                        Mx.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 11 + 16, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 11 + 16))
                        grx = Graphics.FromImage(CanvasWork)
                        grx.Transform = Mx
                        ' As in the first pass, even j use the cell at x 0 and odd j use the cell
                        ' at x 32.
                        If (j = 0) Or (j = 2) Or (j = 4) Or (j = 6) Or (j = 8) Or (j = 10) Or (j = 12) Or (j = 14) Or (j = 16) Or (j = 18) Or (j = 20) Or (j = 22) Or (j = 24) Or (j = 26) Or (j = 28) Or (j = 30) Or (j = 32) Or (j = 34) Then
                            grx.DrawImage(Me.PicS_V_h_0_0_1.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 11, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 11), New Size(32, 32)), New Rectangle(New Point(0, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        Else
                            grx.DrawImage(Me.PicS_V_h_0_0_1.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 11, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 11), New Size(32, 32)), New Rectangle(New Point(32, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        End If
                        If ch_Teki1_1_V36_Val0_0_1_stf(i, j) = 0 Then
                            grx.DrawImage(Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 5, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 10 - 18), New Size(20, 30)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                            ch_Teki1_1_V36_Val0_0_1_stf(i, j) = 1
                        End If
                        grx.Dispose()
                        Mx.Dispose()
                    End If
                End If
            End If
            End If
        Next
    Next
    End If
    End Sub
End Class
