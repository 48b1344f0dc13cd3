' Updates and draws the turrets held in slots 208 to 213 of the shared ch_Teki1_1_ arrays onto the
' Bitmap passed in. On each call, an active turret whose BonBon is 0 and which lies inside a
' screen box advances a 91-call phase counter, Rt1_1. That counter drives the swing values Rt1_2
' to Rt1_6, and the value of m_Back_No decides how Rt1_6, Rt1_7 and Rt1_8 move. Each slot is then
' drawn as a body rotated by a fixed heading plus Mr1_1, with a barrel on top that is turned
' either toward the ch_Jiki1_1_ position or by Rt1_6. A turret whose BonBon is above zero is held
' still for a count of calls, then parked, deactivated and scored. Every value read or written is
' form-level state, so all timings below are counted in calls to this method.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws into CanvasWork in place and returns nothing. Each slot drawn gets new Graphics
    ''' objects made from CanvasWork, so whatever is already on that Bitmap stays under these
    ''' sprites. Each call moves every counter by exactly one step.
    ''' </summary>
    Public Sub DisplayTeki1_1_Hou1_1_3(ByVal CanvasWork As Bitmap)
        Dim Teki1_1_No As Integer
        ' Slots are visited in ascending order, so where sprites overlap a later slot is drawn
        ' over an earlier one, and 213 ends up on top.
        For Teki1_1_No = 208 To 213
            ' Only an Active value of exactly 1 is processed. Any other value, including the 0
            ' written by the reset at the end, skips both the update and the drawing.
            If (ch_Teki1_1_Active(Teki1_1_No) = 1) Then
                ' This zero test and the later positive test are separate Ifs. A negative BonBon
                ' therefore runs neither branch.
                If (ch_Teki1_1_BonBon(Teki1_1_No) = 0) Then     'BonBonの間は処理なし
                    '弾
                    If (ch_Teki1_1_Px(Teki1_1_No) >= 0 And ch_Teki1_1_Px(Teki1_1_No) <= Screen_Width - 30 And ch_Teki1_1_Py(Teki1_1_No) >= -30 And ch_Teki1_1_Py(Teki1_1_No) <= 690) Then
                        ' Swing counters advance only while the turret is inside x 0..Screen_Width-30 and
                        ' y -30..690. A turret outside that box keeps its phase frozen, and this
                        ' includes the parked position y = -2550 set on reset.
                        ch_Teki1_1_Rt1_1(Teki1_1_No) += 1
                        ' Phase table for one cycle of Rt1_1. Over calls 1 to 10, Rt1_2 gains 2
                        ' per call and reaches +20. It gives the same 20 back over calls 61 to 70,
                        ' so it ends every cycle where it began.
                        If (ch_Teki1_1_Rt1_1(Teki1_1_No) >= 1 And ch_Teki1_1_Rt1_1(Teki1_1_No) <= 10) Then
                            ch_Teki1_1_Rt1_2(Teki1_1_No) += 2
                        End If
                        ' Rt1_4 climbs 3 per call over calls 11 to 20, reaching +30, and drops the
                        ' same 30 over calls 21 to 30. Its peak is at call 20, and it is back at
                        ' its start by call 30.
                        If (ch_Teki1_1_Rt1_1(Teki1_1_No) >= 11 And ch_Teki1_1_Rt1_1(Teki1_1_No) <= 20) Then
                            ch_Teki1_1_Rt1_4(Teki1_1_No) += 3
                        End If
                        ' This window overlaps two swings: Rt1_3 starts rising while Rt1_4 is
                        ' undoing its rise. Moving this window's bounds therefore shifts both of
                        ' them.
                        If (ch_Teki1_1_Rt1_1(Teki1_1_No) >= 21 And ch_Teki1_1_Rt1_1(Teki1_1_No) <= 30) Then
                            ch_Teki1_1_Rt1_3(Teki1_1_No) += 2
                            ch_Teki1_1_Rt1_4(Teki1_1_No) = ch_Teki1_1_Rt1_4(Teki1_1_No) - 3
                        End If
                        ' Rt1_3 loses the 20 it gained over calls 21 to 30. Calls 31 to 40 step
                        ' nothing, so it holds at +20 for ten calls before falling.
                        If (ch_Teki1_1_Rt1_1(Teki1_1_No) >= 41 And ch_Teki1_1_Rt1_1(Teki1_1_No) <= 50) Then
                            ch_Teki1_1_Rt1_3(Teki1_1_No) = ch_Teki1_1_Rt1_3(Teki1_1_No) - 2
                        End If
                        ' Rt1_5 rises 3 per call over calls 51 to 60, peaking at +30.
                        If (ch_Teki1_1_Rt1_1(Teki1_1_No) >= 51 And ch_Teki1_1_Rt1_1(Teki1_1_No) <= 60) Then
                            ch_Teki1_1_Rt1_5(Teki1_1_No) += 3
                        End If
                        ' Calls 61 to 70 return both Rt1_5 (-30) and Rt1_2 (-20) to their values
                        ' at the start of the cycle. Calls 71 to 90 move none of Rt1_2 to Rt1_5.
                        If (ch_Teki1_1_Rt1_1(Teki1_1_No) >= 61 And ch_Teki1_1_Rt1_1(Teki1_1_No) <= 70) Then
                            ch_Teki1_1_Rt1_5(Teki1_1_No) = ch_Teki1_1_Rt1_5(Teki1_1_No) - 3
                            ch_Teki1_1_Rt1_2(Teki1_1_No) = ch_Teki1_1_Rt1_2(Teki1_1_No) - 2
                        End If
                        ' The reset is tested after the window checks, so the value 91 is seen by
                        ' all of them for one call before it becomes 0. No window above covers 91,
                        ' so that call changes nothing else. The next call brings Rt1_1 back to 1,
                        ' which gives a cycle of 91 calls.
                        If (ch_Teki1_1_Rt1_1(Teki1_1_No) >= 91) Then
                            ch_Teki1_1_Rt1_1(Teki1_1_No) = 0
                        End If
                        ' Rt1_6 is the only swing whose pattern depends on m_Back_No. With 100, it
                        ' gains 2 per call over calls 11 to 30 and 41 to 70, which is 50 calls. It
                        ' therefore grows by 100 every cycle and never comes back.
                        If (m_Back_No = 100) Then
                            If (ch_Teki1_1_Rt1_1(Teki1_1_No) >= 11 And ch_Teki1_1_Rt1_1(Teki1_1_No) <= 30) Then
                                ch_Teki1_1_Rt1_6(Teki1_1_No) += 2
                            End If
                            If (ch_Teki1_1_Rt1_1(Teki1_1_No) >= 41 And ch_Teki1_1_Rt1_1(Teki1_1_No) <= 70) Then
                                ch_Teki1_1_Rt1_6(Teki1_1_No) += 2
                            End If
                        End If
                        ' With 4, Rt1_6 gains 40 over calls 11 to 30 and loses 40 over calls 41 to
                        ' 60, so it returns to its start each cycle.
                        If (m_Back_No = 4) Then
                            If (ch_Teki1_1_Rt1_1(Teki1_1_No) >= 11 And ch_Teki1_1_Rt1_1(Teki1_1_No) <= 30) Then
                                ch_Teki1_1_Rt1_6(Teki1_1_No) += 2
                            End If
                            If (ch_Teki1_1_Rt1_1(Teki1_1_No) >= 41 And ch_Teki1_1_Rt1_1(Teki1_1_No) <= 60) Then
                                ch_Teki1_1_Rt1_6(Teki1_1_No) = ch_Teki1_1_Rt1_6(Teki1_1_No) - 2
                            End If
                        End If
                        ' For these six values, Rt1_6 gains 4 on each of calls 1 to 90, which is
                        ' 360 per cycle. Used below as the barrel angle for slots 209, 210, 212
                        ' and 213, that makes one full turn every 91 calls. Rt1_7 and Rt1_8
                        ' advance only under these values.
                        If (m_Back_No = 1 Or m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7 Or m_Back_No = 8 Or m_Back_No = 9) Then
                            If (ch_Teki1_1_Rt1_1(Teki1_1_No) >= 1 And ch_Teki1_1_Rt1_1(Teki1_1_No) <= 90) Then
                                ch_Teki1_1_Rt1_6(Teki1_1_No) += 4
                            End If
                            ' Rt1_7 counts up by one per call from 0. The call that takes it from
                            ' 89 to 90 also sets it to -1 at the next test, 90 calls after
                            ' starting from 0. Since -1 lies outside 0 to 90, this block then
                            ' leaves it at -1.
                            If (ch_Teki1_1_Rt1_7(Teki1_1_No) >= 0 And ch_Teki1_1_Rt1_7(Teki1_1_No) <= 90) Then 'ちょっと面倒な処理
                                ch_Teki1_1_Rt1_7(Teki1_1_No) += 1
                            End If
                            If (ch_Teki1_1_Rt1_7(Teki1_1_No) >= 90) Then
                                ch_Teki1_1_Rt1_7(Teki1_1_No) = -1
                            End If
                            ' Rt1_8 climbs one per call while it is not negative, and it is set to
                            ' -1 on reaching 180. The Rt1_7 part of this test holds for every
                            ' value the lines above can leave in Rt1_7, which is at most 89.
                            If (ch_Teki1_1_Rt1_8(Teki1_1_No) >= 0 And ch_Teki1_1_Rt1_7(Teki1_1_No) <= 180) Then   'ちょっと面倒な処理
                                ch_Teki1_1_Rt1_8(Teki1_1_No) += 1
                            End If
                            If (ch_Teki1_1_Rt1_8(Teki1_1_No) >= 180) Then
                                ch_Teki1_1_Rt1_8(Teki1_1_No) = -1
                            End If
                        End If
                        ' For m_Back_No from 700 to 1000, Rt1_6 swings to both sides. It reaches
                        ' +20 by call 20, returns to 0 by call 40, reaches -20 by call 60 and is
                        ' back at 0 by call 80, ending each cycle where it started.
                        If (m_Back_No >= 700 And m_Back_No <= 1000) Then
                            If (ch_Teki1_1_Rt1_1(Teki1_1_No) >= 11 And ch_Teki1_1_Rt1_1(Teki1_1_No) <= 20) Then
                                ch_Teki1_1_Rt1_6(Teki1_1_No) += 2
                            End If
                            If (ch_Teki1_1_Rt1_1(Teki1_1_No) >= 31 And ch_Teki1_1_Rt1_1(Teki1_1_No) <= 40) Then
                                ch_Teki1_1_Rt1_6(Teki1_1_No) = ch_Teki1_1_Rt1_6(Teki1_1_No) - 2
                            End If
                            If (ch_Teki1_1_Rt1_1(Teki1_1_No) >= 51 And ch_Teki1_1_Rt1_1(Teki1_1_No) <= 60) Then
                                ch_Teki1_1_Rt1_6(Teki1_1_No) = ch_Teki1_1_Rt1_6(Teki1_1_No) - 2
                            End If
                            If (ch_Teki1_1_Rt1_1(Teki1_1_No) >= 71 And ch_Teki1_1_Rt1_1(Teki1_1_No) <= 80) Then
                                ch_Teki1_1_Rt1_6(Teki1_1_No) += 2
                            End If
                        End If
                    End If


                    ' Slot 208 has a body rotated about (Px+15, Py+15) and a barrel turned toward
                    ' the ch_Jiki1_1_ position. Every slot's drawing block needs m_Back_No to be
                    ' 1. Under the other values handled above, the counters still move but nothing
                    ' is drawn here. Drawing does not depend on the screen box, so a turret
                    ' outside it is still drawn, with its counters frozen.
                    If (Teki1_1_No = 208) Then
                        If (m_Back_No = 1) Then
                            Dim g As Graphics
                            Dim m As System.Drawing.Drawing2D.Matrix
                            m = New System.Drawing.Drawing2D.Matrix()
                            ' The base heading depends on m_GameTime: 0 for 0 to 1000 and 24 for
                            ' 1001 to 4400, each plus Mr1_1. Outside both ranges the matrix stays
                            ' the identity, so the body is drawn unrotated and Mr1_1 has no
                            ' effect.
                            If (m_GameTime >= 0 And m_GameTime <= 1000) Then
                                m.RotateAt(CType(0 + ch_Teki1_1_Mr1_1(Teki1_1_No), Single), New System.Drawing.Point(ch_Teki1_1_Px(Teki1_1_No) + 15, ch_Teki1_1_Py(Teki1_1_No) + 15))
                            End If
                            If (m_GameTime >= 1001 And m_GameTime <= 4400) Then
                                m.RotateAt(CType(24 + ch_Teki1_1_Mr1_1(Teki1_1_No), Single), New System.Drawing.Point(ch_Teki1_1_Px(Teki1_1_No) + 15, ch_Teki1_1_Py(Teki1_1_No) + 15))
                            End If
                            ' Body and barrel use separate Graphics objects. Each one keeps its
                            ' own Transform, so the body rotation in m does not carry into the
                            ' barrel drawn with mtx.
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = m
                            ' The 60x110 box starts at (Px-15, Py-40), so its centre is (Px+15,
                            ' Py+15), the rotation point. The body therefore spins about its own
                            ' centre. Source and destination sizes match, so the sprite is not
                            ' scaled.
                            g.DrawImage(PicTeki3_0_1_Hd1_0_1.Image, New System.Drawing.Rectangle(New Point(ch_Teki1_1_Px(Teki1_1_No) - 15, ch_Teki1_1_Py(Teki1_1_No) - 40), New Size(60, 110)), New System.Drawing.Rectangle(New Point(0, 0), New Size(60, 110)), GraphicsUnit.Pixel)

                            Dim g2 As Graphics
                            Dim mtx As System.Drawing.Drawing2D.Matrix
                            mtx = New System.Drawing.Drawing2D.Matrix()
                            ' The angle is Atan2 of the offset from the ch_Jiki1_1_ centre (+25)
                            ' to this slot's centre (+15), converted to degrees, plus 90. With
                            ' that centre straight below, dx is 0 and dy is negative, so Atan2
                            ' gives -90 and the angle is 0. With it straight to the left, dx is
                            ' positive and dy is 0, so the angle is 90. If the two centres
                            ' coincide, Atan2(0, 0) is 0 and the angle is 90.
                            mtx.RotateAt(CType((90 + System.Math.Atan2(ch_Teki1_1_Py(Teki1_1_No) + 15 - (ch_Jiki1_1_Py + 25), ch_Teki1_1_Px(Teki1_1_No) + 15 - (ch_Jiki1_1_Px + 25)) * 180 / System.Math.PI), Single), New System.Drawing.Point(ch_Teki1_1_Px(Teki1_1_No) + 15, ch_Teki1_1_Py(Teki1_1_No) + 15))
                            g2 = Graphics.FromImage(CanvasWork)
                            g2.Transform = mtx

                            If (ch_Teki1_1_Rt1_7(Teki1_1_No) >= 1 And ch_Teki1_1_Rt1_7(Teki1_1_No) <= 73) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If
                            If (ch_Teki1_1_Rt1_7(Teki1_1_No) >= 74 And ch_Teki1_1_Rt1_7(Teki1_1_No) <= 90) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If
                            If (ch_Teki1_1_Rt1_8(Teki1_1_No) >= 91 And ch_Teki1_1_Rt1_8(Teki1_1_No) <= 163) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If
                            If (ch_Teki1_1_Rt1_8(Teki1_1_No) >= 164 And ch_Teki1_1_Rt1_8(Teki1_1_No) <= 180) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If

                            ' The barrel is drawn after the body, so it sits on top. Its 60x104
                            ' box spans Py-15 to Py+89, which puts the rotation point (Px+15,
                            ' Py+15) 30 pixels below its top edge and centred across its width.
                            ' The barrel therefore swings about that point rather than about its
                            ' middle.
                            g2.DrawImage(PicTeki3_0_1_Hu1_0_1.Image, New System.Drawing.Rectangle(New Point(ch_Teki1_1_Px(Teki1_1_No) - 15, ch_Teki1_1_Py(Teki1_1_No) - 37 + 22), New Size(60, 60 + 44)), New System.Drawing.Rectangle(New Point(0, 0), New Size(60, 60 + 44)), GraphicsUnit.Pixel)
                            ' Two Graphics objects and two matrices are created for every slot
                            ' drawn on every call. Disposing them here frees their GDI+ resources,
                            ' which would otherwise build up call after call.
                            g.Dispose()
                            m.Dispose()
                            g2.Dispose()
                            mtx.Dispose()
                        End If
                    End If


                    ' Slot 209 uses the 50x90 body and a barrel turned by -Rt1_6 rather than
                    ' toward the ch_Jiki1_1_ position.
                    If (Teki1_1_No = 209) Then
                        If (m_Back_No = 1) Then
                            Dim g As Graphics
                            Dim m As System.Drawing.Drawing2D.Matrix
                            m = New System.Drawing.Drawing2D.Matrix()
                            ' The heading here is fixed at 2 plus Mr1_1 with no m_GameTime test,
                            ' so this body is rotated at any game time.
                            m.RotateAt(CType(2 + ch_Teki1_1_Mr1_1(Teki1_1_No), Single), New System.Drawing.Point(ch_Teki1_1_Px(Teki1_1_No) + 15, ch_Teki1_1_Py(Teki1_1_No) + 15))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = m
                            ' The 50x90 box at (Px-10, Py-30) is centred on (Px+15, Py+15), so
                            ' this body also turns about its own centre.
                            g.DrawImage(PicTeki1_0_1_Hd1_0_1.Image, New System.Drawing.Rectangle(New Point(ch_Teki1_1_Px(Teki1_1_No) - 10, ch_Teki1_1_Py(Teki1_1_No) - 30), New Size(50, 90)), New System.Drawing.Rectangle(New Point(0, 0), New Size(50, 90)), GraphicsUnit.Pixel)


                            Dim g2 As Graphics
                            Dim mtx As System.Drawing.Drawing2D.Matrix
                            mtx = New System.Drawing.Drawing2D.Matrix()
                            ' The rotation point works out to (Px+15, Py+15), the same as the
                            ' body. The angle is negated, so this barrel turns the opposite way to
                            ' those of slots 210 and 213, which use +Rt1_6. Under m_Back_No 1,
                            ' after 10 calls of +4 this barrel sits at -40 degrees.
                            mtx.RotateAt(CType(0 - ch_Teki1_1_Rt1_6(Teki1_1_No), Single), New System.Drawing.Point(CType(ch_Teki1_1_Px(Teki1_1_No) - 5 + 20, Integer), CType(ch_Teki1_1_Py(Teki1_1_No) - 17 + 12 + 20, Integer)))
                            g2 = Graphics.FromImage(CanvasWork)
                            g2.Transform = mtx

                            If (ch_Teki1_1_Rt1_7(Teki1_1_No) >= 1 And ch_Teki1_1_Rt1_7(Teki1_1_No) <= 65) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If
                            If (ch_Teki1_1_Rt1_7(Teki1_1_No) >= 66 And ch_Teki1_1_Rt1_7(Teki1_1_No) <= 90) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If
                            If (ch_Teki1_1_Rt1_8(Teki1_1_No) >= 91 And ch_Teki1_1_Rt1_8(Teki1_1_No) <= 155) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If
                            If (ch_Teki1_1_Rt1_8(Teki1_1_No) >= 156 And ch_Teki1_1_Rt1_8(Teki1_1_No) <= 180) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If

                            ' The 40x64 barrel box starts at (Px-5, Py-5), so the rotation point
                            ' lies 20 pixels below its top edge and centred across its 40-pixel
                            ' width.
                            g2.DrawImage(PicTeki1_0_1_Hu1_0_1.Image, New System.Drawing.Rectangle(New Point(ch_Teki1_1_Px(Teki1_1_No) - 5, ch_Teki1_1_Py(Teki1_1_No) - 17 + 12), New Size(40, 64)), New System.Drawing.Rectangle(New Point(0, 0), New Size(40, 64)), GraphicsUnit.Pixel)
                            If (m_Back_No = 70) Then
                                If (ch_Teki1_1_Rt1_7(Teki1_1_No) >= 1 And ch_Teki1_1_Rt1_7(Teki1_1_No) <= 65) Then
                                    Dim iX As Integer
                                    For iX = 0 To 32
                                        g2.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_Px(Teki1_1_No) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(Teki1_1_No) - iX ^ 2 + 10, Integer), ch_Teki1_1_Py(Teki1_1_No) - 5 - 16 + CType(iX * 1 * ch_Teki1_1_Rt1_7(Teki1_1_No) + 38, Integer)), New Size(20, 40)), New System.Drawing.Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)
                                    Next
                                End If
                                If (ch_Teki1_1_Rt1_7(Teki1_1_No) >= 66 And ch_Teki1_1_Rt1_7(Teki1_1_No) <= 90) Then
                                    Dim iX As Integer
                                    For iX = 0 To 32
                                        g2.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_Px(Teki1_1_No) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(Teki1_1_No) - iX ^ 2 + 10 + 0.5 * (ch_Teki1_1_Rt1_7(Teki1_1_No) - 66), Integer), ch_Teki1_1_Py(Teki1_1_No) - 5 - 16 + CType(iX * 1 * 65 - iX * 1 * (ch_Teki1_1_Rt1_7(Teki1_1_No) - 66) + 38, Integer)), New Size(24 - (ch_Teki1_1_Rt1_7(Teki1_1_No) - 66), 40)), New System.Drawing.Rectangle(New Point(0, 0), New Size(24, 40)), GraphicsUnit.Pixel)

                                    Next
                                End If
                                If (ch_Teki1_1_Rt1_8(Teki1_1_No) >= 91 And ch_Teki1_1_Rt1_8(Teki1_1_No) <= 155) Then
                                    Dim iX As Integer
                                    For iX = 0 To 32
                                        g2.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_Px(Teki1_1_No) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(Teki1_1_No) - iX ^ 2 + 10, Integer), ch_Teki1_1_Py(Teki1_1_No) - 5 - 16 + CType(iX * 1 * (ch_Teki1_1_Rt1_8(Teki1_1_No) - 91) + 38, Integer)), New Size(24, 40)), New System.Drawing.Rectangle(New Point(0, 0), New Size(24, 40)), GraphicsUnit.Pixel)

                                    Next
                                End If
                                If (ch_Teki1_1_Rt1_8(Teki1_1_No) >= 156 And ch_Teki1_1_Rt1_8(Teki1_1_No) <= 180) Then
                                    Dim iX As Integer
                                    For iX = 0 To 32
                                        g2.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_Px(Teki1_1_No) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(Teki1_1_No) - iX ^ 2 + 10 + 0.5 * (ch_Teki1_1_Rt1_8(Teki1_1_No) - 156), Integer), ch_Teki1_1_Py(Teki1_1_No) - 5 - 16 + CType(iX * 1 * 155 - iX * 1 * (ch_Teki1_1_Rt1_8(Teki1_1_No) - 156) + 38, Integer)), New Size(24 - (ch_Teki1_1_Rt1_8(Teki1_1_No) - 156), 40)), New System.Drawing.Rectangle(New Point(0, 0), New Size(24, 40)), GraphicsUnit.Pixel)

                                    Next
                                End If

                                If (ch_Teki1_1_Rt1_7(Teki1_1_No) >= 1 And ch_Teki1_1_Rt1_7(Teki1_1_No) <= 65) Then
                                    Dim iX As Integer
                                    For iX = 0 To 32
                                        g2.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_Px(Teki1_1_No) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(Teki1_1_No) - iX ^ 2 + 10, Integer), ch_Teki1_1_Py(Teki1_1_No) - 5 - 16 + CType(iX * 1 * ch_Teki1_1_Rt1_7(Teki1_1_No) + 38, Integer)), New Size(20, 40)), New System.Drawing.Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)
                                    Next
                                End If
                                If (ch_Teki1_1_Rt1_7(Teki1_1_No) >= 66 And ch_Teki1_1_Rt1_7(Teki1_1_No) <= 90) Then
                                    Dim iX As Integer
                                    For iX = 0 To 32
                                        g2.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_Px(Teki1_1_No) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(Teki1_1_No) - iX ^ 2 + 10 + 0.5 * (ch_Teki1_1_Rt1_7(Teki1_1_No) - 66), Integer), ch_Teki1_1_Py(Teki1_1_No) - 5 - 16 + CType(iX * 1 * 65 - iX * 1 * (ch_Teki1_1_Rt1_7(Teki1_1_No) - 66) + 38, Integer)), New Size(24 - (ch_Teki1_1_Rt1_7(Teki1_1_No) - 66), 40)), New System.Drawing.Rectangle(New Point(0, 0), New Size(24, 40)), GraphicsUnit.Pixel)

                                    Next
                                End If
                                If (ch_Teki1_1_Rt1_8(Teki1_1_No) >= 91 And ch_Teki1_1_Rt1_8(Teki1_1_No) <= 155) Then
                                    Dim iX As Integer
                                    For iX = 0 To 32
                                        g2.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_Px(Teki1_1_No) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(Teki1_1_No) - iX ^ 2 + 10, Integer), ch_Teki1_1_Py(Teki1_1_No) - 5 - 16 + CType(iX * 1 * (ch_Teki1_1_Rt1_8(Teki1_1_No) - 91) + 38, Integer)), New Size(24, 40)), New System.Drawing.Rectangle(New Point(0, 0), New Size(24, 40)), GraphicsUnit.Pixel)

                                    Next
                                End If
                                If (ch_Teki1_1_Rt1_8(Teki1_1_No) >= 156 And ch_Teki1_1_Rt1_8(Teki1_1_No) <= 180) Then
                                    Dim iX As Integer
                                    For iX = 0 To 32
                                        g2.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_Px(Teki1_1_No) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(Teki1_1_No) - iX ^ 2 + 10 + 0.5 * (ch_Teki1_1_Rt1_8(Teki1_1_No) - 156), Integer), ch_Teki1_1_Py(Teki1_1_No) - 5 - 16 + CType(iX * 1 * 155 - iX * 1 * (ch_Teki1_1_Rt1_8(Teki1_1_No) - 156) + 38, Integer)), New Size(24 - (ch_Teki1_1_Rt1_8(Teki1_1_No) - 156), 40)), New System.Drawing.Rectangle(New Point(0, 0), New Size(24, 40)), GraphicsUnit.Pixel)

                                    Next
                                End If

                                g2.DrawImage(PicTeki1_0_1.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_Px(Teki1_1_No) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(Teki1_1_No), Integer), ch_Teki1_1_Py(Teki1_1_No) - 5 - 16), New Size(40, 40)), New System.Drawing.Rectangle(New Point(0, 0), New Size(40, 40)), GraphicsUnit.Pixel)
                                g2.DrawImage(PicTeki1_0_1.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_Px(Teki1_1_No) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(Teki1_1_No), Integer), ch_Teki1_1_Py(Teki1_1_No) - 5 - 16), New Size(40, 40)), New System.Drawing.Rectangle(New Point(0, 0), New Size(40, 40)), GraphicsUnit.Pixel)
                            End If
                            ' The drawing on g2 is finished at this point, and no object from this
                            ' block is kept for later calls.
                            g.Dispose()
                            m.Dispose()
                            g2.Dispose()
                            mtx.Dispose()
                        End If
                    End If

                    ' Slot 210 uses the 60x100 body and a barrel turned by +Rt1_6.
                    If (Teki1_1_No = 210) Then
                        If (m_Back_No = 1) Then
                            Dim g As Graphics
                            Dim m As System.Drawing.Drawing2D.Matrix
                            m = New System.Drawing.Drawing2D.Matrix()
                            ' This uses the same m_GameTime split as slot 208, with headings of -2
                            ' and then -24. After 1000, this body leans -24 against +24 for slot
                            ' 208. Outside both ranges it is drawn unrotated.
                            If (m_GameTime >= 0 And m_GameTime <= 1000) Then
                                m.RotateAt(CType(-2 + ch_Teki1_1_Mr1_1(Teki1_1_No), Single), New System.Drawing.Point(ch_Teki1_1_Px(Teki1_1_No) + 15, ch_Teki1_1_Py(Teki1_1_No) + 15))
                            End If
                            If (m_GameTime >= 1001 And m_GameTime <= 4400) Then
                                m.RotateAt(CType(-24 + ch_Teki1_1_Mr1_1(Teki1_1_No), Single), New System.Drawing.Point(ch_Teki1_1_Px(Teki1_1_No) + 15, ch_Teki1_1_Py(Teki1_1_No) + 15))
                            End If
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = m
                            ' The box at (Px-15, Py-35), 60x100, is centred on (Px+15, Py+15),
                            ' which is the rotation point.
                            g.DrawImage(PicTeki2_0_1_Hd1_0_1.Image, New System.Drawing.Rectangle(New Point(ch_Teki1_1_Px(Teki1_1_No) - 15, ch_Teki1_1_Py(Teki1_1_No) - 35), New Size(60, 100)), New System.Drawing.Rectangle(New Point(0, 0), New Size(60, 100)), GraphicsUnit.Pixel)

                            Dim g2 As Graphics
                            Dim mtx As System.Drawing.Drawing2D.Matrix
                            mtx = New System.Drawing.Drawing2D.Matrix()
                            ' The rotation point again resolves to (Px+15, Py+15). Rt1_6 is used
                            ' with a positive sign here. GDI+ turns positive angles clockwise on a
                            ' y-down bitmap, so under m_Back_No 1 this barrel turns clockwise.
                            mtx.RotateAt(CType(ch_Teki1_1_Rt1_6(Teki1_1_No), Single), New Point(ch_Teki1_1_Px(Teki1_1_No) - 10 + 25, ch_Teki1_1_Py(Teki1_1_No) - 25 + 15 + 25))
                            g2 = Graphics.FromImage(CanvasWork)
                            g2.Transform = mtx


                            If (ch_Teki1_1_Rt1_7(Teki1_1_No) >= 1 And ch_Teki1_1_Rt1_7(Teki1_1_No) <= 73) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If
                            If (ch_Teki1_1_Rt1_7(Teki1_1_No) >= 74 And ch_Teki1_1_Rt1_7(Teki1_1_No) <= 90) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If
                            If (ch_Teki1_1_Rt1_8(Teki1_1_No) >= 91 And ch_Teki1_1_Rt1_8(Teki1_1_No) <= 163) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If
                            If (ch_Teki1_1_Rt1_8(Teki1_1_No) >= 164 And ch_Teki1_1_Rt1_8(Teki1_1_No) <= 180) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If

                            ' The 50x80 barrel box starts at (Px-10, Py-10), so the rotation point
                            ' is 25 pixels below its top and centred across its width.
                            g2.DrawImage(PicTeki2_0_1_Hu1_0_1.Image, New System.Drawing.Rectangle(New Point(ch_Teki1_1_Px(Teki1_1_No) - 10, ch_Teki1_1_Py(Teki1_1_No) - 25 + 15), New Size(50, 80)), New System.Drawing.Rectangle(New Point(0, 0), New Size(50, 80)), GraphicsUnit.Pixel)
                            g.Dispose()
                            m.Dispose()
                            g2.Dispose()
                            mtx.Dispose()
                        End If
                    End If

                    ' Slot 211 uses the same sprites and aim as slot 208, but its body heading is
                    ' 180 degrees further round.
                    If (Teki1_1_No = 211) Then
                        If (m_Back_No = 1) Then
                            Dim g As Graphics
                            Dim m As System.Drawing.Drawing2D.Matrix
                            m = New System.Drawing.Drawing2D.Matrix()
                            ' The headings are 180 and then 204, each exactly 180 more than slot
                            ' 208's 0 and 24. Outside both m_GameTime ranges this body is again
                            ' drawn unrotated.
                            If (m_GameTime >= 0 And m_GameTime <= 1000) Then
                                m.RotateAt(CType(180 + ch_Teki1_1_Mr1_1(Teki1_1_No), Single), New System.Drawing.Point(ch_Teki1_1_Px(Teki1_1_No) + 15, ch_Teki1_1_Py(Teki1_1_No) + 15))
                            End If
                            If (m_GameTime >= 1001 And m_GameTime <= 4400) Then
                                m.RotateAt(CType(204 + ch_Teki1_1_Mr1_1(Teki1_1_No), Single), New System.Drawing.Point(ch_Teki1_1_Px(Teki1_1_No) + 15, ch_Teki1_1_Py(Teki1_1_No) + 15))
                            End If
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = m
                            g.DrawImage(PicTeki3_0_1_Hd1_0_1.Image, New System.Drawing.Rectangle(New Point(ch_Teki1_1_Px(Teki1_1_No) - 15, ch_Teki1_1_Py(Teki1_1_No) - 40), New Size(60, 110)), New System.Drawing.Rectangle(New Point(0, 0), New Size(60, 110)), GraphicsUnit.Pixel)

                            Dim g2 As Graphics
                            Dim mtx As System.Drawing.Drawing2D.Matrix
                            mtx = New System.Drawing.Drawing2D.Matrix()
                            ' The aim angle depends only on the two positions and not on the body
                            ' heading, so the flipped body does not flip the barrel. Slots 208 and
                            ' 211 at the same place show the same barrel angle.
                            mtx.RotateAt(CType((90 + System.Math.Atan2(ch_Teki1_1_Py(Teki1_1_No) + 15 - (ch_Jiki1_1_Py + 25), ch_Teki1_1_Px(Teki1_1_No) + 15 - (ch_Jiki1_1_Px + 25)) * 180 / System.Math.PI), Single), New System.Drawing.Point(ch_Teki1_1_Px(Teki1_1_No) + 15, ch_Teki1_1_Py(Teki1_1_No) + 15))
                            g2 = Graphics.FromImage(CanvasWork)
                            g2.Transform = mtx

                            If (ch_Teki1_1_Rt1_7(Teki1_1_No) >= 1 And ch_Teki1_1_Rt1_7(Teki1_1_No) <= 73) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If
                            If (ch_Teki1_1_Rt1_7(Teki1_1_No) >= 74 And ch_Teki1_1_Rt1_7(Teki1_1_No) <= 90) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If
                            If (ch_Teki1_1_Rt1_8(Teki1_1_No) >= 91 And ch_Teki1_1_Rt1_8(Teki1_1_No) <= 163) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If
                            If (ch_Teki1_1_Rt1_8(Teki1_1_No) >= 164 And ch_Teki1_1_Rt1_8(Teki1_1_No) <= 180) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If

                            g2.DrawImage(PicTeki3_0_1_Hu1_0_1.Image, New System.Drawing.Rectangle(New Point(ch_Teki1_1_Px(Teki1_1_No) - 15, ch_Teki1_1_Py(Teki1_1_No) - 37 + 22), New Size(60, 60 + 44)), New System.Drawing.Rectangle(New Point(0, 0), New Size(60, 60 + 44)), GraphicsUnit.Pixel)
                            g.Dispose()
                            m.Dispose()
                            g2.Dispose()
                            mtx.Dispose()
                        End If
                    End If


                    ' Slot 212 uses the same sprites and -Rt1_6 barrel as slot 209, with a body
                    ' heading of 182 instead of 2.
                    If (Teki1_1_No = 212) Then
                        If (m_Back_No = 1) Then
                            Dim g As Graphics
                            Dim m As System.Drawing.Drawing2D.Matrix
                            m = New System.Drawing.Drawing2D.Matrix()
                            ' There is no m_GameTime test here either. The value 182 is 180 more
                            ' than slot 209's 2.
                            m.RotateAt(CType(182 + ch_Teki1_1_Mr1_1(Teki1_1_No), Single), New System.Drawing.Point(ch_Teki1_1_Px(Teki1_1_No) + 15, ch_Teki1_1_Py(Teki1_1_No) + 15))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = m
                            g.DrawImage(PicTeki1_0_1_Hd1_0_1.Image, New System.Drawing.Rectangle(New Point(ch_Teki1_1_Px(Teki1_1_No) - 10, ch_Teki1_1_Py(Teki1_1_No) - 30), New Size(50, 90)), New System.Drawing.Rectangle(New Point(0, 0), New Size(50, 90)), GraphicsUnit.Pixel)


                            Dim g2 As Graphics
                            Dim mtx As System.Drawing.Drawing2D.Matrix
                            mtx = New System.Drawing.Drawing2D.Matrix()
                            ' The rotation point and sign are the same as slot 209's, so the
                            ' barrels of 209 and 212 turn together.
                            mtx.RotateAt(CType(0 - ch_Teki1_1_Rt1_6(Teki1_1_No), Single), New System.Drawing.Point(ch_Teki1_1_Px(Teki1_1_No) - 5 + 20, ch_Teki1_1_Py(Teki1_1_No) - 17 + 12 + 20))
                            g2 = Graphics.FromImage(CanvasWork)
                            g2.Transform = mtx

                            If (ch_Teki1_1_Rt1_7(Teki1_1_No) >= 1 And ch_Teki1_1_Rt1_7(Teki1_1_No) <= 65) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If
                            If (ch_Teki1_1_Rt1_7(Teki1_1_No) >= 66 And ch_Teki1_1_Rt1_7(Teki1_1_No) <= 90) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If
                            If (ch_Teki1_1_Rt1_8(Teki1_1_No) >= 91 And ch_Teki1_1_Rt1_8(Teki1_1_No) <= 155) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If
                            If (ch_Teki1_1_Rt1_8(Teki1_1_No) >= 156 And ch_Teki1_1_Rt1_8(Teki1_1_No) <= 180) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If

                            g2.DrawImage(PicTeki1_0_1_Hu1_0_1.Image, New System.Drawing.Rectangle(New Point(ch_Teki1_1_Px(Teki1_1_No) - 5, ch_Teki1_1_Py(Teki1_1_No) - 17 + 12), New Size(40, 64)), New System.Drawing.Rectangle(New Point(0, 0), New Size(40, 64)), GraphicsUnit.Pixel)
                            If (m_Back_No = 70) Then
                                If (ch_Teki1_1_Rt1_7(Teki1_1_No) >= 1 And ch_Teki1_1_Rt1_7(Teki1_1_No) <= 65) Then
                                    Dim iX As Integer
                                    For iX = 0 To 32
                                        g2.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_Px(Teki1_1_No) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(Teki1_1_No) - iX ^ 2 + 10, Integer), ch_Teki1_1_Py(Teki1_1_No) - 5 - 16 + CType(iX * 1 * ch_Teki1_1_Rt1_7(Teki1_1_No) + 38, Integer)), New Size(20, 40)), New System.Drawing.Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)
                                    Next
                                End If
                                If (ch_Teki1_1_Rt1_7(Teki1_1_No) >= 66 And ch_Teki1_1_Rt1_7(Teki1_1_No) <= 90) Then
                                    Dim iX As Integer
                                    For iX = 0 To 32
                                        g2.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_Px(Teki1_1_No) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(Teki1_1_No) - iX ^ 2 + 10 + 0.5 * (ch_Teki1_1_Rt1_7(Teki1_1_No) - 66), Integer), ch_Teki1_1_Py(Teki1_1_No) - 5 - 16 + CType(iX * 1 * 65 - iX * 1 * (ch_Teki1_1_Rt1_7(Teki1_1_No) - 66) + 38, Integer)), New Size(24 - (ch_Teki1_1_Rt1_7(Teki1_1_No) - 66), 40)), New System.Drawing.Rectangle(New Point(0, 0), New Size(24, 40)), GraphicsUnit.Pixel)

                                    Next
                                End If
                                If (ch_Teki1_1_Rt1_8(Teki1_1_No) >= 91 And ch_Teki1_1_Rt1_8(Teki1_1_No) <= 155) Then
                                    Dim iX As Integer
                                    For iX = 0 To 32
                                        g2.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_Px(Teki1_1_No) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(Teki1_1_No) - iX ^ 2 + 10, Integer), ch_Teki1_1_Py(Teki1_1_No) - 5 - 16 + CType(iX * 1 * (ch_Teki1_1_Rt1_8(Teki1_1_No) - 91) + 38, Integer)), New Size(24, 40)), New System.Drawing.Rectangle(New Point(0, 0), New Size(24, 40)), GraphicsUnit.Pixel)

                                    Next
                                End If
                                If (ch_Teki1_1_Rt1_8(Teki1_1_No) >= 156 And ch_Teki1_1_Rt1_8(Teki1_1_No) <= 180) Then
                                    Dim iX As Integer
                                    For iX = 0 To 32
                                        g2.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_Px(Teki1_1_No) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(Teki1_1_No) - iX ^ 2 + 10 + 0.5 * (ch_Teki1_1_Rt1_8(Teki1_1_No) - 156), Integer), ch_Teki1_1_Py(Teki1_1_No) - 5 - 16 + CType(iX * 1 * 155 - iX * 1 * (ch_Teki1_1_Rt1_8(Teki1_1_No) - 156) + 38, Integer)), New Size(24 - (ch_Teki1_1_Rt1_8(Teki1_1_No) - 156), 40)), New System.Drawing.Rectangle(New Point(0, 0), New Size(24, 40)), GraphicsUnit.Pixel)

                                    Next
                                End If

                                If (ch_Teki1_1_Rt1_7(Teki1_1_No) >= 1 And ch_Teki1_1_Rt1_7(Teki1_1_No) <= 65) Then
                                    Dim iX As Integer
                                    For iX = 0 To 32
                                        g2.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_Px(Teki1_1_No) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(Teki1_1_No) - iX ^ 2 + 10, Integer), ch_Teki1_1_Py(Teki1_1_No) - 5 - 16 + CType(iX * 1 * ch_Teki1_1_Rt1_7(Teki1_1_No) + 38, Integer)), New Size(20, 40)), New System.Drawing.Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)
                                    Next
                                End If
                                If (ch_Teki1_1_Rt1_7(Teki1_1_No) >= 66 And ch_Teki1_1_Rt1_7(Teki1_1_No) <= 90) Then
                                    Dim iX As Integer
                                    For iX = 0 To 32
                                        g2.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_Px(Teki1_1_No) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(Teki1_1_No) - iX ^ 2 + 10 + 0.5 * (ch_Teki1_1_Rt1_7(Teki1_1_No) - 66), Integer), ch_Teki1_1_Py(Teki1_1_No) - 5 - 16 + CType(iX * 1 * 65 - iX * 1 * (ch_Teki1_1_Rt1_7(Teki1_1_No) - 66) + 38, Integer)), New Size(24 - (ch_Teki1_1_Rt1_7(Teki1_1_No) - 66), 40)), New System.Drawing.Rectangle(New Point(0, 0), New Size(24, 40)), GraphicsUnit.Pixel)

                                    Next
                                End If
                                If (ch_Teki1_1_Rt1_8(Teki1_1_No) >= 91 And ch_Teki1_1_Rt1_8(Teki1_1_No) <= 155) Then
                                    Dim iX As Integer
                                    For iX = 0 To 32
                                        g2.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_Px(Teki1_1_No) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(Teki1_1_No) - iX ^ 2 + 10, Integer), ch_Teki1_1_Py(Teki1_1_No) - 5 - 16 + CType(iX * 1 * (ch_Teki1_1_Rt1_8(Teki1_1_No) - 91) + 38, Integer)), New Size(24, 40)), New System.Drawing.Rectangle(New Point(0, 0), New Size(24, 40)), GraphicsUnit.Pixel)

                                    Next
                                End If
                                If (ch_Teki1_1_Rt1_8(Teki1_1_No) >= 156 And ch_Teki1_1_Rt1_8(Teki1_1_No) <= 180) Then
                                    Dim iX As Integer
                                    For iX = 0 To 32
                                        g2.DrawImage(PicTeki1_0_1_Ht1_0_2.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_Px(Teki1_1_No) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(Teki1_1_No) - iX ^ 2 + 10 + 0.5 * (ch_Teki1_1_Rt1_8(Teki1_1_No) - 156), Integer), ch_Teki1_1_Py(Teki1_1_No) - 5 - 16 + CType(iX * 1 * 155 - iX * 1 * (ch_Teki1_1_Rt1_8(Teki1_1_No) - 156) + 38, Integer)), New Size(24 - (ch_Teki1_1_Rt1_8(Teki1_1_No) - 156), 40)), New System.Drawing.Rectangle(New Point(0, 0), New Size(24, 40)), GraphicsUnit.Pixel)
                                    Next
                                End If

                                g2.DrawImage(PicTeki1_0_1.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_Px(Teki1_1_No) - 5 - 20 - 0.7 * ch_Teki1_1_Rt1_2(Teki1_1_No), Integer), ch_Teki1_1_Py(Teki1_1_No) - 5 - 16), New Size(40, 40)), New System.Drawing.Rectangle(New Point(0, 0), New Size(40, 40)), GraphicsUnit.Pixel)
                                g2.DrawImage(PicTeki1_0_1.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_Px(Teki1_1_No) - 5 + 20 + 0.7 * ch_Teki1_1_Rt1_2(Teki1_1_No), Integer), ch_Teki1_1_Py(Teki1_1_No) - 5 - 16), New Size(40, 40)), New System.Drawing.Rectangle(New Point(0, 0), New Size(40, 40)), GraphicsUnit.Pixel)
                            End If
                            g.Dispose()
                            m.Dispose()
                            g2.Dispose()
                            mtx.Dispose()
                        End If
                    End If


                    ' Slot 213 follows slot 210 with the body heading turned a further 180
                    ' degrees: 178 and 156 against -2 and -24.
                    If (Teki1_1_No = 213) Then
                        If (m_Back_No = 1) Then
                            Dim g As Graphics
                            Dim m As System.Drawing.Drawing2D.Matrix
                            m = New System.Drawing.Drawing2D.Matrix()
                            If (m_GameTime >= 0 And m_GameTime <= 1000) Then
                                m.RotateAt(CType(178 + ch_Teki1_1_Mr1_1(Teki1_1_No), Single), New System.Drawing.Point(ch_Teki1_1_Px(Teki1_1_No) + 15, ch_Teki1_1_Py(Teki1_1_No) + 15))
                            End If
                            ' Going from 1000 to 1001, the heading jumps by 22 degrees in a single
                            ' call. The two ranges set fixed values, and nothing blends between
                            ' them.
                            If (m_GameTime >= 1001 And m_GameTime <= 4400) Then
                                m.RotateAt(CType(156 + ch_Teki1_1_Mr1_1(Teki1_1_No), Single), New System.Drawing.Point(ch_Teki1_1_Px(Teki1_1_No) + 15, ch_Teki1_1_Py(Teki1_1_No) + 15))
                            End If
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = m
                            g.DrawImage(PicTeki2_0_1_Hd1_0_1.Image, New System.Drawing.Rectangle(New Point(ch_Teki1_1_Px(Teki1_1_No) - 15, ch_Teki1_1_Py(Teki1_1_No) - 35), New Size(60, 100)), New System.Drawing.Rectangle(New Point(0, 0), New Size(60, 100)), GraphicsUnit.Pixel)

                            Dim g2 As Graphics
                            Dim mtx As System.Drawing.Drawing2D.Matrix
                            mtx = New System.Drawing.Drawing2D.Matrix()
                            ' The angle and rotation point are the same as slot 210's, so the
                            ' barrels of 210 and 213 turn together.
                            mtx.RotateAt(CType(ch_Teki1_1_Rt1_6(Teki1_1_No), Single), New Point(ch_Teki1_1_Px(Teki1_1_No) - 10 + 25, ch_Teki1_1_Py(Teki1_1_No) - 25 + 15 + 25))
                            g2 = Graphics.FromImage(CanvasWork)
                            g2.Transform = mtx


                            If (ch_Teki1_1_Rt1_7(Teki1_1_No) >= 1 And ch_Teki1_1_Rt1_7(Teki1_1_No) <= 73) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If
                            If (ch_Teki1_1_Rt1_7(Teki1_1_No) >= 74 And ch_Teki1_1_Rt1_7(Teki1_1_No) <= 90) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If
                            If (ch_Teki1_1_Rt1_8(Teki1_1_No) >= 91 And ch_Teki1_1_Rt1_8(Teki1_1_No) <= 163) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If
                            If (ch_Teki1_1_Rt1_8(Teki1_1_No) >= 164 And ch_Teki1_1_Rt1_8(Teki1_1_No) <= 180) Then
                                Dim iX As Integer
                                For iX = 0 To 32
                                Next
                            End If

                            g2.DrawImage(PicTeki2_0_1_Hu1_0_1.Image, New System.Drawing.Rectangle(New Point(ch_Teki1_1_Px(Teki1_1_No) - 10, ch_Teki1_1_Py(Teki1_1_No) - 25 + 15), New Size(50, 80)), New System.Drawing.Rectangle(New Point(0, 0), New Size(50, 80)), GraphicsUnit.Pixel)
                            g.Dispose()
                            m.Dispose()
                            g2.Dispose()
                            mtx.Dispose()
                        End If
                    End If
                End If


                ' This runs after the drawing branch in the same call. The drawing branch needs
                ' BonBon to be 0, so one call never does both.
                If (ch_Teki1_1_BonBon(Teki1_1_No) > 0) Then
                    ' Dx and Dy are zeroed on every call while BonBon is above zero, so the slot
                    ' keeps them at zero for the whole count.
                    ch_Teki1_1_Dx(Teki1_1_No) = 0
                    ch_Teki1_1_Dy(Teki1_1_No) = 0
                    ' BonBon_Cnt gains one per call. Starting from 0, the reset fires on the 22nd
                    ' call. If the counter already holds 21 or more on entry, the reset fires on
                    ' this call.
                    ch_Teki1_1_BonBon_Cnt(Teki1_1_No) += 1
                    If (ch_Teki1_1_BonBon_Cnt(Teki1_1_No) >= 22) Then
                        ' The slot is parked at the middle of the x range 0 to Screen_Width-30 and
                        ' far above the y range -30 to 690, where its swing counters stay frozen.
                        ' For example, Screen_Width 640 gives x 305. An odd width such as 641
                        ' gives 305.5, which CType rounds to the even value 306.
                        ch_Teki1_1_Px(Teki1_1_No) = CType((Screen_Width - 30) / 2, Integer)
                        ch_Teki1_1_Py(Teki1_1_No) = -2550
                        ' Both Mrt1_1 and Mr1_1 are cleared, so the next activation starts the
                        ' body at its base heading. Rt1_1 to Rt1_8 are not touched here and keep
                        ' their values.
                        ch_Teki1_1_Mrt1_1(Teki1_1_No) = 0
                        ch_Teki1_1_Mr1_1(Teki1_1_No) = 0
                        ' The count is left at 23, above the trigger of 22, rather than at 0.
                        ch_Teki1_1_BonBon_Cnt(Teki1_1_No) = 0 + 23
                        ch_Teki1_1_BonBon(Teki1_1_No) = 0
                        ' With Active cleared, the loop skips this slot on later calls until
                        ' Active is set back to 1.
                        ch_Teki1_1_Active(Teki1_1_No) = 0
                        ' The score grows by 32 times one more than the slot number. That is 6688
                        ' for slot 208, rising to 6848 for slot 213, so later slots are worth
                        ' slightly more.
                        m_Score += (0 + 32) * (1 + Teki1_1_No)
                        ' m_Gekituisuu goes up by one for each slot reset, at the same moment as
                        ' the score.
                        m_Gekituisuu += 1
                    End If
                End If
            End If

        Next


    End Sub


End Class
