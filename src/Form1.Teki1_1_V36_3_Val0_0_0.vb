' Runs one timed bullet pattern for an enemy. A counter for each enemy paces volleys of three
' bullet slots, a motion routine steps each live bullet and tests it against the player, and a
' reset routine returns a second bullet family to a parked, inactive state.
' SetTeki1_1_V36_3_Val0_0_0 takes an enemy index and, on even counts, passes slot numbers to two
' placement routines, one for each family, so both families share slots 0..107.
' MoveTeki1_1_V36_3_Val0_0_0 then moves every active bullet of the first family for all enemies
' and sets ch_Jiki1_1_BonBon on a hit. All of this state lives in form-level arrays indexed by
' enemy and slot.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'レイアウトデータ

    '背景領域

    '自機領域

    '敵領域

    Public Sub SetTeki1_1_V36_3_Val0_0_0(ByVal Kazu0 As Integer)
        ' The body runs only with background 2, game time 3030 to 3800 inclusive, and enemy index
        ' 55; VB's And evaluates every part, so all three are checked on each call.
        If m_Back_No = 2 And (m_GameTime >= 3030 And m_GameTime <= 3800) And Kazu0 = 55 Then '4.盾の十字架稲妻=4:50
            ' The counter advances one step per call only while this enemy is active and its
            ' BonBon flag is 0, so pacing pauses while it is inactive or flagged.
            If ch_Teki1_1_Active(Kazu0) = 1 And ch_Teki1_1_BonBon(Kazu0) = 0 Then
                ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) += 1
            End If
            ' Each even count from 2 to 72 fires one volley of three slots starting at slot (count
            ' / 2 - 1) * 3; for example count 10 gives slots 12 to 14 and count 72 gives 105 to
            ' 107, so 36 volleys cover exactly the 108 slots 0..107 used by the move and init
            ' loops. These tests also run when the counter did not advance, so a count held at an
            ' even value fires the same volley again on each call.
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 2 Then
                For i As Integer = 0 To 2
                    ' Each slot is placed in both bullet families, first the family stepped by
                    ' MoveTeki1_1_V36_3_Val0_0_0, then the one reset by
                    ' InitTeki1_1_V36_3_Val0_0_1.
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 4 Then
                For i As Integer = 3 To 5
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 6 Then
                For i As Integer = 6 To 8
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 8 Then
                For i As Integer = 9 To 11
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 10 Then
                For i As Integer = 12 To 14
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 12 Then
                For i As Integer = 15 To 17
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 14 Then
                For i As Integer = 18 To 20
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 16 Then
                For i As Integer = 21 To 23
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 18 Then
                For i As Integer = 24 To 26
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 20 Then
                For i As Integer = 27 To 29
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 22 Then
                For i As Integer = 30 To 32
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 24 Then
                For i As Integer = 33 To 35
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 26 Then
                For i As Integer = 36 To 38
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 28 Then
                For i As Integer = 39 To 41
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 30 Then
                For i As Integer = 42 To 44
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 32 Then
                For i As Integer = 45 To 47
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 34 Then
                For i As Integer = 48 To 50
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 36 Then
                For i As Integer = 51 To 53
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 38 Then
                For i As Integer = 54 To 56
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 40 Then
                ' This group is 57..59 like the others.
                For i As Integer = 57 To 59
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 42 Then
                For i As Integer = 60 To 62
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 44 Then
                For i As Integer = 63 To 65
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 46 Then
                For i As Integer = 66 To 68
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 48 Then
                For i As Integer = 69 To 71
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 50 Then
                For i As Integer = 72 To 74
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 52 Then
                For i As Integer = 75 To 77
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 54 Then
                For i As Integer = 78 To 80
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 56 Then
                For i As Integer = 81 To 83
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 58 Then
                For i As Integer = 84 To 86
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 60 Then
                For i As Integer = 87 To 89
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 62 Then
                For i As Integer = 90 To 92
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            ' This is the count-64 group.
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 64 Then
                For i As Integer = 93 To 95
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 66 Then
                For i As Integer = 96 To 98
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 68 Then
                ' This group is 99..101.
                For i As Integer = 99 To 101
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 70 Then
                For i As Integer = 102 To 104
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 72 Then
                For i As Integer = 105 To 107
                    PutTeki1_1_V36_3_Val0_0_0(Kazu0, i)
                    PutTeki1_1_V36_3_Val0_0_1(Kazu0, i)
                Next i
            End If
            ' For index 55 the first branch applies: counts 74 to 127 fire nothing, and at 128 the
            ' counter returns to 0, so the pattern repeats every 128 advancing calls with a gap
            ' after the last volley.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) >= 128 Then
                    ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) >= 2080 Then
                    ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 2090
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Goes over every enemy 0..ch_Teki1_1_MAX, inclusive, and slot 0..107, moving only active
    ''' bullets of the first family, culling those far off screen and hit-testing the rest against
    ''' the player.
    ''' </summary>
    Public Sub MoveTeki1_1_V36_3_Val0_0_0()
        '稲妻４
        For i As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 107
                If ch_Teki1_1_V36_3_Val0_0_0_active(i, Kazu1) = 1 Then
                    ' Speeds dx and dy are scaled by the cosine and sine of angle dr in radians,
                    ' and CInt rounds each step to the nearest integer with halves to even, so
                    ' small components can vanish; for example dx = 4 with dr = 0 moves x by 4,
                    ' while a step of 1.5 is stored as 2 and a step of 0.5 as 0.
                    ch_Teki1_1_V36_3_Val0_0_0_x(i, Kazu1) += CInt(ch_Teki1_1_V36_3_Val0_0_0_dx(i, Kazu1) * Math.Cos(ch_Teki1_1_V36_3_Val0_0_0_dr(i, Kazu1)))
                    ch_Teki1_1_V36_3_Val0_0_0_y(i, Kazu1) += CInt(ch_Teki1_1_V36_3_Val0_0_0_dy(i, Kazu1) * Math.Sin(ch_Teki1_1_V36_3_Val0_0_0_dr(i, Kazu1)))
                    ' Bullets are kept until they are 1000 beyond the 0..Screen_Width by 0..Screen_Height area, so
                    ' they can fly well off screen first. Removed bullets are parked far off
                    ' screen as well as set inactive.
                    If ch_Teki1_1_V36_3_Val0_0_0_x(i, Kazu1) <= -1000 Or ch_Teki1_1_V36_3_Val0_0_0_x(i, Kazu1) >= Screen_Width + 1000 Or ch_Teki1_1_V36_3_Val0_0_0_y(i, Kazu1) <= -1000 Or ch_Teki1_1_V36_3_Val0_0_0_y(i, Kazu1) >= Screen_Height + 1000 Then
                        ch_Teki1_1_V36_3_Val0_0_0_x(i, Kazu1) = -3550
                        ch_Teki1_1_V36_3_Val0_0_0_y(i, Kazu1) = -5550
                        ch_Teki1_1_V36_3_Val0_0_0_active(i, Kazu1) = 0
                    End If
                    ' Only bullets with positive x are hit-tested, so a bullet culled just above
                    ' (parked at x = -3550) and any bullet at or left of x = 0 never registers a
                    ' hit this frame.
                    If ch_Teki1_1_V36_3_Val0_0_0_x(i, Kazu1) > 0 Then
                        ' With Or, the test runs when the player is active or has not yet been
                        ' hit; it is skipped only when both are false.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The bullet point (x + 5, y + 5) must fall in the player box from Px
                            ' + 20 to Px + 30 and from Py + 30 to Py + 70, ends inclusive; for
                            ' example with Px = 100 and Py = 200, x must be 115 to 125 and y 225
                            ' to 265.
                            If ch_Teki1_1_V36_3_Val0_0_0_x(i, Kazu1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V36_3_Val0_0_0_x(i, Kazu1) + 5 <= ch_Jiki1_1_Px + 30 Then
                                If ch_Teki1_1_V36_3_Val0_0_0_y(i, Kazu1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V36_3_Val0_0_0_y(i, Kazu1) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' A hit only sets the player's BonBon flag; the bullet stays
                                    ' active and keeps moving, so it can test true again on later
                                    ' frames.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next Kazu1
        Next i
    End Sub

    ''' <summary>
    ''' Puts every slot of the second bullet family, for every enemy, back into a parked, inactive
    ''' state with no motion, and restarts each enemy's counter for that family.
    ''' </summary>
    Public Sub InitTeki1_1_V36_3_Val0_0_1()
        For i As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 107
                ' Screen_Width + 2550 is far to the right of the area.
                ch_Teki1_1_V36_3_Val0_0_1_x(i, Kazu1) = Screen_Width + 2550
                ch_Teki1_1_V36_3_Val0_0_1_y(i, Kazu1) = Screen_Height - 10
                ' "/" yields a Double, which is stored back into the Integer rounded with halves
                ' to even. For example, Screen_Height = 480 gives 470 / 2 = 235, and Screen_Height = 481 gives
                ' 235.5, stored as 236.
                ch_Teki1_1_V36_3_Val0_0_1_y(i, Kazu1) /= 2

                ' Speed and angle are zeroed, so stepping this slot with the cosine and sine
                ' formula would move it nowhere until a placement sets them again.
                ch_Teki1_1_V36_3_Val0_0_1_dx(i, Kazu1) = 0
                ch_Teki1_1_V36_3_Val0_0_1_dy(i, Kazu1) = 0
                ch_Teki1_1_V36_3_Val0_0_1_dr(i, Kazu1) = 0

                ' The remaining per-slot fields are zeroed as well, so a reused slot carries no
                ' turn, count, flag or explosion state from earlier use.
                ch_Teki1_1_V36_3_Val0_0_1_drt(i, Kazu1) = 0
                ch_Teki1_1_V36_3_Val0_0_1_acnt(i, Kazu1) = 0
                ch_Teki1_1_V36_3_Val0_0_1_stf(i, Kazu1) = 0
                ch_Teki1_1_V36_3_Val0_0_1_bonbon(i, Kazu1) = 0
                ch_Teki1_1_V36_3_Val0_0_1_bonbon_cnt(i, Kazu1) = 0
                ' Clearing active leaves each slot idle until something sets it to 1 again.
                ch_Teki1_1_V36_3_Val0_0_1_active(i, Kazu1) = 0
            Next Kazu1
            ' This counter is per enemy and is set once after all 108 of its slots are reset; it
            ' belongs to the second family and is separate from ch_Teki1_1_V36_3_Val0_0_0_cnt,
            ' which SetTeki1_1_V36_3_Val0_0_0 uses for pacing.
            ch_Teki1_1_V36_3_Val0_0_1_cnt(i) = 0
        Next i
    End Sub
End Class
