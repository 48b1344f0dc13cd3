' Steps the animation counters for eighteen enemy slots, indices 190 to 207, and draws them onto
' the caller's bitmap for one frame. The slot index picks one of three looks by its remainder mod
' 3. Each look is drawn as a body layer rotated by Mr1_1, then a top layer with its own rotation.
' All state lives in the form's per-slot ch_Teki1_1 arrays plus m_Back_No, which selects both the
' counter rules and whether anything is drawn. A slot whose BonBon phase has run its course adds
' to m_Score and m_Gekituisuu and is parked inactive far above the screen.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    '自機キャラクタ変数
    '敵Ｘ座標
    '敵Ｙ座標
    '敵移動Ｘ量
    '敵移動Ｙ量
    '敵ボンボン中(0-1-OK)
    '敵ボンボンカウンタ
    '敵出現中
    '敵移動パターン１-１単位時間管理
    '敵移動係数1(度)
    '敵移動係数2(度)
    '敵ラジアントパターン１－１
    '敵ラジアントパターン１－２
    '敵ラジアントパターン１－３
    '敵ラジアントパターン１－４
    '敵ラジアントパターン１－５
    '敵ラジアントパターン１－６
    '敵ラジアントパターン１－７
    '敵ラジアントパターン１－８
    '━定数

    Public Sub DisplayTeki1_1_Hou1_1_2(ByVal CanvasWork As Bitmap)
        Dim T As Integer
        Dim w1 As Integer
        Dim w2 As Integer
        ' rM and g are reused for every layer of every slot. Each is created, used for one layer,
        ' then disposed before being reassigned, so no matrix or Graphics carries over between
        ' layers or slots.
        Dim rM As Drawing2D.Matrix
        Dim g As Graphics
        'sm1006pngより移植
        'パーティクル
        '(数字は移植のために使用)はパーティクルタイプ
        '敵表示０１：敵キャラクタＰＧ
        For T = 190 To 207

            '起動中
            If ch_Teki1_1_Active(T) = 1 Then

                'ボンボン中(0-1-OK)
                If ch_Teki1_1_BonBon(T) = 0 Then

                    '描画範囲
                    If ch_Teki1_1_Px(T) >= 0 And ch_Teki1_1_Px(T) <= Screen_Width - 30 And ch_Teki1_1_Py(T) >= -30 And ch_Teki1_1_Py(T) <= 690 Then

                        ' Counters only step while the enemy is inside the draw range (x from 0 to
                        ' Screen_Width-30, y from -30 to 690). Outside it they freeze, but the drawing
                        ' further down still runs.
                        ch_Teki1_1_Rt1_1(T) += 1
                        ' Rt1_1 is the cycle clock. It counts 1 to 90 and is reset once it reaches
                        ' 91, so one cycle is 91 counted frames. Rt1_2 to Rt1_5 each rise over one
                        ' ten-frame window and fall by the same step over a later one, so they end
                        ' each cycle where they began. Here Rt1_2 gains 20 over counts 1-10 and
                        ' loses it again over 61-70.
                        If ch_Teki1_1_Rt1_1(T) >= 1 And ch_Teki1_1_Rt1_1(T) <= 10 Then
                            ch_Teki1_1_Rt1_2(T) += 2
                        End If
                        ' Over counts 11-20 Rt1_4 climbs by 30, three per frame; the next window
                        ' takes the 30 back.
                        If ch_Teki1_1_Rt1_1(T) >= 11 And ch_Teki1_1_Rt1_1(T) <= 20 Then
                            ch_Teki1_1_Rt1_4(T) += 3
                        End If
                        ' Over counts 21-30 Rt1_3 climbs by 20 while Rt1_4 falls back to its cycle
                        ' start.
                        If ch_Teki1_1_Rt1_1(T) >= 21 And ch_Teki1_1_Rt1_1(T) <= 30 Then
                            ch_Teki1_1_Rt1_3(T) += 2
                            ch_Teki1_1_Rt1_4(T) -= 3
                        End If
                        ' Over counts 31-40 none of Rt1_2 to Rt1_5 changes, so they hold at their
                        ' peaks. Rt1_3 then returns by 20 over 41-50.
                        If ch_Teki1_1_Rt1_1(T) >= 41 And ch_Teki1_1_Rt1_1(T) <= 50 Then
                            ch_Teki1_1_Rt1_3(T) -= 2
                        End If
                        ' Rt1_5 swings up 30 over counts 51-60 and back down over 61-70, the same
                        ' window in which Rt1_2 unwinds.
                        If ch_Teki1_1_Rt1_1(T) >= 51 And ch_Teki1_1_Rt1_1(T) <= 60 Then
                            ch_Teki1_1_Rt1_5(T) += 3
                        End If
                        If ch_Teki1_1_Rt1_1(T) >= 61 And ch_Teki1_1_Rt1_1(T) <= 70 Then
                            ch_Teki1_1_Rt1_5(T) -= 3
                            ch_Teki1_1_Rt1_2(T) -= 2
                        End If
                        ' The reset comes after all the window tests, so the value 91 matches no
                        ' window. On that frame the m_Back_No rules below see 0 and so add
                        ' nothing.
                        If ch_Teki1_1_Rt1_1(T) >= 91 Then
                            ch_Teki1_1_Rt1_1(T) = 0
                        End If
                        ' Rt1_6 is the angle in degrees for the airplane and missile top layers;
                        ' its rule depends on m_Back_No. For 100 it gains 2 per frame over counts
                        ' 11-30 and 41-70, which is 40 + 60 = 100 per cycle. Nothing wraps it, so
                        ' it keeps growing cycle after cycle.
                        If m_Back_No = 100 Then
                            If ch_Teki1_1_Rt1_1(T) >= 11 And ch_Teki1_1_Rt1_1(T) <= 30 Then
                                ch_Teki1_1_Rt1_6(T) += 2
                            End If
                            If ch_Teki1_1_Rt1_1(T) >= 41 And ch_Teki1_1_Rt1_1(T) <= 70 Then
                                ch_Teki1_1_Rt1_6(T) += 2
                            End If
                        End If
                        ' For m_Back_No 4 the angle gains 40 over counts 11-30 and loses 40 over
                        ' 41-60. It swings from its start up to 40 more and back each cycle.
                        If m_Back_No = 4 Then
                            If ch_Teki1_1_Rt1_1(T) >= 11 And ch_Teki1_1_Rt1_1(T) <= 30 Then
                                ch_Teki1_1_Rt1_6(T) += 2
                            End If
                            If ch_Teki1_1_Rt1_1(T) >= 41 And ch_Teki1_1_Rt1_1(T) <= 60 Then
                                ch_Teki1_1_Rt1_6(T) -= 2
                            End If
                        End If
                        ' For these values Rt1_6 gains 4 on every count from 1 to 90, so 90 × 4 =
                        ' 360: one full turn per cycle. Rt1_7 and Rt1_8 step only under this rule.
                        ' Values 5 and 6 are absent from the drawing tests further down, so they
                        ' update counters but draw nothing here.
                        If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7 Or m_Back_No = 8 Or m_Back_No = 9 Or m_Back_No = 10 Then
                            If ch_Teki1_1_Rt1_1(T) >= 1 And ch_Teki1_1_Rt1_1(T) <= 90 Then
                                ch_Teki1_1_Rt1_6(T) += 4
                            End If
                            ' Rt1_7 climbs by one per counted frame from 0. When it reaches 90,
                            ' the next test sets it to -1 in the same frame. From -1 neither test
                            ' moves it, so it stays at -1 until something else sets it. After
                            ' these two tests it is always 89 or less.
                            If ch_Teki1_1_Rt1_7(T) >= 0 And ch_Teki1_1_Rt1_7(T) <= 90 Then
                                ch_Teki1_1_Rt1_7(T) += 1
                            End If
                            If ch_Teki1_1_Rt1_7(T) >= 90 Then
                                ch_Teki1_1_Rt1_7(T) = -1
                            End If
                            ' Rt1_8 steps by one while it is non-negative. The Rt1_7 part of the
                            ' test always holds, since Rt1_7 was just left at 89 or less. On
                            ' reaching 180 it becomes -1 and then stays there, as Rt1_7 does.
                            If ch_Teki1_1_Rt1_8(T) >= 0 And ch_Teki1_1_Rt1_7(T) <= 180 Then
                                ch_Teki1_1_Rt1_8(T) += 1
                            End If
                            If ch_Teki1_1_Rt1_8(T) >= 180 Then
                                ch_Teki1_1_Rt1_8(T) = -1
                            End If

                        End If
                        ' For m_Back_No from 700 to 1000 inclusive, the angle goes +20 over counts
                        ' 11-20 and -20 over 31-40. It goes -20 again over 51-60 and +20 over
                        ' 71-80. It swings 0 → 20 → 0 → -20 → 0 around its start, with net zero
                        ' per cycle. "-= +2" simply subtracts 2.
                        If m_Back_No >= 700 And m_Back_No <= 1000 Then
                            If ch_Teki1_1_Rt1_1(T) >= 11 And ch_Teki1_1_Rt1_1(T) <= 20 Then
                                ch_Teki1_1_Rt1_6(T) += 2
                            End If
                            If ch_Teki1_1_Rt1_1(T) >= 31 And ch_Teki1_1_Rt1_1(T) <= 40 Then
                                ch_Teki1_1_Rt1_6(T) -= +2
                            End If
                            If ch_Teki1_1_Rt1_1(T) >= 51 And ch_Teki1_1_Rt1_1(T) <= 60 Then
                                ch_Teki1_1_Rt1_6(T) -= 2
                            End If
                            If ch_Teki1_1_Rt1_1(T) >= 71 And ch_Teki1_1_Rt1_1(T) <= 80 Then
                                ch_Teki1_1_Rt1_6(T) += 2
                            End If
                        End If

                    End If

                    '敵表示０１：鳥よけ
                    '敵表示０２：鳥ウチ１
                    '敵表示０３：コウモリ３
                    If T = 190 Or T = 193 Or T = 196 Or T = 199 Or T = 202 Or T = 205 Then
                        ' Slots with T mod 3 = 1 draw only for m_Back_No 1, 2 and 7-10. For other
                        ' values their counters above may still change, but this method paints
                        ' nothing for them.
                        If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 7 Or m_Back_No = 8 Or m_Back_No = 9 Or m_Back_No = 10 Then

                            rM = New Drawing2D.Matrix()
                            ' The body pivots on (Px+15, Py+15). Its destination rectangle is
                            ' centred there: x from Px-15 with width 60 gives centre Px+15, and y
                            ' from Py-40 with height 110 gives centre Py+15. So a nonzero Mr1_1
                            ' spins the body in place. Source and destination have the same size,
                            ' so the image is copied 1:1 with no scaling.
                            rM.RotateAt(0 + ch_Teki1_1_Mr1_1(T), New Point(ch_Teki1_1_Px(T) + 15, ch_Teki1_1_Py(T) + 15))
                            ' A fresh Graphics is made per layer because each layer needs its own
                            ' Transform. Setting Transform on a new Graphics starts from the given
                            ' matrix, not from the previous layer's rotation.
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = rM

                            '敵表示０１：コウモリ１本体
                            g.DrawImage(PicTeki3_0_1_Hd1_0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 15, ch_Teki1_1_Py(T) - 40), New Size(60, 110)), New Rectangle(New Point(0, 0), New Size(60, 110)), GraphicsUnit.Pixel)


                            ' Both objects are disposed here because rM and g are overwritten on
                            ' the next lines. Freeing them first keeps the GDI+ handles from
                            ' piling up across two layers for up to eighteen slots every frame.
                            g.Dispose()
                            rM.Dispose()
                            rM = New Drawing2D.Matrix()
                            ' The top layer is aimed from the player's point (Jiki + 25) toward
                            ' this enemy's centre (+15), converted from radians to degrees and
                            ' offset by 90. Example: enemy directly above the player gives dx = 0
                            ' and dy < 0, so Atan2 is -90° and the rotation is 0. An enemy level
                            ' with the player and to its right gives dx > 0 and dy = 0, so the
                            ' rotation is 90°.
                            rM.RotateAt(90 + (Math.Atan2(((ch_Teki1_1_Py(T) + 15) - (ch_Jiki1_1_Py + 25)), ((ch_Teki1_1_Px(T) + 15) - (ch_Jiki1_1_Px + 25))) * 180) / Math.PI, New Point(ch_Teki1_1_Px(T) + 15, ch_Teki1_1_Py(T) + 15))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = rM
                            '敵表示０１：コウモリ３－翼０１（１５フレーム）
                            If ch_Teki1_1_Rt1_7(T) >= 1 And ch_Teki1_1_Rt1_7(T) <= 73 Then
                                For w1 = 0 To 32 * 1
                                    '(0~(画像数-1))で区切る
                                Next
                            End If
                            If ch_Teki1_1_Rt1_7(T) >= 74 And ch_Teki1_1_Rt1_7(T) <= 90 Then
                                For w1 = 0 To 32 * 1
                                    '(0~(画像数-1))で区切る
                                Next
                            End If
                            '敵表示０１：コウモリ３－翼０１（リバース）（１７３フレーム）
                            If ch_Teki1_1_Rt1_8(T) >= 91 And ch_Teki1_1_Rt1_8(T) <= 163 Then
                                For w1 = 0 To 32 * 1
                                    '(0~(画像数-1))で区切る
                                Next
                            End If
                            If ch_Teki1_1_Rt1_8(T) >= 164 And ch_Teki1_1_Rt1_8(T) <= 180 Then
                                For w1 = 0 To 32 * 1
                                    '(0~(画像数-1))で区切る
                                Next
                            End If
                            ' This top image is placed at (Px-15, Py-15), so it shares the body's
                            ' horizontal centre. It gets only the aiming rotation, since g was
                            ' recreated without Mr1_1.
                            g.DrawImage(PicTeki3_0_1_Hu1_0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 15, (ch_Teki1_1_Py(T) - 37 + 22)), New Size(60, 104)), New Rectangle(New Point(0, 0), New Size(60, 104)), GraphicsUnit.Pixel)
                            g.Dispose()
                            rM.Dispose()


                        End If
                    End If

                    '敵表示０１：飛行機
                    If T = 191 Or T = 194 Or T = 197 Or T = 200 Or T = 203 Or T = 206 Then

                        ' Slots with T mod 3 = 2 use the same set of m_Back_No values as the first
                        ' look.
                        If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 7 Or m_Back_No = 8 Or m_Back_No = 9 Or m_Back_No = 10 Then

                            rM = New Drawing2D.Matrix()
                            ' Same pivot as the other looks. The 50×90 body starts at (Px-10,
                            ' Py-30), so its centre is again (Px+15, Py+15).
                            rM.RotateAt(0 + ch_Teki1_1_Mr1_1(T), New Point(ch_Teki1_1_Px(T) + 15, ch_Teki1_1_Py(T) + 15))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = rM

                            '敵表示０１：飛行機１本体
                            g.DrawImage(PicTeki1_0_1_Hd1_0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 10, ch_Teki1_1_Py(T) - 30), New Size(50, 90)), New Rectangle(New Point(0, 0), New Size(50, 90)), GraphicsUnit.Pixel)

                            g.Dispose()
                            rM.Dispose()
                            rM = New Drawing2D.Matrix()
                            ' The pivot works out to (Px+15, Py+15), the body's centre. The angle
                            ' is the negated Rt1_6, so this top layer turns opposite to the
                            ' missile's, which uses +Rt1_6. For m_Back_No 1 it moves 4° per
                            ' counted frame, a full turn per cycle.
                            rM.RotateAt(0 - ch_Teki1_1_Rt1_6(T), New Point(ch_Teki1_1_Px(T) + (-5 + 20), ch_Teki1_1_Py(T) + (-17 + (12 * 1)) + 20))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = rM
                            '敵表示０１：飛行機１－翼０１（６６フレーム）
                            If ch_Teki1_1_Rt1_7(T) >= 1 And ch_Teki1_1_Rt1_7(T) <= 65 Then
                                For w1 = 0 To 32 * 1
                                    '(0~(画像数-1))で区切る
                                Next
                            End If
                            If ch_Teki1_1_Rt1_7(T) >= 66 And ch_Teki1_1_Rt1_7(T) <= 90 Then
                                For w1 = 0 To 32 * 1
                                    '(0~(画像数-1))で区切る
                                Next
                            End If
                            '敵表示０１：飛行機１－翼０１（リバース）（９１フレーム）
                            If ch_Teki1_1_Rt1_8(T) >= 91 And ch_Teki1_1_Rt1_8(T) <= 155 Then
                                For w1 = 0 To 32 * 1
                                    '(0~(画像数-1))で区切る
                                Next
                            End If
                            If ch_Teki1_1_Rt1_8(T) >= 156 And ch_Teki1_1_Rt1_8(T) <= 180 Then
                                For w1 = 0 To 32 * 1
                                    '(0~(画像数-1))で区切る
                                Next
                            End If
                            ' The 40×64 top image starts at (Px-5, Py-5), so it is horizontally
                            ' centred on the pivot at Px+15.
                            g.DrawImage(PicTeki1_0_1_Hu1_0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 5, (ch_Teki1_1_Py(T) - 17 + 12)), New Size(40, 64)), New Rectangle(New Point(0, 0), New Size(40, 64)), GraphicsUnit.Pixel)

                            '敵表示０１：飛行機１－アイテム（F）
                            If m_Back_No = 70 Then
                                If ch_Teki1_1_Rt1_7(T) >= 1 And ch_Teki1_1_Rt1_7(T) <= 65 Then
                                    For w2 = 0 To 32 * 1
                                        '(0~(画像数-1))で区切る
                                        g.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Px(T) + (-5 + (-20 + (-0.7 * ch_Teki1_1_Rt1_2(T)))) + (-(w2 ^ 2)) + 10), CInt(ch_Teki1_1_Py(T) + (-5 + (-16 + w2 * (1 * (1 * ch_Teki1_1_Rt1_7(T)))))) + (23 + 15)), New Size(20, 40)), New Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)
                                    Next
                                End If
                                If ch_Teki1_1_Rt1_7(T) >= 66 And ch_Teki1_1_Rt1_7(T) <= 90 Then
                                    For w2 = 0 To 32 * 1
                                        '(0~(画像数-1))で区切る
                                        g.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New Rectangle(New Point(CInt((ch_Teki1_1_Px(T) + (-5 + (-20 + (-0.7 * ch_Teki1_1_Rt1_2(T))))) + (-(w2 ^ 2)) + 10 + (0.5 * (ch_Teki1_1_Rt1_7(T) - 66))), CInt((ch_Teki1_1_Py(T) + (-5 + (-16 + w2 * (1 * (1 * 65))))) - (w2 * (1 * (1 * (ch_Teki1_1_Rt1_7(T) - 66))))) + (23 + 15)), New Size((20 + 4) - (ch_Teki1_1_Rt1_7(T) - 66), 40)), New Rectangle(New Point(0, 0), New Size(20 + 4, 40)), GraphicsUnit.Pixel)
                                    Next
                                End If

                                If ch_Teki1_1_Rt1_8(T) >= 91 And ch_Teki1_1_Rt1_8(T) <= 155 Then
                                    For w2 = 0 To 32 * 1
                                        '(0~(画像数-1))で区切る
                                        g.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Px(T) + (-5 + (-20 + (-0.7 * ch_Teki1_1_Rt1_2(T)))) + (-(w2 ^ 2)) + 10), CInt(ch_Teki1_1_Py(T) + (-5 + (-16 + w2 * (1 * (1 * (ch_Teki1_1_Rt1_8(T) - 91)))))) + (23 + 15)), New Size(20 + 4, 40)), New Rectangle(New Point(0, 0), New Size(20 + 4, 40)), GraphicsUnit.Pixel)
                                    Next
                                End If
                                If ch_Teki1_1_Rt1_8(T) >= 156 And ch_Teki1_1_Rt1_8(T) <= 180 Then
                                    For w2 = 0 To 32 * 1
                                        '(0~(画像数-1))で区切る
                                        g.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New Rectangle(New Point(CInt((ch_Teki1_1_Px(T) + (-5 + (-20 + (-0.7 * ch_Teki1_1_Rt1_2(T))))) + (-(w2 ^ 2)) + 10 + (0.5 * (ch_Teki1_1_Rt1_8(T) - 156))), CInt((ch_Teki1_1_Py(T) + (-5 + (-16 + w2 * (1 * (1 * 155))))) - (w2 * (1 * (1 * (ch_Teki1_1_Rt1_8(T) - 156))))) + (23 + 15)), New Size((20 + 4) - (ch_Teki1_1_Rt1_8(T) - 156), 40)), New Rectangle(New Point(0, 0), New Size(20 + 4, 40)), GraphicsUnit.Pixel)
                                    Next
                                End If

                                '反対
                                If ch_Teki1_1_Rt1_7(T) >= 1 And ch_Teki1_1_Rt1_7(T) <= 65 Then
                                    For w2 = 0 To 32 * 1
                                        '(0~(画像数-1))で区切る
                                        g.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Px(T) + (-5 + (20 + (0.7 * ch_Teki1_1_Rt1_2(T)))) + (-(w2 ^ 2)) + 10), CInt(ch_Teki1_1_Py(T) + (-5 + (-16 + w2 * (1 * (1 * ch_Teki1_1_Rt1_7(T)))))) + (23 + 15)), New Size(20, 40)), New Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)
                                    Next
                                End If
                                If ch_Teki1_1_Rt1_7(T) >= 66 And ch_Teki1_1_Rt1_7(T) <= 90 Then
                                    For w2 = 0 To 32 * 1
                                        '(0~(画像数-1))で区切る
                                        g.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New Rectangle(New Point(CInt((ch_Teki1_1_Px(T) + (-5 + (20 + (0.7 * ch_Teki1_1_Rt1_2(T))))) + (-(w2 ^ 2)) + 10 + (0.5 * (ch_Teki1_1_Rt1_7(T) - 66))), CInt((ch_Teki1_1_Py(T) + (-5 + (-16 + w2 * (1 * (1 * 65))))) - (w2 * (1 * (1 * (ch_Teki1_1_Rt1_7(T) - 66))))) + (23 + 15)), New Size((20 + 4) - (ch_Teki1_1_Rt1_7(T) - 66), 40)), New Rectangle(New Point(0, 0), New Size(20 + 4, 40)), GraphicsUnit.Pixel)
                                    Next
                                End If

                                If ch_Teki1_1_Rt1_8(T) >= 91 And ch_Teki1_1_Rt1_8(T) <= 155 Then
                                    For w2 = 0 To 32 * 1
                                        '(0~(画像数-1))で区切る
                                        g.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Px(T) + (-5 + (20 + (0.7 * ch_Teki1_1_Rt1_2(T)))) + (-(w2 ^ 2)) + 10), CInt(ch_Teki1_1_Py(T) + (-5 + (-16 + w2 * (1 * (1 * (ch_Teki1_1_Rt1_8(T) - 91)))))) + (23 + 15)), New Size(20 + 4, 40)), New Rectangle(New Point(0, 0), New Size(20 + 4, 40)), GraphicsUnit.Pixel)
                                    Next
                                End If
                                If ch_Teki1_1_Rt1_8(T) >= 156 And ch_Teki1_1_Rt1_8(T) <= 180 Then
                                    For w2 = 0 To 32 * 1
                                        '(0~(画像数-1))で区切る
                                        g.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New Rectangle(New Point(CInt((ch_Teki1_1_Px(T) + (-5 + (20 + (0.7 * ch_Teki1_1_Rt1_2(T))))) + (-(w2 ^ 2)) + 10 + (0.5 * (ch_Teki1_1_Rt1_8(T) - 156))), CInt((ch_Teki1_1_Py(T) + (-5 + (-16 + w2 * (1 * (1 * 155))))) - (w2 * (1 * (1 * (ch_Teki1_1_Rt1_8(T) - 156))))) + (23 + 15)), New Size((20 + 4) - (ch_Teki1_1_Rt1_8(T) - 156), 40)), New Rectangle(New Point(0, 0), New Size(20 + 4, 40)), GraphicsUnit.Pixel)
                                    Next
                                End If
                                '反対

                                g.DrawImage(PicTeki1_0_1.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Px(T) + (-5 + (-20 + (-0.7 * ch_Teki1_1_Rt1_2(T))))), CInt(ch_Teki1_1_Py(T) + (-5 + (-16)))), New Size(20 + 20, 40)), New Rectangle(New Point(0, 0), New Size(20 + 20, 40)), GraphicsUnit.Pixel)
                                g.DrawImage(PicTeki1_0_1.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Px(T) + (-5 + (+20 + (+0.7 * ch_Teki1_1_Rt1_2(T))))), CInt(ch_Teki1_1_Py(T) + (-5 + (-16)))), New Size(20 + 20, 40)), New Rectangle(New Point(0, 0), New Size(20 + 20, 40)), GraphicsUnit.Pixel)

                            End If
                            ' These release the top-layer Graphics and matrix after the m_Back_No
                            ' = 70 block. They run whether or not that block drew anything.
                            g.Dispose()
                            rM.Dispose()

                        End If
                    End If

                    '敵表示０１:ミサイル
                    If T = 192 Or T = 195 Or T = 198 Or T = 201 Or T = 204 Or T = 207 Then
                        ' Slots with T mod 3 = 0 draw under the same m_Back_No values as the other
                        ' two looks.
                        If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 7 Or m_Back_No = 8 Or m_Back_No = 9 Or m_Back_No = 10 Then

                            rM = New Drawing2D.Matrix()
                            ' The 60×100 body drawn below starts at (Px-15, Py-35), so it is
                            ' centred on this pivot too.
                            rM.RotateAt(0 + ch_Teki1_1_Mr1_1(T), New Point(ch_Teki1_1_Px(T) + 15, ch_Teki1_1_Py(T) + 15))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = rM


                            '敵表示０１:ミサイル
                            g.DrawImage(PicTeki2_0_1_Hd1_0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 15, ch_Teki1_1_Py(T) - 35), New Size(60, 100)), New Rectangle(New Point(0, 0), New Size(60, 100)), GraphicsUnit.Pixel)


                            g.Dispose()
                            rM.Dispose()
                            rM = New Drawing2D.Matrix()
                            ' The pivot again reduces to (Px+15, Py+15). The positive Rt1_6 turns
                            ' this layer the opposite way to the airplane's top layer.
                            rM.RotateAt(ch_Teki1_1_Rt1_6(T), New Point(ch_Teki1_1_Px(T) + (-10 + 25), ch_Teki1_1_Py(T) + (-25 + (15 * 1)) + 25))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = rM
                            '敵表示０１：ミサイル－翼０１（６６フレーム）
                            If ch_Teki1_1_Rt1_7(T) >= 1 And ch_Teki1_1_Rt1_7(T) <= 73 Then
                                For w1 = 0 To 32 * 1
                                    '(0~(画像数-1))で区切る
                                Next
                            End If
                            If ch_Teki1_1_Rt1_7(T) >= 74 And ch_Teki1_1_Rt1_7(T) <= 90 Then
                                For w1 = 0 To 32 * 1
                                    '(0~(画像数-1))で区切る
                                Next
                            End If
                            '敵表示０１：ミサイル－翼０１（リバース）（９１フレーム）
                            If ch_Teki1_1_Rt1_8(T) >= 91 And ch_Teki1_1_Rt1_8(T) <= 163 Then
                                For w1 = 0 To 32 * 1
                                    '(0~(画像数-1))で区切る
                                Next
                            End If
                            If ch_Teki1_1_Rt1_8(T) >= 164 And ch_Teki1_1_Rt1_8(T) <= 180 Then
                                For w1 = 0 To 32 * 1
                                    '(0~(画像数-1))で区切る
                                Next
                            End If
                            ' The 50×80 top image at (Px-10, Py-10) is horizontally centred on the
                            ' pivot.
                            g.DrawImage(PicTeki2_0_1_Hu1_0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(T) - 10, ch_Teki1_1_Py(T) - 25 + 15), New Size(50, 80)), New Rectangle(New Point(0, 0), New Size(50, 80)), GraphicsUnit.Pixel)
                            g.Dispose()
                            rM.Dispose()

                        End If
                    End If

                End If

                ' This test is separate from the BonBon = 0 branch, and that branch never changes
                ' BonBon, so at most one of them runs per slot per frame. Negative values enter
                ' neither. Dx and Dy are zeroed on every frame of this phase.
                If ch_Teki1_1_BonBon(T) > 0 Then
                    ch_Teki1_1_Dx(T) = 0
                    ch_Teki1_1_Dy(T) = 0
                    ch_Teki1_1_BonBon_Cnt(T) += 1
                    ' The phase ends on the first frame the counter is at 22 (32 - 10) or more.
                    If ch_Teki1_1_BonBon_Cnt(T) >= 32 - 10 Then
                        ' "/" gives a Double that is rounded back to Integer. With Screen_Width = 511, 481
                        ' / 2 = 240.5 becomes 240, since halves round to even.
                        ch_Teki1_1_Px(T) = (Screen_Width - 30) / 2
                        ' -2550 is far outside the draw range's -30 lower bound. With Active set
                        ' to 0 below, this loop skips the slot entirely until Active is 1 again.
                        ch_Teki1_1_Py(T) = -2550
                        ch_Teki1_1_Mrt1_1(T) = 0 '敵移動パターン１－１用
                        ch_Teki1_1_Mr1_1(T) = 0 '敵移動パターン１－１用
                        ch_Teki1_1_BonBon_Cnt(T) = 23 '敵ボンボンカウンタ
                        ch_Teki1_1_BonBon(T) = 0 '敵ボンボン中(0-1-OK)
                        ch_Teki1_1_Active(T) = 0 '敵起動中
                        ' The reward grows with the slot index: T = 190 adds 32 × 191 = 6112, and
                        ' T = 207 adds 32 × 208 = 6656.
                        m_Score += 32 * (1 + T)
                        m_Gekituisuu += 1
                    End If
                End If


            End If

        Next T
        '敵表示おわり
    End Sub

End Class
