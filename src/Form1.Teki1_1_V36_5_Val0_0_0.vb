' Runs a timed bullet pattern for one enemy, with 180 slots per enemy held in two-dimensional
' arrays indexed by enemy and slot. SetTeki1_1_V36_5_Val0_0_0 counts its calls for enemy 55 during
' a game-time window on background 6. At every even count from 2 to 72 it fills the next group of
' slots through the two Put routines. MoveTeki1_1_V36_5_Val0_0_0 then advances each slot of the
' _0_0_0 set whose active flag is 1 and tests it against the player's box, so a slot does nothing
' until it has been placed. InitTeki1_1_V36_5_Val0_0_1 puts every slot of the _0_0_1 set back into
' its parked, inactive state and zeroes each enemy's counter for that set.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Paces the pattern by counting calls in ch_Teki1_1_V36_5_Val0_0_0_cnt. An even count c places
    ''' slots (c/2 - 1)*5 through (c/2 - 1)*5 + 4 in both sets. For example, count 10 places slots
    ''' 20 to 24. Counts 58 and 60 are the exceptions, as noted at their blocks.
    ''' </summary>
    Public Sub SetTeki1_1_V36_5_Val0_0_0(ByVal Kazu0 As Integer)
        ' All three conditions must hold: background 6, game time from 3030 to 3800 inclusive, and
        ' enemy 55. Otherwise the call changes nothing, including the counter.
        If m_Back_No = 6 And (m_GameTime >= 3030 And m_GameTime <= 3800) And Kazu0 = 55 Then
            ' The counter only advances while the enemy is active and not hit. The equality checks
            ' below still run on every call. So if the counter stays on an even value, for example
            ' because the enemy goes inactive at count 2, each later call places slots 0 to 4
            ' again.
            If ch_Teki1_1_Active(Kazu0) = 1 And ch_Teki1_1_BonBon(Kazu0) = 0 Then
                ' One step per qualifying call means a group lands on every second call, giving 36
                ' groups across counts 2 to 72.
                ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) += 1
            End If
            ' The first group covers slots 0 to 4 and lands on the second counted call.
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 2 Then
                For i = 0 To 4
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 4 Then
                For i = 5 To 9
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 6 Then
                For i = 10 To 14
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 8 Then
                For i = 15 To 19
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 10 Then
                For i = 20 To 24
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 12 Then
                For i = 25 To 29
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 14 Then
                For i = 30 To 34
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 16 Then
                For i = 35 To 39
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 18 Then
                For i = 40 To 44
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 20 Then
                For i = 45 To 49
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 22 Then
                For i = 50 To 54
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 24 Then
                For i = 55 To 59
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 26 Then
                For i = 60 To 64
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 28 Then
                For i = 65 To 69
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 30 Then
                For i = 70 To 74
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 32 Then
                For i = 75 To 79
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 34 Then
                For i = 80 To 84
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 36 Then
                For i = 85 To 89
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 38 Then
                For i = 90 To 94
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 40 Then
                For i = 95 To 99
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 42 Then
                For i = 100 To 104
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 44 Then
                For i = 105 To 109
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 46 Then
                For i = 110 To 114
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 48 Then
                For i = 115 To 119
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 50 Then
                For i = 120 To 124
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 52 Then
                For i = 125 To 129
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 54 Then
                For i = 130 To 134
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 56 Then
                For i = 135 To 139
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            ' Count 58 places six slots, 140 to 145, instead of five.
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 58 Then
                For i = 140 To 145
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            ' Count 60 places four slots, 146 to 149. Together with count 58 this still covers 140
            ' to 149 exactly once.
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 60 Then
                For i = 146 To 149
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 62 Then
                For i = 150 To 154
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            ' This is the count-64 wave.
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 64 Then
                For i = 155 To 159
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 66 Then
                For i = 160 To 164
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 68 Then
                For i = 165 To 169
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 70 Then
                For i = 170 To 174
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            ' Count 72 places the last group, slots 175 to 179, which end at the highest slot that
            ' the loops in this class visit. Counts 73 to 127 place nothing.
            If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 72 Then
                For i = 175 To 179
                    PutTeki1_1_V36_5_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_5_Val0_0_1(Kazu0, i)
                Next
            End If
            ' For enemies 54 and 55 the counter returns to 0 once it reaches 128. This check runs
            ' after the group checks, so count 128 places nothing. The next counted call makes it
            ' 1, and the call after that (count 2) places slots 0 to 4 again. The whole pattern
            ' therefore repeats every 128 counted calls.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) >= 128 Then
                    ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) >= 2080 Then
                    ch_Teki1_1_V36_5_Val0_0_0_cnt(Kazu0) = 2090
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Steps every slot of enemies 0 through ch_Teki1_1_MAX inclusive. Only slots whose active flag
    ''' is 1 are moved; a slot is cleared once it strays too far off screen. A moving slot can mark
    ''' the player as hit.
    ''' </summary>
    Public Sub MoveTeki1_1_V36_5_Val0_0_0()
        For i = 0 To ch_Teki1_1_MAX
            For k = 0 To 179
                If ch_Teki1_1_V36_5_Val0_0_0_active(i, k) = 1 Then
                    ' dr is an angle in radians. dx and dy scale its cosine and sine separately.
                    ' CInt rounds each step to the nearest whole number, so small components
                    ' vanish. For example, dx = 4 and dr = 1.2 give 4 * 0.362 = 1.45, which
                    ' becomes a step of 1. A step of 0.4 would become 0 and the slot would never
                    ' move on that axis.
                    ch_Teki1_1_V36_5_Val0_0_0_x(i, k) += CInt(ch_Teki1_1_V36_5_Val0_0_0_dx(i, k) * Math.Cos(ch_Teki1_1_V36_5_Val0_0_0_dr(i, k)))
                    ch_Teki1_1_V36_5_Val0_0_0_y(i, k) += CInt(ch_Teki1_1_V36_5_Val0_0_0_dy(i, k) * Math.Sin(ch_Teki1_1_V36_5_Val0_0_0_dr(i, k)))
                    ' A bullet is dropped only once it is 1000 beyond any edge of the Screen_Width by Screen_Height
                    ' area, so it can drift off screen for a while before its slot is freed.
                    If ch_Teki1_1_V36_5_Val0_0_0_x(i, k) <= -1000 Or ch_Teki1_1_V36_5_Val0_0_0_x(i, k) >= Screen_Width + 1000 Or ch_Teki1_1_V36_5_Val0_0_0_y(i, k) <= -1000 Or ch_Teki1_1_V36_5_Val0_0_0_y(i, k) >= Screen_Height + 1000 Then
                        ' The slot is parked at negative coordinates and marked inactive. Because
                        ' x is now -3550, the x > 0 guard below skips the hit test in this same
                        ' pass.
                        ch_Teki1_1_V36_5_Val0_0_0_x(i, k) = -3550
                        ch_Teki1_1_V36_5_Val0_0_0_y(i, k) = -5550
                        ch_Teki1_1_V36_5_Val0_0_0_active(i, k) = 0
                    End If
                    ' Only slots with x above 0 are tested against the player. This excludes
                    ' parked slots and any slot at or past the left edge.
                    If ch_Teki1_1_V36_5_Val0_0_0_x(i, k) > 0 Then
                        ' The test runs when either condition holds: the player is active, or the
                        ' player has no hit flag set.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The slot's point is offset by 5 on each axis. It is checked against
                            ' a player box 10 wide and 40 tall, with inclusive edges. For example,
                            ' with Px = 100 and Py = 200, a hit needs x from 115 to 125 and y from
                            ' 225 to 265.
                            If ch_Teki1_1_V36_5_Val0_0_0_x(i, k) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V36_5_Val0_0_0_x(i, k) + 5 <= ch_Jiki1_1_Px + 30 Then
                                If ch_Teki1_1_V36_5_Val0_0_0_y(i, k) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V36_5_Val0_0_0_y(i, k) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' Only the player's flag changes. The slot stays active and
                                    ' keeps moving, so it sets the flag again on any later pass
                                    ' where it is still inside the box.
                                    ch_Jiki1_1_BonBon = 1 'True
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' Resets every slot of the _0_0_1 set for enemies 0 through ch_Teki1_1_MAX inclusive. It uses
    ''' the same 180-slot range that the placing and moving code visit.
    ''' </summary>
    Public Sub InitTeki1_1_V36_5_Val0_0_1()
        For i = 0 To ch_Teki1_1_MAX
            For k = 0 To 179
                ' Parks each slot 2550 past Screen_Width, outside the play area, until a bullet is placed
                ' there.
                ch_Teki1_1_V36_5_Val0_0_1_x(i, k) = Screen_Width + 2550
                ' The division is floating point and CInt rounds half to even. Screen_Height = 480 gives
                ' 235, and Screen_Height = 481 gives 235.5, which becomes 236.
                ch_Teki1_1_V36_5_Val0_0_1_y(i, k) = CInt((Screen_Height - 10) / 2)
                ' Zero speeds and a zero angle leave a slot with no motion until a Put routine
                ' assigns new values.
                ch_Teki1_1_V36_5_Val0_0_1_dx(i, k) = 0
                ch_Teki1_1_V36_5_Val0_0_1_dy(i, k) = 0
                ch_Teki1_1_V36_5_Val0_0_1_dr(i, k) = 0.0
                ch_Teki1_1_V36_5_Val0_0_1_drt(i, k) = 0
                ch_Teki1_1_V36_5_Val0_0_1_acnt(i, k) = 0
                ch_Teki1_1_V36_5_Val0_0_1_stf(i, k) = 0
                ch_Teki1_1_V36_5_Val0_0_1_bonbon(i, k) = 0
                ch_Teki1_1_V36_5_Val0_0_1_bonbon_cnt(i, k) = 0
                ' With its active flag at 0, the slot is treated as empty until it is placed
                ' again.
                ch_Teki1_1_V36_5_Val0_0_1_active(i, k) = 0 'False
            Next
            ' Each enemy's _0_0_1 counter is cleared once, after all 180 of that enemy's slots
            ' have been reset.
            ch_Teki1_1_V36_5_Val0_0_1_cnt(i) = 0
        Next
    End Sub

End Class
