' Fires fans of enemy bullets from enemies 18 and 19 and moves them. A Put routine fills one
' bullet slot with a start point beside the enemy, a speed of 16 and a heading. A Set routine,
' called per enemy, advances a shot counter and fires four slots at a time on a fixed schedule.
' The Move routine advances every active 40-slot bullet, frees those that leave the play area and
' flags the player as hit on contact. The V1_4 arrays hold 40 slots per enemy for backgrounds 6
' and 8, the V1_8 arrays hold 80 for backgrounds 9 and 10, and InitTeki1_1_V1_8_ek_Val0_0_0 puts
' every V1_8 slot into the parked, inactive state.
Partial Public Class Form1
    Inherits Form

    '        ミサイルデータ作成 Jiki1_1_ミサイル Val0_0_0

    '        敵デ－タ作成 Teki1_1

    '      敵１弾データ追加 Teki1_1_ek_1
    Public Sub PutTeki1_1_V1_4_ek_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' A slot that is still in flight is left untouched, so a volley aimed at a slot that has
        ' not yet expired is skipped for that slot.
        If ch_Teki1_1_V1_4_ek_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If (m_Back_No = 6 Or m_Back_No = 8) And (Kazu0 = 18 Or Kazu0 = 19) Then
                ' Slots form four ten-wide fans. Fans 0-9 and 20-29 start 20 pixels left of the
                ' enemy's origin (10 - 30), and fans 10-19 and 30-39 start 40 to the right. All of
                ' them start 70 below it, with speed 16 on both axes.
                If (Kazu1 >= 0 And Kazu1 <= 9) Or (Kazu1 >= 20 And Kazu1 <= 29) Then
                    ch_Teki1_1_V1_4_ek_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 - 30
                    ch_Teki1_1_V1_4_ek_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 60
                    ch_Teki1_1_V1_4_ek_Val0_0_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V1_4_ek_Val0_0_0_dy(Kazu0, Kazu1) = 16
                End If
                If (Kazu1 >= 10 And Kazu1 <= 19) Or (Kazu1 >= 30 And Kazu1 <= 39) Then
                    ch_Teki1_1_V1_4_ek_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 + 30
                    ch_Teki1_1_V1_4_ek_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 60
                    ch_Teki1_1_V1_4_ek_Val0_0_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V1_4_ek_Val0_0_0_dy(Kazu0, Kazu1) = 16
                End If
                ' The heading in radians is 90 degrees plus 2 degrees for each step toward the
                ' fan's last slot, shifted by +20 or -20 degrees for the outer two fans. For enemy
                ' 18, slot 0 gives 2*(0-9) = -18, so 72 degrees, and slot 9 gives 90. Slot 20
                ' gives 92 and slot 30 gives 52.
                If Kazu0 = 18 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V1_4_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(2 * (Kazu1 - 9)) * Math.PI / 180 + (180 * Math.PI / 180) / 2
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V1_4_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(2 * (Kazu1 - 19)) * Math.PI / 180 + (180 * Math.PI / 180) / 2
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 29 Then
                        ch_Teki1_1_V1_4_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(2 * (Kazu1 - 29)) * Math.PI / 180 + (180 * Math.PI / 180) / 2 + (20 * Math.PI / 180)
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 39 Then
                        ch_Teki1_1_V1_4_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(2 * (Kazu1 - 39)) * Math.PI / 180 + (180 * Math.PI / 180) / 2 - (20 * Math.PI / 180)
                    End If
                End If
                ' Enemy 19 negates the per-slot step, so each fan sweeps the other way toward its
                ' last slot. Slot 0 gives 18 + 90 = 108 degrees, slot 9 gives 90, slot 20 gives
                ' 128 and slot 30 gives 88.
                If Kazu0 = 19 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V1_4_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(-2 * (Kazu1 - 9)) * Math.PI / 180 + (180 * Math.PI / 180) / 2
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V1_4_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(-2 * (Kazu1 - 19)) * Math.PI / 180 + (180 * Math.PI / 180) / 2
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 29 Then
                        ch_Teki1_1_V1_4_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(-2 * (Kazu1 - 29)) * Math.PI / 180 + (180 * Math.PI / 180) / 2 + (20 * Math.PI / 180)
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 39 Then
                        ch_Teki1_1_V1_4_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(-2 * (Kazu1 - 39)) * Math.PI / 180 + (180 * Math.PI / 180) / 2 - (20 * Math.PI / 180)
                    End If
                End If
            End If

            ' These resets run whenever the slot was inactive, even when the background or enemy
            ' test above failed. In that case the slot becomes active with whatever position,
            ' speed and heading it last held.
            ch_Teki1_1_V1_4_ek_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_4_ek_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_4_ek_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_4_ek_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_4_ek_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    Public Sub SetTeki1_1_V1_4_ek_Val0_0_0(ByVal Kazu0 As Integer)
        ' The counter only advances while the enemy is active and its BonBon flag is 0, so volleys
        ' pause otherwise.
        If ch_Teki1_1_Active(Kazu0) = 1 And ch_Teki1_1_BonBon(Kazu0) = 0 Then
            ch_Teki1_1_V1_4_ek_Val0_0_0_cnt(Kazu0) += 1
        End If

        ' Every third count from 3 to 30 fires one slot from each fan: slots n, n+10, n+20 and
        ' n+30, with n = count / 3 - 1. Count 6 fires slots 1, 11, 21 and 31. Ten volleys cover
        ' all 40 slots, and each fan's heading moves 2 degrees per volley.
        If (m_Back_No = 6 Or m_Back_No = 8) And (Kazu0 = 18 Or Kazu0 = 19) Then
            If ch_Teki1_1_V1_4_ek_Val0_0_0_cnt(Kazu0) = 3 Then
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 0)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 10)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 20)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 30)
            End If
            If ch_Teki1_1_V1_4_ek_Val0_0_0_cnt(Kazu0) = 6 Then
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 1)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 11)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 21)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 31)
            End If
            If ch_Teki1_1_V1_4_ek_Val0_0_0_cnt(Kazu0) = 9 Then
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 2)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 12)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 22)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 32)
            End If
            If ch_Teki1_1_V1_4_ek_Val0_0_0_cnt(Kazu0) = 12 Then
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 3)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 13)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 23)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 33)
            End If
            If ch_Teki1_1_V1_4_ek_Val0_0_0_cnt(Kazu0) = 15 Then
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 4)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 14)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 24)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 34)
            End If
            If ch_Teki1_1_V1_4_ek_Val0_0_0_cnt(Kazu0) = 18 Then
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 5)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 15)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 25)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 35)
            End If
            If ch_Teki1_1_V1_4_ek_Val0_0_0_cnt(Kazu0) = 21 Then
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 6)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 16)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 26)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 36)
            End If
            If ch_Teki1_1_V1_4_ek_Val0_0_0_cnt(Kazu0) = 24 Then
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 7)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 17)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 27)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 37)
            End If
            If ch_Teki1_1_V1_4_ek_Val0_0_0_cnt(Kazu0) = 27 Then
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 8)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 18)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 28)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 38)
            End If
            If ch_Teki1_1_V1_4_ek_Val0_0_0_cnt(Kazu0) = 30 Then
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 9)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 19)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 29)
                Call PutTeki1_1_V1_4_ek_Val0_0_0(Kazu0, 39)
            End If
        End If

        If Kazu0 = 54 Or Kazu0 = 55 Then
            ' Enemies 54 and 55 restart their count at 0 each time it reaches 160.
            If Not (ch_Teki1_1_V1_4_ek_Val0_0_0_cnt(Kazu0) < 160) Then
                ch_Teki1_1_V1_4_ek_Val0_0_0_cnt(Kazu0) = 0
            End If
        Else
            ' Other enemies saturate. Once the count reaches 2080 it is pinned at 2090, and the
            ' next call's increment to 2091 is pinned back, so this method alone never brings the
            ' count back into the 3-30 volley range.
            If Not (ch_Teki1_1_V1_4_ek_Val0_0_0_cnt(Kazu0) < 2080) Then
                ch_Teki1_1_V1_4_ek_Val0_0_0_cnt(Kazu0) = 2090
            End If
        End If

    End Sub
    Public Sub MoveTeki1_1_V1_4_ek_Val0_0_0()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer
        ' Every enemy index and all 40 slots are scanned on each call, and inactive slots are
        ' skipped.
        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 39
                If ch_Teki1_1_V1_4_ek_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    If (m_Back_No = 6 Or m_Back_No = 8) And (Kazu0 = 18 Or Kazu0 = 19) Then
                        ' On background 8 only, drt counts frames since the slot was filled, and
                        ' at exactly frame 16 the heading is recomputed. Because drt keeps rising
                        ' afterwards, the bullet is aimed only that once. On background 6 the
                        ' heading set by Put is kept.
                        If m_Back_No = 8 And (Kazu0 = 18 Or Kazu0 = 19) Then
                            ch_Teki1_1_V1_4_ek_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            If ch_Teki1_1_V1_4_ek_Val0_0_0_drt(Kazu0, Kazu1) = 1 * 16 Then
                                ' Atan2 of (bullet centre minus player point) points from the
                                ' player to the bullet, and adding pi reverses it. The bullet
                                ' therefore turns toward the point 25 right and 30 down from the
                                ' player's origin, taking the bullet centre as 5 past its own
                                ' coordinates.
                                ch_Teki1_1_V1_4_ek_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI + Math.Atan2((ch_Teki1_1_V1_4_ek_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V1_4_ek_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
                            End If
                        End If

                    End If
                    ' Each step adds speed times the cosine and sine of the heading, rounded by
                    ' CInt to the nearest integer with ties to even. At 72 degrees and speed 16, x
                    ' gains 5 (from 4.94) and y gains 15 (from 15.22).
                    ch_Teki1_1_V1_4_ek_Val0_0_0_x(Kazu0, Kazu1) += CInt(ch_Teki1_1_V1_4_ek_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V1_4_ek_Val0_0_0_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_V1_4_ek_Val0_0_0_y(Kazu0, Kazu1) += CInt(ch_Teki1_1_V1_4_ek_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V1_4_ek_Val0_0_0_dr(Kazu0, Kazu1)))
                    '画面外に出たら消す
                    If ch_Teki1_1_V1_4_ek_Val0_0_0_x(Kazu0, Kazu1) <= -130 Or ch_Teki1_1_V1_4_ek_Val0_0_0_x(Kazu0, Kazu1) >= Screen_Width + 30 Or ch_Teki1_1_V1_4_ek_Val0_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V1_4_ek_Val0_0_0_y(Kazu0, Kazu1) >= Screen_Height + 60 Then
                        ' Passing the margins (130 left, 30 right, 60 above and below) parks the
                        ' bullet far to the right at mid-height and clears its active flag, which
                        ' lets a later Put refill the slot.
                        ch_Teki1_1_V1_4_ek_Val0_0_0_x(Kazu0, Kazu1) = Screen_Width + 2550
                        ' This uses floating division and is rounded on assignment to Integer.
                        ' Screen_Height = 480 gives 235, and 481 gives 235.5, which rounds to 236.
                        ch_Teki1_1_V1_4_ek_Val0_0_0_y(Kazu0, Kazu1) = (Screen_Height - 10) / 2
                        ch_Teki1_1_V1_4_ek_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If

                    ' The hit test uses the position just computed. It also runs for a slot parked
                    ' just above, since its parked x is positive.
                    If ch_Teki1_1_V1_4_ek_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' A hit requires the bullet centre (x+5, y+5) to lie inside a 10 by 40
                            ' box on the player: x from Px+20 to Px+30 and y from Py+30 to Py+70,
                            ' both bounds inclusive.
                            If ch_Teki1_1_V1_4_ek_Val0_0_0_x(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V1_4_ek_Val0_0_0_x(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Px + 30 Then
                                If ch_Teki1_1_V1_4_ek_Val0_0_0_y(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V1_4_ek_Val0_0_0_y(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' A hit only sets the player's BonBon flag; the bullet stays
                                    ' active and keeps moving.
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
    ''' Gives all 80 slots of every enemy the same parked state that Move uses for expired bullets,
    ''' with every slot inactive so Put can fill it. The per-enemy shot counters are cleared as
    ''' well.
    ''' </summary>
    Public Sub InitTeki1_1_V1_8_ek_Val0_0_0()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer
        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 79
                ch_Teki1_1_V1_8_ek_Val0_0_0_x(Kazu0, Kazu1) = Screen_Width + 2550
                ' As in Move, this is floating division rounded to the nearest integer on
                ' assignment.
                ch_Teki1_1_V1_8_ek_Val0_0_0_y(Kazu0, Kazu1) = (Screen_Height - 10) / 2
                ch_Teki1_1_V1_8_ek_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V1_8_ek_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V1_8_ek_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_V1_8_ek_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V1_8_ek_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V1_8_ek_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V1_8_ek_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V1_8_ek_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next
            ch_Teki1_1_V1_8_ek_Val0_0_0_cnt(Kazu0) = 0
        Next

    End Sub
    '        ミサイルデータ作成 Teki1_1_ミサイル Val0_0_0
    '        敵デ－タ作成 Teki1_1

    '      敵１弾データ追加 Teki1_1_ek_1
    Public Sub PutTeki1_1_V1_8_ek_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' As in the 40-slot version, an in-flight slot is not refilled. The counter resets and the
        ' activation below run even when the background and enemy test fails.
        If ch_Teki1_1_V1_8_ek_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            '敵１弾テストパタ－ン作成 Teki1_1_ek_1
            If (m_Back_No = 9 Or m_Back_No = 10) And (Kazu0 = 18 Or Kazu0 = 19) Then
                ' The slots form eight ten-wide fans. Even-numbered fans start left of the enemy
                ' and odd ones right, all 70 below it. Background 9 spreads them wider (x offsets
                ' -50 and +70) than background 10 (-20 and +40).
                If (Kazu1 >= 0 And Kazu1 <= 9) Or (Kazu1 >= 20 And Kazu1 <= 29) Or (Kazu1 >= 40 And Kazu1 <= 49) Or (Kazu1 >= 60 And Kazu1 <= 69) Then
                    If m_Back_No = 9 Then
                        ch_Teki1_1_V1_8_ek_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 - 60
                        ch_Teki1_1_V1_8_ek_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 60
                    End If
                    If m_Back_No = 10 Then
                        ch_Teki1_1_V1_8_ek_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 - 30
                        ch_Teki1_1_V1_8_ek_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 60
                    End If
                    ch_Teki1_1_V1_8_ek_Val0_0_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V1_8_ek_Val0_0_0_dy(Kazu0, Kazu1) = 16
                End If
                If (Kazu1 >= 10 And Kazu1 <= 19) Or (Kazu1 >= 30 And Kazu1 <= 39) Or (Kazu1 >= 50 And Kazu1 <= 59) Or (Kazu1 >= 70 And Kazu1 <= 79) Then
                    If m_Back_No = 9 Then
                        ch_Teki1_1_V1_8_ek_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 + 60
                        ch_Teki1_1_V1_8_ek_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 60
                    End If
                    If m_Back_No = 10 Then
                        ch_Teki1_1_V1_8_ek_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 + 30
                        ch_Teki1_1_V1_8_ek_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 60
                    End If
                    ch_Teki1_1_V1_8_ek_Val0_0_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V1_8_ek_Val0_0_0_dy(Kazu0, Kazu1) = 16
                End If
                ' Fan offsets from 90 degrees are 0, 0, +20, -20, +40, -40, +60 and -60 for slots
                ' 0-79 in blocks of ten, and each fan rises 2 degrees per slot toward its last
                ' slot. For enemy 18, slot 40 gives -18 + 90 + 40 = 112 degrees and slot 70 gives
                ' -18 + 90 - 60 = 12, rising to 30 at slot 79.
                If Kazu0 = 18 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V1_8_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(2 * (Kazu1 - 9)) * Math.PI / 180 + (180 * Math.PI / 180) / 2
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V1_8_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(2 * (Kazu1 - 19)) * Math.PI / 180 + (180 * Math.PI / 180) / 2
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 29 Then
                        ch_Teki1_1_V1_8_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(2 * (Kazu1 - 29)) * Math.PI / 180 + (180 * Math.PI / 180) / 2 + (20 * Math.PI / 180)
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 39 Then
                        ch_Teki1_1_V1_8_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(2 * (Kazu1 - 39)) * Math.PI / 180 + (180 * Math.PI / 180) / 2 - (20 * Math.PI / 180)
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 49 Then
                        ch_Teki1_1_V1_8_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(2 * (Kazu1 - 49)) * Math.PI / 180 + (180 * Math.PI / 180) / 2 + (40 * Math.PI / 180)
                    End If
                    ' 59 is the last slot of this fan.
                    If Kazu1 >= 50 And Kazu1 <= 59 Then
                        ch_Teki1_1_V1_8_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(2 * (Kazu1 - 59)) * Math.PI / 180 + (180 * Math.PI / 180) / 2 - (40 * Math.PI / 180)
                    End If
                    If Kazu1 >= 60 And Kazu1 <= 69 Then
                        ch_Teki1_1_V1_8_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(2 * (Kazu1 - 69)) * Math.PI / 180 + (180 * Math.PI / 180) / 2 + (60 * Math.PI / 180)
                    End If
                    If Kazu1 >= 70 And Kazu1 <= 79 Then
                        ch_Teki1_1_V1_8_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(2 * (Kazu1 - 79)) * Math.PI / 180 + (180 * Math.PI / 180) / 2 - (60 * Math.PI / 180)
                    End If
                End If

                ' Enemy 19 reverses the per-slot step, so each fan falls 2 degrees per slot to the
                ' same last-slot heading as enemy 18. Slot 40 gives 18 + 90 + 40 = 148 degrees and
                ' falls to 130 at slot 49, and slot 70 gives 18 + 90 - 60 = 48.
                If Kazu0 = 19 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V1_8_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(-2 * (Kazu1 - 9)) * Math.PI / 180 + (180 * Math.PI / 180) / 2
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V1_8_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(-2 * (Kazu1 - 19)) * Math.PI / 180 + (180 * Math.PI / 180) / 2
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 29 Then
                        ch_Teki1_1_V1_8_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(-2 * (Kazu1 - 29)) * Math.PI / 180 + (180 * Math.PI / 180) / 2 + (20 * Math.PI / 180)
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 39 Then
                        ch_Teki1_1_V1_8_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(-2 * (Kazu1 - 39)) * Math.PI / 180 + (180 * Math.PI / 180) / 2 - (20 * Math.PI / 180)
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 49 Then
                        ch_Teki1_1_V1_8_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(-2 * (Kazu1 - 49)) * Math.PI / 180 + (180 * Math.PI / 180) / 2 + (40 * Math.PI / 180)
                    End If
                    If Kazu1 >= 50 And Kazu1 <= 59 Then
                        ch_Teki1_1_V1_8_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(-2 * (Kazu1 - 59)) * Math.PI / 180 + (180 * Math.PI / 180) / 2 - (40 * Math.PI / 180)
                    End If
                    If Kazu1 >= 60 And Kazu1 <= 69 Then
                        ch_Teki1_1_V1_8_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(-2 * (Kazu1 - 69)) * Math.PI / 180 + (180 * Math.PI / 180) / 2 + (60 * Math.PI / 180)
                    End If
                    If Kazu1 >= 70 And Kazu1 <= 79 Then
                        ch_Teki1_1_V1_8_ek_Val0_0_0_dr(Kazu0, Kazu1) = CDbl(-2 * (Kazu1 - 79)) * Math.PI / 180 + (180 * Math.PI / 180) / 2 - (60 * Math.PI / 180)
                    End If
                End If



            End If
            ch_Teki1_1_V1_8_ek_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_8_ek_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_8_ek_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_8_ek_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Activation comes after every field is set, so the slot only becomes active once its
            ' state is filled in.
            ch_Teki1_1_V1_8_ek_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

End Class
