Partial Public Class Form1
    Inherits Form

    '----------------------------------
    Public Sub DisplayJiki1_1LockPanel1_1(ByVal CanvasWork As Bitmap)

        ' Draws the lock-on brackets for the chosen ship onto CanvasWork in three phases keyed on
        ' m_GameTime: grow from 321 to 400, open and close from 401 to 3900, shrink from 3901 to
        ' 3980. Outside 321 to 3980 nothing is drawn. The ranges touch without overlapping, so at
        ' most one phase draws per call. Nothing is drawn unless m_Lock_On is exactly 1 and
        ' m_Jiki_No is 1, 2 or 3. All positions are relative to ch_Jiki1_1_Px and ch_Jiki1_1_Py.
        ' The closed 160 by 160 square has its top-left corner at (Px - 55, Py - 280) and its
        ' centre at (Px + 25, Py - 200).
        If m_Lock_On = 1 Then
            'ロックオン付き３Way弾１
            If m_Jiki_No = 1 Then
                ' Grow-in phase, with k = m_GameTime - 321. The image is drawn as a 2k square
                ' whose top-left corner is k pixels left of and above the centre (Px + 25, Py -
                ' 200), so it grows evenly about that point. Example: at 321 the size is 0; at 360
                ' it is 78 by 78 at (Px - 14, Py - 239); at 400 it is 158 by 158, two pixels short
                ' of the 160 square drawn from 401 on.
                If (m_GameTime >= 321) And (m_GameTime <= 400) Then 'ゲーム開始時
                    ' PointWork only carries the corner coordinates, and DrawGageImage below
                    ' receives its X and Y as separate integers. The "- 55 + 80" and "- 280 + 80"
                    ' pairs resolve to the closed square's centre, (Px + 25, Py - 200), before k
                    ' is subtracted.
                    Dim PointWork As New Point(ch_Jiki1_1_Px - 55 + 80 - (m_GameTime - 321), ch_Jiki1_1_Py - 280 + 80 - (m_GameTime - 321))
                    ' Width and height are always equal, so the image keeps a square shape. At k =
                    ' 1 it is 2 by 2 at (Px + 24, Py - 201). Each later frame adds 2 to each side
                    ' and moves the corner 1 pixel up and 1 pixel left.
                    Dim SizeWork As New Size(2 * (m_GameTime - 321), 2 * (m_GameTime - 321))
                    ' This overload scales the whole image into the square, while every later
                    ' phase cuts the image into four 80 by 80 quadrants. The grow-in and the
                    ' quadrants only line up when the image is 160 by 160 pixels.
                    DrawGageImage(CanvasWork, PicLockPn1_1.Image, PointWork.X, PointWork.Y, SizeWork.Width, SizeWork.Height)
                End If
                ' Normal play: the square is split into four corner pieces that move apart and
                ' back together, driven by s = ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St. Only values from 0
                ' to 32 draw; any other value leaves the brackets off for that call.
                If (m_GameTime >= 401) And (m_GameTime <= 3900) Then '通常時
                    ' Opening half, s from 0 to 16. At s = 0 the four pieces tile the 160 square
                    ' exactly. Each step moves the left pieces 5 pixels left and the right pieces
                    ' 5 pixels right. The top pair moves 4 pixels up, but the bottom pair moves
                    ' only 1 pixel down. Example at s = 16: top-left at (Px - 135, Py - 344),
                    ' bottom-right at (Px + 105, Py - 184).
                    If (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 0) And (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 16) Then
                        ' The "- 0" terms change nothing. They keep the same form as the "- 17"
                        ' terms of the closing half.
                        Dim PointWork As New Point(ch_Jiki1_1_Px - 55 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0), ch_Jiki1_1_Py - 280 - 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0))
                        ' Every normal-play piece is 80 by 80, the same size as the source
                        ' quadrant chosen below. The destination and source rectangles passed to
                        ' DrawCanvasImage therefore differ only in position.
                        Dim SizeWork As New Size(80, 80)
                        ' Rectangle(Point, Size) takes the top-left corner and the extent, so this
                        ' piece covers 80 pixels to the right of and below PointWork for any s.
                        Dim RectangleWork As New Rectangle(PointWork, SizeWork)
                        ' The source rectangles select the quadrants of the image: (0,0) is
                        ' top-left, (80,0) top-right, (0,80) bottom-left and (80,80) bottom-right.
                        ' They need the image to be at least 160 by 160 pixels.
                        Dim SrcRectangleWork As New Rectangle(New Point(0, 0), New Size(80, 80))
                        ' Worked for s = 8: the top-left piece is drawn at (Px - 95, Py - 312).
                        ' That is 40 pixels left of and 32 pixels above its closed spot.
                        DrawCanvasImage(CanvasWork, PicLockPn1_1.Image, RectangleWork, SrcRectangleWork)

                        ' The right pieces start one quadrant, 80 pixels, to the right of the left
                        ' pieces and move the opposite way.
                        PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0), ch_Jiki1_1_Py - 280 - 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0))
                        ' The locals are reassigned for each piece instead of being declared
                        ' again. PointWork and SrcRectangleWork must be set again before every
                        ' DrawCanvasImage call, or that call reuses the previous piece's values.
                        SizeWork = New Size(80, 80)
                        ' Rectangle is a structure that stores the coordinates it was given, so it
                        ' has to be rebuilt after PointWork changes. Assigning PointWork alone
                        ' would leave RectangleWork at the previous piece's position.
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(80, 0), New Size(80, 80))
                        ' Worked for s = 8: the top-right piece is at (Px + 65, Py - 312). This
                        ' mirrors the top-left piece, which spans Px - 95 to Px - 15, about the
                        ' vertical line X = Px + 25.
                        DrawCanvasImage(CanvasWork, PicLockPn1_1.Image, RectangleWork, SrcRectangleWork)

                        ' The bottom pieces start 80 pixels below the top pieces and move down
                        ' only 1 pixel per step.
                        PointWork = New Point(ch_Jiki1_1_Px - 55 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0), ch_Jiki1_1_Py - 280 + 80 + (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0))
                        ' Worked for s = 8: the bottom-left piece is at (Px - 95, Py - 192). The
                        ' top pair's lower edge is then at Py - 232, so the vertical gap is 40
                        ' pixels: 5 per step, 4 from the top pair rising and 1 from the bottom
                        ' pair sinking.
                        SizeWork = New Size(80, 80)
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(0, 80), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn1_1.Image, RectangleWork, SrcRectangleWork)

                        ' Worked for s = 8: the bottom-right piece is at (Px + 65, Py - 192). The
                        ' horizontal gap between the left and right pieces grows 10 pixels per
                        ' step, 80 at this s, so the pieces spread twice as fast sideways as up
                        ' and down.
                        PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0), ch_Jiki1_1_Py - 280 + 80 + (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0))
                        SizeWork = New Size(80, 80)
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(80, 80), New Size(80, 80))
                        ' Once this call is made, the bounding box of all four pieces at s = 16
                        ' runs from (Px - 135, Py - 344) to (Px + 185, Py - 104). Its centre, (Px
                        ' + 25, Py - 224), is 24 pixels above the closed centre, because the open
                        ' shape rises 1.5 pixels per step.
                        DrawCanvasImage(CanvasWork, PicLockPn1_1.Image, RectangleWork, SrcRectangleWork)
                    End If
                    ' Closing half, s from 17 to 32. This runs the opening in reverse, starting
                    ' one step inward of where s = 16 left the pieces: 75 and 60 pixels out
                    ' instead of 80 and 64. Example: the top-left piece is at (Px - 135, Py - 344)
                    ' at s = 16 and at (Px - 130, Py - 340) at s = 17, so the rate of movement
                    ' carries on unchanged. At s = 32 every piece is back on its closed position,
                    ' so s = 32 and s = 0 both show the closed square.
                    If (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 17) And (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 32) Then
                        ' With t = s - 17, this is (Px - 130 + 5t, Py - 340 + 4t). Working the
                        ' algebra shows that each closing position equals the opening position for
                        ' 32 - s. Example: at s = 24 the top-left piece is at (Px - 95, Py - 312),
                        ' exactly where it was at s = 8.
                        Dim PointWork As New Point(ch_Jiki1_1_Px - 55 - 75 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17), ch_Jiki1_1_Py - 280 - 60 + 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17))
                        Dim SizeWork As New Size(80, 80)
                        Dim RectangleWork As New Rectangle(PointWork, SizeWork)
                        Dim SrcRectangleWork As New Rectangle(New Point(0, 0), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn1_1.Image, RectangleWork, SrcRectangleWork)

                        ' Right X is Px + 100 - 5t, the mirror of the left piece about X = Px +
                        ' 25. At s = 32, t = 15 gives Px + 25, the closed top-right column.
                        PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 75 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17), ch_Jiki1_1_Py - 280 - 60 + 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17))
                        SizeWork = New Size(80, 80)
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(80, 0), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn1_1.Image, RectangleWork, SrcRectangleWork)

                        ' The bottom pair starts 15 pixels below closed and rises 1 pixel per
                        ' step. This reverses the 1-pixel-per-step descent of the opening half and
                        ' reaches Py - 200 at s = 32.
                        PointWork = New Point(ch_Jiki1_1_Px - 55 - 75 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17), ch_Jiki1_1_Py - 280 + 80 + 15 - (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17))
                        ' With t = s - 17, Y is Py - 185 - t. At s = 17 that is Py - 185, one
                        ' pixel above the Py - 184 the bottom pair reached at s = 16, which
                        ' matches the 1-pixel step of the opening.
                        SizeWork = New Size(80, 80)
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(0, 80), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn1_1.Image, RectangleWork, SrcRectangleWork)

                        ' Worked for s = 24 (t = 7): the bottom-right piece is at (Px + 65, Py -
                        ' 192), the same spot as at s = 8, as the mirror rule predicts.
                        PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 75 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17), ch_Jiki1_1_Py - 280 + 80 + 15 - (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17))
                        SizeWork = New Size(80, 80)
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(80, 80), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn1_1.Image, RectangleWork, SrcRectangleWork)
                    End If
                End If
                ' Shrink-away phase, with k = m_GameTime - 3901 running from 0 to 79. Each piece
                ' keeps its normal-play position for the current s. It is drawn (80 - k) pixels
                ' square and shifted k/2 right and down, so it shrinks about its own centre.
                ' Example: at k = 40 a piece is 40 by 40 and offset by 20; at k = 79 it is 1 by 1.
                ' The range ends at 3980 so the size never reaches 0. Extending the range would
                ' first give zero sizes and then negative ones.
                If (m_GameTime >= 3901) And (m_GameTime <= 3980) Then '拡散時
                    ' The shrink phase reuses the same two s ranges and position formulas. The
                    ' pieces therefore shrink from wherever normal play left them for the current
                    ' s, not from the closed square.
                    If (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 0) And (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 16) Then
                        ' Adding 0.5 * k makes this coordinate a Double, and it is narrowed to an
                        ' Integer for Point. For odd k the half pixel is rounded, so each piece
                        ' moves in whole-pixel steps that are not all the same size, while the
                        ' shrinking size changes by exactly 1 each step.
                        Dim PointWork As New Point(ch_Jiki1_1_Px - 55 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 - 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901))
                        ' At k = 0 (m_GameTime 3901) the size is 80 and the offset is 0. The first
                        ' shrink frame therefore matches the normal-play drawing for the same s,
                        ' and nothing jumps between 3900 and 3901.
                        Dim SizeWork As New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                        Dim RectangleWork As New Rectangle(PointWork, SizeWork)
                        ' The source stays the full 80 by 80 quadrant, so the piece is scaled down
                        ' rather than cropped.
                        Dim SrcRectangleWork As New Rectangle(New Point(0, 0), New Size(80, 80))
                        ' Worked for s = 0, k = 40: the top-left piece is 40 by 40 at (Px - 35, Py
                        ' - 260). It is centred on (Px - 15, Py - 240), the same centre as the
                        ' full 80 by 80 piece at (Px - 55, Py - 280).
                        DrawCanvasImage(CanvasWork, PicLockPn1_1.Image, RectangleWork, SrcRectangleWork)

                        ' The conversion to Integer rounds a half to the even integer. Whether the
                        ' half pixel goes up or down therefore depends on the whole coordinate,
                        ' not only on k. Example with k = 1: a base X of 45 gives 45.5, stored as
                        ' 46, while a base of 44 gives 44.5, stored as 44.
                        PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 - 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901))
                        SizeWork = New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(80, 0), New Size(80, 80))
                        ' Because each piece shrinks about its own centre, gaps open even at s =
                        ' 0. With k = 40 this piece is at (Px + 45, Py - 260), while the top-left
                        ' piece ends at Px + 5, so there is 40 pixels of space between them.
                        DrawCanvasImage(CanvasWork, PicLockPn1_1.Image, RectangleWork, SrcRectangleWork)

                        ' Worked for s = 0, k = 40: the bottom-left piece is at (Px - 35, Py -
                        ' 180), 40 by 40, again centred where its full-size piece was centred.
                        PointWork = New Point(ch_Jiki1_1_Px - 55 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 + 80 + (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901))
                        SizeWork = New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(0, 80), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn1_1.Image, RectangleWork, SrcRectangleWork)

                        ' At the last shrink frame, k = 79 with s = 0, this piece is 1 by 1 within
                        ' half a pixel of (Px + 64.5, Py - 160.5). That point is the centre of its
                        ' full-size position.
                        PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 + 80 + (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901))
                        SizeWork = New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(80, 80), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn1_1.Image, RectangleWork, SrcRectangleWork)
                    End If
                    ' This test repeats the enclosing range and always holds here, so only the s
                    ' test below decides whether the closing-half pieces are drawn.
                    If (m_GameTime >= 3901) And (m_GameTime <= 3980) Then '拡散時
                        ' Uses the same closing-half positions as normal play, shifted and shrunk
                        ' in the same way as the opening-half pieces above.
                        If (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 17) And (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 32) Then
                            ' At k = 0 this equals the normal-play closing position. At s = 32 and
                            ' k = 0 the top-left piece is the full 80 by 80 square at (Px - 55, Py
                            ' - 280).
                            Dim PointWork As New Point(ch_Jiki1_1_Px - 55 - 75 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 - 60 + 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901))
                            Dim SizeWork As New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                            Dim RectangleWork As New Rectangle(PointWork, SizeWork)
                            Dim SrcRectangleWork As New Rectangle(New Point(0, 0), New Size(80, 80))
                            DrawCanvasImage(CanvasWork, PicLockPn1_1.Image, RectangleWork, SrcRectangleWork)

                            ' Worked for s = 17, k = 20: the top-right piece is 60 by 60 at (Px +
                            ' 110, Py - 330).
                            PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 75 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 - 60 + 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901))
                            SizeWork = New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                            RectangleWork = New Rectangle(PointWork, SizeWork)
                            SrcRectangleWork = New Rectangle(New Point(80, 0), New Size(80, 80))
                            DrawCanvasImage(CanvasWork, PicLockPn1_1.Image, RectangleWork, SrcRectangleWork)

                            ' Worked for s = 20 (t = 3), k = 10: the bottom-left piece is 70 by 70
                            ' at (Px - 110, Py - 183). The -t term and the +k/2 term are combined
                            ' in one expression before the conversion.
                            PointWork = New Point(ch_Jiki1_1_Px - 55 - 75 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 + 80 + 15 - (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901))
                            SizeWork = New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                            RectangleWork = New Rectangle(PointWork, SizeWork)
                            SrcRectangleWork = New Rectangle(New Point(0, 80), New Size(80, 80))
                            DrawCanvasImage(CanvasWork, PicLockPn1_1.Image, RectangleWork, SrcRectangleWork)

                            ' Worked for s = 20, k = 10: the bottom-right piece is 70 by 70 at (Px
                            ' + 120, Py - 183).
                            PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 75 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 + 80 + 15 - (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901))
                            SizeWork = New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                            RectangleWork = New Rectangle(PointWork, SizeWork)
                            SrcRectangleWork = New Rectangle(New Point(80, 80), New Size(80, 80))
                            DrawCanvasImage(CanvasWork, PicLockPn1_1.Image, RectangleWork, SrcRectangleWork)
                        End If
                    End If
                End If
            End If
            'ロックオン付き３Way弾2
            If m_Jiki_No = 2 Then
                ' Same grow-in as ship 1, drawn from PicLockPn2_1.
                If (m_GameTime >= 321) And (m_GameTime <= 400) Then 'ゲーム開始時
                    ' Ship 2 also anchors on ch_Jiki1_1_Px and ch_Jiki1_1_Py. All three ship
                    ' numbers share one anchor point and one geometry, and only the image differs.
                    Dim PointWork As New Point(ch_Jiki1_1_Px - 55 + 80 - (m_GameTime - 321), ch_Jiki1_1_Py - 280 + 80 - (m_GameTime - 321))
                    Dim SizeWork As New Size(2 * (m_GameTime - 321), 2 * (m_GameTime - 321))
                    ' At m_GameTime 400 this draws 158 by 158 at (Px - 54, Py - 279), the same
                    ' last grow frame as ship 1.
                    DrawGageImage(CanvasWork, PicLockPn2_1.Image, PointWork.X, PointWork.Y, SizeWork.Width, SizeWork.Height)
                End If
                ' Same open and close cycle as ship 1, drawn from PicLockPn2_1.
                If (m_GameTime >= 401) And (m_GameTime <= 3900) Then '通常時
                    ' Each piece formula in this block matches the ship 1 formula exactly. A
                    ' geometry change made in one ship's block must be repeated in the other two
                    ' for the ships to keep drawing alike.
                    If (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 0) And (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 16) Then
                        ' Worked for s = 12: the top-left piece is at (Px - 115, Py - 328).
                        Dim PointWork As New Point(ch_Jiki1_1_Px - 55 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0), ch_Jiki1_1_Py - 280 - 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0))
                        Dim SizeWork As New Size(80, 80)
                        Dim RectangleWork As New Rectangle(PointWork, SizeWork)
                        Dim SrcRectangleWork As New Rectangle(New Point(0, 0), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn2_1.Image, RectangleWork, SrcRectangleWork)

                        ' Worked for s = 12: the top-right piece is at (Px + 85, Py - 328).
                        PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0), ch_Jiki1_1_Py - 280 - 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0))
                        SizeWork = New Size(80, 80)
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(80, 0), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn2_1.Image, RectangleWork, SrcRectangleWork)

                        ' Worked for s = 12: the bottom-left piece is at (Px - 115, Py - 188).
                        PointWork = New Point(ch_Jiki1_1_Px - 55 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0), ch_Jiki1_1_Py - 280 + 80 + (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0))
                        SizeWork = New Size(80, 80)
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(0, 80), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn2_1.Image, RectangleWork, SrcRectangleWork)

                        ' Worked for s = 12: the bottom-right piece is at (Px + 85, Py - 188).
                        PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0), ch_Jiki1_1_Py - 280 + 80 + (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0))
                        SizeWork = New Size(80, 80)
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(80, 80), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn2_1.Image, RectangleWork, SrcRectangleWork)
                    End If
                    ' The closing half for ship 2 uses the same t = s - 17 formulas as ship 1.
                    If (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 17) And (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 32) Then
                        ' Worked for s = 28 (t = 11): the top-left piece is at (Px - 75, Py -
                        ' 296). This equals its opening position at s = 4.
                        Dim PointWork As New Point(ch_Jiki1_1_Px - 55 - 75 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17), ch_Jiki1_1_Py - 280 - 60 + 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17))
                        Dim SizeWork As New Size(80, 80)
                        Dim RectangleWork As New Rectangle(PointWork, SizeWork)
                        Dim SrcRectangleWork As New Rectangle(New Point(0, 0), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn2_1.Image, RectangleWork, SrcRectangleWork)

                        ' Worked for s = 28: the top-right piece is at (Px + 45, Py - 296),
                        ' matching s = 4.
                        PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 75 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17), ch_Jiki1_1_Py - 280 - 60 + 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17))
                        SizeWork = New Size(80, 80)
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(80, 0), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn2_1.Image, RectangleWork, SrcRectangleWork)

                        ' Worked for s = 28: Y is Py - 185 - 11 = Py - 196, the same as Py - 200 +
                        ' 4 at s = 4.
                        PointWork = New Point(ch_Jiki1_1_Px - 55 - 75 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17), ch_Jiki1_1_Py - 280 + 80 + 15 - (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17))
                        SizeWork = New Size(80, 80)
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(0, 80), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn2_1.Image, RectangleWork, SrcRectangleWork)

                        ' Worked for s = 28: the bottom-right piece is at (Px + 45, Py - 196).
                        PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 75 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17), ch_Jiki1_1_Py - 280 + 80 + 15 - (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17))
                        SizeWork = New Size(80, 80)
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(80, 80), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn2_1.Image, RectangleWork, SrcRectangleWork)
                    End If
                End If
                ' Same shrink-away as ship 1, drawn from PicLockPn2_1.
                If (m_GameTime >= 3901) And (m_GameTime <= 3980) Then '拡散時
                    ' The ship 2 shrink phase uses the ship 1 formulas, with the size falling 1
                    ' pixel per frame.
                    If (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 0) And (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 16) Then
                        ' Worked for s = 0, k = 20: the top-left piece is 60 by 60 at (Px - 45, Py
                        ' - 270).
                        Dim PointWork As New Point(ch_Jiki1_1_Px - 55 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 - 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901))
                        Dim SizeWork As New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                        Dim RectangleWork As New Rectangle(PointWork, SizeWork)
                        Dim SrcRectangleWork As New Rectangle(New Point(0, 0), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn2_1.Image, RectangleWork, SrcRectangleWork)

                        ' Worked for s = 0, k = 20: the top-right piece is at (Px + 35, Py - 270).
                        PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 - 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901))
                        SizeWork = New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(80, 0), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn2_1.Image, RectangleWork, SrcRectangleWork)

                        ' Worked for s = 0, k = 20: the bottom-left piece is at (Px - 45, Py -
                        ' 190).
                        PointWork = New Point(ch_Jiki1_1_Px - 55 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 + 80 + (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901))
                        SizeWork = New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(0, 80), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn2_1.Image, RectangleWork, SrcRectangleWork)

                        ' Worked for s = 0, k = 20: the bottom-right piece is at (Px + 35, Py -
                        ' 190).
                        PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 + 80 + (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901))
                        SizeWork = New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(80, 80), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn2_1.Image, RectangleWork, SrcRectangleWork)
                    End If
                    ' As for ship 1, this repeated range test always holds inside the enclosing
                    ' block.
                    If (m_GameTime >= 3901) And (m_GameTime <= 3980) Then '拡散時
                        If (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 17) And (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 32) Then
                            ' Worked for s = 32, k = 60: the top-left piece is 20 by 20 at (Px -
                            ' 25, Py - 250).
                            Dim PointWork As New Point(ch_Jiki1_1_Px - 55 - 75 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 - 60 + 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901))
                            Dim SizeWork As New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                            Dim RectangleWork As New Rectangle(PointWork, SizeWork)
                            Dim SrcRectangleWork As New Rectangle(New Point(0, 0), New Size(80, 80))
                            DrawCanvasImage(CanvasWork, PicLockPn2_1.Image, RectangleWork, SrcRectangleWork)

                            ' Worked for s = 32, k = 60: the top-right piece is at (Px + 55, Py -
                            ' 250).
                            PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 75 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 - 60 + 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901))
                            SizeWork = New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                            RectangleWork = New Rectangle(PointWork, SizeWork)
                            SrcRectangleWork = New Rectangle(New Point(80, 0), New Size(80, 80))
                            DrawCanvasImage(CanvasWork, PicLockPn2_1.Image, RectangleWork, SrcRectangleWork)

                            ' Worked for s = 32, k = 60: the bottom-left piece is at (Px - 25, Py
                            ' - 170).
                            PointWork = New Point(ch_Jiki1_1_Px - 55 - 75 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 + 80 + 15 - (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901))
                            SizeWork = New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                            RectangleWork = New Rectangle(PointWork, SizeWork)
                            SrcRectangleWork = New Rectangle(New Point(0, 80), New Size(80, 80))
                            DrawCanvasImage(CanvasWork, PicLockPn2_1.Image, RectangleWork, SrcRectangleWork)

                            ' Worked for s = 32, k = 60: the bottom-right piece is at (Px + 55, Py
                            ' - 170).
                            PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 75 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 + 80 + 15 - (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901))
                            SizeWork = New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                            RectangleWork = New Rectangle(PointWork, SizeWork)
                            SrcRectangleWork = New Rectangle(New Point(80, 80), New Size(80, 80))
                            DrawCanvasImage(CanvasWork, PicLockPn2_1.Image, RectangleWork, SrcRectangleWork)
                        End If
                    End If
                End If
            End If
            'ロックオン付き３Way弾3
            If m_Jiki_No = 3 Then
                ' Same grow-in as ship 1, drawn from PicLockPn3_1.
                If (m_GameTime >= 321) And (m_GameTime <= 400) Then 'ゲーム開始時
                    ' Worked for k = 20 (m_GameTime 341): the ship 3 image is 40 by 40 at (Px + 5,
                    ' Py - 220).
                    Dim PointWork As New Point(ch_Jiki1_1_Px - 55 + 80 - (m_GameTime - 321), ch_Jiki1_1_Py - 280 + 80 - (m_GameTime - 321))
                    Dim SizeWork As New Size(2 * (m_GameTime - 321), 2 * (m_GameTime - 321))
                    DrawGageImage(CanvasWork, PicLockPn3_1.Image, PointWork.X, PointWork.Y, SizeWork.Width, SizeWork.Height)
                End If
                ' Same open and close cycle as ship 1, drawn from PicLockPn3_1.
                If (m_GameTime >= 401) And (m_GameTime <= 3900) Then '通常時
                    ' At s = 0 this block draws the closed 160 square, exactly as the ship 1 and
                    ' ship 2 blocks do.
                    If (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 0) And (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 16) Then
                        ' Worked for s = 4: the top-left piece is at (Px - 75, Py - 296).
                        Dim PointWork As New Point(ch_Jiki1_1_Px - 55 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0), ch_Jiki1_1_Py - 280 - 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0))
                        Dim SizeWork As New Size(80, 80)
                        Dim RectangleWork As New Rectangle(PointWork, SizeWork)
                        Dim SrcRectangleWork As New Rectangle(New Point(0, 0), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn3_1.Image, RectangleWork, SrcRectangleWork)

                        ' Worked for s = 4: the top-right piece is at (Px + 45, Py - 296).
                        PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0), ch_Jiki1_1_Py - 280 - 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0))
                        SizeWork = New Size(80, 80)
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(80, 0), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn3_1.Image, RectangleWork, SrcRectangleWork)

                        ' Worked for s = 4: the bottom-left piece is at (Px - 75, Py - 196).
                        PointWork = New Point(ch_Jiki1_1_Px - 55 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0), ch_Jiki1_1_Py - 280 + 80 + (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0))
                        SizeWork = New Size(80, 80)
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(0, 80), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn3_1.Image, RectangleWork, SrcRectangleWork)

                        ' Worked for s = 4: the bottom-right piece is at (Px + 45, Py - 196).
                        PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0), ch_Jiki1_1_Py - 280 + 80 + (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0))
                        SizeWork = New Size(80, 80)
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(80, 80), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn3_1.Image, RectangleWork, SrcRectangleWork)
                    End If
                    If (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 17) And (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 32) Then
                        ' Worked for s = 17 (t = 0): the top-left piece is at (Px - 130, Py -
                        ' 340).
                        Dim PointWork As New Point(ch_Jiki1_1_Px - 55 - 75 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17), ch_Jiki1_1_Py - 280 - 60 + 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17))
                        Dim SizeWork As New Size(80, 80)
                        Dim RectangleWork As New Rectangle(PointWork, SizeWork)
                        Dim SrcRectangleWork As New Rectangle(New Point(0, 0), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn3_1.Image, RectangleWork, SrcRectangleWork)

                        ' Worked for s = 17: the top-right piece is at (Px + 100, Py - 340).
                        PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 75 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17), ch_Jiki1_1_Py - 280 - 60 + 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17))
                        SizeWork = New Size(80, 80)
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(80, 0), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn3_1.Image, RectangleWork, SrcRectangleWork)

                        ' Worked for s = 17: the bottom-left piece is at (Px - 130, Py - 185).
                        PointWork = New Point(ch_Jiki1_1_Px - 55 - 75 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17), ch_Jiki1_1_Py - 280 + 80 + 15 - (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17))
                        SizeWork = New Size(80, 80)
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(0, 80), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn3_1.Image, RectangleWork, SrcRectangleWork)

                        ' Worked for s = 17: the bottom-right piece is at (Px + 100, Py - 185).
                        PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 75 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17), ch_Jiki1_1_Py - 280 + 80 + 15 - (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17))
                        SizeWork = New Size(80, 80)
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(80, 80), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn3_1.Image, RectangleWork, SrcRectangleWork)
                    End If
                End If
                ' Same shrink-away as ship 1, drawn from PicLockPn3_1.
                If (m_GameTime >= 3901) And (m_GameTime <= 3980) Then '拡散時
                    If (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 0) And (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 16) Then
                        ' Worked for s = 16, k = 10: the top-left piece is 70 by 70 at (Px - 130,
                        ' Py - 339).
                        Dim PointWork As New Point(ch_Jiki1_1_Px - 55 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 - 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901))
                        Dim SizeWork As New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                        Dim RectangleWork As New Rectangle(PointWork, SizeWork)
                        Dim SrcRectangleWork As New Rectangle(New Point(0, 0), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn3_1.Image, RectangleWork, SrcRectangleWork)

                        ' Worked for s = 16, k = 10: the top-right piece is at (Px + 110, Py -
                        ' 339).
                        PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 - 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901))
                        SizeWork = New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(80, 0), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn3_1.Image, RectangleWork, SrcRectangleWork)

                        ' Worked for s = 16, k = 10: the bottom-left piece is at (Px - 130, Py -
                        ' 179).
                        PointWork = New Point(ch_Jiki1_1_Px - 55 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 + 80 + (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901))
                        SizeWork = New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(0, 80), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn3_1.Image, RectangleWork, SrcRectangleWork)

                        ' Worked for s = 16, k = 10: the bottom-right piece is at (Px + 110, Py -
                        ' 179).
                        PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 + 80 + (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 0) + 0.5 * (m_GameTime - 3901))
                        SizeWork = New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                        RectangleWork = New Rectangle(PointWork, SizeWork)
                        SrcRectangleWork = New Rectangle(New Point(80, 80), New Size(80, 80))
                        DrawCanvasImage(CanvasWork, PicLockPn3_1.Image, RectangleWork, SrcRectangleWork)
                    End If
                    ' As in the other ship blocks, this repeated range test always holds here, so
                    ' the s test alone selects the closing-half pieces.
                    If (m_GameTime >= 3901) And (m_GameTime <= 3980) Then '拡散時
                        If (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 17) And (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St <= 32) Then
                            ' Worked for s = 17, k = 10: the top-left piece is 70 by 70 at (Px -
                            ' 125, Py - 335).
                            Dim PointWork As New Point(ch_Jiki1_1_Px - 55 - 75 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 - 60 + 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901))
                            Dim SizeWork As New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                            Dim RectangleWork As New Rectangle(PointWork, SizeWork)
                            Dim SrcRectangleWork As New Rectangle(New Point(0, 0), New Size(80, 80))
                            DrawCanvasImage(CanvasWork, PicLockPn3_1.Image, RectangleWork, SrcRectangleWork)

                            ' Worked for s = 17, k = 10: the top-right piece is at (Px + 105, Py -
                            ' 335).
                            PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 75 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 - 60 + 4 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901))
                            SizeWork = New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                            RectangleWork = New Rectangle(PointWork, SizeWork)
                            SrcRectangleWork = New Rectangle(New Point(80, 0), New Size(80, 80))
                            DrawCanvasImage(CanvasWork, PicLockPn3_1.Image, RectangleWork, SrcRectangleWork)

                            ' Worked for s = 17, k = 10: the bottom-left piece is at (Px - 125, Py
                            ' - 180).
                            PointWork = New Point(ch_Jiki1_1_Px - 55 - 75 + 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 + 80 + 15 - (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901))
                            SizeWork = New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                            RectangleWork = New Rectangle(PointWork, SizeWork)
                            SrcRectangleWork = New Rectangle(New Point(0, 80), New Size(80, 80))
                            DrawCanvasImage(CanvasWork, PicLockPn3_1.Image, RectangleWork, SrcRectangleWork)

                            ' Worked for s = 17, k = 10: the bottom-right piece is at (Px + 105,
                            ' Py - 180).
                            PointWork = New Point(ch_Jiki1_1_Px - 55 + 80 + 75 - 5 * (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901), ch_Jiki1_1_Py - 280 + 80 + 15 - (ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St - 17) + 0.5 * (m_GameTime - 3901))
                            SizeWork = New Size(80 - (m_GameTime - 3901), 80 - (m_GameTime - 3901))
                            RectangleWork = New Rectangle(PointWork, SizeWork)
                            SrcRectangleWork = New Rectangle(New Point(80, 80), New Size(80, 80))
                            ' The ship tests, the time ranges and the two s ranges each exclude
                            ' one another. Each call therefore makes either one DrawGageImage
                            ' call, exactly four DrawCanvasImage calls, or no drawing at all.
                            DrawCanvasImage(CanvasWork, PicLockPn3_1.Image, RectangleWork, SrcRectangleWork)
                        End If
                    End If
                End If
            End If
        End If

    End Sub
    '----------------------------------
End Class
