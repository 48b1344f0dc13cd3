' Drives the curving laser strands of up to 56 Teki1_1 enemies, once per call, while m_Laser_On is
' 1. On stage 6 an idle strand of an enemy at least 30 down the screen is armed with a negative
' countdown in St. St then rises by one each call, and from 0 one segment is launched per tick:
' segment St goes out when St equals its index. A second pass, run on every stage, moves each live
' segment through a half-turn curve over 21 ticks and then in a straight line with optional drift.
' Segments far off screen are retired, and the strand is marked finished once its last segment is
' gone. Arming must come before the St step, because both read and write Set_Active, St and the
' segment arrays in the same call.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Per-tick update of the Teki1_1 lasers. Each enemy i has strands vv, and each strand is a
    ''' chain of segments wj launched one tick apart that then follow the same path.
    ''' </summary>
    Sub MoveTeki1_1_Ray0_0_0()
        ' While m_Laser_On is anything but 1, nothing is armed, launched or moved, so every strand
        ' stays frozen.
        If m_Laser_On = 1 Then

            ' Arming and launching run only when m_Back_No is 6. The movement pass further down
            ' runs whatever the stage.
            If m_Back_No = 6 Then
                ' Enemy indexes 0 to 55 are fixed here and in both later passes, so the Teki1_1
                ' arrays must hold at least 56 enemies.
                For w0 = 0 To 55
                    For vv = 0 To ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX
                        ' A strand is armed only when it is idle (Set_Active 0) and its enemy is
                        ' at least 30 down. Strands already at 1 or 2 are skipped.
                        If (ch_Teki1_1_Py(w0) >= 30) And bl_Teki1_1_Ray0_0_0_ww0_0_0_Set_Active(w0, vv) = 0 Then
                            ' The even and odd branches set the same origins: strands 0 to 2 at
                            ' (Px-5, Py-5) and strands 3 to 5 at (Px+35, Py-5). A strand index
                            ' above 5 gets no origin.
                            If w0 = 0 Or w0 = 2 Or w0 = 4 Or w0 = 6 Or w0 = 8 Or w0 = 10 Or w0 = 12 Or w0 = 14 Or w0 = 16 Or w0 = 18 Or w0 = 20 Or w0 = 22 Or w0 = 24 Or w0 = 26 Or w0 = 28 Or w0 = 30 Or w0 = 32 Or w0 = 34 Or w0 = 36 Or w0 = 38 Or w0 = 40 Or w0 = 42 Or w0 = 44 Or w0 = 46 Or w0 = 48 Or w0 = 50 Or w0 = 52 Or w0 = 54 Then
                                If (vv >= 0 And vv <= 2) Then
                                    ch_Teki1_1_Ray0_0_0_ww0_0_0_x(w0, vv) = ch_Teki1_1_Px(w0) - 5
                                    ch_Teki1_1_Ray0_0_0_ww0_0_0_y(w0, vv) = ch_Teki1_1_Py(w0) - 5
                                End If
                                If (vv >= 3 And vv <= 5) Then
                                    ch_Teki1_1_Ray0_0_0_ww0_0_0_x(w0, vv) = ch_Teki1_1_Px(w0) + 35
                                    ch_Teki1_1_Ray0_0_0_ww0_0_0_y(w0, vv) = ch_Teki1_1_Py(w0) - 5
                                End If
                            End If

                            If w0 = 1 Or w0 = 3 Or w0 = 5 Or w0 = 7 Or w0 = 9 Or w0 = 11 Or w0 = 13 Or w0 = 15 Or w0 = 17 Or w0 = 19 Or w0 = 21 Or w0 = 23 Or w0 = 25 Or w0 = 27 Or w0 = 29 Or w0 = 31 Or w0 = 33 Or w0 = 35 Or w0 = 37 Or w0 = 39 Or w0 = 41 Or w0 = 43 Or w0 = 45 Or w0 = 47 Or w0 = 49 Or w0 = 51 Or w0 = 53 Or w0 = 55 Then
                                If (vv >= 0 And vv <= 2) Then
                                    ch_Teki1_1_Ray0_0_0_ww0_0_0_x(w0, vv) = ch_Teki1_1_Px(w0) - 5
                                    ch_Teki1_1_Ray0_0_0_ww0_0_0_y(w0, vv) = ch_Teki1_1_Py(w0) - 5
                                End If
                                If (vv >= 3 And vv <= 5) Then
                                    ch_Teki1_1_Ray0_0_0_ww0_0_0_x(w0, vv) = ch_Teki1_1_Px(w0) + 35
                                    ch_Teki1_1_Ray0_0_0_ww0_0_0_y(w0, vv) = ch_Teki1_1_Py(w0) - 5
                                End If
                            End If
                            ' St starts negative as a countdown. It is 90 ticks for enemies 40 and
                            ' 41, and for enemy 55 while m_GameTime is between 3030 and 3800
                            ' inclusive; every other case gets 50. Example: -50 becomes -49 in the
                            ' step pass of this same call, so St reaches 0 on the 50th stage-6
                            ' call, counting this one.
                            If w0 = 40 Or w0 = 41 Then
                                bl_Teki1_1_Ray0_0_0_ww0_0_0_St(w0, vv) = -90
                            ElseIf (w0 >= 51 And w0 <= 54) Then
                                bl_Teki1_1_Ray0_0_0_ww0_0_0_St(w0, vv) = -50
                            ElseIf (w0 = 55 And (m_GameTime >= 3030 And m_GameTime <= 3800)) Then
                                bl_Teki1_1_Ray0_0_0_ww0_0_0_St(w0, vv) = -90
                            Else
                                bl_Teki1_1_Ray0_0_0_ww0_0_0_St(w0, vv) = -50
                            End If

                            ' Setting 1 blocks re-arming and lets the strand into the step pass
                            ' just below, within the same call.
                            bl_Teki1_1_Ray0_0_0_ww0_0_0_Set_Active(w0, vv) = 1
                        End If
                    Next vv
                Next w0

                ' The step pass advances each running strand's clock and launches its segments.
                For i = 0 To 55
                    For vv = 0 To ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX
                        If bl_Teki1_1_Ray0_0_0_ww0_0_0_Set_Active(i, vv) = 1 Then
                            ' St is the strand clock. It is negative while the strand waits, then
                            ' equals the index of the segment being launched. It keeps counting
                            ' after the last launch so the movement windows can be measured
                            ' against it.
                            bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv) += 1
                            ' At St 0 the origin is read again from the enemy's current position,
                            ' so the fire point follows the enemy through the wait. Launches at St
                            ' 1 to 20 reuse this origin, because nothing updates it in between.
                            If bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv) = 0 Then

                                If i = 0 Or i = 2 Or i = 4 Or i = 6 Or i = 8 Or i = 10 Or i = 12 Or i = 14 Or i = 16 Or i = 18 Or i = 20 Or i = 22 Or i = 24 Or i = 26 Or i = 28 Or i = 30 Or i = 32 Or i = 34 Or i = 36 Or i = 38 Or i = 40 Or i = 42 Or i = 44 Or i = 46 Or i = 48 Or i = 50 Or i = 52 Or i = 54 Then
                                    If (vv >= 0 And vv <= 2) Then
                                        ch_Teki1_1_Ray0_0_0_ww0_0_0_x(i, vv) = ch_Teki1_1_Px(i) - 5
                                        ch_Teki1_1_Ray0_0_0_ww0_0_0_y(i, vv) = ch_Teki1_1_Py(i) - 5
                                    End If
                                    If (vv >= 3 And vv <= 5) Then
                                        ch_Teki1_1_Ray0_0_0_ww0_0_0_x(i, vv) = ch_Teki1_1_Px(i) + 35
                                        ch_Teki1_1_Ray0_0_0_ww0_0_0_y(i, vv) = ch_Teki1_1_Py(i) - 5
                                    End If
                                End If

                                If i = 1 Or i = 3 Or i = 5 Or i = 7 Or i = 9 Or i = 11 Or i = 13 Or i = 15 Or i = 17 Or i = 19 Or i = 21 Or i = 23 Or i = 25 Or i = 27 Or i = 29 Or i = 31 Or i = 33 Or i = 35 Or i = 37 Or i = 39 Or i = 41 Or i = 43 Or i = 45 Or i = 47 Or i = 49 Or i = 51 Or i = 53 Or i = 55 Then
                                    If (vv >= 0 And vv <= 2) Then
                                        ch_Teki1_1_Ray0_0_0_ww0_0_0_x(i, vv) = ch_Teki1_1_Px(i) - 5
                                        ch_Teki1_1_Ray0_0_0_ww0_0_0_y(i, vv) = ch_Teki1_1_Py(i) - 5
                                    End If
                                    If (vv >= 3 And vv <= 5) Then
                                        ch_Teki1_1_Ray0_0_0_ww0_0_0_x(i, vv) = ch_Teki1_1_Px(i) + 35
                                        ch_Teki1_1_Ray0_0_0_ww0_0_0_y(i, vv) = ch_Teki1_1_Py(i) - 5
                                    End If
                                End If
                                ' Segments 0 to 19 are all parked at the origin, with the same +1
                                ' offset that each segment's own launch applies.
                                For wj = 0 To 19
                                    sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(i, vv, wj) = ch_Teki1_1_Ray0_0_0_ww0_0_0_x(i, vv) + 1
                                    sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(i, vv, wj) = ch_Teki1_1_Ray0_0_0_ww0_0_0_y(i, vv) + 1
                                Next wj
                            End If

                            ' Each tick from St 0 to 20 launches the segment whose index equals
                            ' St, so a strand gets 21 launches spaced one tick apart.
                            If (bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv) >= 0 And bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv) <= 20) Then
                                sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(i, vv, bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv)) = ch_Teki1_1_Ray0_0_0_ww0_0_0_x(i, vv) + 1
                                sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(i, vv, bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv)) = ch_Teki1_1_Ray0_0_0_ww0_0_0_y(i, vv) + 1
                                ' Dr starts at pi (180 degrees). The curve phase below turns it by
                                ' a further half turn over 21 ticks.
                                bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv)) = (180 / 180) * Math.PI
                                ' This aim point only sets the first rot, because the movement
                                ' loop recomputes Dr2 every tick against Screen_Height + 3500. Atan2 takes
                                ' y first and screen y grows downward, so a point below gives an
                                ' angle between 0 and pi.
                                bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr2(i, vv, bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv)) = Math.Atan2((Screen_Height + 1500) - sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(i, vv, bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv)), (Screen_Width / 2) - sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(i, vv, bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv)))
                                ' D_Mt is the heading Dr + Dr2 converted to degrees and is used as
                                ' the sprite rotation. For example, Dr pi plus Dr2 pi/2 gives 270.
                                bl_Teki1_1_Ray0_0_0_ww0_0_0_D_Mt(i, vv, bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv)) = (bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv)) + bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr2(i, vv, bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv))) * (180 / Math.PI)
                                sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_rot(i, vv, bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv)) = bl_Teki1_1_Ray0_0_0_ww0_0_0_D_Mt(i, vv, bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv))
                                ' Velocity starts at 0. The movement pass, which runs later in
                                ' this call, computes the first step on the launch tick itself.
                                bl_Teki1_1_Ray0_0_0_ww0_0_0_dx(i, vv, bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv)) = 0
                                bl_Teki1_1_Ray0_0_0_ww0_0_0_dy(i, vv, bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv)) = 0
                                bl_Teki1_1_Ray0_0_0_ww0_0_0_D_Mv(i, vv, bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv)) = 0
                                bl_Teki1_1_Ray0_0_0_ww0_0_0_stf(i, vv, bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv)) = 1
                                ' Active 1 is what the movement pass tests, so the segment starts
                                ' moving on the tick it is launched.
                                sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_active(i, vv, bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv)) = 1
                            End If
                        End If
                    Next vv
                Next i
            End If
            ' The movement pass runs on every stage while lasers are on, but only segments with
            ' active 1 are updated.
            For i = 0 To 55
                For vv = 0 To ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX
                    For wj = 0 To 19
                        If sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_active(i, vv, wj) = 1 Then

                            ' A segment curves only during the 21 ticks after its launch. Segment
                            ' wj starts when St equals wj and stops curving once St passes 20 +
                            ' wj. St only advances inside the stage 6 block, so on other stages
                            ' these windows stay where they are.
                            If bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv) >= (0 + wj) And bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv) <= (20 + wj) Then
                                ' Odd enemies here turn the same way as even ones below. Strands 0
                                ' to 2 lower Dr by pi/21 per tick and strands 3 to 5 raise it by
                                ' the same amount, so over the 21-tick window Dr goes from pi to 0
                                ' or to 2 pi. If Dr2 is near pi/2 (target almost straight below),
                                ' the heading starts pointing up, passes left (0 to 2) or right (3
                                ' to 5) halfway through, and ends pointing down.
                                If i = 1 Or i = 3 Or i = 5 Or i = 7 Or i = 9 Or i = 11 Or i = 13 Or i = 15 Or i = 17 Or i = 19 Or i = 21 Or i = 23 Or i = 25 Or i = 27 Or i = 29 Or i = 31 Or i = 33 Or i = 35 Or i = 37 Or i = 39 Or i = 41 Or i = 43 Or i = 45 Or i = 47 Or i = 49 Or i = 51 Or i = 53 Or i = 55 Then
                                    If (vv >= 0 And vv <= 2) Then
                                        bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, wj) = bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, wj) + (+1 / 21) * -Math.PI
                                    End If
                                    If (vv >= 3 And vv <= 5) Then
                                        bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, wj) = bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, wj) + (-1 / 21) * -Math.PI
                                    End If
                                End If
                                ' Even enemies apply the same turn as odd ones, so only the strand
                                ' index sets the direction of the curve.
                                If i = 0 Or i = 2 Or i = 4 Or i = 6 Or i = 8 Or i = 10 Or i = 12 Or i = 14 Or i = 16 Or i = 18 Or i = 20 Or i = 22 Or i = 24 Or i = 26 Or i = 28 Or i = 30 Or i = 32 Or i = 34 Or i = 36 Or i = 38 Or i = 40 Or i = 42 Or i = 44 Or i = 46 Or i = 48 Or i = 50 Or i = 52 Or i = 54 Then
                                    If (vv >= 0 And vv <= 2) Then
                                        bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, wj) = bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, wj) + (+1 / 21) * -Math.PI
                                    End If
                                    If (vv >= 3 And vv <= 5) Then
                                        bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, wj) = bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, wj) + (-1 / 21) * -Math.PI
                                    End If
                                End If

                                ' The target sits halfway across Screen_Width and 3500 below Screen_Height.
                                ' Recomputing it each tick keeps the segment bending toward it as
                                ' it moves.
                                bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr2(i, vv, wj) = Math.Atan2((Screen_Height + 3500) - sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(i, vv, wj), (Screen_Width / 2) - sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(i, vv, wj))
                                bl_Teki1_1_Ray0_0_0_ww0_0_0_D_Mt(i, vv, wj) = (bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, wj) + bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr2(i, vv, wj)) * (180 / Math.PI)

                                sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_rot(i, vv, wj) = bl_Teki1_1_Ray0_0_0_ww0_0_0_D_Mt(i, vv, wj)

                                ' Curve speed grows with strand index. Strands 0 and 3 step 20 by
                                ' 18 per tick, 1 and 4 step 28 by 26, and 2 and 5 step 36 by 34.
                                ' Because x and y scale differently, the arc is a little wider
                                ' than it is tall. On other stages dx and dy are not rewritten and
                                ' keep their last values.
                                If m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                                    If (vv >= 0 And vv <= 2) Then
                                        bl_Teki1_1_Ray0_0_0_ww0_0_0_dx(i, vv, wj) = 2 * (10 + 4 * vv) * Math.Cos(bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, wj) + bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr2(i, vv, wj))
                                        bl_Teki1_1_Ray0_0_0_ww0_0_0_dy(i, vv, wj) = 2 * (9 + 4 * vv) * Math.Sin(bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, wj) + bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr2(i, vv, wj))
                                    End If
                                End If

                                If m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                                    If (vv >= 3 And vv <= 5) Then
                                        bl_Teki1_1_Ray0_0_0_ww0_0_0_dx(i, vv, wj) = 2 * (10 + 4 * (vv - 3)) * Math.Cos(bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, wj) + bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr2(i, vv, wj))
                                        bl_Teki1_1_Ray0_0_0_ww0_0_0_dy(i, vv, wj) = 2 * (9 + 4 * (vv - 3)) * Math.Sin(bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, wj) + bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr2(i, vv, wj))
                                    End If
                                End If

                                ' Positions accumulate, so dx and dy are per-tick steps, not
                                ' absolute offsets.
                                sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(i, vv, wj) = sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(i, vv, wj) + bl_Teki1_1_Ray0_0_0_ww0_0_0_dx(i, vv, wj)
                                sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(i, vv, wj) = sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(i, vv, wj) + bl_Teki1_1_Ray0_0_0_ww0_0_0_dy(i, vv, wj)

                            End If

                            ' From St 21 + wj the segment is in its straight phase. This window
                            ' and the curve window never match in the same tick, so each segment
                            ' takes exactly one of the two motions per tick.
                            If bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv) >= (21 + wj) Then

                                ' Odd enemies add a drift to strands 0 to 2 of 4, 5 or 6 degrees
                                ' per tick. Even enemies add -4, -3 or -2 degrees to strands 3 to
                                ' 5. Every other pairing keeps Dr fixed and only tracks the target
                                ' through Dr2.
                                If i = 1 Or i = 3 Or i = 5 Or i = 7 Or i = 9 Or i = 11 Or i = 13 Or i = 15 Or i = 17 Or i = 19 Or i = 21 Or i = 23 Or i = 25 Or i = 27 Or i = 29 Or i = 31 Or i = 33 Or i = 35 Or i = 37 Or i = 39 Or i = 41 Or i = 43 Or i = 45 Or i = 47 Or i = 49 Or i = 51 Or i = 53 Or i = 55 Then
                                    If (vv >= 0 And vv <= 2) Then
                                        bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, wj) = bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, wj) + (4 + vv) * Math.PI / 180
                                    End If
                                End If

                                If i = 0 Or i = 2 Or i = 4 Or i = 6 Or i = 8 Or i = 10 Or i = 12 Or i = 14 Or i = 16 Or i = 18 Or i = 20 Or i = 22 Or i = 24 Or i = 26 Or i = 28 Or i = 30 Or i = 32 Or i = 34 Or i = 36 Or i = 38 Or i = 40 Or i = 42 Or i = 44 Or i = 46 Or i = 48 Or i = 50 Or i = 52 Or i = 54 Then
                                    If (vv >= 3 And vv <= 5) Then
                                        bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, wj) = bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, wj) + (-4 + (vv - 3)) * Math.PI / 180
                                    End If
                                End If

                                ' Dr2 is re-aimed every tick as in the curve phase, so a strand
                                ' with no drift keeps steering toward the point below the screen.
                                bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr2(i, vv, wj) = Math.Atan2((Screen_Height + 3500) - sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(i, vv, wj), (Screen_Width / 2) - sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(i, vv, wj))
                                bl_Teki1_1_Ray0_0_0_ww0_0_0_D_Mt(i, vv, wj) = (bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, wj) + bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr2(i, vv, wj)) * (180 / Math.PI)

                                sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_rot(i, vv, wj) = bl_Teki1_1_Ray0_0_0_ww0_0_0_D_Mt(i, vv, wj)

                                If m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                                    ' On stages 6, 8 and 10 the straight speed is 48 per tick
                                    ' along the heading. On other stages the last step is reused.
                                    bl_Teki1_1_Ray0_0_0_ww0_0_0_dx(i, vv, wj) = 48 * Math.Cos(bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, wj) + bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr2(i, vv, wj))
                                    bl_Teki1_1_Ray0_0_0_ww0_0_0_dy(i, vv, wj) = 48 * Math.Sin(bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, wj) + bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr2(i, vv, wj))
                                End If
                                If m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                                    bl_Teki1_1_Ray0_0_0_ww0_0_0_dx(i, vv, wj) = 48 * Math.Cos(bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, wj) + bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr2(i, vv, wj))
                                    bl_Teki1_1_Ray0_0_0_ww0_0_0_dy(i, vv, wj) = 48 * Math.Sin(bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(i, vv, wj) + bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr2(i, vv, wj))
                                End If

                                sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(i, vv, wj) = sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(i, vv, wj) + bl_Teki1_1_Ray0_0_0_ww0_0_0_dx(i, vv, wj)
                                sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(i, vv, wj) = sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(i, vv, wj) + bl_Teki1_1_Ray0_0_0_ww0_0_0_dy(i, vv, wj)
                            End If
                            ' Only segments 1 to 16 are tested here. Of the others, only the last
                            ' one (index 19) is ever switched off, and only through the check below.
                            If wj >= 1 And wj <= 16 Then
                                ' A segment more than 1800 past any screen edge is set to active
                                ' 2, which removes it from this pass. Its rotation is cleared at
                                ' the same time.
                                If sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(i, vv, wj) > (Screen_Width + 1800) Or sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(i, vv, wj) < -1800 Or sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(i, vv, wj) > (Screen_Height + 1800) Or sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(i, vv, wj) < -1800 Then
                                    sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_active(i, vv, wj) = 2
                                    sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_rot(i, vv, wj) = 0
                                    ' Segment 19 is checked only on a tick when one of segments 1
                                    ' to 16 is found out of bounds.
                                    If sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(i, vv, 19) > (Screen_Width + 1800) Or sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(i, vv, 19) < -1800 Or sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(i, vv, 19) > (Screen_Height + 1800) Or sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(i, vv, 19) < -1800 Then
                                        sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_active(i, vv, 19) = 2
                                        ' Set_Active 2 takes the strand out of both stage-6 loops,
                                        ' and nothing in this method sets it back to 0, so the
                                        ' strand is never armed again. St -1000 lies outside every
                                        ' window from wj to 20 + wj and below 21 + wj, so any
                                        ' segment still at active 1 stops moving.
                                        bl_Teki1_1_Ray0_0_0_ww0_0_0_Set_Active(i, vv) = 2
                                        bl_Teki1_1_Ray0_0_0_ww0_0_0_St(i, vv) = -1000
                                        ' Index 20 is the segment launched at St 20. This loop
                                        ' only visits 0 to 19, so that segment's rotation is reset
                                        ' directly here.
                                        sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_rot(i, vv, 20) = 0
                                    End If
                                End If
                            End If
                        End If
                    Next wj
                Next vv
            Next i
        End If
    End Sub

End Class
