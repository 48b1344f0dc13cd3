' Draws timed zoom animations of the form's picture-box images onto a bitmap the caller supplies,
' keyed to the counter m_GameTime and active only while m_Back_No is 10. Neither method keeps
' state of its own. On each call it tests m_GameTime against fixed frame windows and draws
' whatever phase matches, so the animation advances only as m_GameTime changes between calls. Each
' image region grows from its centre, holds at full size and shrinks back to that centre, and
' consecutive phases are sized so one ends next to where the next begins. Every draw opens and
' disposes its own Graphics on the canvas, so a rotation set for one draw never reaches another.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Draws two zoom sequences onto CanvasWork. PicLayerImage1_1 grows, holds and shrinks about
    ''' the point (174, 440). PicBack0_0_0_Txt0_0_0 then zooms about the screen centre. The two
    ''' blocks test m_Back_No separately, and the second runs after the first, so its image is drawn
    ''' on top wherever their frame windows overlap (4151 to 4500).
    ''' </summary>
    Public Sub DisplayEndTextImage1_1(ByVal CanvasWork As Bitmap)
        If m_Back_No = 10 Then
            ' Growth phase, with t = m_GameTime - 4051 running from 0 to 99. The left edge moves
            ' left 1.8 per frame while the width grows 3.6, and the top moves up 4 while the
            ' height grows 8, so the centre stays at (174, 440). At t = 99 the rectangle is (-4,
            ' 44, 356, 792), one step short of the full-size (-6, 40, 360, 800) drawn from frame
            ' 4151.
            If m_GameTime >= 4051 And m_GameTime <= 4150 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                ' The x position and the width are rounded separately by CType (ties go to even),
                ' so the centre can drift by half a pixel. At t = 3, x is 169 (from 168.6) and the
                ' width is 11 (from 10.8), which puts the centre at 174.5.
                g.DrawImage(Me.PicLayerImage1_1.Image, _
                            CType((174 - 1.8 * (m_GameTime - 4051)), Integer), _
                            360 - 4 * (m_GameTime - 4051) + 80, _
                            CType((3.6 * (m_GameTime - 4051)), Integer), _
                            8 * (m_GameTime - 4051))
                g.Dispose()
            End If

            ' Hold at full size for 200 frames. (-6, 40) plus half of (360, 800) is (174, 440),
            ' the same centre the growth and shrink phases keep.
            If m_GameTime >= 4151 And m_GameTime <= 4350 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(Me.PicLayerImage1_1.Image, _
                                            0 - 6, 0 + 40, _
                                            360, 0 + 800)
                g.Dispose()
            End If

            ' Shrink phase mirrors the growth, with t = m_GameTime - 4351. At t = 99 the rectangle
            ' is (172, 436, 4, 8), because 1.8 x 99 = 178.2 rounds to 178 and 3.6 x 99 = 356.4
            ' rounds to 356.
            If m_GameTime >= 4351 And m_GameTime <= 4450 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(Me.PicLayerImage1_1.Image, _
                            (0 - 6) + CType((1.8 * (m_GameTime - 4351)), Integer), _
                            (0 + 40) + (4 * (m_GameTime - 4351)), _
                            360 - CType((3.6 * (m_GameTime - 4351)), Integer), _
                            800 - (8 * (m_GameTime - 4351)))
                g.Dispose()
            End If

            ' The last 50 frames pass a zero-width, zero-height rectangle at (174, 440), the point
            ' the shrink converged on.
            If m_GameTime >= 4451 And m_GameTime <= 4500 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(Me.PicLayerImage1_1.Image, _
                            174, 440, _
                            0, 0)
                g.Dispose()
            End If
        End If

        ' Screen_Width / 2 uses floating-point division, so an odd screen size gives a half-pixel
        ' centre that CType then rounds.
        If m_Back_No = 10 Then

            ' Zooms in about (Screen_Width / 2, Screen_Height / 2) at 5.5 x 7.2 pixels per frame. This phase lasts
            ' 100 frames, so it lines up with the full-size hold at frame 4251 only when Screen_Width is
            ' 550 and Screen_Height is 720. Other sizes make the image jump at that frame.
            If m_GameTime >= 4151 And m_GameTime <= 4250 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                ' With a 550 by 720 screen, t = 50 gives (138, 180, 275, 360). Here 275 - 137.5 =
                ' 137.5 rounds to the even 138, so the drawn centre sits at 275.5.
                g.DrawImage(Me.PicBack0_0_0_Txt0_0_0.Image, _
                            CType((Screen_Width / 2 - 2.75 * (m_GameTime - 4151)), Integer), _
                            CType((Screen_Height / 2 - 3.6 * (m_GameTime - 4151)), Integer), _
                            CType((5.5 * (m_GameTime - 4151)), Integer), _
                            CType((7.2 * (m_GameTime - 4151)), Integer))
                g.Dispose()
            End If

            If m_GameTime >= 4251 And m_GameTime <= 4400 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                ' Stretches the whole image to Screen_Width by Screen_Height. The zoom phases on
                ' either side meet this rectangle only at the screen sizes their comments give.
                g.DrawImage(Me.PicBack0_0_0_Txt0_0_0.Image, _
                            0, 0, _
                            Screen_Width, Screen_Height)
                g.Dispose()
            End If

            ' Zooms out from full size with the centre kept at (Screen_Width / 2, Screen_Height / 2). The width
            ' stays positive up to frame 4500 only while Screen_Width is over 544.5 (5.5 x 99). The height
            ' stays positive only while Screen_Height is over 712.8 (7.2 x 99).
            If m_GameTime >= 4401 And m_GameTime <= 4500 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                ' With a 550 by 720 screen, frame 4500 (t = 99) gives (272, 356, 6, 7), rounded
                ' from 272.25, 356.4, 5.5 and 7.2. The tie 5.5 rounds to the even 6.
                g.DrawImage(Me.PicBack0_0_0_Txt0_0_0.Image, _
                            CType((0 + 2.75 * (m_GameTime - 4401)), Integer), _
                            CType((0 + 3.6 * (m_GameTime - 4401)), Integer), _
                            CType((Screen_Width - 5.5 * (m_GameTime - 4401)), Integer), _
                            CType((Screen_Height - 7.2 * (m_GameTime - 4401)), Integer))
                g.Dispose()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Animates two panels in turn onto CanvasWork while m_Back_No is 10: PicCd_Im_0_3 over frames
    ''' 4701 to 4800, then PicCd_Im_0_4 over 4801 to 4900. Each panel is split into a strip, three
    ''' 130 by 130 squares and a 430 by 430 block. These appear one after another at 10-frame
    ''' intervals, hold, and all shrink together in the panel's last 10 frames. Each destination
    ''' rectangle is centred on its source rectangle's centre, so at full size a region lands
    ''' exactly where it sits in the source image.
    ''' </summary>
    Public Sub DisplayCD_R1_1(ByVal CanvasWork As Bitmap)

        If m_Back_No = 10 Then
            ' The 430 by 430 block has source centre (61 + 215, 246 + 215) = (276, 461). The
            ' rotation point and the destination centre both use that point, so the block spins in
            ' place.
            If m_GameTime >= 4701 And m_GameTime <= 4800 Then
                ' Grows from zero size over frames 4741 to 4750, gaining 43 pixels a side and
                ' turning 36 degrees each frame. At 4750 it is 387 wide at 324 degrees, so the
                ' unrotated 430-pixel hold at 4751 completes a 360-degree turn.
                If m_GameTime >= 4741 And m_GameTime <= 4750 Then
                    Dim mtx As Drawing2D.Matrix = New Drawing2D.Matrix
                    mtx.RotateAt(36 * (m_GameTime - 4741), New Point(276, 461))
                    Dim grPicCd_Im_0_3 As Graphics = Graphics.FromImage(CanvasWork)
                    ' This Transform belongs only to this Graphics and ends with its Dispose, so
                    ' the unrotated draws later in the method are not affected.
                    grPicCd_Im_0_3.Transform = mtx
                    ' The Double offsets convert implicitly to Integer, with ties going to even.
                    ' At t = 1, 276 - 21.5 = 254.5 becomes 254.
                    grPicCd_Im_0_3.DrawImage(Me.PicCd_Im_0_3.Image, _
                                 New Rectangle(New Point(276 - 0.5 * (43 * (m_GameTime - 4741)), 461 - 0.5 * (43 * (m_GameTime - 4741))), _
                                               New Size(43 * (m_GameTime - 4741), 43 * (m_GameTime - 4741))), _
                            New Rectangle(New Point(61, 246), New Size(430, 430)), _
                                 GraphicsUnit.Pixel)
                    grPicCd_Im_0_3.Dispose()
                    mtx.Dispose()

                End If

                ' Destination equals source, so the block is copied 1:1 without scaling from 4751
                ' to 4790.
                If m_GameTime >= 4751 And m_GameTime <= 4790 Then
                    Dim grPicCd_Im_0_3 As Graphics = Graphics.FromImage(CanvasWork)
                    grPicCd_Im_0_3.DrawImage(Me.PicCd_Im_0_3.Image, _
                                 New Rectangle(New Point(61, 246), New Size(430, 430)), _
                                New Rectangle(New Point(61, 246), New Size(430, 430)), _
                                 GraphicsUnit.Pixel)
                    grPicCd_Im_0_3.Dispose()
                End If

                ' Shrink mirrors the growth. The top-left moves in 21.5 per frame while the size
                ' drops by 43, which keeps the centre at (276, 461). At frame 4800 (t = 9) the
                ' block is 43 wide and turned 324 degrees.
                If m_GameTime >= 4791 And m_GameTime <= 4800 Then
                    Dim mtx As Drawing2D.Matrix = New Drawing2D.Matrix
                    mtx.RotateAt(36 * (m_GameTime - 4791), New Point(276, 461))
                    Dim grPicCd_Im_0_3 As Graphics = Graphics.FromImage(CanvasWork)
                    grPicCd_Im_0_3.Transform = mtx
                    grPicCd_Im_0_3.DrawImage(Me.PicCd_Im_0_3.Image, _
                                 New Rectangle(New Point(61 + 0.5 * (43 * (m_GameTime - 4791)), 246 + 0.5 * (43 * (m_GameTime - 4791))), _
                                               New Size(430 - 43 * (m_GameTime - 4791), 430 - 43 * (m_GameTime - 4791))), _
                            New Rectangle(New Point(61, 246), New Size(430, 430)), _
                                 GraphicsUnit.Pixel)
                    grPicCd_Im_0_3.Dispose()
                    mtx.Dispose()

                End If
            End If

            ' The strip (150, 30, 250, 50), centred at (275, 55), is the first region to appear.
            ' It grows 25 by 5 per frame from zero at 4701 and reaches 225 by 45 at 4710, just
            ' before the 1:1 hold.
            If m_GameTime >= 4701 And m_GameTime <= 4710 Then
                Dim grPicCd_Im_0_3 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_3.DrawImage(Me.PicCd_Im_0_3.Image, _
                             New Rectangle(275 - 0.5 * (25 * (m_GameTime - 4701)), 55 - 0.5 * (5 * (m_GameTime - 4701)), 25 * (m_GameTime - 4701), 5 * (m_GameTime - 4701)), _
                        New Rectangle(New Point(150, 30), New Size(250, 50)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_3.Dispose()
            End If

            ' Holds for 80 frames and ends at 4790, the same frame every other region of this
            ' panel ends its hold.
            If m_GameTime >= 4711 And m_GameTime <= 4790 Then
                Dim grPicCd_Im_0_3 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_3.DrawImage(Me.PicCd_Im_0_3.Image, _
                             New Rectangle(New Point(150, 30), New Size(250, 50)), _
                            New Rectangle(New Point(150, 30), New Size(250, 50)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_3.Dispose()
            End If


            ' Every region shrinks over the same frames, 4791 to 4800. The strip loses 25 by 5 per
            ' frame about (275, 55) and is 25 by 5 at frame 4800.
            If m_GameTime >= 4791 And m_GameTime <= 4800 Then
                Dim grPicCd_Im_0_3 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_3.DrawImage(Me.PicCd_Im_0_3.Image, _
                             New Rectangle(150 + 0.5 * (25 * (m_GameTime - 4791)), 30 + 0.5 * (5 * (m_GameTime - 4791)), 250 - 25 * (m_GameTime - 4791), 50 - 5 * (m_GameTime - 4791)), _
                             New Rectangle(New Point(150, 30), New Size(250, 50)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_3.Dispose()
            End If

            ' First of three squares, at x 60, 211 and 360, each starting 10 frames after the
            ' previous one. This one grows 13 pixels a side per frame about (125, 164). Its first
            ' frame passes a zero-size rectangle.
            If m_GameTime >= 4711 And m_GameTime <= 4720 Then

                Dim grPicCd_Im_0_3 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_3.DrawImage(Me.PicCd_Im_0_3.Image, _
                             New Rectangle(125 - 0.5 * (13 * (m_GameTime - 4711)), 164 - 0.5 * (13 * (m_GameTime - 4711)), 13 * (m_GameTime - 4711), 13 * (m_GameTime - 4711)), _
                        New Rectangle(New Point(60, 99), New Size(130, 130)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_3.Dispose()
            End If

            ' The hold starts on the frame the growth would reach 130. The squares' holds begin at
            ' 4721, 4731 and 4741 but all end at 4790.
            If m_GameTime >= 4721 And m_GameTime <= 4790 Then
                Dim grPicCd_Im_0_3 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_3.DrawImage(Me.PicCd_Im_0_3.Image, _
                             New Rectangle(New Point(60, 99), New Size(130, 130)), _
                             New Rectangle(New Point(60, 99), New Size(130, 130)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_3.Dispose()
            End If


            ' Shrinks about the same centre, with left edge 60 + 6.5t and side 130 - 13t, so the
            ' square is 13 wide at t = 9. At t = 1 the left edge 66.5 rounds to the even 66.
            If m_GameTime >= 4791 And m_GameTime <= 4800 Then
                Dim grPicCd_Im_0_3 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_3.DrawImage(Me.PicCd_Im_0_3.Image, _
                             New Rectangle(60 + 0.5 * (13 * (m_GameTime - 4791)), 99 + 0.5 * (13 * (m_GameTime - 4791)), 130 - 13 * (m_GameTime - 4791), 130 - 13 * (m_GameTime - 4791)), _
                         New Rectangle(New Point(60, 99), New Size(130, 130)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_3.Dispose()
            End If

            ' The second square's source centre is (211 + 65, 99 + 65) = (276, 164). It starts
            ' growing when the first square's growth ends.
            If m_GameTime >= 4721 And m_GameTime <= 4730 Then
                Dim grPicCd_Im_0_3 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_3.DrawImage(Me.PicCd_Im_0_3.Image, _
                             New Rectangle(276 - 0.5 * (13 * (m_GameTime - 4721)), 164 - 0.5 * (13 * (m_GameTime - 4721)), 13 * (m_GameTime - 4721), 13 * (m_GameTime - 4721)), _
                        New Rectangle(New Point(211, 99), New Size(130, 130)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_3.Dispose()
            End If


            If m_GameTime >= 4731 And m_GameTime <= 4790 Then
                Dim grPicCd_Im_0_3 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_3.DrawImage(Me.PicCd_Im_0_3.Image, _
                             New Rectangle(New Point(211, 99), New Size(130, 130)), _
                             New Rectangle(New Point(211, 99), New Size(130, 130)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_3.Dispose()
            End If

            ' Shrinks about (276, 164) in step with the other regions.
            If m_GameTime >= 4791 And m_GameTime <= 4800 Then
                Dim grPicCd_Im_0_3 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_3.DrawImage(Me.PicCd_Im_0_3.Image, _
                             New Rectangle(211 + 0.5 * (13 * (m_GameTime - 4791)), 99 + 0.5 * (13 * (m_GameTime - 4791)), 130 - 13 * (m_GameTime - 4791), 130 - 13 * (m_GameTime - 4791)), _
                         New Rectangle(New Point(211, 99), New Size(130, 130)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_3.Dispose()
            End If

            ' The third square, centred at (425, 164), grows over 4731 to 4740. That ends the
            ' frame before the 430 block starts growing at 4741.
            If m_GameTime >= 4731 And m_GameTime <= 4740 Then
                Dim grPicCd_Im_0_3 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_3.DrawImage(Me.PicCd_Im_0_3.Image, _
                             New Rectangle(425 - 0.5 * (13 * (m_GameTime - 4731)), 164 - 0.5 * (13 * (m_GameTime - 4731)), 13 * (m_GameTime - 4731), 13 * (m_GameTime - 4731)), _
                        New Rectangle(New Point(360, 99), New Size(130, 130)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_3.Dispose()
            End If

            If m_GameTime >= 4741 And m_GameTime <= 4790 Then
                Dim grPicCd_Im_0_3 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_3.DrawImage(Me.PicCd_Im_0_3.Image, _
                             New Rectangle(New Point(360, 99), New Size(130, 130)), _
                             New Rectangle(New Point(360, 99), New Size(130, 130)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_3.Dispose()
            End If

            ' Last shrink of this panel. Like the others, it reaches 13 pixels a side at frame
            ' 4800.
            If m_GameTime >= 4791 And m_GameTime <= 4800 Then
                Dim grPicCd_Im_0_3 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_3.DrawImage(Me.PicCd_Im_0_3.Image, _
                             New Rectangle(360 + 0.5 * (13 * (m_GameTime - 4791)), 99 + 0.5 * (13 * (m_GameTime - 4791)), 130 - 13 * (m_GameTime - 4791), 130 - 13 * (m_GameTime - 4791)), _
                         New Rectangle(New Point(360, 99), New Size(130, 130)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_3.Dispose()
            End If

            ' The second panel repeats the first panel's schedule 100 frames later from
            ' PicCd_Im_0_4. Its block has the same source (61, 246, 430, 430) and the same
            ' 36-degree-per-frame spin about (276, 461). The strip, squares and block cover the y
            ' ranges 8 to 88, 99 to 229 and 246 to 676, which do not overlap, so drawing order
            ' among them does not matter.
            If m_GameTime >= 4801 And m_GameTime <= 4900 Then
                If m_GameTime >= 4841 And m_GameTime <= 4850 Then
                    Dim mtx As Drawing2D.Matrix = New Drawing2D.Matrix
                    mtx.RotateAt(36 * (m_GameTime - 4841), New Point(276, 461))
                    Dim grPicCd_Im_0_4 As Graphics = Graphics.FromImage(CanvasWork)
                    grPicCd_Im_0_4.Transform = mtx
                    grPicCd_Im_0_4.DrawImage(Me.PicCd_Im_0_4.Image, _
                                 New Rectangle(New Point(276 - 0.5 * (43 * (m_GameTime - 4841)), 461 - 0.5 * (43 * (m_GameTime - 4841))), _
                                               New Size(43 * (m_GameTime - 4841), 43 * (m_GameTime - 4841))), _
                            New Rectangle(New Point(61, 246), New Size(430, 430)), _
                                 GraphicsUnit.Pixel)
                    grPicCd_Im_0_4.Dispose()
                    mtx.Dispose()

                End If

                If m_GameTime >= 4851 And m_GameTime <= 4890 Then
                    Dim grPicCd_Im_0_4 As Graphics = Graphics.FromImage(CanvasWork)
                    grPicCd_Im_0_4.DrawImage(Me.PicCd_Im_0_4.Image, _
                                 New Rectangle(New Point(61, 246), New Size(430, 430)), _
                                New Rectangle(New Point(61, 246), New Size(430, 430)), _
                                 GraphicsUnit.Pixel)
                    grPicCd_Im_0_4.Dispose()
                End If

                ' At 4900 the block is 43 wide at 324 degrees, mirroring the first panel's end at
                ' 4800.
                If m_GameTime >= 4891 And m_GameTime <= 4900 Then
                    Dim mtx As Drawing2D.Matrix = New Drawing2D.Matrix
                    mtx.RotateAt(36 * (m_GameTime - 4891), New Point(276, 461))
                    Dim grPicCd_Im_0_4 As Graphics = Graphics.FromImage(CanvasWork)
                    grPicCd_Im_0_4.Transform = mtx
                    grPicCd_Im_0_4.DrawImage(Me.PicCd_Im_0_4.Image, _
                                 New Rectangle(New Point(61 + 0.5 * (43 * (m_GameTime - 4891)), 246 + 0.5 * (43 * (m_GameTime - 4891))), _
                                               New Size(430 - 43 * (m_GameTime - 4891), 430 - 43 * (m_GameTime - 4891))), _
                            New Rectangle(New Point(61, 246), New Size(430, 430)), _
                                 GraphicsUnit.Pixel)
                    grPicCd_Im_0_4.Dispose()
                    mtx.Dispose()

                End If
            End If

            ' This panel's strip is (110, 8, 330, 80), centred at (275, 48), and grows 33 by 8 per
            ' frame. Frame 4810 draws it at 297 by 72, before the 1:1 hold.
            If m_GameTime >= 4801 And m_GameTime <= 4810 Then
                Dim grPicCd_Im_0_4 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_4.DrawImage(Me.PicCd_Im_0_4.Image, _
                             New Rectangle(275 - 0.5 * (33 * (m_GameTime - 4801)), 48 - 0.5 * (8 * (m_GameTime - 4801)), 33 * (m_GameTime - 4801), 8 * (m_GameTime - 4801)), _
                        New Rectangle(New Point(110, 8), New Size(330, 80)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_4.Dispose()
            End If

            If m_GameTime >= 4811 And m_GameTime <= 4890 Then
                Dim grPicCd_Im_0_4 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_4.DrawImage(Me.PicCd_Im_0_4.Image, _
                             New Rectangle(New Point(110, 8), New Size(330, 80)), _
                            New Rectangle(New Point(110, 8), New Size(330, 80)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_4.Dispose()
            End If


            ' The strip shrinks without rotation, unlike this panel's squares, and is 33 by 8 at
            ' frame 4900.
            If m_GameTime >= 4891 And m_GameTime <= 4900 Then
                Dim grPicCd_Im_0_4 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_4.DrawImage(Me.PicCd_Im_0_4.Image, _
                             New Rectangle(110 + 0.5 * (33 * (m_GameTime - 4891)), 8 + 0.5 * (8 * (m_GameTime - 4891)), 330 - 33 * (m_GameTime - 4891), 80 - 8 * (m_GameTime - 4891)), _
                             New Rectangle(New Point(110, 8), New Size(330, 80)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_4.Dispose()
            End If

            ' Unlike in the first panel, each square here also spins while it grows, one full turn
            ' over its 10 frames. Rotating about (125, 164), the square's own centre, keeps it
            ' from drifting as it turns.
            If m_GameTime >= 4811 And m_GameTime <= 4820 Then

                Dim mtx As Drawing2D.Matrix = New Drawing2D.Matrix
                mtx.RotateAt(36 * (m_GameTime - 4811), New Point(125, 164))
                Dim grPicCd_Im_0_4 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_4.Transform = mtx
                grPicCd_Im_0_4.DrawImage(Me.PicCd_Im_0_4.Image, _
                             New Rectangle(New Point(125 - 0.5 * (13 * (m_GameTime - 4811)), 164 - 0.5 * (13 * (m_GameTime - 4811))), _
                                           New Size(13 * (m_GameTime - 4811), 13 * (m_GameTime - 4811))), _
                        New Rectangle(New Point(60, 99), New Size(130, 130)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_4.Dispose()
                mtx.Dispose()

            End If


            ' Holds 1:1 and unrotated from 4821, the frame after the spin reaches 324 degrees.
            If m_GameTime >= 4821 And m_GameTime <= 4890 Then

                Dim grPicCd_Im_0_4 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_4.DrawImage(Me.PicCd_Im_0_4.Image, _
                        New Rectangle(New Point(60, 99), New Size(130, 130)), _
                            New Rectangle(New Point(60, 99), New Size(130, 130)), _
                            GraphicsUnit.Pixel)
                grPicCd_Im_0_4.Dispose()
            End If

            ' The shrinking squares restart the spin at 0 degrees at 4891 and reach 324 at 4900,
            ' in step with the strip and the block.
            If m_GameTime >= 4891 And m_GameTime <= 4900 Then
                Dim mtx As Drawing2D.Matrix = New Drawing2D.Matrix
                mtx.RotateAt(36 * (m_GameTime - 4891), New Point(125, 164))
                Dim grPicCd_Im_0_4 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_4.Transform = mtx
                grPicCd_Im_0_4.DrawImage(Me.PicCd_Im_0_4.Image, _
                             New Rectangle(New Point(60 + 0.5 * (13 * (m_GameTime - 4891)), 99 + 0.5 * (13 * (m_GameTime - 4891))), _
                                           New Size(130 - 13 * (m_GameTime - 4891), 130 - 13 * (m_GameTime - 4891))), _
                        New Rectangle(New Point(60, 99), New Size(130, 130)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_4.Dispose()
                mtx.Dispose()
            End If

            ' The second square spins about (276, 164), its source centre, over 4821 to 4830.
            If m_GameTime >= 4821 And m_GameTime <= 4830 Then

                Dim mtx As Drawing2D.Matrix = New Drawing2D.Matrix
                mtx.RotateAt(36 * (m_GameTime - 4821), New Point(276, 164))
                Dim grPicCd_Im_0_4 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_4.Transform = mtx
                grPicCd_Im_0_4.DrawImage(Me.PicCd_Im_0_4.Image, _
                             New Rectangle(New Point(276 - 0.5 * (13 * (m_GameTime - 4821)), 164 - 0.5 * (13 * (m_GameTime - 4821))), _
                                           New Size(13 * (m_GameTime - 4821), 13 * (m_GameTime - 4821))), _
                        New Rectangle(New Point(211, 99), New Size(130, 130)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_4.Dispose()
                mtx.Dispose()
            End If

            If m_GameTime >= 4831 And m_GameTime <= 4890 Then
                Dim grPicCd_Im_0_4 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_4.DrawImage(Me.PicCd_Im_0_4.Image, _
                             New Rectangle(New Point(211, 99), New Size(130, 130)), _
                             New Rectangle(New Point(211, 99), New Size(130, 130)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_4.Dispose()
            End If

            If m_GameTime >= 4891 And m_GameTime <= 4900 Then

                Dim mtx As Drawing2D.Matrix = New Drawing2D.Matrix
                ' Same pivot as its growth, so the square shrinks and turns in place about (276,
                ' 164).
                mtx.RotateAt(36 * (m_GameTime - 4891), New Point(276, 164))
                Dim grPicCd_Im_0_4 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_4.Transform = mtx
                grPicCd_Im_0_4.DrawImage(Me.PicCd_Im_0_4.Image, _
                             New Rectangle(New Point(211 + 0.5 * (13 * (m_GameTime - 4891)), 99 + 0.5 * (13 * (m_GameTime - 4891))), _
                                           New Size(130 - 13 * (m_GameTime - 4891), 130 - 13 * (m_GameTime - 4891))), _
                        New Rectangle(New Point(211, 99), New Size(130, 130)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_4.Dispose()
                mtx.Dispose()
            End If

            ' The third square spins about (425, 164) and finishes at 4840, the frame before the
            ' block starts growing at 4841.
            If m_GameTime >= 4831 And m_GameTime <= 4840 Then

                Dim mtx As Drawing2D.Matrix = New Drawing2D.Matrix
                mtx.RotateAt(36 * (m_GameTime - 4831), New Point(425, 164))
                Dim grPicCd_Im_0_4 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_4.Transform = mtx
                grPicCd_Im_0_4.DrawImage(Me.PicCd_Im_0_4.Image, _
                             New Rectangle(New Point(425 - 0.5 * (13 * (m_GameTime - 4831)), 164 - 0.5 * (13 * (m_GameTime - 4831))), _
                                           New Size(13 * (m_GameTime - 4831), 13 * (m_GameTime - 4831))), _
                        New Rectangle(New Point(360, 99), New Size(130, 130)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_4.Dispose()
                mtx.Dispose()
            End If

            ' The last square's hold is the shortest, 50 frames, because every hold ends at 4890.
            If m_GameTime >= 4841 And m_GameTime <= 4890 Then
                Dim grPicCd_Im_0_4 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_4.DrawImage(Me.PicCd_Im_0_4.Image, _
                             New Rectangle(New Point(360, 99), New Size(130, 130)), _
                             New Rectangle(New Point(360, 99), New Size(130, 130)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_4.Dispose()
            End If

            If m_GameTime >= 4891 And m_GameTime <= 4900 Then

                Dim mtx As Drawing2D.Matrix = New Drawing2D.Matrix
                ' Final shrink about (425, 164). Its top-left moves in 6.5 per frame while the
                ' side drops by 13.
                mtx.RotateAt(36 * (m_GameTime - 4891), New Point(425, 164))
                Dim grPicCd_Im_0_4 As Graphics = Graphics.FromImage(CanvasWork)
                grPicCd_Im_0_4.Transform = mtx
                grPicCd_Im_0_4.DrawImage(Me.PicCd_Im_0_4.Image, _
                             New Rectangle(New Point(360 + 0.5 * (13 * (m_GameTime - 4891)), 99 + 0.5 * (13 * (m_GameTime - 4891))), _
                                           New Size(130 - 13 * (m_GameTime - 4891), 130 - 13 * (m_GameTime - 4891))), _
                        New Rectangle(New Point(360, 99), New Size(130, 130)), _
                             GraphicsUnit.Pixel)
                grPicCd_Im_0_4.Dispose()
                mtx.Dispose()
            End If

        End If


    End Sub

End Class
