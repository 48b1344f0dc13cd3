' Drives a ray effect for 56 sources whose positions come from ch_Teki1_1_Px and ch_Teki1_1_Py,
' where each source has slots of 20 trailing segments held in Form1 arrays. Each call can run
' three passes. The first arms idle slots with a start point and a negative countdown in St. The
' second advances that countdown and releases one segment per call once it reaches zero. The third
' moves every released segment. St ties the passes together: its distance from a segment's index
' decides whether the segment is still swinging round toward an aim point below the screen or
' curling at full speed, and a segment leaving a wide margin around the screen retires its whole
' slot.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Sub MoveTeki1_1_Ray0_0_2()
        Dim i As Integer
        Dim j
        Dim k As Integer

        ' Nothing happens unless m_Laser_On is 1. The movement pass further down runs on every
        ' such call, but arming and launching happen only when m_Back_No is 10.
        If m_Laser_On = 1 Then

            If m_Back_No = 10 Then

                ' Arming pass: k is the source index and j the slot. A slot is armed only while
                ' its Set_Active is 0 and the source's Py is at least 30. Arming sets Set_Active
                ' to 1, so the slot is not armed again here.
                For k = 0 To 55
                    For j = 0 To ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX
                        If ch_Teki1_1_Py(k) >= 30 And bl_Teki1_1_Ray0_0_2_ww0_0_2_Set_Active(k, j) = 0 Then
                            ' The even and odd branches set identical offsets. Slots 0-4 start 5
                            ' left of and 5 above the source, and slots 5-9 start 35 right of it.
                            ' Slots above 9 get no origin here.
                            If k = 0 Or k = 2 Or k = 4 Or k = 6 Or k = 8 Or k = 10 Or k = 12 Or k = 14 Or k = 16 Or k = 18 Or k = 20 Or k = 22 Or k = 24 Or k = 26 Or k = 28 Or k = 30 Or k = 32 Or k = 34 Or k = 36 Or k = 38 Or k = 40 Or k = 42 Or k = 44 Or k = 46 Or k = 48 Or k = 50 Or k = 52 Or k = 54 Then
                                If j >= 0 And j <= 4 Then
                                    ch_Teki1_1_Ray0_0_2_ww0_0_2_x(k, j) = ch_Teki1_1_Px(k) - 5
                                    ch_Teki1_1_Ray0_0_2_ww0_0_2_y(k, j) = ch_Teki1_1_Py(k) - 5
                                End If
                                If j >= 5 And j <= 9 Then
                                    ch_Teki1_1_Ray0_0_2_ww0_0_2_x(k, j) = ch_Teki1_1_Px(k) + 35
                                    ch_Teki1_1_Ray0_0_2_ww0_0_2_y(k, j) = ch_Teki1_1_Py(k) - 5
                                End If
                            End If

                            If k = 1 Or k = 3 Or k = 5 Or k = 7 Or k = 9 Or k = 11 Or k = 13 Or k = 15 Or k = 17 Or k = 19 Or k = 21 Or k = 23 Or k = 25 Or k = 27 Or k = 29 Or k = 31 Or k = 33 Or k = 35 Or k = 37 Or k = 39 Or k = 41 Or k = 43 Or k = 45 Or k = 47 Or k = 49 Or k = 51 Or k = 53 Or k = 55 Then
                                If j >= 0 And j <= 4 Then
                                    ch_Teki1_1_Ray0_0_2_ww0_0_2_x(k, j) = ch_Teki1_1_Px(k) - 5
                                    ch_Teki1_1_Ray0_0_2_ww0_0_2_y(k, j) = ch_Teki1_1_Py(k) - 5
                                End If
                                If j >= 5 And j <= 9 Then
                                    ch_Teki1_1_Ray0_0_2_ww0_0_2_x(k, j) = ch_Teki1_1_Px(k) + 35
                                    ch_Teki1_1_Ray0_0_2_ww0_0_2_y(k, j) = ch_Teki1_1_Py(k) - 5
                                End If
                            End If


                            ' St starts as a negative countdown. With -25, the launch pass in this
                            ' same call already moves it to -24, so it reaches 0 on the 25th call
                            ' counting this one. Sources 40 and 41 always wait 45 calls, and
                            ' source 55 waits 45 only while m_GameTime is between 3030 and 3800.
                            If k = 40 Or k = 41 Then
                                bl_Teki1_1_Ray0_0_2_ww0_0_2_St(k, j) = -45
                            ElseIf k >= 51 And k <= 54 Then
                                bl_Teki1_1_Ray0_0_2_ww0_0_2_St(k, j) = -25
                            ElseIf k = 55 And m_GameTime >= 3030 And m_GameTime <= 3800 Then
                                bl_Teki1_1_Ray0_0_2_ww0_0_2_St(k, j) = -45
                            Else
                                bl_Teki1_1_Ray0_0_2_ww0_0_2_St(k, j) = -25
                            End If

                            ' A value of 1 makes the slot live for the launch pass. The value 2
                            ' set on retirement keeps it out of both the launch pass and rearming.
                            bl_Teki1_1_Ray0_0_2_ww0_0_2_Set_Active(k, j) = 1

                        End If
                    Next
                Next

                ' Launch pass: St goes up by one per call for each live slot. It serves both as
                ' the frame counter and as the index of the segment to release next.
                For i = 0 To 55
                    For j = 0 To ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX
                        If bl_Teki1_1_Ray0_0_2_ww0_0_2_Set_Active(i, j) = 1 Then

                            bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j) += 1

                            ' At St = 0 the origin is read again from the source's current
                            ' position, since the source may have moved during the countdown. All
                            ' 20 segment positions are then pre-placed at origin + 1, so segments
                            ' not yet released sit at the start point.
                            If bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j) = 0 Then
                                If i = 0 Or i = 2 Or i = 4 Or i = 6 Or i = 8 Or i = 10 Or i = 12 Or i = 14 Or i = 16 Or i = 18 Or i = 20 Or i = 22 Or i = 24 Or i = 26 Or i = 28 Or i = 30 Or i = 32 Or i = 34 Or i = 36 Or i = 38 Or i = 40 Or i = 42 Or i = 44 Or i = 46 Or i = 48 Or i = 50 Or i = 52 Or i = 54 Then
                                    If j >= 0 And j <= 4 Then
                                        ch_Teki1_1_Ray0_0_2_ww0_0_2_x(i, j) = ch_Teki1_1_Px(i) - 5
                                        ch_Teki1_1_Ray0_0_2_ww0_0_2_y(i, j) = ch_Teki1_1_Py(i) - 5
                                    End If
                                    If j >= 5 And j <= 9 Then
                                        ch_Teki1_1_Ray0_0_2_ww0_0_2_x(i, j) = ch_Teki1_1_Px(i) + 35
                                        ch_Teki1_1_Ray0_0_2_ww0_0_2_y(i, j) = ch_Teki1_1_Py(i) - 5
                                    End If
                                End If

                                If i = 1 Or i = 3 Or i = 5 Or i = 7 Or i = 9 Or i = 11 Or i = 13 Or i = 15 Or i = 17 Or i = 19 Or i = 21 Or i = 23 Or i = 25 Or i = 27 Or i = 29 Or i = 31 Or i = 33 Or i = 35 Or i = 37 Or i = 39 Or i = 41 Or i = 43 Or i = 45 Or i = 47 Or i = 49 Or i = 51 Or i = 53 Or i = 55 Then
                                    If j >= 0 And j <= 4 Then
                                        ch_Teki1_1_Ray0_0_2_ww0_0_2_x(i, j) = ch_Teki1_1_Px(i) - 5
                                        ch_Teki1_1_Ray0_0_2_ww0_0_2_y(i, j) = ch_Teki1_1_Py(i) - 5
                                    End If
                                    If j >= 5 And j <= 9 Then
                                        ch_Teki1_1_Ray0_0_2_ww0_0_2_x(i, j) = ch_Teki1_1_Px(i) + 35
                                        ch_Teki1_1_Ray0_0_2_ww0_0_2_y(i, j) = ch_Teki1_1_Py(i) - 5
                                    End If
                                End If

                                For k = 0 To 19
                                    sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(i, j, k) = ch_Teki1_1_Ray0_0_2_ww0_0_2_x(i, j) + 1.0
                                    sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(i, j, k) = ch_Teki1_1_Ray0_0_2_ww0_0_2_y(i, j) + 1.0
                                Next
                            End If

                            ' Each call with St between 0 and 20 releases segment number St, so
                            ' segments leave one per call: at St = 3, segment 3 launches. At St =
                            ' 20 index 20 is written, and the movement pass below, which covers 0
                            ' to 19, never moves it.
                            If bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j) >= 0 And bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j) <= 20 Then
                                sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(i, j, bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j)) = ch_Teki1_1_Ray0_0_2_ww0_0_2_x(i, j) + 1.0
                                sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(i, j, bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j)) = ch_Teki1_1_Ray0_0_2_ww0_0_2_y(i, j) + 1.0
                                ' Heading is Dr + Dr2. Dr2 points at an aim point centred on Screen_Width
                                ' and 1500 below Screen_Height. Because Dr starts at π, the segment first
                                ' faces directly away from that point. The heading is kept in
                                ' degrees in rot.
                                bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr(i, j, bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j)) = Math.PI
                                bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr2(i, j, bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j)) = Math.Atan2(CDbl(Screen_Height + 1500) - sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(i, j, bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j)), (Screen_Width / 2) - sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(i, j, bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j)))
                                bl_Teki1_1_Ray0_0_2_ww0_0_2_D_Mt(i, j, bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j)) = (bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr(i, j, bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j)) + bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr2(i, j, bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j))) * (180 / Math.PI)
                                sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_rot(i, j, bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j)) = bl_Teki1_1_Ray0_0_2_ww0_0_2_D_Mt(i, j, bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j))
                                bl_Teki1_1_Ray0_0_2_ww0_0_2_dx(i, j, bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j)) = 0
                                bl_Teki1_1_Ray0_0_2_ww0_0_2_dy(i, j, bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j)) = 0
                                bl_Teki1_1_Ray0_0_2_ww0_0_2_D_Mv(i, j, bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j)) = 0
                                bl_Teki1_1_Ray0_0_2_ww0_0_2_stf(i, j, bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j)) = 1
                                ' Setting active to 1 is what puts this segment into the movement
                                ' pass.
                                sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_active(i, j, bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j)) = 1
                            End If

                        End If
                    Next
                Next

            End If


            ' Movement pass: this runs for every segment with active = 1, whatever m_Back_No is.
            ' St - k is the number of calls since segment k was released, and it selects the
            ' phase. St only advances inside the m_Back_No = 10 block above.
            For i = 0 To 55
                For j = 0 To ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX
                    For k = 0 To 19
                        If sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_active(i, j, k) = 1 Then
                            ' First phase, 21 calls (St - k from 0 to 20). Dr steps by π/21 each
                            ' call, so after 21 steps it goes from π to 0 for slots 0-4, or to 2π
                            ' for slots 5-9. The heading Dr + Dr2 thus swings from facing away
                            ' from the aim point to facing it, with the two slot groups turning in
                            ' opposite directions.
                            If bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j) >= 0 + k And bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j) <= 20 + k Then
                                If i = 1 Or i = 3 Or i = 5 Or i = 7 Or i = 9 Or i = 11 Or i = 13 Or i = 15 Or i = 17 Or i = 19 Or i = 21 Or i = 23 Or i = 25 Or i = 27 Or i = 29 Or i = 31 Or i = 33 Or i = 35 Or i = 37 Or i = 39 Or i = 41 Or i = 43 Or i = 45 Or i = 47 Or i = 49 Or i = 51 Or i = 53 Or i = 55 Then
                                    If j >= 0 And j <= 4 Then bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr(i, j, k) += -Math.PI / 21
                                    If j >= 5 And j <= 9 Then bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr(i, j, k) += Math.PI / 21
                                End If
                                If i = 0 Or i = 2 Or i = 4 Or i = 6 Or i = 8 Or i = 10 Or i = 12 Or i = 14 Or i = 16 Or i = 18 Or i = 20 Or i = 22 Or i = 24 Or i = 26 Or i = 28 Or i = 30 Or i = 32 Or i = 34 Or i = 36 Or i = 38 Or i = 40 Or i = 42 Or i = 44 Or i = 46 Or i = 48 Or i = 50 Or i = 52 Or i = 54 Then
                                    If j >= 0 And j <= 4 Then bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr(i, j, k) += -Math.PI / 21
                                    If j >= 5 And j <= 9 Then bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr(i, j, k) += Math.PI / 21
                                End If
                                ' From here on the aim point is 3500 below Screen_Height, not the 1500 used
                                ' at launch.
                                bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr2(i, j, k) = Math.Atan2(CDbl(Screen_Height + 3500) - sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(i, j, k), (Screen_Width / 2) - sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(i, j, k))
                                ' rot is refreshed only in this first phase; the second phase
                                ' below leaves it at its last value.
                                bl_Teki1_1_Ray0_0_2_ww0_0_2_D_Mt(i, j, k) = (bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr(i, j, k) + bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr2(i, j, k)) * (180 / Math.PI)
                                sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_rot(i, j, k) = bl_Teki1_1_Ray0_0_2_ww0_0_2_D_Mt(i, j, k)
                                If m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                                    ' Speed grows with the slot. j = 0 gives multipliers of 20 for
                                    ' x and 18 for y, and j = 4 gives 52 and 50. Slots 5-9 reuse
                                    ' the same values through j - 5. When m_Back_No is not 6, 8 or
                                    ' 10, dx and dy keep their previous values, so the segment
                                    ' keeps drifting at its last velocity.
                                    If j >= 0 And j <= 4 Then bl_Teki1_1_Ray0_0_2_ww0_0_2_dx(i, j, k) = 2 * (10 + 4 * j) * Math.Cos(bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr(i, j, k) + bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr2(i, j, k))
                                    If j >= 0 And j <= 4 Then bl_Teki1_1_Ray0_0_2_ww0_0_2_dy(i, j, k) = 2 * (9 + 4 * j) * Math.Sin(bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr(i, j, k) + bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr2(i, j, k))
                                End If
                                If m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                                    If j >= 5 And j <= 9 Then bl_Teki1_1_Ray0_0_2_ww0_0_2_dx(i, j, k) = 2 * (10 + 4 * (j - 5)) * Math.Cos(bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr(i, j, k) + bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr2(i, j, k))
                                    If j >= 5 And j <= 9 Then bl_Teki1_1_Ray0_0_2_ww0_0_2_dy(i, j, k) = 2 * (9 + 4 * (j - 5)) * Math.Sin(bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr(i, j, k) + bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr2(i, j, k))
                                End If
                                sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(i, j, k) = sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(i, j, k) + bl_Teki1_1_Ray0_0_2_ww0_0_2_dx(i, j, k)
                                sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(i, j, k) = sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(i, j, k) + bl_Teki1_1_Ray0_0_2_ww0_0_2_dy(i, j, k)
                            End If
                            ' Second phase, from 21 calls after release onward. Dr keeps turning
                            ' by (4 + j) degrees per call, with slots 5-9 using j - 5 and the
                            ' opposite sign. For example, j = 2 turns -6° and j = 7 turns +6°.
                            ' Speed is fixed at 48 along the re-aimed heading.
                            If bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j) >= 21 + k Then
                                If j >= 0 And j <= 4 Then bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr(i, j, k) += -(4 + j) * Math.PI / 180
                                If j >= 5 And j <= 9 Then bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr(i, j, k) += (4 + (j - 5)) * Math.PI / 180
                                bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr2(i, j, k) = Math.Atan2(CDbl(Screen_Height + 3500) - sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(i, j, k), (Screen_Width / 2) - sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(i, j, k))
                                If m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                                    If j >= 0 And j <= 4 Then bl_Teki1_1_Ray0_0_2_ww0_0_2_dx(i, j, k) = 48 * Math.Cos(bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr(i, j, k) + bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr2(i, j, k))
                                    If j >= 0 And j <= 4 Then bl_Teki1_1_Ray0_0_2_ww0_0_2_dy(i, j, k) = 48 * Math.Sin(bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr(i, j, k) + bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr2(i, j, k))
                                End If
                                If m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                                    If j >= 5 And j <= 9 Then bl_Teki1_1_Ray0_0_2_ww0_0_2_dx(i, j, k) = 48 * Math.Cos(bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr(i, j, k) + bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr2(i, j, k))
                                    If j >= 5 And j <= 9 Then bl_Teki1_1_Ray0_0_2_ww0_0_2_dy(i, j, k) = 48 * Math.Sin(bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr(i, j, k) + bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr2(i, j, k))
                                End If
                                sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(i, j, k) = sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(i, j, k) + bl_Teki1_1_Ray0_0_2_ww0_0_2_dx(i, j, k)
                                sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(i, j, k) = sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(i, j, k) + bl_Teki1_1_Ray0_0_2_ww0_0_2_dy(i, j, k)
                            End If
                            ' Only segments 1 to 16 are tested against the bounds. The margin is
                            ' 800 left and right of the screen and 200 above and below it.
                            If k >= 1 And k <= 16 Then
                                If sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(i, j, k) > Screen_Width + 800 Or sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(i, j, k) < -800 Or sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(i, j, k) > Screen_Height + 200 Or sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(i, j, k) < -200 Then
                                    ' active = 2 stops this segment moving, and it is parked at
                                    ' -8550. Set_Active = 2 drops the slot from the launch pass
                                    ' and blocks rearming, which needs 0. St = 1000 satisfies St
                                    ' >= 21 + k for every segment 0 to 19, so the segments checked
                                    ' after this point move in the second phase. Because St no
                                    ' longer increments, it stays at 1000 from then on.
                                    sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_active(i, j, k) = 2
                                    sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(i, j, k) = -8550
                                    sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(i, j, k) = -8550
                                    sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_rot(i, j, k) = 0
                                    bl_Teki1_1_Ray0_0_2_ww0_0_2_Set_Active(i, j) = 2
                                    bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j) = 1000
                                    ' Segment 19 lies outside the tested range above, so it is
                                    ' retired here only when a lower segment triggers retirement
                                    ' while segment 19 is also outside the bounds. This also
                                    ' clears rot at index 20, the extra segment released at St =
                                    ' 20.
                                    If sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(i, j, 19) > Screen_Width + 800 Or sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(i, j, 19) < -800 Or sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(i, j, 19) > Screen_Height + 200 Or sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(i, j, 19) < -200 Then
                                        sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_active(i, j, 19) = 2
                                        bl_Teki1_1_Ray0_0_2_ww0_0_2_Set_Active(i, j) = 2
                                        bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, j) = 1000
                                        sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_rot(i, j, 20) = 0
                                    End If
                                End If
                            End If
                        End If
                    Next
                Next
            Next
        End If

    End Sub


End Class
