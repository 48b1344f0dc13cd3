Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System
Imports System.Drawing.Imaging

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '4==========
    '4==========
    '4--------------------------------------------------------------------------------
    Sub DisplayJikiBladeCirecle1_1(ByVal CanvasWork As Bitmap)


        ' Draws one frame of a rotating 300 x 300 picture onto the bitmap CanvasWork when
        ' m_Jiki_BladeCircle is 1. m_Back_No chooses the pattern, m_Jiki_No the picture and
        ' ch_Jiki1_1_BonBon_Cnt the angle. For m_Back_No 1 or 3, one copy turns 45 degrees per
        ' frame over counter values 1 to 9. For 2 or 4, two copies turn 22.5 degrees per frame in
        ' opposite directions over values 1 to 18. The counter is only read here, so the frame
        ' drawn depends on its value at the call, and each draw makes and disposes its own
        ' Graphics and Matrix.
        If m_Jiki_BladeCircle = 1 Then
            ' Values 1 and 3 share the single-copy spin. This test and the one for 2 or 4 can't
            ' both hold, so at most one pattern is drawn per call, and any other m_Back_No draws
            ' nothing here.
            If m_Back_No = 1 Or m_Back_No = 3 Then

                '弾ボンバンヘイムステージ１
                If ch_Jiki1_1_BonBon_Cnt >= 1 And ch_Jiki1_1_BonBon_Cnt <= 1 * 9 Then

                    ' The m_Jiki_No 1, 2 and 3 blocks differ only in the picture they draw. A
                    ' change to the angle, pivot or box has to be repeated in all three, and again
                    ' in the two-copy branch below.
                    If m_Jiki_No = 1 Then
                        Dim grx As Graphics
                        ' The angle steps 45 degrees per frame, so frame 1 is 0 and frame 9 is
                        ' 360, one full turn. The pivot (Px + 25, Py + 15) is the centre of the
                        ' 300 x 300 rectangle drawn at (Px - 125, Py - 135), so the sprite spins
                        ' in place.
                        Dim m1 As New Drawing2D.Matrix

                        '回転の中心を設定(発射位置)
                        m1.RotateAt(1 * 45 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        ' Graphics.FromImage draws straight into CanvasWork, so the sprite is
                        ' painted over whatever the bitmap already holds. Nothing is cleared
                        ' first.
                        grx = Graphics.FromImage(CanvasWork)
                        'Matrixオブジェクトは
                        'TransformプロパティでGraphicsオブジェクトに設定する
                        grx.Transform = m1
                        ' The transform must be assigned before DrawImage, or the sprite is drawn
                        ' unrotated.
                        grx.DrawImage(PicJiki1_1_Kou1_1_1.Image, ch_Jiki1_1_Px - 125, ch_Jiki1_1_Py - 135, 300, 300)
                        ' Both objects are made anew for every draw, so both are disposed here,
                        ' while the bitmap itself stays with the caller.
                        grx.Dispose()
                        m1.Dispose()


                    End If

                    ' The m_Jiki_No tests are separate Ifs rather than ElseIf, but only one value
                    ' can match, so at most one picture is drawn. A value outside 1 to 3 draws
                    ' nothing.
                    If m_Jiki_No = 2 Then
                        Dim grx As Graphics
                        Dim m1 As New Drawing2D.Matrix

                        '回転の中心を設定(発射位置)
                        m1.RotateAt(1 * 45 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        grx = Graphics.FromImage(CanvasWork)
                        'Matrixオブジェクトは
                        'TransformプロパティでGraphicsオブジェクトに設定する
                        grx.Transform = m1
                        grx.DrawImage(PicJiki1_2_Kou1_1_1.Image, ch_Jiki1_1_Px - 125, ch_Jiki1_1_Py - 135, 300, 300)
                        grx.Dispose()
                        m1.Dispose()


                    End If

                    If m_Jiki_No = 3 Then
                        Dim grx As Graphics
                        Dim m1 As New Drawing2D.Matrix

                        '回転の中心を設定(発射位置)
                        m1.RotateAt(1 * 45 * (ch_Jiki1_1_BonBon_Cnt - 1), New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        grx = Graphics.FromImage(CanvasWork)
                        'Matrixオブジェクトは
                        'TransformプロパティでGraphicsオブジェクトに設定する
                        grx.Transform = m1
                        grx.DrawImage(PicJiki1_3_Kou1_1_1.Image, ch_Jiki1_1_Px - 125, ch_Jiki1_1_Py - 135, 300, 300)
                        grx.Dispose()
                        m1.Dispose()

                    End If


                End If

            End If

            ' Frames here run at half the single-copy step. Frame 9 reaches 90, frame 17 reaches
            ' 270 and frame 18 goes on to 292.5, rounded to 292, so the sweep covers a little more
            ' than one turn.
            If m_Back_No = 2 Or m_Back_No = 4 Then
                'ボンバンヘイムステージ２
                If ch_Jiki1_1_BonBon_Cnt >= 1 And ch_Jiki1_1_BonBon_Cnt <= 1 * 18 Then

                    If m_Jiki_No = 1 Then
                        Dim grx As Graphics
                        ' The first sweep runs from -90 to 292.5 degrees in 22.5 degree steps.
                        ' CInt rounds halves to even, so frame 2 gives -67.5, which becomes -68.
                        Dim m1 As New Drawing2D.Matrix

                        '回転の中心を設定(発射位置)
                        m1.RotateAt(CInt(-90 + 22.5 * (ch_Jiki1_1_BonBon_Cnt - 1)), New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        grx = Graphics.FromImage(CanvasWork)
                        'Matrixオブジェクトは
                        'TransformプロパティでGraphicsオブジェクトに設定する
                        grx.Transform = m1
                        ' Both copies use the same box and pivot and differ only in angle. Since
                        ' the pivot lies inside the box and stays fixed under rotation, the two
                        ' copies always overlap there.
                        grx.DrawImage(PicJiki1_1_Kou1_1_1.Image, ch_Jiki1_1_Px - 125, ch_Jiki1_1_Py - 135, 300, 300)
                        grx.Dispose()
                        m1.Dispose()


                        '回転の中心を設定(発射位置)
                        Dim grx2 As Graphics
                        ' The second sweep uses the negated angle (frame 2: 67.5 becomes 68), so
                        ' it turns the other way. The two sweeps start 180 degrees apart and line
                        ' up at frames 5 and 13. It uses its own Graphics and Matrix so that m2
                        ' replaces m1 instead of combining with it.
                        Dim m2 As New Drawing2D.Matrix

                        '回転の中心を設定(発射位置)
                        m2.RotateAt(CInt(90 - 22.5 * (ch_Jiki1_1_BonBon_Cnt - 1)), New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        ' Frame 3 gives -45 for the first copy and 45 for this one. Frame 9 gives
                        ' 90 and -90, the frame 1 angles swapped.
                        grx2 = Graphics.FromImage(CanvasWork)
                        'Matrixオブジェクトは
                        'TransformプロパティでGraphicsオブジェクトに設定する
                        grx2.Transform = m2
                        ' This copy is drawn after the first on the same bitmap, so it covers the
                        ' first wherever the two overlap.
                        grx2.DrawImage(PicJiki1_1_Kou1_1_1.Image, ch_Jiki1_1_Px - 125, ch_Jiki1_1_Py - 135, 300, 300)
                        grx2.Dispose()
                        m2.Dispose()

                    End If

                    ' Same two opposite sweeps as m_Jiki_No 1, with the second picture.
                    If m_Jiki_No = 2 Then
                        Dim grx As Graphics
                        Dim m1 As New Drawing2D.Matrix

                        '回転の中心を設定(発射位置)
                        m1.RotateAt(CInt(-90 + 22.5 * (ch_Jiki1_1_BonBon_Cnt - 1)), New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        grx = Graphics.FromImage(CanvasWork)
                        'Matrixオブジェクトは
                        'TransformプロパティでGraphicsオブジェクトに設定する
                        grx.Transform = m1
                        grx.DrawImage(PicJiki1_2_Kou1_1_1.Image, ch_Jiki1_1_Px - 125, ch_Jiki1_1_Py - 135, 300, 300)
                        grx.Dispose()
                        m1.Dispose()


                        '回転の中心を設定(発射位置)
                        Dim grx2 As Graphics
                        Dim m2 As New Drawing2D.Matrix

                        '回転の中心を設定(発射位置)
                        m2.RotateAt(CInt(90 - 22.5 * (ch_Jiki1_1_BonBon_Cnt - 1)), New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        grx2 = Graphics.FromImage(CanvasWork)
                        'Matrixオブジェクトは
                        'TransformプロパティでGraphicsオブジェクトに設定する
                        grx2.Transform = m2
                        grx2.DrawImage(PicJiki1_2_Kou1_1_1.Image, ch_Jiki1_1_Px - 125, ch_Jiki1_1_Py - 135, 300, 300)
                        grx2.Dispose()
                        m2.Dispose()

                    End If

                    ' Same two opposite sweeps, with the third picture.
                    If m_Jiki_No = 3 Then
                        Dim grx As Graphics
                        Dim m1 As New Drawing2D.Matrix

                        '回転の中心を設定(発射位置)
                        m1.RotateAt(CInt(-90 + 22.5 * (ch_Jiki1_1_BonBon_Cnt - 1)), New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        grx = Graphics.FromImage(CanvasWork)
                        'Matrixオブジェクトは
                        'TransformプロパティでGraphicsオブジェクトに設定する
                        grx.Transform = m1
                        grx.DrawImage(PicJiki1_3_Kou1_1_1.Image, ch_Jiki1_1_Px - 125, ch_Jiki1_1_Py - 135, 300, 300)
                        grx.Dispose()
                        m1.Dispose()


                        '回転の中心を設定(発射位置)
                        Dim grx2 As Graphics
                        Dim m2 As New Drawing2D.Matrix

                        '回転の中心を設定(発射位置)
                        m2.RotateAt(CInt(90 - 22.5 * (ch_Jiki1_1_BonBon_Cnt - 1)), New Point(ch_Jiki1_1_Px - 125 + 150, ch_Jiki1_1_Py - 135 + 150))
                        grx2 = Graphics.FromImage(CanvasWork)
                        'Matrixオブジェクトは
                        'TransformプロパティでGraphicsオブジェクトに設定する
                        grx2.Transform = m2
                        grx2.DrawImage(PicJiki1_3_Kou1_1_1.Image, ch_Jiki1_1_Px - 125, ch_Jiki1_1_Py - 135, 300, 300)
                        ' The second Graphics and Matrix are freed as soon as their copy is drawn,
                        ' like the first pair, so none is left open when the method returns.
                        grx2.Dispose()
                        m2.Dispose()

                    End If

                End If
            End If
        End If

    End Sub


End Class
