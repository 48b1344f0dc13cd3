Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws one frame of the credit roll onto CanvasWork, then moves the roll up by 4 pixels.
    ''' There are thirteen credit lines, spaced 240 pixels apart below ch_StaffRoll1_1_Py, and each
    ''' has its own copy of the PicStaff1_1 banner. A line shakes only while its y position is
    ''' between 240 and 480.
    ''' </summary>
    Public Sub DisplayStaffRoll1_1(ByVal CanvasWork As Bitmap)
        ' Unless m_Back_No is 7, nothing is drawn and the roll neither resets nor moves.
        If m_Back_No = 7 Then

            '---------------------Set Stage Pos-----------------------
            If m_GameTime = 199 Then
                ' The start position is set only on the frame where m_GameTime exactly equals
                ' 199. If m_GameTime never takes that value, the roll keeps its old position.
                ch_StaffRoll1_1_Px = Screen_Width / 2 - 140
                ' Every credit line's y is this value plus a multiple of 240, so changing the
                ' start moves the whole roll.
                ch_StaffRoll1_1_Py = Screen_Height + 100
                ' Dx and Dy are zeroed together with the start position, but nothing in this
                ' method reads either of them. The roll's motion comes only from the fixed steps
                ' of 0 and -4 at the end, so changing these two values does not change how this
                ' roll moves.
                ch_StaffRoll1_1_Dx = 0
                ch_StaffRoll1_1_Dy = 0
            End If
            '--------------------Set Stage Pos------------------------

            If m_GameTime >= 600 And m_GameTime <= 2500 Then

                ' Only frames with m_GameTime from 600 to 2500 inclusive draw or move the roll.
                ' Each shake offset below is Next(10) - Next(10). Next(10) returns 0 to 9, so the
                ' offset runs from -9 to +9 and is most often near 0. For example, draws of 7 and
                ' 2 give +5, and 0 and 9 give -9.
                Dim gRand As New System.Random()

                ' Ship 1 draws in yellow. The three ship blocks differ only in brush colour. A
                ' change to a credit's text or spacing must be made in all three blocks, and in
                ' both branches of each pair inside them. If m_Jiki_No is not 1, 2 or 3, nothing
                ' is drawn, but the roll still moves.
                If m_Jiki_No = 1 Then
                    ' Every credit line uses this 14-point bold font. If Geneva is not installed,
                    ' GDI+ substitutes a default family, so text width can differ from machine to
                    ' machine.
                    Dim TitleFont1_1 As Font = New Font("Geneva", 14, FontStyle.Bold)
                    Dim TitleFont1_2 As Font = New Font("Geneva", 15, FontStyle.Bold)
                    ' DrawString with a Point places the top-left corner of the text's layout box
                    ' at that point. Each pt0 and pt2 below therefore marks where a line's text
                    ' begins, not its baseline.
                    Dim DrawBrush1_1 As New SolidBrush(Color.Yellow)
                    ' One Graphics on CanvasWork serves all thirteen credit lines of this block
                    ' and is released only after the last one. Every draw below lands on the same
                    ' bitmap in the order written, and a later draw covers an earlier one wherever
                    ' they overlap.
                    Dim StaffGr As Graphics = Graphics.FromImage(CanvasWork)
                    If (ch_StaffRoll1_1_Py >= 240 And ch_StaffRoll1_1_Py <= 480) Then
                        ' X and y each get their own pair of draws, so the text can move in any
                        ' direction, not just along one axis.
                        Dim pt0 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + gRand.Next(10) - gRand.Next(10))
                        ' With Px = 180, Py = 400 and draws 6, 2, 1, 8, the text lands at (184,
                        ' 393). The offsets are never added back into Px or Py, so the shake does
                        ' not build up from frame to frame, and each call jitters around the same
                        ' base point.
                        StaffGr.DrawString("STAFF ROLL", TitleFont1_1, DrawBrush1_1, pt0)
                        ' The banner is drawn after the string, so its opaque pixels cover the
                        ' text. Its top is 120 above the line's y and it is 240 tall. It is
                        ' therefore centred vertically on the text's top edge, and consecutive
                        ' banners touch without overlapping. Source and destination are both 550
                        ' by 240, so the image's top-left 550 by 240 is copied without scaling.
                        ' The banner's offsets use fresh draws, so the banner and its text shake
                        ' independently.
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        ' Outside the shake band, text and banner are drawn at exact positions.
                        ' The text sits at ch_StaffRoll1_1_Px, and the banner always starts at x
                        ' 0, not at Px.
                        Dim pt0 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py)
                        ' Outside the band, Px is used exactly. With Screen_Width = 640 the start
                        ' position gives Px = 180, so the title text begins 180 pixels from the
                        ' left while its banner begins at 0.
                        StaffGr.DrawString("STAFF ROLL", TitleFont1_1, DrawBrush1_1, pt0)
                        ' The unshaken banner spans Py - 120 to Py + 120. At the starting Py = 580
                        ' that is 460 to 700.
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' Credit line k is drawn at Py + 240k. It shakes while Py lies from 240 - 240k
                    ' to 480 - 240k, which is the same as its own y lying from 240 to 480. This
                    ' line is k = 1, which gives the Py range 0 to 240 tested here. Every later
                    ' test follows the same pattern with k up to 12.
                    If (ch_StaffRoll1_1_Py >= 0 And ch_StaffRoll1_1_Py <= 240) Then
                        ' With Py = 100 and draws 2, 5, 7, 3, this point is (Px - 3, 344). The 240
                        ' offset is applied before the jitter, so the jitter never moves a line
                        ' more than 9 pixels from its slot in either direction.
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 240 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Programing   J. Doe", TitleFont1_1, DrawBrush1_1, pt2)
                        ' The banner top is the line's y minus 120. With Py = 100 that is 100 +
                        ' 240 - 120 = 220, so the banner covers 220 to 460.
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 240 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        ' At the start Py = 580 this text sits at y 820, exactly one 240-pixel
                        ' step below the title at 580.
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 240)
                        StaffGr.DrawString("Programing   J. Doe", TitleFont1_1, DrawBrush1_1, pt2)
                        ' Unshaken, this banner spans 700 to 940 when Py = 580. It begins exactly
                        ' where the title's banner ends, at 700.
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 240 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' This line uses offset 480 (k = 2), so it shakes for Py from -240 to 0. At Py
                    ' = -100 its text is at y 380, inside the band, while the title at y -100 lies
                    ' above the bitmap and GDI+ clips it.
                    If (ch_StaffRoll1_1_Py >= -240 And ch_StaffRoll1_1_Py <= 0) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 480 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("CG   John Doe", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 480 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        ' At Py = 300 this line is outside its band, so it is drawn still at y
                        ' 780, with its banner spanning 660 to 900.
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 480)
                        StaffGr.DrawString("CG   John Doe", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 480 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' Offset 720 (k = 3) gives a band of Py -480 to -240. At Py = -240 both this
                    ' line and the one before it pass their tests, because -240 is this band's
                    ' upper limit and the previous band's lower limit.
                    If (ch_StaffRoll1_1_Py >= -480 And ch_StaffRoll1_1_Py <= -240) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 720 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("BGM  Pat Sample", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 720 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 720)
                        StaffGr.DrawString("BGM  Pat Sample", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 720 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' Offset 960 (k = 4) gives a band of Py -720 to -480. For example, Py = -600
                    ' puts this text at y 360 and its banner from 240 to 480, before jitter.
                    If (ch_StaffRoll1_1_Py >= -720 And ch_StaffRoll1_1_Py <= -480) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 960 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Produce  Chris Sample", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 960 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 960)
                        StaffGr.DrawString("Produce  Chris Sample", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 960 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' Offset 1200 (k = 5) gives a band of Py -960 to -720. Starting from Py = 580,
                    ' this line's y reaches 480 when Py = -720, which is after 325 moves of 4
                    ' pixels.
                    If (ch_StaffRoll1_1_Py >= -960 And ch_StaffRoll1_1_Py <= -720) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1200 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Text  Kim", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1200 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1200)
                        StaffGr.DrawString("Text  Kim", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 1200 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' Offset 1440 (k = 6) gives a band of Py -1200 to -960. Each step in k adds
                    ' 240 to the offset and subtracts 240 from both band limits. A new line needs
                    ' both changes, or its shake window will not line up with its position.
                    If (ch_StaffRoll1_1_Py >= -1200 And ch_StaffRoll1_1_Py <= -960) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1440 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Test Play   Max Sample", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1440 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1440)
                        StaffGr.DrawString("Test Play   Max Sample", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 1440 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' Offset 1680 (k = 7) gives a band of Py -1440 to -1200. At Py = -1300 the
                    ' text is at y 380 and the banner top at 260, before the -9 to +9 jitter.
                    If (ch_StaffRoll1_1_Py >= -1440 And ch_StaffRoll1_1_Py <= -1200) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1680 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Hp  NOVAWING GAME WORLD", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1680 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1680)
                        StaffGr.DrawString("Hp  NOVAWING GAME WORLD", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 1680 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    If (ch_StaffRoll1_1_Py >= -1680 And ch_StaffRoll1_1_Py <= -1440) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1920 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Hp  NOVAWING STG COM", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1920 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1920)
                        StaffGr.DrawString("Hp  NOVAWING STG COM", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 1920 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' Offset 2160 (k = 9) gives a band of Py -1920 to -1680. Consecutive bands
                    ' share their end points, so for any Py from -2640 to 480 at least one line
                    ' shakes. Exactly two shake when Py is a multiple of 240 strictly between
                    ' those limits, such as 0 or -1200.
                    If (ch_StaffRoll1_1_Py >= -1920 And ch_StaffRoll1_1_Py <= -1680) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2160 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Hp  ONLINE MAX SAMPLE RHYTHM", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2160 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 2160)
                        StaffGr.DrawString("Hp  ONLINE MAX SAMPLE RHYTHM", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 2160 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' Offset 2400 (k = 10) gives a band of Py -2160 to -1920, so this line's text
                    ' shakes while its y = Py + 2400 is from 240 to 480.
                    If (ch_StaffRoll1_1_Py >= -2160 And ch_StaffRoll1_1_Py <= -1920) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2400 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Blog  NOVAWING BLOG", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2400 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 2400)
                        StaffGr.DrawString("Blog  NOVAWING BLOG", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 2400 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' Offset 2640 (k = 11) gives a band of Py -2400 to -2160. At Py = -2300 the
                    ' text is at y 340 and the banner spans 220 to 460, before jitter.
                    If (ch_StaffRoll1_1_Py >= -2400 And ch_StaffRoll1_1_Py <= -2160) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2640 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Ci-en  NOVAWING", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2640 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 2640)
                        StaffGr.DrawString("Ci-en  NOVAWING", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 2640 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' This is the last line: offset 2880 (k = 12), band Py -2640 to -2400. From Py
                    ' = 580 it enters the band after 745 moves and stays in it through move 805,
                    ' when Py = -2640. Below that no line passes any test, and all thirteen are
                    ' drawn still at their fixed slots.
                    If (ch_StaffRoll1_1_Py >= -2640 And ch_StaffRoll1_1_Py <= -2400) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2880 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("(c)2022  NOVAWING", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2880 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 2880)
                        StaffGr.DrawString("(c)2022  NOVAWING", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 2880 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' Nothing is drawn after this point, so the Graphics is released before the
                    ' fonts and brush. There is no Try or Using. If any draw above throws, for
                    ' example because an Image is Nothing, none of these four Dispose calls runs.
                    StaffGr.Dispose()
                    TitleFont1_1.Dispose()
                    TitleFont1_2.Dispose()
                    DrawBrush1_1.Dispose()
                End If

                ' Ship 2 uses the same layout, offsets and shake bands as ship 1; only the text
                ' colour differs.
                If m_Jiki_No = 2 Then
                    ' A new font is built on each call and disposed at the end of the block, so no
                    ' font lives beyond one frame. Keep its size equal to the other blocks', or
                    ' the text layout will differ by ship.
                    Dim TitleFont1_1 As Font = New Font("Geneva", 14, FontStyle.Bold)
                    Dim TitleFont1_2 As Font = New Font("Geneva", 15, FontStyle.Bold)
                    ' OrangeRed is the only difference from the ship 1 block.
                    Dim DrawBrush1_1 As New SolidBrush(Color.OrangeRed)
                    ' The three ship tests are separate If statements rather than ElseIf. At most
                    ' one block still runs per call, because m_Jiki_No cannot equal two values at
                    ' once and nothing inside the blocks changes it.
                    Dim StaffGr As Graphics = Graphics.FromImage(CanvasWork)
                    ' Each shaking line calls Next(10) eight times: four for the text point and
                    ' four for the banner. Visual Basic evaluates arguments left to right, so the
                    ' text's x offset uses the first pair. A frame with two shaking lines makes
                    ' sixteen calls.
                    If (ch_StaffRoll1_1_Py >= 240 And ch_StaffRoll1_1_Py <= 480) Then
                        Dim pt0 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("STAFF ROLL", TitleFont1_1, DrawBrush1_1, pt0)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt0 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py)
                        StaffGr.DrawString("STAFF ROLL", TitleFont1_1, DrawBrush1_1, pt0)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' The unshaken branch below is taken for any Py outside 0 to 240, including
                    ' values that put the line far off the bitmap. The line is still drawn on
                    ' every call; no position is skipped because it cannot be seen.
                    If (ch_StaffRoll1_1_Py >= 0 And ch_StaffRoll1_1_Py <= 240) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 240 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Programing   J. Doe", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 240 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 240)
                        StaffGr.DrawString("Programing   J. Doe", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 240 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' At Py = -200 this line's text lies at y 280 and its banner spans 160 to 400,
                    ' before jitter.
                    If (ch_StaffRoll1_1_Py >= -240 And ch_StaffRoll1_1_Py <= 0) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 480 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("CG   John Doe", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 480 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 480)
                        StaffGr.DrawString("CG   John Doe", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 480 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    If (ch_StaffRoll1_1_Py >= -480 And ch_StaffRoll1_1_Py <= -240) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 720 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("BGM  Pat Sample", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 720 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 720)
                        StaffGr.DrawString("BGM  Pat Sample", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 720 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' In the unshaken branch this banner starts at Py + 840. At Py = -1000 that is
                    ' -160, so the banner's top 160 pixels fall above the bitmap and are clipped.
                    If (ch_StaffRoll1_1_Py >= -720 And ch_StaffRoll1_1_Py <= -480) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 960 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Produce  Chris Sample", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 960 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 960)
                        StaffGr.DrawString("Produce  Chris Sample", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 960 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    If (ch_StaffRoll1_1_Py >= -960 And ch_StaffRoll1_1_Py <= -720) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1200 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Text  Kim", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1200 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1200)
                        StaffGr.DrawString("Text  Kim", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 1200 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' At Py = -1100 this text is at y 340. Draws of 9, 0 for x and 0, 9 for y move
                    ' it to (Px + 9, 331).
                    If (ch_StaffRoll1_1_Py >= -1200 And ch_StaffRoll1_1_Py <= -960) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1440 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Test Play   Max Sample", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1440 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1440)
                        StaffGr.DrawString("Test Play   Max Sample", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 1440 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    If (ch_StaffRoll1_1_Py >= -1440 And ch_StaffRoll1_1_Py <= -1200) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1680 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Hp  NOVAWING GAME WORLD", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1680 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1680)
                        StaffGr.DrawString("Hp  NOVAWING GAME WORLD", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 1680 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' At Py = -1500 this line's y is 420, so it shakes. The line before it, at
                    ' offset 1680, sits at y 180 and is drawn still.
                    If (ch_StaffRoll1_1_Py >= -1680 And ch_StaffRoll1_1_Py <= -1440) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1920 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Hp  NOVAWING STG COM", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1920 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1920)
                        StaffGr.DrawString("Hp  NOVAWING STG COM", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 1920 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    If (ch_StaffRoll1_1_Py >= -1920 And ch_StaffRoll1_1_Py <= -1680) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2160 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Hp  ONLINE MAX SAMPLE RHYTHM", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2160 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 2160)
                        StaffGr.DrawString("Hp  ONLINE MAX SAMPLE RHYTHM", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 2160 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' DrawString with a point does not wrap or measure the text, so a longer
                    ' credit string simply extends further to the right from Px.
                    If (ch_StaffRoll1_1_Py >= -2160 And ch_StaffRoll1_1_Py <= -1920) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2400 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Blog  NOVAWING BLOG", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2400 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 2400)
                        StaffGr.DrawString("Blog  NOVAWING BLOG", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 2400 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    If (ch_StaffRoll1_1_Py >= -2400 And ch_StaffRoll1_1_Py <= -2160) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2640 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Ci-en  NOVAWING", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2640 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 2640)
                        StaffGr.DrawString("Ci-en  NOVAWING", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 2640 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' The last line is drawn even before the roll reaches it. At the start Py =
                    ' 580 its text is at y 3460, far below a 480-pixel-high canvas, and GDI+ clips
                    ' it.
                    If (ch_StaffRoll1_1_Py >= -2640 And ch_StaffRoll1_1_Py <= -2400) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2880 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("(c)2022  NOVAWING", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2880 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 2880)
                        StaffGr.DrawString("(c)2022  NOVAWING", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 2880 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' These are released in the same order as in the ship 1 block. None of the
                    ' objects is kept in a field, so each call starts with new ones.
                    StaffGr.Dispose()
                    TitleFont1_1.Dispose()
                    TitleFont1_2.Dispose()
                    DrawBrush1_1.Dispose()
                End If

                ' Ship 3 uses the same layout, offsets and shake bands as ship 1; only the text
                ' colour differs.
                If m_Jiki_No = 3 Then
                    Dim TitleFont1_1 As Font = New Font("Geneva", 14, FontStyle.Bold)
                    Dim TitleFont1_2 As Font = New Font("Geneva", 15, FontStyle.Bold)
                    ' Cyan is the only difference from the ship 1 block.
                    Dim DrawBrush1_1 As New SolidBrush(Color.Cyan)
                    Dim StaffGr As Graphics = Graphics.FromImage(CanvasWork)
                    ' The band tests use only Py, never the ship number or m_GameTime. If
                    ' m_Jiki_No changes partway through the roll, every line keeps its place and
                    ' only the colour changes, starting with the next call.
                    If (ch_StaffRoll1_1_Py >= 240 And ch_StaffRoll1_1_Py <= 480) Then
                        Dim pt0 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("STAFF ROLL", TitleFont1_1, DrawBrush1_1, pt0)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt0 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py)
                        StaffGr.DrawString("STAFF ROLL", TitleFont1_1, DrawBrush1_1, pt0)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' At Py = 120, the middle of this band, the base text y is 360. Its banner
                    ' spans 240 to 480, the same span the title's banner covered when Py was 360.
                    If (ch_StaffRoll1_1_Py >= 0 And ch_StaffRoll1_1_Py <= 240) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 240 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Programing   J. Doe", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 240 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 240)
                        StaffGr.DrawString("Programing   J. Doe", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 240 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    If (ch_StaffRoll1_1_Py >= -240 And ch_StaffRoll1_1_Py <= 0) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 480 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("CG   John Doe", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 480 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 480)
                        StaffGr.DrawString("CG   John Doe", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 480 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    If (ch_StaffRoll1_1_Py >= -480 And ch_StaffRoll1_1_Py <= -240) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 720 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("BGM  Pat Sample", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 720 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 720)
                        StaffGr.DrawString("BGM  Pat Sample", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 720 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' This line's y is Py + 960, so the roll must travel 960 pixels farther than
                    ' it did for the title before this line reaches the same spot. That takes 240
                    ' calls at 4 pixels each.
                    If (ch_StaffRoll1_1_Py >= -720 And ch_StaffRoll1_1_Py <= -480) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 960 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Produce  Chris Sample", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 960 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 960)
                        StaffGr.DrawString("Produce  Chris Sample", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 960 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    If (ch_StaffRoll1_1_Py >= -960 And ch_StaffRoll1_1_Py <= -720) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1200 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Text  Kim", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1200 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1200)
                        StaffGr.DrawString("Text  Kim", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 1200 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    If (ch_StaffRoll1_1_Py >= -1200 And ch_StaffRoll1_1_Py <= -960) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1440 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Test Play   Max Sample", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1440 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1440)
                        StaffGr.DrawString("Test Play   Max Sample", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 1440 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    If (ch_StaffRoll1_1_Py >= -1440 And ch_StaffRoll1_1_Py <= -1200) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1680 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Hp  NOVAWING GAME WORLD", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1680 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1680)
                        StaffGr.DrawString("Hp  NOVAWING GAME WORLD", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 1680 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' Px affects only the text x. Every banner uses 0 plus jitter, so changing
                    ' Screen_Width moves each line's text but none of the banners.
                    If (ch_StaffRoll1_1_Py >= -1680 And ch_StaffRoll1_1_Py <= -1440) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1920 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Hp  NOVAWING STG COM", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 1920 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1920)
                        StaffGr.DrawString("Hp  NOVAWING STG COM", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 1920 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    If (ch_StaffRoll1_1_Py >= -1920 And ch_StaffRoll1_1_Py <= -1680) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2160 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Hp  ONLINE MAX SAMPLE RHYTHM", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2160 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 2160)
                        StaffGr.DrawString("Hp  ONLINE MAX SAMPLE RHYTHM", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 2160 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    If (ch_StaffRoll1_1_Py >= -2160 And ch_StaffRoll1_1_Py <= -1920) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2400 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Blog  NOVAWING BLOG", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2400 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 2400)
                        StaffGr.DrawString("Blog  NOVAWING BLOG", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 2400 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    If (ch_StaffRoll1_1_Py >= -2400 And ch_StaffRoll1_1_Py <= -2160) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2640 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("Ci-en  NOVAWING", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2640 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 2640)
                        StaffGr.DrawString("Ci-en  NOVAWING", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 2640 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' Once Py drops below -2640, this last line leaves its band. From the start Py
                    ' = 580 that happens at move 806. If the method runs once per m_GameTime
                    ' value, 1901 moves occur in the window, so the roll keeps scrolling unshaken
                    ' for the rest of it.
                    If (ch_StaffRoll1_1_Py >= -2640 And ch_StaffRoll1_1_Py <= -2400) Then
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px + gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2880 + gRand.Next(10) - gRand.Next(10))
                        StaffGr.DrawString("(c)2022  NOVAWING", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(gRand.Next(10) - gRand.Next(10), ch_StaffRoll1_1_Py + 2880 - 120 + gRand.Next(10) - gRand.Next(10)), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    Else
                        Dim pt2 As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 2880)
                        StaffGr.DrawString("(c)2022  NOVAWING", TitleFont1_1, DrawBrush1_1, pt2)
                        StaffGr.DrawImage(PicStaff1_1.Image, New Rectangle(New Point(0, ch_StaffRoll1_1_Py + 2880 - 120), New Size(550, 240)), New Rectangle(New Point(0, 0), New Size(550, 240)), GraphicsUnit.Pixel)
                    End If
                    ' Drawing for the frame ends here, and the move below runs afterwards. This
                    ' frame therefore shows the positions from before this call's move, and the
                    ' next call sees Py 4 pixels smaller.
                    StaffGr.Dispose()
                    TitleFont1_1.Dispose()
                    TitleFont1_2.Dispose()
                    DrawBrush1_1.Dispose()
                End If

                ' The horizontal step is zero, so the roll scrolls only vertically.
                ch_StaffRoll1_1_Px += 0
                ' This runs on every call inside the time window, whatever the ship number. At 4
                ' pixels per call, the roll moves one line spacing (240 pixels) in 60 calls. In
                ' those same 60 calls, each line crosses the whole 240 to 480 shake band. From
                ' m_GameTime 600 to 2500 there are 1901 values. If the method runs once per value,
                ' the roll moves 7604 pixels in total.
                ch_StaffRoll1_1_Py += -4
            End If

        End If
    End Sub

End Class
