' Spawns, moves and resets bullets kept in shared Form1 arrays indexed by (Kazu0, Kazu1), where
' Kazu0 runs from 0 to ch_Teki1_1_MAX and Kazu1 is a slot within that row.
' PutTeki1_1_V36_4_Val0_0_1 fills one slot whose active flag is 0. It places the slot relative to
' ch_Teki1_1_Px/Py(Kazu0) and gives it a heading built from its slot group plus the angle between
' it and the point ch_Jiki1_1_Px/Py. MoveTeki1_1_V36_4_Val0_0_1 advances every slot whose flag is
' 1, retires slots far off screen, and sets ch_Jiki1_1_BonBon when a bullet's point falls in a box
' around ch_Jiki1_1_Px/Py. The active flag links the two: Put only writes slots at 0 and then sets
' 1, and Move only touches slots at 1 and writes 0 when it retires one. InitTeki1_1_V36_5_Val0_0_0
' resets a separate V36_5 array family to an idle, inactive state and zeroes its per-row counter.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Arms slot (Kazu0, Kazu1) for the V36_4 pattern, but only when its active flag is 0, so
    ''' calling it again for a slot that is still moving leaves that bullet untouched. Position is
    ''' written before the heading because every heading formula below reads the slot's freshly set
    ''' x and y.
    ''' </summary>
    Sub PutTeki1_1_V36_4_Val0_0_1(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V36_4_Val0_0_1_active(Kazu0, Kazu1) = 0 Then
            '位置

            If (Kazu0 >= 1 And Kazu0 <= 6 Or Kazu0 >= 15 And Kazu0 <= 19 Or Kazu0 >= 28 And Kazu0 <= 30) Then
                ' These rows start 20 left of and 10 below the anchor: 20 / 2 - 60 / 2 = 10 - 30 =
                ' -20, so an anchor at (100, 50) gives (80, 60).
                ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 20 / 2 - 60 / 2
                ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 20 / 2
            End If
            If (Kazu0 = 55) Then
                ' Row 55 alone starts 90 right of the anchor (10 + 80) and 10 below it.
                ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 20 / 2 + 160 / 2
                ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 20 / 2
            End If
            ' These rows start 10 right of and 10 below the anchor. A Kazu0 that matches none of
            ' the three tests keeps the slot's stored x and y, and the heading below is then
            ' computed from that stored point.
            If (Kazu0 >= 146 And Kazu0 <= 150 Or Kazu0 >= 156 And Kazu0 <= 160) Then
                ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 20 / 2
                ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 20 / 2
            End If

            ' Speed is 16 on both axes for every slot from 0 to 143, and MoveTeki multiplies it by
            ' the cosine and sine of dr, so each unrounded step has length 16 along the heading. A
            ' Kazu1 outside 0 to 143 gets no speed or heading here and keeps its prior values, yet
            ' is still marked active at the end.
            If (Kazu1 >= 0 And Kazu1 <= 143) Then
                ch_Teki1_1_V36_4_Val0_0_1_dx(Kazu0, Kazu1) = 32 / 2
                ch_Teki1_1_V36_4_Val0_0_1_dy(Kazu0, Kazu1) = 32 / 2
            End If

            ' The 36 blocks below split Kazu1 into groups of four, g = Kazu1 \ 4, and each sets dr
            ' = 90°·(Kazu1 − (4g + 3)) + g·10° + 315° + the Atan2 term, all in radians. The first
            ' term is −270°, −180°, −90° or 0° for the four members, so each group gets four
            ' headings 90° apart, and each later group turns that fan 10° further. Example: Kazu1
            ' = 5 is in group 1, giving −180 + 10 + 315 = 145° plus the Atan2 term.
            If (Kazu1 >= 0 And Kazu1 <= 3) Then
                ' Atan2 takes the slot's point (x + 5, y + 5) minus (ch_Jiki1_1_Px + 25,
                ' ch_Jiki1_1_Py + 30), so its angle points from that point toward the bullet.
                ' Integer \ binds tighter than +, so 10 \ 2 adds 5 rather than halving the sum. If
                ' the two points coincide, Math.Atan2(0, 0) returns 0 and only the fixed terms
                ' remain.
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 3) * Math.PI / 180 + 0 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 4 And Kazu1 <= 7) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 7) * Math.PI / 180 + 1 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 8 And Kazu1 <= 11) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 11) * Math.PI / 180 + 2 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 12 And Kazu1 <= 15) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 15) * Math.PI / 180 + 3 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 16 And Kazu1 <= 19) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 19) * Math.PI / 180 + 4 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 20 And Kazu1 <= 23) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 23) * Math.PI / 180 + 5 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 24 And Kazu1 <= 27) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 27) * Math.PI / 180 + 6 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 28 And Kazu1 <= 31) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 31) * Math.PI / 180 + 7 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 32 And Kazu1 <= 35) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 35) * Math.PI / 180 + 8 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 36 And Kazu1 <= 39) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 39) * Math.PI / 180 + 9 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 40 And Kazu1 <= 43) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 43) * Math.PI / 180 + 10 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 44 And Kazu1 <= 47) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 47) * Math.PI / 180 + 11 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 48 And Kazu1 <= 51) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 51) * Math.PI / 180 + 12 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 52 And Kazu1 <= 55) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 55) * Math.PI / 180 + 13 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 56 And Kazu1 <= 59) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 59) * Math.PI / 180 + 14 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 60 And Kazu1 <= 63) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 63) * Math.PI / 180 + 15 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 64 And Kazu1 <= 67) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 67) * Math.PI / 180 + 16 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 68 And Kazu1 <= 71) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 71) * Math.PI / 180 + 17 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 72 And Kazu1 <= 75) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 75) * Math.PI / 180 + 18 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 76 And Kazu1 <= 79) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 79) * Math.PI / 180 + 19 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 80 And Kazu1 <= 83) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 83) * Math.PI / 180 + 20 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 84 And Kazu1 <= 87) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 87) * Math.PI / 180 + 21 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 88 And Kazu1 <= 91) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 91) * Math.PI / 180 + 22 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 92 And Kazu1 <= 95) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 95) * Math.PI / 180 + 23 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 96 And Kazu1 <= 99) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 99) * Math.PI / 180 + 24 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 100 And Kazu1 <= 103) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 103) * Math.PI / 180 + 25 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 104 And Kazu1 <= 107) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 107) * Math.PI / 180 + 26 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 108 And Kazu1 <= 111) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 111) * Math.PI / 180 + 27 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 112 And Kazu1 <= 115) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 115) * Math.PI / 180 + 28 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 116 And Kazu1 <= 119) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 119) * Math.PI / 180 + 29 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 120 And Kazu1 <= 123) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 123) * Math.PI / 180 + 30 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 124 And Kazu1 <= 127) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 127) * Math.PI / 180 + 31 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 128 And Kazu1 <= 131) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 131) * Math.PI / 180 + 32 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 132 And Kazu1 <= 135) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 135) * Math.PI / 180 + 33 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            If (Kazu1 >= 136 And Kazu1 <= 139) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 139) * Math.PI / 180 + 34 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If
            ' The last group, 35, covers 140 to 143 and is turned 350° past group 0, so the 36
            ' groups step the fan once around the full circle in 10° steps. 143 is also the upper
            ' bound of MoveTeki's inner loop.
            If (Kazu1 >= 140 And Kazu1 <= 143) Then
                ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1) = 90 * (Kazu1 - 143) * Math.PI / 180 + 35 * Math.PI / 18 + 7 * Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Py + 60 \ 2), (ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2) - (ch_Jiki1_1_Px + 50 \ 2))
            End If

            ' Clears the per-slot counters and flags so that a reused slot carries nothing over
            ' from its previous flight.
            ch_Teki1_1_V36_4_Val0_0_1_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_4_Val0_0_1_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_4_Val0_0_1_stf(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_4_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_4_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Set last, so the slot is marked live only after its position, speed and heading have
            ' been written. MoveTeki picks it up on its next pass.
            ch_Teki1_1_V36_4_Val0_0_1_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Runs one movement step for every V36_4 slot. Each active slot moves by its rounded velocity
    ''' and is retired once far enough off screen; otherwise it may set ch_Jiki1_1_BonBon. A hit
    ''' does not deactivate the bullet, so one bullet can set the flag on several consecutive calls,
    ''' and this routine only ever sets the flag to 1, never clears it.
    ''' </summary>
    Sub MoveTeki1_1_V36_4_Val0_0_1()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer

        For Kazu0 = 0 To ch_Teki1_1_MAX
            ' 63 + 80 = 143, matching the 144 slots (0 to 143) that Put gives a speed and heading.
            For Kazu1 = 0 To 63 + 80
                If ch_Teki1_1_V36_4_Val0_0_1_active(Kazu0, Kazu1) = 1 Then

                    ' CInt rounds each component to a whole number, half to even, before adding.
                    ' Example: dx = dy = 16 with a total dr of 145° gives 16·cos = −13.1 → −13 and
                    ' 16·sin = 9.18 → 9, so the slot moves by (−13, +9). Because dr never changes
                    ' here, every step repeats the same rounded offset.
                    ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) += CInt(ch_Teki1_1_V36_4_Val0_0_1_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) += CInt(ch_Teki1_1_V36_4_Val0_0_1_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V36_4_Val0_0_1_dr(Kazu0, Kazu1)))

                    ' A bullet is retired only once it is 1000 px beyond an edge of 0..Screen_Width or
                    ' 0..Screen_Height.
                    If ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) <= 0 - 1000 Or ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) >= Screen_Width + 1000 Or
                       ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) <= 0 - 1000 Or ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) >= Screen_Height + 1000 Then

                        ' Parking the retired slot at (−3550, −5550) makes x negative, so the hit
                        ' test below, which needs x > 0, skips it in this same pass. With active
                        ' now 0, Put can reuse the slot.
                        ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) = 0 - 3550
                        ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) = 0 - 5550
                        ch_Teki1_1_V36_4_Val0_0_1_active(Kazu0, Kazu1) = 0
                    End If

                    '---------------------------------------------------------------------------
                    'at
                    '---------------------------------------------------------------------------

                    If ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) > 0 Then
                        ' The enclosing test requires x > 0, so a bullet at or left of x = 0 never
                        ' hits. This gate passes when ch_Jiki1_1_Active is 1 or ch_Jiki1_1_BonBon
                        ' is still 0. The hit test is skipped only when Active is not 1 and BonBon
                        ' is already nonzero.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            '当たり
                            If ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2 >= ch_Jiki1_1_Px + 40 \ 2 And
                               ch_Teki1_1_V36_4_Val0_0_1_x(Kazu0, Kazu1) + 10 \ 2 <= ch_Jiki1_1_Px + 60 \ 2 Then
                                ' The bullet's point (x + 5, y + 5) must lie from Px + 20 to Px +
                                ' 30 in x and from Py + 30 to Py + 70 in y, with both ends
                                ' inclusive. Example: Px = 100 and Py = 200 give a hit for x from
                                ' 115 to 125 and y from 225 to 265.
                                If ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2 >= ch_Jiki1_1_Py + 60 \ 2 And
                                   ch_Teki1_1_V36_4_Val0_0_1_y(Kazu0, Kazu1) + 10 \ 2 <= ch_Jiki1_1_Py + 140 \ 2 Then
                                    ' Only the shared flag is set here. A second hit in the same
                                    ' pass sets it to 1 again with no further effect in this
                                    ' routine.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Resets all 180 slots (0 to 179) of every row from 0 to ch_Teki1_1_MAX in the V36_5 family to
    ''' an idle state. Each slot is parked past the right edge, with speed, heading, every counter
    ''' and every flag at zero and active at 0. These arrays are separate from the V36_4 ones above,
    ''' so V36_4 slots are not reset.
    ''' </summary>
    Sub InitTeki1_1_V36_5_Val0_0_0()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer

        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 179
                ' Idle x sits 2550 past Screen_Width.
                ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) = Screen_Width + 2550
                ' (Screen_Height - 10) / 2 is a Double and rounds half to even on store. For example, Screen_Height
                ' = 481 gives 235.5, which becomes 236.
                ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) = (Screen_Height - 10) / 2
                ch_Teki1_1_V36_5_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_5_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_5_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_5_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_5_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next
            ' The per-row counter is cleared once per row, after that row's slot loop, not once
            ' per slot.
            ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 0
        Next
    End Sub

End Class
