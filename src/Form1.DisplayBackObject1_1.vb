Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one step of the turret slots 126 to 165 and draws them onto the bitmap passed in, using
    ''' the image set chosen by m_Back_No (1 to 10). For each active slot that is not exploding, a
    ''' per-slot frame counter in ch_Teki1_1_Rt1_1 is advanced first. The drawing step of the same
    ''' call then reads the plate offsets Rt1_2 and Rt1_3 that the counter moves, so each frame
    ''' shows the offsets just computed. Depending on Py, a slot is drawn either as a rotated base
    ''' with four separated plate quarters or as one flat, unrotated image. After drawing, any slot
    ''' whose BonBon is above zero has its velocity cleared and its blast count raised; once the
    ''' count reaches 22 it is parked off screen, deactivated and added to m_Score and m_Gekituisuu.
    ''' All of this state lives in the form's per-slot arrays and fields, so the results carry over
    ''' from one call to the next.
    ''' </summary>
    Public Sub DisplayBackObject1_1(ByVal CanvasWork As Bitmap)

        ' Any m_Back_No outside 1 to 10 skips the whole loop, including the explosion countdown
        ' below. A turret that is exploding then neither finishes nor scores until the stage
        ' number is back in range.
        If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 3 Or m_Back_No = 4 Or m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7 Or m_Back_No = 8 Or m_Back_No = 9 Or m_Back_No = 10 Then

            ' Only slots 126 to 165 of the turret arrays are handled here, forty in all. They form
            ' eight blocks of five, alternating between bronze (126-130, 136-140, 146-150, 156 up)
            ' and edge (131-135, 141-145, 151-155, 161-165).
            For i As Integer = 126 To 165

                ' Inactive slots skip the plate cycle and drawing. The explosion block after this
                ' If still runs for them, because it tests BonBon alone.
                If ch_Teki1_1_Active(i) = 1 Then

                    ' A slot whose BonBon is above zero is exploding. It gets no plate cycle and
                    ' no turret drawing here while the blast counts down.
                    If ch_Teki1_1_BonBon(i) = 0 Then

                        ' This repeats the loop range. If the loop bounds are widened, this test
                        ' must be widened with them, or the new slots are never cycled or drawn.
                        If (i >= 126) And (i <= 165) Then
                            ' Because of the outer stage test, m_Back_No is already between 1 and
                            ' 10 here, so this test and the matching one before the drawing step
                            ' always pass. What actually decides whether a slot is cycled or drawn
                            ' is its Active flag, its BonBon value and its Py.
                            If m_Back_No >= 1 Then

                                ' canvas1 gets a new Graphics in whichever of the two drawing
                                ' branches runs, and it is disposed at the end of that same
                                ' branch. No Graphics made for one slot is used for another.
                                Dim canvas1 As Graphics   'Graphics object to work with
                                ' The matrix is created and disposed only in the rotated branch,
                                ' and it is always given a new Matrix before use. The flat branch
                                ' never reads it.
                                Dim rotatedImageObj1 As System.Drawing.Drawing2D.Matrix  'Matrix object used to transform image

                                ' Only this block writes the plate offsets. The drawing code below
                                ' just reads Rt1_2 and Rt1_3, so any change to how the plates move
                                ' belongs here and in the edge copy, not in the twenty groups of
                                ' draws.
                                If m_Back_No >= 1 And m_Back_No <= 10 Then
                                    ' The plate counter advances only while Py is 70 or more. A
                                    ' turret above that line holds its phase and resumes where it
                                    ' stopped once it moves down past 70. The drawing below uses
                                    ' the narrower window 70 to Screen_Height + 700, so beyond the lower
                                    ' bound the counter keeps running while only the flat image is
                                    ' shown.
                                    If ch_Teki1_1_Py(i) >= 70 Then

                                        'ブロンズ
                                        If (i >= 126) And (i <= 130) _
                                        Or (i >= 136) And (i <= 140) _
                                        Or (i >= 146) And (i <= 150) _
                                        Or (i >= 156) And (i <= 160) _
                                        Then
                                            ' In VB And binds tighter than Or, so each pair in the
                                            ' test above forms one range. Every slot from 156 to 165
                                            ' falls in exactly one group. Rt1_1 is the per-slot frame
                                            ' counter that drives the plate cycle.
                                            ch_Teki1_1_Rt1_1(i) = ch_Teki1_1_Rt1_1(i) + 1
                                            ' One cycle, by counter value after the increment.
                                            ' 11-20 moves the plates apart sideways by one unit a
                                            ' frame (Rt1_2 +10). 31-40 moves them apart vertically
                                            ' (Rt1_3 +10). 101-110 closes the vertical gap and
                                            ' 121-130 closes the sideways one. The plates hold
                                            ' their pose through 21-30, 41-100 and 111-120, and
                                            ' stay closed from 131 to 640.
                                            If ch_Teki1_1_Rt1_1(i) >= 11 And ch_Teki1_1_Rt1_1(i) <= 20 Then
                                                ' At counter 20 the left plates sit 10 further left
                                                ' and the right plates 10 further right than at the
                                                ' start of the cycle.
                                                ch_Teki1_1_Rt1_2(i) = ch_Teki1_1_Rt1_2(i) + 1
                                                ' Rt1_5 rises by one on each of these ten frames
                                                ' alongside Rt1_2, so a value of 0 at counter 10
                                                ' becomes 10 at counter 20.
                                                ch_Teki1_1_Rt1_5(i) = ch_Teki1_1_Rt1_5(i) + 1
                                            End If
                                            ' From 21 to 30 neither Rt1_2 nor Rt1_3 changes, so
                                            ' the plates rest at the sideways spread reached at 20
                                            ' while only Rt1_5 keeps counting.
                                            If ch_Teki1_1_Rt1_1(i) >= 21 And ch_Teki1_1_Rt1_1(i) <= 30 Then
                                                ' By counter 30, Rt1_5 has gained 20 since the cycle
                                                ' began, one per frame from 11 on.
                                                ch_Teki1_1_Rt1_5(i) = ch_Teki1_1_Rt1_5(i) + 1
                                            End If
                                            ' The vertical opening starts only after ten frames of
                                            ' holding the sideways spread (21-30), so the plates
                                            ' open in two separate steps.
                                            If ch_Teki1_1_Rt1_1(i) >= 31 And ch_Teki1_1_Rt1_1(i) <= 40 Then
                                                ' Each of these ten frames adds one to Rt1_3. From a
                                                ' start of 0, Rt1_3 is 10 at counter 40, so the top
                                                ' and bottom halves stand 20 units apart while the
                                                ' sideways gap also stays at 20.
                                                ch_Teki1_1_Rt1_3(i) = ch_Teki1_1_Rt1_3(i) + 1
                                                ' Rt1_5 advances here as well, so its one-per-frame
                                                ' run covers the whole stretch from 11 to 40 without
                                                ' a break: 30 steps in all.
                                                ch_Teki1_1_Rt1_5(i) = ch_Teki1_1_Rt1_5(i) + 1
                                            End If
                                            ' Counter values 41 to 50 match no range, so nothing
                                            ' changes for ten frames before Rt1_4 starts to move
                                            ' here.
                                            If ch_Teki1_1_Rt1_1(i) >= 51 And ch_Teki1_1_Rt1_1(i) <= 60 Then
                                                ' Rt1_4 gains one on each of these frames. From 0 at
                                                ' counter 50, it reaches 10 at counter 60.
                                                ch_Teki1_1_Rt1_4(i) = ch_Teki1_1_Rt1_4(i) + 1
                                                ' Over one cycle, Rt1_5 gains 10 + 10 + 10 + 10 * 50
                                                ' = 530. Rt1_4 gains 10 + 20 + 10 = 40 across the
                                                ' ranges 51-60, 61-80 and 81-90. Neither is reset in
                                                ' this method, so both keep growing with every
                                                ' cycle.
                                                ch_Teki1_1_Rt1_5(i) = ch_Teki1_1_Rt1_5(i) + 50
                                            End If
                                            ' This range and the next continue the same one-step
                                            ' rise that began at 51. For Rt1_4 the three ranges
                                            ' act as a single span from 51 to 90, as long as all
                                            ' three are edited together.
                                            If ch_Teki1_1_Rt1_1(i) >= 61 And ch_Teki1_1_Rt1_1(i) <= 80 Then
                                                ' At counter 80, Rt1_4 stands 30 above its value at
                                                ' 50.
                                                ch_Teki1_1_Rt1_4(i) = ch_Teki1_1_Rt1_4(i) + 1
                                            End If
                                            ' These are the last ten frames of the Rt1_4 rise. At
                                            ' counter 90 it is 40 above its value at 50, and from
                                            ' 91 to 100 nothing changes at all.
                                            If ch_Teki1_1_Rt1_1(i) >= 81 And ch_Teki1_1_Rt1_1(i) <= 90 Then
                                                ch_Teki1_1_Rt1_4(i) = ch_Teki1_1_Rt1_4(i) + 1
                                            End If
                                            ' When the counter reaches 101, the plates have stood
                                            ' fully open since 41, sixty frames in all. This range
                                            ' then starts closing them, top and bottom first.
                                            If ch_Teki1_1_Rt1_1(i) >= 101 And ch_Teki1_1_Rt1_1(i) <= 110 Then
                                                ' These are the same ten steps as 31-40, run in
                                                ' reverse, so Rt1_3 ends each cycle at the value it
                                                ' started with. Changing the length of one range
                                                ' without the other makes the plates creep a little
                                                ' further every cycle.
                                                ch_Teki1_1_Rt1_3(i) = ch_Teki1_1_Rt1_3(i) - 1
                                            End If
                                            ' Counter values 111 to 120 are another ten-frame rest
                                            ' in which only the sideways gap is still open. This
                                            ' range then closes it.
                                            If ch_Teki1_1_Rt1_1(i) >= 121 And ch_Teki1_1_Rt1_1(i) <= 130 Then
                                                ' This mirrors 11-20 for Rt1_2, so the sideways gap
                                                ' closes last, after the vertical one, and Rt1_2
                                                ' also returns to its starting value.
                                                ch_Teki1_1_Rt1_2(i) = ch_Teki1_1_Rt1_2(i) - 1
                                            End If
                                            ' The reset runs after the phase tests on the same
                                            ' frame, so 641 itself fires no phase and the next
                                            ' frame counts from 1. One full cycle is therefore 641
                                            ' frames while Py stays at 70 or more. The phase
                                            ' ranges do not overlap, so at most one phase acts on
                                            ' a slot per frame.
                                            If ch_Teki1_1_Rt1_1(i) >= 641 Then
                                                ' Writing 0 rather than 1 matters because the next
                                                ' call increments before testing, so it sees 1.
                                                ' Counts 1 to 10 then form a quiet lead-in before
                                                ' the sideways opening at 11.
                                                ch_Teki1_1_Rt1_1(i) = 0
                                            End If
                                        End If

                                        'エッジ
                                        If (i >= 131) And (i <= 135) _
                                        Or (i >= 141) And (i <= 145) _
                                        Or (i >= 151) And (i <= 155) _
                                        Or (i >= 161) And (i <= 165) _
                                        Then
                                            ' Edge slots run exactly the same timetable as bronze
                                            ' slots. The two copies must be edited together, or
                                            ' the two kinds of turret fall out of step.
                                            ch_Teki1_1_Rt1_1(i) = ch_Teki1_1_Rt1_1(i) + 1
                                            ' For an edge slot whose Rt1_2 starts at 0, these ten
                                            ' frames leave it at 10. The gap between the left and
                                            ' right quarters drawn below therefore grows from 0 to
                                            ' 20 units over the same ten frames.
                                            If ch_Teki1_1_Rt1_1(i) >= 11 And ch_Teki1_1_Rt1_1(i) <= 20 Then
                                                ch_Teki1_1_Rt1_2(i) = ch_Teki1_1_Rt1_2(i) + 1
                                                ' As in the bronze copy, Rt1_5 counts along with
                                                ' Rt1_2 here, one per frame.
                                                ch_Teki1_1_Rt1_5(i) = ch_Teki1_1_Rt1_5(i) + 1
                                            End If
                                            ' From 21 to 30 no offset moves, which separates the
                                            ' sideways opening from the vertical one by ten
                                            ' frames.
                                            If ch_Teki1_1_Rt1_1(i) >= 21 And ch_Teki1_1_Rt1_1(i) <= 30 Then
                                                ch_Teki1_1_Rt1_5(i) = ch_Teki1_1_Rt1_5(i) + 1
                                            End If
                                            ' Rt1_3 pushes the top quarters up and the bottom
                                            ' quarters down by the same amount, so the vertical
                                            ' opening stays centred on the rotation pivot.
                                            If ch_Teki1_1_Rt1_1(i) >= 31 And ch_Teki1_1_Rt1_1(i) <= 40 Then
                                                ch_Teki1_1_Rt1_3(i) = ch_Teki1_1_Rt1_3(i) + 1
                                                ch_Teki1_1_Rt1_5(i) = ch_Teki1_1_Rt1_5(i) + 1
                                            End If
                                            ' Unlike every other step in the cycle, the Rt1_5 step
                                            ' in this range adds 50 per frame instead of 1.
                                            If ch_Teki1_1_Rt1_1(i) >= 51 And ch_Teki1_1_Rt1_1(i) <= 60 Then
                                                ch_Teki1_1_Rt1_4(i) = ch_Teki1_1_Rt1_4(i) + 1
                                                ch_Teki1_1_Rt1_5(i) = ch_Teki1_1_Rt1_5(i) + 50
                                            End If
                                            ' Rt1_4 keeps rising by one per frame, just as in the
                                            ' bronze copy, with no pause between 60 and 61.
                                            If ch_Teki1_1_Rt1_1(i) >= 61 And ch_Teki1_1_Rt1_1(i) <= 80 Then
                                                ch_Teki1_1_Rt1_4(i) = ch_Teki1_1_Rt1_4(i) + 1
                                            End If
                                            ' After this range, Rt1_4 holds still until the
                                            ' counter wraps and reaches 51 again in the next
                                            ' cycle.
                                            If ch_Teki1_1_Rt1_1(i) >= 81 And ch_Teki1_1_Rt1_1(i) <= 90 Then
                                                ch_Teki1_1_Rt1_4(i) = ch_Teki1_1_Rt1_4(i) + 1
                                            End If
                                            ' After counter 110, Rt1_3 is back at the value it had
                                            ' before counter 31. With a start of 0, the top and
                                            ' bottom quarters meet again.
                                            If ch_Teki1_1_Rt1_1(i) >= 101 And ch_Teki1_1_Rt1_1(i) <= 110 Then
                                                ch_Teki1_1_Rt1_3(i) = ch_Teki1_1_Rt1_3(i) - 1
                                            End If
                                            ' Freezing the counter while Py is below 70 does not
                                            ' unbalance the offsets. The counter resumes at the
                                            ' same value, so each step added while opening is
                                            ' still removed while closing.
                                            If ch_Teki1_1_Rt1_1(i) >= 121 And ch_Teki1_1_Rt1_1(i) <= 130 Then
                                                ch_Teki1_1_Rt1_2(i) = ch_Teki1_1_Rt1_2(i) - 1
                                            End If
                                            ' Each slot has its own counter, so turrets that began
                                            ' cycling on different frames stay out of phase with
                                            ' one another.
                                            If ch_Teki1_1_Rt1_1(i) >= 641 Then
                                                ch_Teki1_1_Rt1_1(i) = 0
                                            End If
                                        End If

                                    End If
                                End If

                                ' The drawing step runs on every call for each active slot that is
                                ' not exploding, whether or not the counter above advanced. The Py
                                ' window just below chooses between the rotated and the flat form.
                                If m_Back_No >= 1 Then
                                    ' The lower bound matches the counter's test above, so
                                    ' whenever the turret is drawn with moving plates its cycle is
                                    ' advancing. Inside this window the turret is drawn as a
                                    ' rotating base with four plates. Outside it, the Else branch
                                    ' draws one flat image instead.
                                    If ch_Teki1_1_Py(i) >= 70 And ch_Teki1_1_Py(i) <= Screen_Height + 700 Then

                                        '画像を回転する(ビーム)
                                        rotatedImageObj1 = New System.Drawing.Drawing2D.Matrix()

                                        '自機を狙いつつ回転する三人称視点運転感覚
                                        ch_Teki1_1_Rot1_1(i) = Math.Atan2(ch_Jiki1_1_Py + 25 - (ch_Teki1_1_Py(i) + 15), ch_Jiki1_1_Px + 30 - (ch_Teki1_1_Px(i) + 15))
                                        ' Rot1_1 now holds the angle in radians, between -pi and
                                        ' pi, from the turret point (Px + 15, Py + 15) to the
                                        ' point (ch_Jiki1_1_Px + 30, ch_Jiki1_1_Py + 25).
                                        ' Math.Atan2 takes the y difference first. For example, a
                                        ' Jiki at (85, 290) and a turret at (100, 200) give
                                        ' Atan2(100, 0), which is pi / 2. This test compares the
                                        ' stored value with the same expression computed again,
                                        ' and when the two are equal the first branch is taken.
                                        If ch_Teki1_1_Rot1_1(i) >= Math.Atan2(ch_Jiki1_1_Py + 25 - (ch_Teki1_1_Py(i) + 15), ch_Jiki1_1_Px + 30 - (ch_Teki1_1_Px(i) + 15)) Then
                                            ' Rot1_2 changes by exactly one degree per frame, in
                                            ' whichever direction the test picks. With screen y
                                            ' growing downward, a positive RotateAt angle turns
                                            ' clockwise on screen. Rot1_2 is never wrapped back
                                            ' into 0 to 360, and RotateAt gives the same turn for
                                            ' 370 as for 10.
                                            ch_Teki1_1_Rot1_2(i) = ch_Teki1_1_Rot1_2(i) + 1
                                        ElseIf ch_Teki1_1_Rot1_1(i) < Math.Atan2(ch_Jiki1_1_Py + 25 - (ch_Teki1_1_Py(i) + 15), ch_Jiki1_1_Px + 30 - (ch_Teki1_1_Px(i) + 15)) Then
                                            ' A decrease of one turns the turret one degree
                                            ' counter-clockwise on screen, the opposite of the
                                            ' branch above.
                                            ch_Teki1_1_Rot1_2(i) = ch_Teki1_1_Rot1_2(i) - 1
                                        End If

                                        ' Matrix.RotateAt takes degrees, so Rot1_2 is an angle in
                                        ' degrees, kept per slot from frame to frame. The pivot
                                        ' (Px + 15, Py + 15) is the centre of the 120 by 120
                                        ' square the plates cover, so the turret turns in place
                                        ' rather than swinging round a corner.
                                        rotatedImageObj1.RotateAt(ch_Teki1_1_Rot1_2(i), New Point(ch_Teki1_1_Px(i) + 15, ch_Teki1_1_Py(i) + 15))
                                        ' A fresh Graphics for each turret means the rotation
                                        ' matrix applies only to this turret's draws. Nothing else
                                        ' drawn on CanvasWork, including the other turrets, is
                                        ' turned by it.
                                        canvas1 = Graphics.FromImage(CanvasWork)
                                        ' The transform is set before any DrawImage, so the base
                                        ' and all four plates rotate together as one piece.
                                        ' Drawing first and assigning the transform afterwards
                                        ' would leave this frame's turret unrotated.
                                        canvas1.Transform = rotatedImageObj1
                                        ' Each background N uses its own pair of images:
                                        ' PicBack_0_0_0_Obj0_0_N is the four-plate sheet and
                                        ' PicBack_0_0_0_Obj0_0_N_bs0 is the base. All ten
                                        ' backgrounds share one layout. A change of size or offset
                                        ' therefore has to be repeated in all twenty drawing
                                        ' groups and in the flat draws of the Else branch.
                                        If m_Back_No = 1 Then

                                            'ブロンズ自機覚醒
                                            If (i >= 126) And (i <= 130) _
                                            Or (i >= 136) And (i <= 140) _
                                            Or (i >= 146) And (i <= 150) _
                                            Or (i >= 156) And (i <= 160) _
                                            Then
                                                ' The base is drawn before the plates so the plates
                                                ' cover it. At 60 by 120 from (Px - 15, Py - 45), it
                                                ' spans Px - 15 to Px + 45 and Py - 45 to Py + 75,
                                                ' which is centred on the same pivot as the plates.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_1_bs0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 45, 60, 120)
                                                ' The plate image is cut as a 2 by 2 sheet of 60 by
                                                ' 60 quarters, so it has to be at least 120 by 120
                                                ' pixels. This is the top-left quarter, shifted left
                                                ' by Rt1_2 and up by Rt1_3. With both at 0, the four
                                                ' quarters meet exactly on the square from (Px - 45,
                                                ' Py - 45) to (Px + 75, Py + 75), centred on the
                                                ' pivot.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_1.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                ' This is the top-right quarter. It sits 60 to the
                                                ' right of the top-left one and is pushed further
                                                ' right by Rt1_2, so the sideways gap between the
                                                ' halves is 2 * Rt1_2. For example, Rt1_2 = 10
                                                ' leaves a 20 unit gap.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_1.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                ' This is the bottom-left quarter. It sits 60 below
                                                ' the top-left one and is pushed further down by
                                                ' Rt1_3, so the gap between the top and bottom
                                                ' halves is 2 * Rt1_3.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_1.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                ' The bottom-right quarter takes both offsets, so it
                                                ' moves diagonally away from the pivot while the
                                                ' others move along one or both axes.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_1.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                            End If

                                            'エッジ自機覚醒
                                            If (i >= 131) And (i <= 135) _
                                            Or (i >= 141) And (i <= 145) _
                                            Or (i >= 151) And (i <= 155) _
                                            Or (i >= 161) And (i <= 165) _
                                            Then
                                                ' Edge slots on this background use the same images,
                                                ' order and layout as bronze slots. Only which slots
                                                ' reach this branch differs.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_1_bs0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 45, 60, 120)
                                                ' Worked example: Px 100, Py 200, Rt1_2 10 and Rt1_3
                                                ' 0 put this quarter at (45, 155), the top-right one
                                                ' at (125, 155) and both bottom ones at y 215. The
                                                ' left pair ends at x 105, which leaves the 20-unit
                                                ' gap between 105 and 125.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_1.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                ' The source rectangle starting at (60, 0) is the
                                                ' top-right cell of the sheet. Only the destination
                                                ' moves with Rt1_2 and Rt1_3; the cell cut from the
                                                ' sheet never changes.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_1.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                ' All four quarters are drawn through the same
                                                ' transform. After rotation, the gaps therefore open
                                                ' along the turret's own turned axes rather than the
                                                ' screen's axes.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_1.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                ' This is the last draw for the slot, so the
                                                ' bottom-right quarter ends up on top wherever
                                                ' quarters overlap. Overlap can only occur when
                                                ' Rt1_2 or Rt1_3 is below zero.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_1.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                            End If

                                        End If
                                        ' Background 2 uses the _2 plate sheet and the _2_bs0
                                        ' base, with the same base-first order and quarter layout
                                        ' as background 1.
                                        If m_Back_No = 2 Then

                                            'ブロンズ自機天国
                                            If (i >= 126) And (i <= 130) _
                                            Or (i >= 136) And (i <= 140) _
                                            Or (i >= 146) And (i <= 150) _
                                            Or (i >= 156) And (i <= 160) _
                                            Then
                                                ' Backgrounds differ only in which pair of images is
                                                ' passed. The base is still drawn at 60 by 120, so
                                                ' DrawImage stretches a _2_bs0 image of any other
                                                ' size to fit that box.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_2_bs0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 45, 60, 120)
                                                ' The corner of this top-left quarter, at (Px - 45 -
                                                ' Rt1_2, Py - 45 - Rt1_3), is the point that moves
                                                ' furthest from the pivot as both offsets grow.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_2.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_2.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_2.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                ' The bottom-right quarter is offset by +Rt1_2 and
                                                ' +Rt1_3, the exact mirror of the top-left one, so
                                                ' the four pieces stay symmetric about the pivot at
                                                ' every step of the cycle.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_2.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                            End If

                                            'エッジ自機天国
                                            If (i >= 131) And (i <= 135) _
                                            Or (i >= 141) And (i <= 145) _
                                            Or (i >= 151) And (i <= 155) _
                                            Or (i >= 161) And (i <= 165) _
                                            Then
                                                ' Edge slots on background 2 repeat the bronze draws
                                                ' exactly. A change to one group has to be copied
                                                ' here too, or the two kinds would look different on
                                                ' this background only.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_2_bs0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 45, 60, 120)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_2.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_2.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_2.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_2.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                            End If

                                        End If
                                        ' Background 3 uses the _3 images. The quarter offsets
                                        ' still rely on the plate sheet being a 2 by 2 grid of 60
                                        ' pixel cells.
                                        If m_Back_No = 3 Then

                                            'ブロンズ庭園
                                            If (i >= 126) And (i <= 130) _
                                            Or (i >= 136) And (i <= 140) _
                                            Or (i >= 146) And (i <= 150) _
                                            Or (i >= 156) And (i <= 160) _
                                            Then
                                                ' With Px 100 and Py 200, the base covers x 85 to
                                                ' 145 and y 155 to 275, which is centred on the
                                                ' pivot (115, 215).
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_3_bs0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 45, 60, 120)
                                                ' The source cell is given in pixels of the _3
                                                ' sheet, while the destination box is always 60 by
                                                ' 60. A sheet drawn at another scale would be
                                                ' stretched per cell rather than as a whole.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_3.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_3.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_3.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_3.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                            End If

                                            'エッジ庭園
                                            If (i >= 131) And (i <= 135) _
                                            Or (i >= 141) And (i <= 145) _
                                            Or (i >= 151) And (i <= 155) _
                                            Or (i >= 161) And (i <= 165) _
                                            Then
                                                ' Here too the base is drawn first, so the plates
                                                ' are painted over it. Drawing it last would put the
                                                ' base over the middle of the plate square.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_3_bs0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 45, 60, 120)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_3.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_3.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_3.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_3.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                            End If

                                        End If
                                        ' Background 4 uses the _4 images. Its base and plates
                                        ' rotate about the same pivot as on every other
                                        ' background.
                                        If m_Back_No = 4 Then

                                            'ブロンズ庭園天国
                                            If (i >= 126) And (i <= 130) _
                                            Or (i >= 136) And (i <= 140) _
                                            Or (i >= 146) And (i <= 150) _
                                            Or (i >= 156) And (i <= 160) _
                                            Then
                                                ' The pivot passed to RotateAt, (Px + 15, Py + 15),
                                                ' is the middle of both the base and the closed
                                                ' plate square. Rotation therefore leaves that point
                                                ' fixed on screen while everything else turns around
                                                ' it.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_4_bs0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 45, 60, 120)
                                                ' With Rt1_2 and Rt1_3 both at 10, this quarter
                                                ' starts at (Px - 55, Py - 55), ten units up and
                                                ' left of its closed position.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_4.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_4.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_4.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_4.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                            End If

                                            'エッジ庭園天国
                                            If (i >= 131) And (i <= 135) _
                                            Or (i >= 141) And (i <= 145) _
                                            Or (i >= 151) And (i <= 155) _
                                            Or (i >= 161) And (i <= 165) _
                                            Then
                                                ' Edge slots on background 4 take the same
                                                ' base-first path as bronze slots. Only the slot
                                                ' ranges tested above differ.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_4_bs0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 45, 60, 120)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_4.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_4.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_4.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_4.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                            End If

                                        End If
                                        ' Background 5 uses the _5 images, laid out exactly as on
                                        ' background 1.
                                        If m_Back_No = 5 Then

                                            'ブロンズ廃墟市街
                                            If (i >= 126) And (i <= 130) _
                                            Or (i >= 136) And (i <= 140) _
                                            Or (i >= 146) And (i <= 150) _
                                            Or (i >= 156) And (i <= 160) _
                                            Then
                                                ' Background 5 changes nothing but the images. The
                                                ' 60 by 120 base box and its offsets of -15 and -45
                                                ' are shared with every other background.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_5_bs0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 45, 60, 120)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_5.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_5.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_5.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_5.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                            End If

                                            'エッジ廃墟市街
                                            If (i >= 131) And (i <= 135) _
                                            Or (i >= 141) And (i <= 145) _
                                            Or (i >= 151) And (i <= 155) _
                                            Or (i >= 161) And (i <= 165) _
                                            Then
                                                ' The edge group on background 5 repeats the bronze
                                                ' group line for line, with the same _5 images.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_5_bs0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 45, 60, 120)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_5.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_5.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_5.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_5.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                            End If

                                        End If
                                        ' Background 6 uses the _6 images, laid out exactly as on
                                        ' background 1.
                                        If m_Back_No = 6 Then

                                            'ブロンズ廃墟市街天国
                                            If (i >= 126) And (i <= 130) _
                                            Or (i >= 136) And (i <= 140) _
                                            Or (i >= 146) And (i <= 150) _
                                            Or (i >= 156) And (i <= 160) _
                                            Then
                                                ' The base box for background 6 is identical to the
                                                ' others. Only the _6_bs0 image differs.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_6_bs0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 45, 60, 120)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_6.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_6.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_6.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_6.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                            End If

                                            'エッジ廃墟市街天国
                                            If (i >= 131) And (i <= 135) _
                                            Or (i >= 141) And (i <= 145) _
                                            Or (i >= 151) And (i <= 155) _
                                            Or (i >= 161) And (i <= 165) _
                                            Then
                                                ' Both groups on background 6 call the same draws in
                                                ' the same order, so a bronze and an edge turret in
                                                ' the same pose look identical here.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_6_bs0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 45, 60, 120)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_6.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_6.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_6.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_6.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                            End If

                                        End If
                                        ' Background 7 uses the _7 images, laid out exactly as on
                                        ' background 1.
                                        If m_Back_No = 7 Then

                                            'ブロンズ東洋庭園
                                            If (i >= 126) And (i <= 130) _
                                            Or (i >= 136) And (i <= 140) _
                                            Or (i >= 146) And (i <= 150) _
                                            Or (i >= 156) And (i <= 160) _
                                            Then
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_7_bs0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 45, 60, 120)
                                                ' VB names are not case-sensitive, so
                                                ' picBack_0_0_0_Obj0_0_7 refers to the same member
                                                ' as PicBack_0_0_0_Obj0_0_7.
                                                canvas1.DrawImage(picBack_0_0_0_Obj0_0_7.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(picBack_0_0_0_Obj0_0_7.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(picBack_0_0_0_Obj0_0_7.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(picBack_0_0_0_Obj0_0_7.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                            End If

                                            'エッジ東洋庭園
                                            If (i >= 131) And (i <= 135) _
                                            Or (i >= 141) And (i <= 145) _
                                            Or (i >= 151) And (i <= 155) _
                                            Or (i >= 161) And (i <= 165) _
                                            Then
                                                ' The edge group on background 7 mixes the capital-P
                                                ' base name with the lower-case plate sheet name in
                                                ' the same way as the bronze group.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_7_bs0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 45, 60, 120)
                                                canvas1.DrawImage(picBack_0_0_0_Obj0_0_7.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(picBack_0_0_0_Obj0_0_7.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(picBack_0_0_0_Obj0_0_7.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(picBack_0_0_0_Obj0_0_7.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                            End If

                                        End If
                                        ' Background 8 uses the _8 images, laid out exactly as on
                                        ' background 1.
                                        If m_Back_No = 8 Then

                                            'ブロンズ東洋庭園天国
                                            If (i >= 126) And (i <= 130) _
                                            Or (i >= 136) And (i <= 140) _
                                            Or (i >= 146) And (i <= 150) _
                                            Or (i >= 156) And (i <= 160) _
                                            Then
                                                ' On background 8, the _8_bs0 base again sits under
                                                ' the plates and turns with them about the shared
                                                ' pivot.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_8_bs0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 45, 60, 120)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_8.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_8.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_8.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_8.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                            End If

                                            'エッジ東洋庭園天国
                                            If (i >= 131) And (i <= 135) _
                                            Or (i >= 141) And (i <= 145) _
                                            Or (i >= 151) And (i <= 155) _
                                            Or (i >= 161) And (i <= 165) _
                                            Then
                                                ' The edge group on background 8 repeats the bronze
                                                ' group with the _8 images.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_8_bs0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 45, 60, 120)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_8.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_8.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_8.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_8.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                            End If

                                        End If
                                        ' Background 9 uses the _9 images, laid out exactly as on
                                        ' background 1.
                                        If m_Back_No = 9 Then

                                            'ブロンズ砂漠
                                            If (i >= 126) And (i <= 130) _
                                            Or (i >= 136) And (i <= 140) _
                                            Or (i >= 146) And (i <= 150) _
                                            Or (i >= 156) And (i <= 160) _
                                            Then
                                                ' Background 9 draws in the same order as the
                                                ' others: first the base, then the top-left,
                                                ' top-right, bottom-left and bottom-right quarters.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_9_bs0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 45, 60, 120)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_9.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_9.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_9.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_9.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                            End If

                                            'エッジ砂漠
                                            If (i >= 131) And (i <= 135) _
                                            Or (i >= 141) And (i <= 145) _
                                            Or (i >= 151) And (i <= 155) _
                                            Or (i >= 161) And (i <= 165) _
                                            Then
                                                ' The edge group on background 9 repeats the bronze
                                                ' group with the _9 images.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_9_bs0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 45, 60, 120)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_9.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_9.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_9.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_9.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                            End If

                                        End If
                                        ' Background 10 uses the _10 images. It is the last case,
                                        ' so any m_Back_No in range has matched exactly one of
                                        ' these blocks.
                                        If m_Back_No = 10 Then

                                            'ブロンズ砂漠天国
                                            If (i >= 126) And (i <= 130) _
                                            Or (i >= 136) And (i <= 140) _
                                            Or (i >= 146) And (i <= 150) _
                                            Or (i >= 156) And (i <= 160) _
                                            Then
                                                ' Background 10 keeps the same base box and quarter
                                                ' layout, using the _10 images.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_10_bs0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 45, 60, 120)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_10.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_10.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_10.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_10.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                            End If

                                            'エッジ砂漠天国
                                            If (i >= 131) And (i <= 135) _
                                            Or (i >= 141) And (i <= 145) _
                                            Or (i >= 151) And (i <= 155) _
                                            Or (i >= 161) And (i <= 165) _
                                            Then
                                                ' The edge group on background 10 mirrors its bronze
                                                ' group, which completes the twenty groups that must
                                                ' change together.
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_10_bs0.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 45, 60, 120)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_10.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_10.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 - ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 0), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_10.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 - ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(0, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                                canvas1.DrawImage(PicBack_0_0_0_Obj0_0_10.Image, _
                                                                  New Rectangle(New Point(ch_Teki1_1_Px(i) - 45 + 60 + ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 45 + 60 + ch_Teki1_1_Rt1_3(i)), New Size(60, 60)), _
                                                                  New Rectangle(New Point(60, 60), New Size(60, 60)), _
                                                                  GraphicsUnit.Pixel)
                                            End If

                                        End If

                                        ' Both objects wrap GDI+ resources, and a new pair is made
                                        ' for every turret on every frame. Releasing them here
                                        ' keeps those resources from piling up between garbage
                                        ' collections.
                                        canvas1.Dispose()
                                        ' The matrix is disposed only in the branch that created
                                        ' it, after the Graphics that used it is gone.
                                        rotatedImageObj1.Dispose()

                                    Else
                                        ' No Matrix is made on this path, so only canvas1 needs
                                        ' disposing at the end. Rot1_1 and Rot1_2 are also left
                                        ' untouched, so a turret that returns to the window
                                        ' resumes at the angle it last had.
                                        canvas1 = Graphics.FromImage(CanvasWork)
                                        ' With Px 100 and Py 200, the flat image covers (55, 155)
                                        ' to (175, 275). That is the same square the four quarters
                                        ' fill when both offsets are 0.
                                        If m_Back_No = 1 Then
                                            ' This flat draw scales the whole plate image to 120
                                            ' by 120 at (Px - 45, Py - 45). That is the same
                                            ' square the four quarters fill at zero spread, but
                                            ' with no base and no rotation. This Graphics is
                                            ' created fresh with no transform, so no matrix set
                                            ' for other turrets affects it.
                                            Call canvas1.DrawImage(PicBack_0_0_0_Obj0_0_1.Image, ch_Teki1_1_Px(i) - 15 - 30, ch_Teki1_1_Py(i) - 30 - 15, 60 * 2, 60 * 2)
                                        End If
                                        ' As on the rotated path, each background number has its
                                        ' own test. Only the test equal to m_Back_No draws, so a
                                        ' slot gets exactly one flat image per call.
                                        If m_Back_No = 2 Then
                                            Call canvas1.DrawImage(PicBack_0_0_0_Obj0_0_2.Image, ch_Teki1_1_Px(i) - 15 - 30, ch_Teki1_1_Py(i) - 30 - 15, 60 * 2, 60 * 2)
                                        End If
                                        If m_Back_No = 3 Then
                                            Call canvas1.DrawImage(PicBack_0_0_0_Obj0_0_3.Image, ch_Teki1_1_Px(i) - 15 - 30, ch_Teki1_1_Py(i) - 30 - 15, 60 * 2, 60 * 2)
                                        End If
                                        ' The flat form shows the whole _4 plate sheet scaled into
                                        ' one 120 by 120 box, instead of cutting it into cells.
                                        If m_Back_No = 4 Then
                                            Call canvas1.DrawImage(PicBack_0_0_0_Obj0_0_4.Image, ch_Teki1_1_Px(i) - 15 - 30, ch_Teki1_1_Py(i) - 30 - 15, 60 * 2, 60 * 2)
                                        End If
                                        If m_Back_No = 5 Then
                                            Call canvas1.DrawImage(PicBack_0_0_0_Obj0_0_5.Image, ch_Teki1_1_Px(i) - 15 - 30, ch_Teki1_1_Py(i) - 30 - 15, 60 * 2, 60 * 2)
                                        End If
                                        If m_Back_No = 6 Then
                                            Call canvas1.DrawImage(PicBack_0_0_0_Obj0_0_6.Image, ch_Teki1_1_Px(i) - 15 - 30, ch_Teki1_1_Py(i) - 30 - 15, 60 * 2, 60 * 2)
                                        End If
                                        ' Background 7 uses the same plate sheet in its flat form
                                        ' as in its rotated draws.
                                        If m_Back_No = 7 Then
                                            ' The lower-case picBack name here is the same
                                            ' background 7 image used by the rotated draws.
                                            Call canvas1.DrawImage(picBack_0_0_0_Obj0_0_7.Image, ch_Teki1_1_Px(i) - 15 - 30, ch_Teki1_1_Py(i) - 30 - 15, 60 * 2, 60 * 2)
                                        End If
                                        If m_Back_No = 8 Then
                                            Call canvas1.DrawImage(PicBack_0_0_0_Obj0_0_8.Image, ch_Teki1_1_Px(i) - 15 - 30, ch_Teki1_1_Py(i) - 30 - 15, 60 * 2, 60 * 2)
                                        End If
                                        ' A Py far below Screen_Height + 700 also lands here, so a
                                        ' turret leaving the bottom of the window is shown flat
                                        ' and unrotated.
                                        If m_Back_No = 9 Then
                                            Call canvas1.DrawImage(PicBack_0_0_0_Obj0_0_9.Image, ch_Teki1_1_Px(i) - 15 - 30, ch_Teki1_1_Py(i) - 30 - 15, 60 * 2, 60 * 2)
                                        End If
                                        ' Background 10 is the last number. A value outside 1 to
                                        ' 10 never reaches this point, because the outer test
                                        ' skips the whole loop.
                                        If m_Back_No = 10 Then
                                            Call canvas1.DrawImage(PicBack_0_0_0_Obj0_0_10.Image, ch_Teki1_1_Px(i) - 15 - 30, ch_Teki1_1_Py(i) - 30 - 15, 60 * 2, 60 * 2)
                                        End If
                                        ' Disposed at the end of every flat draw, since a new
                                        ' Graphics is created for each slot on each call.
                                        canvas1.Dispose()
                                    End If
                                End If
                            End If
                        End If

                    End If

                End If

                'ブロンズごときのために敵を爆発する
                If ch_Teki1_1_BonBon(i) > 0 Then
                    '動きを止める
                    ch_Teki1_1_Dx(i) = 0
                    ' Both velocities are cleared on every explosion frame, not just the first
                    ' one.
                    ch_Teki1_1_Dy(i) = 0

                    ' The count rises before the test below. With a count starting at 0, the slot
                    ' is removed on the 22nd frame of its explosion.
                    ch_Teki1_1_BonBon_Cnt(i) = ch_Teki1_1_BonBon_Cnt(i) + 1

                    If m_Back_No = 2 _
                    Or m_Back_No = 4 _
                    Or m_Back_No = 6 _
                    Or m_Back_No = 8 _
                    Then
                        If ch_Teki1_1_BonBon_Cnt(i) >= 1 And ch_Teki1_1_BonBon_Cnt(i) <= 10 Then
                        End If
                        If ch_Teki1_1_BonBon_Cnt(i) >= 11 And ch_Teki1_1_BonBon_Cnt(i) <= 20 Then
                        End If
                    End If

                    '突破時の処理
                    If ch_Teki1_1_BonBon_Cnt(i) >= 22 Then
                        ' This parks the slot at Py -2550, far above the 70 line. If the slot were
                        ' active there, this method would only draw the flat image and would not
                        ' advance its plate cycle.
                        ch_Teki1_1_Px(i) = (Screen_Width - 30) / 2
                        ' The Px just set is (Screen_Width - 30) / 2; for example, a Screen_Width
                        ' of 480 gives 225. Together with this Py, it fixes the slot's parked
                        ' position, and every slot destroyed here is sent to the same spot.
                        ch_Teki1_1_Py(i) = -2550
                        ' Mrt1_1 and Mr1_1 are cleared together with the position.
                        ch_Teki1_1_Mrt1_1(i) = 0
                        ch_Teki1_1_Mr1_1(i) = 0

                        ' The count is left at 23, above the 22 threshold. Whatever starts the
                        ' next explosion must reset this count first. Otherwise the first
                        ' increment reaches 24, and the slot is removed and scored on the very
                        ' first frame of the blast.
                        ch_Teki1_1_BonBon_Cnt(i) = 23
                        ' BonBon is cleared in the same step as the score and kill updates, so
                        ' each destruction adds 32 points and one kill exactly once.
                        ch_Teki1_1_BonBon(i) = 0

                        '早く使い終わる
                        ch_Teki1_1_Active(i) = 0

                        'スコア
                        m_Score = m_Score + 32
                        '撃墜数
                        m_Gekituisuu = m_Gekituisuu + 1
                    End If
                End If

            Next
        End If
    End Sub

End Class
