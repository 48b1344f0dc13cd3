' Paints a layered, vertically tiled background onto a shared canvas bitmap, back to front, so
' each later draw covers what came before. DisplayBack1_1 picks the layers from m_Back_No, with
' values 1 to 10 handled. m_Back_Object_Level gates the detail: level 0 gives only the base image,
' and level 1 or more adds rails, columns, pillars and walls. Between these layers it calls other
' routines of the form, DisplayRayStar1_1 among them, so their sprites land at a fixed depth in
' the stack. DisplayRayStar1_1 draws nine spinning sprites whose angle follows m_GameTime, and
' every position used is read from shared ch_ fields that this code never changes.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    '****************************************************************************************
    '奥から手前に表示する順番

    Sub DisplayBack1_1(ByVal CanvasWork As Bitmap)

        ' Nothing is drawn until m_GameTime reaches 201, or while m_Back_No is 0 or below; in
        ' those frames the canvas keeps whatever was already painted on it.
        If m_Back_No >= 1 And m_GameTime >= 201 Then
            ' A negative m_Back_Object_Level skips the base image but still runs the stage 1 and
            ' stage 5 to 7 calls below, since those sit outside this test.
            If m_Back_Object_Level >= 0 Then
                ' Exactly one base image is chosen per stage: PicBack0_0_0 for 1 and 3,
                ' PicBack1_0_0 for 2, 4 and 10, and PicBack2_0_0 for 5 to 9, so an m_Back_No above
                ' 10 gets no base at all. All three share the ch_Back0_0_0 scroll position.
                If m_Back_No = 1 Or m_Back_No = 3 Then
                    ' Each scrolling layer is drawn twice, one Screen_Height apart, and the two copies meet
                    ' exactly at Py. For example, with Screen_Height at 480 and Py at 100, the copies cover
                    ' −380 to 100 and 100 to 580.
                    DrawGageImage(CanvasWork, PicBack0_0_0.Image, ch_Back0_0_0_Px, ch_Back0_0_0_Py - Screen_Height, Screen_Width, Screen_Height)
                    DrawGageImage(CanvasWork, PicBack0_0_0.Image, ch_Back0_0_0_Px, ch_Back0_0_0_Py, Screen_Width, Screen_Height)
                End If
                If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 10 Then
                    DrawGageImage(CanvasWork, PicBack1_0_0.Image, ch_Back0_0_0_Px, ch_Back0_0_0_Py - Screen_Height, Screen_Width, Screen_Height)
                    DrawGageImage(CanvasWork, PicBack1_0_0.Image, ch_Back0_0_0_Px, ch_Back0_0_0_Py, Screen_Width, Screen_Height)
                End If
                If m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7 Or m_Back_No = 8 Or m_Back_No = 9 Then
                    DrawGageImage(CanvasWork, PicBack2_0_0.Image, ch_Back0_0_0_Px, ch_Back0_0_0_Py - Screen_Height, Screen_Width, Screen_Height)
                    DrawGageImage(CanvasWork, PicBack2_0_0.Image, ch_Back0_0_0_Px, ch_Back0_0_0_Py, Screen_Width, Screen_Height)
                End If
            End If

            ' Placed right after the base, these two routines sit above the floor but under every
            ' object layer, and they run at any object level; DisplayRayStar1_1 comes second, so
            ' its stars cover the other routine's output.
            If m_Back_No = 1 Then
                DisplayRayStar1_1_Bakuhatuen1_1_0(CanvasWork)
                DisplayRayStar1_1(CanvasWork)
            End If

            ' Stages 5, 6 and 7 share one routine; 6 and 7 each then add their own pair, drawn
            ' afterwards and so on top of the shared one.
            If m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7 Then
                Call DisplayTeki1_1_Hou1_1(CanvasWork)
                If m_Back_No = 6 Then
                    Call DisplayTeki1_1_Hou_V1_36_Val0_0_0_D6(CanvasWork)
                    Call DisplayTeki1_1_Hou_V1_36_Val0_0_1_D6(CanvasWork)
                End If
                If m_Back_No = 7 Then
                    Call DisplayTeki1_1_Hou_V1_36_Val0_0_0_D7(CanvasWork)
                    Call DisplayTeki1_1_Hou_V1_36_Val0_0_1_D7(CanvasWork)
                End If
            End If

            ' Everything from here to the end is object detail, skipped entirely at level 0.
            If m_Back_Object_Level >= 1 Then

                ' Rails are split into two passes half a step apart. This pass uses multiples of
                ' 360, and the later pass uses −540, −180, +180 and +540. Together they give a
                ' rail every 180, and the columns and routines drawn in between appear over this
                ' set but under the later one.
                If m_Back_No = 2 Or m_Back_No = 4 Then
                    ' Rails are 72 high (12 × 6) and Screen_Width wide. This first pass puts them at −720,
                    ' −360, 0 and +360 from Py, each with a twin one Screen_Height higher.
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py - 60 * 12 - Screen_Height, Screen_Width, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py - 60 * 12, Screen_Width, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py - 60 * 6 - Screen_Height, Screen_Width, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py - 60 * 6, Screen_Width, 12 * 6)

                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py - Screen_Height, Screen_Width, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py, Screen_Width, 12 * 6)

                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py + 60 * 6 - Screen_Height, Screen_Width, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py + 60 * 6, Screen_Width, 12 * 6)
                End If
                ' Same rail layout as stages 2 and 4, but stages 9 and 10 take it from the
                ' separate ch_Back0_0_3_Sd position, while their walls further down still follow
                ' ch_Back0_0_3.
                If m_Back_No = 9 Or m_Back_No = 10 Then
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Sd_Px, ch_Back0_0_3_Sd_Py - 60 * 12 - Screen_Height, Screen_Width, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Sd_Px, ch_Back0_0_3_Sd_Py - 60 * 12, Screen_Width, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Sd_Px, ch_Back0_0_3_Sd_Py - 60 * 6 - Screen_Height, Screen_Width, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Sd_Px, ch_Back0_0_3_Sd_Py - 60 * 6, Screen_Width, 12 * 6)

                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Sd_Px, ch_Back0_0_3_Sd_Py - Screen_Height, Screen_Width, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Sd_Px, ch_Back0_0_3_Sd_Py, Screen_Width, 12 * 6)

                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Sd_Px, ch_Back0_0_3_Sd_Py + 60 * 6 - Screen_Height, Screen_Width, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Sd_Px, ch_Back0_0_3_Sd_Py + 60 * 6, Screen_Width, 12 * 6)
                End If

                ' A single 68-wide column at Px + 241 has its centre at Px + 275. The 142-wide
                ' pillar at Px + 204 has the same centre (204 + 71 = 275).
                If m_Back_No = 1 Or m_Back_No = 2 Then
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj1_0_1.Image, ch_Back0_0_1_Px + 241, ch_Back0_0_1_Py - Screen_Height, 68, Screen_Height)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj1_0_1.Image, ch_Back0_0_1_Px + 241, ch_Back0_0_1_Py, 68, Screen_Height)
                End If
                ' Two 68-wide columns sit at 161 and 321 from ch_Back0_0_2_Px, with centres at 195
                ' and 355. That places them symmetrically about 275, with 92 pixels of gap between
                ' them (321 − 161 − 68). Stage 2 draws both these and the single column above.
                If m_Back_No = 2 Or m_Back_No = 7 Or m_Back_No = 8 Or m_Back_No = 9 Or m_Back_No = 10 Then
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj1_0_1.Image, ch_Back0_0_2_Px + 241 - 80, ch_Back0_0_2_Py - Screen_Height, 68, Screen_Height)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj1_0_1.Image, ch_Back0_0_2_Px + 241 - 80, ch_Back0_0_2_Py, 68, Screen_Height)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj1_0_1.Image, ch_Back0_0_2_Px + 241 + 80, ch_Back0_0_2_Py - Screen_Height, 68, Screen_Height)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj1_0_1.Image, ch_Back0_0_2_Px + 241 + 80, ch_Back0_0_2_Py, 68, Screen_Height)
                End If
                ' The object is sized Screen_Width by Screen_Width, a square, unlike the columns,
                ' which are Screen_Height tall.
                If m_Back_No = 1 Then
                    ' This object is drawn once and not tiled. It sits two Screen_Height heights above
                    ' En_Py, so it shows only while En_Py is far enough down the screen.
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj4_0_1.Image, ch_Back0_0_2_En_Px, ch_Back0_0_2_En_Py - Screen_Height * 2, Screen_Width, Screen_Width)
                End If
                ' Drawn after the square object so this routine's sprites cover it, and before the
                ' other routine that stage 1 calls further down.
                If m_Back_No = 1 Then
                    Call DisplayTeki1_1_Hou1_1_3(CanvasWork)
                End If

                ' Stages 3 to 6 replace the thin columns with one 142-wide pillar, also centred at
                ' Px + 275; stages 8 to 10 draw the same pillar next but from the Sd position.
                If m_Back_No = 3 Or m_Back_No = 4 Or m_Back_No = 5 Or m_Back_No = 6 Then
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj3_0_1.Image, ch_Back0_0_1_Px + 204, ch_Back0_0_1_Py - Screen_Height, 142, Screen_Height)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj3_0_1.Image, ch_Back0_0_1_Px + 204, ch_Back0_0_1_Py, 142, Screen_Height)
                End If
                If m_Back_No = 8 Or m_Back_No = 9 Or m_Back_No = 10 Then
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj3_0_1.Image, ch_Back0_0_1_Sd_Px + 204, ch_Back0_0_1_Sd_Py - Screen_Height, 142, Screen_Height)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj3_0_1.Image, ch_Back0_0_1_Sd_Px + 204, ch_Back0_0_1_Sd_Py, 142, Screen_Height)
                End If
                If m_Back_No = 7 Or m_Back_No = 8 Or m_Back_No = 9 Or m_Back_No = 10 Then
                    ' The 142-wide pillar drawn at −71 straddles the band edge evenly, 71 on each
                    ' side. The second copy does the same at the right edge, Px + Screen_Width.
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj3_0_1.Image, ch_Back0_0_1_Px - 71, ch_Back0_0_1_Py - Screen_Height, 142, Screen_Height)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj3_0_1.Image, ch_Back0_0_1_Px - 71, ch_Back0_0_1_Py, 142, Screen_Height)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj3_0_1.Image, ch_Back0_0_1_Px + Screen_Width - 71, ch_Back0_0_1_Py - Screen_Height, 142, Screen_Height)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj3_0_1.Image, ch_Back0_0_1_Px + Screen_Width - 71, ch_Back0_0_1_Py, 142, Screen_Height)
                End If

                ' Called between the two rail passes. For stage 2 its sprites therefore cover the
                ' first rail set and the columns but lie under the second set. For stages 7 to 10
                ' they also stay beneath the walls drawn later.
                If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 7 Or m_Back_No = 8 Or m_Back_No = 9 Or m_Back_No = 10 Then
                    Call DisplayTeki1_1_Hou1_1_2(CanvasWork)
                End If

                ' Second rail pass at the odd multiples of 180; for example, offset +540 draws at
                ' Py + 540 and at Py + 540 − Screen_Height. It must stay after the routine above
                ' for that routine to sit between the two rail sets.
                If m_Back_No = 2 Or m_Back_No = 4 Then
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py - 60 * 9 - Screen_Height, Screen_Width, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py - 60 * 9, Screen_Width, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py - 60 * 3 - Screen_Height, Screen_Width, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py - 60 * 3, Screen_Width, 12 * 6)

                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py + 60 * 3 - Screen_Height, Screen_Width, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py + 60 * 3, Screen_Width, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py + 60 * 9 - Screen_Height, Screen_Width, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py + 60 * 9, Screen_Width, 12 * 6)
                End If


                ' Stage 10 places this layer between its two Sd rail passes, so it covers the
                ' first set, and the 180-offset rails drawn next cover it.
                If m_Back_No = 10 Then
                    Call DisplayLayerImage1_1(CanvasWork)
                End If

                If m_Back_No = 9 Or m_Back_No = 10 Then
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Sd_Px, ch_Back0_0_3_Sd_Py - 60 * 9 - Screen_Height, Screen_Width, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Sd_Px, ch_Back0_0_3_Sd_Py - 60 * 9, Screen_Width, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Sd_Px, ch_Back0_0_3_Sd_Py - 60 * 3 - Screen_Height, Screen_Width, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Sd_Px, ch_Back0_0_3_Sd_Py - 60 * 3, Screen_Width, 12 * 6)

                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Sd_Px, ch_Back0_0_3_Sd_Py + 60 * 3 - Screen_Height, Screen_Width, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Sd_Px, ch_Back0_0_3_Sd_Py + 60 * 3, Screen_Width, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Sd_Px,  ch_Back0_0_3_Sd_Py + 60 * 9 - Screen_Height, Screen_Width, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_1.Image, ch_Back0_0_3_Sd_Px,  ch_Back0_0_3_Sd_Py + 60 * 9, Screen_Width, 12 * 6)
                End If

                ' Walls for stages 6 to 10 come last among the objects, so they cover the rails
                ' and edge pillars. Each side repeats a Ch_Jiki1_1_Bakuhatuen1_1_0_MAX-wide,
                ' 72-high segment at every multiple of 180 from −720 to +540. That is eight
                ' offsets, each with its Screen_Height twin, and it leaves 108 between segments
                ' (180 − 72).
                If m_Back_No = 6 Or m_Back_No = 7 Or m_Back_No = 8 Or m_Back_No = 9 Or m_Back_No = 10 Then


                    ' The left wall is anchored at ch_Back0_0_3_Px, so its left edge is the band's
                    ' left edge, mirroring the right wall below.
                    DrawGageImage(CanvasWork, picBack0_0_0_FrObj0_0_2.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py - 60 * 12 - Screen_Height, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, picBack0_0_0_FrObj0_0_2.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py - 60 * 12, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, picBack0_0_0_FrObj0_0_2.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py - 60 * 9 - Screen_Height, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, picBack0_0_0_FrObj0_0_2.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py - 60 * 9, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)

                    DrawGageImage(CanvasWork, picBack0_0_0_FrObj0_0_2.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py - 60 * 6 - Screen_Height, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, picBack0_0_0_FrObj0_0_2.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py - 60 * 6, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, picBack0_0_0_FrObj0_0_2.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py - 60 * 3 - Screen_Height, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, picBack0_0_0_FrObj0_0_2.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py - 60 * 3, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)

                    '*******************************************
                    '奥から順番に描く
                    DrawGageImage(CanvasWork, picBack0_0_0_FrObj0_0_2.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py - Screen_Height, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, picBack0_0_0_FrObj0_0_2.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)

                    DrawGageImage(CanvasWork, picBack0_0_0_FrObj0_0_2.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py + 60 * 3 - Screen_Height, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, picBack0_0_0_FrObj0_0_2.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py + 60 * 3, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, picBack0_0_0_FrObj0_0_2.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py + 60 * 6 - Screen_Height, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, picBack0_0_0_FrObj0_0_2.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py + 60 * 6, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)

                    DrawGageImage(CanvasWork, picBack0_0_0_FrObj0_0_2.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py + 60 * 9 - Screen_Height, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, picBack0_0_0_FrObj0_0_2.Image, ch_Back0_0_3_Px, ch_Back0_0_3_Py + 60 * 9, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)

                    ' The right wall is placed at Px + Screen_Width − 160, so its right edge lines up with
                    ' the right edge of the Screen_Width-wide band.
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_3.Image, ch_Back0_0_3_Px + Screen_Width - Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, ch_Back0_0_3_Py - 60 * 12 - Screen_Height, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_3.Image, ch_Back0_0_3_Px + Screen_Width - Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, ch_Back0_0_3_Py - 60 * 12, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_3.Image, ch_Back0_0_3_Px + Screen_Width - Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, ch_Back0_0_3_Py - 60 * 9 - Screen_Height, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_3.Image, ch_Back0_0_3_Px + Screen_Width - Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, ch_Back0_0_3_Py - 60 * 9, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_3.Image, ch_Back0_0_3_Px + Screen_Width - Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, ch_Back0_0_3_Py - 60 * 6 - Screen_Height, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_3.Image, ch_Back0_0_3_Px + Screen_Width - Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, ch_Back0_0_3_Py - 60 * 6, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_3.Image, ch_Back0_0_3_Px + Screen_Width - Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, ch_Back0_0_3_Py - 60 * 3 - Screen_Height, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_3.Image, ch_Back0_0_3_Px + Screen_Width - Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, ch_Back0_0_3_Py - 60 * 3, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)

                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_3.Image, ch_Back0_0_3_Px + Screen_Width - Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, ch_Back0_0_3_Py - Screen_Height, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_3.Image, ch_Back0_0_3_Px + Screen_Width - Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, ch_Back0_0_3_Py, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)

                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_3.Image, ch_Back0_0_3_Px + Screen_Width - Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, ch_Back0_0_3_Py + 60 * 3 - Screen_Height, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_3.Image, ch_Back0_0_3_Px + Screen_Width - Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, ch_Back0_0_3_Py + 60 * 3, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_3.Image, ch_Back0_0_3_Px + Screen_Width - Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, ch_Back0_0_3_Py + 60 * 6 - Screen_Height, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_3.Image, ch_Back0_0_3_Px + Screen_Width - Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, ch_Back0_0_3_Py + 60 * 6, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_3.Image, ch_Back0_0_3_Px + Screen_Width - Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, ch_Back0_0_3_Py + 60 * 9 - Screen_Height, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                    DrawGageImage(CanvasWork, PicBack0_0_0_FrObj0_0_3.Image, ch_Back0_0_3_Px + Screen_Width - Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, ch_Back0_0_3_Py + 60 * 9, Ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 12 * 6)
                End If


                ' Last call in the method, so stage 10's panel covers every layer drawn above it.
                If m_Back_No = 10 Then
                    Call DisplayPanelImage1_1(CanvasWork)
                End If

            End If

            
        End If


    End Sub

    '****************************************************************************************
    '奥から手前に表示する順番

    Public Sub DisplayRayStar1_1(ByVal CanvasWork As Bitmap)
        Dim k As Integer

        Dim Gra As Graphics
        Dim gMatrix As System.Drawing.Drawing2D.Matrix

        ' Nine stars, indices 0 to 8, so ch_Raystar1_1_x and ch_Raystar1_1_y must each hold at
        ' least nine entries.
        For k = 0 To 8

            '角度の維持をする
            gMatrix = New System.Drawing.Drawing2D.Matrix()

            ' The angle advances 6 degrees per unit of m_GameTime, a full turn every 60, starting
            ' from −90 at time 0. For example, m_GameTime 201 gives −90 + 1206 = 1116, which is 36
            ' degrees past three full turns. Rotating about the star's own point makes it spin in
            ' place rather than orbit.
            gMatrix.RotateAt(-90 + 6 * m_GameTime, New Point(ch_Raystar1_1_x(k), ch_Raystar1_1_y(k)))

            ' A fresh Graphics and a fresh matrix for each star mean one star's rotation never
            ' adds onto the next. Both are disposed at the end of each pass to release their GDI+
            ' resources.
            Gra = System.Drawing.Graphics.FromImage(CanvasWork)
            Gra.Transform = gMatrix
            ' The 240 by 240 image is offset by half its size, 120, on each axis, so it is centred
            ' on the point the matrix rotates about.
            Gra.DrawImage(PicRaystar1.Image, ch_Raystar1_1_x(k) - 120, ch_Raystar1_1_y(k) - 120, 240, 240)
            Gra.Dispose()
            gMatrix.Dispose()
        Next k
        Exit Sub


    End Sub


End Class
