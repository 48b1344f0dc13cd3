' Draws two sets of player shot sprites onto a work bitmap supplied by the caller, with rotation,
' plus small unrotated debris squares. What gets drawn is chosen from form-level state: the stage
' number m_Back_No, the frame counter m_GameTime and the ship number m_Jiki_No. The per-shot data
' comes from form-level arrays of active flag, position, angle, size inset and overlay flag. Each
' entry method picks a stage and time window and either calls a pattern method or draws the tall
' 40x64 frames itself, then draws debris once m_GameTime reaches 201. The arrays are only read,
' except that each overlay flag is moved from 1 to 2 once its overlay has been drawn.
Option Explicit On
Imports System.Math
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Draws the shots held in the ch_Jbk1_2_Shot1_1_3Wt1_2 arrays for the current frame. Shots are
    ''' drawn only between frames 201 and 4000 inclusive, while the debris at the end has no upper
    ''' frame bound and keeps drawing after 4000.
    ''' </summary>
    Sub DisplayJbk1_2Shot1_2(ByVal CanvasWork As Bitmap)
        ' Stages 1, 3, 5, 7, 9 and 10 hand the whole window to the pattern method. A stage number
        ' matching neither group here draws no shots at all, only debris.
        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or _
        m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then
            If m_GameTime >= 201 And m_GameTime <= 4000 Then
                DisplayJbk1_2Shot1_2_Ptn1_1(CanvasWork)
            End If
        End If
        ' Stage 10 is left out here, since it uses the pattern method above for the whole
        ' window.
        If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or _
        m_Back_No = 8 Then
            ' Even stages split the window. Frames 201 to 1300 go to the same pattern call as the
            ' odd stages, and from 1301 the loops below draw the tall frame instead. Both ranges
            ' are inclusive, so frame 1300 still uses the pattern call and 1301 uses the loops.
            If m_GameTime >= 201 And m_GameTime <= 1300 Then
                DisplayJbk1_2Shot1_2_Ptn1_1(CanvasWork)
            End If
            If m_GameTime >= 1301 And m_GameTime <= 4000 Then
                ' Ship 1 draws every active shot at the full 40x64 size and ignores the Sz array,
                ' while ships 2 and 3 shrink each shot by Sz. The three ship blocks exclude each
                ' other, and any other m_Jiki_No value skips them all.
                If m_Jiki_No = 1 Then
                    ' The shot arrays are walked over fixed indices 0 to 79, so they need at least
                    ' 80 entries. Only slots whose Active flag is exactly 1 are drawn.
                    For i = 0 To 79
                        If ch_Jbk1_2_Shot1_1_3Wt1_2_Active(i) = 1 Then
                            ' A new Graphics and Matrix are made for each shot, so one shot's
                            ' rotation never carries over to the next.
                            Dim gt As Graphics
                            Dim mtx As New Drawing2D.Matrix
                            ' The angle is Dr in radians plus a quarter turn, converted to degrees
                            ' because RotateAt takes degrees. For example, Dr = 0 gives 90 degrees
                            ' and Dr = -PI/2 gives 0. The pivot is (Px+15, Py+15).
                            mtx.RotateAt(CSng(((Math.PI / 2) + _
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(i)) * 180 / Math.PI), _
                            New Point(ch_Jbk1_2_Shot1_1_3Wt1_2_Px(i) + 15, _
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Py(i) + 15))
                            gt = Graphics.FromImage(CanvasWork)
                            ' The transform is assigned before any drawing, so both the sprite and
                            ' the overlay below are rotated.
                            gt.Transform = mtx
                            ' The destination starts at (Px-5, Py-5) and is 40x64. The pivot
                            ' therefore sits on its horizontal centre but 12 pixels above its
                            ' vertical centre at Py+27. The source picks frame No from a strip of
                            ' 40-pixel-wide frames, and No is one scalar, so every shot shows the
                            ' same frame.
                            gt.DrawImage(Me.PicMyshot1y_R1_1_e1_1.Image, _
                            New Rectangle(New Point(ch_Jbk1_2_Shot1_1_3Wt1_2_Px(i) - 5, _
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Py(i) - 5), _
                            New Size(40, 64)), _
                            New Rectangle(New Point(40 * ch_Jbk1_2_Shot1_1_3Wt1_2_No, 0), _
                            New Size(40, 64)), _
                            GraphicsUnit.Pixel)
                            ' The overlay needs both the global switch m_Shot_Stf_On and this
                            ' slot's Stf flag to be 1. It is drawn with the same rotated Graphics,
                            ' so it turns with the shot around the same pivot.
                            If m_Shot_Stf_On = 1 Then
                                If ch_Jbk1_2_Shot1_1_3Wt1_2_Stf(i) = 1 Then
                                    ' The three overlay pieces are centred on the pivot's x. The
                                    ' 16-wide pieces at Px+17 and Px-3 have centres Px+25 and
                                    ' Px+5, ten pixels either side of Px+15. The 12-wide middle
                                    ' piece at Px+9 is centred on Px+15 and starts 6 pixels higher
                                    ' than the other two.
                                    gt.DrawImage(Me.PicMyshot1yg.Image, _
                                    ch_Jbk1_2_Shot1_1_3Wt1_2_Px(i) + 7 + 10, _
                                    ch_Jbk1_2_Shot1_1_3Wt1_2_Py(i) - 10, 16, 50)
                                    gt.DrawImage(Me.PicMyshot1yg.Image, _
                                    ch_Jbk1_2_Shot1_1_3Wt1_2_Px(i) + 7 - 10, _
                                    ch_Jbk1_2_Shot1_1_3Wt1_2_Py(i) - 10, 16, 50)
                                    gt.DrawImage(Me.PicMyshot1yg.Image, _
                                    ch_Jbk1_2_Shot1_1_3Wt1_2_Px(i) + 9, _
                                    ch_Jbk1_2_Shot1_1_3Wt1_2_Py(i) - 10 - 6, 12, 50)
                                    ' Moving Stf from 1 to 2 limits the overlay to one call. On
                                    ' later calls this slot skips it until Stf is 1 again, and
                                    ' nothing in these methods sets it back.
                                    ch_Jbk1_2_Shot1_1_3Wt1_2_Stf(i) = 2
                                End If
                            End If
                            ' Both objects are released per slot because a new pair is created for
                            ' every active shot, up to 80 per frame.
                            gt.Dispose()
                            mtx.Dispose()
                        End If
                    Next i
                End If
                ' The ship 2 block differs from ship 1 only in the Sz inset on the destination
                ' rectangle.
                If m_Jiki_No = 2 Then
                    For i = 0 To 79
                        If ch_Jbk1_2_Shot1_1_3Wt1_2_Active(i) = 1 Then
                            Dim gt As Graphics
                            Dim mtx As New Drawing2D.Matrix
                            mtx.RotateAt(CSng(((Math.PI / 2) + _
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(i)) * 180 / Math.PI), _
                            New Point(ch_Jbk1_2_Shot1_1_3Wt1_2_Px(i) + 15, _
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Py(i) + 15))
                            gt = Graphics.FromImage(CanvasWork)
                            gt.Transform = mtx
                            ' Sz shrinks the destination by Sz in each dimension and moves its
                            ' corner by half of Sz, which keeps the centre fixed. With Sz = 10,
                            ' the rectangle starts at (Px, Py) and is 30x54, still centred at
                            ' (Px+15, Py+27), and the full 40x64 source frame is scaled into it.
                            ' The Double 0.5*Sz is converted to Integer, so an odd Sz rounds the
                            ' half pixel to an even value. Sz must stay below 40 for the width to
                            ' stay positive.
                            gt.DrawImage(Me.PicMyshot1y_R1_1_e1_1.Image, _
                            New Rectangle(New Point(ch_Jbk1_2_Shot1_1_3Wt1_2_Px(i) - 5 + 0.5 * ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(i), _
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Py(i) - 5 + 0.5 * ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(i)), _
                            New Size(40 - ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(i), 64 - ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(i))), _
                            New Rectangle(New Point(40 * ch_Jbk1_2_Shot1_1_3Wt1_2_No, 0), _
                            New Size(40, 64)), _
                            GraphicsUnit.Pixel)
                            If m_Shot_Stf_On = 1 Then
                                If ch_Jbk1_2_Shot1_1_3Wt1_2_Stf(i) = 1 Then
                                    gt.DrawImage(Me.PicMyshot1yg.Image, _
                                    ch_Jbk1_2_Shot1_1_3Wt1_2_Px(i) + 7 + 10, _
                                    ch_Jbk1_2_Shot1_1_3Wt1_2_Py(i) - 10, 16, 50)
                                    gt.DrawImage(Me.PicMyshot1yg.Image, _
                                    ch_Jbk1_2_Shot1_1_3Wt1_2_Px(i) + 7 - 10, _
                                    ch_Jbk1_2_Shot1_1_3Wt1_2_Py(i) - 10, 16, 50)
                                    gt.DrawImage(Me.PicMyshot1yg.Image, _
                                    ch_Jbk1_2_Shot1_1_3Wt1_2_Px(i) + 9, _
                                    ch_Jbk1_2_Shot1_1_3Wt1_2_Py(i) - 10 - 6, 12, 50)
                                    ch_Jbk1_2_Shot1_1_3Wt1_2_Stf(i) = 2
                                End If
                            End If
                            gt.Dispose()
                            mtx.Dispose()
                        End If
                    Next i
                End If
                ' The ship 3 block repeats the ship 2 block line for line, including the Sz inset.
                If m_Jiki_No = 3 Then
                    For i = 0 To 79
                        If ch_Jbk1_2_Shot1_1_3Wt1_2_Active(i) = 1 Then
                            Dim gt As Graphics
                            Dim mtx As New Drawing2D.Matrix
                            mtx.RotateAt(CSng(((Math.PI / 2) + _
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(i)) * 180 / Math.PI), _
                            New Point(ch_Jbk1_2_Shot1_1_3Wt1_2_Px(i) + 15, _
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Py(i) + 15))
                            gt = Graphics.FromImage(CanvasWork)
                            gt.Transform = mtx
                            gt.DrawImage(Me.PicMyshot1y_R1_1_e1_1.Image, _
                            New Rectangle(New Point(ch_Jbk1_2_Shot1_1_3Wt1_2_Px(i) - 5 + 0.5 * ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(i), _
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Py(i) - 5 + 0.5 * ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(i)), _
                            New Size(40 - ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(i), 64 - ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(i))), _
                            New Rectangle(New Point(40 * ch_Jbk1_2_Shot1_1_3Wt1_2_No, 0), _
                            New Size(40, 64)), _
                            GraphicsUnit.Pixel)
                            If m_Shot_Stf_On = 1 Then
                                If ch_Jbk1_2_Shot1_1_3Wt1_2_Stf(i) = 1 Then
                                    gt.DrawImage(Me.PicMyshot1yg.Image, _
                                    ch_Jbk1_2_Shot1_1_3Wt1_2_Px(i) + 7 + 10, _
                                    ch_Jbk1_2_Shot1_1_3Wt1_2_Py(i) - 10, 16, 50)
                                    gt.DrawImage(Me.PicMyshot1yg.Image, _
                                    ch_Jbk1_2_Shot1_1_3Wt1_2_Px(i) + 7 - 10, _
                                    ch_Jbk1_2_Shot1_1_3Wt1_2_Py(i) - 10, 16, 50)
                                    gt.DrawImage(Me.PicMyshot1yg.Image, _
                                    ch_Jbk1_2_Shot1_1_3Wt1_2_Px(i) + 9, _
                                    ch_Jbk1_2_Shot1_1_3Wt1_2_Py(i) - 10 - 6, 12, 50)
                                    ch_Jbk1_2_Shot1_1_3Wt1_2_Stf(i) = 2
                                End If
                            End If
                            gt.Dispose()
                            mtx.Dispose()
                        End If
                    Next i
                End If
            End If
        End If
        ' Debris draws in every stage and for every ship whenever m_GameTime is at least 201 and
        ' m_Teki_Bakuen_On is 1. It comes after the shots, so it lands on top of them.
        If m_GameTime >= 201 Then
            If m_Teki_Bakuen_On = 1 Then
                ' The debris arrays have three indices: the first runs 0 to ch_Teki1_1_MAX, the
                ' second 0 to 79, and the third 0 to 3. Every active entry opens and disposes its
                ' own Graphics.
                For i = 0 To ch_Teki1_1_MAX
                    For j = 0 To 79
                        For k = 0 To 3
                            If ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Active(i, j, k) = 1 Then
                                Dim gt As Graphics = Graphics.FromImage(CanvasWork)
                                ' Piece k is a square of side 4+2k placed at (Px-2-k, Py-2-k),
                                ' which centres it on (Px, Py). For example, k = 0 gives a 4x4
                                ' square from Px-2, and k = 3 gives a 10x10 square from Px-5. No
                                ' transform is set, so debris is never rotated.
                                gt.DrawImage(Me.PicMyshot1ygr_s.Image, _
                                             ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Px(i, j, k) - 2 - k, _
                                             ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Py(i, j, k) - 2 - k, _
                                             4 + 2 * k, 4 + 2 * k)
                                gt.Dispose()
                            End If
                        Next k
                    Next j
                Next i
            End If
        End If
    End Sub
    ''' <summary>
    ''' Draws the ch_Jbk1_3_Shot1_1_3Wt1_1 shots with square 40x40 frames from PicMyshot1y_R1_1,
    ''' split by ship in the same way as above. It has no stage or time check of its own, so the
    ''' caller's window decides when it runs.
    ''' </summary>
    Sub DisplayJbk1_3Shot1_1_Ptn1_1(ByVal CanvasWork As Bitmap)
        ' Ship 1 ignores Sz and always draws the full 40x40 size.
        If m_Jiki_No = 1 Then
            For i = 0 To 79
                If ch_Jbk1_3_Shot1_1_3Wt1_1_Active(i) = 1 Then
                    Dim gt As Graphics
                    Dim mtx As New Drawing2D.Matrix
                    ' Same angle as elsewhere: Dr plus PI/2, converted to degrees and turned about
                    ' (Px+15, Py+15).
                    mtx.RotateAt(CSng(((Math.PI / 2) + _
                    ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i)) * 180 / Math.PI), _
                    New Point(ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 15, _
                    ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) + 15))
                    gt = Graphics.FromImage(CanvasWork)
                    gt.Transform = mtx
                    ' The 40x40 destination at (Px-5, Py-5) has its centre at (Px+15, Py+15),
                    ' exactly the rotation pivot, so these shots turn about their own middle.
                    gt.DrawImage(Me.PicMyshot1y_R1_1.Image, _
                                 New Rectangle( _
                                 New Point(ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) - 5, _
                                 ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 5), _
                                 New Size(40, 40)), _
                                 New Rectangle( _
                                 New Point(40 * ch_Jbk1_3_Shot1_1_3Wt1_1_No, 0), _
                                 New Size(40, 40)), _
                                 GraphicsUnit.Pixel)
                    ' The overlay uses the same offsets as for the tall shots, symmetric about x =
                    ' Px+15, and is skipped unless both flags are 1.
                    If m_Shot_Stf_On = 1 Then
                        If ch_Jbk1_3_Shot1_1_3Wt1_1_Stf(i) = 1 Then
                            gt.DrawImage(Me.PicMyshot1yg.Image, _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 7 + 10, _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                            gt.DrawImage(Me.PicMyshot1yg.Image, _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 7 - 10, _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                            gt.DrawImage(Me.PicMyshot1yg.Image, _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 9, _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 10 - 6, 12, 50)
                            ' After this, the overlay is skipped for this slot until Stf is 1
                            ' again.
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Stf(i) = 2
                        End If
                    End If
                    gt.Dispose()
                    mtx.Dispose()
                End If
            Next i
        End If

        ' Ship 2 applies the Sz inset to the square frame.
        If m_Jiki_No = 2 Then
            For i = 0 To 79
                If ch_Jbk1_3_Shot1_1_3Wt1_1_Active(i) = 1 Then
                    Dim gt As Graphics
                    Dim mtx As New Drawing2D.Matrix
                    mtx.RotateAt(CSng(((Math.PI / 2) + _
                    ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i)) * 180 / Math.PI), _
                    New Point(ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 15, _
                    ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) + 15))
                    gt = Graphics.FromImage(CanvasWork)
                    gt.Transform = mtx
                    ' The square keeps its centre on the pivot while shrinking. With Sz = 6, it is
                    ' 34x34 starting at (Px-2, Py-2), centre (Px+15, Py+15).
                    gt.DrawImage(Me.PicMyshot1y_R1_1.Image, _
                                 New Rectangle( _
                                 New Point(ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) - 5 + 0.5 * ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(i), _
                                 ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 5 + 0.5 * ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(i)), _
                                 New Size(40 - ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(i), 40 - ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(i))), _
                                 New Rectangle( _
                                 New Point(40 * ch_Jbk1_3_Shot1_1_3Wt1_1_No, 0), _
                                 New Size(40, 40)), _
                                 GraphicsUnit.Pixel)
                    If m_Shot_Stf_On = 1 Then
                        If ch_Jbk1_3_Shot1_1_3Wt1_1_Stf(i) = 1 Then
                            gt.DrawImage(Me.PicMyshot1yg.Image, _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 7 + 10, _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                            gt.DrawImage(Me.PicMyshot1yg.Image, _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 7 - 10, _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                            gt.DrawImage(Me.PicMyshot1yg.Image, _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 9, _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 10 - 6, 12, 50)
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Stf(i) = 2
                        End If
                    End If
                    gt.Dispose()
                    mtx.Dispose()
                End If
            Next i
        End If

        ' The ship 3 block is identical to the ship 2 block.
        If m_Jiki_No = 3 Then
            For i = 0 To 79
                If ch_Jbk1_3_Shot1_1_3Wt1_1_Active(i) = 1 Then
                    Dim gt As Graphics
                    Dim mtx As New Drawing2D.Matrix
                    mtx.RotateAt(CSng(((Math.PI / 2) + _
                    ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i)) * 180 / Math.PI), _
                    New Point(ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 15, _
                    ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) + 15))
                    gt = Graphics.FromImage(CanvasWork)
                    gt.Transform = mtx
                    gt.DrawImage(Me.PicMyshot1y_R1_1.Image, _
                                 New Rectangle( _
                                 New Point(ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) - 5 + 0.5 * ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(i), _
                                 ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 5 + 0.5 * ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(i)), _
                                 New Size(40 - ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(i), 40 - ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(i))), _
                                 New Rectangle( _
                                 New Point(40 * ch_Jbk1_3_Shot1_1_3Wt1_1_No, 0), _
                                 New Size(40, 40)), _
                                 GraphicsUnit.Pixel)
                    If m_Shot_Stf_On = 1 Then
                        If ch_Jbk1_3_Shot1_1_3Wt1_1_Stf(i) = 1 Then
                            gt.DrawImage(Me.PicMyshot1yg.Image, _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 7 + 10, _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                            gt.DrawImage(Me.PicMyshot1yg.Image, _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 7 - 10, _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                            gt.DrawImage(Me.PicMyshot1yg.Image, _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 9, _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 10 - 6, 12, 50)
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Stf(i) = 2
                        End If
                    End If
                    gt.Dispose()
                    mtx.Dispose()
                End If
            Next i
        End If

    End Sub

    ''' <summary>
    ''' Draws the ch_Jbk1_3_Shot1_1_3Wt1_1 shots on the same stage and frame schedule as
    ''' DisplayJbk1_2Shot1_2, then their debris. For odd stages, and for even stages up to frame
    ''' 1300, it uses the square 40x40 frames through the pattern method above.
    ''' </summary>
    Sub DisplayJbk1_3Shot1_1(ByVal CanvasWork As Bitmap)
        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or _
        m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then
            ' The shot window is 201 to 4000 inclusive. Outside it no shots are drawn, though
            ' debris still can be.
            If m_GameTime >= 201 And m_GameTime <= 4000 Then
                DisplayJbk1_3Shot1_1_Ptn1_1(CanvasWork)
            End If
        End If
        ' Stage 10 is left out here, since it uses the pattern call above for the whole
        ' window.
        If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or _
        m_Back_No = 8 Then
            ' Up to frame 1300, even stages look the same as odd stages.
            If m_GameTime >= 201 And m_GameTime <= 1300 Then
                DisplayJbk1_3Shot1_1_Ptn1_1(CanvasWork)
            End If
            ' From frame 1301 the same shot arrays are drawn with the 40x64 frames of
            ' PicMyshot1y_R1_1_e1_1 instead of the square ones. The pivot stays at (Px+15, Py+15),
            ' so it now lies 12 pixels above the frame's vertical centre.
            If m_GameTime >= 1301 And m_GameTime <= 4000 Then
                ' Ship 1 draws the tall frame at full size, and any m_Jiki_No other than 1 to 3
                ' draws nothing here.
                If m_Jiki_No = 1 Then
                    For i = 0 To 79
                        If ch_Jbk1_3_Shot1_1_3Wt1_1_Active(i) = 1 Then
                            Dim gt As Graphics
                            Dim mtx As New Drawing2D.Matrix
                            mtx.RotateAt(CSng(((Math.PI / 2) + _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i)) * 180 / Math.PI), _
                            New Point(ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 15, _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) + 15))
                            gt = Graphics.FromImage(CanvasWork)
                            gt.Transform = mtx
                            gt.DrawImage(Me.PicMyshot1y_R1_1_e1_1.Image, _
                            New Rectangle(New Point(ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) - 5, _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 5), _
                            New Size(40, 64)), _
                            New Rectangle(New Point(40 * ch_Jbk1_3_Shot1_1_3Wt1_1_No, 0), _
                            New Size(40, 64)), _
                            GraphicsUnit.Pixel)
                            ' The overlay runs once per slot, in the rotated space, then its flag
                            ' moves to 2.
                            If m_Shot_Stf_On = 1 Then
                                If ch_Jbk1_3_Shot1_1_3Wt1_1_Stf(i) = 1 Then
                                    gt.DrawImage(Me.PicMyshot1yg.Image, _
                                    ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 7 + 10, _
                                    ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                                    gt.DrawImage(Me.PicMyshot1yg.Image, _
                                    ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 7 - 10, _
                                    ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                                    gt.DrawImage(Me.PicMyshot1yg.Image, _
                                    ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 9, _
                                    ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 10 - 6, 12, 50)
                                    ch_Jbk1_3_Shot1_1_3Wt1_1_Stf(i) = 2
                                End If
                            End If
                            gt.Dispose()
                            mtx.Dispose()
                        End If
                    Next i
                End If
                ' Ships 2 and 3 shrink the tall frame by Sz.
                If m_Jiki_No = 2 Then
                    For i = 0 To 79
                        If ch_Jbk1_3_Shot1_1_3Wt1_1_Active(i) = 1 Then
                            Dim gt As Graphics
                            Dim mtx As New Drawing2D.Matrix
                            mtx.RotateAt(CSng(((Math.PI / 2) + _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i)) * 180 / Math.PI), _
                            New Point(ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 15, _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) + 15))
                            gt = Graphics.FromImage(CanvasWork)
                            gt.Transform = mtx
                            ' With Sz = 4, the destination is 36x60 starting at (Px-3, Py-3). Its
                            ' centre stays at (Px+15, Py+27), and the whole 40x64 source frame is
                            ' scaled down into it.
                            gt.DrawImage(Me.PicMyshot1y_R1_1_e1_1.Image, _
                            New Rectangle(New Point(ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) - 5 + 0.5 * ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(i), _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 5 + 0.5 * ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(i)), _
                            New Size(40 - ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(i), 64 - ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(i))), _
                            New Rectangle(New Point(40 * ch_Jbk1_3_Shot1_1_3Wt1_1_No, 0), _
                            New Size(40, 64)), _
                            GraphicsUnit.Pixel)
                            If m_Shot_Stf_On = 1 Then
                                If ch_Jbk1_3_Shot1_1_3Wt1_1_Stf(i) = 1 Then
                                    gt.DrawImage(Me.PicMyshot1yg.Image, _
                                    ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 7 + 10, _
                                    ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                                    gt.DrawImage(Me.PicMyshot1yg.Image, _
                                    ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 7 - 10, _
                                    ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                                    gt.DrawImage(Me.PicMyshot1yg.Image, _
                                    ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 9, _
                                    ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 10 - 6, 12, 50)
                                    ch_Jbk1_3_Shot1_1_3Wt1_1_Stf(i) = 2
                                End If
                            End If
                            gt.Dispose()
                            mtx.Dispose()
                        End If
                    Next i
                End If
                ' The ship 3 block repeats the ship 2 block.
                If m_Jiki_No = 3 Then
                    For i = 0 To 79
                        If ch_Jbk1_3_Shot1_1_3Wt1_1_Active(i) = 1 Then
                            Dim gt As Graphics
                            Dim mtx As New Drawing2D.Matrix
                            mtx.RotateAt(CSng(((Math.PI / 2) + _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i)) * 180 / Math.PI), _
                            New Point(ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 15, _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) + 15))
                            gt = Graphics.FromImage(CanvasWork)
                            gt.Transform = mtx
                            gt.DrawImage(Me.PicMyshot1y_R1_1_e1_1.Image, _
                            New Rectangle(New Point(ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) - 5 + 0.5 * ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(i), _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 5 + 0.5 * ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(i)), _
                            New Size(40 - ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(i), 64 - ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(i))), _
                            New Rectangle(New Point(40 * ch_Jbk1_3_Shot1_1_3Wt1_1_No, 0), _
                            New Size(40, 64)), _
                            GraphicsUnit.Pixel)
                            If m_Shot_Stf_On = 1 Then
                                If ch_Jbk1_3_Shot1_1_3Wt1_1_Stf(i) = 1 Then
                                    gt.DrawImage(Me.PicMyshot1yg.Image, _
                                    ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 7 + 10, _
                                    ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                                    gt.DrawImage(Me.PicMyshot1yg.Image, _
                                    ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 7 - 10, _
                                    ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 10, 16, 50)
                                    gt.DrawImage(Me.PicMyshot1yg.Image, _
                                    ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 9, _
                                    ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) - 10 - 6, 12, 50)
                                    ch_Jbk1_3_Shot1_1_3Wt1_1_Stf(i) = 2
                                End If
                            End If
                            gt.Dispose()
                            mtx.Dispose()
                        End If
                    Next i
                End If
            End If
        End If
        ' The debris for these shots uses the same gate (frame 201 onward, m_Teki_Bakuen_On = 1)
        ' and the same three-index layout as the other debris arrays.
        If m_GameTime >= 201 Then
            If m_Teki_Bakuen_On = 1 Then
                For i = 0 To ch_Teki1_1_MAX
                    For j = 0 To 79
                        For k = 0 To 3
                            If ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Active(i, j, k) = 1 Then
                                Dim gt As Graphics = Graphics.FromImage(CanvasWork)
                                ' The squares are centred on (Px, Py) and grow with k. For
                                ' example, k = 1 gives a 6x6 square drawn from (Px-3, Py-3).
                                gt.DrawImage(Me.PicMyshot1ygr_s.Image, _
                                             ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Px(i, j, k) - 2 - k, _
                                             ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Py(i, j, k) - 2 - k, _
                                             4 + 2 * k, 4 + 2 * k)
                                gt.Dispose()
                            End If
                        Next k
                    Next j
                Next i
            End If
        End If
    End Sub
End Class
