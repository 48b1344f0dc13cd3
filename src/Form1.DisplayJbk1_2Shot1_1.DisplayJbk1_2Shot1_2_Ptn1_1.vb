' Draws the player's rotating shots and small burst particles onto a work bitmap, reading per-slot
' state from parallel form-level arrays indexed 0 to 79. DisplayJbk1_2Shot1_1 chooses, from the
' stage number m_Back_No and the clock m_GameTime, whether to pass the Wt1_1 slots to
' DisplayJbk1_2Shot1_1_Ptn1_1 or draw them itself from a taller 40×64 sheet, and then draws the
' burst particles. DisplayJbk1_2Shot1_2_Ptn1_1 does the same drawing for the separate Wt1_2
' arrays. When m_Jiki_No is 1 the sprite is drawn at full size, and when it is 2 or 3 the sprite
' is shrunk by the slot's Sz. Drawing also writes state back: a slot's Stf changes from 1 to 2
' once its overlay has been drawn.
Imports System.Drawing.Drawing2D
Imports System.Math


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナによって生成されたコード "


#End Region

    '単独パートの変数宣言

#Region " 変数宣言 "

    '変数宣言

    '相当重要な、炎用爆発独立処理変数
    '爆発


#End Region

#Region " 処理サブルーチン "

    '2003/5/9:プレーン弾発射処理

    Public Sub DisplayJbk1_2Shot1_1_Ptn1_1(ByVal CanvasWork As Bitmap)

        'ジャジャランガ、VB.NETは少し性能が出ているっぽいのか?
        'それでも、通常弾が全面に表示するとかなり厳しくなってくるm(._.)m
        '先日の再生面での縮小処理が多少効いているのかもしれない。

        '2003/6/7、アクティブ弾は表示実体を持ち更新は位置情報のみを行っていたが、
        '表示に必要なデータを全て更新する様に変更
        '今ならばまだ間に合う

        '2003/5/15:回転はしているが時間的に着弾の瞬間がわかるか?
        '回転していると着弾が分かり難い

        If m_Jiki_No = 1 Then

            '2003/5/12 縦を離し5度ずつ回転させれば爆発と同じになるだろう

            Dim ch_Cnt As Integer
            ' Walks all 80 slots and skips any whose Active is not 1, so every slot array must
            ' hold at least 80 entries. If m_Jiki_No is not 1, 2 or 3, none of the branches runs
            ' and nothing is drawn.
            For ch_Cnt = 0 To 79

                ' Only Active = 1 counts as live; any other value leaves the slot undrawn.
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Active(ch_Cnt) = 1 Then

                    'X線弾を回転させる(â END

                    Dim ch_Matrix As New Drawing2D.Matrix
                    ' The angle is the slot's direction Dr in radians plus a quarter turn,
                    ' converted to degrees because RotateAt takes degrees: Dr = 0 gives 90°, and
                    ' Dr = PI/2 gives 180°. The pivot (Px+15, Py+15) is the centre of the 40×40
                    ' box that starts at (Px-5, Py-5).
                    ch_Matrix.RotateAt((PI / 2 + ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Cnt)) * 180 / PI, New Point(ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 15, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) + 15))

                    Dim gh As Graphics
                    ' A new Graphics is made for each slot, so each one starts from the identity
                    ' transform and one shot's rotation never carries over to the next. The cost
                    ' is one Graphics and one Matrix per active shot per call.
                    gh = Graphics.FromImage(CanvasWork)
                    gh.Transform = ch_Matrix

                    ' The source frame is column No of a horizontal strip of 40×40 cells (x =
                    ' 40*No, y fixed at 0). No = 2, for example, reads x 80 to 119. No is a single
                    ' value, so every slot shows the same frame.
                    gh.DrawImage(Me.PicMyshot1y_R1_1.Image, New Rectangle(New Point(ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) - 5, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 5), New Size(40, 40)), New Rectangle(New Point(40 * ch_Jbk1_2_Shot1_1_3Wt1_1_No, 0 * 40), New Size(40, 40)), GraphicsUnit.Pixel)

                    ' The overlay needs both the global switch m_Shot_Stf_On = 1 and the slot's
                    ' own Stf = 1. It is drawn through the same rotated transform, so the three
                    ' streaks turn with the shot.
                    If m_Shot_Stf_On = 1 Then
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Stf(ch_Cnt) = 1 Then
                            ' The two 16×50 streaks sit 20 pixels apart, at Px+17 and Px-3. A
                            ' narrower 12×50 streak at Px+9 starts 6 pixels higher, at Py-16.
                            gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 7 + 10, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 10, 16, 50)
                            gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 7 - 10, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 10, 16, 50)
                            gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 9, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 10 - 6, 12, 50)
                            ' Setting Stf to 2 makes the overlay last a single frame. Later calls
                            ' see 2 and skip it until other code sets Stf back to 1.
                            ch_Jbk1_2_Shot1_1_3Wt1_1_Stf(ch_Cnt) = 2
                        End If
                    End If
                    ' The Graphics is released first, then the Matrix that was assigned as its
                    ' transform.
                    gh.Dispose()
                    ch_Matrix.Dispose()

                    'X線弾の描画終了(â END

                End If
            Next
        End If

        '2003/6/5  新システム

        If m_Jiki_No = 2 Then

            ' The branches for m_Jiki_No 2 and 3 are identical; only branch 1 differs, because it
            ' ignores Sz.
            Dim ch_Cnt As Integer
            For ch_Cnt = 0 To 79

                If ch_Jbk1_2_Shot1_1_3Wt1_1_Active(ch_Cnt) = 1 Then

                    'X線弾を回転させる(â END

                    Dim ch_Matrix As New Drawing2D.Matrix
                    ch_Matrix.RotateAt((PI / 2 + ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Cnt)) * 180 / PI, New Point(ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 15, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) + 15))

                    Dim gh As Graphics
                    gh = Graphics.FromImage(CanvasWork)
                    gh.Transform = ch_Matrix

                    ' Sz shrinks the box by Sz in each dimension and moves its corner by half of
                    ' Sz, so the centre stays on the pivot (Px+15, Py+15). With Px = 100 and Sz =
                    ' 10, x = 100 and width = 30, so the centre is 115. CInt rounds halves to
                    ' even, so with an odd Sz such as 3, the value 96.5 becomes 96.
                    gh.DrawImage(Me.PicMyshot1y_R1_1.Image, New Rectangle(New Point(CInt(ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) - 5 + 0.5 * ch_Jbk1_2_Shot1_1_3Wt1_1_Sz(ch_Cnt)), CInt(ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 5 + 0.5 * ch_Jbk1_2_Shot1_1_3Wt1_1_Sz(ch_Cnt))), New Size(40 - ch_Jbk1_2_Shot1_1_3Wt1_1_Sz(ch_Cnt), 40 - ch_Jbk1_2_Shot1_1_3Wt1_1_Sz(ch_Cnt))), New Rectangle(New Point(40 * ch_Jbk1_2_Shot1_1_3Wt1_1_No, 0 * 40), New Size(40, 40)), GraphicsUnit.Pixel)

                    ' Same one-frame overlay rule as branch 1, using the same Stf array.
                    If m_Shot_Stf_On = 1 Then
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Stf(ch_Cnt) = 1 Then
                            gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 7 + 10, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 10, 16, 50)
                            gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 7 - 10, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 10, 16, 50)
                            gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 9, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 10 - 6, 12, 50)
                            ch_Jbk1_2_Shot1_1_3Wt1_1_Stf(ch_Cnt) = 2
                        End If
                    End If

                    gh.Dispose()
                    ch_Matrix.Dispose()

                    'X線弾の描画終了(â END

                End If
            Next

        End If

        '2003/6/5  新システム

        If m_Jiki_No = 3 Then

            Dim ch_Cnt As Integer
            For ch_Cnt = 0 To 79

                If ch_Jbk1_2_Shot1_1_3Wt1_1_Active(ch_Cnt) = 1 Then

                    'X線弾を回転させる(â END

                    Dim ch_Matrix As New Drawing2D.Matrix
                    ch_Matrix.RotateAt((PI / 2 + ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Cnt)) * 180 / PI, New Point(ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 15, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) + 15))

                    Dim gh As Graphics
                    gh = Graphics.FromImage(CanvasWork)
                    gh.Transform = ch_Matrix

                    gh.DrawImage(Me.PicMyshot1y_R1_1.Image, New Rectangle(New Point(CInt(ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) - 5 + 0.5 * ch_Jbk1_2_Shot1_1_3Wt1_1_Sz(ch_Cnt)), CInt(ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 5 + 0.5 * ch_Jbk1_2_Shot1_1_3Wt1_1_Sz(ch_Cnt))), New Size(40 - ch_Jbk1_2_Shot1_1_3Wt1_1_Sz(ch_Cnt), 40 - ch_Jbk1_2_Shot1_1_3Wt1_1_Sz(ch_Cnt))), New Rectangle(New Point(40 * ch_Jbk1_2_Shot1_1_3Wt1_1_No, 0 * 40), New Size(40, 40)), GraphicsUnit.Pixel)

                    If m_Shot_Stf_On = 1 Then
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Stf(ch_Cnt) = 1 Then
                            gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 7 + 10, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 10, 16, 50)
                            gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 7 - 10, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 10, 16, 50)
                            gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 9, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 10 - 6, 12, 50)
                            ch_Jbk1_2_Shot1_1_3Wt1_1_Stf(ch_Cnt) = 2
                        End If
                    End If

                    gh.Dispose()
                    ch_Matrix.Dispose()

                    'X線弾の描画終了(â END

                End If
            Next

        End If


    End Sub

    '2003/5/9:プレーン弾発射処理

    Public Sub DisplayJbk1_2Shot1_1(ByVal CanvasWork As Bitmap)

        ' Stages 1, 3, 5, 7, 9 and 10 use the 40×40 frames for the whole window from 201 to 4000,
        ' with both bounds inclusive. Outside that window this block draws no Wt1_1 shots.
        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then
            If m_GameTime >= 201 And m_GameTime <= 4000 Then
                '敵弾表示処理
                DisplayJbk1_2Shot1_1_Ptn1_1(CanvasWork)
            End If
        End If

        ' Stage 10 is left out here, since it uses the block above for the whole window.
        If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then

            ' Even stages switch sheets at a boundary. From 201 to 1300 they go through Ptn1_1
            ' with 40×40 frames, and from 1301 to 4000 they are drawn inline with 40×64 frames.
            ' The ranges do not overlap, so each active slot is drawn once per call.
            If m_GameTime >= 201 And m_GameTime <= 1300 Then
                '敵弾表示処理
                DisplayJbk1_2Shot1_1_Ptn1_1(CanvasWork)
            End If

            If m_GameTime >= 1301 And m_GameTime <= 4000 Then

                '2003/6/5  新システム

                If m_Jiki_No = 1 Then

                    '2003/5/12 縦を離し5度ずつ回転させれば爆発と同じになるだろう

                    Dim ch_Cnt As Integer
                    ' Same slot walk as in Ptn1_1, but using the tall sheet. Branch 1 ignores Sz
                    ' here as well.
                    For ch_Cnt = 0 To 79

                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Active(ch_Cnt) = 1 Then

                            'X線弾を回転させる(â END

                            Dim ch_Matrix As New Drawing2D.Matrix
                            ch_Matrix.RotateAt((PI / 2 + ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Cnt)) * 180 / PI, New Point(ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 15, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) + 15))

                            Dim gh As Graphics
                            gh = Graphics.FromImage(CanvasWork)
                            gh.Transform = ch_Matrix

                            ' Source and destination are 40 wide and 64 tall. Columns still step
                            ' by 40 (x = 40*No) and y stays 0. The pivot keeps the +15 offset on
                            ' both axes, so the tall box reaches well below it, from Py-5 to
                            ' Py+59.
                            gh.DrawImage(Me.PicMyshot1y_R1_1_e1_1.Image, New Rectangle(New Point(ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) - 5, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 5), New Size(40, 64)), New Rectangle(New Point(40 * ch_Jbk1_2_Shot1_1_3Wt1_1_No, 0 * 40), New Size(40, 64)), GraphicsUnit.Pixel)


                            If m_Shot_Stf_On = 1 Then
                                If ch_Jbk1_2_Shot1_1_3Wt1_1_Stf(ch_Cnt) = 1 Then
                                    gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 7 + 10, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 10, 16, 50)
                                    gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 7 - 10, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 10, 16, 50)
                                    gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 9, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 10 - 6, 12, 50)
                                    ch_Jbk1_2_Shot1_1_3Wt1_1_Stf(ch_Cnt) = 2
                                End If
                            End If

                            gh.Dispose()
                            ch_Matrix.Dispose()

                            'X線弾の描画終了(â END

                        End If
                    Next
                End If


                ' The branches for m_Jiki_No 2 and 3 below are identical to each other.
                If m_Jiki_No = 2 Then

                    Dim ch_Cnt As Integer
                    For ch_Cnt = 0 To 79

                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Active(ch_Cnt) = 1 Then

                            'X線弾を回転させる(â END

                            Dim ch_Matrix As New Drawing2D.Matrix
                            ch_Matrix.RotateAt((PI / 2 + ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Cnt)) * 180 / PI, New Point(ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 15, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) + 15))

                            Dim gh As Graphics
                            gh = Graphics.FromImage(CanvasWork)
                            gh.Transform = ch_Matrix

                            ' The width 40-Sz stays centred on Px+15, but the height 64-Sz centres
                            ' on Py+27 (Py-5+Sz/2+(64-Sz)/2), which is below the pivot at Py+15.
                            ' With Sz = 8, the box starts at (Px-1, Py-1) and measures 32×56.
                            gh.DrawImage(Me.PicMyshot1y_R1_1_e1_1.Image, New Rectangle(New Point(CInt(ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) - 5 + 0.5 * ch_Jbk1_2_Shot1_1_3Wt1_1_Sz(ch_Cnt)), CInt(ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 5 + 0.5 * ch_Jbk1_2_Shot1_1_3Wt1_1_Sz(ch_Cnt))), New Size(40 - ch_Jbk1_2_Shot1_1_3Wt1_1_Sz(ch_Cnt), 64 - ch_Jbk1_2_Shot1_1_3Wt1_1_Sz(ch_Cnt))), New Rectangle(New Point(40 * ch_Jbk1_2_Shot1_1_3Wt1_1_No, 0 * 40), New Size(40, 64)), GraphicsUnit.Pixel)

                            If m_Shot_Stf_On = 1 Then
                                If ch_Jbk1_2_Shot1_1_3Wt1_1_Stf(ch_Cnt) = 1 Then
                                    gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 7 + 10, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 10, 16, 50)
                                    gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 7 - 10, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 10, 16, 50)
                                    gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 9, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 10 - 6, 12, 50)
                                    ch_Jbk1_2_Shot1_1_3Wt1_1_Stf(ch_Cnt) = 2
                                End If
                            End If

                            gh.Dispose()
                            ch_Matrix.Dispose()

                            'X線弾の描画終了(â END

                        End If
                    Next

                End If

                '2003/6/5  新システム

                If m_Jiki_No = 3 Then

                    Dim ch_Cnt As Integer
                    For ch_Cnt = 0 To 79

                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Active(ch_Cnt) = 1 Then

                            'X線弾を回転させる(â END

                            Dim ch_Matrix As New Drawing2D.Matrix
                            ch_Matrix.RotateAt((PI / 2 + ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Cnt)) * 180 / PI, New Point(ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 15, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) + 15))

                            Dim gh As Graphics
                            gh = Graphics.FromImage(CanvasWork)
                            gh.Transform = ch_Matrix

                            ' Same tall-sheet sizing as the branch for m_Jiki_No 2.
                            gh.DrawImage(Me.PicMyshot1y_R1_1_e1_1.Image, New Rectangle(New Point(CInt(ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) - 5 + 0.5 * ch_Jbk1_2_Shot1_1_3Wt1_1_Sz(ch_Cnt)), CInt(ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 5 + 0.5 * ch_Jbk1_2_Shot1_1_3Wt1_1_Sz(ch_Cnt))), New Size(40 - ch_Jbk1_2_Shot1_1_3Wt1_1_Sz(ch_Cnt), 64 - ch_Jbk1_2_Shot1_1_3Wt1_1_Sz(ch_Cnt))), New Rectangle(New Point(40 * ch_Jbk1_2_Shot1_1_3Wt1_1_No, 0 * 40), New Size(40, 64)), GraphicsUnit.Pixel)

                            If m_Shot_Stf_On = 1 Then
                                If ch_Jbk1_2_Shot1_1_3Wt1_1_Stf(ch_Cnt) = 1 Then
                                    gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 7 + 10, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 10, 16, 50)
                                    gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 7 - 10, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 10, 16, 50)
                                    gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Cnt) + 9, ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Cnt) - 10 - 6, 12, 50)
                                    ch_Jbk1_2_Shot1_1_3Wt1_1_Stf(ch_Cnt) = 2
                                End If
                            End If

                            gh.Dispose()
                            ch_Matrix.Dispose()

                            'X線弾の描画終了(â END

                        End If
                    Next

                End If

            End If

        End If

        '敵爆発

        If m_GameTime >= 201 Then
            ' Particles are drawn only when the clock is past 200 and m_Teki_Bakuen_On is 1. They
            ' do not depend on the stage and are drawn after the shots, so they paint over them.
            If m_Teki_Bakuen_On = 1 Then
                Dim ch_Cnt1 As Integer
                Dim ch_Cnt2 As Integer
                Dim ch_Cnt3 As Integer
                ' Three-level table: enemy 0 to ch_Teki1_1_MAX inclusive, then 80 shots, then 4
                ' particles each. Every entry is checked on its own Active flag.
                For ch_Cnt1 = 0 To Form1.ch_Teki1_1_MAX
                    For ch_Cnt2 = 0 To 79
                        For ch_Cnt3 = 0 To 3
                            If ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Active(ch_Cnt1, ch_Cnt2, ch_Cnt3) = 1 Then
                                Dim gm22 As Graphics
                                ' A Graphics is created only for active particles and gets no
                                ' transform, so particles are drawn unrotated.
                                gm22 = Graphics.FromImage(CanvasWork)

                                ' Particle index k sets the size to 4+2k and the offset to -2-k,
                                ' which keeps each square centred on (Px, Py). For k = 0 the
                                ' square is 4×4 starting at Px-2; for k = 3 it is 10×10 starting
                                ' at Px-5.
                                gm22.DrawImage(Me.PicMyshot1ygr_s.Image, ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Px(ch_Cnt1, ch_Cnt2, ch_Cnt3) - 2 - ch_Cnt3, ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Py(ch_Cnt1, ch_Cnt2, ch_Cnt3) - 2 - ch_Cnt3, 4 + 2 * ch_Cnt3, 4 + 2 * ch_Cnt3)
                                gm22.Dispose()
                            End If
                        Next
                    Next
                Next

            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws the second group of shot slots the same way Ptn1_1 draws the first, reading the Wt1_2
    ''' arrays (Active, Dr, Px, Py, Sz, Stf and the single No). It always uses the 40×40 sheet. It
    ''' checks neither stage nor time, so the caller decides when it runs.
    ''' </summary>
    Public Sub DisplayJbk1_2Shot1_2_Ptn1_1(ByVal CanvasWork As Bitmap)

        If m_Jiki_No = 1 Then

            Dim ch_Cnt As Integer
            For ch_Cnt = 0 To 79

                ' Slots are tested only against the Wt1_2 Active array; Wt1_1 slots with the same
                ' index do not affect this loop.
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Active(ch_Cnt) = 1 Then

                    'X線弾を回転させる(â END

                    Dim ch_Matrix As New Drawing2D.Matrix
                    ' Same quarter-turn offset and (Px+15, Py+15) pivot as the Wt1_1 shots.
                    ch_Matrix.RotateAt((PI / 2 + ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(ch_Cnt)) * 180 / PI, New Point(ch_Jbk1_2_Shot1_1_3Wt1_2_Px(ch_Cnt) + 15, ch_Jbk1_2_Shot1_1_3Wt1_2_Py(ch_Cnt) + 15))

                    Dim gh As Graphics
                    gh = Graphics.FromImage(CanvasWork)
                    gh.Transform = ch_Matrix

                    ' Branch 1 draws at full 40×40 and ignores Sz.
                    gh.DrawImage(Me.PicMyshot1y_R1_1.Image, New Rectangle(New Point(ch_Jbk1_2_Shot1_1_3Wt1_2_Px(ch_Cnt) - 5, ch_Jbk1_2_Shot1_1_3Wt1_2_Py(ch_Cnt) - 5), New Size(40, 40)), New Rectangle(New Point(40 * ch_Jbk1_2_Shot1_1_3Wt1_2_No, 0 * 40), New Size(40, 40)), GraphicsUnit.Pixel)

                    If m_Shot_Stf_On = 1 Then
                        If ch_Jbk1_2_Shot1_1_3Wt1_2_Stf(ch_Cnt) = 1 Then
                            gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_2_Px(ch_Cnt) + 7 + 10, ch_Jbk1_2_Shot1_1_3Wt1_2_Py(ch_Cnt) - 10, 16, 50)
                            gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_2_Px(ch_Cnt) + 7 - 10, ch_Jbk1_2_Shot1_1_3Wt1_2_Py(ch_Cnt) - 10, 16, 50)
                            gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_2_Px(ch_Cnt) + 9, ch_Jbk1_2_Shot1_1_3Wt1_2_Py(ch_Cnt) - 10 - 6, 12, 50)
                            ' Writes back to the Wt1_2 Stf array, so the overlay state here is
                            ' kept separately from the Wt1_1 slots.
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Stf(ch_Cnt) = 2
                        End If
                    End If

                    gh.Dispose()
                    ch_Matrix.Dispose()

                    'X線弾の描画終了(â END

                End If
            Next
        End If

        ' The branches for m_Jiki_No 2 and 3 are identical to each other.
        If m_Jiki_No = 2 Then

            Dim ch_Cnt As Integer
            For ch_Cnt = 0 To 79

                If ch_Jbk1_2_Shot1_1_3Wt1_2_Active(ch_Cnt) = 1 Then

                    'X線弾を回転させる(â END

                    Dim ch_Matrix As New Drawing2D.Matrix
                    ch_Matrix.RotateAt((PI / 2 + ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(ch_Cnt)) * 180 / PI, New Point(ch_Jbk1_2_Shot1_1_3Wt1_2_Px(ch_Cnt) + 15, ch_Jbk1_2_Shot1_1_3Wt1_2_Py(ch_Cnt) + 15))

                    Dim gh As Graphics
                    gh = Graphics.FromImage(CanvasWork)
                    gh.Transform = ch_Matrix

                    ' The same Sz centring as in Ptn1_1: the box shrinks by Sz and moves by half
                    ' of Sz, so it stays centred on (Px+15, Py+15).
                    gh.DrawImage(Me.PicMyshot1y_R1_1.Image, New Rectangle(New Point(CInt(ch_Jbk1_2_Shot1_1_3Wt1_2_Px(ch_Cnt) - 5 + 0.5 * ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(ch_Cnt)), CInt(ch_Jbk1_2_Shot1_1_3Wt1_2_Py(ch_Cnt) - 5 + 0.5 * ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(ch_Cnt))), New Size(40 - ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(ch_Cnt), 40 - ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(ch_Cnt))), New Rectangle(New Point(40 * ch_Jbk1_2_Shot1_1_3Wt1_2_No, 0 * 40), New Size(40, 40)), GraphicsUnit.Pixel)

                    If m_Shot_Stf_On = 1 Then
                        If ch_Jbk1_2_Shot1_1_3Wt1_2_Stf(ch_Cnt) = 1 Then
                            gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_2_Px(ch_Cnt) + 7 + 10, ch_Jbk1_2_Shot1_1_3Wt1_2_Py(ch_Cnt) - 10, 16, 50)
                            gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_2_Px(ch_Cnt) + 7 - 10, ch_Jbk1_2_Shot1_1_3Wt1_2_Py(ch_Cnt) - 10, 16, 50)
                            gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_2_Px(ch_Cnt) + 9, ch_Jbk1_2_Shot1_1_3Wt1_2_Py(ch_Cnt) - 10 - 6, 12, 50)
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Stf(ch_Cnt) = 2
                        End If
                    End If

                    gh.Dispose()
                    ch_Matrix.Dispose()

                    'X線弾の描画終了(â END

                End If
            Next

        End If

        ' The same shrinking draw as branch 2, over the same Wt1_2 slots.
        If m_Jiki_No = 3 Then

            Dim ch_Cnt As Integer
            For ch_Cnt = 0 To 79

                If ch_Jbk1_2_Shot1_1_3Wt1_2_Active(ch_Cnt) = 1 Then

                    'X線弾を回転させる(â END

                    Dim ch_Matrix As New Drawing2D.Matrix
                    ch_Matrix.RotateAt((PI / 2 + ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(ch_Cnt)) * 180 / PI, New Point(ch_Jbk1_2_Shot1_1_3Wt1_2_Px(ch_Cnt) + 15, ch_Jbk1_2_Shot1_1_3Wt1_2_Py(ch_Cnt) + 15))

                    Dim gh As Graphics
                    gh = Graphics.FromImage(CanvasWork)
                    gh.Transform = ch_Matrix

                    ' With Sz = 0 this matches branch 1's full 40×40 box at (Px-5, Py-5).
                    gh.DrawImage(Me.PicMyshot1y_R1_1.Image, New Rectangle(New Point(CInt(ch_Jbk1_2_Shot1_1_3Wt1_2_Px(ch_Cnt) - 5 + 0.5 * ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(ch_Cnt)), CInt(ch_Jbk1_2_Shot1_1_3Wt1_2_Py(ch_Cnt) - 5 + 0.5 * ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(ch_Cnt))), New Size(40 - ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(ch_Cnt), 40 - ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(ch_Cnt))), New Rectangle(New Point(40 * ch_Jbk1_2_Shot1_1_3Wt1_2_No, 0 * 40), New Size(40, 40)), GraphicsUnit.Pixel)

                    If m_Shot_Stf_On = 1 Then
                        If ch_Jbk1_2_Shot1_1_3Wt1_2_Stf(ch_Cnt) = 1 Then
                            gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_2_Px(ch_Cnt) + 7 + 10, ch_Jbk1_2_Shot1_1_3Wt1_2_Py(ch_Cnt) - 10, 16, 50)
                            gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_2_Px(ch_Cnt) + 7 - 10, ch_Jbk1_2_Shot1_1_3Wt1_2_Py(ch_Cnt) - 10, 16, 50)
                            gh.DrawImage(Me.PicMyshot1yg.Image, ch_Jbk1_2_Shot1_1_3Wt1_2_Px(ch_Cnt) + 9, ch_Jbk1_2_Shot1_1_3Wt1_2_Py(ch_Cnt) - 10 - 6, 12, 50)
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Stf(ch_Cnt) = 2
                        End If
                    End If

                    gh.Dispose()
                    ch_Matrix.Dispose()

                    'X線弾の描画終了(â END

                End If
            Next

        End If

    End Sub

#End Region


End Class
