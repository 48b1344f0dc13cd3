' Three Form1 routines each draw one group of sprites onto the caller's CanvasWork bitmap: shots
' with their hit particles, laser segments with their particles, and lock marks. They only read
' positions, angles, sizes and active flags from shared Form1 arrays that other code fills. They
' choose images and variants from the shared fields m_Jiki_No, m_Back_No and m_GameTime. The
' routines do not call each other, so the caller sets their order and therefore which layer lands
' on top. Drawing changes state in one way: a one-shot flash flag moves from 1 to 2 once its flash
' is drawn.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region " Windows フォーム デザイナで生成されたコード "

#End Region

#Region "Jiki"
    ''' <summary>
    ''' Odd m_Back_No values use DisplayJikiShot1_1_Ptn1_1 for the whole 201..4000 window. Even
    ''' values use it only up to 1100 and draw the 80 shot slots inline from 1101 to 4000. Values
    ''' outside 1..10 draw no shots, but they still reach the explosion pass at the end.
    ''' </summary>
    Public Sub DisplayJikiShot1_1(ByVal CanvasWork As Bitmap)
        ' The window bounds are inclusive. A frame at m_GameTime 200 or 4001 draws no shots
        ' through this branch.
        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
            If m_GameTime >= 201 And m_GameTime <= 4000 Then
                DisplayJikiShot1_1_Ptn1_1(CanvasWork)
            End If
        End If
        If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
            If m_GameTime >= 201 And m_GameTime <= 1100 Then
                DisplayJikiShot1_1_Ptn1_1(CanvasWork)
            End If
            ' This window starts exactly where the 1100 window above ends, so each even-background
            ' frame in 201..4000 takes exactly one of the two paths.
            If m_GameTime >= 1101 And m_GameTime <= 4000 Then
                Dim GrDest As Graphics
                Dim i As Integer
                ' Only m_Jiki_No values 1, 2 and 3 draw anything here. The three branches differ
                ' only in how the destination rectangle is sized.
                If m_Jiki_No = 1 Then
                    For i = 0 To 79
                        If ch_Jiki1_1_Shot1_1_3Wt1_1_Active(i) = 1 Then
                            Dim matrix As New System.Drawing.Drawing2D.Matrix
                            ' The angle is π/2 + Dr in radians, converted to degrees for RotateAt.
                            ' Dr = 0 gives 90°, and Dr = -π/2 gives 0°. The pivot (Px+15, Py+15)
                            ' is 5 px right of and 27 px above the centre of the 40×64 destination
                            ' rectangle below, so the sprite swings around that point rather than
                            ' its own middle.
                            matrix.RotateAt(CSng((1.5707963267948966 + ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i)) * 180 / PI), New Point(ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 15, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) + 15))
                            ' A fresh Graphics is made for each shot so that each shot gets its
                            ' own Transform. It is disposed, together with the matrix, before the
                            ' next slot is handled.
                            GrDest = Graphics.FromImage(CanvasWork)
                            GrDest.Transform = matrix
                            ' The source strip is cut into 40 px wide frames. The single index
                            ' ch_Jiki1_1_Shot1_1_3Wt1_1_No picks the same frame for every shot,
                            ' and the height is 64.
                            GrDest.DrawImage(PicMyshot1y_R1_1_e1_1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) - 5, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 5), New Size(40, 64)), New Rectangle(New Point(40 * ch_Jiki1_1_Shot1_1_3Wt1_1_No, 0), New Size(40, 64)), GraphicsUnit.Pixel)
                            ' The flash is drawn while the rotation is still set, so it turns with
                            ' the shot. It is drawn only if the global switch is on and this
                            ' slot's flag is exactly 1.
                            If m_Shot_Stf_On = 1 Then
                                If ch_Jiki1_1_Shot1_1_3Wt1_1_Stf(i) = 1 Then
                                    ' These three calls lay two 16×50 images 10 px either side of
                                    ' Px+7, plus a narrower 12×50 image at Px+9 that starts 6 px
                                    ' higher.
                                    GrDest.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 7 + 10, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                                    GrDest.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 7 - 10, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                                    GrDest.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 9, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 10 - 6, 12, 50)
                                    ' Setting the flag to 2 makes the flash a single-frame event.
                                    ' Later frames skip it until other code sets the flag back to
                                    ' 1.
                                    ch_Jiki1_1_Shot1_1_3Wt1_1_Stf(i) = 2
                                End If
                            End If
                            GrDest.Dispose()
                            matrix.Dispose()
                        End If
                    Next
                End If
                If m_Jiki_No = 2 Then
                    For i = 0 To 79
                        If ch_Jiki1_1_Shot1_1_3Wt1_1_Active(i) = 1 Then
                            Dim matrix As New System.Drawing.Drawing2D.Matrix
                            matrix.RotateAt(CSng((1.5707963267948966 + ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i)) * 180 / PI), New Point(ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 15, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) + 15))
                            GrDest = Graphics.FromImage(CanvasWork)
                            GrDest.Transform = matrix
                            ' Sz shrinks the 40×64 destination and shifts it by half of Sz, so the
                            ' shot stays centred. For example, Sz = 10 gives a 30×54 rectangle at
                            ' (Px, Py) instead of 40×64 at (Px-5, Py-5). CInt rounds the
                            ' half-offset when Sz is odd. The source frame stays full size, so the
                            ' image is scaled down.
                            GrDest.DrawImage(PicMyshot1y_R1_1_e1_1.Image, New Rectangle(New Point(CInt(ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) - 5 + 0.5 * ch_Jiki1_1_Shot1_1_3Wt1_1_Sz(i)), CInt(ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 5 + 0.5 * ch_Jiki1_1_Shot1_1_3Wt1_1_Sz(i))), New Size(40 - ch_Jiki1_1_Shot1_1_3Wt1_1_Sz(i), 64 - ch_Jiki1_1_Shot1_1_3Wt1_1_Sz(i))), New Rectangle(New Point(40 * ch_Jiki1_1_Shot1_1_3Wt1_1_No, 0), New Size(40, 64)), GraphicsUnit.Pixel)
                            If m_Shot_Stf_On = 1 Then
                                If ch_Jiki1_1_Shot1_1_3Wt1_1_Stf(i) = 1 Then
                                    GrDest.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 7 + 10, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                                    GrDest.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 7 - 10, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                                    GrDest.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 9, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 10 - 6, 12, 50)
                                    ch_Jiki1_1_Shot1_1_3Wt1_1_Stf(i) = 2
                                End If
                            End If
                            GrDest.Dispose()
                            matrix.Dispose()
                        End If
                    Next
                End If
                ' This branch is the same as the m_Jiki_No = 2 branch, including the Sz scaling
                ' and the same flash image.
                If m_Jiki_No = 3 Then
                    For i = 0 To 79
                        If ch_Jiki1_1_Shot1_1_3Wt1_1_Active(i) = 1 Then
                            Dim matrix As New System.Drawing.Drawing2D.Matrix
                            matrix.RotateAt(CSng((1.5707963267948966 + ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i)) * 180 / PI), New Point(ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 15, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) + 15))
                            GrDest = Graphics.FromImage(CanvasWork)
                            GrDest.Transform = matrix
                            GrDest.DrawImage(PicMyshot1y_R1_1_e1_1.Image, New Rectangle(New Point(CInt(ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) - 5 + 0.5 * ch_Jiki1_1_Shot1_1_3Wt1_1_Sz(i)), CInt(ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 5 + 0.5 * ch_Jiki1_1_Shot1_1_3Wt1_1_Sz(i))), New Size(40 - ch_Jiki1_1_Shot1_1_3Wt1_1_Sz(i), 64 - ch_Jiki1_1_Shot1_1_3Wt1_1_Sz(i))), New Rectangle(New Point(40 * ch_Jiki1_1_Shot1_1_3Wt1_1_No, 0), New Size(40, 64)), GraphicsUnit.Pixel)
                            If m_Shot_Stf_On = 1 Then
                                If ch_Jiki1_1_Shot1_1_3Wt1_1_Stf(i) = 1 Then
                                    GrDest.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 7 + 10, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                                    GrDest.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 7 - 10, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                                    GrDest.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 9, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 10 - 6, 12, 50)
                                    ch_Jiki1_1_Shot1_1_3Wt1_1_Stf(i) = 2
                                End If
                            End If
                            GrDest.Dispose()
                            matrix.Dispose()
                        End If
                    Next
                End If

            End If
        End If

        '----- Shot1_1 爆発 -----
        If m_GameTime >= 201 Then
            ' The shot explosion particles ignore m_Back_No and have no upper time limit. They are
            ' drawn whenever m_GameTime ≥ 201 and the explosion switch equals 1.
            If m_Teki_Bakuen_On = 1 Then
                Dim GrDest As Graphics
                Dim iii As Integer
                Dim ii As Integer
                Dim i As Integer
                ' The explosion arrays are indexed by enemy (0..ch_Teki1_1_MAX), then by shot slot
                ' (0..79), then by particle (0..3). They must be at least that large in every
                ' dimension.
                For iii = 0 To ch_Teki1_1_MAX
                    For ii = 0 To 79
                        For i = 0 To 3
                            If ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Active(iii, ii, i) = 1 Then
                                GrDest = Graphics.FromImage(CanvasWork)
                                ' Particle i is a square of side 4+2i centred on (Px, Py), with no
                                ' transform applied. For example, i = 0 gives 4×4 at Px-2, and i =
                                ' 3 gives 10×10 at Px-5.
                                GrDest.DrawImage(PicMyshot1ygr_s.Image, ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Px(iii, ii, i) - 2 - i, ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Py(iii, ii, i) - 2 - i, 4 + (2 * i), 4 + (2 * i))
                                GrDest.Dispose()
                            End If
                        Next i
                    Next ii
                Next iii
            End If
        End If
    End Sub
    ''' <summary>
    ''' All laser drawing, including the explosion particles further down, happens only while
    ''' m_Laser_On = 1. Clearing that flag hides any particles still active.
    ''' </summary>
    Public Sub DisplayJiki1_1Ray1_1(ByVal CanvasWork As Bitmap)
        If m_Laser_On = 1 Then
            Dim i As Integer
            Dim ii As Integer
            Dim GrDest As Graphics
            ' The first index is used both for the segment arrays and for ch_Teki1_1_Active, so
            ' each row is tied to one enemy. Rows 0..55 and columns 0..18 must exist in every
            ' array used here.
            For i = 0 To 55
                For ii = 0 To 18
                    ' Columns 0, 17 and 18 are looped over but never drawn. Only 1..16 carry
                    ' visible segments.
                    If ii >= 1 And ii <= 16 Then
                        ' A segment is drawn only if it is active, its enemy is active, and that
                        ' enemy's BonBon value is 0. Any other BonBon value hides the whole row.
                        If sp_bl_1y_Ray2_ww1_active(i, ii) = 1 And ch_Teki1_1_Active(i) = 1 And ch_Teki1_1_BonBon(i) = 0 Then
                            If m_Jiki_No = 1 Then
                                Dim matrix As New System.Drawing.Drawing2D.Matrix
                                ' The angle is 90° plus (Dr + Dr2) converted from radians,
                                ' pivoting on the segment's own point. For example, Dr + Dr2 = π/2
                                ' gives 180°.
                                matrix.RotateAt(CSng(90 + (bl_Ray2_ww1_Dr(i, ii) + bl_Ray2_ww1_Dr2(i, ii)) * 180 / PI), New Point(CInt(sp_bl_1y_Ray2_ww1_x(i, ii)), CInt(sp_bl_1y_Ray2_ww1_y(i, ii))))
                                GrDest = Graphics.FromImage(CanvasWork)
                                GrDest.Transform = matrix
                                ' Each segment is picked from one 16-px-wide column of the laser
                                ' image starting at x = 2. Column 1 takes the 22-px piece at y =
                                ' 0, columns 2..15 take the 26-px piece at y = 50, and column 16
                                ' takes the 22-px piece at y = 128. Every piece is centred on its
                                ' point.
                                If ii = 1 Then
                                    GrDest.DrawImage(PicJ_L_1_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Ray2_ww1_x(i, ii) - 8), CInt(sp_bl_1y_Ray2_ww1_y(i, ii) - 11)), New Size(16, 22)), New Rectangle(New Point(2, 0), New Size(16, 22)), GraphicsUnit.Pixel)
                                End If
                                If ii >= 2 And ii <= 15 Then
                                    GrDest.DrawImage(PicJ_L_1_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Ray2_ww1_x(i, ii) - 8), CInt(sp_bl_1y_Ray2_ww1_y(i, ii) - 13)), New Size(16, 26)), New Rectangle(New Point(2, 50), New Size(16, 26)), GraphicsUnit.Pixel)
                                End If
                                If ii = 16 Then
                                    GrDest.DrawImage(PicJ_L_1_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Ray2_ww1_x(i, ii) - 8), CInt(sp_bl_1y_Ray2_ww1_y(i, ii) - 11)), New Size(16, 22)), New Rectangle(New Point(2, 128), New Size(16, 22)), GraphicsUnit.Pixel)
                                End If
                                ' The flash is a 24×32 image at (x-12, y+3), since -25+40-12 = 3.
                                ' It is drawn under the segment's rotation, and the flag moves to
                                ' 2 so that it appears in one frame only.
                                If bl_Ray2_ww1_stf(i, ii) = 1 Then
                                    GrDest.DrawImage(PicMyshot1ygmb.Image, CInt(sp_bl_1y_Ray2_ww1_x(i, ii) - 12), CInt(sp_bl_1y_Ray2_ww1_y(i, ii) - 25 + 40 - 12), 24, 32)
                                    bl_Ray2_ww1_stf(i, ii) = 2
                                End If
                                GrDest.Dispose()
                                matrix.Dispose()
                            End If
                            ' Compared with m_Jiki_No = 1, this branch changes only the laser
                            ' strip image and the flash image. The geometry is the same.
                            If m_Jiki_No = 2 Then
                                Dim matrix As New System.Drawing.Drawing2D.Matrix
                                matrix.RotateAt(CSng(90 + (bl_Ray2_ww1_Dr(i, ii) + bl_Ray2_ww1_Dr2(i, ii)) * 180 / PI), New Point(CInt(sp_bl_1y_Ray2_ww1_x(i, ii)), CInt(sp_bl_1y_Ray2_ww1_y(i, ii))))
                                GrDest = Graphics.FromImage(CanvasWork)
                                GrDest.Transform = matrix
                                If ii = 1 Then
                                    GrDest.DrawImage(PicJ_L_1_2.Image, New Rectangle(New Point(CInt(sp_bl_1y_Ray2_ww1_x(i, ii) - 8), CInt(sp_bl_1y_Ray2_ww1_y(i, ii) - 11)), New Size(16, 22)), New Rectangle(New Point(2, 0), New Size(16, 22)), GraphicsUnit.Pixel)
                                End If
                                If ii >= 2 And ii <= 15 Then
                                    GrDest.DrawImage(PicJ_L_1_2.Image, New Rectangle(New Point(CInt(sp_bl_1y_Ray2_ww1_x(i, ii) - 8), CInt(sp_bl_1y_Ray2_ww1_y(i, ii) - 13)), New Size(16, 26)), New Rectangle(New Point(2, 50), New Size(16, 26)), GraphicsUnit.Pixel)
                                End If
                                If ii = 16 Then
                                    GrDest.DrawImage(PicJ_L_1_2.Image, New Rectangle(New Point(CInt(sp_bl_1y_Ray2_ww1_x(i, ii) - 8), CInt(sp_bl_1y_Ray2_ww1_y(i, ii) - 11)), New Size(16, 22)), New Rectangle(New Point(2, 128), New Size(16, 22)), GraphicsUnit.Pixel)
                                End If
                                If bl_Ray2_ww1_stf(i, ii) = 1 Then
                                    GrDest.DrawImage(PicMyshot1yg.Image, CInt(sp_bl_1y_Ray2_ww1_x(i, ii) - 12), CInt(sp_bl_1y_Ray2_ww1_y(i, ii) - 25 + 40 - 12), 24, 32)
                                    bl_Ray2_ww1_stf(i, ii) = 2
                                End If
                                GrDest.Dispose()
                                matrix.Dispose()
                            End If
                            ' The geometry is again the same as m_Jiki_No = 1. This branch uses
                            ' its own laser strip and its own flash image.
                            If m_Jiki_No = 3 Then
                                Dim matrix As New System.Drawing.Drawing2D.Matrix
                                matrix.RotateAt(CSng(90 + (bl_Ray2_ww1_Dr(i, ii) + bl_Ray2_ww1_Dr2(i, ii)) * 180 / PI), New Point(CInt(sp_bl_1y_Ray2_ww1_x(i, ii)), CInt(sp_bl_1y_Ray2_ww1_y(i, ii))))
                                GrDest = Graphics.FromImage(CanvasWork)
                                GrDest.Transform = matrix
                                If ii = 1 Then
                                    GrDest.DrawImage(PicJ_L_1_3.Image, New Rectangle(New Point(CInt(sp_bl_1y_Ray2_ww1_x(i, ii) - 8), CInt(sp_bl_1y_Ray2_ww1_y(i, ii) - 11)), New Size(16, 22)), New Rectangle(New Point(2, 0), New Size(16, 22)), GraphicsUnit.Pixel)
                                End If
                                If ii >= 2 And ii <= 15 Then
                                    GrDest.DrawImage(PicJ_L_1_3.Image, New Rectangle(New Point(CInt(sp_bl_1y_Ray2_ww1_x(i, ii) - 8), CInt(sp_bl_1y_Ray2_ww1_y(i, ii) - 13)), New Size(16, 26)), New Rectangle(New Point(2, 50), New Size(16, 26)), GraphicsUnit.Pixel)
                                End If
                                If ii = 16 Then
                                    GrDest.DrawImage(PicJ_L_1_3.Image, New Rectangle(New Point(CInt(sp_bl_1y_Ray2_ww1_x(i, ii) - 8), CInt(sp_bl_1y_Ray2_ww1_y(i, ii) - 11)), New Size(16, 22)), New Rectangle(New Point(2, 128), New Size(16, 22)), GraphicsUnit.Pixel)
                                End If
                                If bl_Ray2_ww1_stf(i, ii) = 1 Then
                                    GrDest.DrawImage(PicMyshot1ygy.Image, CInt(sp_bl_1y_Ray2_ww1_x(i, ii) - 12), CInt(sp_bl_1y_Ray2_ww1_y(i, ii) - 25 + 40 - 12), 24, 32)
                                    bl_Ray2_ww1_stf(i, ii) = 2
                                End If
                                GrDest.Dispose()
                                matrix.Dispose()
                            End If
                        End If
                    End If
                Next
            Next
            '----- Ray Exp -----
            Dim iii As Integer
            ' In this nested loop, iii is the row index and i is reused as the particle number
            ' 0..7. Unlike the segments above, these particles are not filtered by enemy state.
            For iii = 0 To 55
                For ii = 0 To 18
                    For i = 0 To 7
                        If ii >= 1 And ii <= 16 Then
                            If ch_Jiki1_1_Stb1_1_RayShot1_1_Active(iii, ii, i) = 1 Then
                                If m_Jiki_No = 1 Then
                                    GrDest = Graphics.FromImage(CanvasWork)
                                    ' Particle i is a square of side 2i centred on (Px, Py). For
                                    ' example, i = 7 gives 14×14 at Px-7, and i = 0 gives a 0×0
                                    ' rectangle. m_Jiki_No chooses among three images, and the
                                    ' sizes are the same for each.
                                    GrDest.DrawImage(PicMyshot1ygb.Image, ch_Jiki1_1_Stb1_1_RayShot1_1_Px(iii, ii, i) - i, ch_Jiki1_1_Stb1_1_RayShot1_1_Py(iii, ii, i) - i, (2 * i), 2 * i)
                                    GrDest.Dispose()
                                End If
                                If m_Jiki_No = 2 Then
                                    GrDest = Graphics.FromImage(CanvasWork)
                                    GrDest.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Stb1_1_RayShot1_1_Px(iii, ii, i) - i, ch_Jiki1_1_Stb1_1_RayShot1_1_Py(iii, ii, i) - i, (2 * i), 2 * i)
                                    GrDest.Dispose()
                                End If
                                If m_Jiki_No = 3 Then
                                    GrDest = Graphics.FromImage(CanvasWork)
                                    GrDest.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Stb1_1_RayShot1_1_Px(iii, ii, i) - i, ch_Jiki1_1_Stb1_1_RayShot1_1_Py(iii, ii, i) - i, (2 * i), 2 * i)
                                    GrDest.Dispose()
                                End If
                            End If
                        End If
                    Next i
                Next ii
            Next iii
        End If
    End Sub
    ''' <summary>
    ''' Draws one lock mark for each enemy whose lock slot is active. The visible window ends at
    ''' 3900, earlier than the 4000 used for shots.
    ''' </summary>
    Public Sub DisplayJiki1_1LockMark1_1(ByVal CanvasWork As Bitmap)
        If m_Lock_On = 1 Then
            If m_GameTime >= 201 And m_GameTime <= 3900 Then
                Dim i As Integer
                For i = 0 To ch_Teki1_1_MAX
                    If ch_Jiki1_1_Lock1_1_Active(i) = 1 Then
                        ' BonBon_Cnt must be between 0 and 20 inclusive. Inside that range it
                        ' shrinks the mark, and outside it the mark is not drawn at all.
                        If ch_Teki1_1_BonBon_Cnt(i) >= 0 And ch_Teki1_1_BonBon_Cnt(i) <= 20 Then
                            If m_Jiki_No = 1 Then
                                ' Odd backgrounds spin the mark, and even backgrounds draw it
                                ' without rotation. Only the image differs between the three
                                ' m_Jiki_No branches.
                                If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                                    Dim GrDest As Graphics
                                    Dim matrix As New System.Drawing.Drawing2D.Matrix
                                    ' Each step of cn turns the mark by 360/20 = 18°. For example,
                                    ' cn = 10 gives 180°, and cn = 20 gives a full turn. The pivot
                                    ' is the lock point itself.
                                    matrix.RotateAt(CInt(360 / 20 * ch_Jiki1_1_Lock1_1_cn(i)), New Point(ch_Jiki1_1_Lock1_1_x(i), ch_Jiki1_1_Lock1_1_y(i)))
                                    GrDest = Graphics.FromImage(CanvasWork)
                                    GrDest.Transform = matrix
                                    ' The mark is a square of side 4·(cn − BonBon_Cnt) centred on
                                    ' (x, y). For example, cn = 10 and BonBon_Cnt = 0 give 40×40
                                    ' at x-20, and BonBon_Cnt = 5 gives 20×20 at x-10.
                                    GrDest.DrawImage(PicLockMk1_1.Image, CInt(ch_Jiki1_1_Lock1_1_x(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + (2 * ch_Teki1_1_BonBon_Cnt(i))), CInt(ch_Jiki1_1_Lock1_1_y(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + (2 * ch_Teki1_1_BonBon_Cnt(i))), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i))
                                    GrDest.Dispose()
                                    matrix.Dispose()
                                Else
                                    ' This is the unrotated path for even backgrounds. Its size
                                    ' and position formula is the same as the rotated path, so the
                                    ' two cases look alike apart from the spin.
                                    Dim GrDest As Graphics = Graphics.FromImage(CanvasWork)
                                    GrDest.DrawImage(PicLockMk1_1.Image, CInt(ch_Jiki1_1_Lock1_1_x(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + (2 * ch_Teki1_1_BonBon_Cnt(i))), CInt(ch_Jiki1_1_Lock1_1_y(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + (2 * ch_Teki1_1_BonBon_Cnt(i))), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i))
                                    GrDest.Dispose()
                                End If
                            End If
                            ' This branch is the same as m_Jiki_No = 1 but uses the second lock
                            ' image.
                            If m_Jiki_No = 2 Then
                                If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                                    Dim GrDest As Graphics
                                    Dim matrix As New System.Drawing.Drawing2D.Matrix
                                    matrix.RotateAt(CInt(360 / 20 * ch_Jiki1_1_Lock1_1_cn(i)), New Point(ch_Jiki1_1_Lock1_1_x(i), ch_Jiki1_1_Lock1_1_y(i)))
                                    GrDest = Graphics.FromImage(CanvasWork)
                                    GrDest.Transform = matrix
                                    GrDest.DrawImage(PicLockMk1_2.Image, CInt(ch_Jiki1_1_Lock1_1_x(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + (2 * ch_Teki1_1_BonBon_Cnt(i))), CInt(ch_Jiki1_1_Lock1_1_y(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + (2 * ch_Teki1_1_BonBon_Cnt(i))), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i))
                                    GrDest.Dispose()
                                    matrix.Dispose()
                                Else
                                    Dim GrDest As Graphics = Graphics.FromImage(CanvasWork)
                                    GrDest.DrawImage(PicLockMk1_2.Image, CInt(ch_Jiki1_1_Lock1_1_x(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + (2 * ch_Teki1_1_BonBon_Cnt(i))), CInt(ch_Jiki1_1_Lock1_1_y(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + (2 * ch_Teki1_1_BonBon_Cnt(i))), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i))
                                    GrDest.Dispose()
                                End If
                            End If
                            ' This branch is the same as m_Jiki_No = 1 but uses the third lock
                            ' image.
                            If m_Jiki_No = 3 Then
                                If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                                    Dim GrDest As Graphics
                                    Dim matrix As New System.Drawing.Drawing2D.Matrix
                                    matrix.RotateAt(CInt(360 / 20 * ch_Jiki1_1_Lock1_1_cn(i)), New Point(ch_Jiki1_1_Lock1_1_x(i), ch_Jiki1_1_Lock1_1_y(i)))
                                    GrDest = Graphics.FromImage(CanvasWork)
                                    GrDest.Transform = matrix
                                    GrDest.DrawImage(PicLockMk1_3.Image, CInt(ch_Jiki1_1_Lock1_1_x(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + (2 * ch_Teki1_1_BonBon_Cnt(i))), CInt(ch_Jiki1_1_Lock1_1_y(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + (2 * ch_Teki1_1_BonBon_Cnt(i))), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i))
                                    GrDest.Dispose()
                                    matrix.Dispose()
                                Else
                                    Dim GrDest As Graphics = Graphics.FromImage(CanvasWork)
                                    GrDest.DrawImage(PicLockMk1_3.Image, CInt(ch_Jiki1_1_Lock1_1_x(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + (2 * ch_Teki1_1_BonBon_Cnt(i))), CInt(ch_Jiki1_1_Lock1_1_y(i) - 2 * ch_Jiki1_1_Lock1_1_cn(i) + (2 * ch_Teki1_1_BonBon_Cnt(i))), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i), 4 * ch_Jiki1_1_Lock1_1_cn(i) - 4 * ch_Teki1_1_BonBon_Cnt(i))
                                    GrDest.Dispose()
                                End If
                            End If
                        End If
                    End If
                Next i
            End If
        End If
    End Sub
#End Region


End Class
