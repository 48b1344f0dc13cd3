' Draws three groups of laser segments onto a shared bitmap. Each segment is a 40 by 50 tile cut
' from one strip image and rotated about its own centre by a per-segment angle. A segment can also
' get a one-call 64 by 64 sparkle that spins about a point 46 pixels below it. All three methods
' read position, angle, active and sparkle-flag arrays held elsewhere in Form1, and the only thing
' they change is the sparkle flags, which move from 1 to 2 once drawn. Each segment opens and
' disposes its own Graphics and Matrix, so only the pixels already on the bitmap carry from one
' draw to the next.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	
	
	''' <summary>
	''' Draws the first group for each xpL 0 to 55 and ww 1 to 16 whose active entry is 1 and whose
	''' ch_Teki1_1_Active(xpL) is 1. It runs only while m_GameTime is 201 to 4300, m_Back_No is at
	''' least 1 and m_Laser_On is 1. The tile column follows m_Back_No, and a value above 10 matches
	''' no branch, so no tile is drawn but the sparkle still runs.
	''' </summary>
	Public Sub DisplayTeki1_1Ray0_0(ByVal CanvasWork As Bitmap)
		
        '16額縁(007)邪魔者ビーム。201900036 追加。
        If m_GameTime >= 201 And m_GameTime <= 4300 And m_Back_No >= 1 Then '1面更新で更新.

            ' m_Laser_On must be exactly 1; any other value skips all drawing, and sparkle flags
            ' already at 1 stay at 1 for a later call.
            If m_Laser_On = 1 Then

                Dim xpL As Integer
                ' xpL covers 0 to 55, so every array indexed by it here needs at least 56 entries
                ' in its first dimension.
                For xpL = 0 To 55

                    Dim ww As Integer


                    ' ww runs 0 to 18, but the guard below keeps only 1 to 16, so 0, 17 and 18 are
                    ' skipped even when active. Of the kept values, 15 and 16 match no tile
                    ' branch, so for them only the sparkle can appear.
                    For ww = 0 To 18

                        '201900056 追加.
                        '16額縁(007)レイザーを抑制.
                        ' 複数弾のいちばん左.
                        '画面左上の座標まで反射するレイザー追加.
                        If ww >= 1 And ww <= 16 Then
                            '201900056 追加.

                            If sp_bl_1y_Teki1_1_Ray0_0_ww0_0_active(xpL, ww) = 1 And ch_Teki1_1_Active(xpL) = 1 Then
                                '201900056 追加.
                                If m_Jiki_No >= 1 Then

                                    ' CanvasWork2 is the same Bitmap object the caller passed, not
                                    ' a copy, so every draw lands on the caller's canvas.
                                    Dim CanvasWork2 As Bitmap = CanvasWork
                                    Dim GH2 As Graphics

                                    '回転(座標.X, 座標.Y)

                                    'この書式は必須.

                                    Dim Mtx2 As New System.Drawing.Drawing2D.Matrix()
                                    ' The angle is 270 degrees plus Dr + Dr2 converted from
                                    ' radians. For example, a sum of π/2 gives 270 + 90 = 360, the
                                    ' tile's unrotated orientation, and a sum of 0 gives 270. The
                                    ' pivot (x, y) is the centre of the destination rectangle
                                    ' below, which spans x - 20 to x + 20 and y - 25 to y + 25, so
                                    ' the tile turns in place.
                                    Mtx2.RotateAt(CSng(270 + (bl_Teki1_1_Ray0_0_ww0_0_Dr(xpL, ww) + bl_Teki1_1_Ray0_0_ww0_0_Dr2(xpL, ww)) * 180 / Math.PI), New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(xpL, ww)), CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(xpL, ww))))
                                    ' A fresh Graphics per segment starts with an identity
                                    ' transform, so the rotation set next applies only to this
                                    ' segment's tile.
                                    GH2 = System.Drawing.Graphics.FromImage(CanvasWork2)
                                    GH2.Transform = Mtx2

                                    ' Tile column by m_Back_No: 1 reads x = 0, 3 reads 40, 5 reads
                                    ' 80, 7 reads 120, 9 reads 160, and the even values 2 to 10
                                    ' share x = 0. Within a column, ww = 1 reads row 670 and ww =
                                    ' 2 reads row 610.
                                    If m_Back_No = 1 Then
                                        ' Source and destination are both 40 by 50 pixels, so the
                                        ' tile is copied without scaling and only the rotation
                                        ' changes it.
                                        If ww = 1 Then
                                            GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(xpL, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(xpL, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(0, 670), New Size(40, 50)), GraphicsUnit.Pixel)
                                        End If
                                        If ww = 2 Then
                                            GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(xpL, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(xpL, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(0, 610), New Size(40, 50)), GraphicsUnit.Pixel)
                                        End If
                                        If ww >= 3 And ww <= 14 Then
                                            ' The source row moves up 50 pixels per segment. ww =
                                            ' 3 reads y = 560, and ww = 14 reads y = 10.
                                            GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(xpL, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(xpL, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(0, 560 - 50 * (ww - 3)), New Size(40, 50)), GraphicsUnit.Pixel)
                                        End If
                                    End If

                                    If m_Back_No = 3 Then
                                        If ww = 1 Then
                                            GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(xpL, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(xpL, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(40, 670), New Size(40, 50)), GraphicsUnit.Pixel)
                                        End If
                                        If ww = 2 Then
                                            GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(xpL, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(xpL, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(40, 610), New Size(40, 50)), GraphicsUnit.Pixel)
                                        End If
                                        If ww >= 3 And ww <= 14 Then
                                            GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(xpL, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(xpL, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(40, 560 - 50 * (ww - 3)), New Size(40, 50)), GraphicsUnit.Pixel)
                                        End If
                                    End If

                                    If m_Back_No = 5 Then
                                        If ww = 1 Then
                                            GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(xpL, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(xpL, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(80, 670), New Size(40, 50)), GraphicsUnit.Pixel)
                                        End If
                                        If ww = 2 Then
                                            GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(xpL, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(xpL, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(80, 610), New Size(40, 50)), GraphicsUnit.Pixel)
                                        End If
                                        If ww >= 3 And ww <= 14 Then
                                            GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(xpL, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(xpL, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(80, 560 - 50 * (ww - 3)), New Size(40, 50)), GraphicsUnit.Pixel)
                                        End If
                                    End If

                                    If m_Back_No = 7 Then
                                        If ww = 1 Then
                                            GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(xpL, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(xpL, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(120, 670), New Size(40, 50)), GraphicsUnit.Pixel)
                                        End If
                                        If ww = 2 Then
                                            GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(xpL, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(xpL, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(120, 610), New Size(40, 50)), GraphicsUnit.Pixel)
                                        End If
                                        If ww >= 3 And ww <= 14 Then
                                            GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(xpL, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(xpL, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(120, 560 - 50 * (ww - 3)), New Size(40, 50)), GraphicsUnit.Pixel)
                                        End If
                                    End If

                                    If m_Back_No = 9 Then
                                        If ww = 1 Then
                                            ' The stage 9 sprite column is 160.
                                            GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(xpL, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(xpL, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(160, 670), New Size(40, 50)), GraphicsUnit.Pixel)
                                        End If
                                        If ww = 2 Then
                                            GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(xpL, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(xpL, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(160, 610), New Size(40, 50)), GraphicsUnit.Pixel)
                                        End If
                                        If ww >= 3 And ww <= 14 Then
                                            GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(xpL, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(xpL, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(160, 560 - 50 * (ww - 3)), New Size(40, 50)), GraphicsUnit.Pixel)
                                        End If
                                    End If


                                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                                        If ww = 1 Then
                                            GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(xpL, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(xpL, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(0, 670), New Size(40, 50)), GraphicsUnit.Pixel)
                                        End If
                                        If ww = 2 Then
                                            GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(xpL, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(xpL, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(0, 610), New Size(40, 50)), GraphicsUnit.Pixel)
                                        End If
                                        If ww >= 3 And ww <= 14 Then
                                            GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(xpL, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(xpL, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(0, 560 - 50 * (ww - 3)), New Size(40, 50)), GraphicsUnit.Pixel)
                                        End If
                                    End If
                                    ' The Graphics and Matrix are released here, before the
                                    ' sparkle opens its own, so within this method only one
                                    ' Graphics is open on the bitmap at a time.
                                    GH2.Dispose()
                                    Mtx2.Dispose()

                                    ' stf works as a one-shot trigger: at 1 the sparkle is drawn
                                    ' on this call and the flag is set to 2, so it shows for a
                                    ' single call unless something sets it back to 1. Any value
                                    ' other than 1 draws nothing.
                                    If bl_Teki1_1_Ray0_0_ww0_0_stf(xpL, ww) = 1 Then
                                        Dim CanvasWork0 As Bitmap = CanvasWork
                                        Dim GH0 As Graphics
                                        Dim Mtx0 As New System.Drawing.Drawing2D.Matrix()
                                        ' The sparkle spins -36 degrees per unit of m_GameTime,
                                        ' one full turn every 10 units. For example, m_GameTime =
                                        ' 205 gives -7380, which equals -180 mod 360, a half turn.
                                        ' The pivot is (x, y + 46), since -40 + 86 = 46.
                                        Mtx0.RotateAt(-36 * m_GameTime, New Point(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(xpL, ww), sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(xpL, ww) - 40 + 86))
                                        GH0 = System.Drawing.Graphics.FromImage(CanvasWork0)

                                        GH0.Transform = Mtx0
                                        ' The sparkle is 64 pixels and the -32 offsets are half of
                                        ' it, so it stays centred on the pivot (x, y + 46).
                                        GH0.DrawImage(PicB_Laser0_0_1_Fs0_0_1.Image, CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(xpL, ww) - 32), CInt(sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(xpL, ww) - 32 - 40 + 86), 64, 64)
                                        GH0.Dispose()
                                        Mtx0.Dispose()
                                        ' Setting 2 here stops the sparkle from being drawn again
                                        ' on the next call for the same segment.
                                        bl_Teki1_1_Ray0_0_ww0_0_stf(xpL, ww) = 2
                                    End If 'If bl_Teki1_1_Ray0_0_ww0_0_stf(xpL, ww) = 1 Then
                                End If
                                '201900056 追加.
                            End If
                        End If
                        '201900056 追加.

                    Next 'ww

                Next 'xpL

            End If 'If m_Laser_On = 1 Then

        End If 'If m_GameTime >= 201 And m_GameTime <= 4300 And m_Back_No >= 1 Then
	End Sub
	
	''' <summary>
	''' Draws the second group over the same xpL and ww ranges, but only when m_Back_No is 2, 4, 6,
	''' 8 or 10, and without the ch_Teki1_1_Active check used by the first group. It always reads
	''' tile column 0, and its sparkle spins the opposite way.
	''' </summary>
	Public Sub DisplayTeki1_1Ray0_1(ByVal CanvasWork As Bitmap)
		
        '16額縁(007)邪魔者ビーム。201900036 追加。
        If m_GameTime >= 201 And m_GameTime <= 4300 And (m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10) Then '1面更新で更新.

            ' As in the first group, nothing is drawn unless m_Laser_On is exactly 1.
            If m_Laser_On = 1 Then

                Dim xpL As Integer
                For xpL = 0 To 55

                    Dim ww As Integer


                    ' Only ww 1 to 16 pass the guard below, and 15 and 16 have no tile branch.
                    For ww = 0 To 18

                        '201900056 追加.
                        '16額縁(007)レイザーを抑制.
                        ' 複数弾のいちばん左.
                        '画面左上の座標まで反射するレイザー追加.
                        If ww >= 1 And ww <= 16 Then
                            '201900056 追加.

                            If sp_bl_1y_Teki1_1_Ray0_1_ww0_0_active(xpL, ww) = 1 Then
                                '201900056 追加.
                                If m_Jiki_No >= 1 Then

                                    ' CanvasWork2 is the same Bitmap object as CanvasWork, so
                                    ' drawing here writes to the caller's canvas.
                                    Dim CanvasWork2 As Bitmap = CanvasWork
                                    Dim GH2 As Graphics

                                    '回転(座標.X, 座標.Y)

                                    'この書式は必須.

                                    Dim Mtx2 As New System.Drawing.Drawing2D.Matrix()
                                    ' The angle rule matches the first group: 270 plus Dr + Dr2
                                    ' converted from radians to degrees, turned about the tile
                                    ' centre (x, y).
                                    Mtx2.RotateAt(CSng(270 + (bl_Teki1_1_Ray0_1_ww0_0_Dr(xpL, ww) + bl_Teki1_1_Ray0_1_ww0_0_Dr2(xpL, ww)) * 180 / Math.PI), New Point(CInt(sp_bl_1y_Teki1_1_Ray0_1_ww0_0_x(xpL, ww)), CInt(sp_bl_1y_Teki1_1_Ray0_1_ww0_0_y(xpL, ww))))
                                    GH2 = System.Drawing.Graphics.FromImage(CanvasWork2)
                                    GH2.Transform = Mtx2

                                    ' Row choice matches the first group's column 0: ww = 1 reads
                                    ' row 670 and ww = 2 reads row 610.
                                    If ww = 1 Then
                                        GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_1_ww0_0_x(xpL, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_1_ww0_0_y(xpL, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(0, 670), New Size(40, 50)), GraphicsUnit.Pixel)
                                    End If
                                    If ww = 2 Then
                                        GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_1_ww0_0_x(xpL, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_1_ww0_0_y(xpL, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(0, 610), New Size(40, 50)), GraphicsUnit.Pixel)
                                    End If
                                    If ww >= 3 And ww <= 14 Then
                                        ' Same rows as Ray0_0: ww = 3 reads y = 560, and each
                                        ' later segment reads 50 pixels higher.
                                        GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_1_ww0_0_x(xpL, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_1_ww0_0_y(xpL, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(0, 560 - 50 * (ww - 3)), New Size(40, 50)), GraphicsUnit.Pixel)
                                    End If
                                    ' These are released before the sparkle check, so each
                                    ' Graphics on the bitmap is closed before the next one opens.
                                    GH2.Dispose()
                                    Mtx2.Dispose()
                                End If

                                ' This check sits outside the m_Jiki_No test, unlike in the first
                                ' group. So the sparkle can be drawn, and its flag moved to 2,
                                ' even when m_Jiki_No is below 1 and no tile was drawn.
                                If bl_Teki1_1_Ray0_1_ww0_0_stf(xpL, ww) = 1 Then
                                    Dim CanvasWork0 As Bitmap = CanvasWork
                                    Dim GH0 As Graphics
                                    Dim Mtx0 As New System.Drawing.Drawing2D.Matrix()
                                    ' This spins +36 degrees per unit of m_GameTime, the mirror of
                                    ' the first group's -36. For example, m_GameTime = 205 gives
                                    ' 7380, also a half turn, but the spin runs the other way as
                                    ' time advances. The pivot is again (x, y + 46).
                                    Mtx0.RotateAt(36 * m_GameTime, New Point(sp_bl_1y_Teki1_1_Ray0_1_ww0_0_x(xpL, ww), sp_bl_1y_Teki1_1_Ray0_1_ww0_0_y(xpL, ww) - 40 + 86))
                                    GH0 = System.Drawing.Graphics.FromImage(CanvasWork0)

                                    GH0.Transform = Mtx0
                                    ' The -32 offsets centre the 64 by 64 sparkle on the pivot, so
                                    ' the rotation keeps it in place.
                                    GH0.DrawImage(PicB_Laser0_0_1_Fs0_0_1.Image, CInt(sp_bl_1y_Teki1_1_Ray0_1_ww0_0_x(xpL, ww) - 32), CInt(sp_bl_1y_Teki1_1_Ray0_1_ww0_0_y(xpL, ww) - 32 - 40 + 86), 64, 64)
                                    GH0.Dispose()
                                    Mtx0.Dispose()
                                    ' One-shot: the sparkle appears on the call where the flag is
                                    ' 1 and not again until the flag is reset.
                                    bl_Teki1_1_Ray0_1_ww0_0_stf(xpL, ww) = 2
                                End If 'If bl_Teki1_1_Ray0_1_ww0_0_stf(xpL, ww) = 1 Then
                            End If
                        End If
                        '201900056 追加.

                    Next 'ww

                Next 'xpL

            End If 'If m_Laser_On = 1 Then

        End If 'If m_GameTime >= 201 And m_GameTime <= 4300 And (m_Back_No = 2 Or ... Or m_Back_No = 10) Then
	End Sub
	
	''' <summary>
	''' Draws the third group, whose arrays add a middle index yj, from 0 to
	''' ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX, between xpL and ww. Gating matches the first group
	''' (m_GameTime 201 to 4300, m_Back_No at least 1, m_Laser_On 1), but there is no
	''' ch_Teki1_1_Active check and the tile column is always 0. yj also sets the sparkle's spin: 0
	''' to 2 turn one way, 3 to 5 the other, and higher yj draw no sparkle.
	''' </summary>
	Public Sub DisplayTeki1_1Ray0_0_0(ByVal CanvasWork As Bitmap)
		
        '16額縁(007)邪魔者ビーム。201900036 追加。
        If m_GameTime >= 201 And m_GameTime <= 4300 And m_Back_No >= 1 Then '1面更新で更新.

            ' Nothing is drawn, and no sparkle flag changes, unless m_Laser_On is exactly 1.
            If m_Laser_On = 1 Then

                Dim xpL As Integer
                For xpL = 0 To 55

                    ' yj is typed Object, so under Option Strict Off each array index and each
                    ' comparison on yj is converted at run time. The loop bound is read once when
                    ' the loop starts, so changing the MAX value during the loop does not alter
                    ' it.
                    Dim yj As Object
                    For yj = 0 To ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX
                        Dim ww As Integer


                        ' As in the other groups, only ww 1 to 16 survive the guard below, and 15
                        ' and 16 draw no tile.
                        For ww = 0 To 18

                            '201900056 追加.
                            '16額縁(007)レイザーを抑制.
                            ' 複数弾のいちばん左.
                            '画面左上の座標まで反射するレイザー追加.
                            If ww >= 1 And ww <= 16 Then
                                '201900056 追加.

                                If sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_active(xpL, yj, ww) = 1 Then
                                    '201900056 追加.
                                    If m_Jiki_No >= 1 Then

                                        ' CanvasWork2 refers to the caller's bitmap, not a copy.
                                        Dim CanvasWork2 As Bitmap = CanvasWork
                                        Dim GH2 As Graphics

                                        '回転(座標.X, 座標.Y)

                                        'この書式は必須.

                                        Dim Mtx2 As New System.Drawing.Drawing2D.Matrix()
                                        ' The angle is 270 plus Dr + Dr2 converted from radians,
                                        ' taken per (xpL, yj, ww). For example, a sum of π gives
                                        ' 270 + 180 = 450, the same as 90 degrees.
                                        Mtx2.RotateAt(CSng(270 + (bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(xpL, yj, ww) + bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr2(xpL, yj, ww)) * 180 / Math.PI), New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(xpL, yj, ww)), CInt(sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(xpL, yj, ww))))
                                        GH2 = System.Drawing.Graphics.FromImage(CanvasWork2)
                                        GH2.Transform = Mtx2

                                        ' Rows follow the same scheme in column 0: ww = 1 reads
                                        ' row 670 and ww = 2 reads row 610. For ww 3 to 14 the row
                                        ' moves up 50 pixels per segment, from 560 down to 10.
                                        If ww = 1 Then
                                            GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(xpL, yj, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(xpL, yj, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(0, 670), New Size(40, 50)), GraphicsUnit.Pixel)
                                        End If
                                        If ww = 2 Then
                                            GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(xpL, yj, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(xpL, yj, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(0, 610), New Size(40, 50)), GraphicsUnit.Pixel)
                                        End If
                                        If ww >= 3 And ww <= 14 Then
                                            GH2.DrawImage(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image, New Rectangle(New Point(CInt(sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(xpL, yj, ww) - 20), CInt(sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(xpL, yj, ww) - 25)), New Size(40, 50)), New Rectangle(New Point(0, 560 - 50 * (ww - 3)), New Size(40, 50)), GraphicsUnit.Pixel)
                                        End If
                                        ' Both objects are released before the sparkle blocks,
                                        ' which open their own Graphics on the same bitmap.
                                        GH2.Dispose()
                                        Mtx2.Dispose()


                                    End If

                                    ' This block and the next sit outside the m_Jiki_No test, so
                                    ' the sparkle depends only on the active entry, the yj range
                                    ' and the flag.
                                    If yj >= 0 And yj <= 2 Then
                                        If bl_Teki1_1_Ray0_0_0_ww0_0_0_stf(xpL, yj, ww) = 1 Then
                                            Dim CanvasWork0 As Bitmap = CanvasWork
                                            Dim GH0 As Graphics
                                            Dim Mtx0 As New System.Drawing.Drawing2D.Matrix()
                                            ' This spins -36 degrees per unit of m_GameTime,
                                            ' pivoting at (x, y + 46). For example, m_GameTime =
                                            ' 210 gives -7560, a whole number of turns, so on that
                                            ' call the sparkle is at its unrotated angle.
                                            Mtx0.RotateAt(-36 * m_GameTime, New Point(sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(xpL, yj, ww), sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(xpL, yj, ww) - 40 + 86))
                                            GH0 = System.Drawing.Graphics.FromImage(CanvasWork0)

                                            GH0.Transform = Mtx0
                                            GH0.DrawImage(PicB_Laser0_0_1_Fs0_0_1.Image, CInt(sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(xpL, yj, ww) - 32), CInt(sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(xpL, yj, ww) - 32 - 40 + 86), 64, 64)
                                            GH0.Dispose()
                                            Mtx0.Dispose()
                                            ' One-shot flag: the sparkle is drawn once at 1, then
                                            ' the flag is parked at 2.
                                            bl_Teki1_1_Ray0_0_0_ww0_0_0_stf(xpL, yj, ww) = 2
                                        End If 'If bl_Teki1_1_Ray0_0_0_ww0_0_0_stf(xpL, yj, ww) = 1 Then
                                    End If

                                    ' yj 3 to 5 mirror 0 to 2 with +36 degrees per unit of
                                    ' m_GameTime, so the two sets spin in opposite directions. For
                                    ' example, m_GameTime = 205 gives +7380, a half turn.
                                    If yj >= 3 And yj <= 5 Then
                                        If bl_Teki1_1_Ray0_0_0_ww0_0_0_stf(xpL, yj, ww) = 1 Then
                                            Dim CanvasWork0 As Bitmap = CanvasWork
                                            Dim GH0 As Graphics
                                            Dim Mtx0 As New System.Drawing.Drawing2D.Matrix()
                                            Mtx0.RotateAt(36 * m_GameTime, New Point(sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(xpL, yj, ww), sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(xpL, yj, ww) - 40 + 86))
                                            GH0 = System.Drawing.Graphics.FromImage(CanvasWork0)

                                            GH0.Transform = Mtx0
                                            GH0.DrawImage(PicB_Laser0_0_1_Fs0_0_1.Image, CInt(sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(xpL, yj, ww) - 32), CInt(sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(xpL, yj, ww) - 32 - 40 + 86), 64, 64)
                                            GH0.Dispose()
                                            Mtx0.Dispose()
                                            ' The same one-shot rule applies here. A yj above 5
                                            ' keeps its flag at 1 because neither block reaches
                                            ' it.
                                            bl_Teki1_1_Ray0_0_0_ww0_0_0_stf(xpL, yj, ww) = 2
                                        End If 'If bl_Teki1_1_Ray0_0_0_ww0_0_0_stf(xpL, yj, ww) = 1 Then
                                    End If
                                End If


                            End If
                        Next 'ww

                    Next 'yj 
                Next 'xpL


            End If 'If m_Laser_On = 1 Then

        End If 'If m_GameTime >= 201 And m_GameTime <= 4300 And m_Back_No >= 1 Then
	End Sub
End Class
