' Animates up to 56 curling rays, one per Teki1_1 enemy slot. Each ray is built from 20 segments
' that leave the enemy one step apart, so they trace the same bending path in a trailing line.
' Each call of MoveTeki1_1_Ray0_1 is one step in three passes: it arms enemies that have reached y
' 30 with a negative countdown, counts armed rays up while laying down one new segment per step,
' then steers and moves every live segment and retires the ray once it leaves a wide margin around
' the screen. Even and odd slots mirror each other in launch offset and turn direction.
' InitTeki1_1_Ray0_0_0 separately resets the arrays of the three-index Ray0_0_0 family to parked,
' inactive values.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'ÉLÉÉÉâÉNÉ^Å[ìG1_1

    'ÉLÉÉÉâÉNÉ^Å[ìG1_1_ãÈÇœÇ≥Ç∫ÇΩÇÊñÇñ@ Ç∂Ç·ÇÒÇØÇÒÇ±åQ




    Public Sub MoveTeki1_1_Ray0_1()

        ' While m_Laser_On is not 1 nothing here runs, including the movement of rays already in
        ' flight, so segments keep their positions until it is 1 again.
        If m_Laser_On = 1 Then
            ' Arming and the countdown only advance when m_Back_No is 2, 4 or 6. Under other
            ' values, live segments still move in the pass further down, but St stays fixed, so no
            ' new segments are laid and none changes phase.
            If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Then
                Dim ch As Integer
                For ch = 0 To 55
                    ' Set_Active 0 is idle, 1 is armed and 2 is retired, and this test accepts
                    ' only 0, so a retired slot is not armed again by this method.
                    If ch_Teki1_1_Py(ch) >= 30 And bl_Teki1_1_Ray0_1_ww0_0_Set_Active(ch) = 0 Then
                        ' Even slots launch 35 to the right of the enemy's Px and odd slots 5 to
                        ' the left, both 5 above Py; the same offsets are applied again when the
                        ' countdown reaches zero.
                        If ch = 0 Or ch = 2 Or ch = 4 Or ch = 6 Or ch = 8 _
                            Or ch = 10 Or ch = 12 Or ch = 14 Or ch = 16 Or ch = 18 _
                            Or ch = 20 Or ch = 22 Or ch = 24 Or ch = 26 Or ch = 28 Or ch = 30 _
                            Or ch = 32 Or ch = 34 Or ch = 36 Or ch = 38 Or ch = 40 Or ch = 42 _
                            Or ch = 44 Or ch = 46 Or ch = 48 Or ch = 50 Or ch = 52 Or ch = 54 Then
                            ch_Teki1_1_Ray0_1_ww0_0_x(ch) = ch_Teki1_1_Px(ch) + 35
                            ch_Teki1_1_Ray0_1_ww0_0_y(ch) = ch_Teki1_1_Py(ch) - 5
                        End If
                        If ch = 1 Or ch = 3 Or ch = 5 Or ch = 7 Or ch = 9 Or ch = 11 Or ch = 13 _
                         Or ch = 15 Or ch = 17 Or ch = 19 Or ch = 21 Or ch = 23 Or ch = 25 Or ch = 27 _
                         Or ch = 29 Or ch = 31 Or ch = 33 Or ch = 35 Or ch = 37 Or ch = 39 Or ch = 41 _
                         Or ch = 43 Or ch = 45 Or ch = 47 Or ch = 49 Or ch = 51 Or ch = 53 Or ch = 55 Then
                            ch_Teki1_1_Ray0_1_ww0_0_x(ch) = ch_Teki1_1_Px(ch) - 5
                            ch_Teki1_1_Ray0_1_ww0_0_y(ch) = ch_Teki1_1_Py(ch) - 5
                        End If
                        ' The negative St is a delay. St is incremented once per call, starting in
                        ' the arming call itself, so -25 reaches 0 on the 25th call counting that
                        ' one, and -45 on the 45th. Slots 40 and 41 always wait 45; slot 55 waits
                        ' 45 only while m_GameTime is between 3030 and 3800 inclusive.
                        If ch = 40 Or ch = 41 Then
                            bl_Teki1_1_Ray0_1_ww0_0_St(ch) = -45
                        ElseIf ch >= 51 And ch <= 54 Then
                            bl_Teki1_1_Ray0_1_ww0_0_St(ch) = -25
                        ElseIf ch = 55 And (m_GameTime >= 3030 And m_GameTime <= 3800) Then
                            bl_Teki1_1_Ray0_1_ww0_0_St(ch) = -45
                        Else
                            bl_Teki1_1_Ray0_1_ww0_0_St(ch) = -25
                        End If
                        bl_Teki1_1_Ray0_1_ww0_0_Set_Active(ch) = 1
                    End If
                Next
                Dim cht As Integer
                For cht = 0 To 55
                    If bl_Teki1_1_Ray0_1_ww0_0_Set_Active(cht) = 1 Then
                        ' St is the delay counter. From 0 upward it is also the index of the
                        ' segment laid this step and the clock that sets each segment's phase in
                        ' the movement pass.
                        bl_Teki1_1_Ray0_1_ww0_0_St(cht) = bl_Teki1_1_Ray0_1_ww0_0_St(cht) + 1
                        ' At zero the launch point is taken again from the enemy's current Px and
                        ' Py, so the ray starts where the enemy is when it fires, not where it was
                        ' when armed. All 20 segments are then stacked on that point, each 1
                        ' further along both axes.
                        If bl_Teki1_1_Ray0_1_ww0_0_St(cht) = 0 Then
                            If cht = 0 Or cht = 2 Or cht = 4 Or cht = 6 Or cht = 8 _
                                    Or cht = 10 Or cht = 12 Or cht = 14 Or cht = 16 Or cht = 18 _
                                    Or cht = 20 Or cht = 22 Or cht = 24 Or cht = 26 Or cht = 28 Or cht = 30 _
                                    Or cht = 32 Or cht = 34 Or cht = 36 Or cht = 38 Or cht = 40 Or cht = 42 _
                                    Or cht = 44 Or cht = 46 Or cht = 48 Or cht = 50 Or cht = 52 Or cht = 54 Then
                                ch_Teki1_1_Ray0_1_ww0_0_x(cht) = ch_Teki1_1_Px(cht) + 35
                                ch_Teki1_1_Ray0_1_ww0_0_y(cht) = ch_Teki1_1_Py(cht) - 5
                            End If
                            If cht = 1 Or cht = 3 Or cht = 5 Or cht = 7 Or cht = 9 Or cht = 11 Or cht = 13 _
                             Or cht = 15 Or cht = 17 Or cht = 19 Or cht = 21 Or cht = 23 Or cht = 25 Or cht = 27 _
                             Or cht = 29 Or cht = 31 Or cht = 33 Or cht = 35 Or cht = 37 Or cht = 39 Or cht = 41 _
                             Or cht = 43 Or cht = 45 Or cht = 47 Or cht = 49 Or cht = 51 Or cht = 53 Or cht = 55 Then
                                ch_Teki1_1_Ray0_1_ww0_0_x(cht) = ch_Teki1_1_Px(cht) - 5
                                ch_Teki1_1_Ray0_1_ww0_0_y(cht) = ch_Teki1_1_Py(cht) - 5
                            End If
                            Dim tbl_ray0 As Integer
                            For tbl_ray0 = 0 To 19
                                sp_bl_1y_Teki1_1_Ray0_1_ww0_0_x(cht, tbl_ray0) = ch_Teki1_1_Ray0_1_ww0_0_x(cht) + 1
                                sp_bl_1y_Teki1_1_Ray0_1_ww0_0_y(cht, tbl_ray0) = ch_Teki1_1_Ray0_1_ww0_0_y(cht) + 1
                            Next
                        End If
                        ' From St 0 to 20 one slot per step is made live, so slot k is born k
                        ' steps after slot 0 and follows the same path k steps behind it. The
                        ' segment starts with zero dx, dy and D_Mv, stf 1 and active 1.
                        If bl_Teki1_1_Ray0_1_ww0_0_St(cht) >= 0 And bl_Teki1_1_Ray0_1_ww0_0_St(cht) <= 20 Then
                            sp_bl_1y_Teki1_1_Ray0_1_ww0_0_x(cht, bl_Teki1_1_Ray0_1_ww0_0_St(cht)) = ch_Teki1_1_Ray0_1_ww0_0_x(cht) + 1
                            sp_bl_1y_Teki1_1_Ray0_1_ww0_0_y(cht, bl_Teki1_1_Ray0_1_ww0_0_St(cht)) = ch_Teki1_1_Ray0_1_ww0_0_y(cht) + 1
                            bl_Teki1_1_Ray0_1_ww0_0_Dr(cht, bl_Teki1_1_Ray0_1_ww0_0_St(cht)) = Math.PI
                            ' Dr2 is the angle from the segment to the point x = Screen_Width / 2, y =
                            ' Screen_Height + 3500. "/" gives a Double, so an odd Screen_Width keeps its half.
                            ' Adding Dr = π points the first step away from that point. D_Mt turns
                            ' the sum into degrees: with Dr = π and the point straight below (Dr2
                            ' = π/2), rot is 270.
                            bl_Teki1_1_Ray0_1_ww0_0_Dr2(cht, bl_Teki1_1_Ray0_1_ww0_0_St(cht)) = Math.Atan2((Screen_Height + 3500) - sp_bl_1y_Teki1_1_Ray0_1_ww0_0_y(cht, bl_Teki1_1_Ray0_1_ww0_0_St(cht)), ((Screen_Width / 2) - sp_bl_1y_Teki1_1_Ray0_1_ww0_0_x(cht, bl_Teki1_1_Ray0_1_ww0_0_St(cht))))
                            bl_Teki1_1_Ray0_1_ww0_0_D_Mt(cht, bl_Teki1_1_Ray0_1_ww0_0_St(cht)) = (bl_Teki1_1_Ray0_1_ww0_0_Dr(cht, bl_Teki1_1_Ray0_1_ww0_0_St(cht)) + bl_Teki1_1_Ray0_1_ww0_0_Dr2(cht, bl_Teki1_1_Ray0_1_ww0_0_St(cht))) * (180 / Math.PI)
                            sp_bl_1y_Teki1_1_Ray0_1_ww0_0_rot(cht, bl_Teki1_1_Ray0_1_ww0_0_St(cht)) = bl_Teki1_1_Ray0_1_ww0_0_D_Mt(cht, bl_Teki1_1_Ray0_1_ww0_0_St(cht))
                            bl_Teki1_1_Ray0_1_ww0_0_dx(cht, bl_Teki1_1_Ray0_1_ww0_0_St(cht)) = 0
                            bl_Teki1_1_Ray0_1_ww0_0_dy(cht, bl_Teki1_1_Ray0_1_ww0_0_St(cht)) = 0
                            bl_Teki1_1_Ray0_1_ww0_0_D_Mv(cht, bl_Teki1_1_Ray0_1_ww0_0_St(cht)) = 0
                            bl_Teki1_1_Ray0_1_ww0_0_stf(cht, bl_Teki1_1_Ray0_1_ww0_0_St(cht)) = 1
                            sp_bl_1y_Teki1_1_Ray0_1_ww0_0_active(cht, bl_Teki1_1_Ray0_1_ww0_0_St(cht)) = 1
                        End If
                    End If
                Next
            End If
            ' The movement pass is gated by m_Laser_On alone and handles only slots whose active
            ' flag is 1; a segment flagged 2 is left where it stopped.
            Dim ch2 As Integer
            Dim tbl_ray As Integer
            For ch2 = 0 To 55
                For tbl_ray = 0 To 19
                    If sp_bl_1y_Teki1_1_Ray0_1_ww0_0_active(ch2, tbl_ray) = 1 Then
                        ' Phase one covers the 21 steps from St = k to k + 20 for segment k. Slot
                        ' k is activated in the pass above when St equals k, so it also moves in
                        ' that same call.
                        If bl_Teki1_1_Ray0_1_ww0_0_St(ch2) >= 0 + tbl_ray And bl_Teki1_1_Ray0_1_ww0_0_St(ch2) <= (0 + 20) + tbl_ray Then
                            If ch2 = 1 Or ch2 = 3 Or ch2 = 5 Or ch2 = 7 Or ch2 = 9 Or ch2 = 11 Or ch2 = 13 _
                             Or ch2 = 15 Or ch2 = 17 Or ch2 = 19 Or ch2 = 21 Or ch2 = 23 Or ch2 = 25 Or ch2 = 27 _
                             Or ch2 = 29 Or ch2 = 31 Or ch2 = 33 Or ch2 = 35 Or ch2 = 37 Or ch2 = 39 Or ch2 = 41 _
                             Or ch2 = 43 Or ch2 = 45 Or ch2 = 47 Or ch2 = 49 Or ch2 = 51 Or ch2 = 53 Or ch2 = 55 Then
                                ' 0.14959965017094254 times 21 gives π, so over phase one Dr turns
                                ' by exactly half a circle. Odd slots go from π to 0 and even
                                ' slots from π to 2π, and both end with the heading Dr + Dr2
                                ' pointing straight at the aim point below the screen.
                                bl_Teki1_1_Ray0_1_ww0_0_Dr(ch2, tbl_ray) = bl_Teki1_1_Ray0_1_ww0_0_Dr(ch2, tbl_ray) + -0.14959965017094254
                            End If
                            If ch2 = 0 Or ch2 = 2 Or ch2 = 4 Or ch2 = 6 Or ch2 = 8 _
                                                            Or ch2 = 10 Or ch2 = 12 Or ch2 = 14 Or ch2 = 16 Or ch2 = 18 _
                                                            Or ch2 = 20 Or ch2 = 22 Or ch2 = 24 Or ch2 = 26 Or ch2 = 28 Or ch2 = 30 _
                                                            Or ch2 = 32 Or ch2 = 34 Or ch2 = 36 Or ch2 = 38 Or ch2 = 40 Or ch2 = 42 _
                                                            Or ch2 = 44 Or ch2 = 46 Or ch2 = 48 Or ch2 = 50 Or ch2 = 52 Or ch2 = 54 Then

                                bl_Teki1_1_Ray0_1_ww0_0_Dr(ch2, tbl_ray) = bl_Teki1_1_Ray0_1_ww0_0_Dr(ch2, tbl_ray) + 0.14959965017094254
                            End If

                            ' Dr2 is recomputed from the segment's new position every step, so Dr
                            ' is a turn relative to the current direction of the aim point, not a
                            ' fixed screen angle.
                            bl_Teki1_1_Ray0_1_ww0_0_Dr2(ch2, tbl_ray) = Math.Atan2((Screen_Height + 3500) - sp_bl_1y_Teki1_1_Ray0_1_ww0_0_y(ch2, tbl_ray), ((Screen_Width / 2) - sp_bl_1y_Teki1_1_Ray0_1_ww0_0_x(ch2, tbl_ray)))
                            bl_Teki1_1_Ray0_1_ww0_0_D_Mt(ch2, tbl_ray) = (bl_Teki1_1_Ray0_1_ww0_0_Dr(ch2, tbl_ray) + bl_Teki1_1_Ray0_1_ww0_0_Dr2(ch2, tbl_ray)) * (180 / Math.PI)
                            sp_bl_1y_Teki1_1_Ray0_1_ww0_0_rot(ch2, tbl_ray) = bl_Teki1_1_Ray0_1_ww0_0_D_Mt(ch2, tbl_ray)
                            ' Both branches cover m_Back_No 1 to 10 with identical speeds: 20 per
                            ' step across and 18 down, which flattens the curve slightly in y. For
                            ' any other value dx and dy keep their previous values, which are 0 on
                            ' a segment's first step.
                            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                                bl_Teki1_1_Ray0_1_ww0_0_dx(ch2, tbl_ray) = 20 * Math.Cos(bl_Teki1_1_Ray0_1_ww0_0_Dr(ch2, tbl_ray) + bl_Teki1_1_Ray0_1_ww0_0_Dr2(ch2, tbl_ray))
                                bl_Teki1_1_Ray0_1_ww0_0_dy(ch2, tbl_ray) = 18 * Math.Sin(bl_Teki1_1_Ray0_1_ww0_0_Dr(ch2, tbl_ray) + bl_Teki1_1_Ray0_1_ww0_0_Dr2(ch2, tbl_ray))
                            End If
                            If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                                bl_Teki1_1_Ray0_1_ww0_0_dx(ch2, tbl_ray) = 20 * Math.Cos(bl_Teki1_1_Ray0_1_ww0_0_Dr(ch2, tbl_ray) + bl_Teki1_1_Ray0_1_ww0_0_Dr2(ch2, tbl_ray))
                                bl_Teki1_1_Ray0_1_ww0_0_dy(ch2, tbl_ray) = 18 * Math.Sin(bl_Teki1_1_Ray0_1_ww0_0_Dr(ch2, tbl_ray) + bl_Teki1_1_Ray0_1_ww0_0_Dr2(ch2, tbl_ray))
                            End If
                            ' The position is advanced after the heading update, so the turn made
                            ' this step already applies to this step's move.
                            sp_bl_1y_Teki1_1_Ray0_1_ww0_0_x(ch2, tbl_ray) = sp_bl_1y_Teki1_1_Ray0_1_ww0_0_x(ch2, tbl_ray) + bl_Teki1_1_Ray0_1_ww0_0_dx(ch2, tbl_ray)
                            sp_bl_1y_Teki1_1_Ray0_1_ww0_0_y(ch2, tbl_ray) = sp_bl_1y_Teki1_1_Ray0_1_ww0_0_y(ch2, tbl_ray) + bl_Teki1_1_Ray0_1_ww0_0_dy(ch2, tbl_ray)
                        End If
                        ' Phase two starts at St = k + 21 and lasts until the ray is retired. It
                        ' turns the opposite way at 0.06981317007977318 rad per step, which is 4
                        ' degrees, and moves 48 per step on both axes.
                        If bl_Teki1_1_Ray0_1_ww0_0_St(ch2) >= (21 + tbl_ray) Then

                            If ch2 = 1 Or ch2 = 3 Or ch2 = 5 Or ch2 = 7 Or ch2 = 9 Or ch2 = 11 Or ch2 = 13 _
                                   Or ch2 = 15 Or ch2 = 17 Or ch2 = 19 Or ch2 = 21 Or ch2 = 23 Or ch2 = 25 Or ch2 = 27 _
                                   Or ch2 = 29 Or ch2 = 31 Or ch2 = 33 Or ch2 = 35 Or ch2 = 37 Or ch2 = 39 Or ch2 = 41 _
                                   Or ch2 = 43 Or ch2 = 45 Or ch2 = 47 Or ch2 = 49 Or ch2 = 51 Or ch2 = 53 Or ch2 = 55 Then

                                bl_Teki1_1_Ray0_1_ww0_0_Dr(ch2, tbl_ray) = bl_Teki1_1_Ray0_1_ww0_0_Dr(ch2, tbl_ray) + 0.06981317007977318
                            End If
                            If ch2 = 0 Or ch2 = 2 Or ch2 = 4 Or ch2 = 6 Or ch2 = 8 _
                             Or ch2 = 10 Or ch2 = 12 Or ch2 = 14 Or ch2 = 16 Or ch2 = 18 _
                             Or ch2 = 20 Or ch2 = 22 Or ch2 = 24 Or ch2 = 26 Or ch2 = 28 Or ch2 = 30 _
                             Or ch2 = 32 Or ch2 = 34 Or ch2 = 36 Or ch2 = 38 Or ch2 = 40 Or ch2 = 42 _
                             Or ch2 = 44 Or ch2 = 46 Or ch2 = 48 Or ch2 = 50 Or ch2 = 52 Or ch2 = 54 Then

                                bl_Teki1_1_Ray0_1_ww0_0_Dr(ch2, tbl_ray) = bl_Teki1_1_Ray0_1_ww0_0_Dr(ch2, tbl_ray) + -0.06981317007977318
                            End If
                            bl_Teki1_1_Ray0_1_ww0_0_Dr2(ch2, tbl_ray) = Math.Atan2((Screen_Height + 3500) - sp_bl_1y_Teki1_1_Ray0_1_ww0_0_y(ch2, tbl_ray), ((Screen_Width / 2) - sp_bl_1y_Teki1_1_Ray0_1_ww0_0_x(ch2, tbl_ray)))
                            bl_Teki1_1_Ray0_1_ww0_0_D_Mt(ch2, tbl_ray) = (bl_Teki1_1_Ray0_1_ww0_0_Dr(ch2, tbl_ray) + bl_Teki1_1_Ray0_1_ww0_0_Dr2(ch2, tbl_ray)) * (180 / Math.PI)
                            sp_bl_1y_Teki1_1_Ray0_1_ww0_0_rot(ch2, tbl_ray) = bl_Teki1_1_Ray0_1_ww0_0_D_Mt(ch2, tbl_ray)
                            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                                bl_Teki1_1_Ray0_1_ww0_0_dx(ch2, tbl_ray) = 48 * Math.Cos(bl_Teki1_1_Ray0_1_ww0_0_Dr(ch2, tbl_ray) + bl_Teki1_1_Ray0_1_ww0_0_Dr2(ch2, tbl_ray))
                                bl_Teki1_1_Ray0_1_ww0_0_dy(ch2, tbl_ray) = 48 * Math.Sin(bl_Teki1_1_Ray0_1_ww0_0_Dr(ch2, tbl_ray) + bl_Teki1_1_Ray0_1_ww0_0_Dr2(ch2, tbl_ray))
                            End If
                            If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                                bl_Teki1_1_Ray0_1_ww0_0_dx(ch2, tbl_ray) = 48 * Math.Cos(bl_Teki1_1_Ray0_1_ww0_0_Dr(ch2, tbl_ray) + bl_Teki1_1_Ray0_1_ww0_0_Dr2(ch2, tbl_ray))
                                bl_Teki1_1_Ray0_1_ww0_0_dy(ch2, tbl_ray) = 48 * Math.Sin(bl_Teki1_1_Ray0_1_ww0_0_Dr(ch2, tbl_ray) + bl_Teki1_1_Ray0_1_ww0_0_Dr2(ch2, tbl_ray))
                            End If
                            sp_bl_1y_Teki1_1_Ray0_1_ww0_0_x(ch2, tbl_ray) = sp_bl_1y_Teki1_1_Ray0_1_ww0_0_x(ch2, tbl_ray) + bl_Teki1_1_Ray0_1_ww0_0_dx(ch2, tbl_ray)
                            sp_bl_1y_Teki1_1_Ray0_1_ww0_0_y(ch2, tbl_ray) = sp_bl_1y_Teki1_1_Ray0_1_ww0_0_y(ch2, tbl_ray) + bl_Teki1_1_Ray0_1_ww0_0_dy(ch2, tbl_ray)
                        End If
                        ' Only segments 1 to 16 are tested against the margin. Segment 0 and
                        ' segments 17 to 19 never drop out on their own.
                        If tbl_ray >= 1 And tbl_ray <= 16 Then
                            ' x must stay between -1800 and Screen_Width + 1800, and y between -1800 and
                            ' Screen_Height + 1800. Outside that range the segment gets active = 2 and a
                            ' zero rotation.
                            If sp_bl_1y_Teki1_1_Ray0_1_ww0_0_x(ch2, tbl_ray) > Screen_Width + 1800 Or sp_bl_1y_Teki1_1_Ray0_1_ww0_0_x(ch2, tbl_ray) < -1800 Or sp_bl_1y_Teki1_1_Ray0_1_ww0_0_y(ch2, tbl_ray) > Screen_Height + 1800 Or sp_bl_1y_Teki1_1_Ray0_1_ww0_0_y(ch2, tbl_ray) < -1800 Then
                                sp_bl_1y_Teki1_1_Ray0_1_ww0_0_active(ch2, tbl_ray) = 2
                                sp_bl_1y_Teki1_1_Ray0_1_ww0_0_rot(ch2, tbl_ray) = 0
                                ' The whole ray retires only when a tested segment is out and
                                ' segment 19, the last one laid, is out too. Until then, leading
                                ' segments drop out one by one while the tail keeps flying.
                                If (sp_bl_1y_Teki1_1_Ray0_1_ww0_0_x(ch2, 19) > Screen_Width + 1800 Or sp_bl_1y_Teki1_1_Ray0_1_ww0_0_x(ch2, 19) < -1800 Or sp_bl_1y_Teki1_1_Ray0_1_ww0_0_y(ch2, 19) > Screen_Height + 1800 Or sp_bl_1y_Teki1_1_Ray0_1_ww0_0_y(ch2, 19) < -1800) Then
                                    sp_bl_1y_Teki1_1_Ray0_1_ww0_0_active(ch2, 19) = 2
                                    ' Set_Active 2 stops the countdown, because St only advances
                                    ' while Set_Active is 1. St = -1000 lies below every phase
                                    ' window, so any segment still flagged 1 stops moving,
                                    ' starting with the later slots of this same pass.
                                    bl_Teki1_1_Ray0_1_ww0_0_Set_Active(ch2) = 2
                                    bl_Teki1_1_Ray0_1_ww0_0_St(ch2) = -1000
                                    sp_bl_1y_Teki1_1_Ray0_1_ww0_0_rot(ch2, 19 + 1) = 0
                                End If
                            End If
                        End If
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Puts every Ray0_0_0 segment, for every enemy and every ray table, back in the idle state:
    ''' parked, inactive, with zero angles and steps. These arrays carry three indices: enemy, ray
    ''' table, and segment slots 0 to 20.
    ''' </summary>
    Public Sub InitTeki1_1_Ray0_0_0()
        Dim ch As Integer
        For ch = 0 To ch_Teki1_1_MAX
            Dim tbl_ray
            For tbl_ray = 0 To ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX
                Dim tbl2 As Integer
                ' The bound 20 is fixed here rather than taken from a MAX value, so it must match
                ' the last dimension of these arrays.
                For tbl2 = 0 To 20
                    ' -2550 and -3550 park the segment far above and to the left of the visible
                    ' area.
                    sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(ch, tbl_ray, tbl2) = -2550
                    sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(ch, tbl_ray, tbl2) = -3550
                    sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_active(ch, tbl_ray, tbl2) = 0
                    bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(ch, tbl_ray, tbl2) = 0
                    bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr2(ch, tbl_ray, tbl2) = 0
                    bl_Teki1_1_Ray0_0_0_ww0_0_0_D_Mt(ch, tbl_ray, tbl2) = 0
                    bl_Teki1_1_Ray0_0_0_ww0_0_0_dx(ch, tbl_ray, tbl2) = 0
                    bl_Teki1_1_Ray0_0_0_ww0_0_0_dy(ch, tbl_ray, tbl2) = 0
                    sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_rot(ch, tbl_ray, tbl2) = 0
                    bl_Teki1_1_Ray0_0_0_ww0_0_0_D_Mv(ch, tbl_ray, tbl2) = 0
                    bl_Teki1_1_Ray0_0_0_ww0_0_0_stf(ch, tbl_ray, tbl2) = 0
                Next
                ' Set_Active 0 and St 0 leave each ray table idle with no countdown running; On
                ' and both Suugi100 fields are cleared as well, so nothing carries over from
                ' earlier use.
                bl_Teki1_1_Ray0_0_0_ww0_0_0_Set_Active(ch, tbl_ray) = 0
                bl_Teki1_1_Ray0_0_0_ww0_0_0_St(ch, tbl_ray) = 0
                bl_Teki1_1_Ray0_0_0_ww0_0_0_On(ch, tbl_ray) = 0
                ch_Teki1_1_Ray0_0_0_ww0_0_0_x(ch, tbl_ray) = -2550
                ch_Teki1_1_Ray0_0_0_ww0_0_0_y(ch, tbl_ray) = -3550
                bl_Teki1_1_Ray0_0_0_ww0_0_0_Suugi100(ch, tbl_ray) = 0
                bl_Teki1_1_Ray0_0_0_ww0_0_0_Suugi100_2(ch, tbl_ray) = 0
            Next
        Next
    End Sub

End Class
