' Draws timed end-of-stage animations onto a caller-supplied bitmap, but only while m_Back_No is
' 10, choosing each frame from m_GameTime. Each method opens its own Graphics objects on the
' canvas and disposes them before returning. The methods only read fields such as m_GameTime,
' m_Score, the screen size and the per-slot panel arrays, and assign nothing outside their locals.
' Most elements follow one pattern: grow about a fixed centre over a tick window, hold at full
' size, then shrink back to the same centre. Within a call, whatever is drawn later covers what
' was drawn earlier.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws up to 36 rotated panel sprites from each of two slot sets, reading each slot's
    ''' position, angle and flags from parallel arrays indexed by j.
    ''' </summary>
    Public Sub DisplayPanelImage1_1(ByVal CanvasWork As System.Drawing.Bitmap)
        Dim j As Integer
        If m_Back_No = 10 Then
            If m_GameTime >= 5001 And m_GameTime <= 6000 Then
                ' A slot is drawn only when its active value is 1 and its bonbon value is 0; any
                ' other value skips it.
                For j = 0 To 35
                    If ch_Lock_Layer_Ob_V6_Val0_0_0_active(j) = 1 Then
                        If ch_Lock_Layer_Ob_V6_Val0_0_0_bonbon(j) = 0 Then
                            If m_Back_No = 10 Then

                                ' The pivot (x-122+137, y-21+36) is the centre of the 274x72
                                ' destination rectangle whose top-left is (x-122, y-21), so each
                                ' panel spins about its own centre, 15 pixels right of and below
                                ' (x, y). dr*180/PI converts radians to degrees, -90 offsets it,
                                ' and CInt rounds to whole degrees: dr = PI/2 gives 0 (upright),
                                ' and dr = 0 gives -90.
                                Dim m1 As New Drawing2D.Matrix
                                m1.RotateAt(CInt(-90 + ch_Lock_Layer_Ob_V6_Val0_0_0_dr(j) * 180 / PI), New Drawing.Point(ch_Lock_Layer_Ob_V6_Val0_0_0_x(j) - 122 + 137, ch_Lock_Layer_Ob_V6_Val0_0_0_y(j) - 21 + 36))
                                ' A fresh Graphics per slot keeps each rotation confined to that
                                ' slot's draw, so angles never build up across slots.
                                Dim gr1 As Drawing.Graphics = Drawing.Graphics.FromImage(CanvasWork)
                                gr1.Transform = m1

                                ' The source is the 274x72 cell at the sheet's left edge.
                                gr1.DrawImage(PicPanel0_0_0_FrObj0_0_1.Image, New Drawing.Rectangle(New Drawing.Point(ch_Lock_Layer_Ob_V6_Val0_0_0_x(j) - 122, ch_Lock_Layer_Ob_V6_Val0_0_0_y(j) - 21), New Drawing.Size(274, 72)), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(274, 72)), Drawing.GraphicsUnit.Pixel)
                                gr1.Dispose()
                                m1.Dispose()
                            End If
                        End If
                    End If
                Next
                ' This set is drawn after the first, so where panels overlap these cover the first
                ' set's.
                For j = 0 To 35
                    If ch_Lock_Layer_Ob_V6_Val0_0_1_active(j) = 1 Then
                        If ch_Lock_Layer_Ob_V6_Val0_0_1_bonbon(j) = 0 Then
                            If m_Back_No = 10 Then
                                Dim m2 As New Drawing2D.Matrix
                                ' Same pivot and angle rules as the first loop.
                                m2.RotateAt(CInt(-90 + ch_Lock_Layer_Ob_V6_Val0_0_1_dr(j) * 180 / PI), New Drawing.Point(ch_Lock_Layer_Ob_V6_Val0_0_1_x(j) - 122 + 137, ch_Lock_Layer_Ob_V6_Val0_0_1_y(j) - 21 + 36))
                                Dim gr2 As Drawing.Graphics = Drawing.Graphics.FromImage(CanvasWork)
                                gr2.Transform = m2

                                ' Same sheet, but the cell starts at x = 276, two pixels past the
                                ' end of the first cell.
                                gr2.DrawImage(PicPanel0_0_0_FrObj0_0_1.Image, New Drawing.Rectangle(New Drawing.Point(ch_Lock_Layer_Ob_V6_Val0_0_1_x(j) - 122, ch_Lock_Layer_Ob_V6_Val0_0_1_y(j) - 21), New Drawing.Size(274, 72)), New Drawing.Rectangle(New Drawing.Point(276, 0), New Drawing.Size(274, 72)), Drawing.GraphicsUnit.Pixel)
                                gr2.Dispose()
                                m2.Dispose()
                            End If
                        End If
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scales PicLayerImage1_1 about the fixed centre (275, 489): it grows over 5001-5100, holds at
    ''' 360x800 over 5101-5500, then shrinks over 5501-5600. The windows are disjoint, so at most
    ''' one branch creates gr and the single Dispose at the end releases it.
    ''' </summary>
    Public Sub DisplayLayerImage1_1(ByVal CanvasWork As System.Drawing.Bitmap)
        Dim gr As Drawing.Graphics = Nothing

        If m_Back_No = 10 Then

            If m_GameTime >= 5001 And m_GameTime <= 5100 Then
                ' With t = m_GameTime - 5001 (0 to 99), the width grows by 3.6t and the height by
                ' 8t while the left edge moves 1.8t and the top 4t, keeping the centre fixed. At t
                ' = 99 this gives x = CInt(96.8) = 97, y = 93 and a size of 356x792, one step
                ' short of the hold at (95, 89).
                gr = Drawing.Graphics.FromImage(CanvasWork)
                gr.DrawImage(PicLayerImage1_1.Image, CInt(275 - 1.8 * (m_GameTime - 5001)), 409 - 4 * (m_GameTime - 5001) + 80, CInt(3.6 * (m_GameTime - 5001)), 8 * (m_GameTime - 5001))
            End If
            If m_GameTime >= 5101 And m_GameTime <= 5500 Then
                gr = Drawing.Graphics.FromImage(CanvasWork)
                gr.DrawImage(PicLayerImage1_1.Image, 275 - 180, 89, 360, 800)
            End If
            If m_GameTime >= 5501 And m_GameTime <= 5600 Then
                ' This mirrors the grow. At t = 99 it gives x = 95 + CInt(178.2) = 273, y = 485
                ' and a size of 4x8.
                gr = Drawing.Graphics.FromImage(CanvasWork)
                gr.DrawImage(PicLayerImage1_1.Image, 275 - 180 + CInt(1.8 * (m_GameTime - 5501)), 89 + (4 * (m_GameTime - 5501)), 360 - CInt(3.6 * (m_GameTime - 5501)), 800 - (8 * (m_GameTime - 5501)))
            End If
            If m_GameTime >= 5601 And m_GameTime <= 5900 Then
                ' Zero width and height, placed at the centre where the shrink ends.
                gr = Drawing.Graphics.FromImage(CanvasWork)
                gr.DrawImage(PicLayerImage1_1.Image, 275, 489, 0, 0)
            End If
            ' gr stays Nothing outside every window.
            If gr IsNot Nothing Then gr.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' The banner source is two 274x240 cells side by side, at x = 0 and x = 274, and the left
    ''' half is drawn before the right. With L = (Screen_Width-274)/2, the left half spans L-137 to
    ''' L+137 and the right half spans L+137 to L+411, so they meet edge to edge. The timeline
    ''' is: grow 5610-5629, hold 5630-5669, spin 5670-5770, hold 5771-5810, shrink 5811-5830.
    ''' </summary>
    Public Sub DisplayTheEnd1_1(ByVal CanvasWork As System.Drawing.Bitmap)
        ' The left half's Graphics is disposed before the right half creates its own. A rotation
        ' transform set on one half therefore never applies to the other, and the right half
        ' covers the left wherever they overlap during the spin.
        Dim gr As Drawing.Graphics = Nothing

        If m_Back_No = 10 Then

            If m_GameTime >= 5610 And m_GameTime <= 5629 Then
                gr = Drawing.Graphics.FromImage(CanvasWork)
                ' `/` gives a Double, and the implicit conversion to Integer for Point and
                ' Size rounds half to even. With t = GameTime - 5610 running 0 to 19, the
                ' centre stays at (L, M+120), where M = (Screen_Height-240)/2. At t = 19 the size is
                ' 260x228, from 13.7*19 = 260.3.
                gr.DrawImage(PicEnd1_1.Image, New Drawing.Rectangle(New Drawing.Point((Screen_Width - 274) / 2 - 137 + 137 - 6.85 * (m_GameTime - 5610), (Screen_Height - 240) / 2 + 120 - 6 * (m_GameTime - 5610)), New Drawing.Size(13.7 * (m_GameTime - 5610), 12 * (m_GameTime - 5610))), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(274, 240)), Drawing.GraphicsUnit.Pixel)
            End If
            ' The hold's centre (L, M+120) matches the grow's centre, so the step from 260x228 to
            ' 274x240 stays centred.
            If m_GameTime >= 5630 And m_GameTime <= 5669 Then
                gr = Drawing.Graphics.FromImage(CanvasWork)
                gr.DrawImage(PicEnd1_1.Image, New Drawing.Rectangle(New Drawing.Point((Screen_Width - 274) / 2 - 137, (Screen_Height - 240) / 2), New Drawing.Size(274, 240)), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(274, 240)), Drawing.GraphicsUnit.Pixel)
            End If
            If m_GameTime >= 5670 And m_GameTime <= 5770 Then
                ' t runs from 0 to 100, so the angle reaches -360 at 5770, a full turn, and the
                ' half is upright again when the hold begins. The pivot's y, Screen_Height/2,
                ' equals M+120. For a 550-pixel-wide screen, L = 138 and the pivot x of 137.5
                ' rounds half to even to 138, the half's own centre.
                Dim m1 As New Drawing2D.Matrix
                m1.RotateAt(-3.6 * (m_GameTime - 5670), New Drawing.Point(Screen_Width / 4, Screen_Height / 2))
                gr = Drawing.Graphics.FromImage(CanvasWork)
                gr.Transform = m1
                gr.DrawImage(PicEnd1_1.Image, New Drawing.Rectangle(New Drawing.Point((Screen_Width - 274) / 2 - 137, (Screen_Height - 240) / 2), New Drawing.Size(274, 240)), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(274, 240)), Drawing.GraphicsUnit.Pixel)
                ' m1 is released right after the draw that used it; gr is released once the left
                ' half is finished.
                m1.Dispose()
            End If

            If m_GameTime >= 5771 And m_GameTime <= 5810 Then
                gr = Drawing.Graphics.FromImage(CanvasWork)
                gr.DrawImage(PicEnd1_1.Image, New Drawing.Rectangle(New Drawing.Point((Screen_Width - 274) / 2 - 137, (Screen_Height - 240) / 2), New Drawing.Size(274, 240)), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(274, 240)), Drawing.GraphicsUnit.Pixel)
            End If
            If m_GameTime >= 5811 And m_GameTime <= 5830 Then
                gr = Drawing.Graphics.FromImage(CanvasWork)
                ' With t = m_GameTime - 5811 (0 to 19), this reverses the grow about the same
                ' centre. At t = 19 the width 274 - 260.3 = 13.7 rounds to 14 and the height is
                ' 12; from 5831 on, nothing is drawn.
                gr.DrawImage(PicEnd1_1.Image, New Drawing.Rectangle(New Drawing.Point((Screen_Width - 274) / 2 - 137 + 6.85 * (m_GameTime - 5811), (Screen_Height - 240) / 2 + 6 * (m_GameTime - 5811)), New Drawing.Size(274 - 13.7 * (m_GameTime - 5811), 240 - 12 * (m_GameTime - 5811))), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(274, 240)), Drawing.GraphicsUnit.Pixel)
            End If
            ' The left-half windows are disjoint, so at most one Graphics was created for this
            ' half.
            If gr IsNot Nothing Then gr.Dispose()

            If m_GameTime >= 5610 And m_GameTime <= 5629 Then
                gr = Drawing.Graphics.FromImage(CanvasWork)
                ' The centre x here is L+274, the middle of the right half's hold rectangle, and
                ' the source cell starts at x = 274.
                gr.DrawImage(PicEnd1_1.Image, New Drawing.Rectangle(New Drawing.Point((Screen_Width - 274) / 2 + 137 + 137 - 6.85 * (m_GameTime - 5610), (Screen_Height - 240) / 2 + 120 - 6 * (m_GameTime - 5610)), New Drawing.Size(13.7 * (m_GameTime - 5610), 12 * (m_GameTime - 5610))), New Drawing.Rectangle(New Drawing.Point(274, 0), New Drawing.Size(274, 240)), Drawing.GraphicsUnit.Pixel)
            End If
            If m_GameTime >= 5630 And m_GameTime <= 5669 Then
                gr = Drawing.Graphics.FromImage(CanvasWork)
                gr.DrawImage(PicEnd1_1.Image, New Drawing.Rectangle(New Drawing.Point((Screen_Width - 274) / 2 + 137, (Screen_Height - 240) / 2), New Drawing.Size(274, 240)), New Drawing.Rectangle(New Drawing.Point(274, 0), New Drawing.Size(274, 240)), Drawing.GraphicsUnit.Pixel)
            End If
            If m_GameTime >= 5670 And m_GameTime <= 5770 Then

                ' This also reaches a full turn (+360) at 5770. On a 550-pixel-wide screen the
                ' pivot 412.5 rounds half to even to 412, which is L+274, the right half's centre.
                Dim m1 As New Drawing2D.Matrix
                ' This turns at +3.6 degrees per tick, opposite to the left half, about a
                ' pivot at three quarters of Screen_Width.
                m1.RotateAt(3.6 * (m_GameTime - 5670), New Drawing.Point(Screen_Width * 3 / 4, Screen_Height / 2))
                gr = Drawing.Graphics.FromImage(CanvasWork)
                gr.Transform = m1
                gr.DrawImage(PicEnd1_1.Image, New Drawing.Rectangle(New Drawing.Point((Screen_Width - 274) / 2 + 137, (Screen_Height - 240) / 2), New Drawing.Size(274, 240)), New Drawing.Rectangle(New Drawing.Point(274, 0), New Drawing.Size(274, 240)), Drawing.GraphicsUnit.Pixel)
                m1.Dispose()
            End If
            If m_GameTime >= 5771 And m_GameTime <= 5810 Then
                gr = Drawing.Graphics.FromImage(CanvasWork)
                gr.DrawImage(PicEnd1_1.Image, New Drawing.Rectangle(New Drawing.Point((Screen_Width - 274) / 2 + 137, (Screen_Height - 240) / 2), New Drawing.Size(274, 240)), New Drawing.Rectangle(New Drawing.Point(274, 0), New Drawing.Size(274, 240)), Drawing.GraphicsUnit.Pixel)
            End If
            If m_GameTime >= 5811 And m_GameTime <= 5830 Then
                gr = Drawing.Graphics.FromImage(CanvasWork)
                gr.DrawImage(PicEnd1_1.Image, New Drawing.Rectangle(New Drawing.Point((Screen_Width - 274) / 2 + 137 + 6.85 * (m_GameTime - 5811), (Screen_Height - 240) / 2 + 6 * (m_GameTime - 5811)), New Drawing.Size(274 - 13.7 * (m_GameTime - 5811), 240 - 12 * (m_GameTime - 5811))), New Drawing.Rectangle(New Drawing.Point(274, 0), New Drawing.Size(274, 240)), Drawing.GraphicsUnit.Pixel)
            End If
            ' Releases the one right-half Graphics, if any window matched.
            If gr IsNot Nothing Then gr.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Shows a score title and ten ranking rows timed by CTime. Each row grows from its centre,
    ''' holds with its text, and then shrinks. Rows enter top to bottom and leave bottom to top, and
    ''' the title is the first to enter and the last to leave.
    ''' </summary>
    Public Sub DisplayScoreRanking1_1(ByVal CanvasWork As System.Drawing.Bitmap)
        Dim CanvasGr As Drawing.Graphics = Nothing
        If m_Back_No = 10 Then

            Dim FontandSize As Drawing.Font
            Dim ColorBrush As Drawing.SolidBrush
            Dim LocationPoint As Drawing.Point
            ' BaseGr draws the full-size holds and all text; grow and shrink frames use CanvasGr.
            ' The CanvasGr windows (211-220, then 231-240 through 411-420 in steps of 20, and
            ' 1021-1130 in ten-tick steps) never overlap. So at most one CanvasGr exists per call,
            ' and any new window must stay disjoint, since only the last one assigned is disposed.
            Dim BaseGr As Drawing.Graphics = Drawing.Graphics.FromImage(CanvasWork)

            ' CTime 211 corresponds to m_GameTime 5900, and CTime 1130 to 6819.
            Dim CTime As Integer
            '-------hight score all

            CTime = m_GameTime - 5689
            '---------score time score
            If CTime >= 211 And CTime <= 220 Then
                ' With t = CTime - 211 (0 to 9), the centre stays at (275, 100), which is the hold
                ' rectangle's centre. At t = 9 the frame is at (149, 82) with a size of 252x36.
                CanvasGr = Drawing.Graphics.FromImage(CanvasWork)
                CanvasGr.DrawImage(PicScore1_1.Image, 275 - 14 * (CTime - 211), 100 - 2 * (CTime - 211), 28 * (CTime - 211), 4 * (CTime - 211))
            End If

            If CTime >= 221 And CTime <= 1120 Then
                BaseGr.DrawImage(PicScore1_1.Image, 135, 80, 280, 40)

            End If
            If CTime >= 1121 And CTime <= 1130 Then
                ' At t = 9 this gives (261, 98) with a size of 28x4.
                CanvasGr = Drawing.Graphics.FromImage(CanvasWork)
                CanvasGr.DrawImage(PicScore1_1.Image, 135 + 14 * (CTime - 1121), 80 + 2 * (CTime - 1121), 280 - 28 * (CTime - 1121), 40 - 4 * (CTime - 1121))
            End If

            '---------ranking time ranking
            FontandSize = New Drawing.Font("Geneva", 8, Drawing.FontStyle.Bold)
            ColorBrush = New Drawing.SolidBrush(Drawing.Color.Cyan)
            ' The text origin sits 13 pixels below the first row's box top of 130, and each later
            ' row moves it down by 50, matching the box spacing.
            LocationPoint = New Drawing.Point(195, 80 + 63)
            '--------------------sc_no_01
            If CTime >= 231 And CTime <= 240 Then
                ' For row k (1 to 10), the box top is 130+50(k-1). It grows from CTime
                ' 231+20(k-1), holds from 241+20(k-1) through 1110-10(k-1), then shrinks over the
                ' next 10 ticks. Row 10 holds from 421 to 1020.
                CanvasGr = Drawing.Graphics.FromImage(CanvasWork)
                CanvasGr.DrawImage(PicRanking1_1.Image, 275 - 14 * (CTime - 231), 150 - 2 * (CTime - 231), 28 * (CTime - 231), 4 * (CTime - 231))
            End If
            If CTime >= 241 And CTime <= 1110 Then
                BaseGr.DrawImage(PicRanking1_1.Image, 135, 130, 280, 40)

            End If
            If CTime >= 1111 And CTime <= 1120 Then
                CanvasGr = Drawing.Graphics.FromImage(CanvasWork)
                CanvasGr.DrawImage(PicRanking1_1.Image, 135 + 14 * (CTime - 1111), 130 + 2 * (CTime - 1111), 280 - 28 * (CTime - 1111), 40 - 4 * (CTime - 1111))
            End If

            If CTime >= 241 And CTime <= 1110 Then
                ' Str puts a space before a non-negative number, so two spaces follow the colon; a
                ' negative value shows a minus sign there instead. The text is drawn after the
                ' box, so it sits on top of it.
                BaseGr.DrawString("SC_NO_01 : " & Str(m_Score), FontandSize, ColorBrush, LocationPoint)
            End If
            LocationPoint = New Drawing.Point(195, 80 + 63 + 50)
            '-----sc_no_02
            If CTime >= 251 And CTime <= 260 Then
                CanvasGr = Drawing.Graphics.FromImage(CanvasWork)
                CanvasGr.DrawImage(PicRanking1_1.Image, 275 - 14 * (CTime - 251), 200 - 2 * (CTime - 251), 28 * (CTime - 251), 4 * (CTime - 251))
            End If
            If CTime >= 261 And CTime <= 1100 Then
                BaseGr.DrawImage(PicRanking1_1.Image, 135, 180, 280, 40)

            End If
            If CTime >= 1101 And CTime <= 1110 Then
                CanvasGr = Drawing.Graphics.FromImage(CanvasWork)
                CanvasGr.DrawImage(PicRanking1_1.Image, 135 + 14 * (CTime - 1101), 180 + 2 * (CTime - 1101), 280 - 28 * (CTime - 1101), 40 - 4 * (CTime - 1101))
            End If
            If CTime >= 261 And CTime <= 1100 Then
                ' Each row shows 322 less than the row above: row 2 is m_Score-322, row 4 is
                ' m_Score-966 and row 10 is m_Score-2898. With m_Score = 1000, row 4 shows 34 and
                ' row 5 shows -288.
                BaseGr.DrawString("SC_NO_02 : " & Str(m_Score - 322), FontandSize, ColorBrush, LocationPoint)
            End If

            LocationPoint = New Drawing.Point(195, 80 + 63 + 100)
            '-----sc_no_03
            If CTime >= 271 And CTime <= 280 Then
                CanvasGr = Drawing.Graphics.FromImage(CanvasWork)
                CanvasGr.DrawImage(PicRanking1_1.Image, 275 - 14 * (CTime - 271), 250 - 2 * (CTime - 271), 28 * (CTime - 271), 4 * (CTime - 271))
            End If
            If CTime >= 281 And CTime <= 1090 Then
                BaseGr.DrawImage(PicRanking1_1.Image, 135, 230, 280, 40)

            End If
            If CTime >= 1091 And CTime <= 1100 Then
                CanvasGr = Drawing.Graphics.FromImage(CanvasWork)
                CanvasGr.DrawImage(PicRanking1_1.Image, 135 + 14 * (CTime - 1091), 230 + 2 * (CTime - 1091), 280 - 28 * (CTime - 1091), 40 - 4 * (CTime - 1091))
            End If
            If CTime >= 281 And CTime <= 1090 Then
                BaseGr.DrawString("SC_NO_03 : " & Str(m_Score - 322 - 322), FontandSize, ColorBrush, LocationPoint)
            End If

            LocationPoint = New Drawing.Point(195, 80 + 63 + 150)
            '-----sc_no_04
            If CTime >= 291 And CTime <= 300 Then
                CanvasGr = Drawing.Graphics.FromImage(CanvasWork)
                CanvasGr.DrawImage(PicRanking1_1.Image, 275 - 14 * (CTime - 291), 300 - 2 * (CTime - 291), 28 * (CTime - 291), 4 * (CTime - 291))
            End If
            If CTime >= 301 And CTime <= 1080 Then
                BaseGr.DrawImage(PicRanking1_1.Image, 135, 280, 280, 40)

            End If
            If CTime >= 1081 And CTime <= 1090 Then
                CanvasGr = Drawing.Graphics.FromImage(CanvasWork)
                CanvasGr.DrawImage(PicRanking1_1.Image, 135 + 14 * (CTime - 1081), 280 + 2 * (CTime - 1081), 280 - 28 * (CTime - 1081), 40 - 4 * (CTime - 1081))
            End If
            If CTime >= 301 And CTime <= 1080 Then
                BaseGr.DrawString("SC_NO_04 : " & Str(m_Score - 644 - 322), FontandSize, ColorBrush, LocationPoint)
            End If

            LocationPoint = New Drawing.Point(195, 80 + 63 + 200)
            '-----sc_no_05
            If CTime >= 311 And CTime <= 320 Then
                CanvasGr = Drawing.Graphics.FromImage(CanvasWork)
                CanvasGr.DrawImage(PicRanking1_1.Image, 275 - 14 * (CTime - 311), 350 - 2 * (CTime - 311), 28 * (CTime - 311), 4 * (CTime - 311))
            End If
            If CTime >= 321 And CTime <= 1070 Then
                BaseGr.DrawImage(PicRanking1_1.Image, 135, 330, 280, 40)

            End If
            If CTime >= 1071 And CTime <= 1080 Then
                CanvasGr = Drawing.Graphics.FromImage(CanvasWork)
                CanvasGr.DrawImage(PicRanking1_1.Image, 135 + 14 * (CTime - 1071), 330 + 2 * (CTime - 1071), 280 - 28 * (CTime - 1071), 40 - 4 * (CTime - 1071))
            End If
            If CTime >= 321 And CTime <= 1070 Then
                BaseGr.DrawString("SC_NO_05 : " & Str(m_Score - 644 - 322 - 322), FontandSize, ColorBrush, LocationPoint)
            End If

            LocationPoint = New Drawing.Point(195, 80 + 63 + 250)
            '-----sc_no_06
            If CTime >= 331 And CTime <= 340 Then
                CanvasGr = Drawing.Graphics.FromImage(CanvasWork)
                CanvasGr.DrawImage(PicRanking1_1.Image, 275 - 14 * (CTime - 331), 400 - 2 * (CTime - 331), 28 * (CTime - 331), 4 * (CTime - 331))
            End If
            If CTime >= 341 And CTime <= 1060 Then
                BaseGr.DrawImage(PicRanking1_1.Image, 135, 380, 280, 40)

            End If
            If CTime >= 1061 And CTime <= 1070 Then
                CanvasGr = Drawing.Graphics.FromImage(CanvasWork)
                CanvasGr.DrawImage(PicRanking1_1.Image, 135 + 14 * (CTime - 1061), 380 + 2 * (CTime - 1061), 280 - 28 * (CTime - 1061), 40 - 4 * (CTime - 1061))
            End If
            If CTime >= 341 And CTime <= 1060 Then
                BaseGr.DrawString("SC_NO_06 : " & Str(m_Score - 644 - 322 - 322 - 322), FontandSize, ColorBrush, LocationPoint)
            End If

            LocationPoint = New Drawing.Point(195, 80 + 63 + 300)
            '-----sc_no_07
            If CTime >= 351 And CTime <= 360 Then
                CanvasGr = Drawing.Graphics.FromImage(CanvasWork)
                CanvasGr.DrawImage(PicRanking1_1.Image, 275 - 14 * (CTime - 351), 450 - 2 * (CTime - 351), 28 * (CTime - 351), 4 * (CTime - 351))
            End If
            If CTime >= 361 And CTime <= 1050 Then
                BaseGr.DrawImage(PicRanking1_1.Image, 135, 430, 280, 40)

            End If
            If CTime >= 1051 And CTime <= 1060 Then
                CanvasGr = Drawing.Graphics.FromImage(CanvasWork)
                CanvasGr.DrawImage(PicRanking1_1.Image, 135 + 14 * (CTime - 1051), 430 + 2 * (CTime - 1051), 280 - 28 * (CTime - 1051), 40 - 4 * (CTime - 1051))
            End If
            If CTime >= 361 And CTime <= 1050 Then
                BaseGr.DrawString("SC_NO_07 : " & Str(m_Score - 644 - 322 - 322 - 322 - 322), FontandSize, ColorBrush, LocationPoint)
            End If

            LocationPoint = New Drawing.Point(195, 80 + 63 + 350)
            '-----sc_no_08
            If CTime >= 371 And CTime <= 380 Then
                CanvasGr = Drawing.Graphics.FromImage(CanvasWork)
                CanvasGr.DrawImage(PicRanking1_1.Image, 275 - 14 * (CTime - 371), 500 - 2 * (CTime - 371), 28 * (CTime - 371), 4 * (CTime - 371))
            End If
            If CTime >= 381 And CTime <= 1040 Then
                BaseGr.DrawImage(PicRanking1_1.Image, 135, 480, 280, 40)

            End If
            If CTime >= 1041 And CTime <= 1050 Then
                CanvasGr = Drawing.Graphics.FromImage(CanvasWork)
                CanvasGr.DrawImage(PicRanking1_1.Image, 135 + 14 * (CTime - 1041), 480 + 2 * (CTime - 1041), 280 - 28 * (CTime - 1041), 40 - 4 * (CTime - 1041))
            End If
            If CTime >= 381 And CTime <= 1040 Then
                BaseGr.DrawString("SC_NO_08 : " & Str(m_Score - 644 - 322 - 322 - 322 - 322 - 322), FontandSize, ColorBrush, LocationPoint)
            End If

            LocationPoint = New Drawing.Point(195, 80 + 63 + 400)
            '-----sc_no_09
            If CTime >= 391 And CTime <= 400 Then
                CanvasGr = Drawing.Graphics.FromImage(CanvasWork)
                CanvasGr.DrawImage(PicRanking1_1.Image, 275 - 14 * (CTime - 391), 550 - 2 * (CTime - 391), 28 * (CTime - 391), 4 * (CTime - 391))
            End If
            If CTime >= 401 And CTime <= 1030 Then
                BaseGr.DrawImage(PicRanking1_1.Image, 135, 530, 280, 40)

            End If
            If CTime >= 1031 And CTime <= 1040 Then
                CanvasGr = Drawing.Graphics.FromImage(CanvasWork)
                CanvasGr.DrawImage(PicRanking1_1.Image, 135 + 14 * (CTime - 1031), 530 + 2 * (CTime - 1031), 280 - 28 * (CTime - 1031), 40 - 4 * (CTime - 1031))
            End If
            If CTime >= 401 And CTime <= 1030 Then
                BaseGr.DrawString("SC_NO_09 : " & Str(m_Score - 644 - 322 - 322 - 322 - 322 - 322 - 322), FontandSize, ColorBrush, LocationPoint)
            End If

            LocationPoint = New Drawing.Point(195, 80 + 63 + 450)
            '-----sc_no_10
            If CTime >= 411 And CTime <= 420 Then
                CanvasGr = Drawing.Graphics.FromImage(CanvasWork)
                CanvasGr.DrawImage(PicRanking1_1.Image, 275 - 14 * (CTime - 411), 600 - 2 * (CTime - 411), 28 * (CTime - 411), 4 * (CTime - 411))
            End If
            If CTime >= 421 And CTime <= 1020 Then
                BaseGr.DrawImage(PicRanking1_1.Image, 135, 580, 280, 40)

            End If
            If CTime >= 1021 And CTime <= 1030 Then
                CanvasGr = Drawing.Graphics.FromImage(CanvasWork)
                CanvasGr.DrawImage(PicRanking1_1.Image, 135 + 14 * (CTime - 1021), 580 + 2 * (CTime - 1021), 280 - 28 * (CTime - 1021), 40 - 4 * (CTime - 1021))
            End If
            If CTime >= 421 And CTime <= 1020 Then
                BaseGr.DrawString("SC_NO_10 : " & Str(m_Score - 644 - 322 - 322 - 322 - 322 - 322 - 322 - 322), FontandSize, ColorBrush, LocationPoint)
            End If
            ' CanvasGr stays Nothing outside the grow and shrink windows.
            If CanvasGr IsNot Nothing Then CanvasGr.Dispose()
            BaseGr.Dispose()
            ' The font and brush are created on every call, so they are released on every call
            ' along with BaseGr.
            FontandSize.Dispose()
            ColorBrush.Dispose()
        End If

    End Sub

End Class
