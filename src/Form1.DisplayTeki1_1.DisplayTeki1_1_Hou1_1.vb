Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The enemy layer: draws the regular enemies (slots 0 to 125) and the boss (slot 55) in
    ''' stages 1 to 10, runs their destroyed countdown, and draws the enemy explosion debris.
    ''' </summary>
    Public Sub DisplayTeki1_1(ByVal CanvasWork As Bitmap)
        If m_Back_No >= 1 And m_Back_No <= 10 Then
            ' Zak N is the enemy of stage N; stages 1 and 10 use Zak 1. Bf N is the boss of stage N.
            Dim Zak As PictureBox = Me.PicTeki1_0_1
            ' Bf and Bkf start as the stage-1 boss pictures, and each stage block below replaces
            ' only its own stage's pictures. m_Back_No holds one value, so at most one block
            ' matches.
            Dim Bf As PictureBox = Me.PicBf1_0_1_Ptn0_0_1
            Dim Bkf As PictureBox = Me.PicBf1_0_1_Ptn0_0_1_Bkf0_0_1
            ' Tj starts as Nothing, and only stages 2 to 9 set it. In stages 1 and 10 the test
            ' before the overlay draw skips it, and stage 10 also keeps the default Zak.
            Dim Tj As PictureBox = Nothing
            If m_Back_No = 2 Then
                Zak = Me.PicTeki1_0_2
                Bf = Me.PicBf2_0_1_Ptn0_0_1
                Bkf = Me.PicBf2_0_1_Ptn0_0_1_Bkf0_0_1
                Tj = Me.PicBf2_0_1_Ptn0_0_1_tj
            End If
            If m_Back_No = 3 Then
                Zak = Me.PicTeki1_0_3
                Bf = Me.PicBf3_0_1_Ptn0_0_1
                Bkf = Me.PicBf3_0_1_Ptn0_0_1_Bkf0_0_1
                Tj = Me.PicBf3_0_1_Ptn0_0_1_tj
            End If
            If m_Back_No = 4 Then
                Zak = Me.PicTeki1_0_4
                Bf = Me.PicBf4_0_1_Ptn0_0_1
                Bkf = Me.PicBf4_0_1_Ptn0_0_1_Bkf0_0_1
                Tj = Me.PicBf4_0_1_Ptn0_0_1_tj
            End If
            If m_Back_No = 5 Then
                Zak = Me.PicTeki1_0_5
                Bf = Me.PicBf5_0_1_Ptn0_0_1
                Bkf = Me.PicBf5_0_1_Ptn0_0_1_Bkf0_0_1
                Tj = Me.PicBf5_0_1_Ptn0_0_1_tj
            End If
            If m_Back_No = 6 Then
                Zak = Me.PicTeki1_0_6
                Bf = Me.PicBf6_0_1_Ptn0_0_1
                Bkf = Me.PicBf6_0_1_Ptn0_0_1_Bkf0_0_1
                Tj = Me.PicBf6_0_1_Ptn0_0_1_tj
            End If
            If m_Back_No = 7 Then
                Zak = Me.PicTeki1_0_7
                Bf = Me.PicBf7_0_1_Ptn0_0_1
                Bkf = Me.PicBf7_0_1_Ptn0_0_1_Bkf0_0_1
                Tj = Me.PicBf7_0_1_Ptn0_0_1_tj
            End If
            If m_Back_No = 8 Then
                Zak = Me.PicTeki1_0_8
                Bf = Me.PicBf8_0_1_Ptn0_0_1
                Bkf = Me.PicBf8_0_1_Ptn0_0_1_Bkf0_0_1
                Tj = Me.PicBf8_0_1_Ptn0_0_1_tj
            End If
            If m_Back_No = 9 Then
                Zak = Me.PicTeki1_0_9
                Bf = Me.PicBf9_0_1_Ptn0_0_1
                Bkf = Me.PicBf9_0_1_Ptn0_0_1_Bkf0_0_1
                Tj = Me.PicBf9_0_1_Ptn0_0_1_tj
            End If
            If m_Back_No = 10 Then
                Bf = Me.PicBf10_0_1_Ptn0_0_1
                Bkf = Me.PicBf10_0_1_Ptn0_0_1_Bkf0_0_1
            End If

            Dim T As Integer
            ' This loop covers slots 0 to 125, and DisplayTeki1_1_Hou1_1 covers 170 to 189, so
            ' neither method touches 126 to 169. For each slot the draw branch is checked first
            ' and the BonBon countdown second, in the same pass.
            For T = 0 To 125
                If ch_Teki1_1_Active(T) = 1 Then
                    ' Only a slot whose BonBon is exactly 0 is drawn. A slot in its countdown gets
                    ' no body draw here.
                    If ch_Teki1_1_BonBon(T) = 0 Then
                        ' Slot 55 always takes the boss pictures and never the Zak sprite, in
                        ' every stage. Every other slot goes through the rotated Zak path.
                        If T = 55 Then
                            ' The boss bullet emitters are placed from Rt1_2 and Rt1_3: a
                            ' 91-frame cycle moves each 20 out and back, as in
                            ' DisplayTeki1_1_Hou1_1.
                            ch_Teki1_1_Rt1_1(T) += 1
                            ' Unlike the counters in DisplayTeki1_1_Hou1_1, this one has no
                            ' screen-area test, so the boss keeps animating wherever it is. Steps
                            ' 11-20, 31-40, 51-60 and 71-90 change nothing, which leaves holds
                            ' between the moves.
                            If ch_Teki1_1_Rt1_1(T) >= 1 And ch_Teki1_1_Rt1_1(T) <= 10 Then
                                ch_Teki1_1_Rt1_2(T) += 2
                            End If
                            If ch_Teki1_1_Rt1_1(T) >= 21 And ch_Teki1_1_Rt1_1(T) <= 30 Then
                                ch_Teki1_1_Rt1_3(T) += 2
                            End If
                            If ch_Teki1_1_Rt1_1(T) >= 41 And ch_Teki1_1_Rt1_1(T) <= 50 Then
                                ch_Teki1_1_Rt1_3(T) -= 2
                            End If
                            If ch_Teki1_1_Rt1_1(T) >= 61 And ch_Teki1_1_Rt1_1(T) <= 70 Then
                                ch_Teki1_1_Rt1_2(T) -= 2
                            End If
                            ' At 91 the counter is set to 0 before anything else reads it this
                            ' frame. The next frame's increment gives 1, so steps 1-10 start
                            ' again.
                            If Not (ch_Teki1_1_Rt1_1(T) < 91) Then
                                ch_Teki1_1_Rt1_1(T) = 0
                            End If
                            ' The 300x300 body is centred on Px + 15 and ends at the bottom of
                            ' the hit box, Py + 60. The flame under it grows with BkfCnt1_1.
                            Dim grb As Graphics = Graphics.FromImage(CanvasWork)
                            ' The source is always the full 60x176 strip (16 + 16 * 10), while the
                            ' destination height is 16 + 16 * BkfCnt1_1. BkfCnt1_1 = 0 gives a
                            ' 16-pixel flame, and 10 gives 176, a 1:1 copy. The x range Px - 15 to
                            ' Px + 45 is centred on Px + 15, like the body.
                            grb.DrawImage(Bkf.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 15, ch_Teki1_1_Py(T) + 40), New Size(60, 16 + 16 * ch_Teki1_1_BkfCnt1_1(T))), New Rectangle(New Point(0, 0), New Size(60, 16 + 16 * 10)), GraphicsUnit.Pixel)
                            ' The body is drawn after the flame, so it covers the flame between Py
                            ' + 40 and its own bottom at Py + 60. grb has no transform, so the
                            ' boss is never rotated, unlike the regular enemies.
                            grb.DrawImage(Bf.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 135, ch_Teki1_1_Py(T) - 240), New Size(300, 300)), New Rectangle(New Point(0, 0), New Size(300, 300)), GraphicsUnit.Pixel)
                            ' Tj uses the same 300x300 rectangle as Bf and is drawn after it, so
                            ' it lies exactly on top of the body.
                            If Not Tj Is Nothing Then
                                grb.DrawImage(Tj.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 135, ch_Teki1_1_Py(T) - 240), New Size(300, 300)), New Rectangle(New Point(0, 0), New Size(300, 300)), GraphicsUnit.Pixel)
                            End If
                            ' Each boss frame creates its own Graphics on CanvasWork and disposes
                            ' it here, so nothing from the boss draw carries over to later slots.
                            grb.Dispose()
                        Else
                            ' The 40x40 body turns with the heading Mr1_1 about its centre (Px + 15,
                            ' Py + 15).
                            Dim mtx As New System.Drawing.Drawing2D.Matrix()
                            ' RotateAt takes degrees. With y growing downward, a positive angle
                            ' turns clockwise on screen, so Mr1_1 = 90 gives a quarter turn
                            ' clockwise about the sprite's centre.
                            mtx.RotateAt(ch_Teki1_1_Mr1_1(T), New System.Drawing.Point(ch_Teki1_1_Px(T) + 15, ch_Teki1_1_Py(T) + 15))
                            Dim grp As Graphics
                            grp = Graphics.FromImage(CanvasWork)
                            ' The transform is set on a Graphics made fresh for this slot, so one
                            ' enemy's heading never affects another's draw.
                            grp.Transform = mtx
                            ' D2_1D equal to 1 selects the split, stretchable sprite. Any other
                            ' value draws the plain 40x40 copy.
                            If D2_1D = 1 Then
                                ' Two 20-pixel halves stretched by Sx and Sy, as DisplayJiki1_1 draws
                                ' the ship.
                                grp.DrawImage(Zak.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 5 - ch_Teki1_1_Sx1_1(T), ch_Teki1_1_Py(T) - 5 - (ch_Teki1_1_Sy1_1(T) / 2)), New Size(20 + ch_Teki1_1_Sx1_1(T), 40 + ch_Teki1_1_Sy1_1(T))), New Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)
                                ' The right half starts at Px + 15, where the left half ends, and
                                ' grows rightward by Sx1_2, using the source's right 20 columns.
                                ' It has its own Sy1_2, so the two halves can stretch to different
                                ' heights.
                                grp.DrawImage(Zak.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 5 + 20, ch_Teki1_1_Py(T) - 5 - (ch_Teki1_1_Sy1_2(T) / 2)), New Size(20 + ch_Teki1_1_Sx1_2(T), 40 + ch_Teki1_1_Sy1_2(T))), New Rectangle(New Point(20, 0), New Size(20, 40)), GraphicsUnit.Pixel)
                            Else
                                ' The unstretched sprite spans Px - 5 to Px + 35 and Py - 5 to Py
                                ' + 35, centred on the rotation point.
                                grp.DrawImage(Zak.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 5, ch_Teki1_1_Py(T) - 5), New Size(40, 40)), New Rectangle(New Point(0, 0), New Size(40, 40)), GraphicsUnit.Pixel)
                            End If
                            grp.Dispose()
                            mtx.Dispose()
                        End If
                    End If
                    ' This countdown runs after the draw test in the same pass. Dx and Dy are set
                    ' to 0 on every countdown frame, not only on the first.
                    If ch_Teki1_1_BonBon(T) > 0 Then
                        ch_Teki1_1_Dx(T) = 0
                        ch_Teki1_1_Dy(T) = 0
                        ch_Teki1_1_BonBon_Cnt(T) += 1
                        ' The test is >= 22 rather than = 22. A slot that starts a countdown with
                        ' BonBon_Cnt already at 23, as a previous finish leaves it, reaches 24 and
                        ' finishes on its first countdown frame.
                        If Not (ch_Teki1_1_BonBon_Cnt(T) < 22) Then
                            ch_Teki1_1_Px(T) = CInt((Screen_Width - 30) / 2)
                            ch_Teki1_1_Py(T) = -2550
                            ' Only the two turn values are returned to 0, so a reused slot starts
                            ' unrotated. Px and Py are parked, but Sx, Sy and the Rt counters keep
                            ' their last values.
                            ch_Teki1_1_Mrt1_1(T) = 0
                            ch_Teki1_1_Mr1_1(T) = 0
                            ' BonBon_Cnt is left at 23, past the threshold, and BonBon returns to
                            ' 0. With Active at 0, the slot fails the first test of the loop on
                            ' later calls.
                            ch_Teki1_1_BonBon_Cnt(T) = 23
                            ch_Teki1_1_BonBon(T) = 0
                            ch_Teki1_1_Active(T) = 0
                            ' The payment grows with the slot index and is made once, on the
                            ' finishing frame. Slot 0 gives 32, the boss at slot 55 gives 32 * 56
                            ' = 1792, and slot 125 gives 32 * 126 = 4032.
                            m_Score += 32 * (1 + T)
                            m_Gekituisuu += 1
                        End If
                    End If
                End If
            Next

            ' Debris of every enemy, and the boss sets (_0 in stages 1 to 3, _1 in 4 to 10).
            If m_Teki_Bakuen_On = 1 Then
                ' Debris is drawn only when m_Teki_Bakuen_On is 1, after all enemy bodies, so
                ' particles lie over them. A single untransformed Graphics serves all three loops,
                ' so particles are drawn upright, and it is disposed once at the end.
                Dim GB As Graphics = Graphics.FromImage(CanvasWork)
                Dim i, j As Integer
                ' Both bounds are inclusive, so the grid covers ch_Teki1_1_MAX + 1 enemies by
                ' ch_Teki1_1_Bakuhatuen1_1_0_MAX + 1 particles. The particle index j is passed as
                ' k, so a particle's drawn size depends only on its index in the row.
                For i = 0 To ch_Teki1_1_MAX
                    For j = 0 To ch_Teki1_1_Bakuhatuen1_1_0_MAX
                        If ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 1 Then
                            DisplayTeki1_1_Bakuhatuen1_1_0(GB, ch_Teki1_1_Bakuhatuen1_1_0_x(i, j), ch_Teki1_1_Bakuhatuen1_1_0_y(i, j), j)
                        End If
                    Next
                Next
                ' This boss set has a fixed upper bound of 128 rather than a MAX field. j is again
                ' passed as k, so its size follows from j after the modulo in
                ' DisplayTeki1_1_Bakuhatuen1_1_0.
                For j = 0 To 128
                    If ch_Teki1_1_55_Bakuhatuen1_1_0_active(j) = 1 Then
                        DisplayTeki1_1_Bakuhatuen1_1_0(GB, ch_Teki1_1_55_Bakuhatuen1_1_0_x(j), ch_Teki1_1_55_Bakuhatuen1_1_0_y(j), j)
                    End If
                Next
                ' The second boss set uses its own MAX bound and the same particle routine and
                ' index-to-size rule.
                For j = 0 To ch_Teki1_1_55_Bakuhatuen1_1_1_MAX
                    If ch_Teki1_1_55_Bakuhatuen1_1_1_active(j) = 1 Then
                        DisplayTeki1_1_Bakuhatuen1_1_0(GB, ch_Teki1_1_55_Bakuhatuen1_1_1_x(j), ch_Teki1_1_55_Bakuhatuen1_1_1_y(j), j)
                    End If
                Next
                GB.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws one explosion particle from PicZbak5b centred on (x, y). As in the player's
    ''' explosion, the index k picks the size and the 80x80 source cell: 0 to 15 draw 20 pixels,
    ''' 16 to 31 draw 40, 32 to 47 draw 60 and 48 to 64 draw 80, and the bands repeat every 65.
    ''' </summary>
    Sub DisplayTeki1_1_Bakuhatuen1_1_0(ByVal GB As Graphics, ByVal x As Integer, ByVal y As Integer, ByVal k As Integer)
        ' k is first wrapped by ch_Teki1_1_Bakuhatuen1_1_0_MAX + 1 and then divided by 16 with
        ' integer division, so each band holds 16 indices. For example, k = 20 gives b = 1 when
        ' that length is above 20. The clamp puts every wrapped index from 48 up into band 3.
        Dim b As Integer = (k Mod (ch_Teki1_1_Bakuhatuen1_1_0_MAX + 1)) \ 16
        If b > 3 Then b = 3
        ' The destination square has side 20 * (b + 1) and starts 10 * (b + 1) up and left of (x,
        ' y), so it is centred there. The source x is 80 * (b + 1 + b \ 3): b = 0, 1 and 2 give
        ' 80, 160 and 240. b = 3 adds b \ 3 = 1 and gives 80 * 5 = 400, so the cells at 0 and 320
        ' are not read.
        GB.DrawImage(Me.PicZbak5b.Image, New Rectangle(New Point(x - 10 * (b + 1), y - 10 * (b + 1)), New Size(20 * (b + 1), 20 * (b + 1))), New Rectangle(New Point(80 * (b + 1 + b \ 3), 0), New Size(80, 80)), GraphicsUnit.Pixel)
    End Sub

    '         0    1   2  3   4    5    6   7   8   9      10   11    12   13   14  15  16  17  18    19   20   21     22   23    24    25    '26T'

    Public Sub DisplayTeki1_1_Hou1_1(ByVal CanvasWork As Bitmap)
        '         0    1   2  3   4    5    6   7   8   9      10   11    12   13   14  15  16  17  18    19   20   21     22   23    24    25    '26T'
        Dim x As Integer
        x = 170
        ' All per-enemy arrays need at least 190 elements. This routine reads and writes slots
        ' 170-189 only.
        While x <= 189 'Step領域
            ' An inactive slot gets no animation, no drawing and no countdown.
            If ch_Teki1_1_Active(x) = 1 Then
                If ch_Teki1_1_BonBon(x) = 0 Then
                    ' Animation counters advance only while the body is inside this area.
                    ' Outside it the parts freeze but are still drawn below.
                    If ch_Teki1_1_Px(x) >= 0 And ch_Teki1_1_Px(x) <= (Screen_Width - 30) And ch_Teki1_1_Py(x) >= -30 And ch_Teki1_1_Py(x) <= 690 Then
                        ' Rt1_1 is the shared step counter. Every range test below reads its value
                        ' after this increment.
                        ch_Teki1_1_Rt1_1(x) += 1
                        ' Each rise below is cancelled by a matching fall in the same cycle:
                        ' Rt1_2 +20/-20, Rt1_4 +30/-30, Rt1_3 +20/-20, Rt1_5 +30/-30. Every
                        ' value returns to its start. Changing one range without its partner
                        ' makes the value drift every cycle.
                        If ch_Teki1_1_Rt1_1(x) >= 1 And ch_Teki1_1_Rt1_1(x) <= 10 Then
                            ' Over one cycle the moves run in this order: Rt1_2 up (1-10), Rt1_4
                            ' up (11-20), Rt1_3 up and Rt1_4 down (21-30), a hold (31-40), Rt1_3
                            ' down (41-50), Rt1_5 up (51-60), Rt1_5 and Rt1_2 down (61-70), and a
                            ' hold from 71 to 90.
                            ch_Teki1_1_Rt1_2(x) += 2
                        End If
                        If ch_Teki1_1_Rt1_1(x) >= 11 And ch_Teki1_1_Rt1_1(x) <= 20 Then
                            ' Rt1_4 peaks 30 above its start at step 20 and is back by step 30.
                            ' Rt1_5 peaks at step 60 and is back by step 70.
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
                            ' The lower bound of 1 excludes the reset frame, where Rt1_1 is 0, so
                            ' 90 of the 91 frames add.
                            If ch_Teki1_1_Rt1_1(x) >= 1 And ch_Teki1_1_Rt1_1(x) <= 90 Then
                                ch_Teki1_1_Rt1_6(x) += 4
                            End If
                            ' Rt1_7 counts up by one from 0 and is set to -1 on reaching 90. At -1
                            ' the first test fails, so this code leaves it there. Rt1_8 is
                            ' likewise set to -1 once it reaches 180.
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
                            ' Stage 7 also gets the +4 per frame from the block above, so its arm
                            ' gains 6 per frame during steps 11-20 and only 2 per frame during
                            ' 31-40.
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
                        ' Stages 5 and 7 share the 50x90 head and the 40x64 arm, and only stage 7
                        ' adds the two side sprites.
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

                            ' mtx2 starts from identity, not from mtx, so the arm's only angle is
                            ' -Rt1_6. For example, with Mr1_1 = 45 and Rt1_6 = 0, the head is
                            ' turned 45 degrees while the arm hangs unturned.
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
                            grp2.DrawImage(Me.PicTeki1_0_1_Hu1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(x) - 5, ch_Teki1_1_Py(x) - 17 + 12), New System.Drawing.Size(40, 64)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, 64)), GraphicsUnit.Pixel)
                            ' The side sprites use PicTeki1_0_1, the same picture DisplayTeki1_1
                            ' takes as its default Zak, whatever the stage.
                            If m_Back_No = 7 Then
                                ' These two sprites are drawn through grp2, so they turn with
                                ' the arm. The left one's center is Px - 5 - 0.7 * Rt1_2 and
                                ' the right one's is Px + 35 + 0.7 * Rt1_2, equally spaced
                                ' about Px + 15. When Rt1_2 has risen by 20 over steps 1-10,
                                ' each sits 14 px further out.
                                grp2.DrawImage(Me.PicTeki1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_Px(x) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(x)), ch_Teki1_1_Py(x) - 5 - 16), New System.Drawing.Size(40, 40)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, 40)), GraphicsUnit.Pixel)
                                grp2.DrawImage(Me.PicTeki1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_Px(x) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(x)), ch_Teki1_1_Py(x) - 5 - 16), New System.Drawing.Size(40, 40)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, 40)), GraphicsUnit.Pixel)
                            End If
                            grp2.Dispose()
                            mtx2.Dispose()
                            grp.Dispose()
                            mtx.Dispose()
                        End If

                        ' Stage 6 uses the larger image set, a 60x100 head and a 50x80 arm,
                        ' both also centered on (Px + 15, Py + 15).
                        If m_Back_No = 6 Then
                            ' Apart from the pictures, the offsets and the lack of side sprites,
                            ' this block matches the stage 5/7 one. The 60x100 head spans Px - 15
                            ' to Px + 45 and Py - 35 to Py + 65.
                            Dim mtx As New System.Drawing.Drawing2D.Matrix()
                            mtx.RotateAt(0 + ch_Teki1_1_Mr1_1(x), New System.Drawing.Point(ch_Teki1_1_Px(x) + 15, ch_Teki1_1_Py(x) + 15))
                            Dim grp As Graphics
                            grp = Graphics.FromImage(CanvasWork)
                            grp.Transform = mtx

                            grp.DrawImage(Me.PicTeki2_0_1_Hd1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(x) - 15, ch_Teki1_1_Py(x) - 35), New System.Drawing.Size(60, 100)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(60, 100)), GraphicsUnit.Pixel)

                            Dim mtx2 As New System.Drawing.Drawing2D.Matrix()
                            ' The pivot works out to (Px + 15, Py + 15), the same point the head
                            ' turns about.
                            mtx2.RotateAt(0 - ch_Teki1_1_Rt1_6(x), New System.Drawing.Point(ch_Teki1_1_Px(x) - 10 + 25, ch_Teki1_1_Py(x) - 25 + 15 + 25))
                            Dim grp2 As Graphics
                            grp2 = Graphics.FromImage(CanvasWork)
                            grp2.Transform = mtx2
                            ' The 50x80 arm spans Py - 10 to Py + 70, so its own centre is (Px +
                            ' 15, Py + 30). The pivot sits 25 px below its top, 15 px above that
                            ' centre.
                            grp2.DrawImage(Me.PicTeki2_0_1_Hu1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(x) - 10, ch_Teki1_1_Py(x) - 25 + 15), New System.Drawing.Size(50, 80)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(50, 80)), GraphicsUnit.Pixel)
                            grp2.Dispose()
                            mtx2.Dispose()
                            grp.Dispose()
                            mtx.Dispose()
                        End If
                    End If

                    ' This group differs from slots 170-174 only in the sign of the arm angle. An
                    ' offset changed in one of the four groups has to be copied to the others to
                    ' keep them alike.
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
                            grp2.DrawImage(Me.PicTeki1_0_1_Hu1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(x) - 5, ch_Teki1_1_Py(x) - 17 + 12), New System.Drawing.Size(40, 64)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, 64)), GraphicsUnit.Pixel)
                            If m_Back_No = 7 Then
                                grp2.DrawImage(Me.PicTeki1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_Px(x) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(x)), ch_Teki1_1_Py(x) - 5 - 16), New System.Drawing.Size(40, 40)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, 40)), GraphicsUnit.Pixel)
                                grp2.DrawImage(Me.PicTeki1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_Px(x) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(x)), ch_Teki1_1_Py(x) - 5 - 16), New System.Drawing.Size(40, 40)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, 40)), GraphicsUnit.Pixel)
                            End If
                            grp2.Dispose()
                            mtx2.Dispose()
                            grp.Dispose()
                            mtx.Dispose()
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
                            grp2.Dispose()
                            mtx2.Dispose()
                            grp.Dispose()
                            mtx.Dispose()
                        End If
                    End If

                    ' The -90 goes only into the head's transform, a quarter turn
                    ' counter-clockwise on screen. mtx2 has no base angle, so the arm swings from
                    ' the same rest position as in slots 170-179.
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
                            grp2.DrawImage(Me.PicTeki1_0_1_Hu1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(x) - 5, ch_Teki1_1_Py(x) - 17 + 12), New System.Drawing.Size(40, 64)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, 64)), GraphicsUnit.Pixel)
                            If m_Back_No = 7 Then
                                grp2.DrawImage(Me.PicTeki1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_Px(x) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(x)), ch_Teki1_1_Py(x) - 5 - 16), New System.Drawing.Size(40, 40)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, 40)), GraphicsUnit.Pixel)
                                grp2.DrawImage(Me.PicTeki1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_Px(x) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(x)), ch_Teki1_1_Py(x) - 5 - 16), New System.Drawing.Size(40, 40)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, 40)), GraphicsUnit.Pixel)
                            End If
                            grp2.Dispose()
                            mtx2.Dispose()
                            grp.Dispose()
                            mtx.Dispose()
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
                            grp2.Dispose()
                            mtx2.Dispose()
                            grp.Dispose()
                            mtx.Dispose()
                        End If
                    End If

                    ' This group pairs the -90 head with the +Rt1_6 arm. With Rt1_6 = 30, the arm
                    ' of slot 180 is at -30 degrees and that of slot 185 at +30.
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
                            grp2.DrawImage(Me.PicTeki1_0_1_Hu1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(ch_Teki1_1_Px(x) - 5, ch_Teki1_1_Py(x) - 17 + 12), New System.Drawing.Size(40, 64)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, 64)), GraphicsUnit.Pixel)
                            If m_Back_No = 7 Then
                                grp2.DrawImage(Me.PicTeki1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_Px(x) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(x)), ch_Teki1_1_Py(x) - 5 - 16), New System.Drawing.Size(40, 40)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, 40)), GraphicsUnit.Pixel)
                                grp2.DrawImage(Me.PicTeki1_0_1.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_Px(x) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(x)), ch_Teki1_1_Py(x) - 5 - 16), New System.Drawing.Size(40, 40)), New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, 40)), GraphicsUnit.Pixel)
                            End If
                            grp2.Dispose()
                            mtx2.Dispose()
                            grp.Dispose()
                            mtx.Dispose()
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
                            grp2.Dispose()
                            mtx2.Dispose()
                            grp.Dispose()
                            mtx.Dispose()
                        End If
                    End If

                End If
                ' Exactly one of the two branches runs per frame. With a negative BonBon
                ' neither runs, so the enemy is neither drawn nor finished.
                If ch_Teki1_1_BonBon(x) > 0 Then
                    ' Dx and Dy are set to 0 on every frame of the countdown, not only on the
                    ' first.
                    ch_Teki1_1_Dx(x) = 0
                    ch_Teki1_1_Dy(x) = 0
                    ' The counter is increased before the test. If BonBon_Cnt is 0 when the
                    ' countdown begins, the slot finishes on its 22nd countdown frame.
                    ch_Teki1_1_BonBon_Cnt(x) += 1
                    ' The explosion lasts until the counter reaches 22. This routine does not
                    ' draw the body while it runs.
                    If Not (ch_Teki1_1_BonBon_Cnt(x) < 22) Then
                        ' Parks the enemy horizontally centered in the allowed range and far
                        ' above the area. CInt rounds half to even, so Screen_Width = 481 gives 225.5,
                        ' which becomes 226.
                        ch_Teki1_1_Px(x) = CInt((Screen_Width - 30) / 2)
                        ch_Teki1_1_Py(x) = -2550
                        ' Only the two turn values are cleared, so a reused slot starts unrotated.
                        ' Rt1_1 to Rt1_8 keep their values.
                        ch_Teki1_1_Mrt1_1(x) = 0
                        ch_Teki1_1_Mr1_1(x) = 0
                        ' 23 is past the threshold of 22.
                        ch_Teki1_1_BonBon_Cnt(x) = 23
                        ch_Teki1_1_BonBon(x) = 0
                        ' With Active at 0, the first test of the loop skips this slot from the
                        ' next call on.
                        ch_Teki1_1_Active(x) = 0
                        ' Later slots pay more: slot 170 gives 32 * 171 = 5472, and slot 189
                        ' gives 32 * 190 = 6080.
                        m_Score += 32 * (1 + x)
                        ' m_Gekituisuu goes up by one for each finished slot, on the same frame as
                        ' the score.
                        m_Gekituisuu += 1
                    End If
                End If
            End If
            ' x advances for every slot, active or not, so each call visits all twenty slots.
            x += 1
        End While
    End Sub

End Class
