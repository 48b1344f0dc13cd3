' Draws the live projectiles of several per-enemy slot pools onto a shared canvas bitmap, with one
' method per pool. Each method walks every enemy index from 0 to ch_Teki1_1_MAX and every slot of
' its pool. It draws a slot only when the slot's active flag is 1, its bonbon flag is 0, and the
' current stage number m_Back_No together with the enemy index matches one of the method's
' hard-coded cases. A match picks one 16×32 cell from the top row of the PicS_V_h_0_0_2 sprite
' sheet and draws it rotated about its own centre by the slot's direction. The methods only read
' the pools' active, bonbon, x, y and dr arrays and write only to the bitmap passed in, so their
' call order decides just which sprite lands on top where they overlap.
Imports System.IO.File
Imports System.IO.Directory
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form



    '時計を表す自由散弾
    ''' <summary>
    ''' Highest slot index, 99, giving 100 slots per enemy; the second dimension must reach it.
    ''' </summary>

    '自由散弾
    ''' <summary>
    ''' Highest slot index 119, giving 120 slots per enemy.
    ''' </summary>

    '自由散弾
    ''' <summary>
    ''' Highest slot index 199, giving 200 slots per enemy.
    ''' </summary>

    '自由真っ直ぐ
    ''' <summary>
    ''' Highest slot index 239, giving 240 slots per enemy.
    ''' </summary>

    '自由全方位
    ''' <summary>
    ''' Highest slot index 319, giving 320 slots per enemy.
    ''' </summary>

    '自由全方位
    ''' <summary>
    ''' Highest slot index 399, giving 400 slots per enemy.
    ''' </summary>

    Public Sub DisplayTeki1_1_V1_10_cs_Val0_0_0(ByVal CanvasWork As Bitmap)

        ' The outer index is the enemy and the inner index is the slot within that enemy's pool.
        ' Every array read below must have a first dimension reaching ch_Teki1_1_MAX, or the loop
        ' throws IndexOutOfRangeException.
        For cTeki1_1_V1_10_Val0_0_0_No As Integer = 0 To ch_Teki1_1_MAX Step 1
            For a As Integer = 0 To ch_Teki1_1_V1_10_cs_Val0_0_0_MAX Step 1
                ' Only a slot whose active flag is exactly 1 is drawn; 0 or any other value is
                ' skipped without touching the canvas.
                If ch_Teki1_1_V1_10_cs_Val0_0_0_active(cTeki1_1_V1_10_Val0_0_0_No, a) = 1 Then
                    ' A slot with any nonzero bonbon value is skipped too, even while it is
                    ' active.
                    If ch_Teki1_1_V1_10_cs_Val0_0_0_bonbon(cTeki1_1_V1_10_Val0_0_0_No, a) = 0 Then
                        ' Only stage 7 draws these, for enemy 18 or 19.
                        If m_Back_No = 7 And (cTeki1_1_V1_10_Val0_0_0_No = 18 Or cTeki1_1_V1_10_Val0_0_0_No = 19) Then
                            ' A fresh matrix for each slot keeps one bullet's rotation from
                            ' carrying over to the next.
                            Dim m As New System.Drawing.Drawing2D.Matrix()
                            ' dr is in radians and is converted to degrees, offset by -90, and
                            ' rounded to a whole degree by CType. For example, dr = 1.0 gives -90
                            ' + 57.30 = -32.70, drawn at -33, while dr = PI/2 gives 0, the
                            ' unrotated cell. The pivot (x + 5, y + 5) is the centre of the 16×32
                            ' target box placed at (x - 3, y - 11), so the sprite spins in place.
                            m.RotateAt(CType(-90 + ch_Teki1_1_V1_10_cs_Val0_0_0_dr(cTeki1_1_V1_10_Val0_0_0_No, a) * 180 / PI, Integer), New Point(ch_Teki1_1_V1_10_cs_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3 + 8, ch_Teki1_1_V1_10_cs_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11 + 16))
                            ' A new Graphics on the canvas starts with an identity transform, so
                            ' setting the matrix next yields exactly this slot's rotation and
                            ' nothing accumulated from earlier slots.
                            Dim G As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            G.Transform = m
                            ' Source and target are both 16×32 pixels, so the cell is copied
                            ' unscaled. 32 * 4 puts the cell at x = 128, the same cell the other
                            ' methods reach as 8 * 16. With x = 100 and y = 50, the box covers x
                            ' 97–112 and y 39–70.
                            G.DrawImage(PicS_V_h_0_0_2.Image, New Rectangle(New Point(ch_Teki1_1_V1_10_cs_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3, ch_Teki1_1_V1_10_cs_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11), New Size(16, 16 + 16)), New Rectangle(New Point(32 * 4, 0), New Size(16, 16 + 16)), Drawing.GraphicsUnit.Pixel)
                            ' Both objects hold GDI+ resources and are released right after each
                            ' slot's draw, since this block runs for every matching slot on every
                            ' call.
                            G.Dispose()
                            m.Dispose()
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Applies the same flag tests and rotated draw to the V1_6 pool. Three stage cases follow, and
    ''' since m_Back_No holds one value, at most one of them fires for a given slot.
    ''' </summary>
    Public Sub DisplayTeki1_1_V1_6_Val0_0_0(ByVal CanvasWork As Bitmap)

        For cTeki1_1_V1_10_Val0_0_0_No As Integer = 0 To ch_Teki1_1_MAX Step 1
            ' The inner bound is this pool's own MAX, while the enemy bound is shared with every
            ' other pool.
            For a As Integer = 0 To ch_Teki1_1_V1_6_Val0_0_0_MAX Step 1
                If ch_Teki1_1_V1_6_Val0_0_0_active(cTeki1_1_V1_10_Val0_0_0_No, a) = 1 Then
                    If ch_Teki1_1_V1_6_Val0_0_0_bonbon(cTeki1_1_V1_10_Val0_0_0_No, a) = 0 Then
                        ' Stage 1 draws only enemy 55 from this pool, using the leftmost cell at x
                        ' = 0.
                        If m_Back_No = 1 And cTeki1_1_V1_10_Val0_0_0_No = 55 Then
                            Dim m As New System.Drawing.Drawing2D.Matrix()
                            m.RotateAt(CType(-90 + ch_Teki1_1_V1_6_Val0_0_0_dr(cTeki1_1_V1_10_Val0_0_0_No, a) * 180 / PI, Integer), New Point(ch_Teki1_1_V1_6_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3 + 8, ch_Teki1_1_V1_6_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11 + 16))
                            Dim G As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            G.Transform = m
                            G.DrawImage(PicS_V_h_0_0_2.Image, New Rectangle(New Point(ch_Teki1_1_V1_6_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3, ch_Teki1_1_V1_6_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11), New Size(16, 16 + 16)), New Rectangle(New Point(0, 0), New Size(16, 16 + 16)), Drawing.GraphicsUnit.Pixel)
                            G.Dispose()
                            m.Dispose()
                        End If
                        ' VB's And binds tighter than Or, so this reads as stage 2 with an enemy
                        ' index in 15–17, 28–30 or exactly 52. And and Or evaluate every operand,
                        ' which has no effect here because all of them are plain comparisons.
                        If m_Back_No = 2 And (cTeki1_1_V1_10_Val0_0_0_No >= 15 And cTeki1_1_V1_10_Val0_0_0_No <= 17 Or cTeki1_1_V1_10_Val0_0_0_No >= 28 And cTeki1_1_V1_10_Val0_0_0_No <= 30 Or cTeki1_1_V1_10_Val0_0_0_No = 52) Then
                            Dim m As New System.Drawing.Drawing2D.Matrix()
                            m.RotateAt(CType(-90 + ch_Teki1_1_V1_6_Val0_0_0_dr(cTeki1_1_V1_10_Val0_0_0_No, a) * 180 / PI, Integer), New Point(ch_Teki1_1_V1_6_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3 + 8, ch_Teki1_1_V1_6_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11 + 16))
                            Dim G As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            G.Transform = m
                            ' Stage 2 shares the x = 0 cell with the stage 1 case above; only the
                            ' enemy set differs.
                            G.DrawImage(PicS_V_h_0_0_2.Image, New Rectangle(New Point(ch_Teki1_1_V1_6_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3, ch_Teki1_1_V1_6_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11), New Size(16, 16 + 16)), New Rectangle(New Point(0, 0), New Size(16, 16 + 16)), Drawing.GraphicsUnit.Pixel)
                            G.Dispose()
                            m.Dispose()
                        End If
                        ' Uses the same enemy set as the stage 2 case, for stage 4.
                        If m_Back_No = 4 And (cTeki1_1_V1_10_Val0_0_0_No >= 15 And cTeki1_1_V1_10_Val0_0_0_No <= 17 Or cTeki1_1_V1_10_Val0_0_0_No >= 28 And cTeki1_1_V1_10_Val0_0_0_No <= 30 Or cTeki1_1_V1_10_Val0_0_0_No = 52) Then
                            Dim m As New System.Drawing.Drawing2D.Matrix()
                            m.RotateAt(CType(-90 + ch_Teki1_1_V1_6_Val0_0_0_dr(cTeki1_1_V1_10_Val0_0_0_No, a) * 180 / PI, Integer), New Point(ch_Teki1_1_V1_6_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3 + 8, ch_Teki1_1_V1_6_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11 + 16))
                            Dim G As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            G.Transform = m
                            ' Stage 4 takes the cell at 3 * 16 = 48.
                            G.DrawImage(PicS_V_h_0_0_2.Image, New Rectangle(New Point(ch_Teki1_1_V1_6_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3, ch_Teki1_1_V1_6_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11), New Size(16, 16 + 16)), New Rectangle(New Point(3 * 16, 0), New Size(16, 16 + 16)), Drawing.GraphicsUnit.Pixel)
                            G.Dispose()
                            m.Dispose()
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Stage 6 uses the cell at x = 32, and stage 8 uses x = 64.
    ''' </summary>
    Public Sub DisplayTeki1_1_V1_10_Val0_0_0(ByVal CanvasWork As Bitmap)

        ' For a stage other than 6 or 8, or an enemy index outside 15–17, 28–30 and 52, every slot
        ' of this pool stays undrawn.
        For cTeki1_1_V1_10_Val0_0_0_No As Integer = 0 To ch_Teki1_1_MAX Step 1
            For a As Integer = 0 To ch_Teki1_1_V1_10_Val0_0_0_MAX Step 1
                ' As in every method, the flag tests come first, so an inactive slot never reaches
                ' the stage checks.
                If ch_Teki1_1_V1_10_Val0_0_0_active(cTeki1_1_V1_10_Val0_0_0_No, a) = 1 Then
                    If ch_Teki1_1_V1_10_Val0_0_0_bonbon(cTeki1_1_V1_10_Val0_0_0_No, a) = 0 Then
                        If m_Back_No = 6 And (cTeki1_1_V1_10_Val0_0_0_No >= 15 And cTeki1_1_V1_10_Val0_0_0_No <= 17 Or cTeki1_1_V1_10_Val0_0_0_No >= 28 And cTeki1_1_V1_10_Val0_0_0_No <= 30 Or cTeki1_1_V1_10_Val0_0_0_No = 52) Then
                            Dim m As New System.Drawing.Drawing2D.Matrix()
                            ' The rotation and pivot follow the same rule as in the first method,
                            ' turning about the box centre at (x + 5, y + 5).
                            m.RotateAt(CType(-90 + ch_Teki1_1_V1_10_Val0_0_0_dr(cTeki1_1_V1_10_Val0_0_0_No, a) * 180 / PI, Integer), New Point(ch_Teki1_1_V1_10_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3 + 8, ch_Teki1_1_V1_10_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11 + 16))
                            Dim G As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            G.Transform = m
                            G.DrawImage(PicS_V_h_0_0_2.Image, New Rectangle(New Point(ch_Teki1_1_V1_10_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3, ch_Teki1_1_V1_10_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11), New Size(16, 16 + 16)), New Rectangle(New Point(2 * 16, 0), New Size(16, 16 + 16)), Drawing.GraphicsUnit.Pixel)
                            G.Dispose()
                            m.Dispose()
                        End If
                        ' The stage 8 case repeats the stage 6 test and differs only in the sheet
                        ' cell it copies.
                        If m_Back_No = 8 And (cTeki1_1_V1_10_Val0_0_0_No >= 15 And cTeki1_1_V1_10_Val0_0_0_No <= 17 Or cTeki1_1_V1_10_Val0_0_0_No >= 28 And cTeki1_1_V1_10_Val0_0_0_No <= 30 Or cTeki1_1_V1_10_Val0_0_0_No = 52) Then
                            Dim m As New System.Drawing.Drawing2D.Matrix()
                            m.RotateAt(CType(-90 + ch_Teki1_1_V1_10_Val0_0_0_dr(cTeki1_1_V1_10_Val0_0_0_No, a) * 180 / PI, Integer), New Point(ch_Teki1_1_V1_10_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3 + 8, ch_Teki1_1_V1_10_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11 + 16))
                            Dim G As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            G.Transform = m
                            G.DrawImage(PicS_V_h_0_0_2.Image, New Rectangle(New Point(ch_Teki1_1_V1_10_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3, ch_Teki1_1_V1_10_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11), New Size(16, 16 + 16)), New Rectangle(New Point(64, 0), New Size(16, 16 + 16)), Drawing.GraphicsUnit.Pixel)
                            G.Dispose()
                            m.Dispose()
                        End If
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' For the V1_12 pool, only stages 1 and 3 with the usual enemy set draw, and any other stage
    ''' draws nothing from it.
    ''' </summary>
    Public Sub DisplayTeki1_1_V1_12_Val0_0_0(ByVal CanvasWork As Bitmap)

        For cTeki1_1_V1_10_Val0_0_0_No As Integer = 0 To ch_Teki1_1_MAX Step 1
            ' The slot bound here is ch_Teki1_1_V1_12_Val0_0_0_MAX, so the V1_12 arrays need a
            ' second dimension reaching it.
            For a As Integer = 0 To ch_Teki1_1_V1_12_Val0_0_0_MAX Step 1
                If ch_Teki1_1_V1_12_Val0_0_0_active(cTeki1_1_V1_10_Val0_0_0_No, a) = 1 Then
                    If ch_Teki1_1_V1_12_Val0_0_0_bonbon(cTeki1_1_V1_10_Val0_0_0_No, a) = 0 Then
                        If m_Back_No = 1 And (cTeki1_1_V1_10_Val0_0_0_No >= 15 And cTeki1_1_V1_10_Val0_0_0_No <= 17 Or cTeki1_1_V1_10_Val0_0_0_No >= 28 And cTeki1_1_V1_10_Val0_0_0_No <= 30 Or cTeki1_1_V1_10_Val0_0_0_No = 52) Then
                            Dim m As New System.Drawing.Drawing2D.Matrix()
                            m.RotateAt(CType(-90 + ch_Teki1_1_V1_12_Val0_0_0_dr(cTeki1_1_V1_10_Val0_0_0_No, a) * 180 / PI, Integer), New Point(ch_Teki1_1_V1_12_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3 + 8, ch_Teki1_1_V1_12_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11 + 16))
                            Dim G As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            G.Transform = m
                            ' Stage 1 uses the cell at 6 * 16 = 96, unlike the V1_6 pool, which
                            ' draws enemy 55 at x = 0 in the same stage.
                            G.DrawImage(PicS_V_h_0_0_2.Image, New Rectangle(New Point(ch_Teki1_1_V1_12_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3, ch_Teki1_1_V1_12_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11), New Size(16, 16 + 16)), New Rectangle(New Point(6 * 16, 0), New Size(16, 16 + 16)), Drawing.GraphicsUnit.Pixel)
                            G.Dispose()
                            m.Dispose()
                        End If
                        If m_Back_No = 3 And (cTeki1_1_V1_10_Val0_0_0_No >= 15 And cTeki1_1_V1_10_Val0_0_0_No <= 17 Or cTeki1_1_V1_10_Val0_0_0_No >= 28 And cTeki1_1_V1_10_Val0_0_0_No <= 30 Or cTeki1_1_V1_10_Val0_0_0_No = 52) Then
                            Dim m As New System.Drawing.Drawing2D.Matrix()
                            m.RotateAt(CType(-90 + ch_Teki1_1_V1_12_Val0_0_0_dr(cTeki1_1_V1_10_Val0_0_0_No, a) * 180 / PI, Integer), New Point(ch_Teki1_1_V1_12_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3 + 8, ch_Teki1_1_V1_12_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11 + 16))
                            Dim G As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            G.Transform = m
                            ' Stage 3 uses the cell at 8 * 16 = 128.
                            G.DrawImage(PicS_V_h_0_0_2.Image, New Rectangle(New Point(ch_Teki1_1_V1_12_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3, ch_Teki1_1_V1_12_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11), New Size(16, 16 + 16)), New Rectangle(New Point(8 * 16, 0), New Size(16, 16 + 16)), Drawing.GraphicsUnit.Pixel)
                            G.Dispose()
                            m.Dispose()
                        End If
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' For the V1_16 pool, stages 5 and 7 draw, reusing the same two cells as the V1_12 pool: 96
    ''' for the lower stage and 128 for the higher.
    ''' </summary>
    Public Sub DisplayTeki1_1_V1_16_Val0_0_0(ByVal CanvasWork As Bitmap)

        For cTeki1_1_V1_10_Val0_0_0_No As Integer = 0 To ch_Teki1_1_MAX Step 1
            For a As Integer = 0 To ch_Teki1_1_V1_16_Val0_0_0_MAX Step 1
                If ch_Teki1_1_V1_16_Val0_0_0_active(cTeki1_1_V1_10_Val0_0_0_No, a) = 1 Then
                    If ch_Teki1_1_V1_16_Val0_0_0_bonbon(cTeki1_1_V1_10_Val0_0_0_No, a) = 0 Then
                        If m_Back_No = 5 And (cTeki1_1_V1_10_Val0_0_0_No >= 15 And cTeki1_1_V1_10_Val0_0_0_No <= 17 Or cTeki1_1_V1_10_Val0_0_0_No >= 28 And cTeki1_1_V1_10_Val0_0_0_No <= 30 Or cTeki1_1_V1_10_Val0_0_0_No = 52) Then
                            Dim m As New System.Drawing.Drawing2D.Matrix()
                            m.RotateAt(CType(-90 + ch_Teki1_1_V1_16_Val0_0_0_dr(cTeki1_1_V1_10_Val0_0_0_No, a) * 180 / PI, Integer), New Point(ch_Teki1_1_V1_16_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3 + 8, ch_Teki1_1_V1_16_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11 + 16))
                            Dim G As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            G.Transform = m
                            ' Stage 5 copies the cell at x = 96.
                            G.DrawImage(PicS_V_h_0_0_2.Image, New Rectangle(New Point(ch_Teki1_1_V1_16_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3, ch_Teki1_1_V1_16_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11), New Size(16, 16 + 16)), New Rectangle(New Point(6 * 16, 0), New Size(16, 16 + 16)), Drawing.GraphicsUnit.Pixel)
                            G.Dispose()
                            m.Dispose()
                        End If
                        ' In stage 7 the V1_10_cs pool is also drawn, for enemies 18 and 19. This
                        ' case covers 15–17, 28–30 and 52, so the two pools never draw for the
                        ' same enemy index.
                        If m_Back_No = 7 And (cTeki1_1_V1_10_Val0_0_0_No >= 15 And cTeki1_1_V1_10_Val0_0_0_No <= 17 Or cTeki1_1_V1_10_Val0_0_0_No >= 28 And cTeki1_1_V1_10_Val0_0_0_No <= 30 Or cTeki1_1_V1_10_Val0_0_0_No = 52) Then
                            Dim m As New System.Drawing.Drawing2D.Matrix()
                            m.RotateAt(CType(-90 + ch_Teki1_1_V1_16_Val0_0_0_dr(cTeki1_1_V1_10_Val0_0_0_No, a) * 180 / PI, Integer), New Point(ch_Teki1_1_V1_16_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3 + 8, ch_Teki1_1_V1_16_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11 + 16))
                            Dim G As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            G.Transform = m
                            ' Stage 7 copies the cell at x = 128, the same cell the V1_10_cs pool
                            ' uses in that stage.
                            G.DrawImage(PicS_V_h_0_0_2.Image, New Rectangle(New Point(ch_Teki1_1_V1_16_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3, ch_Teki1_1_V1_16_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11), New Size(16, 16 + 16)), New Rectangle(New Point(8 * 16, 0), New Size(16, 16 + 16)), Drawing.GraphicsUnit.Pixel)
                            G.Dispose()
                            m.Dispose()
                        End If
                    End If
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' For the V1_20 pool, stages 9 and 10 draw, with the same 96/128 cell pairing.
    ''' </summary>
    Public Sub DisplayTeki1_1_V1_20_Val0_0_0(ByVal CanvasWork As Bitmap)

        For cTeki1_1_V1_10_Val0_0_0_No As Integer = 0 To ch_Teki1_1_MAX Step 1
            For a As Integer = 0 To ch_Teki1_1_V1_20_Val0_0_0_MAX Step 1
                If ch_Teki1_1_V1_20_Val0_0_0_active(cTeki1_1_V1_10_Val0_0_0_No, a) = 1 Then
                    If ch_Teki1_1_V1_20_Val0_0_0_bonbon(cTeki1_1_V1_10_Val0_0_0_No, a) = 0 Then
                        ' The enemy set matches every other grouped case in this class, so
                        ' changing it means editing each such condition separately.
                        If m_Back_No = 9 And (cTeki1_1_V1_10_Val0_0_0_No >= 15 And cTeki1_1_V1_10_Val0_0_0_No <= 17 Or cTeki1_1_V1_10_Val0_0_0_No >= 28 And cTeki1_1_V1_10_Val0_0_0_No <= 30 Or cTeki1_1_V1_10_Val0_0_0_No = 52) Then
                            Dim m As New System.Drawing.Drawing2D.Matrix()
                            m.RotateAt(CType(-90 + ch_Teki1_1_V1_20_Val0_0_0_dr(cTeki1_1_V1_10_Val0_0_0_No, a) * 180 / PI, Integer), New Point(ch_Teki1_1_V1_20_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3 + 8, ch_Teki1_1_V1_20_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11 + 16))
                            Dim G As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            G.Transform = m
                            ' Stage 9 copies the cell at x = 96.
                            G.DrawImage(PicS_V_h_0_0_2.Image, New Rectangle(New Point(ch_Teki1_1_V1_20_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3, ch_Teki1_1_V1_20_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11), New Size(16, 16 + 16)), New Rectangle(New Point(6 * 16, 0), New Size(16, 16 + 16)), Drawing.GraphicsUnit.Pixel)
                            G.Dispose()
                            m.Dispose()
                        End If
                        If m_Back_No = 10 And (cTeki1_1_V1_10_Val0_0_0_No >= 15 And cTeki1_1_V1_10_Val0_0_0_No <= 17 Or cTeki1_1_V1_10_Val0_0_0_No >= 28 And cTeki1_1_V1_10_Val0_0_0_No <= 30 Or cTeki1_1_V1_10_Val0_0_0_No = 52) Then
                            Dim m As New System.Drawing.Drawing2D.Matrix()
                            m.RotateAt(CType(-90 + ch_Teki1_1_V1_20_Val0_0_0_dr(cTeki1_1_V1_10_Val0_0_0_No, a) * 180 / PI, Integer), New Point(ch_Teki1_1_V1_20_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3 + 8, ch_Teki1_1_V1_20_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11 + 16))
                            Dim G As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                            G.Transform = m
                            ' Stage 10 copies the cell at x = 128. Each method hard-codes its own
                            ' offsets, so a change to the sheet's layout must be repeated in every
                            ' one of them.
                            G.DrawImage(PicS_V_h_0_0_2.Image, New Rectangle(New Point(ch_Teki1_1_V1_20_Val0_0_0_x(cTeki1_1_V1_10_Val0_0_0_No, a) - 3, ch_Teki1_1_V1_20_Val0_0_0_y(cTeki1_1_V1_10_Val0_0_0_No, a) - 11), New Size(16, 16 + 16)), New Rectangle(New Point(8 * 16, 0), New Size(16, 16 + 16)), Drawing.GraphicsUnit.Pixel)
                            G.Dispose()
                            m.Dispose()
                        End If
                    End If
                End If
            Next
        Next
    End Sub


End Class
