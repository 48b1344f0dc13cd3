' Draws player shots onto the off-screen bitmap passed in, each shot a frame from a sprite strip
' rotated about its own centre, plus small square sparks. DisplayJbk1_3Shot1_2 is the entry point:
' it uses m_Back_No and m_GameTime to choose between the 40x40 sprite, drawn by
' DisplayJbk1_3Shot1_2_Ptn1_1, and an inline 40x64 variant, then draws the sparks on top.
' DisplayJikiShot1_1_Ptn1_1 does the same 40x40 drawing for a second set of shot arrays. Every
' loop reads form-level per-slot arrays and one shared frame index. Each loop also writes Stf from
' 1 to 2 once the glow is drawn, so drawing changes shot state.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Windows API and Constant Declarations"

#End Region

    ''' <summary>
    ''' Draws every active slot of the Jbk1_3 shot arrays as a 40x40 frame. m_Jiki_No decides the
    ''' look: 1 draws at full size, while 2 and 3 shrink the frame by Sz around the same centre. The
    ''' code for 2 and 3 is the same. Any other m_Jiki_No value draws nothing.
    ''' </summary>
    Public Sub DisplayJbk1_3Shot1_2_Ptn1_1(ByVal CanvasWork As System.Drawing.Bitmap)
        Dim gbuf As System.Drawing.Graphics
        Dim my_Matrix As System.Drawing.Drawing2D.Matrix
        Dim i As Integer

        ' Slots run from 0 to 79, and a slot is drawn only when its Active flag is exactly 1.
        ' Slots are painted in index order, so a higher slot covers a lower one where they
        ' overlap.
        If m_Jiki_No = 1 Then
            For i = 0 To 79
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Active(i) = 1 Then
                    my_Matrix = New System.Drawing.Drawing2D.Matrix
                    ' Dr is taken as radians from the heading the sprite is drawn for. Adding pi/2
                    ' and multiplying by 180/pi gives degrees for RotateAt. For example, Dr = 0
                    ' rotates 90 degrees, and Dr = -pi/2 draws the frame unrotated. The pivot
                    ' (Px+15, Py+15) is the centre of the 40x40 box placed at (Px-5, Py-5), so the
                    ' shot turns in place.
                    my_Matrix.RotateAt((Math.PI / 2 + ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i)) * 180 / Math.PI, New Point(ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 15, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) + 15))
                    ' A new Graphics is made for each shot and disposed at the end of the slot.
                    ' Its transform therefore starts fresh, and one shot's rotation never carries
                    ' over to the next.
                    gbuf = System.Drawing.Graphics.FromImage(CanvasWork)
                    gbuf.Transform = my_Matrix
                    ' The source x is 40 times the frame index. That index is one value shared by
                    ' every slot, so all shots show the same animation frame. Frame 2, for
                    ' example, reads pixels 80 to 119 of the strip.
                    gbuf.DrawImage(Me.PicMyshot1y_R1_1.Image, New Rectangle(New Point(ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) - 5, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 5), New Size(40, 40)), New Rectangle(New Point(40 * ch_Jbk1_3_Shot1_1_3Wt1_2_No, 0), New Size(40, 40)), GraphicsUnit.Pixel)
                    ' The glow is drawn only when the global switch is 1 and the slot's Stf is 1.
                    ' Because the Graphics transform is still set, the three glow strips rotate
                    ' with the shot: two 16-wide strips at x offsets +17 and -3, and a 12-wide
                    ' strip at +9 that starts 6 pixels higher.
                    If m_Shot_Stf_On = 1 Then
                        If ch_Jbk1_3_Shot1_1_3Wt1_2_Stf(i) = 1 Then
                            gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 7 + 10, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 10, 16, 50)
                            gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 7 - 10, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 10, 16, 50)
                            gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 9, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 10 - 6, 12, 50)
                            ' Moving Stf to 2 means the glow appears on only one drawn frame per
                            ' flag. When the global switch is off, Stf stays at 1, so the glow can
                            ' still show once the switch turns on.
                            ch_Jbk1_3_Shot1_1_3Wt1_2_Stf(i) = 2
                        End If
                    End If
                    ' Both GDI+ objects are disposed before the next slot, so only one Graphics
                    ' and one Matrix exist at a time.
                    gbuf.Dispose()
                    my_Matrix.Dispose()
                End If
            Next
        End If
        If m_Jiki_No = 2 Then
            For i = 0 To 79
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Active(i) = 1 Then
                    my_Matrix = New System.Drawing.Drawing2D.Matrix
                    my_Matrix.RotateAt((Math.PI / 2 + ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i)) * 180 / Math.PI, New Point(ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 15, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) + 15))
                    gbuf = System.Drawing.Graphics.FromImage(CanvasWork)
                    gbuf.Transform = my_Matrix
                    ' Sz shrinks the box while keeping its centre. With Sz = 10 the box starts at
                    ' (Px, Py) and is 30x30, so its centre stays at (Px+15, Py+15), the rotation
                    ' pivot. Option Strict Off lets 0.5*Sz convert implicitly to Integer, and
                    ' halves round to the even number.
                    gbuf.DrawImage(Me.PicMyshot1y_R1_1.Image, New Rectangle(New Point(ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) - 5 + 0.5 * ch_Jbk1_3_Shot1_1_3Wt1_2_Sz(i), ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 5 + 0.5 * ch_Jbk1_3_Shot1_1_3Wt1_2_Sz(i)), New Size(40 - ch_Jbk1_3_Shot1_1_3Wt1_2_Sz(i), 40 - ch_Jbk1_3_Shot1_1_3Wt1_2_Sz(i))), New Rectangle(New Point(40 * ch_Jbk1_3_Shot1_1_3Wt1_2_No, 0), New Size(40, 40)), GraphicsUnit.Pixel)
                    If m_Shot_Stf_On = 1 Then
                        If ch_Jbk1_3_Shot1_1_3Wt1_2_Stf(i) = 1 Then
                            gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 7 + 10, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 10, 16, 50)
                            gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 7 - 10, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 10, 16, 50)
                            gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 9, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 10 - 6, 12, 50)
                            ch_Jbk1_3_Shot1_1_3Wt1_2_Stf(i) = 2
                        End If
                    End If
                    gbuf.Dispose()
                    my_Matrix.Dispose()
                End If
            Next
        End If
        If m_Jiki_No = 3 Then
            For i = 0 To 79
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Active(i) = 1 Then
                    my_Matrix = New System.Drawing.Drawing2D.Matrix
                    my_Matrix.RotateAt((Math.PI / 2 + ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i)) * 180 / Math.PI, New Point(ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 15, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) + 15))
                    gbuf = System.Drawing.Graphics.FromImage(CanvasWork)
                    gbuf.Transform = my_Matrix
                    gbuf.DrawImage(Me.PicMyshot1y_R1_1.Image, New Rectangle(New Point(ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) - 5 + 0.5 * ch_Jbk1_3_Shot1_1_3Wt1_2_Sz(i), ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 5 + 0.5 * ch_Jbk1_3_Shot1_1_3Wt1_2_Sz(i)), New Size(40 - ch_Jbk1_3_Shot1_1_3Wt1_2_Sz(i), 40 - ch_Jbk1_3_Shot1_1_3Wt1_2_Sz(i))), New Rectangle(New Point(40 * ch_Jbk1_3_Shot1_1_3Wt1_2_No, 0), New Size(40, 40)), GraphicsUnit.Pixel)
                    If m_Shot_Stf_On = 1 Then
                        If ch_Jbk1_3_Shot1_1_3Wt1_2_Stf(i) = 1 Then
                            gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 7 + 10, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 10, 16, 50)
                            gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 7 - 10, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 10, 16, 50)
                            gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 9, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 10 - 6, 12, 50)
                            ch_Jbk1_3_Shot1_1_3Wt1_2_Stf(i) = 2
                        End If
                    End If
                    gbuf.Dispose()
                    my_Matrix.Dispose()
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Chooses how to draw the Jbk1_3 shots from the background number and the game clock, then
    ''' draws the spark particles. Shots are drawn only while m_GameTime is between 201 and 4000.
    ''' Background numbers in neither list draw no shots.
    ''' </summary>
    Public Sub DisplayJbk1_3Shot1_2(ByVal CanvasWork As System.Drawing.Bitmap)
        Dim gbuf As System.Drawing.Graphics
        Dim my_Matrix As System.Drawing.Drawing2D.Matrix
        Dim i As Integer
        Dim i1 As Integer
        Dim i2 As Integer

        ' Back 10 is in the first list only, so it uses the pattern for the whole window.
        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then
            ' Both ends of the range are inclusive, so ticks 201 and 4000 still draw.
            If m_GameTime >= 201 And m_GameTime <= 4000 Then
                Call DisplayJbk1_3Shot1_2_Ptn1_1(CanvasWork)
            End If
        End If
        ' For even backgrounds the look changes at tick 1301. Before that the shots use the shared
        ' 40x40 routine; from 1301 to 4000 they use the taller 40x64 sprite below.
        If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
            If m_GameTime >= 201 And m_GameTime <= 1300 Then
                Call DisplayJbk1_3Shot1_2_Ptn1_1(CanvasWork)
            End If
            If m_GameTime >= 1301 And m_GameTime <= 4000 Then
                If m_Jiki_No = 1 Then
                    For i = 0 To 79
                        If ch_Jbk1_3_Shot1_1_3Wt1_2_Active(i) = 1 Then
                            my_Matrix = New System.Drawing.Drawing2D.Matrix
                            ' The pivot is the same (Px+15, Py+15) as in the 40x40 routine. For
                            ' the 64-high box at (Px-5, Py-5) that point is centred across but 12
                            ' pixels above the vertical centre (Py+27). The tall sprite therefore
                            ' turns about a point nearer its top.
                            my_Matrix.RotateAt((Math.PI / 2 + ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i)) * 180 / Math.PI, New Point(ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 15, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) + 15))
                            gbuf = System.Drawing.Graphics.FromImage(CanvasWork)
                            gbuf.Transform = my_Matrix
                            ' The tall sprite is 64 high, so source and destination are 40x64.
                            gbuf.DrawImage(Me.PicMyshot1y_R1_1_e1_1.Image, New Rectangle(New Point(ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) - 5, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 5), New Size(40, 64)), New Rectangle(New Point(40 * ch_Jbk1_3_Shot1_1_3Wt1_2_No, 0), New Size(40, 64)), GraphicsUnit.Pixel)
                            If m_Shot_Stf_On = 1 Then
                                If ch_Jbk1_3_Shot1_1_3Wt1_2_Stf(i) = 1 Then
                                    gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 7 + 10, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 10, 16, 50)
                                    gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 7 - 10, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 10, 16, 50)
                                    gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 9, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 10 - 6, 12, 50)
                                    ch_Jbk1_3_Shot1_1_3Wt1_2_Stf(i) = 2
                                End If
                            End If
                            gbuf.Dispose()
                            my_Matrix.Dispose()
                        End If
                    Next
                End If
                If m_Jiki_No = 2 Then
                    For i = 0 To 79
                        If ch_Jbk1_3_Shot1_1_3Wt1_2_Active(i) = 1 Then
                            my_Matrix = New System.Drawing.Drawing2D.Matrix
                            my_Matrix.RotateAt((Math.PI / 2 + ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i)) * 180 / Math.PI, New Point(ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 15, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) + 15))
                            gbuf = System.Drawing.Graphics.FromImage(CanvasWork)
                            gbuf.Transform = my_Matrix
                            ' The width shrinks from 40 and the height from 64, both by Sz, with
                            ' the corner moved by half of Sz. For Sz = 8 the box is 32x56 at
                            ' (Px-1, Py-1), and its centre stays at (Px+15, Py+27).
                            gbuf.DrawImage(Me.PicMyshot1y_R1_1_e1_1.Image, New Rectangle(New Point(ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) - 5 + 0.5 * ch_Jbk1_3_Shot1_1_3Wt1_2_Sz(i), ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 5 + 0.5 * ch_Jbk1_3_Shot1_1_3Wt1_2_Sz(i)), New Size(40 - ch_Jbk1_3_Shot1_1_3Wt1_2_Sz(i), 64 - ch_Jbk1_3_Shot1_1_3Wt1_2_Sz(i))), New Rectangle(New Point(40 * ch_Jbk1_3_Shot1_1_3Wt1_2_No, 0), New Size(40, 64)), GraphicsUnit.Pixel)
                            If m_Shot_Stf_On = 1 Then
                                If ch_Jbk1_3_Shot1_1_3Wt1_2_Stf(i) = 1 Then
                                    gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 7 + 10, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 10, 16, 50)
                                    gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 7 - 10, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 10, 16, 50)
                                    gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 9, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 10 - 6, 12, 50)
                                    ch_Jbk1_3_Shot1_1_3Wt1_2_Stf(i) = 2
                                End If
                            End If
                            gbuf.Dispose()
                            my_Matrix.Dispose()
                        End If
                    Next
                End If
                If m_Jiki_No = 3 Then
                    For i = 0 To 79
                        If ch_Jbk1_3_Shot1_1_3Wt1_2_Active(i) = 1 Then
                            my_Matrix = New System.Drawing.Drawing2D.Matrix
                            my_Matrix.RotateAt((Math.PI / 2 + ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i)) * 180 / Math.PI, New Point(ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 15, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) + 15))
                            gbuf = System.Drawing.Graphics.FromImage(CanvasWork)
                            gbuf.Transform = my_Matrix
                            gbuf.DrawImage(Me.PicMyshot1y_R1_1_e1_1.Image, New Rectangle(New Point(ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) - 5 + 0.5 * ch_Jbk1_3_Shot1_1_3Wt1_2_Sz(i), ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 5 + 0.5 * ch_Jbk1_3_Shot1_1_3Wt1_2_Sz(i)), New Size(40 - ch_Jbk1_3_Shot1_1_3Wt1_2_Sz(i), 64 - ch_Jbk1_3_Shot1_1_3Wt1_2_Sz(i))), New Rectangle(New Point(40 * ch_Jbk1_3_Shot1_1_3Wt1_2_No, 0), New Size(40, 64)), GraphicsUnit.Pixel)
                            If m_Shot_Stf_On = 1 Then
                                If ch_Jbk1_3_Shot1_1_3Wt1_2_Stf(i) = 1 Then
                                    gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 7 + 10, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 10, 16, 50)
                                    gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 7 - 10, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 10, 16, 50)
                                    gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 9, ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) - 10 - 6, 12, 50)
                                    ch_Jbk1_3_Shot1_1_3Wt1_2_Stf(i) = 2
                                End If
                            End If
                            gbuf.Dispose()
                            my_Matrix.Dispose()
                        End If
                    Next
                End If
            End If
        End If

        ' The sparks have a lower time bound but no upper one, so unlike the shots they keep
        ' drawing after tick 4000.
        If m_GameTime < 201 Then Exit Sub
        ' The spark arrays have three indexes: ch_Teki1_1_MAX inclusive by 80 shot slots by 4
        ' sizes. When the global switch is not 1, none of them are drawn. Sparks are drawn after
        ' the shots, so they appear on top.
        If m_Teki_Bakuen_On = 1 Then
            For i1 = 0 To ch_Teki1_1_MAX
                For i2 = 0 To 79
                    For i = 0 To 3
                        ' The last index i both picks the slot and sets the size, so the four
                        ' entries for one shot slot are squares of increasing size.
                        If ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Active(i1, i2, i) = 1 Then
                            gbuf = System.Drawing.Graphics.FromImage(CanvasWork)
                            ' The square is drawn with no transform and is centred on (Px, Py).
                            ' Its side is 4+2i and its corner is at Px-2-i. For example, i = 0
                            ' gives a 4x4 square at Px-2, and i = 3 gives a 10x10 square at Px-5.
                            gbuf.DrawImage(Me.PicMyshot1ygr_s.Image, ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Px(i1, i2, i) - 2 - i, ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Py(i1, i2, i) - 2 - i, 4 + 2 * i, 4 + 2 * i)
                            gbuf.Dispose()
                        End If
                    Next
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' Draws the Jiki1_1 shot arrays with the same rules as the Jbk1_3 40x40 routine: 80 slots, the
    ''' Active flag equal to 1, rotation about (Px+15, Py+15), one shared frame index, and Sz
    ''' shrinking only when m_Jiki_No is 2 or 3. This routine has no time or background check, so
    ''' the caller decides when it runs.
    ''' </summary>
    Public Sub DisplayJikiShot1_1_Ptn1_1(ByVal CanvasWork As System.Drawing.Bitmap)
        Dim gbuf As System.Drawing.Graphics
        Dim my_Matrix As System.Drawing.Drawing2D.Matrix
        Dim i As Integer

        If m_Jiki_No = 1 Then
            For i = 0 To 79
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Active(i) = 1 Then
                    my_Matrix = New System.Drawing.Drawing2D.Matrix
                    ' The angle works as in the other routines. Dr = -pi/2 gives 0 degrees, and Dr
                    ' = 0 turns the frame 90 degrees about its centre.
                    my_Matrix.RotateAt((Math.PI / 2 + ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i)) * 180 / Math.PI, New Point(ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 15, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) + 15))
                    gbuf = System.Drawing.Graphics.FromImage(CanvasWork)
                    gbuf.Transform = my_Matrix

                    ' When m_Jiki_No is 1, Sz is ignored and the frame is always 40x40 at (Px-5,
                    ' Py-5).
                    gbuf.DrawImage(Me.PicMyshot1y_R1_1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) - 5, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 5), New Size(40, 40)), New Rectangle(New Point(40 * ch_Jiki1_1_Shot1_1_3Wt1_1_No, 0), New Size(40, 40)), GraphicsUnit.Pixel)
                    If m_Shot_Stf_On = 1 Then
                        If ch_Jiki1_1_Shot1_1_3Wt1_1_Stf(i) = 1 Then
                            gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 7 + 10, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                            gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 7 - 10, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                            gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 9, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 10 - 6, 12, 50)
                            ' This sets the Jiki1_1 glow flag, which is separate from the Jbk1_3
                            ' one, so each shot set tracks its own one-time glow.
                            ch_Jiki1_1_Shot1_1_3Wt1_1_Stf(i) = 2
                        End If
                    End If
                    gbuf.Dispose()
                    my_Matrix.Dispose()
                End If
            Next
        End If
        If m_Jiki_No = 2 Then
            For i = 0 To 79
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Active(i) = 1 Then
                    my_Matrix = New System.Drawing.Drawing2D.Matrix
                    my_Matrix.RotateAt((Math.PI / 2 + ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i)) * 180 / Math.PI, New Point(ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 15, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) + 15))
                    gbuf = System.Drawing.Graphics.FromImage(CanvasWork)
                    gbuf.Transform = my_Matrix
                    ' The shrink keeps the centre fixed: with Sz = 4 the box is 36x36 at (Px-3,
                    ' Py-3). An odd Sz gives a half-pixel offset, which implicit conversion rounds
                    ' to the even number.
                    gbuf.DrawImage(Me.PicMyshot1y_R1_1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) - 5 + 0.5 * ch_Jiki1_1_Shot1_1_3Wt1_1_Sz(i), ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 5 + 0.5 * ch_Jiki1_1_Shot1_1_3Wt1_1_Sz(i)), New Size(40 - ch_Jiki1_1_Shot1_1_3Wt1_1_Sz(i), 40 - ch_Jiki1_1_Shot1_1_3Wt1_1_Sz(i))), New Rectangle(New Point(40 * ch_Jiki1_1_Shot1_1_3Wt1_1_No, 0), New Size(40, 40)), GraphicsUnit.Pixel)
                    If m_Shot_Stf_On = 1 Then
                        If ch_Jiki1_1_Shot1_1_3Wt1_1_Stf(i) = 1 Then
                            gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 7 + 10, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                            gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 7 - 10, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                            gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 9, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 10 - 6, 12, 50)
                            ch_Jiki1_1_Shot1_1_3Wt1_1_Stf(i) = 2
                        End If
                    End If
                    gbuf.Dispose()
                    my_Matrix.Dispose()
                End If
            Next
        End If
        If m_Jiki_No = 3 Then
            For i = 0 To 79
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Active(i) = 1 Then
                    my_Matrix = New System.Drawing.Drawing2D.Matrix
                    my_Matrix.RotateAt((Math.PI / 2 + ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i)) * 180 / Math.PI, New Point(ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 15, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) + 15))
                    gbuf = System.Drawing.Graphics.FromImage(CanvasWork)
                    gbuf.Transform = my_Matrix
                    gbuf.DrawImage(Me.PicMyshot1y_R1_1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) - 5 + 0.5 * ch_Jiki1_1_Shot1_1_3Wt1_1_Sz(i), ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 5 + 0.5 * ch_Jiki1_1_Shot1_1_3Wt1_1_Sz(i)), New Size(40 - ch_Jiki1_1_Shot1_1_3Wt1_1_Sz(i), 40 - ch_Jiki1_1_Shot1_1_3Wt1_1_Sz(i))), New Rectangle(New Point(40 * ch_Jiki1_1_Shot1_1_3Wt1_1_No, 0), New Size(40, 40)), GraphicsUnit.Pixel)
                    If m_Shot_Stf_On = 1 Then
                        If ch_Jiki1_1_Shot1_1_3Wt1_1_Stf(i) = 1 Then
                            gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 7 + 10, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                            gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 7 - 10, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                            gbuf.DrawImage(Me.PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 9, ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) - 10 - 6, 12, 50)
                            ch_Jiki1_1_Shot1_1_3Wt1_1_Stf(i) = 2
                        End If
                    End If
                    gbuf.Dispose()
                    my_Matrix.Dispose()
                End If
            Next
        End If
    End Sub

End Class
