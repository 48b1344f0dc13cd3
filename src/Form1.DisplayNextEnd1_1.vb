' Draws one frame of an ending animation onto a caller-supplied bitmap, but only when m_Back_No is
' 10. m_GameTime picks one of five back-to-back phases. Each phase draws the left and right 274 x
' 240 halves of PicNextEnd1_1.Image side by side around the screen centre. The halves grow from
' nothing, hold, spin one full turn in opposite directions, hold again, then shrink toward their
' centres. Every draw opens its own Graphics on CanvasWork and disposes it, so a rotation set for
' one draw stays on that Graphics.
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナによって生成されたコード "

#End Region

#Region "画面描画 ステージ別分別 Next End1_1"
    ''' <summary>
    ''' The method only adds to CanvasWork and never clears it, so whatever is already on the bitmap
    ''' stays underneath. Outside the phase windows nothing is drawn at all.
    ''' </summary>
    Public Sub DisplayNextEnd1_1(ByVal CanvasWork As Bitmap)

        ' For any other m_Back_No this method draws nothing, even when m_GameTime falls inside a
        ' window.
        If m_Back_No = 10 Then
            Dim Step110_time As Integer
            ' Every window below is offset by this value. With 4310 the animation runs from
            ' m_GameTime 8420 through 8640. The windows touch without gaps or overlaps, so on each
            ' tick in that span exactly one phase draws each half.
            Step110_time = 4270 + 40
            'スタートキー押下後　ゲーム全体時間開始 End1用

            '粉々の塊が　回転しながら落ちて行き　左下まで行って　消える
            If m_GameTime >= (4110 + Step110_time) And m_GameTime <= (4129 + Step110_time) Then
                '色のない４個で消えていくパーツ　左上
                Dim g1 As Graphics = Graphics.FromImage(CanvasWork)
                ' Width grows by 13.7 and height by 12 per tick. The corner moves back by half of
                ' that, so the half stays centred on (Screen_Width - 274) / 2, Screen_Height / 2. It starts at zero
                ' size and reaches 260 x 228 at the last tick, then the hold phase snaps to 274 x
                ' 240.
                g1.DrawImage(PicNextEnd1_1.Image, New Rectangle(New Point(((Screen_Width - 274) / 2 - 137) + 137 - 6.85 * (m_GameTime - (4110 + Step110_time)), ((Screen_Height - 240) / 2 + 120) - 6 * (m_GameTime - (4110 + Step110_time))), New _
                            Size(13.7 * (m_GameTime - (4110 + Step110_time)), 12 * (m_GameTime - (4110 + Step110_time)))), New Rectangle(New Point(0, 0), New Size(274, 240)), GraphicsUnit.Pixel)
                ' Fractional positions and sizes are rounded to whole pixels when Point and Size
                ' take them. At t = 5, for example, the half is 68.5 x 60, which becomes 68 or 69
                ' wide.
                g1.Dispose()
            End If
            ' This hold runs from ticks 20 to 59 after the start. The left half sits at full size
            ' with its right edge on Screen_Width / 2. With Screen_Width 548, for example, it
            ' spans x 0 to 274.
            If m_GameTime >= (4130 + Step110_time) And m_GameTime <= (4169 + Step110_time) Then
                '色を付けた４個くらいの破片が　その後パタパタとクルクル回りながら落ちて行く
                '色がある左上４個
                Dim g1 As Graphics = Graphics.FromImage(CanvasWork)
                g1.DrawImage(PicNextEnd1_1.Image, New Rectangle(New Point(((Screen_Width - 274) / 2 - 137), (Screen_Height - 240) / 2), New Size(274, 240)), _
                    New Rectangle(New Point(0, 0), New Size(274, 240)), GraphicsUnit.Pixel)
                g1.Dispose()
            End If
            If m_GameTime >= (4170 + Step110_time) And m_GameTime <= (4270 + Step110_time) Then
                '色を付けた４個くらいの破片が　その後パタパタとクルクル回りながら落ちて行く
                '色がある左上４個
                Dim mtx As Matrix = New Matrix()
                ' 3.6 degrees per tick over 100 ticks makes exactly -360 degrees, so the half ends
                ' upright and matches the next hold phase. The pivot Screen_Width / 4 equals the half's
                ' centre only when Screen_Width is 548.
                mtx.RotateAt(-3.6 * (m_GameTime - (4170 + Step110_time)), New Point((Screen_Width) / 4, (Screen_Height) / 2))
                Dim g1 As Graphics = Graphics.FromImage(CanvasWork)
                ' The rotation applies only to this Graphics, so it turns just the one DrawImage
                ' call below.
                g1.Transform = mtx
                g1.DrawImage(PicNextEnd1_1.Image, New Rectangle(New Point(((Screen_Width - 274) / 2 - 137), (Screen_Height - 240) / 2), New Size(274, 240)), _
                    New Rectangle(New Point(0, 0), New Size(274, 240)), GraphicsUnit.Pixel)
                g1.Dispose()
                mtx.Dispose()
            End If
            ' This second hold is drawn exactly like the first. It keeps the half still from the
            ' tick after the spin ends until the shrink begins.
            If m_GameTime >= (4271 + Step110_time) And m_GameTime <= (4310 + Step110_time) Then
                '色を付けた４個くらいの破片が　その後パタパタとクルクル回りながら落ちて行く
                '色がある左上４個
                Dim g1 As Graphics = Graphics.FromImage(CanvasWork)
                g1.DrawImage(PicNextEnd1_1.Image, New Rectangle(New Point(((Screen_Width - 274) / 2 - 137), (Screen_Height - 240) / 2), New Size(274, 240)), _
                    New Rectangle(New Point(0, 0), New Size(274, 240)), GraphicsUnit.Pixel)
                g1.Dispose()
            End If
            ' In the shrink phase the corner moves in by half of the size lost, so the centre
            ' stays fixed. At t = 10 the half is 137 x 120, drawn 68.5, 60 in from its full-size
            ' corner. The window ends at t = 19, so the last frame is still about 14 x 12 pixels.
            ' The half then simply stops being drawn.
            If m_GameTime >= (4311 + Step110_time) And m_GameTime <= (4330 + Step110_time) Then
                'その後四角い形が　拡大しながら落ちて行き　消えていく
                '色がある左上４個
                Dim g1 As Graphics = Graphics.FromImage(CanvasWork)
                g1.DrawImage(PicNextEnd1_1.Image, New Rectangle(New Point(((Screen_Width - 274) / 2 - 137) + 6.85 * (m_GameTime - (4311 + Step110_time)), (Screen_Height - 240) / 2 + 6 * (m_GameTime - (4311 + Step110_time))), New _
                            Size(274 - 13.7 * (m_GameTime - (4311 + Step110_time)), 240 - 12 * (m_GameTime - (4311 + Step110_time)))), New Rectangle(New Point(0, 0), _
                        New Size(274, 240)), GraphicsUnit.Pixel)
                g1.Dispose()
            End If

            '粉々の塊が　回転しながら落ちて行き　右下まで行って　消える
            If m_GameTime >= (4110 + Step110_time) And m_GameTime <= (4129 + Step110_time) Then
                '色のない４個で消えていくパーツ　右下
                Dim g1 As Graphics = Graphics.FromImage(CanvasWork)
                ' The right half reads source columns 274 to 547, so the image must be at least
                ' 548 pixels wide. Its grow phase mirrors the left half's around the centre
                ' Screen_Width / 2 + 137. That puts the two halves edge to edge, together showing
                ' the whole 548-pixel picture.
                g1.DrawImage(PicNextEnd1_1.Image, New Rectangle(New Point(((Screen_Width - 274) / 2 + 137) + 137 - 6.85 * (m_GameTime - (4110 + Step110_time)), ((Screen_Height - 240) / 2 + 120) - 6 * (m_GameTime - (4110 + Step110_time))), New _
                            Size(13.7 * (m_GameTime - (4110 + Step110_time)), 12 * (m_GameTime - (4110 + Step110_time)))), New Rectangle(New Point(274, 0), New Size(274, 240)), GraphicsUnit.Pixel)
                g1.Dispose()
            End If
            If m_GameTime >= (4130 + Step110_time) And m_GameTime <= (4169 + Step110_time) Then
                '色を付けた４個くらいの破片が　その後パタパタとクルクル回りながら落ちて行く
                '色がある右下４個
                Dim g1 As Graphics = Graphics.FromImage(CanvasWork)
                ' Its left edge sits at Screen_Width / 2, directly against the left half's right
                ' edge.
                g1.DrawImage(PicNextEnd1_1.Image, New Rectangle(New Point(((Screen_Width - 274) / 2 + 137), (Screen_Height - 240) / 2), New Size(274, 240)), _
                    New Rectangle(New Point(274, 0), New Size(274, 240)), GraphicsUnit.Pixel)
                g1.Dispose()
            End If
            If m_GameTime >= (4170 + Step110_time) And m_GameTime <= (4270 + Step110_time) Then
                '色を付けた４個くらいの破片が　その後パタパタとクルクル回りながら落ちて行く
                '色がある右下４個
                Dim mtx As Matrix = New Matrix()
                ' The right half turns the opposite way. Its pivot Screen_Width * 3 / 4 equals its centre
                ' Screen_Width / 2 + 137 only when Screen_Width is 548.
                mtx.RotateAt(3.6 * (m_GameTime - (4170 + Step110_time)), New Point((Screen_Width) * 3 / 4, (Screen_Height) / 2))
                ' A fresh Graphics is created for each tick, so the rotation never builds up from
                ' one tick to the next. The angle comes only from the tick count.
                Dim g1 As Graphics = Graphics.FromImage(CanvasWork)
                g1.Transform = mtx
                g1.DrawImage(PicNextEnd1_1.Image, New Rectangle(New Point(((Screen_Width - 274) / 2 + 137), (Screen_Height - 240) / 2), New Size(274, 240)), _
                    New Rectangle(New Point(274, 0), New Size(274, 240)), GraphicsUnit.Pixel)
                g1.Dispose()
                mtx.Dispose()
            End If
            If m_GameTime >= (4271 + Step110_time) And m_GameTime <= (4310 + Step110_time) Then
                '色を付けた４個くらいの破片が　その後パタパタとクルクル回りながら落ちて行く
                '色がある右下４個
                Dim g1 As Graphics = Graphics.FromImage(CanvasWork)
                g1.DrawImage(PicNextEnd1_1.Image, New Rectangle(New Point(((Screen_Width - 274) / 2 + 137), (Screen_Height - 240) / 2), New Size(274, 240)), _
                    New Rectangle(New Point(274, 0), New Size(274, 240)), GraphicsUnit.Pixel)
                g1.Dispose()
            End If
            ' The right half shrinks toward its centre in the same way, over the same ticks, so
            ' both halves vanish on the same frame.
            If m_GameTime >= (4311 + Step110_time) And m_GameTime <= (4330 + Step110_time) Then
                'その後四角い形が　拡大しながら落ちて行き　消えていく
                '色がある右下４個
                Dim g1 As Graphics = Graphics.FromImage(CanvasWork)
                g1.DrawImage(PicNextEnd1_1.Image, New Rectangle(New Point(((Screen_Width - 274) / 2 + 137) + 6.85 * (m_GameTime - (4311 + Step110_time)), (Screen_Height - 240) / 2 + 6 * (m_GameTime - (4311 + Step110_time))), New _
                            Size(274 - 13.7 * (m_GameTime - (4311 + Step110_time)), 240 - 12 * (m_GameTime - (4311 + Step110_time)))), New Rectangle(New Point(274, 0), _
                        New Size(274, 240)), GraphicsUnit.Pixel)
                g1.Dispose()
            End If
        End If

    End Sub
#End Region

End Class
