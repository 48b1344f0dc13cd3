' Draws a gauge overlay onto a caller-supplied bitmap during stages m_Back_No 1 to 10 once
' m_GameTime reaches 201. DisplayGage1_1 decides whether to draw and at which vertical offset,
' then passes the bitmap to DisplayGage1_1_Ptn1_1. That method paints two rotating images and a
' set of bars whose sizes come from ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St. The unrotated bars go through
' DrawGageImage, which opens its own Graphics on each call, so the rotation set for the spinning
' images never reaches them. All state is read from Form1 fields and nothing here writes back to
' them.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws one gauge shifted down by offset_y pixels. It repeats the caller's stage and time check,
    ''' so a direct call before m_GameTime 201 draws nothing. Only m_Jiki_No 1, 2 and 3 draw, each
    ''' with its own image set and the same layout.
    ''' </summary>
    Public Sub DisplayGage1_1_Ptn1_1(ByVal CanvasWork As Bitmap, offset_y As Integer)

        If m_Back_No >= 1 And m_Back_No <= 10 And m_GameTime >= 201 Then
            ' The three branches differ only in their PicGage_En image set, so any change to the
            ' layout numbers has to be made in all three to keep them matching.
            If m_Jiki_No = 1 Then
                Dim m_Grp As Graphics

                Dim m1_Matrix As New System.Drawing.Drawing2D.Matrix()
                ' The rotation is 18 degrees per ch_Jiki1_1_BonBon_Cnt, so a count of 5 turns the
                ' image 90 degrees. The pivot (64, 74) is the horizontal centre of the 20-wide
                ' image drawn at x 54, and 32 pixels below its top.
                m1_Matrix.RotateAt(18 * ch_Jiki1_1_BonBon_Cnt, New Point(64, 74 + offset_y))
                m_Grp = Graphics.FromImage(CanvasWork)
                m_Grp.Transform = m1_Matrix
                m_Grp.DrawImage(Me.PicGage_En_0_0_04.Image, 54, 42 + offset_y, 20, 42)
                ' Disposing this Graphics discards its rotation, so the next image is drawn
                ' through a fresh Graphics that starts unrotated.
                m_Grp.Dispose()
                m1_Matrix.Dispose()

                Dim m2_Matrix As New System.Drawing.Drawing2D.Matrix()
                ' The angle grows 8 degrees per tick after 201, so a full turn takes 45 ticks and
                ' tick 246 is back at 0. The pivot (65, 74) is the centre of the 128x128 image
                ' drawn at (1, 10), so the image spins in place.
                m2_Matrix.RotateAt(8 * (m_GameTime - 201), New Point(65, 74 + offset_y))
                m_Grp = Graphics.FromImage(CanvasWork)
                m_Grp.Transform = m2_Matrix
                m_Grp.DrawImage(Me.PicGage_En_0_0_01.Image, 1, 10 + offset_y, 128, 128)
                m_Grp.Dispose()
                m2_Matrix.Dispose()
                ' The fill width climbs 6 pixels per step: St 1 gives 0 and St 16 gives 90. Values
                ' outside 1 to 31 draw no fill at all.
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 1 And ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 16 Then
                    DrawGageImage(CanvasWork, Me.PicGage_En_0_0_05.Image, 124, 65 + offset_y, 6 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 1), 20)
                End If
                ' Here the fill jumps to the full 96 and shrinks 6 per step, so St 17 gives 96 and
                ' St 31 gives 12.
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 17 And ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 31 Then
                    DrawGageImage(CanvasWork, Me.PicGage_En_0_0_05.Image, 124, 65 + offset_y, 96 - 6 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17), 20)
                End If
                ' The frame is drawn after the fill so it lies on top. At 98x22 from (123, 64), it
                ' surrounds the fill's largest extent of 96x20 from (124, 65).
                DrawGageImage(CanvasWork, Me.PicGage_En_0_0_02.Image, 123, 64 + offset_y, 98, 22)
                ' Both top-bar branches keep the bar's bottom edge at 61 + offset_y, just above
                ' the frame. For example, St 1 gives y 45 with height 16 and St 8 gives y 38 with
                ' height 23, and each pair sums to 61. In this first half the width grows 12 per
                ' step, from 0 to 84.
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 1 And ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 8 Then
                    DrawGageImage(CanvasWork, Me.PicGage_En_0_0_03.Image, 123, 45 - (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 1) + offset_y, 12 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 1), 16 + (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 1))
                End If
                ' In the second half the width jumps to 96 at St 9 and narrows 8 per step to 40 at
                ' St 16. Meanwhile y runs from 37 to 44 and height from 24 to 17, so the bar still
                ' ends at 61. St values above 16 draw no top bar.
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 9 And ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 16 Then
                    DrawGageImage(CanvasWork, Me.PicGage_En_0_0_03.Image, 123, 37 + (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 9) + offset_y, 96 - 8 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 9), 24 - (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 9))
                End If
            End If
            If m_Jiki_No = 2 Then
                Dim m_Grp As Graphics

                Dim m1_Matrix As New System.Drawing.Drawing2D.Matrix()
                m1_Matrix.RotateAt(18 * ch_Jiki1_1_BonBon_Cnt, New Point(64, 74 + offset_y))
                m_Grp = Graphics.FromImage(CanvasWork)
                m_Grp.Transform = m1_Matrix
                m_Grp.DrawImage(Me.PicGage_En_1_0_04.Image, 54, 42 + offset_y, 20, 42)
                m_Grp.Dispose()
                m1_Matrix.Dispose()

                Dim m2_Matrix As New System.Drawing.Drawing2D.Matrix()
                m2_Matrix.RotateAt(8 * (m_GameTime - 201), New Point(65, 74 + offset_y))
                m_Grp = Graphics.FromImage(CanvasWork)
                m_Grp.Transform = m2_Matrix
                m_Grp.DrawImage(Me.PicGage_En_1_0_01.Image, 1, 10 + offset_y, 128, 128)
                m_Grp.Dispose()
                m2_Matrix.Dispose()
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 1 And ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 16 Then
                    DrawGageImage(CanvasWork, Me.PicGage_En_1_0_05.Image, 124, 65 + offset_y, 6 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 1), 20)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 17 And ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 31 Then
                    DrawGageImage(CanvasWork, Me.PicGage_En_1_0_05.Image, 124, 65 + offset_y, 96 - 6 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17), 20)
                End If
                DrawGageImage(CanvasWork, Me.PicGage_En_1_0_02.Image, 123, 64 + offset_y, 98, 22)
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 1 And ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 8 Then
                    DrawGageImage(CanvasWork, Me.PicGage_En_1_0_03.Image, 123, 45 - (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 1) + offset_y, 12 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 1), 16 + (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 1))
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 9 And ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 16 Then
                    DrawGageImage(CanvasWork, Me.PicGage_En_1_0_03.Image, 123, 37 + (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 9) + offset_y, 96 - 8 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 9), 24 - (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 9))
                End If
            End If
            If m_Jiki_No = 3 Then
                Dim m_Grp As Graphics

                Dim m1_Matrix As New System.Drawing.Drawing2D.Matrix()
                m1_Matrix.RotateAt(18 * ch_Jiki1_1_BonBon_Cnt, New Point(64, 74 + offset_y))
                m_Grp = Graphics.FromImage(CanvasWork)
                m_Grp.Transform = m1_Matrix
                m_Grp.DrawImage(Me.PicGage_En_2_0_04.Image, 54, 42 + offset_y, 20, 42)
                m_Grp.Dispose()
                m1_Matrix.Dispose()

                Dim m2_Matrix As New System.Drawing.Drawing2D.Matrix()
                m2_Matrix.RotateAt(8 * (m_GameTime - 201), New Point(65, 74 + offset_y))
                m_Grp = Graphics.FromImage(CanvasWork)
                m_Grp.Transform = m2_Matrix
                m_Grp.DrawImage(Me.PicGage_En_2_0_01.Image, 1, 10 + offset_y, 128, 128)
                m_Grp.Dispose()
                m2_Matrix.Dispose()
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 1 And ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 16 Then
                    DrawGageImage(CanvasWork, Me.PicGage_En_2_0_05.Image, 124, 65 + offset_y, 6 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 1), 20)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 17 And ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 31 Then
                    DrawGageImage(CanvasWork, Me.PicGage_En_2_0_05.Image, 124, 65 + offset_y, 96 - 6 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17), 20)
                End If
                DrawGageImage(CanvasWork, Me.PicGage_En_2_0_02.Image, 123, 64 + offset_y, 98, 22)
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 1 And ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 8 Then
                    DrawGageImage(CanvasWork, Me.PicGage_En_2_0_03.Image, 123, 45 - (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 1) + offset_y, 12 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 1), 16 + (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 1))
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 9 And ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 16 Then
                    DrawGageImage(CanvasWork, Me.PicGage_En_2_0_03.Image, 123, 37 + (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 9) + offset_y, 96 - 8 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 9), 24 - (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 9))
                End If
            End If
        End If
    End Sub
    Public Sub DisplayGage1_1(ByVal CanvasWork As Bitmap)

        If m_Back_No >= 1 And m_Back_No <= 10 And m_GameTime >= 201 Then
            ' Only m_Gage_On 1 or 2 draws anything; any other value leaves the bitmap untouched.
            If m_Gage_On = 1 Then
                DisplayGage1_1_Ptn1_1(CanvasWork, 0)
            End If
            If m_Gage_On = 2 Then
                ' The gauge is drawn unless Px is under 260 and Py is over 500 at the same time,
                ' since Py + 50 <= 550 means Py <= 500. For example, Px 100 with Py 520 hides the
                ' lower gauge. VB's Or evaluates both sides, which is harmless here.
                If ch_Jiki1_1_Px >= 260 Or ch_Jiki1_1_Py + 50 <= 550 Then
                    ' The offset is 460 - 8 + 100 = 552, which moves every element of the gauge
                    ' 552 pixels down from its m_Gage_On 1 position.
                    DisplayGage1_1_Ptn1_1(CanvasWork, 460 - 8 + 100)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' A new Graphics is opened on each call, so the image is drawn with no transform whatever
    ''' earlier draws rotated. Using disposes it even if DrawImage throws.
    ''' </summary>
    Private Sub DrawGageImage(ByVal CanvasWork As Bitmap, ByVal Img As Image, ByVal X As Single, ByVal Y As Single, ByVal W As Single, ByVal H As Single)
        Using g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawImage(Img, X, Y, W, H)
        End Using
    End Sub
End Class
