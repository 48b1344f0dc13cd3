' Spawns, moves and resets pools of enemy bullets launched near enemy 55. Each bullet is a slot
' index into parallel arrays: position x/y, speeds dx/dy, heading dr, per-bullet tick counter drt,
' and an active flag. Each call to Set advances a shared counter and, on every even count up to
' 72, calls Put for one slot in each of the three 36-slot groups. Put places an inactive slot and
' gives it a speed and a starting heading chosen by group and by m_Back_No. Move then turns each
' active heading on a tick schedule, steps the position, parks bullets that leave the field, and
' sets ch_Jiki1_1_BonBon on a hit. Init parks every slot and clears the counter, so it belongs
' before a pool's first Set.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    '-------------------------------
    'Tekiファイル用
    '----------------------------

    Public Sub MoveTeki1_1_55_V36_LW_Val0_0_1()
        Dim cnt As Integer

        ' Walks the 36 slots (0 to 35) of this pool. Inactive slots are skipped entirely, so
        ' parked bullets neither move nor collide.
        For cnt = 0 To 35
            '出現している時のみ動く
            If ch_Teki1_1_55_V36_LW_Val0_0_1_active(cnt) = 1 Then
                '時間で変化する場合
                ch_Teki1_1_55_V36_LW_Val0_0_1_drt(cnt) += 1

                '戻り角度による場合
                If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 3 Or m_Back_No = 7 Then
                    ' The turn schedule is keyed on drt, which Put clears to 0, so the first tick
                    ' sees drt = 1. Ticks 1-10 add 9 degrees each (90 total). Ticks 11-100 add 2
                    ' degrees each (180 total). By tick 100 the heading has turned 270 degrees
                    ' from where it started.
                    If ch_Teki1_1_55_V36_LW_Val0_0_1_drt(cnt) >= 1 And ch_Teki1_1_55_V36_LW_Val0_0_1_drt(cnt) <= 10 Then
                        ch_Teki1_1_55_V36_LW_Val0_0_1_dr(cnt) += 9 * PAI / 180
                    End If
                    If ch_Teki1_1_55_V36_LW_Val0_0_1_drt(cnt) >= 11 And ch_Teki1_1_55_V36_LW_Val0_0_1_drt(cnt) <= 100 Then
                        ch_Teki1_1_55_V36_LW_Val0_0_1_dr(cnt) += 2 * PAI / 180
                    End If
                    If ch_Teki1_1_55_V36_LW_Val0_0_1_drt(cnt) >= 101 Then
                        ' Holding drt at 102 ends the turning. Each tick it rises to 103 and is
                        ' pinned back here, so the bullet flies straight from then on and the
                        ' counter cannot grow without bound.
                        ch_Teki1_1_55_V36_LW_Val0_0_1_drt(cnt) = 102
                    End If
                End If

                ' For m_Back_No 4 or 5 the second phase turns 4 degrees for 90 ticks, so the total
                ' turn is 90 + 360 = 450 degrees. For any m_Back_No outside 1-5 and 7, no branch
                ' runs, the heading never changes, and drt keeps counting.
                If m_Back_No = 4 Or m_Back_No = 5 Then
                    If ch_Teki1_1_55_V36_LW_Val0_0_1_drt(cnt) >= 1 And ch_Teki1_1_55_V36_LW_Val0_0_1_drt(cnt) <= 10 Then
                        ch_Teki1_1_55_V36_LW_Val0_0_1_dr(cnt) += 9 * PAI / 180
                    End If
                    If ch_Teki1_1_55_V36_LW_Val0_0_1_drt(cnt) >= 11 And ch_Teki1_1_55_V36_LW_Val0_0_1_drt(cnt) <= 100 Then
                        ch_Teki1_1_55_V36_LW_Val0_0_1_dr(cnt) += 4 * PAI / 180
                    End If
                    If ch_Teki1_1_55_V36_LW_Val0_0_1_drt(cnt) >= 101 Then
                        ch_Teki1_1_55_V36_LW_Val0_0_1_drt(cnt) = 102
                    End If
                End If

                '移動
                ch_Teki1_1_55_V36_LW_Val0_0_1_x(cnt) += ch_Teki1_1_55_V36_LW_Val0_0_1_dx(cnt) * System.Math.Cos(180 * PAI / 180 + ch_Teki1_1_55_V36_LW_Val0_0_1_dr(cnt))
                ' Each axis has its own speed. The angle is half a turn (180 * PAI / 180) added to
                ' dr, so dr = 0 moves along minus x. Example: dx = 24, dr = 0 gives x -= 24 with y
                ' unchanged. Because dx and dy are separate, unequal values would stretch the
                ' path.
                ch_Teki1_1_55_V36_LW_Val0_0_1_y(cnt) += ch_Teki1_1_55_V36_LW_Val0_0_1_dy(cnt) * System.Math.Sin(180 * PAI / 180 + ch_Teki1_1_55_V36_LW_Val0_0_1_dr(cnt))

                '画面外に出た時の処理
                If ch_Teki1_1_55_V36_LW_Val0_0_1_x(cnt) <= -1000 Or ch_Teki1_1_55_V36_LW_Val0_0_1_x(cnt) >= Screen_Width + 1000 Or ch_Teki1_1_55_V36_LW_Val0_0_1_y(cnt) <= -1000 Or ch_Teki1_1_55_V36_LW_Val0_0_1_y(cnt) >= Screen_Height + 1000 Then
                    ' Slots are parked only 1000 beyond an edge, so a bullet that curves back can
                    ' re-enter first. A parked slot sits at Screen_Width + 2550, past the right bound,
                    ' with no speed and inactive, the same state Init gives it.
                    ch_Teki1_1_55_V36_LW_Val0_0_1_x(cnt) = Screen_Width + 2550
                    ch_Teki1_1_55_V36_LW_Val0_0_1_y(cnt) = (Screen_Height - 10) / 2
                    ch_Teki1_1_55_V36_LW_Val0_0_1_dx(cnt) = 0
                    ch_Teki1_1_55_V36_LW_Val0_0_1_dy(cnt) = 0
                    ch_Teki1_1_55_V36_LW_Val0_0_1_active(cnt) = 0
                End If

                '自機との衝突
                If ch_Teki1_1_55_V36_LW_Val0_0_1_x(cnt) > 0 Then
                    ' The hit box is a point test against a region relative to the player origin.
                    ' It is 10 units wide (Px + 20 to Px + 30) and 30 tall (Py + 30 to Py + 60). A
                    ' hit only sets ch_Jiki1_1_BonBon. The bullet stays active and keeps flying.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        '幅
                        If ch_Teki1_1_55_V36_LW_Val0_0_1_x(cnt) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_55_V36_LW_Val0_0_1_x(cnt) <= ch_Jiki1_1_Px + 30 Then
                            '高さ
                            If ch_Teki1_1_55_V36_LW_Val0_0_1_y(cnt) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_55_V36_LW_Val0_0_1_y(cnt) <= ch_Jiki1_1_Py + 60 Then
                                'やられた
                                '自機の移動は貫通では自機には効かない、移動したら次の弾は移動しないことによる
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If

            End If
        Next cnt
    End Sub

    Public Sub InitTeki1_1_55_V36_LW3_Val0_0_0()
        Dim cnt As Integer

        ' Puts all 108 slots of this pool into the parked state that Move also uses for bullets
        ' that leave the field: far right, zero speed, inactive. It also zeroes the heading and
        ' all per-slot counters.
        For cnt = 0 To 107
            ch_Teki1_1_55_V36_LW3_Val0_0_0_x(cnt) = Screen_Width + 2550
            ch_Teki1_1_55_V36_LW3_Val0_0_0_y(cnt) = (Screen_Height - 10) / 2
            ch_Teki1_1_55_V36_LW3_Val0_0_0_dx(cnt) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_0_dy(cnt) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_0_dr(cnt) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_0_drt(cnt) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_0_acnt(cnt) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_0_stf(cnt) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_0_bonbon(cnt) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_0_bonbon_cnt(cnt) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_0_active(cnt) = 0
        Next cnt

        ' With the spawn counter at 0, the first volley fires on the second call to Set.
        ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 0
    End Sub

    Public Sub PutTeki1_1_55_V36_LW3_Val0_0_0(ByVal Kazu1 As Integer)
        ' Put only fills a slot that is currently inactive. If Set asks for a slot whose bullet is
        ' still in flight, that bullet is left alone and the volley simply lacks it.
        If ch_Teki1_1_55_V36_LW3_Val0_0_0_active(Kazu1) = 0 Then
            ' For m_Back_No 2 the start point works out to x = Px(55) - 175 - 3 * Rt1_2(55) and y
            ' = Py(55) - 125. For any m_Back_No other than 2 or 3, the position is left as the
            ' slot already held it, normally the parked spot.
            If m_Back_No = 2 Then
                '開始座標設定
                '混在用に他の座標の設定も必要な場合がある
                ch_Teki1_1_55_V36_LW3_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 65 - 40 - 70 - 3 * ch_Teki1_1_Rt1_2(55)
                ch_Teki1_1_55_V36_LW3_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 15 - 35 - 100 + 25
            End If


            ' For m_Back_No 3 the offsets sum to x = Px(55) - 170 - 6 * Rt1_2(55) and y = Py(55) +
            ' 15.
            If m_Back_No = 3 Then
                '開始座標設定
                '混在用に他の座標の設定も必要な場合がある
                ch_Teki1_1_55_V36_LW3_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 65 - 30 - 25 - 30 - 20 - 6 * ch_Teki1_1_Rt1_2(55)
                ch_Teki1_1_55_V36_LW3_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 25 - 35 + 50 + 25
            End If

            If Kazu1 >= 0 And Kazu1 <= 107 Then
                ' Every bullet gets speed 24 on both axes. Since Move uses cos and sin of one
                ' angle, each tick covers a distance of 24.
                ch_Teki1_1_55_V36_LW3_Val0_0_0_dx(Kazu1) = 24
                ch_Teki1_1_55_V36_LW3_Val0_0_0_dy(Kazu1) = 24
            End If

            '移動方向の設定
            '==============
            If m_Back_No = 2 Then
                ' The three 36-slot groups form a three-way fan. For m_Back_No 2, slots 0-35 start
                ' at -20 degrees, slots 36-71 at 0, and slots 72-107 at +20. Any other m_Back_No
                ' leaves dr as the slot last held it.
                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Teki1_1_55_V36_LW3_Val0_0_0_dr(Kazu1) = -20 * PAI / 180
                End If
                If Kazu1 >= 36 And Kazu1 <= 71 Then
                    ch_Teki1_1_55_V36_LW3_Val0_0_0_dr(Kazu1) = 0
                End If
                If Kazu1 >= 72 And Kazu1 <= 107 Then
                    ch_Teki1_1_55_V36_LW3_Val0_0_0_dr(Kazu1) = 20 * PAI / 180
                End If
            End If

            '移動方向の設定
            '==============
            If m_Back_No = 3 Then
                ' For m_Back_No 3 the fan is narrower: -15, 0 and +15 degrees for the three
                ' groups.
                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Teki1_1_55_V36_LW3_Val0_0_0_dr(Kazu1) = -15 * PAI / 180
                End If
                If Kazu1 >= 36 And Kazu1 <= 71 Then
                    ch_Teki1_1_55_V36_LW3_Val0_0_0_dr(Kazu1) = 0
                End If
                If Kazu1 >= 72 And Kazu1 <= 107 Then
                    ch_Teki1_1_55_V36_LW3_Val0_0_0_dr(Kazu1) = 15 * PAI / 180
                End If
            End If

            ' Zeroing drt restarts Move's turn schedule for this bullet at tick 1. The other
            ' per-slot counters are cleared along with it.
            ch_Teki1_1_55_V36_LW3_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_0_stf(Kazu1) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_0_bonbon_cnt(Kazu1) = 0

            ' The slot becomes active only after all of its fields are set, so Move never sees a
            ' half-filled bullet.
            ch_Teki1_1_55_V36_LW3_Val0_0_0_active(Kazu1) = 1
        End If
    End Sub

    Public Sub SetTeki1_1_55_V36_LW3_Val0_0_0()
        ' Nothing spawns, and the counter does not advance, while m_Back_No is 0 or below.
        If m_Back_No >= 1 Then
            '出現間隔
            ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt += 1
            ' Even counts 2, 4, ..., 72 fire slot k = cnt / 2 - 1 together with k + 36 and k + 72.
            ' For example, cnt = 10 fires slots 4, 40 and 76. Odd counts fire nothing, so volleys
            ' come every second call.
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 2 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(0)
                PutTeki1_1_55_V36_LW3_Val0_0_0(36)
                PutTeki1_1_55_V36_LW3_Val0_0_0(72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 4 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(1)
                PutTeki1_1_55_V36_LW3_Val0_0_0(37)
                PutTeki1_1_55_V36_LW3_Val0_0_0(73)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 6 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(2)
                PutTeki1_1_55_V36_LW3_Val0_0_0(38)
                PutTeki1_1_55_V36_LW3_Val0_0_0(74)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 8 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(3)
                PutTeki1_1_55_V36_LW3_Val0_0_0(39)
                PutTeki1_1_55_V36_LW3_Val0_0_0(75)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 10 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(4)
                PutTeki1_1_55_V36_LW3_Val0_0_0(40)
                PutTeki1_1_55_V36_LW3_Val0_0_0(76)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 12 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(5)
                PutTeki1_1_55_V36_LW3_Val0_0_0(41)
                PutTeki1_1_55_V36_LW3_Val0_0_0(77)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 14 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(6)
                PutTeki1_1_55_V36_LW3_Val0_0_0(42)
                PutTeki1_1_55_V36_LW3_Val0_0_0(78)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 16 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(7)
                PutTeki1_1_55_V36_LW3_Val0_0_0(43)
                PutTeki1_1_55_V36_LW3_Val0_0_0(79)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 18 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(8)
                PutTeki1_1_55_V36_LW3_Val0_0_0(44)
                PutTeki1_1_55_V36_LW3_Val0_0_0(80)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 20 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(9)
                PutTeki1_1_55_V36_LW3_Val0_0_0(45)
                PutTeki1_1_55_V36_LW3_Val0_0_0(81)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 22 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(10)
                PutTeki1_1_55_V36_LW3_Val0_0_0(46)
                PutTeki1_1_55_V36_LW3_Val0_0_0(82)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 24 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(11)
                PutTeki1_1_55_V36_LW3_Val0_0_0(47)
                PutTeki1_1_55_V36_LW3_Val0_0_0(83)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 26 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(12)
                PutTeki1_1_55_V36_LW3_Val0_0_0(48)
                PutTeki1_1_55_V36_LW3_Val0_0_0(84)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 28 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(13)
                PutTeki1_1_55_V36_LW3_Val0_0_0(49)
                PutTeki1_1_55_V36_LW3_Val0_0_0(85)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 30 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(14)
                PutTeki1_1_55_V36_LW3_Val0_0_0(50)
                PutTeki1_1_55_V36_LW3_Val0_0_0(86)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 32 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(15)
                PutTeki1_1_55_V36_LW3_Val0_0_0(51)
                PutTeki1_1_55_V36_LW3_Val0_0_0(87)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 34 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(16)
                PutTeki1_1_55_V36_LW3_Val0_0_0(52)
                PutTeki1_1_55_V36_LW3_Val0_0_0(88)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 36 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(17)
                PutTeki1_1_55_V36_LW3_Val0_0_0(53)
                PutTeki1_1_55_V36_LW3_Val0_0_0(89)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 38 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(18)
                PutTeki1_1_55_V36_LW3_Val0_0_0(54)
                PutTeki1_1_55_V36_LW3_Val0_0_0(90)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 40 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(19)
                PutTeki1_1_55_V36_LW3_Val0_0_0(55)
                PutTeki1_1_55_V36_LW3_Val0_0_0(91)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 42 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(20)
                PutTeki1_1_55_V36_LW3_Val0_0_0(56)
                PutTeki1_1_55_V36_LW3_Val0_0_0(92)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 44 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(21)
                PutTeki1_1_55_V36_LW3_Val0_0_0(57)
                PutTeki1_1_55_V36_LW3_Val0_0_0(93)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 46 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(22)
                PutTeki1_1_55_V36_LW3_Val0_0_0(58)
                PutTeki1_1_55_V36_LW3_Val0_0_0(94)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 48 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(23)
                PutTeki1_1_55_V36_LW3_Val0_0_0(59)
                PutTeki1_1_55_V36_LW3_Val0_0_0(95)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 50 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(24)
                PutTeki1_1_55_V36_LW3_Val0_0_0(60)
                PutTeki1_1_55_V36_LW3_Val0_0_0(96)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 52 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(25)
                PutTeki1_1_55_V36_LW3_Val0_0_0(61)
                PutTeki1_1_55_V36_LW3_Val0_0_0(97)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 54 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(26)
                PutTeki1_1_55_V36_LW3_Val0_0_0(62)
                PutTeki1_1_55_V36_LW3_Val0_0_0(98)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 56 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(27)
                PutTeki1_1_55_V36_LW3_Val0_0_0(63)
                PutTeki1_1_55_V36_LW3_Val0_0_0(99)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 58 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(28)
                PutTeki1_1_55_V36_LW3_Val0_0_0(64)
                PutTeki1_1_55_V36_LW3_Val0_0_0(100)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 60 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(29)
                PutTeki1_1_55_V36_LW3_Val0_0_0(65)
                PutTeki1_1_55_V36_LW3_Val0_0_0(101)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 62 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(30)
                PutTeki1_1_55_V36_LW3_Val0_0_0(66)
                PutTeki1_1_55_V36_LW3_Val0_0_0(102)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 64 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(31)
                PutTeki1_1_55_V36_LW3_Val0_0_0(67)
                PutTeki1_1_55_V36_LW3_Val0_0_0(103)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 66 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(32)
                PutTeki1_1_55_V36_LW3_Val0_0_0(68)
                PutTeki1_1_55_V36_LW3_Val0_0_0(104)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 68 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(33)
                PutTeki1_1_55_V36_LW3_Val0_0_0(69)
                PutTeki1_1_55_V36_LW3_Val0_0_0(105)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 70 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(34)
                PutTeki1_1_55_V36_LW3_Val0_0_0(70)
                PutTeki1_1_55_V36_LW3_Val0_0_0(106)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 72 Then
                PutTeki1_1_55_V36_LW3_Val0_0_0(35)
                PutTeki1_1_55_V36_LW3_Val0_0_0(71)
                PutTeki1_1_55_V36_LW3_Val0_0_0(107)
            End If
            ' Wrapping at 72 repeats the cycle every 72 calls. Each slot is requested once per
            ' cycle, so a bullet that survives longer than 72 calls causes its next request to be
            ' skipped by Put.
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt >= 72 Then
                ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt = 0
            End If
        End If
    End Sub

    Public Sub MoveTeki1_1_55_V36_LW3_Val0_0_0()
        Dim cnt As Integer

        ' Covers all 108 slots, that is, all three groups of this pool.
        For cnt = 0 To 107
            '出現している時のみ動く
            If ch_Teki1_1_55_V36_LW3_Val0_0_0_active(cnt) = 1 Then
                '時間で変化する場合
                ch_Teki1_1_55_V36_LW3_Val0_0_0_drt(cnt) += 1

                '戻り角度による場合
                If m_Back_No = 2 Then
                    ' These bullets turn the opposite way from the LW pool because dr is
                    ' decreased. For m_Back_No 2 the turn is 9 degrees per tick for 10 ticks, then
                    ' 2 degrees for 90 ticks, for a total of -270 degrees. For example, a slot-0
                    ' bullet starting at -20 degrees ends at -290.
                    If ch_Teki1_1_55_V36_LW3_Val0_0_0_drt(cnt) >= 1 And ch_Teki1_1_55_V36_LW3_Val0_0_0_drt(cnt) <= 10 Then
                        ch_Teki1_1_55_V36_LW3_Val0_0_0_dr(cnt) -= 9 * PAI / 180
                    End If
                    If ch_Teki1_1_55_V36_LW3_Val0_0_0_drt(cnt) >= 11 And ch_Teki1_1_55_V36_LW3_Val0_0_0_drt(cnt) <= 100 Then
                        ch_Teki1_1_55_V36_LW3_Val0_0_0_dr(cnt) -= 2 * PAI / 180
                    End If
                    If ch_Teki1_1_55_V36_LW3_Val0_0_0_drt(cnt) >= 101 Then
                        ' As in the LW pool, pinning drt at 102 stops further turning and keeps
                        ' the counter bounded.
                        ch_Teki1_1_55_V36_LW3_Val0_0_0_drt(cnt) = 102
                    End If
                End If

                If m_Back_No = 3 Then
                    ' For m_Back_No 3 the second phase is 2.5 degrees per tick, so the total turn
                    ' is -90 - 225 = -315 degrees. For other m_Back_No the heading stays where Put
                    ' set it.
                    If ch_Teki1_1_55_V36_LW3_Val0_0_0_drt(cnt) >= 1 And ch_Teki1_1_55_V36_LW3_Val0_0_0_drt(cnt) <= 10 Then
                        ch_Teki1_1_55_V36_LW3_Val0_0_0_dr(cnt) -= 9 * PAI / 180
                    End If
                    If ch_Teki1_1_55_V36_LW3_Val0_0_0_drt(cnt) >= 11 And ch_Teki1_1_55_V36_LW3_Val0_0_0_drt(cnt) <= 100 Then
                        ch_Teki1_1_55_V36_LW3_Val0_0_0_dr(cnt) -= 2.5 * PAI / 180
                    End If
                    If ch_Teki1_1_55_V36_LW3_Val0_0_0_drt(cnt) >= 101 Then
                        ch_Teki1_1_55_V36_LW3_Val0_0_0_drt(cnt) = 102
                    End If
                End If

                '移動
                ch_Teki1_1_55_V36_LW3_Val0_0_0_x(cnt) += ch_Teki1_1_55_V36_LW3_Val0_0_0_dx(cnt) * System.Math.Cos(180 * PAI / 180 + ch_Teki1_1_55_V36_LW3_Val0_0_0_dr(cnt))
                ' Motion uses the same half-turn offset as the LW pool: dr = 0 moves toward minus
                ' x at 24 units per tick.
                ch_Teki1_1_55_V36_LW3_Val0_0_0_y(cnt) += ch_Teki1_1_55_V36_LW3_Val0_0_0_dy(cnt) * System.Math.Sin(180 * PAI / 180 + ch_Teki1_1_55_V36_LW3_Val0_0_0_dr(cnt))

                '画面外に出た時の処理
                If ch_Teki1_1_55_V36_LW3_Val0_0_0_x(cnt) <= -1000 Or ch_Teki1_1_55_V36_LW3_Val0_0_0_x(cnt) >= Screen_Width + 1000 Or ch_Teki1_1_55_V36_LW3_Val0_0_0_y(cnt) <= -1000 Or ch_Teki1_1_55_V36_LW3_Val0_0_0_y(cnt) >= Screen_Height + 1000 Then
                    ' Leaving the field by 1000 units in any direction parks the slot in Init's
                    ' state, so Put can reuse it.
                    ch_Teki1_1_55_V36_LW3_Val0_0_0_x(cnt) = Screen_Width + 2550
                    ch_Teki1_1_55_V36_LW3_Val0_0_0_y(cnt) = (Screen_Height - 10) / 2
                    ch_Teki1_1_55_V36_LW3_Val0_0_0_dx(cnt) = 0
                    ch_Teki1_1_55_V36_LW3_Val0_0_0_dy(cnt) = 0
                    ch_Teki1_1_55_V36_LW3_Val0_0_0_active(cnt) = 0
                End If

                '自機との衝突
                If ch_Teki1_1_55_V36_LW3_Val0_0_0_x(cnt) > 0 Then
                    ' The player box here matches the LW pool: the bullet point must lie between
                    ' Px + 20 and Px + 30, and between Py + 30 and Py + 60.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        '幅
                        If ch_Teki1_1_55_V36_LW3_Val0_0_0_x(cnt) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_55_V36_LW3_Val0_0_0_x(cnt) <= ch_Jiki1_1_Px + 30 Then
                            '高さ
                            If ch_Teki1_1_55_V36_LW3_Val0_0_0_y(cnt) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_55_V36_LW3_Val0_0_0_y(cnt) <= ch_Jiki1_1_Py + 60 Then
                                'やられた
                                '自機の移動は貫通では自機には効かない、移動したら次の弾は移動しないことによる
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If

            End If
        Next cnt
    End Sub

    Public Sub InitTeki1_1_55_V36_LW3_Val0_0_1()
        Dim cnt As Integer

        ' Parks all 108 slots of this second LW3 pool exactly as the Val0_0_0 Init does for its
        ' own arrays.
        For cnt = 0 To 107
            ch_Teki1_1_55_V36_LW3_Val0_0_1_x(cnt) = Screen_Width + 2550
            ch_Teki1_1_55_V36_LW3_Val0_0_1_y(cnt) = (Screen_Height - 10) / 2
            ch_Teki1_1_55_V36_LW3_Val0_0_1_dx(cnt) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_1_dy(cnt) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_1_dr(cnt) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_1_drt(cnt) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_1_acnt(cnt) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_1_stf(cnt) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_1_bonbon(cnt) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_1_bonbon_cnt(cnt) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_1_active(cnt) = 0
        Next cnt

        ' Clears this pool's spawn counter so its volleys restart from the beginning.
        ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 0
    End Sub

    Public Sub PutTeki1_1_55_V36_LW3_Val0_0_1(ByVal Kazu1 As Integer)
        ' As in the other Put, a slot still in flight is not touched.
        If ch_Teki1_1_55_V36_LW3_Val0_0_1_active(Kazu1) = 0 Then
            ' For m_Back_No 2 the start x sums to Px(55) + 195 + 3 * Rt1_2(55). The other pool
            ' starts at Px(55) - 175 - 3 * Rt1_2(55), so the two start points mirror each other
            ' about Px(55) + 10, and y is identical.
            If m_Back_No = 2 Then
                '開始座標設定
                '混在用に他の座標の設定も必要な場合がある
                ch_Teki1_1_55_V36_LW3_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(55) - 65 + 40 + 70 + 3 * ch_Teki1_1_Rt1_2(55) + 160 - 10
                ch_Teki1_1_55_V36_LW3_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(55) - 15 - 35 - 100 + 25
            End If


            ' For m_Back_No 3 the x sums to Px(55) + 190 + 6 * Rt1_2(55), against Px(55) - 170 - 6
            ' * Rt1_2(55) in the other pool. That is again a mirror about Px(55) + 10.
            If m_Back_No = 3 Then
                '開始座標設定
                '混在用に他の座標の設定も必要な場合がある
                ch_Teki1_1_55_V36_LW3_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(55) - 65 + 30 + 25 + 30 + 20 + 6 * ch_Teki1_1_Rt1_2(55) + 160 - 10
                ch_Teki1_1_55_V36_LW3_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(55) - 25 - 35 + 50 + 25
            End If

            If Kazu1 >= 0 And Kazu1 <= 107 Then
                ' Same speed of 24 per axis as the mirrored pool.
                ch_Teki1_1_55_V36_LW3_Val0_0_1_dx(Kazu1) = 24
                ch_Teki1_1_55_V36_LW3_Val0_0_1_dy(Kazu1) = 24
            End If

            '移動方向の設定
            '==============
            If m_Back_No = 2 Then
                ' Adding 180 degrees mirrors the fan left to right. With Move's half-turn offset,
                ' slot 0 here travels at 180 + 200 = 380, that is 20 degrees. The matching slot in
                ' the Val0_0_0 pool travels at 180 - 20 = 160 degrees, which is its reflection
                ' across the vertical.
                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Teki1_1_55_V36_LW3_Val0_0_1_dr(Kazu1) = (180 + 20) * PAI / 180
                End If
                If Kazu1 >= 36 And Kazu1 <= 71 Then
                    ch_Teki1_1_55_V36_LW3_Val0_0_1_dr(Kazu1) = 180 * PAI / 180
                End If
                If Kazu1 >= 72 And Kazu1 <= 107 Then
                    ch_Teki1_1_55_V36_LW3_Val0_0_1_dr(Kazu1) = (180 - 20) * PAI / 180
                End If
            End If

            If m_Back_No = 3 Then
                ' For m_Back_No 3 the mirrored fan uses 195, 180 and 165 degrees, matching the
                ' other pool's -15, 0 and +15.
                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Teki1_1_55_V36_LW3_Val0_0_1_dr(Kazu1) = (180 + 15) * PAI / 180
                End If
                If Kazu1 >= 36 And Kazu1 <= 71 Then
                    ch_Teki1_1_55_V36_LW3_Val0_0_1_dr(Kazu1) = 180 * PAI / 180
                End If
                If Kazu1 >= 72 And Kazu1 <= 107 Then
                    ch_Teki1_1_55_V36_LW3_Val0_0_1_dr(Kazu1) = (180 - 15) * PAI / 180
                End If
            End If

            ' Resetting drt lets the turn schedule restart for this bullet. The other counters are
            ' cleared just as in the Val0_0_0 Put.
            ch_Teki1_1_55_V36_LW3_Val0_0_1_drt(Kazu1) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_1_stf(Kazu1) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_1_acnt(Kazu1) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_1_bonbon(Kazu1) = 0
            ch_Teki1_1_55_V36_LW3_Val0_0_1_bonbon_cnt(Kazu1) = 0

            ' The slot is activated last, once all of its fields have been filled.
            ch_Teki1_1_55_V36_LW3_Val0_0_1_active(Kazu1) = 1
        End If
    End Sub

End Class
