Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    '         0    1   2  3   4    5    6   7   8   9      10   11    12   13   14  15  16  17  18    19   20   21     22   23    24    25    '26T'

    Public Sub DisplayTeki1_1_Hou1_1(ByVal CanvasWork As Bitmap)
        '         0    1   2  3   4    5    6   7   8   9      10   11    12   13   14  15  16  17  18    19   20   21     22   23    24    25    '26T'
        Dim x As Integer
        x = 170
        ' All per-enemy arrays need at least 190 elements. This routine reads and writes slots
        ' 170-189 only.
        While x <= 189 'Step領域
            If ch_Teki1_1_Active(x) = 1 Then
                If ch_Teki1_1_BonBon(x) = 0 Then
                    ' Animation counters advance only while the body is inside this area.
                    ' Outside it the parts freeze but are still drawn below.
                    If ch_Teki1_1_Px(x) >= 0 And ch_Teki1_1_Px(x) <= (B270 - 30) And ch_Teki1_1_Py(x) >= -30 And ch_Teki1_1_Py(x) <= 690 Then
                        ch_Teki1_1_Rt1_1(x) += 1
                        ' Each rise below is cancelled by a matching fall in the same cycle:
                        ' Rt1_2 +20/-20, Rt1_4 +30/-30, Rt1_3 +20/-20, Rt1_5 +30/-30. Every
                        ' value returns to its start. Changing one range without its partner
                        ' makes the value drift every cycle.
                        If ch_Teki1_1_Rt1_1(x) >= 1 And ch_Teki1_1_Rt1_1(x) <= 10 Then
                            ch_Teki1_1_Rt1_2(x) += 2
                        End If
                        If ch_Teki1_1_Rt1_1(x) >= 11 And ch_Teki1_1_Rt1_1(x) <= 20 Then
                            ch_Teki1_1_Rt1_4(x) += 3
                        End If
                        If ch_Teki1_1_Rt1_1(x) >= 21 And ch_Teki1_1_Rt1_1(x) <= 30 Then
                            ch_Teki1_1_Rt1_3(x) += 2
                            ch_Teki1_1_Rt1_4(x) -= 3
                        End If
                        If ch_Teki1_1_Rt1_1(x) >= 41 And ch_Teki1_1_Rt1_1(x) <= 50 Then
                            ch_Teki1_1_Rt1_3(x) -= 2
                        End If
                        If ch_Teki1_1_Rt1_1(x) >= 51 And ch_Teki1_1_Rt1_1(x) <= 60 Then
                            ch_Teki1_1_Rt1_5(x) += 3
                        End If
                        If ch_Teki1_1_Rt1_1(x) >= 61 And ch_Teki1_1_Rt1_1(x) <= 70 Then
                            ch_Teki1_1_Rt1_5(x) -= 3
                            ch_Teki1_1_Rt1_2(x) -= 2
                        End If
                        ' Rt1_1 runs from 1 to 90, and 91 is reset to 0 in the same frame. One
                        ' cycle is therefore 91 frames, and the stage rules below see 0 on
                        ' that frame.
                        If Not (ch_Teki1_1_Rt1_1(x) < 91) Then
                            ch_Teki1_1_Rt1_1(x) = 0
                        End If
                        ' Steps 11-30 and 41-70 both add, so stage 1 moves Rt1_6 by 100
                        ' degrees per cycle with no return.
                        If m_Back_No = 1 Then
                            If ch_Teki1_1_Rt1_1(x) >= 11 And ch_Teki1_1_Rt1_1(x) <= 30 Then
                                ch_Teki1_1_Rt1_6(x) += 2
                            End If
                            If ch_Teki1_1_Rt1_1(x) >= 41 And ch_Teki1_1_Rt1_1(x) <= 70 Then
                                ch_Teki1_1_Rt1_6(x) += 2
                            End If
                        End If
                        ' +40 over steps 11-30 and -40 over 41-60, so the arm swings out and
                        ' comes back each cycle.
                        If m_Back_No = 4 Then
                            If ch_Teki1_1_Rt1_1(x) >= 11 And ch_Teki1_1_Rt1_1(x) <= 30 Then
                                ch_Teki1_1_Rt1_6(x) += 2
                            End If
                            If ch_Teki1_1_Rt1_1(x) >= 41 And ch_Teki1_1_Rt1_1(x) <= 60 Then
                                ch_Teki1_1_Rt1_6(x) -= 2
                            End If
                        End If
                        ' 90 frames of +4 add 360 degrees of arm swing per cycle, a full turn.
                        ' Stage 7 also matches the 7-10 rule below, so its arm gets that
                        ' wobble on top.
                        If m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7 Then
                            If ch_Teki1_1_Rt1_1(x) >= 1 And ch_Teki1_1_Rt1_1(x) <= 90 Then
                                ch_Teki1_1_Rt1_6(x) += 4
                            End If
                            If ch_Teki1_1_Rt1_7(x) >= 0 And ch_Teki1_1_Rt1_7(x) <= 90 Then
                                ch_Teki1_1_Rt1_7(x) += 1
                            End If
                            If Not (ch_Teki1_1_Rt1_7(x) < 90) Then
                                ch_Teki1_1_Rt1_7(x) = -1
                            End If
                            If ch_Teki1_1_Rt1_8(x) >= 0 And ch_Teki1_1_Rt1_7(x) <= 180 Then
                                ch_Teki1_1_Rt1_8(x) += 1
                            End If
                            If Not (ch_Teki1_1_Rt1_8(x) < 180) Then
                                ch_Teki1_1_Rt1_8(x) = -1
                            End If
                        End If
                        ' Four 10-frame steps of 2 give +20, -20, -20, +20, net zero per
                        ' cycle.
                        If m_Back_No >= 7 And m_Back_No <= 10 Then
                            If ch_Teki1_1_Rt1_1(x) >= 11 And ch_Teki1_1_Rt1_1(x) <= 20 Then
                                ch_Teki1_1_Rt1_6(x) += 2
                            End If
                            If ch_Teki1_1_Rt1_1(x) >= 31 And ch_Teki1_1_Rt1_1(x) <= 40 Then
                                ch_Teki1_1_Rt1_6(x) -= 2
                            End If
                            If ch_Teki1_1_Rt1_1(x) >= 51 And ch_Teki1_1_Rt1_1(x) <= 60 Then
                                ch_Teki1_1_Rt1_6(x) -= 2
                            End If
                            If ch_Teki1_1_Rt1_1(x) >= 71 And ch_Teki1_1_Rt1_1(x) <= 80 Then
                                ch_Teki1_1_Rt1_6(x) += 2
                            End If
                        End If
                    End If
                    ' Slots are handled in four groups of five. 170-174 and 175-179 use a base
                    ' heading of 0 plus Mr1_1, and 180-184 and 185-189 use -90 plus Mr1_1.
                    ' Only stages 5, 6 and 7 are drawn here. In other stages the counters
                    ' still run, but this routine draws nothing.
                    If x >= 170 And x <= 174 Then
                        If m_Back_No = 5 Or m_Back_No = 7 Then
                            Dim mtx As New System.Drawing.Drawing2D.Matrix()
                            ' Every part is placed so its center lands on the pivot (Px + 15,
                            ' Py + 15). For example, the 50x90 head at (Px - 10, Py - 30) has
                            ' its center at (Px + 15, Py + 15), so the rotation spins each
                            ' part in place.
                            mtx.RotateAt(0 + ch_Teki1_1_Mr1_1(x), New System.Drawing.Point(ch_Teki1_1_Px(x) + 15, ch_Teki1_1_Py(x) + 15))
                            ' Each part gets its own Graphics, so the head's transform is
                            ' never combined with the arm's.
                            Dim grp As Graphics
                            grp = Graphics.FromImage(CanvasWork)
                            grp.Transform = mtx

                            grp.DrawImage(Me.PicTeki1_0_1_Hd1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(x) - 5 - 5, ch_Teki1_1_Py(x) - 17 - 13), New System.Drawing.Size(50, 90)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(50, 90)), GraphicsUnit.Pixel)

                            Dim mtx2 As New System.Drawing.Drawing2D.Matrix()
                            ' The arm pivots on the same point as the head: (Px - 5 + 20, Py -
                            ' 17 + 12 + 20) = (Px + 15, Py + 15). This Graphics carries only
                            ' the swing angle, so the arm does not follow the head's Mr1_1
                            ' turn. Slots 170-174 and 180-184 swing by minus Rt1_6, and slots
                            ' 175-179 and 185-189 by plus Rt1_6, so the groups mirror each
                            ' other.
                            mtx2.RotateAt(0 - ch_Teki1_1_Rt1_6(x), New System.Drawing.Point(ch_Teki1_1_Px(x) - 5 + 20, ch_Teki1_1_Py(x) - 17 + 12 + 20))
                            Dim grp2 As Graphics
                            grp2 = Graphics.FromImage(CanvasWork)
                            grp2.Transform = mtx2
                            ' The 64 constant is the arm's height for both destination and
                            ' source, so the top 40x64 of the image is copied 1:1. Drawn after
                            ' the head, the arm lies over it.
                            grp2.DrawImage(Me.PicTeki1_0_1_Hu1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(x) - 5, ch_Teki1_1_Py(x) - 17 + 12), New System.Drawing.Size(40, ch_Teki1_1_Bakuhatuen1_1_0_MAX)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, ch_Teki1_1_Bakuhatuen1_1_0_MAX)), GraphicsUnit.Pixel)
                            If m_Back_No = 7 Then
                                ' These two sprites are drawn through grp2, so they turn with
                                ' the arm. The left one's center is Px - 5 - 0.7 * Rt1_2 and
                                ' the right one's is Px + 35 + 0.7 * Rt1_2, equally spaced
                                ' about Px + 15. When Rt1_2 has risen by 20 over steps 1-10,
                                ' each sits 14 px further out.
                                grp2.DrawImage(Me.PicTeki1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_Px(x) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(x)), ch_Teki1_1_Py(x) - 5 - 16), New System.Drawing.Size(40, 40)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, 40)), GraphicsUnit.Pixel)
                                grp2.DrawImage(Me.PicTeki1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_Px(x) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(x)), ch_Teki1_1_Py(x) - 5 - 16), New System.Drawing.Size(40, 40)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, 40)), GraphicsUnit.Pixel)
                            End If
                        End If

                        ' Stage 6 uses the larger image set, a 60x100 head and a 50x80 arm,
                        ' both also centered on (Px + 15, Py + 15).
                        If m_Back_No = 6 Then
                            Dim mtx As New System.Drawing.Drawing2D.Matrix()
                            mtx.RotateAt(0 + ch_Teki1_1_Mr1_1(x), New System.Drawing.Point(ch_Teki1_1_Px(x) + 15, ch_Teki1_1_Py(x) + 15))
                            Dim grp As Graphics
                            grp = Graphics.FromImage(CanvasWork)
                            grp.Transform = mtx

                            grp.DrawImage(Me.PicTeki2_0_1_Hd1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(x) - 15, ch_Teki1_1_Py(x) - 35), New System.Drawing.Size(60, 100)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(60, 100)), GraphicsUnit.Pixel)

                            Dim mtx2 As New System.Drawing.Drawing2D.Matrix()
                            mtx2.RotateAt(0 - ch_Teki1_1_Rt1_6(x), New System.Drawing.Point(ch_Teki1_1_Px(x) - 10 + 25, ch_Teki1_1_Py(x) - 25 + 15 + 25))
                            Dim grp2 As Graphics
                            grp2 = Graphics.FromImage(CanvasWork)
                            grp2.Transform = mtx2
                            grp2.DrawImage(Me.PicTeki2_0_1_Hu1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(x) - 10, ch_Teki1_1_Py(x) - 25 + 15), New System.Drawing.Size(50, 80)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(50, 80)), GraphicsUnit.Pixel)
                        End If
                    End If

                    If x >= 175 And x <= 179 Then
                        If m_Back_No = 5 Or m_Back_No = 7 Then
                            Dim mtx As New System.Drawing.Drawing2D.Matrix()
                            mtx.RotateAt(0 + ch_Teki1_1_Mr1_1(x), New System.Drawing.Point(ch_Teki1_1_Px(x) + 15, ch_Teki1_1_Py(x) + 15))
                            Dim grp As Graphics
                            grp = Graphics.FromImage(CanvasWork)
                            grp.Transform = mtx

                            grp.DrawImage(Me.PicTeki1_0_1_Hd1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(x) - 5 - 5, ch_Teki1_1_Py(x) - 17 - 13), New System.Drawing.Size(50, 90)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(50, 90)), GraphicsUnit.Pixel)

                            Dim mtx2 As New System.Drawing.Drawing2D.Matrix()
                            mtx2.RotateAt(ch_Teki1_1_Rt1_6(x), New System.Drawing.Point(ch_Teki1_1_Px(x) - 5 + 20, ch_Teki1_1_Py(x) - 17 + 12 + 20))
                            Dim grp2 As Graphics
                            grp2 = Graphics.FromImage(CanvasWork)
                            grp2.Transform = mtx2
                            grp2.DrawImage(Me.PicTeki1_0_1_Hu1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(x) - 5, ch_Teki1_1_Py(x) - 17 + 12), New System.Drawing.Size(40, ch_Teki1_1_Bakuhatuen1_1_0_MAX)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, ch_Teki1_1_Bakuhatuen1_1_0_MAX)), GraphicsUnit.Pixel)
                            If m_Back_No = 7 Then
                                grp2.DrawImage(Me.PicTeki1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_Px(x) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(x)), ch_Teki1_1_Py(x) - 5 - 16), New System.Drawing.Size(40, 40)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, 40)), GraphicsUnit.Pixel)
                                grp2.DrawImage(Me.PicTeki1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_Px(x) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(x)), ch_Teki1_1_Py(x) - 5 - 16), New System.Drawing.Size(40, 40)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, 40)), GraphicsUnit.Pixel)
                            End If
                        End If
                        If m_Back_No = 6 Then
                            Dim mtx As New System.Drawing.Drawing2D.Matrix()
                            mtx.RotateAt(0 + ch_Teki1_1_Mr1_1(x), New System.Drawing.Point(ch_Teki1_1_Px(x) + 15, ch_Teki1_1_Py(x) + 15))
                            Dim grp As Graphics
                            grp = Graphics.FromImage(CanvasWork)
                            grp.Transform = mtx

                            grp.DrawImage(Me.PicTeki2_0_1_Hd1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(x) - 15, ch_Teki1_1_Py(x) - 35), New System.Drawing.Size(60, 100)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(60, 100)), GraphicsUnit.Pixel)

                            Dim mtx2 As New System.Drawing.Drawing2D.Matrix()
                            mtx2.RotateAt(ch_Teki1_1_Rt1_6(x), New System.Drawing.Point(ch_Teki1_1_Px(x) - 10 + 25, ch_Teki1_1_Py(x) - 25 + 15 + 25))
                            Dim grp2 As Graphics
                            grp2 = Graphics.FromImage(CanvasWork)
                            grp2.Transform = mtx2
                            grp2.DrawImage(Me.PicTeki2_0_1_Hu1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(x) - 10, ch_Teki1_1_Py(x) - 25 + 15), New System.Drawing.Size(50, 80)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(50, 80)), GraphicsUnit.Pixel)
                        End If
                    End If

                    If x >= 180 And x <= 184 Then
                        If m_Back_No = 5 Or m_Back_No = 7 Then
                            Dim mtx As New System.Drawing.Drawing2D.Matrix()
                            mtx.RotateAt(-90 + ch_Teki1_1_Mr1_1(x), New System.Drawing.Point(ch_Teki1_1_Px(x) + 15, ch_Teki1_1_Py(x) + 15))
                            Dim grp As Graphics
                            grp = Graphics.FromImage(CanvasWork)
                            grp.Transform = mtx

                            grp.DrawImage(Me.PicTeki1_0_1_Hd1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(x) - 5 - 5, ch_Teki1_1_Py(x) - 17 - 13), New System.Drawing.Size(50, 90)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(50, 90)), GraphicsUnit.Pixel)

                            Dim mtx2 As New System.Drawing.Drawing2D.Matrix()
                            mtx2.RotateAt(0 - ch_Teki1_1_Rt1_6(x), New System.Drawing.Point(ch_Teki1_1_Px(x) - 5 + 20, ch_Teki1_1_Py(x) - 17 + 12 + 20))

                            Dim grp2 As Graphics
                            grp2 = Graphics.FromImage(CanvasWork)
                            grp2.Transform = mtx2
                            grp2.DrawImage(Me.PicTeki1_0_1_Hu1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(x) - 5, ch_Teki1_1_Py(x) - 17 + 12), New System.Drawing.Size(40, ch_Teki1_1_Bakuhatuen1_1_0_MAX)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, ch_Teki1_1_Bakuhatuen1_1_0_MAX)), GraphicsUnit.Pixel)
                            If m_Back_No = 7 Then
                                grp2.DrawImage(Me.PicTeki1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_Px(x) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(x)), ch_Teki1_1_Py(x) - 5 - 16), New System.Drawing.Size(40, 40)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, 40)), GraphicsUnit.Pixel)
                                grp2.DrawImage(Me.PicTeki1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_Px(x) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(x)), ch_Teki1_1_Py(x) - 5 - 16), New System.Drawing.Size(40, 40)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, 40)), GraphicsUnit.Pixel)
                            End If
                        End If
                        If m_Back_No = 6 Then
                            Dim mtx As New System.Drawing.Drawing2D.Matrix()
                            mtx.RotateAt(-90 + ch_Teki1_1_Mr1_1(x), New System.Drawing.Point(ch_Teki1_1_Px(x) + 15, ch_Teki1_1_Py(x) + 15))
                            Dim grp As Graphics
                            grp = Graphics.FromImage(CanvasWork)
                            grp.Transform = mtx

                            grp.DrawImage(Me.PicTeki2_0_1_Hd1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(x) - 15, ch_Teki1_1_Py(x) - 35), New System.Drawing.Size(60, 100)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(60, 100)), GraphicsUnit.Pixel)

                            Dim mtx2 As New System.Drawing.Drawing2D.Matrix()
                            mtx2.RotateAt(0 - ch_Teki1_1_Rt1_6(x), New System.Drawing.Point(ch_Teki1_1_Px(x) - 10 + 25, ch_Teki1_1_Py(x) - 25 + 15 + 25))
                            Dim grp2 As Graphics
                            grp2 = Graphics.FromImage(CanvasWork)
                            grp2.Transform = mtx2
                            grp2.DrawImage(Me.PicTeki2_0_1_Hu1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(x) - 10, ch_Teki1_1_Py(x) - 25 + 15), New System.Drawing.Size(50, 80)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(50, 80)), GraphicsUnit.Pixel)
                        End If
                    End If

                    If x >= 185 And x <= 189 Then
                        If m_Back_No = 5 Or m_Back_No = 7 Then
                            Dim mtx As New System.Drawing.Drawing2D.Matrix()
                            mtx.RotateAt(-90 + ch_Teki1_1_Mr1_1(x), New System.Drawing.Point(ch_Teki1_1_Px(x) + 15, ch_Teki1_1_Py(x) + 15))
                            Dim grp As Graphics
                            grp = Graphics.FromImage(CanvasWork)
                            grp.Transform = mtx

                            grp.DrawImage(Me.PicTeki1_0_1_Hd1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(x) - 5 - 5, ch_Teki1_1_Py(x) - 17 - 13), New System.Drawing.Size(50, 90)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(50, 90)), GraphicsUnit.Pixel)

                            Dim mtx2 As New System.Drawing.Drawing2D.Matrix()
                            mtx2.RotateAt(ch_Teki1_1_Rt1_6(x), New System.Drawing.Point(ch_Teki1_1_Px(x) - 5 + 20, ch_Teki1_1_Py(x) - 17 + 12 + 20))
                            Dim grp2 As Graphics
                            grp2 = Graphics.FromImage(CanvasWork)
                            grp2.Transform = mtx2
                            grp2.DrawImage(Me.PicTeki1_0_1_Hu1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(x) - 5, ch_Teki1_1_Py(x) - 17 + 12), New System.Drawing.Size(40, ch_Teki1_1_Bakuhatuen1_1_0_MAX)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, ch_Teki1_1_Bakuhatuen1_1_0_MAX)), GraphicsUnit.Pixel)
                            If m_Back_No = 7 Then
                                grp2.DrawImage(Me.PicTeki1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_Px(x) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(x)), ch_Teki1_1_Py(x) - 5 - 16), New System.Drawing.Size(40, 40)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, 40)), GraphicsUnit.Pixel)
                                grp2.DrawImage(Me.PicTeki1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_Px(x) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(x)), ch_Teki1_1_Py(x) - 5 - 16), New System.Drawing.Size(40, 40)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, 40)), GraphicsUnit.Pixel)
                            End If
                        End If
                        If m_Back_No = 6 Then
                            Dim mtx As New System.Drawing.Drawing2D.Matrix()
                            mtx.RotateAt(-90 + ch_Teki1_1_Mr1_1(x), New System.Drawing.Point(ch_Teki1_1_Px(x) + 15, ch_Teki1_1_Py(x) + 15))
                            Dim grp As Graphics
                            grp = Graphics.FromImage(CanvasWork)
                            grp.Transform = mtx

                            grp.DrawImage(Me.PicTeki2_0_1_Hd1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(x) - 15, ch_Teki1_1_Py(x) - 35), New System.Drawing.Size(60, 100)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(60, 100)), GraphicsUnit.Pixel)

                            Dim mtx2 As New System.Drawing.Drawing2D.Matrix()
                            mtx2.RotateAt(ch_Teki1_1_Rt1_6(x), New System.Drawing.Point(ch_Teki1_1_Px(x) - 10 + 25, ch_Teki1_1_Py(x) - 25 + 15 + 25))
                            Dim grp2 As Graphics
                            grp2 = Graphics.FromImage(CanvasWork)
                            grp2.Transform = mtx2
                            grp2.DrawImage(Me.PicTeki2_0_1_Hu1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(x) - 10, ch_Teki1_1_Py(x) - 25 + 15), New System.Drawing.Size(50, 80)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(50, 80)), GraphicsUnit.Pixel)
                        End If
                    End If

                End If
                ' Exactly one of the two branches runs per frame. With a negative BonBon
                ' neither runs, so the enemy is neither drawn nor finished.
                If ch_Teki1_1_BonBon(x) > 0 Then
                    ch_Teki1_1_Dx(x) = 0
                    ch_Teki1_1_Dy(x) = 0
                    ch_Teki1_1_BonBon_Cnt(x) += 1
                    ' The explosion lasts until the counter reaches 22. This routine does not
                    ' draw the body while it runs.
                    If Not (ch_Teki1_1_BonBon_Cnt(x) < 22) Then
                        ' Parks the enemy horizontally centered in the allowed range and far
                        ' above the area. CInt rounds half to even, so B270 = 481 gives 225.5,
                        ' which becomes 226.
                        ch_Teki1_1_Px(x) = CInt((B270 - 30) / 2)
                        ch_Teki1_1_Py(x) = -2550
                        ch_Teki1_1_Mrt1_1(x) = 0
                        ch_Teki1_1_Mr1_1(x) = 0
                        ch_Teki1_1_BonBon_Cnt(x) = 23
                        ch_Teki1_1_BonBon(x) = 0
                        ch_Teki1_1_Active(x) = 0
                        ' Later slots pay more: slot 170 gives 32 * 171 = 5472, and slot 189
                        ' gives 32 * 190 = 6080.
                        m_Score += 32 * (1 + x)
                        m_Gekituisuu += 1
                    End If
                End If
            End If
            x += 1
        End While
    End Sub

End Class
