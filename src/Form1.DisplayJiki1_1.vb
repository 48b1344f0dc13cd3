' Draws the character sprite, its flame attack and its explosion onto the bitmap passed in, and
' advances the counters those drawings use; nothing is drawn or advanced until m_GameTime reaches
' 201. m_Jiki_No (1, 2 or 3) picks which set of pictures is used, but all three sets share the
' same position, stretch and counter fields. With any other value the sprite is skipped and the
' explosion section still runs. Even m_Back_No values 2–10 animate the sprite frame and allow the
' flame, while odd values 1–9 pin frame 0 and hide the flame. D2_1D = 1 swaps a plain draw for one
' split into left and right halves that stretch independently. The explosion section uses
' ch_Jiki1_1_BonBon_Cnt to rotate its pieces, to decide when m_Jiki_Suu is decremented and to
' decide when the blast ends.
Option Strict Off
Option Explicit On

Imports System.Math
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Layers are drawn in a fixed order: the two PicMyshot strips, then the character sprite over
    ''' them, then the flame, then explosion pieces on top. Each DrawCanvasImage call gets the
    ''' picture, a rectangle on CanvasWork and a rectangle in the picture, the same order the
    ''' Graphics.DrawImage calls further down use.
    ''' </summary>
    Public Sub DisplayJiki1_1(ByVal CanvasWork As Bitmap)

        '--->画面表示
        If m_GameTime < 201 Then
        Else
            '==キャラ表示
            Dim k As Integer
            ' Only assigned in the rotated explosion branch, where it is created from CanvasWork
            ' for one piece and disposed right after that piece.
            Dim g As Graphics
            ' Built for one piece at a time to hold the explosion rotation, and disposed together
            ' with g.
            Dim myMatrix As Drawing2D.Matrix
            ' m_Jiki_No holds one value, so at most one of the three blocks runs per call. They
            ' differ only in pictures and pixel offsets, so a change to shared logic such as the
            ' frame counter has to be repeated in all three.
            If m_Jiki_No = 1 Then
                '-------------------------------------
                If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                    '炎---------------------------------
                    If ch_Jiki1_1_Acnt >= 1 And ch_Jiki1_1_Acnt <= 9 Then
                        ' Frame ping-pong: ch_Jiki1_1_Acnt runs 1 to 18. Counts 1–9 each add 1 to
                        ' ch_Jiki1_1_Acn and counts 10–18 each subtract 1, so from Acn = 0 it
                        ' climbs to 9 and returns to 0 every 18 calls. With Acnt = 0 neither range
                        ' matches and only the increment below happens.
                        ch_Jiki1_1_Acn += 1
                    End If
                    If ch_Jiki1_1_Acnt >= 10 And ch_Jiki1_1_Acnt <= 18 Then
                        ' At Acnt = 18 this decrement still runs before the reset below, and that
                        ' last step is what returns Acn exactly to its start value. Without it,
                        ' Acn would end each cycle one higher than it began.
                        ch_Jiki1_1_Acn -= 1
                    End If
                    If ch_Jiki1_1_Acnt >= 18 Then
                        ' Resetting to 0 lets the increment below start the next cycle at 1, which
                        ' keeps the cycle at 18 calls.
                        ch_Jiki1_1_Acnt = 0
                    End If
                    ch_Jiki1_1_Acnt += 1
                End If
                ' Odd backgrounds force frame 0. An m_Back_No outside 1–10 neither animates nor
                ' resets, so Acn keeps whatever value it had.
                If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                    '氷像---------------------------------
                    ch_Jiki1_1_Acn = 0
                End If
                '-------------------------------------

                If D2_1D = 1 Then

                    '横方向ダメージ
                    DrawCanvasImage(CanvasWork, Me.PicMyshot1yg.Image, New Rectangle(New Point(ch_Jiki1_1_Px - ch_Jiki1_1_Sx1_1 + (9 / 2) + 1 + 3, ch_Jiki1_1_Py - (ch_Jiki1_1_Sy1_1 / 2) + 16 + 16 + 16), New Size(16 + ch_Jiki1_1_Sx1_1, 8 + ch_Jiki1_1_Sy1_1 + 16 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 8), New Size(16, 8)))
                    ' With D2_1D = 1 each strip stretches on its own. Widths add Sx1_1 for the
                    ' left strip and Sx1_2 for the right. Heights add the matching Sy plus 16 per
                    ' ch_Jiki1_1_BkfCnt1_1. Both strips are cut from the 16×8 area at (0,8). (9 /
                    ' 2) is floating division giving 4.5, and with Option Strict Off the Double
                    ' sum is rounded half-to-even into the Point. For example, Px = 100 and Sx1_1
                    ' = 0 give a left x of 108.5, which becomes 108, and a right x of 126.5, which
                    ' becomes 126.
                    DrawCanvasImage(CanvasWork, Me.PicMyshot1yg.Image, New Rectangle(New Point(ch_Jiki1_1_Px + 25 + (9 / 2) + 1 - 4, ch_Jiki1_1_Py - (ch_Jiki1_1_Sy1_2 / 2) + 16 + 16 + 16), New Size(16 + ch_Jiki1_1_Sx1_2, 8 + ch_Jiki1_1_Sy1_2 + 16 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 8), New Size(16, 8)))
                    '----------
                    DrawCanvasImage(CanvasWork, Me.PicJiki1_1.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 5 - ch_Jiki1_1_Sx1_1, ch_Jiki1_1_Py - (ch_Jiki1_1_Sy1_1 / 2) - 15), New Size(30 + ch_Jiki1_1_Sx1_1, 80 + ch_Jiki1_1_Sy1_1)), New Rectangle(New Point(60 * ch_Jiki1_1_Acn, 0), New Size(30, 80)))
                    ' The sheet holds 60-pixel frames. Frame Acn is read as two 30-pixel halves,
                    ' at x = 60×Acn and x = 30 + 60×Acn. The left half grows leftward by Sx1_1 and
                    ' the right half starts at Px + 25 and grows by Sx1_2. Each half is raised by
                    ' half its extra height so it stays vertically centred. With Acn = 9 the right
                    ' half reads x 570–599.
                    DrawCanvasImage(CanvasWork, Me.PicJiki1_1.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 5 + 30, ch_Jiki1_1_Py - (ch_Jiki1_1_Sy1_2 / 2) - 15), New Size(30 + ch_Jiki1_1_Sx1_2, 80 + ch_Jiki1_1_Sy1_2)), New Rectangle(New Point(30 + 60 * ch_Jiki1_1_Acn, 0), New Size(30, 80)))
                    '横方向ダメージ
                Else
                    'Dokan

                    DrawCanvasImage(CanvasWork, Me.PicMyshot1yg.Image, New Rectangle(New Point(ch_Jiki1_1_Px + 17 - (16 / 2), ch_Jiki1_1_Py + 16 + 16 + 16), New Size(16, 8 + 16 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 8), New Size(16, 8)))
                    ' Dokan mode applies no stretch. The 16-wide strips sit at Px + 9 and Px + 26
                    ' (16 / 2 is 8.0), 48 below Py, and only their height grows, by 16 per
                    ' ch_Jiki1_1_BkfCnt1_1. After them, the whole 60×80 frame is drawn unscaled at
                    ' (Px − 5, Py − 15).
                    DrawCanvasImage(CanvasWork, Me.PicMyshot1yg.Image, New Rectangle(New Point(ch_Jiki1_1_Px + 17 + (16 / 2) + 1, ch_Jiki1_1_Py + 16 + 16 + 16), New Size(16, 8 + 16 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 8), New Size(16, 8)))
                    '----------
                    DrawCanvasImage(CanvasWork, Me.PicJiki1_1.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 5, ch_Jiki1_1_Py - 15), New Size(30 + 30, 80)), New Rectangle(New Point(60 * ch_Jiki1_1_Acn, 0), New Size(30 + 30, 80)))
                    'Dokan
                End If

                '--->火炎放射
                If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                    ' The flame is drawn only when ch_Jbkf1_1_Active is exactly 1. It is placed
                    ' from ch_Jbkf1_1_Px/Py rather than the sprite's position, yet it borrows the
                    ' sprite's Sx/Sy stretch values.
                    If ch_Jbkf1_1_Active = 1 Then
                        ' Horizontal mode splits both the flame column and the flame head into
                        ' left and right halves, each widened by its own Sx and centred by half
                        ' its own Sy.
                        If D2_1D = 1 Then
                            '横方向
                            '火炎放射
                            DrawCanvasImage(CanvasWork, Me.PicJiki1_1_S_Bf1_1_Bkf1_1.Image, New Rectangle(New Point(ch_Jbkf1_1_Px - ch_Jiki1_1_Sx1_1 + 3 - 15, ch_Jbkf1_1_Py - (ch_Jiki1_1_Sy1_1 / 2) + 32 + 4 + 2), New Size(24 + ch_Jiki1_1_Sx1_1, ch_Jiki1_1_Sy1_1 + 16 * ch_Jbkf1_1_BkfCnt1_1)), New Rectangle(New Point(0, 0), New Size(24, 20 + (6 * 16))))
                            ' Both columns are cut from the same 24×116 source. The left one sits
                            ' at Jbkf Px − 12 − Sx1_1 and the right one at Jbkf Px + 18, both 38
                            ' below Jbkf Py. Height is Sy plus 16 per ch_Jbkf1_1_BkfCnt1_1, so
                            ' with BkfCnt = 3 and no stretch each column is 48 high.
                            DrawCanvasImage(CanvasWork, Me.PicJiki1_1_S_Bf1_1_Bkf1_1.Image, New Rectangle(New Point(ch_Jbkf1_1_Px + 3 + 15, ch_Jbkf1_1_Py - (ch_Jiki1_1_Sy1_2 / 2) + 32 + 4 + 2), New Size(24 + ch_Jiki1_1_Sx1_2, ch_Jiki1_1_Sy1_2 + 16 * ch_Jbkf1_1_BkfCnt1_1)), New Rectangle(New Point(0, 0), New Size(24, 20 + (6 * 16))))
                            '火炎放射
                            DrawCanvasImage(CanvasWork, Me.PicJiki1_1_S_Bf1_1.Image, New Rectangle(New Point(ch_Jbkf1_1_Px - 30 - ch_Jiki1_1_Sx1_1, ch_Jbkf1_1_Py - (ch_Jiki1_1_Sy1_1 / 2) - 30), New Size(45 + ch_Jiki1_1_Sx1_1, 45 + 45 + ch_Jiki1_1_Sy1_1)), New Rectangle(New Point(0, 0), New Size(45, 45 + 45)))
                            ' The head picture is split at x = 45, giving a left half from (0,0)
                            ' and a right half from (45,0), each 45×90. The halves are placed at
                            ' Jbkf Px − 30 − Sx1_1 and Jbkf Px + 15, 30 above Jbkf Py.
                            DrawCanvasImage(CanvasWork, Me.PicJiki1_1_S_Bf1_1.Image, New Rectangle(New Point(ch_Jbkf1_1_Px - 30 + 45, ch_Jbkf1_1_Py - (ch_Jiki1_1_Sy1_2 / 2) - 30), New Size(45 + ch_Jiki1_1_Sx1_2, 45 + 45 + ch_Jiki1_1_Sy1_2)), New Rectangle(New Point(45, 0), New Size(45, 45 + 45)))
                        Else
                            'Dokan
                            DrawCanvasImage(CanvasWork, Me.PicJiki1_1_S_Bf1_1_Bkf1_1.Image, New Rectangle(New Point(ch_Jbkf1_1_Px + 3 - 15, ch_Jbkf1_1_Py + 48 - 10), New Size(24, 16 * ch_Jbkf1_1_BkfCnt1_1)), New Rectangle(New Point(0, 0), New Size(24, 20 + (6 * 16)))) '炎
                            ' Here the column height is exactly 16 × ch_Jbkf1_1_BkfCnt1_1 with no
                            ' fixed base, so a count of 0 gives a zero-height target. The full
                            ' 116-high source is scaled into whatever height results.
                            DrawCanvasImage(CanvasWork, Me.PicJiki1_1_S_Bf1_1_Bkf1_1.Image, New Rectangle(New Point(ch_Jbkf1_1_Px + 3 + 15, ch_Jbkf1_1_Py + 48 - 10), New Size(24, 16 * ch_Jbkf1_1_BkfCnt1_1)), New Rectangle(New Point(0, 0), New Size(24, 20 + (6 * 16)))) '炎
                            ' The whole 90×90 head is drawn unscaled with its corner 30 left of
                            ' and 30 above Jbkf Px/Py.
                            DrawCanvasImage(CanvasWork, Me.PicJiki1_1_S_Bf1_1.Image, New Rectangle(New Point(ch_Jbkf1_1_Px - 30, ch_Jbkf1_1_Py - 30), New Size(30 * 3, 30 * 3)), New Rectangle(New Point(0, 0), New Size(30 * 3, 30 * 3)))
                            'Dokan
                        End If
                    End If
                End If
            End If

            '---------------------
            If m_Jiki_No = 2 Then
                '-------------------------------------
                If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                    '炎---------------------------------
                    If ch_Jiki1_1_Acnt >= 1 And ch_Jiki1_1_Acnt <= 9 Then
                        ' This is the same 18-call cycle as in the first block. The counters are
                        ' shared, so changing m_Jiki_No mid-cycle continues from the current
                        ' frame.
                        ch_Jiki1_1_Acn += 1
                    End If
                    If ch_Jiki1_1_Acnt >= 10 And ch_Jiki1_1_Acnt <= 18 Then
                        ch_Jiki1_1_Acn -= 1
                    End If
                    If ch_Jiki1_1_Acnt >= 18 Then
                        ch_Jiki1_1_Acnt = 0
                    End If
                    ch_Jiki1_1_Acnt += 1
                End If
                If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                    '氷像---------------------------------
                    ch_Jiki1_1_Acn = 0
                End If
                '-------------------------------------

                If D2_1D = 1 Then

                    '横方向ダメージ
                    DrawCanvasImage(CanvasWork, Me.PicMyshot1ygb.Image, New Rectangle(New Point(ch_Jiki1_1_Px - ch_Jiki1_1_Sx1_1 + (9 / 2) + 1 + 3, ch_Jiki1_1_Py - (ch_Jiki1_1_Sy1_1 / 2) + 16 + 16 + 16), New Size(16 + ch_Jiki1_1_Sx1_1, 8 + ch_Jiki1_1_Sy1_1 + 16 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 8), New Size(16, 8)))
                    ' Same strip layout and arithmetic as the first block, but cut from
                    ' PicMyshot1ygb.
                    DrawCanvasImage(CanvasWork, Me.PicMyshot1ygb.Image, New Rectangle(New Point(ch_Jiki1_1_Px + 25 + (9 / 2) + 1 - 4, ch_Jiki1_1_Py - (ch_Jiki1_1_Sy1_2 / 2) + 16 + 16 + 16), New Size(16 + ch_Jiki1_1_Sx1_2, 8 + ch_Jiki1_1_Sy1_2 + 16 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 8), New Size(16, 8)))
                    '----------
                    DrawCanvasImage(CanvasWork, Me.PicJiki1_2.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 5 - ch_Jiki1_1_Sx1_1, ch_Jiki1_1_Py - (ch_Jiki1_1_Sy1_1 / 2) - 15), New Size(30 + ch_Jiki1_1_Sx1_1, 80 + ch_Jiki1_1_Sy1_1)), New Rectangle(New Point(60 * ch_Jiki1_1_Acn, 0), New Size(30, 80)))
                    ' Same split-sprite layout with a 60-pixel frame stride, read from PicJiki1_2.
                    DrawCanvasImage(CanvasWork, Me.PicJiki1_2.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 5 + 30, ch_Jiki1_1_Py - (ch_Jiki1_1_Sy1_2 / 2) - 15), New Size(30 + ch_Jiki1_1_Sx1_2, 80 + ch_Jiki1_1_Sy1_2)), New Rectangle(New Point(30 + 60 * ch_Jiki1_1_Acn, 0), New Size(30, 80)))
                    '横方向ダメージ
                Else
                    'Dokan

                    DrawCanvasImage(CanvasWork, Me.PicMyshot1ygb.Image, New Rectangle(New Point(ch_Jiki1_1_Px + 17 - (16 / 2), ch_Jiki1_1_Py + 16 + 16 + 16), New Size(16, 8 + 16 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 8), New Size(16, 8)))
                    ' Same Dokan strip positions as the first block: Px + 9 and Px + 26.
                    DrawCanvasImage(CanvasWork, Me.PicMyshot1ygb.Image, New Rectangle(New Point(ch_Jiki1_1_Px + 17 + (16 / 2) + 1, ch_Jiki1_1_Py + 16 + 16 + 16), New Size(16, 8 + 16 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 8), New Size(16, 8)))
                    '----------
                    DrawCanvasImage(CanvasWork, Me.PicJiki1_2.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 5, ch_Jiki1_1_Py - 15), New Size(30 + 30, 80)), New Rectangle(New Point(60 * ch_Jiki1_1_Acn, 0), New Size(30 + 30, 80)))
                    'Dokan
                End If

                '--->火炎放射
                If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                    ' This set's flame uses a narrower column (a 20×114 source) and a larger head
                    ' (100×100 overall), so its offsets differ from the first block.
                    If ch_Jbkf1_1_Active = 1 Then
                        If D2_1D = 1 Then
                            '横方向
                            '火炎放射
                            DrawCanvasImage(CanvasWork, Me.PicJiki1_2_S_Bf1_1_Bkf1_1.Image, New Rectangle(New Point(ch_Jbkf1_1_Px - ch_Jiki1_1_Sx1_1 + 5 + 2 - 19, ch_Jbkf1_1_Py - (ch_Jiki1_1_Sy1_1 / 2) + 32 + 4 + 2), New Size(20 + ch_Jiki1_1_Sx1_1, ch_Jiki1_1_Sy1_1 + 16 * ch_Jbkf1_1_BkfCnt1_1)), New Rectangle(New Point(0, 0), New Size(20, 114)))
                            ' The left column sits at Jbkf Px − 12 − Sx1_1 and the right at Jbkf
                            ' Px + 22, both 38 below Jbkf Py. Height is Sy plus 16 per count.
                            DrawCanvasImage(CanvasWork, Me.PicJiki1_2_S_Bf1_1_Bkf1_1.Image, New Rectangle(New Point(ch_Jbkf1_1_Px + 5 + 2 + 15, ch_Jbkf1_1_Py - (ch_Jiki1_1_Sy1_2 / 2) + 32 + 4 + 2), New Size(20 + ch_Jiki1_1_Sx1_2, ch_Jiki1_1_Sy1_2 + 16 * ch_Jbkf1_1_BkfCnt1_1)), New Rectangle(New Point(0, 0), New Size(20, 114)))
                            '火炎放射
                            DrawCanvasImage(CanvasWork, Me.PicJiki1_2_S_Bf1_1.Image, New Rectangle(New Point(ch_Jbkf1_1_Px - 35 - ch_Jiki1_1_Sx1_1, ch_Jbkf1_1_Py - (ch_Jiki1_1_Sy1_1 / 2) - 35), New Size(55 - 5 + ch_Jiki1_1_Sx1_1, 55 - 5 + 55 - 5 + ch_Jiki1_1_Sy1_1)), New Rectangle(New Point(0, 0), New Size(55 - 5, 55 - 5 + 55 - 5)))
                            ' 55 − 5 makes each head half 50×100, and the right half is read from
                            ' x = 50. The left half is placed at Jbkf Px − 35 − Sx1_1 and the
                            ' right at Jbkf Px + 15, both 35 above Jbkf Py.
                            DrawCanvasImage(CanvasWork, Me.PicJiki1_2_S_Bf1_1.Image, New Rectangle(New Point(ch_Jbkf1_1_Px - 35 + 50, ch_Jbkf1_1_Py - (ch_Jiki1_1_Sy1_2 / 2) - 35), New Size(55 - 5 + ch_Jiki1_1_Sx1_2, 55 - 5 + 55 - 5 + ch_Jiki1_1_Sy1_2)), New Rectangle(New Point(55 - 5, 0), New Size(55 - 5, 55 - 5 + 55 - 5)))
                        Else
                            'Dokan
                            DrawCanvasImage(CanvasWork, Me.PicJiki1_2_S_Bf1_1_Bkf1_1.Image, New Rectangle(New Point(ch_Jbkf1_1_Px + 5 + 2 - 19, ch_Jbkf1_1_Py + 48 - 10), New Size(20, 16 * ch_Jbkf1_1_BkfCnt1_1)), New Rectangle(New Point(0, 0), New Size(20, 114))) '炎
                            ' The Dokan columns sit at Jbkf Px − 12 and Jbkf Px + 22, 38 below
                            ' Jbkf Py, with 16 pixels of height per count.
                            DrawCanvasImage(CanvasWork, Me.PicJiki1_2_S_Bf1_1_Bkf1_1.Image, New Rectangle(New Point(ch_Jbkf1_1_Px + 5 + 2 + 15, ch_Jbkf1_1_Py + 48 - 10), New Size(20, 16 * ch_Jbkf1_1_BkfCnt1_1)), New Rectangle(New Point(0, 0), New Size(20, 114))) '炎
                            ' The whole 100×100 head is drawn unscaled at (Jbkf Px − 35, Jbkf Py −
                            ' 35).
                            DrawCanvasImage(CanvasWork, Me.PicJiki1_2_S_Bf1_1.Image, New Rectangle(New Point(ch_Jbkf1_1_Px - 35, ch_Jbkf1_1_Py - 35), New Size(50 + 50, 50 + 50)), New Rectangle(New Point(0, 0), New Size(50 + 50, 50 + 50)))
                            'Dokan
                        End If
                    End If
                End If
            End If

            '---------------------
            If m_Jiki_No = 3 Then
                '-------------------------------------
                If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                    '炎---------------------------------
                    If ch_Jiki1_1_Acnt >= 1 And ch_Jiki1_1_Acnt <= 9 Then
                        ' Same shared 18-call frame cycle for the third picture set.
                        ch_Jiki1_1_Acn += 1
                    End If
                    If ch_Jiki1_1_Acnt >= 10 And ch_Jiki1_1_Acnt <= 18 Then
                        ch_Jiki1_1_Acn -= 1
                    End If
                    If ch_Jiki1_1_Acnt >= 18 Then
                        ch_Jiki1_1_Acnt = 0
                    End If
                    ch_Jiki1_1_Acnt += 1
                End If
                If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                    '氷像---------------------------------
                    ch_Jiki1_1_Acn = 0
                End If
                '-------------------------------------

                If D2_1D = 1 Then

                    '横方向ダメージ
                    DrawCanvasImage(CanvasWork, Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jiki1_1_Px - ch_Jiki1_1_Sx1_1 + (9 / 2) + 1 + 3, ch_Jiki1_1_Py - (ch_Jiki1_1_Sy1_1 / 2) + 16 + 16 + 16), New Size(16 + ch_Jiki1_1_Sx1_1, 8 + ch_Jiki1_1_Sy1_1 + 16 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 8), New Size(16, 8)))
                    ' Same stretched strip layout as the first block, cut from PicMyshot1ygy.
                    DrawCanvasImage(CanvasWork, Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jiki1_1_Px + 25 + (9 / 2) + 1 - 4, ch_Jiki1_1_Py - (ch_Jiki1_1_Sy1_2 / 2) + 16 + 16 + 16), New Size(16 + ch_Jiki1_1_Sx1_2, 8 + ch_Jiki1_1_Sy1_2 + 16 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 8), New Size(16, 8)))
                    '----------
                    DrawCanvasImage(CanvasWork, Me.PicJiki1_3.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 5 - ch_Jiki1_1_Sx1_1, ch_Jiki1_1_Py - (ch_Jiki1_1_Sy1_1 / 2) - 15), New Size(30 + ch_Jiki1_1_Sx1_1, 80 + ch_Jiki1_1_Sy1_1)), New Rectangle(New Point(60 * ch_Jiki1_1_Acn, 0), New Size(30, 80)))
                    ' Same split-sprite layout, read from PicJiki1_3.
                    DrawCanvasImage(CanvasWork, Me.PicJiki1_3.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 5 + 30, ch_Jiki1_1_Py - (ch_Jiki1_1_Sy1_2 / 2) - 15), New Size(30 + ch_Jiki1_1_Sx1_2, 80 + ch_Jiki1_1_Sy1_2)), New Rectangle(New Point(30 + 60 * ch_Jiki1_1_Acn, 0), New Size(30, 80)))
                    '横方向ダメージ
                Else
                    'Dokan

                    DrawCanvasImage(CanvasWork, Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jiki1_1_Px + 17 - 17 + 8, ch_Jiki1_1_Py + 16 + 16 + 16), New Size(16, 8 + 16 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 8), New Size(16, 8)))
                    ' These Dokan offsets work out to Px + 8 (17 − 17 + 8) and Px + 27 (17 + 17 −
                    ' 8 + 1). That places the strips one pixel further apart than the other sets'
                    ' Px + 9 and Px + 26.
                    DrawCanvasImage(CanvasWork, Me.PicMyshot1ygy.Image, New Rectangle(New Point(ch_Jiki1_1_Px + 17 + 17 - 8 + 1, ch_Jiki1_1_Py + 16 + 16 + 16), New Size(16, 8 + 16 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 8), New Size(16, 8)))
                    '----------
                    DrawCanvasImage(CanvasWork, Me.PicJiki1_3.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 5, ch_Jiki1_1_Py - 15), New Size(30 + 30, 80)), New Rectangle(New Point(60 * ch_Jiki1_1_Acn, 0), New Size(30 + 30, 80)))
                    'Dokan
                End If

                '--->火炎放射
                If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                    ' This is the largest flame: the column source is 32×132, each count adds 20
                    ' pixels of height instead of 16, and the head halves are 60×120.
                    If ch_Jbkf1_1_Active = 1 Then
                        If D2_1D = 1 Then
                            '横方向
                            '火炎放射
                            DrawCanvasImage(CanvasWork, Me.PicJiki1_3_S_Bf1_1_Bkf1_1.Image, New Rectangle(New Point(ch_Jbkf1_1_Px - ch_Jiki1_1_Sx1_1 + 6 - 36, ch_Jbkf1_1_Py - (ch_Jiki1_1_Sy1_1 / 2) + 32 + 4 + 2 + 16), New Size(32 + ch_Jiki1_1_Sx1_1, ch_Jiki1_1_Sy1_1 + (16 + 4) * ch_Jbkf1_1_BkfCnt1_1)), New Rectangle(New Point(0, 0), New Size(32, 132)))
                            ' The columns start 54 below Jbkf Py (38 + 16). The left one sits at
                            ' Jbkf Px − 30 − Sx1_1 and the right at Jbkf Px + 28. With BkfCnt = 3
                            ' and no stretch each column is 60 high.
                            DrawCanvasImage(CanvasWork, Me.PicJiki1_3_S_Bf1_1_Bkf1_1.Image, New Rectangle(New Point(ch_Jbkf1_1_Px + 6 + 22, ch_Jbkf1_1_Py - (ch_Jiki1_1_Sy1_2 / 2) + 32 + 4 + 2 + 16), New Size(32 + ch_Jiki1_1_Sx1_2, ch_Jiki1_1_Sy1_2 + (16 + 4) * ch_Jbkf1_1_BkfCnt1_1)), New Rectangle(New Point(0, 0), New Size(32, 132)))
                            '火炎放射
                            DrawCanvasImage(CanvasWork, Me.PicJiki1_3_S_Bf1_1.Image, New Rectangle(New Point(ch_Jbkf1_1_Px - 15 - 30 - ch_Jiki1_1_Sx1_1, ch_Jbkf1_1_Py - (ch_Jiki1_1_Sy1_1 / 2) - 15 - 30), New Size(40 + 20 + ch_Jiki1_1_Sx1_1, 40 + 20 + 40 + 20 + ch_Jiki1_1_Sy1_1)), New Rectangle(New Point(0, 0), New Size(40 + 20, 40 + 20 + 40 + 20)))
                            ' The head halves are read from x 0 and x 60. The left half is placed
                            ' at Jbkf Px − 45 − Sx1_1 and the right at Jbkf Px + 15, both 45 above
                            ' Jbkf Py.
                            DrawCanvasImage(CanvasWork, Me.PicJiki1_3_S_Bf1_1.Image, New Rectangle(New Point(ch_Jbkf1_1_Px - 15 - 30 + 40 + 20, ch_Jbkf1_1_Py - (ch_Jiki1_1_Sy1_2 / 2) - 15 - 30), New Size(40 + 20 + ch_Jiki1_1_Sx1_2, 40 + 20 + 40 + 20 + ch_Jiki1_1_Sy1_2)), New Rectangle(New Point(40 + 20, 0), New Size(40 + 20, 40 + 20 + 40 + 20)))
                        Else
                            'Dokan
                            DrawCanvasImage(CanvasWork, Me.PicJiki1_3_S_Bf1_1_Bkf1_1.Image, New Rectangle(New Point(ch_Jbkf1_1_Px + 6 - 36, ch_Jbkf1_1_Py + 54), New Size(32, 20 * ch_Jbkf1_1_BkfCnt1_1)), New Rectangle(New Point(0, 0), New Size(32, 132))) '炎
                            ' The Dokan columns use 20 pixels of height per count and sit at Jbkf
                            ' Px − 30 and Jbkf Px + 28.
                            DrawCanvasImage(CanvasWork, Me.PicJiki1_3_S_Bf1_1_Bkf1_1.Image, New Rectangle(New Point(ch_Jbkf1_1_Px + 6 + 22, ch_Jbkf1_1_Py + 54), New Size(32, 20 * ch_Jbkf1_1_BkfCnt1_1)), New Rectangle(New Point(0, 0), New Size(32, 132))) '炎
                            ' The whole 120×120 head is drawn unscaled at (Jbkf Px − 45, Jbkf Py −
                            ' 45).
                            DrawCanvasImage(CanvasWork, Me.PicJiki1_3_S_Bf1_1.Image, New Rectangle(New Point(ch_Jbkf1_1_Px - 15 - 30, ch_Jbkf1_1_Py - 15 - 30), New Size(40 * 3, 40 * 3)), New Rectangle(New Point(0, 0), New Size(40 * 3, 40 * 3)))
                            'Dokan
                        End If
                    End If
                End If
            End If

            '==爆発
            If m_Muteki_Mode = 0 Then
                '---
                If ch_Jiki1_1_BonBon > 0 Then
                    ' This section runs only while m_Muteki_Mode is 0; otherwise the counter, the
                    ' pieces and the m_Jiki_Suu decrement all stay frozen. The counter advances
                    ' once per call while it is within 0–81.
                    If ch_Jiki1_1_BonBon_Cnt >= 0 And ch_Jiki1_1_BonBon_Cnt <= 9 * 9 Then ch_Jiki1_1_BonBon_Cnt += 1

                    ' Pieces are drawn only when ch_Jiki1_1_Active is 2 or more. The counter
                    ' checks below still run when it is lower.
                    If ch_Jiki1_1_Active >= 2 Then
                        ' Covers slots 0 to ch_Jiki1_1_Bakuhatuen1_1_0_MAX inclusive, so every
                        ' piece array needs at least MAX + 1 elements.
                        For k = 0 To ch_Jiki1_1_Bakuhatuen1_1_0_MAX
                            If ch_Jiki1_1_Bakuhatuen1_1_0_active(k) = 1 Then
                                ' A piece is drawn only when its active flag is 1 and its bonbon
                                ' flag is 0.
                                If ch_Jiki1_1_Bakuhatuen1_1_0_bonbon(k) = 0 Then
                                    '---
                                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                                        ' The index band sets the piece size. Bands 0–15, 16–31,
                                        ' 32–47 and 48–64 give squares of 20, 40, 60 and 80
                                        ' pixels, and bands 65–79, 80–96, 98–129 and 130–MAX
                                        ' repeat those sizes. Each square is centred on the
                                        ' piece's x/y by subtracting half its size.
                                        If k >= 0 And k <= 15 Then
                                            DrawCanvasImage(CanvasWork, Me.PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(k) - 10, ch_Jiki1_1_Bakuhatuen1_1_0_y(k) - 10), New Size(20, 20)), New Rectangle(New Point(80, 0), New Size(80, 80)))
                                        End If
                                        If k >= 16 And k <= 31 Then
                                            ' The 40-pixel bands read their 80×80 source cell at x
                                            ' = ch_Jiki1_1_Bakuhatuen1_1_0_MAX; the other bands
                                            ' read theirs at x 80, 240 or 400.
                                            DrawCanvasImage(CanvasWork, Me.PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(k) - 20, ch_Jiki1_1_Bakuhatuen1_1_0_y(k) - 20), New Size(40, 40)), New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 0), New Size(80, 80)))
                                        End If
                                        If k >= 32 And k <= 47 Then
                                            ' Example: piece 40 at (200, 150) falls in the
                                            ' 60-pixel band, so it covers (170, 120) to (229,
                                            ' 179), shrunk from the cell at x 240.
                                            DrawCanvasImage(CanvasWork, Me.PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(k) - 30, ch_Jiki1_1_Bakuhatuen1_1_0_y(k) - 30), New Size(60, 60)), New Rectangle(New Point(3 * 80, 0), New Size(80, 80)))
                                        End If
                                        If k >= 48 And k <= 64 Then
                                            ' 80-pixel pieces are drawn 1:1 from the cell at x
                                            ' 400.
                                            DrawCanvasImage(CanvasWork, Me.PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(k) - 40, ch_Jiki1_1_Bakuhatuen1_1_0_y(k) - 40), New Size(80, 80)), New Rectangle(New Point(5 * 80, 0), New Size(80, 80)))
                                        End If
                                        If k >= 65 And k <= 79 Then
                                            DrawCanvasImage(CanvasWork, Me.PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(k) - 10, ch_Jiki1_1_Bakuhatuen1_1_0_y(k) - 10), New Size(20, 20)), New Rectangle(New Point(80, 0), New Size(80, 80)))
                                        End If
                                        If k >= 80 And k <= 96 Then
                                            DrawCanvasImage(CanvasWork, Me.PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(k) - 20, ch_Jiki1_1_Bakuhatuen1_1_0_y(k) - 20), New Size(40, 40)), New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 0), New Size(80, 80)))
                                        End If
                                        If k >= 98 And k <= 129 Then
                                            DrawCanvasImage(CanvasWork, Me.PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(k) - 30, ch_Jiki1_1_Bakuhatuen1_1_0_y(k) - 30), New Size(60, 60)), New Rectangle(New Point(3 * 80, 0), New Size(80, 80)))
                                        End If
                                        If k >= 130 And k <= ch_Jiki1_1_Bakuhatuen1_1_0_MAX Then
                                            DrawCanvasImage(CanvasWork, Me.PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(k) - 40, ch_Jiki1_1_Bakuhatuen1_1_0_y(k) - 40), New Size(80, 80)), New Rectangle(New Point(5 * 80, 0), New Size(80, 80)))
                                        End If
                                    End If
                                    ' Even backgrounds draw the same bands, but rotated by 18° per
                                    ' counter step about (Px + 25, Py + 25), so the pieces swing
                                    ' around the sprite. At BonBon_Cnt = 5 that is 90°, and at 20
                                    ' it is a full turn.
                                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                                        ' A fresh matrix and Graphics are made for each piece. The
                                        ' rotation lives only on this Graphics object, so drawing
                                        ' done elsewhere on CanvasWork is unrotated.
                                        myMatrix = New Drawing2D.Matrix
                                        myMatrix.RotateAt(18 * ch_Jiki1_1_BonBon_Cnt, New Point(ch_Jiki1_1_Px + 12 + 12 + 1, ch_Jiki1_1_Py + 12 + 12 + 1))
                                        g = Graphics.FromImage(CanvasWork)
                                        ' The transform is set before any DrawImage call, so
                                        ' whichever band matches is drawn rotated.
                                        g.Transform = myMatrix
                                        If k >= 0 And k <= 15 Then
                                            ' GraphicsUnit.Pixel makes the source rectangle a
                                            ' pixel area of PicZbak5bb, using the same cells and
                                            ' sizes as the unrotated branch.
                                            g.DrawImage(Me.PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(k) - 10, ch_Jiki1_1_Bakuhatuen1_1_0_y(k) - 10), New Size(20, 20)), New Rectangle(New Point(80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                        End If
                                        If k >= 16 And k <= 31 Then
                                            g.DrawImage(Me.PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(k) - 20, ch_Jiki1_1_Bakuhatuen1_1_0_y(k) - 20), New Size(40, 40)), New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                        End If
                                        If k >= 32 And k <= 47 Then
                                            g.DrawImage(Me.PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(k) - 30, ch_Jiki1_1_Bakuhatuen1_1_0_y(k) - 30), New Size(60, 60)), New Rectangle(New Point(3 * 80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                        End If
                                        If k >= 48 And k <= 64 Then
                                            g.DrawImage(Me.PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(k) - 40, ch_Jiki1_1_Bakuhatuen1_1_0_y(k) - 40), New Size(80, 80)), New Rectangle(New Point(5 * 80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                        End If
                                        If k >= 65 And k <= 79 Then
                                            g.DrawImage(Me.PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(k) - 10, ch_Jiki1_1_Bakuhatuen1_1_0_y(k) - 10), New Size(20, 20)), New Rectangle(New Point(80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                        End If
                                        If k >= 80 And k <= 96 Then
                                            g.DrawImage(Me.PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(k) - 20, ch_Jiki1_1_Bakuhatuen1_1_0_y(k) - 20), New Size(40, 40)), New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_MAX, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                        End If
                                        If k >= 98 And k <= 129 Then
                                            g.DrawImage(Me.PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(k) - 30, ch_Jiki1_1_Bakuhatuen1_1_0_y(k) - 30), New Size(60, 60)), New Rectangle(New Point(3 * 80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                        End If
                                        If k >= 130 And k <= ch_Jiki1_1_Bakuhatuen1_1_0_MAX Then
                                            g.DrawImage(Me.PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(k) - 40, ch_Jiki1_1_Bakuhatuen1_1_0_y(k) - 40), New Size(80, 80)), New Rectangle(New Point(5 * 80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                        End If
                                        ' Both objects are disposed inside the loop, once per
                                        ' piece, because new ones are assigned on the next pass.
                                        g.Dispose()
                                        myMatrix.Dispose()
                                    End If
                                End If
                            End If
                        Next
                    End If
                    ' The decrement happens on the call where the counter reaches 21, after that
                    ' frame's pieces are drawn. The counter passes 21 only once before its reset
                    ' at 81, so this runs once per blast.
                    If ch_Jiki1_1_BonBon_Cnt = 21 Then
                        m_Jiki_Suu -= 1
                        ' When m_Jiki_Suu reaches zero, the blast ends at once: the counter and
                        ' flag are cleared and ch_Jiki1_1_Active is set to 2. Otherwise the blast
                        ' plays on until 81.
                        If m_Jiki_Suu <= 0 Then
                            ch_Jiki1_1_BonBon_Cnt = 0
                            ch_Jiki1_1_BonBon = 0
                            ch_Jiki1_1_Active = 2
                        End If
                    End If
                    ' A blast that starts at counter 0 ends on its 81st call: the increment takes
                    ' the counter from 80 to 81, and this clears both the counter and the flag.
                    If ch_Jiki1_1_BonBon_Cnt >= 9 * 9 Then
                        ch_Jiki1_1_BonBon_Cnt = 0
                        ch_Jiki1_1_BonBon = 0
                    End If
                End If

            End If

        End If

    End Sub

End Class
