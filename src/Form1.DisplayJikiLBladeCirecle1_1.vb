Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	'******************************************************************
    '機能:時期１－１L-Kou 自キャラ描画
    '引数:なし
    '戻値:なし
    '機能説明:時期１－１L-Kou
    '備考:
    '******************************************************************
    Public Sub DisplayJikiLBladeCirecle1_1(ByVal CanvasWork As Bitmap)
        ' All drawing rotates about one pivot, (Px + 25, Py + 15). At full size the picture fills
        ' the box (Px - 125, Py - 315, 300 x 480), whose centre is (Px + 25, Py - 75). So the
        ' pivot is horizontally centred but sits 330 px below the top of the box, 90 px below its
        ' centre. Stages not listed below, and ships other than 1-3, draw nothing.
        Dim g As System.Drawing.Graphics
        ' Draws a picture that grows, spins and shrinks over counter values 1 to 40 onto the
        ' bitmap CanvasWork, when m_Jiki_BladeCircle is 1. m_Back_No 5, 7 or 9 draws one copy, and
        ' 6, 8 or 10 draws two copies about the same pivot turned in opposite directions. Values 1
        ' to 10 grow the box, 11 to 30 turn it and 31 to 40 shrink it, and m_Jiki_No picks one of
        ' three pictures. Each draw builds a Matrix rotated about the pivot, assigns it to a new
        ' Graphics on CanvasWork and draws into a box computed from ch_Jiki1_1_BonBon_Cnt.
        Dim t As System.Drawing.Drawing2D.Matrix
        ' mtx is used only for the second copy in the two-copy spin phase. Every other draw reuses
        ' t, each time with a new Matrix.
        Dim mtx As System.Drawing.Drawing2D.Matrix

        ' Every branch sits under this test, so with any other value the method returns without
        ' touching CanvasWork. g and t start as Nothing, which the cleanup at the end of the
        ' single-copy branch relies on.
        If (m_Jiki_BladeCircle = 1) Then
            ' Stages 5, 7 and 9 draw a single copy. It stays upright while growing and shrinking
            ' and turns only in the 11-30 phase.
            If (m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9) Then
                ' Grow phase: with k = Cnt - 1 the box is 30k x 48k and stays centred on (Px + 25,
                ' Py - 75). Cnt 1 gives a zero-size box, so nothing shows. Cnt 10 gives 270 x 432.
                ' The full 300 x 480 is first reached at Cnt 11.
                If (ch_Jiki1_1_BonBon_Cnt >= 1 And ch_Jiki1_1_BonBon_Cnt <= 10) Then
                    ' The three ship blocks differ only in the picture they draw. Any change to
                    ' angles, pivot or box must be made in all three, and again in the paired
                    ' branch below.
                    If m_Jiki_No = 1 Then

                        ' t gets a new Matrix for each draw rather than being reset, so every
                        ' phase starts its rotation from the identity.
                        t = New System.Drawing.Drawing2D.Matrix()
                        ' An angle of 0 leaves the image unrotated. It is set the same way as in
                        ' the spin phase so every phase builds its matrix alike.
                        t.RotateAt(0, New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        ' The box coordinates are canvas pixels. The transform turns them about
                        ' the pivot only because it is assigned to g before DrawImage.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        ' Worked for Cnt 4, so k = 3: x = Px + 25 - 45 = Px - 20, y = Py - 75 - 72
                        ' = Py - 147, size 90 x 144. The centre is (Px - 20 + 45, Py - 147 + 72) =
                        ' (Px + 25, Py - 75), the same for every k, and the size keeps the 300 :
                        ' 480 ratio of the full box.
                        g.DrawImage(PicJiki1_1_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125 + 150 - 15 * (ch_Jiki1_1_BonBon_Cnt - 1), ch_Jiki1_1_Py - 135 - 180 + 240 - 24 * (ch_Jiki1_1_BonBon_Cnt - 1), 30 * (ch_Jiki1_1_BonBon_Cnt - 1), 48 * (ch_Jiki1_1_BonBon_Cnt - 1))

                    End If
                    ' The m_Jiki_No tests are separate Ifs, but only one value can match per call,
                    ' so a single picture is drawn. Values outside 1 to 3 draw nothing and leave g
                    ' and t as Nothing.
                    If m_Jiki_No = 2 Then

                        t = New System.Drawing.Drawing2D.Matrix()
                        t.RotateAt(0, New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        ' Same box arithmetic as the block above; only the picture
                        ' PicJiki1_2_L_Kou1_1_1 differs.
                        g.DrawImage(PicJiki1_2_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125 + 150 - 15 * (ch_Jiki1_1_BonBon_Cnt - 1), ch_Jiki1_1_Py - 135 - 180 + 240 - 24 * (ch_Jiki1_1_BonBon_Cnt - 1), 30 * (ch_Jiki1_1_BonBon_Cnt - 1), 48 * (ch_Jiki1_1_BonBon_Cnt - 1))

                    End If
                    If m_Jiki_No = 3 Then

                        t = New System.Drawing.Drawing2D.Matrix()
                        t.RotateAt(0, New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        g.DrawImage(PicJiki1_3_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125 + 150 - 15 * (ch_Jiki1_1_BonBon_Cnt - 1), ch_Jiki1_1_Py - 135 - 180 + 240 - 24 * (ch_Jiki1_1_BonBon_Cnt - 1), 30 * (ch_Jiki1_1_BonBon_Cnt - 1), 48 * (ch_Jiki1_1_BonBon_Cnt - 1))

                    End If
                End If
                ' Spin phase: the box stays at full size and only the angle changes.
                If (ch_Jiki1_1_BonBon_Cnt >= 11 And ch_Jiki1_1_BonBon_Cnt <= 30) Then
                    If m_Jiki_No = 1 Then

                        t = New System.Drawing.Drawing2D.Matrix()
                        ' 18 degrees per frame over 20 frames makes one full turn. Cnt 11 gives 0,
                        ' Cnt 20 gives 162 and Cnt 30 gives 342. The shrink phase starts back at
                        ' 0, which closes the turn.
                        t.RotateAt(18 * (ch_Jiki1_1_BonBon_Cnt - 11), New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        ' The pivot lies 90 px below the box centre, so the box centre circles the
                        ' pivot as the picture turns. At Cnt 21 the angle is 180 and the centre
                        ' moves from (Px + 25, Py - 75) to (Px + 25, Py + 105).
                        g.DrawImage(PicJiki1_1_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125, ch_Jiki1_1_Py - 135 - 180, 300, 480)

                    End If
                    If m_Jiki_No = 2 Then

                        t = New System.Drawing.Drawing2D.Matrix()
                        t.RotateAt(18 * (ch_Jiki1_1_BonBon_Cnt - 11), New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        ' Same full box and angle as the first picture, with the second picture.
                        g.DrawImage(PicJiki1_2_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125, ch_Jiki1_1_Py - 135 - 180, 300, 480)

                    End If
                    If m_Jiki_No = 3 Then

                        t = New System.Drawing.Drawing2D.Matrix()
                        t.RotateAt(18 * (ch_Jiki1_1_BonBon_Cnt - 11), New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        ' Changing this box means changing the grow and shrink formulas too, since
                        ' they scale toward and away from exactly 300 x 480 centred on (Px + 25,
                        ' Py - 75).
                        g.DrawImage(PicJiki1_3_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125, ch_Jiki1_1_Py - 135 - 180, 300, 480)

                    End If
                End If
                ' Shrink phase, the grow phase run backwards. With k = Cnt - 31 the box keeps the
                ' same centre. Cnt 31 gives 300 x 480 and Cnt 40 gives 30 x 48, after which
                ' nothing is drawn.
                If (ch_Jiki1_1_BonBon_Cnt >= 31 And ch_Jiki1_1_BonBon_Cnt <= 40) Then
                    ' In this phase the angle stays at 0, so only the box moves. Each ship block
                    ' again differs only in the picture.
                    If m_Jiki_No = 1 Then

                        t = New System.Drawing.Drawing2D.Matrix()
                        t.RotateAt(0, New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        ' Worked for Cnt 35, so k = 4: x = Px - 125 + 60 = Px - 65, y = Py - 315 +
                        ' 96 = Py - 219, size 180 x 288. The centre is again (Px + 25, Py - 75).
                        g.DrawImage(PicJiki1_1_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125 + 15 * (ch_Jiki1_1_BonBon_Cnt - 31), ch_Jiki1_1_Py - 135 - 180 + 24 * (ch_Jiki1_1_BonBon_Cnt - 31), 300 - 30 * (ch_Jiki1_1_BonBon_Cnt - 31), 480 - 48 * (ch_Jiki1_1_BonBon_Cnt - 31))

                    End If
                    If m_Jiki_No = 2 Then

                        t = New System.Drawing.Drawing2D.Matrix()
                        t.RotateAt(0, New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        g.DrawImage(PicJiki1_2_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125 + 15 * (ch_Jiki1_1_BonBon_Cnt - 31), ch_Jiki1_1_Py - 135 - 180 + 24 * (ch_Jiki1_1_BonBon_Cnt - 31), 300 - 30 * (ch_Jiki1_1_BonBon_Cnt - 31), 480 - 48 * (ch_Jiki1_1_BonBon_Cnt - 31))

                    End If
                    If m_Jiki_No = 3 Then

                        t = New System.Drawing.Drawing2D.Matrix()
                        t.RotateAt(0, New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        g.DrawImage(PicJiki1_3_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125 + 15 * (ch_Jiki1_1_BonBon_Cnt - 31), ch_Jiki1_1_Py - 135 - 180 + 24 * (ch_Jiki1_1_BonBon_Cnt - 31), 300 - 30 * (ch_Jiki1_1_BonBon_Cnt - 31), 480 - 48 * (ch_Jiki1_1_BonBon_Cnt - 31))

                    End If
                End If
                ' The three phase ranges don't overlap, so at most one Graphics and one Matrix
                ' were made in this branch, and these lines free them once instead of inside each
                ' phase. When no phase or ship matched, both are still Nothing and are skipped.
                If g IsNot Nothing Then g.Dispose()
                If t IsNot Nothing Then t.Dispose()
            End If

            ' Stages 6, 8 and 10 draw a pair about the same pivot, one copy turned -90 and the
            ' other +90. The +90 copy is drawn second, so it covers the first wherever they
            ' overlap.
            If (m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10) Then
                ' Same growing box as the single-copy grow phase, drawn once per copy.
                If (ch_Jiki1_1_BonBon_Cnt >= 1 And ch_Jiki1_1_BonBon_Cnt <= 10) Then
                    If m_Jiki_No = 1 Then

                        t = New System.Drawing.Drawing2D.Matrix()
                        ' With the angle fixed at -90, this copy's box centre sits 90 px left of
                        ' the pivot, at (Px - 65, Py + 15), since in GDI+ a positive angle turns
                        ' clockwise on screen.
                        t.RotateAt(-90, New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        g.DrawImage(PicJiki1_1_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125 + 150 - 15 * (ch_Jiki1_1_BonBon_Cnt - 1), ch_Jiki1_1_Py - 135 - 180 + 240 - 24 * (ch_Jiki1_1_BonBon_Cnt - 1), 30 * (ch_Jiki1_1_BonBon_Cnt - 1), 48 * (ch_Jiki1_1_BonBon_Cnt - 1))
                        ' Unlike the single-copy branch, each Graphics and Matrix here is freed
                        ' right after its draw. This branch has no shared cleanup at its end, so
                        ' without these lines they would stay undisposed.
                        g.Dispose()
                        t.Dispose()
                        ' A new Matrix is needed here. RotateAt multiplies into the existing
                        ' matrix, so turning the old t by 90 would add to its -90 and draw the
                        ' second copy at 0.
                        t = New System.Drawing.Drawing2D.Matrix()
                        ' The +90 copy's box centre sits 90 px right of the pivot, at (Px + 115,
                        ' Py + 15), mirroring the first copy.
                        t.RotateAt(90, New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        g.DrawImage(PicJiki1_1_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125 + 150 - 15 * (ch_Jiki1_1_BonBon_Cnt - 1), ch_Jiki1_1_Py - 135 - 180 + 240 - 24 * (ch_Jiki1_1_BonBon_Cnt - 1), 30 * (ch_Jiki1_1_BonBon_Cnt - 1), 48 * (ch_Jiki1_1_BonBon_Cnt - 1))
                        g.Dispose()
                        t.Dispose()

                    End If
                    ' Same pair of fixed-angle growing copies with the second picture.
                    If m_Jiki_No = 2 Then

                        t = New System.Drawing.Drawing2D.Matrix()
                        t.RotateAt(-90, New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        g.DrawImage(PicJiki1_2_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125 + 150 - 15 * (ch_Jiki1_1_BonBon_Cnt - 1), ch_Jiki1_1_Py - 135 - 180 + 240 - 24 * (ch_Jiki1_1_BonBon_Cnt - 1), 30 * (ch_Jiki1_1_BonBon_Cnt - 1), 48 * (ch_Jiki1_1_BonBon_Cnt - 1))
                        g.Dispose()
                        t.Dispose()
                        t = New System.Drawing.Drawing2D.Matrix()
                        t.RotateAt(90, New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        g.DrawImage(PicJiki1_2_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125 + 150 - 15 * (ch_Jiki1_1_BonBon_Cnt - 1), ch_Jiki1_1_Py - 135 - 180 + 240 - 24 * (ch_Jiki1_1_BonBon_Cnt - 1), 30 * (ch_Jiki1_1_BonBon_Cnt - 1), 48 * (ch_Jiki1_1_BonBon_Cnt - 1))
                        g.Dispose()
                        t.Dispose()

                    End If
                    ' Same pair with the third picture.
                    If m_Jiki_No = 3 Then

                        t = New System.Drawing.Drawing2D.Matrix()
                        t.RotateAt(-90, New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        ' The grow pair for the third picture uses the same -90 and +90 angles and
                        ' box as the blocks above.
                        g.DrawImage(PicJiki1_3_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125 + 150 - 15 * (ch_Jiki1_1_BonBon_Cnt - 1), ch_Jiki1_1_Py - 135 - 180 + 240 - 24 * (ch_Jiki1_1_BonBon_Cnt - 1), 30 * (ch_Jiki1_1_BonBon_Cnt - 1), 48 * (ch_Jiki1_1_BonBon_Cnt - 1))
                        g.Dispose()
                        t.Dispose()
                        t = New System.Drawing.Drawing2D.Matrix()
                        t.RotateAt(90, New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        g.DrawImage(PicJiki1_3_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125 + 150 - 15 * (ch_Jiki1_1_BonBon_Cnt - 1), ch_Jiki1_1_Py - 135 - 180 + 240 - 24 * (ch_Jiki1_1_BonBon_Cnt - 1), 30 * (ch_Jiki1_1_BonBon_Cnt - 1), 48 * (ch_Jiki1_1_BonBon_Cnt - 1))
                        g.Dispose()
                        t.Dispose()

                    End If
                End If
                ' The two angles are always negatives of each other, so the copies sweep in
                ' opposite directions. Cnt 11 gives -90 / 90, Cnt 16 gives 0 / 0 (they coincide),
                ' Cnt 21 gives 90 / -90 (swapped) and Cnt 26 gives 180 / -180 (coincide again).
                If (ch_Jiki1_1_BonBon_Cnt >= 11 And ch_Jiki1_1_BonBon_Cnt <= 30) Then
                    If m_Jiki_No = 1 Then

                        t = New System.Drawing.Drawing2D.Matrix()
                        ' With k = Cnt - 11, this copy is at -90 + 18k. Cnt 13 gives -54 while the
                        ' other copy is at 54, and each copy has turned 342 degrees by Cnt 30.
                        t.RotateAt(-90 + 18 * (ch_Jiki1_1_BonBon_Cnt - 11), New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        g.DrawImage(PicJiki1_1_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125, ch_Jiki1_1_Py - 135 - 180, 300, 480)
                        g.Dispose()
                        t.Dispose()

                        ' The second copy is drawn after the first on the same canvas, so it lies
                        ' on top wherever the two overlap.
                        mtx = New System.Drawing.Drawing2D.Matrix()
                        ' 90 - 18k is the first copy's angle negated. By Cnt 21 this copy reaches
                        ' -90, where the first copy began.
                        mtx.RotateAt(90 - 18 * (ch_Jiki1_1_BonBon_Cnt - 11), New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        ' A new Graphics is needed because g from the first copy was disposed
                        ' above. Setting its Transform from mtx gives it only the second copy's
                        ' rotation.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        g.DrawImage(PicJiki1_1_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125, ch_Jiki1_1_Py - 135 - 180, 300, 480)
                        g.Dispose()
                        mtx.Dispose()

                    End If
                    ' Same pair of opposite sweeps with the second picture. t and mtx are each
                    ' disposed after their own draw, as in the block above.
                    If m_Jiki_No = 2 Then

                        t = New System.Drawing.Drawing2D.Matrix()
                        t.RotateAt(-90 + 18 * (ch_Jiki1_1_BonBon_Cnt - 11), New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        g.DrawImage(PicJiki1_2_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125, ch_Jiki1_1_Py - 135 - 180, 300, 480)
                        g.Dispose()
                        t.Dispose()

                        ' mtx holds the second copy's matrix. Since t was disposed just above, the
                        ' two never hold live objects at the same time.
                        mtx = New System.Drawing.Drawing2D.Matrix()
                        mtx.RotateAt(90 - 18 * (ch_Jiki1_1_BonBon_Cnt - 11), New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        g.DrawImage(PicJiki1_2_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125, ch_Jiki1_1_Py - 135 - 180, 300, 480)
                        g.Dispose()
                        mtx.Dispose()

                    End If
                    ' Same pair with the third picture.
                    If m_Jiki_No = 3 Then

                        t = New System.Drawing.Drawing2D.Matrix()
                        t.RotateAt(-90 + 18 * (ch_Jiki1_1_BonBon_Cnt - 11), New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        g.DrawImage(PicJiki1_3_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125, ch_Jiki1_1_Py - 135 - 180, 300, 480)
                        g.Dispose()
                        t.Dispose()

                        mtx = New System.Drawing.Drawing2D.Matrix()
                        mtx.RotateAt(90 - 18 * (ch_Jiki1_1_BonBon_Cnt - 11), New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        g.DrawImage(PicJiki1_3_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125, ch_Jiki1_1_Py - 135 - 180, 300, 480)
                        g.Dispose()
                        mtx.Dispose()

                    End If
                End If
                ' The shrinking pair is held at the fixed -90 / +90 of the grow phase. At Cnt 30
                ' the copies are at 252 / -252. One more 18-degree step returns them to -90 / 90,
                ' so the sweep ends where it began.
                If (ch_Jiki1_1_BonBon_Cnt >= 31 And ch_Jiki1_1_BonBon_Cnt <= 40) Then
                    If m_Jiki_No = 1 Then

                        t = New System.Drawing.Drawing2D.Matrix()
                        t.RotateAt(-90, New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        ' Worked for Cnt 38, so k = 7: the box is 90 x 144 at (Px - 20, Py - 147),
                        ' centred on (Px + 25, Py - 75) like every other box, and drawn here
                        ' turned -90.
                        g.DrawImage(PicJiki1_1_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125 + 15 * (ch_Jiki1_1_BonBon_Cnt - 31), ch_Jiki1_1_Py - 135 - 180 + 24 * (ch_Jiki1_1_BonBon_Cnt - 31), 300 - 30 * (ch_Jiki1_1_BonBon_Cnt - 31), 480 - 48 * (ch_Jiki1_1_BonBon_Cnt - 31))
                        g.Dispose()
                        t.Dispose()

                        ' Again a fresh Matrix, so the +90 copy is not stacked on the -90 one.
                        t = New System.Drawing.Drawing2D.Matrix()
                        t.RotateAt(90, New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        ' From Cnt 41 on no range matches, so neither copy is drawn.
                        g.DrawImage(PicJiki1_1_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125 + 15 * (ch_Jiki1_1_BonBon_Cnt - 31), ch_Jiki1_1_Py - 135 - 180 + 24 * (ch_Jiki1_1_BonBon_Cnt - 31), 300 - 30 * (ch_Jiki1_1_BonBon_Cnt - 31), 480 - 48 * (ch_Jiki1_1_BonBon_Cnt - 31))
                        g.Dispose()
                        t.Dispose()

                    End If
                    ' Same shrinking pair with the second picture.
                    If m_Jiki_No = 2 Then

                        t = New System.Drawing.Drawing2D.Matrix()
                        t.RotateAt(-90, New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        ' As with the first picture, the -90 copy is drawn first and then the +90
                        ' copy, each with its own Matrix.
                        g.DrawImage(PicJiki1_2_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125 + 15 * (ch_Jiki1_1_BonBon_Cnt - 31), ch_Jiki1_1_Py - 135 - 180 + 24 * (ch_Jiki1_1_BonBon_Cnt - 31), 300 - 30 * (ch_Jiki1_1_BonBon_Cnt - 31), 480 - 48 * (ch_Jiki1_1_BonBon_Cnt - 31))
                        g.Dispose()
                        t.Dispose()

                        t = New System.Drawing.Drawing2D.Matrix()
                        t.RotateAt(90, New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        g.DrawImage(PicJiki1_2_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125 + 15 * (ch_Jiki1_1_BonBon_Cnt - 31), ch_Jiki1_1_Py - 135 - 180 + 24 * (ch_Jiki1_1_BonBon_Cnt - 31), 300 - 30 * (ch_Jiki1_1_BonBon_Cnt - 31), 480 - 48 * (ch_Jiki1_1_BonBon_Cnt - 31))
                        g.Dispose()
                        t.Dispose()

                    End If
                    ' Same shrinking pair with the third picture.
                    If m_Jiki_No = 3 Then

                        t = New System.Drawing.Drawing2D.Matrix()
                        t.RotateAt(-90, New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        g.DrawImage(PicJiki1_3_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125 + 15 * (ch_Jiki1_1_BonBon_Cnt - 31), ch_Jiki1_1_Py - 135 - 180 + 24 * (ch_Jiki1_1_BonBon_Cnt - 31), 300 - 30 * (ch_Jiki1_1_BonBon_Cnt - 31), 480 - 48 * (ch_Jiki1_1_BonBon_Cnt - 31))
                        g.Dispose()
                        t.Dispose()

                        t = New System.Drawing.Drawing2D.Matrix()
                        t.RotateAt(90, New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = t
                        g.DrawImage(PicJiki1_3_L_Kou1_1_1.Image, ch_Jiki1_1_Px - 125 + 15 * (ch_Jiki1_1_BonBon_Cnt - 31), ch_Jiki1_1_Py - 135 - 180 + 24 * (ch_Jiki1_1_BonBon_Cnt - 31), 300 - 30 * (ch_Jiki1_1_BonBon_Cnt - 31), 480 - 48 * (ch_Jiki1_1_BonBon_Cnt - 31))
                        g.Dispose()
                        ' Each Graphics and Matrix in the shrink pair is freed right after its
                        ' draw, so the method ends with none left open.
                        t.Dispose()

                    End If
                End If
            End If


        End If
    End Sub
End Class
