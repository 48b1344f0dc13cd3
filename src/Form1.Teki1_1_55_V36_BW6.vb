' Manages pools of 216 enemy bullet slots held in parallel Form1 arrays, one array per property:
' position, speed, angle, turn timer and active flag. Move advances the _0_0_0 set, while Init and
' Put prepare the _0_0_1 set, which uses the same slot layout. Init parks every slot off-screen
' and clears it. Put fills an idle slot with a spawn point and heading taken from enemy 55 and
' marks it active. Move runs once per frame to turn, advance, retire and hit-test the active
' slots. It shares the player's position and hit flag with the rest of Form1.
Partial Public Class Form1
    Inherits Form

    Public Sub MoveTeki1_1_55_V36_BW6_Val0_0_0()
        Dim Kazu1 As Integer
        For Kazu1 = 0 To 215
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_active(Kazu1) = 1 Then
                ' drt counts the frames since the slot was put and drives the turn schedule below.
                ch_Teki1_1_55_V36_BW6_Val0_0_0_drt(Kazu1) += 1
                ' Frames 1 to 10 turn the heading by 18° each, 180° in all, a sharp hook.
                If ch_Teki1_1_55_V36_BW6_Val0_0_0_drt(Kazu1) >= 1 And ch_Teki1_1_55_V36_BW6_Val0_0_0_drt(Kazu1) <= 10 Then
                    ch_Teki1_1_55_V36_BW6_Val0_0_0_dr(Kazu1) -= 18 / 180 * Math.PI
                End If
                ' Frames 11 to 100 turn it by 2° each, another 180°, so after 100 frames the
                ' heading is back at its start angle.
                If ch_Teki1_1_55_V36_BW6_Val0_0_0_drt(Kazu1) >= 11 And ch_Teki1_1_55_V36_BW6_Val0_0_0_drt(Kazu1) <= 100 Then
                    ch_Teki1_1_55_V36_BW6_Val0_0_0_dr(Kazu1) -= 2 / 180 * Math.PI
                End If
                ' Pinning drt at 102 stops any further turning. The next frame raises it to 103
                ' and it is pinned again, so the counter stays bounded.
                If ch_Teki1_1_55_V36_BW6_Val0_0_0_drt(Kazu1) >= 101 Then
                    ch_Teki1_1_55_V36_BW6_Val0_0_0_drt(Kazu1) = 102
                End If
                ' CInt rounds each step to whole pixels. For example, with dx = dy = 24 and dr =
                ' 252°, cos ≈ -0.309 gives -7 and sin ≈ -0.951 gives -23.
                ch_Teki1_1_55_V36_BW6_Val0_0_0_x(Kazu1) += CInt(ch_Teki1_1_55_V36_BW6_Val0_0_0_dx(Kazu1) * Math.Cos(0 + ch_Teki1_1_55_V36_BW6_Val0_0_0_dr(Kazu1)))
                ch_Teki1_1_55_V36_BW6_Val0_0_0_y(Kazu1) += CInt(ch_Teki1_1_55_V36_BW6_Val0_0_0_dy(Kazu1) * Math.Sin(0 + ch_Teki1_1_55_V36_BW6_Val0_0_0_dr(Kazu1)))
                ' The 1000-pixel margin lets a bullet swing well past the edge and curve back
                ' before it is retired.
                If ch_Teki1_1_55_V36_BW6_Val0_0_0_x(Kazu1) <= -1000 Or ch_Teki1_1_55_V36_BW6_Val0_0_0_x(Kazu1) >= Screen_Width + 1000 _
                 Or ch_Teki1_1_55_V36_BW6_Val0_0_0_y(Kazu1) <= -1000 Or ch_Teki1_1_55_V36_BW6_Val0_0_0_y(Kazu1) >= Screen_Height + 1000 Then
                    ' Retired bullets wait at Screen_Width + 2550, far to the right. The hit test below
                    ' still runs this frame at that spot.
                    ch_Teki1_1_55_V36_BW6_Val0_0_0_x(Kazu1) = Screen_Width + 2550
                    ch_Teki1_1_55_V36_BW6_Val0_0_0_y(Kazu1) = CInt((Screen_Height - 10) / 2)
                    ch_Teki1_1_55_V36_BW6_Val0_0_0_dx(Kazu1) = 0
                    ch_Teki1_1_55_V36_BW6_Val0_0_0_dy(Kazu1) = 0
                    ch_Teki1_1_55_V36_BW6_Val0_0_0_active(Kazu1) = 0
                End If
                ' Only bullets with a positive x are hit-tested.
                If ch_Teki1_1_55_V36_BW6_Val0_0_0_x(Kazu1) > 0 Then
                    ' Checks run while the player is active or has not been hit yet.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The hit box is 11 by 31 pixels, offset from the player's Px and Py. A
                        ' hit only sets BonBon to 1; the bullet keeps flying.
                        If ch_Teki1_1_55_V36_BW6_Val0_0_0_x(Kazu1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_55_V36_BW6_Val0_0_0_x(Kazu1) <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_55_V36_BW6_Val0_0_0_y(Kazu1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_55_V36_BW6_Val0_0_0_y(Kazu1) <= ch_Jiki1_1_Py + 60 Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Parks each slot at the same spot Move uses for retired bullets, zeroes its state and resets
    ''' the counter.
    ''' </summary>
    Public Sub InitTeki1_1_55_V36_BW6_Val0_0_1()
        Dim Kazu1 As Integer
        For Kazu1 = 0 To 215
            ch_Teki1_1_55_V36_BW6_Val0_0_1_x(Kazu1) = Screen_Width + 2550
            ch_Teki1_1_55_V36_BW6_Val0_0_1_y(Kazu1) = CInt((Screen_Height - 10) / 2)
            ch_Teki1_1_55_V36_BW6_Val0_0_1_dx(Kazu1) = 0
            ch_Teki1_1_55_V36_BW6_Val0_0_1_dy(Kazu1) = 0
            ch_Teki1_1_55_V36_BW6_Val0_0_1_dr(Kazu1) = 0
            ch_Teki1_1_55_V36_BW6_Val0_0_1_drt(Kazu1) = 0
            ch_Teki1_1_55_V36_BW6_Val0_0_1_acnt(Kazu1) = 0
            ch_Teki1_1_55_V36_BW6_Val0_0_1_stf(Kazu1) = 0
            ch_Teki1_1_55_V36_BW6_Val0_0_1_bonbon(Kazu1) = 0
            ch_Teki1_1_55_V36_BW6_Val0_0_1_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_55_V36_BW6_Val0_0_1_active(Kazu1) = 0
        Next
        ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 0
    End Sub
    ''' <summary>
    ''' Does nothing for a slot that is already active, so a bullet in flight is never restarted.
    ''' </summary>
    Public Sub PutTeki1_1_55_V36_BW6_Val0_0_1(ByVal Kazu1 As Integer)
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_active(Kazu1) = 0 Then
            ' Position and angle are set only when m_Back_No is 10. Otherwise the slot keeps its
            ' old position and dr (parked and 0 after Init), yet it still becomes active with
            ' speed 24.
            If m_Back_No = 10 Then
                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ' Slots 0 to 107 all spawn at x = Px(55) + 70 + Rt1_2(55)/2 and y = Py(55) -
                    ' 105 - 8.5 * Rt1_3(55).
                    ch_Teki1_1_55_V36_BW6_Val0_0_1_x(Kazu1) = CInt(ch_Teki1_1_Px(55) - 15 + 60 + 1 / 2 * ch_Teki1_1_Rt1_2(55) + 25)
                    ch_Teki1_1_55_V36_BW6_Val0_0_1_y(Kazu1) = CInt(ch_Teki1_1_Py(55) - 45 - 60 - 34 / 4 * ch_Teki1_1_Rt1_3(55))
                End If
                If Kazu1 >= 36 And Kazu1 <= 71 Then
                    ch_Teki1_1_55_V36_BW6_Val0_0_1_x(Kazu1) = CInt(ch_Teki1_1_Px(55) - 15 + 60 + 1 / 2 * ch_Teki1_1_Rt1_2(55) + 25)
                    ch_Teki1_1_55_V36_BW6_Val0_0_1_y(Kazu1) = CInt(ch_Teki1_1_Py(55) - 45 - 60 - 34 / 4 * ch_Teki1_1_Rt1_3(55))
                End If
                If Kazu1 >= 72 And Kazu1 <= 107 Then
                    ch_Teki1_1_55_V36_BW6_Val0_0_1_x(Kazu1) = CInt(ch_Teki1_1_Px(55) - 15 + 60 + 1 / 2 * ch_Teki1_1_Rt1_2(55) + 25)
                    ch_Teki1_1_55_V36_BW6_Val0_0_1_y(Kazu1) = CInt(ch_Teki1_1_Py(55) - 45 - 60 - 34 / 4 * ch_Teki1_1_Rt1_3(55))
                End If
                If Kazu1 >= 108 And Kazu1 <= 143 Then
                    ' Slots 108 to 215 use x = Px(55) + 80 + Rt1_2(55)/2 + 7.5 * Rt1_3(55), with
                    ' the same y.
                    ch_Teki1_1_55_V36_BW6_Val0_0_1_x(Kazu1) = CInt(ch_Teki1_1_Px(55) - 65 + 60 - 60 + 1 / 2 * ch_Teki1_1_Rt1_2(55) + 30 / 4 * ch_Teki1_1_Rt1_3(55) + 75 + 70)
                    ch_Teki1_1_55_V36_BW6_Val0_0_1_y(Kazu1) = CInt(ch_Teki1_1_Py(55) - 45 - 60 - 34 / 4 * ch_Teki1_1_Rt1_3(55))
                End If
                If Kazu1 >= 144 And Kazu1 <= 179 Then
                    ch_Teki1_1_55_V36_BW6_Val0_0_1_x(Kazu1) = CInt(ch_Teki1_1_Px(55) - 65 + 60 - 60 + 1 / 2 * ch_Teki1_1_Rt1_2(55) + 30 / 4 * ch_Teki1_1_Rt1_3(55) + 75 + 70)
                    ch_Teki1_1_55_V36_BW6_Val0_0_1_y(Kazu1) = CInt(ch_Teki1_1_Py(55) - 45 - 60 - 34 / 4 * ch_Teki1_1_Rt1_3(55))
                End If
                If Kazu1 >= 180 And Kazu1 <= 215 Then
                    ch_Teki1_1_55_V36_BW6_Val0_0_1_x(Kazu1) = CInt(ch_Teki1_1_Px(55) - 65 + 60 - 60 + 1 / 2 * ch_Teki1_1_Rt1_2(55) + 30 / 4 * ch_Teki1_1_Rt1_3(55) + 75 + 70)
                    ch_Teki1_1_55_V36_BW6_Val0_0_1_y(Kazu1) = CInt(ch_Teki1_1_Py(55) - 45 - 60 - 34 / 4 * ch_Teki1_1_Rt1_3(55))
                End If
            End If
            ' Every slot moves 24 pixels per frame on both axes, scaled by cos and sin in Move.
            If Kazu1 >= 0 And Kazu1 <= 215 Then
                ch_Teki1_1_55_V36_BW6_Val0_0_1_dx(Kazu1) = 24
                ch_Teki1_1_55_V36_BW6_Val0_0_1_dy(Kazu1) = 24
            End If
            If m_Back_No = 10 Then
                If Kazu1 >= 0 And Kazu1 <= 215 Then
                    If Kazu1 >= 0 And Kazu1 <= 35 Then
                        ' Six groups of 36 slots fan out from 250° to 300° in 10° steps. At 270°,
                        ' cos is 0 and sin is -1, so the first step changes only y, by -24.
                        ch_Teki1_1_55_V36_BW6_Val0_0_1_dr(Kazu1) = 250 / 180 * Math.PI
                    End If
                    If Kazu1 >= 36 And Kazu1 <= 71 Then
                        ch_Teki1_1_55_V36_BW6_Val0_0_1_dr(Kazu1) = 260 / 180 * Math.PI
                    End If
                    If Kazu1 >= 72 And Kazu1 <= 107 Then
                        ch_Teki1_1_55_V36_BW6_Val0_0_1_dr(Kazu1) = 270 / 180 * Math.PI
                    End If
                    If Kazu1 >= 108 And Kazu1 <= 143 Then
                        ch_Teki1_1_55_V36_BW6_Val0_0_1_dr(Kazu1) = 280 / 180 * Math.PI
                    End If
                    If Kazu1 >= 144 And Kazu1 <= 179 Then
                        ch_Teki1_1_55_V36_BW6_Val0_0_1_dr(Kazu1) = 290 / 180 * Math.PI
                    End If
                    If Kazu1 >= 180 And Kazu1 <= 215 Then
                        ch_Teki1_1_55_V36_BW6_Val0_0_1_dr(Kazu1) = 300 / 180 * Math.PI
                    End If
                End If
            End If
            ' Clearing drt restarts the turn schedule. Setting active last hands the slot over to
            ' the per-frame update.
            ch_Teki1_1_55_V36_BW6_Val0_0_1_drt(Kazu1) = 0
            ch_Teki1_1_55_V36_BW6_Val0_0_1_acnt(Kazu1) = 0
            ch_Teki1_1_55_V36_BW6_Val0_0_1_stf(Kazu1) = 0
            ch_Teki1_1_55_V36_BW6_Val0_0_1_bonbon(Kazu1) = 0
            ch_Teki1_1_55_V36_BW6_Val0_0_1_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_55_V36_BW6_Val0_0_1_active(Kazu1) = 1
        End If
    End Sub
End Class
