' Drives two enemy bullet patterns. Each pattern keeps its bullets in parallel per-slot arrays
' shared across Form1: the BW4 set has 144 slots and the BW5 set has 180. For BW4, each call to
' SetTeki1_1_55_V36_BW4_Val0_0_1 advances a shared counter and, on every second call, places one
' slot from each of four groups of 36. MoveTeki1_1_55_V36_BW4_Val0_0_1 steps every active slot
' along a turning path, parks and deactivates it once it is far off screen, and sets
' ch_Jiki1_1_BonBon when it enters a small box near ch_Jiki1_1_Px and ch_Jiki1_1_Py. For BW5,
' InitTeki1_1_55_V36_BW5_Val0_0_0 parks every slot and clears the counter.
' PutTeki1_1_55_V36_BW5_Val0_0_0 then launches one inactive slot, with a start point and heading
' chosen by m_Back_No and by the slot's group of 36.
Partial Public Class Form1
    Inherits Form


    ''' <summary>
    ''' Each call raises the counter by one. On even counts from 2 to 72 it places slot n - 1 of
    ''' each 36-slot group, where n is count / 2. For example, count 10 gives n = 5 and places slots
    ''' 4, 40, 76 and 112. Odd counts place nothing, so a sweep over all 144 slots takes 72 calls.
    ''' </summary>
    Public Sub SetTeki1_1_55_V36_BW4_Val0_0_1()
        ' Exits before the counter is touched when m_Back_No is below 1, so the wave timing pauses
        ' rather than restarts.
        If m_Back_No < 1 Then Exit Sub '星1
        ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt += 1
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 2 Then
            ' Slot indices are the wave number for the first group, plus 36, 72 and 108 for the
            ' other three groups.
            PutTeki1_1_55_V36_BW4_Val0_0_1(0)
            PutTeki1_1_55_V36_BW4_Val0_0_1(36)
            PutTeki1_1_55_V36_BW4_Val0_0_1(72)
            PutTeki1_1_55_V36_BW4_Val0_0_1(108)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 4 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(1)
            PutTeki1_1_55_V36_BW4_Val0_0_1(37)
            PutTeki1_1_55_V36_BW4_Val0_0_1(73)
            PutTeki1_1_55_V36_BW4_Val0_0_1(109)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 6 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(2)
            PutTeki1_1_55_V36_BW4_Val0_0_1(38)
            PutTeki1_1_55_V36_BW4_Val0_0_1(74)
            PutTeki1_1_55_V36_BW4_Val0_0_1(110)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 8 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(3)
            PutTeki1_1_55_V36_BW4_Val0_0_1(39)
            PutTeki1_1_55_V36_BW4_Val0_0_1(75)
            PutTeki1_1_55_V36_BW4_Val0_0_1(111)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 10 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(4)
            PutTeki1_1_55_V36_BW4_Val0_0_1(40)
            PutTeki1_1_55_V36_BW4_Val0_0_1(76)
            PutTeki1_1_55_V36_BW4_Val0_0_1(112)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 12 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(5)
            PutTeki1_1_55_V36_BW4_Val0_0_1(41)
            PutTeki1_1_55_V36_BW4_Val0_0_1(77)
            PutTeki1_1_55_V36_BW4_Val0_0_1(113)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 14 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(6)
            PutTeki1_1_55_V36_BW4_Val0_0_1(42)
            PutTeki1_1_55_V36_BW4_Val0_0_1(78)
            PutTeki1_1_55_V36_BW4_Val0_0_1(114)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 16 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(7)
            PutTeki1_1_55_V36_BW4_Val0_0_1(43)
            PutTeki1_1_55_V36_BW4_Val0_0_1(79)
            PutTeki1_1_55_V36_BW4_Val0_0_1(115)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 18 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(8)
            PutTeki1_1_55_V36_BW4_Val0_0_1(44)
            PutTeki1_1_55_V36_BW4_Val0_0_1(80)
            PutTeki1_1_55_V36_BW4_Val0_0_1(116)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 20 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(9)
            PutTeki1_1_55_V36_BW4_Val0_0_1(45)
            PutTeki1_1_55_V36_BW4_Val0_0_1(81)
            PutTeki1_1_55_V36_BW4_Val0_0_1(117)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 22 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(10)
            PutTeki1_1_55_V36_BW4_Val0_0_1(46)
            PutTeki1_1_55_V36_BW4_Val0_0_1(82)
            PutTeki1_1_55_V36_BW4_Val0_0_1(118)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 24 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(11)
            PutTeki1_1_55_V36_BW4_Val0_0_1(47)
            PutTeki1_1_55_V36_BW4_Val0_0_1(83)
            PutTeki1_1_55_V36_BW4_Val0_0_1(119)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 26 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(12)
            PutTeki1_1_55_V36_BW4_Val0_0_1(48)
            PutTeki1_1_55_V36_BW4_Val0_0_1(84)
            PutTeki1_1_55_V36_BW4_Val0_0_1(120)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 28 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(13)
            PutTeki1_1_55_V36_BW4_Val0_0_1(49)
            PutTeki1_1_55_V36_BW4_Val0_0_1(85)
            PutTeki1_1_55_V36_BW4_Val0_0_1(121)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 30 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(14)
            PutTeki1_1_55_V36_BW4_Val0_0_1(50)
            PutTeki1_1_55_V36_BW4_Val0_0_1(86)
            PutTeki1_1_55_V36_BW4_Val0_0_1(122)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 32 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(15)
            PutTeki1_1_55_V36_BW4_Val0_0_1(51)
            PutTeki1_1_55_V36_BW4_Val0_0_1(87)
            PutTeki1_1_55_V36_BW4_Val0_0_1(123)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 34 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(16)
            PutTeki1_1_55_V36_BW4_Val0_0_1(52)
            PutTeki1_1_55_V36_BW4_Val0_0_1(88)
            PutTeki1_1_55_V36_BW4_Val0_0_1(124)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 36 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(17)
            PutTeki1_1_55_V36_BW4_Val0_0_1(53)
            PutTeki1_1_55_V36_BW4_Val0_0_1(89)
            PutTeki1_1_55_V36_BW4_Val0_0_1(125)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 38 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(18)
            PutTeki1_1_55_V36_BW4_Val0_0_1(54)
            PutTeki1_1_55_V36_BW4_Val0_0_1(90)
            PutTeki1_1_55_V36_BW4_Val0_0_1(126)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 40 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(19)
            PutTeki1_1_55_V36_BW4_Val0_0_1(55)
            PutTeki1_1_55_V36_BW4_Val0_0_1(91)
            PutTeki1_1_55_V36_BW4_Val0_0_1(127)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 42 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(20)
            PutTeki1_1_55_V36_BW4_Val0_0_1(56)
            PutTeki1_1_55_V36_BW4_Val0_0_1(92)
            PutTeki1_1_55_V36_BW4_Val0_0_1(128)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 44 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(21)
            PutTeki1_1_55_V36_BW4_Val0_0_1(57)
            PutTeki1_1_55_V36_BW4_Val0_0_1(93)
            PutTeki1_1_55_V36_BW4_Val0_0_1(129)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 46 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(22)
            PutTeki1_1_55_V36_BW4_Val0_0_1(58)
            PutTeki1_1_55_V36_BW4_Val0_0_1(94)
            PutTeki1_1_55_V36_BW4_Val0_0_1(130)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 48 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(23)
            PutTeki1_1_55_V36_BW4_Val0_0_1(59)
            PutTeki1_1_55_V36_BW4_Val0_0_1(95)
            PutTeki1_1_55_V36_BW4_Val0_0_1(131)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 50 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(24)
            PutTeki1_1_55_V36_BW4_Val0_0_1(60)
            PutTeki1_1_55_V36_BW4_Val0_0_1(96)
            PutTeki1_1_55_V36_BW4_Val0_0_1(132)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 52 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(25)
            PutTeki1_1_55_V36_BW4_Val0_0_1(61)
            PutTeki1_1_55_V36_BW4_Val0_0_1(97)
            PutTeki1_1_55_V36_BW4_Val0_0_1(133)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 54 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(26)
            PutTeki1_1_55_V36_BW4_Val0_0_1(62)
            PutTeki1_1_55_V36_BW4_Val0_0_1(98)
            PutTeki1_1_55_V36_BW4_Val0_0_1(134)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 56 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(27)
            PutTeki1_1_55_V36_BW4_Val0_0_1(63)
            PutTeki1_1_55_V36_BW4_Val0_0_1(99)
            PutTeki1_1_55_V36_BW4_Val0_0_1(135)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 58 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(28)
            PutTeki1_1_55_V36_BW4_Val0_0_1(64)
            PutTeki1_1_55_V36_BW4_Val0_0_1(100)
            PutTeki1_1_55_V36_BW4_Val0_0_1(136)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 60 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(29)
            PutTeki1_1_55_V36_BW4_Val0_0_1(65)
            PutTeki1_1_55_V36_BW4_Val0_0_1(101)
            PutTeki1_1_55_V36_BW4_Val0_0_1(137)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 62 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(30)
            PutTeki1_1_55_V36_BW4_Val0_0_1(66)
            PutTeki1_1_55_V36_BW4_Val0_0_1(102)
            PutTeki1_1_55_V36_BW4_Val0_0_1(138)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 64 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(31)
            PutTeki1_1_55_V36_BW4_Val0_0_1(67)
            PutTeki1_1_55_V36_BW4_Val0_0_1(103)
            PutTeki1_1_55_V36_BW4_Val0_0_1(139)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 66 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(32)
            PutTeki1_1_55_V36_BW4_Val0_0_1(68)
            PutTeki1_1_55_V36_BW4_Val0_0_1(104)
            PutTeki1_1_55_V36_BW4_Val0_0_1(140)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 68 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(33)
            PutTeki1_1_55_V36_BW4_Val0_0_1(69)
            PutTeki1_1_55_V36_BW4_Val0_0_1(105)
            PutTeki1_1_55_V36_BW4_Val0_0_1(141)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 70 Then
            PutTeki1_1_55_V36_BW4_Val0_0_1(34)
            PutTeki1_1_55_V36_BW4_Val0_0_1(70)
            PutTeki1_1_55_V36_BW4_Val0_0_1(106)
            PutTeki1_1_55_V36_BW4_Val0_0_1(142)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 72 Then
            ' The last wave places the final slot of each group: 35, 71, 107 and 143.
            PutTeki1_1_55_V36_BW4_Val0_0_1(35)
            PutTeki1_1_55_V36_BW4_Val0_0_1(71)
            PutTeki1_1_55_V36_BW4_Val0_0_1(107)
            PutTeki1_1_55_V36_BW4_Val0_0_1(143)
        End If
        ' After the reset, the next call makes the count 1, which is odd, so a new cycle's first
        ' wave comes two calls after the last one. The >= test also brings the counter back if it
        ' was ever above 72, a value that no wave test would otherwise match again.
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt >= 72 Then ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 0 '初期化
    End Sub

    ''' <summary>
    ''' Inactive slots are skipped entirely, including the hit test. Each active slot advances drt,
    ''' turns its heading dr by the rate that drt selects, then moves by dx * cos(dr) and dy *
    ''' sin(dr).
    ''' </summary>
    Public Sub MoveTeki1_1_55_V36_BW4_Val0_0_1()
        For Kazu1 As Integer = 0 To 143
            If ch_Teki1_1_55_V36_BW4_Val0_0_1_active(Kazu1) = 1 Then '発射中なら、
                ch_Teki1_1_55_V36_BW4_Val0_0_1_drt(Kazu1) += 1 '画面描画タイミング変更
                ' For the first 10 moves, dr grows by π/10 each time, which is half a turn in
                ' total.
                If ch_Teki1_1_55_V36_BW4_Val0_0_1_drt(Kazu1) >= 1 And ch_Teki1_1_55_V36_BW4_Val0_0_1_drt(Kazu1) <= 10 Then '10
                    ch_Teki1_1_55_V36_BW4_Val0_0_1_dr(Kazu1) += Math.PI / 10
                End If

                ' Moves 11 to 100 add π/90 each, another half turn over 90 moves. By move 100, dr
                ' has grown by exactly 2π, so the heading again equals its starting angle.
                If ch_Teki1_1_55_V36_BW4_Val0_0_1_drt(Kazu1) >= 11 And ch_Teki1_1_55_V36_BW4_Val0_0_1_drt(Kazu1) <= 100 Then '100
                    ch_Teki1_1_55_V36_BW4_Val0_0_1_dr(Kazu1) += Math.PI / 90
                End If

                ' Each later call raises drt to 103 and this line sets it back to 102, outside
                ' both ranges. From then on dr stays fixed and the slot travels in a straight
                ' line, while drt never grows without bound.
                If ch_Teki1_1_55_V36_BW4_Val0_0_1_drt(Kazu1) >= 101 Then ch_Teki1_1_55_V36_BW4_Val0_0_1_drt(Kazu1) = 102
                ' dx and dy scale the cosine and sine separately, so unequal values stretch the
                ' turning path into an ellipse. With dr = 0, x grows by dx and y is unchanged.
                ch_Teki1_1_55_V36_BW4_Val0_0_1_x(Kazu1) += ch_Teki1_1_55_V36_BW4_Val0_0_1_dx(Kazu1) * Math.Cos(0 + ch_Teki1_1_55_V36_BW4_Val0_0_1_dr(Kazu1))
                ch_Teki1_1_55_V36_BW4_Val0_0_1_y(Kazu1) += ch_Teki1_1_55_V36_BW4_Val0_0_1_dy(Kazu1) * Math.Sin(0 + ch_Teki1_1_55_V36_BW4_Val0_0_1_dr(Kazu1))
                ' A margin of 1000 beyond Screen_Width and Screen_Height lets a curving bullet swing well outside
                ' the visible area and come back before it is dropped.
                If ch_Teki1_1_55_V36_BW4_Val0_0_1_x(Kazu1) <= -1000 Or ch_Teki1_1_55_V36_BW4_Val0_0_1_x(Kazu1) >= Screen_Width + 1000 Or ch_Teki1_1_55_V36_BW4_Val0_0_1_y(Kazu1) <= -1000 Or ch_Teki1_1_55_V36_BW4_Val0_0_1_y(Kazu1) >= Screen_Height + 1000 Then '画面外なら、
                    ' The parked point lies to the right of the 1000 margin. With Screen_Height = 480, the
                    ' y value is (480 - 10) / 2 = 235. Setting active to 0 keeps the slot from
                    ' moving again until it is placed anew.
                    ch_Teki1_1_55_V36_BW4_Val0_0_1_x(Kazu1) = Screen_Width + 2550 '行方不明にする〜
                    ch_Teki1_1_55_V36_BW4_Val0_0_1_y(Kazu1) = (Screen_Height - 10) / 2
                    ch_Teki1_1_55_V36_BW4_Val0_0_1_dx(Kazu1) = 0
                    ch_Teki1_1_55_V36_BW4_Val0_0_1_dy(Kazu1) = 0
                    ch_Teki1_1_55_V36_BW4_Val0_0_1_active(Kazu1) = 0
                End If

                ' A slot parked on this same call still reaches these tests, because its parked x
                ' of Screen_Width + 2550 is above 0.
                If ch_Teki1_1_55_V36_BW4_Val0_0_1_x(Kazu1) > 0 Then '画面内なら、
                    ' The box test runs when ch_Jiki1_1_Active is 1 or ch_Jiki1_1_BonBon is still
                    ' 0.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then '自機が生きているなら、
                        ' The box covers x from Px + 20 to Px + 30 and y from Py + 30 to Py + 60,
                        ' both ends inclusive. For example, with Px = 100 and Py = 200, a slot at
                        ' (125, 240) sets BonBon, while one at (131, 240) does not.
                        If ch_Teki1_1_55_V36_BW4_Val0_0_1_x(Kazu1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_55_V36_BW4_Val0_0_1_x(Kazu1) <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_55_V36_BW4_Val0_0_1_y(Kazu1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_55_V36_BW4_Val0_0_1_y(Kazu1) <= ch_Jiki1_1_Py + 60 Then
                                ' Only ever set to 1 here. Several slots overlapping on one call
                                ' just set it again.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Parks all 180 BW5 slots at the same point the BW4 move loop uses and zeroes their motion and
    ''' per-slot counters. It also clears every active flag, which is what lets
    ''' PutTeki1_1_55_V36_BW5_Val0_0_0 launch each slot again.
    ''' </summary>
    Public Sub InitTeki1_1_55_V36_BW5_Val0_0_0()
        For Kazu1 As Integer = 0 To 179
            ch_Teki1_1_55_V36_BW5_Val0_0_0_x(Kazu1) = Screen_Width + 2550
            ch_Teki1_1_55_V36_BW5_Val0_0_0_y(Kazu1) = (Screen_Height - 10) / 2
            ch_Teki1_1_55_V36_BW5_Val0_0_0_dx(Kazu1) = 0
            ch_Teki1_1_55_V36_BW5_Val0_0_0_dy(Kazu1) = 0
            ch_Teki1_1_55_V36_BW5_Val0_0_0_dr(Kazu1) = 0
            ch_Teki1_1_55_V36_BW5_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_55_V36_BW5_Val0_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_55_V36_BW5_Val0_0_0_stf(Kazu1) = 0
            ch_Teki1_1_55_V36_BW5_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_55_V36_BW5_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_55_V36_BW5_Val0_0_0_active(Kazu1) = 0
        Next
        ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 0
    End Sub

    ''' <summary>
    ''' Launches slot Kazu1 only while its active flag is 0, so a call on a slot already in flight
    ''' changes nothing. Start points are offsets from enemy 55's ch_Teki1_1_Px and ch_Teki1_1_Py,
    ''' shifted by its Rt1_2 and Rt1_3 values.
    ''' </summary>
    Public Sub PutTeki1_1_55_V36_BW5_Val0_0_0(ByVal Kazu1 As Integer)
        If ch_Teki1_1_55_V36_BW5_Val0_0_0_active(Kazu1) = 0 Then
            ' For m_Back_No 7 the constants reduce to a centre column at x = Px - 75 - 1.5*Rt1_2
            ' for slots 36 to 107. Slots 0 to 35 sit 50 + 3*Rt1_3 to the right of that column, and
            ' slots 108 to 179 sit the same distance to the left. With Px = 300 and both Rt values
            ' at 0, this gives x = 275, 225 and 175.
            If m_Back_No = 7 Then
                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 45 - 45 - 40 - 1.5 * ch_Teki1_1_Rt1_2(55) + 3 * ch_Teki1_1_Rt1_3(55) + 55 + 50
                    ' This reduces to Py - 190 - 5*Rt1_3. The centre groups use 5.5*Rt1_3 instead,
                    ' so they get a slightly smaller y when Rt1_3 is positive.
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 75 - 45 - 40 - 30 - 5 * ch_Teki1_1_Rt1_3(55)
                End If
                If Kazu1 >= 36 And Kazu1 <= 71 Then
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 5 - 45 - 40 - 1.5 * ch_Teki1_1_Rt1_2(55) + 15
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 75 - 45 - 40 - 30 - 5.5 * ch_Teki1_1_Rt1_3(55)
                End If
                If Kazu1 >= 72 And Kazu1 <= 107 Then
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 5 - 45 - 40 - 1.5 * ch_Teki1_1_Rt1_2(55) + 15
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 75 - 45 - 40 - 30 - 5.5 * ch_Teki1_1_Rt1_3(55)
                End If
                If Kazu1 >= 108 And Kazu1 <= 143 Then
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 45 - 45 - 40 - 1.5 * ch_Teki1_1_Rt1_2(55) - 3 * ch_Teki1_1_Rt1_3(55) + 55 - 50
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 75 - 45 - 40 - 30 - 5 * ch_Teki1_1_Rt1_3(55)
                End If
                If Kazu1 >= 144 And Kazu1 <= 179 Then
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 45 - 45 - 40 - 1.5 * ch_Teki1_1_Rt1_2(55) - 3 * ch_Teki1_1_Rt1_3(55) + 55 - 50
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 75 - 45 - 40 - 30 - 5 * ch_Teki1_1_Rt1_3(55)
                End If
            End If
            ' For m_Back_No 8 all 180 slots start at one point, Px - 80 - 1.5*Rt1_2 and Py - 155 -
            ' 7.5*Rt1_3. Only the heading set below tells the groups apart.
            If m_Back_No = 8 Then
                ch_Teki1_1_55_V36_BW5_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 10 - 50 - 40 - 1.5 * ch_Teki1_1_Rt1_2(55) + 20
                ch_Teki1_1_55_V36_BW5_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 85 - 50 - 20 - 7.5 * ch_Teki1_1_Rt1_3(55)
            End If
            If m_Back_No = 9 Then
                ' For m_Back_No 9, slots 0 to 71 start at Px - 75 - 4.5*Rt1_2 and Py - 245 -
                ' 6*Rt1_3. Slots 72 to 179 start at Px - 135 - 4.5*Rt1_2 - 5*Rt1_3 and Py - 245 -
                ' 5*Rt1_3.
                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 10 - 55 - 30 - 30 + 30 - 4.5 * ch_Teki1_1_Rt1_2(55) + 20
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 95 - 55 - 55 - 40 - 6 * ch_Teki1_1_Rt1_3(55)
                End If
                If Kazu1 >= 36 And Kazu1 <= 71 Then
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 10 - 55 - 30 - 30 + 30 - 4.5 * ch_Teki1_1_Rt1_2(55) + 20
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 95 - 55 - 55 - 40 - 6 * ch_Teki1_1_Rt1_3(55)
                End If
                If Kazu1 >= 72 And Kazu1 <= 107 Then
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 55 - 55 - 30 - 30 + 30 - 4.5 * ch_Teki1_1_Rt1_2(55) - 5 * ch_Teki1_1_Rt1_3(55) + 65 - 60
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 95 - 55 - 55 - 40 - 5 * ch_Teki1_1_Rt1_3(55)
                End If
                If Kazu1 >= 108 And Kazu1 <= 143 Then
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 55 - 55 - 30 - 30 + 30 - 4.5 * ch_Teki1_1_Rt1_2(55) - 5 * ch_Teki1_1_Rt1_3(55) + 65 - 60
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 95 - 55 - 55 - 40 - 5 * ch_Teki1_1_Rt1_3(55)
                End If
                If Kazu1 >= 144 And Kazu1 <= 179 Then
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 55 - 55 - 30 - 30 + 30 - 4.5 * ch_Teki1_1_Rt1_2(55) - 5 * ch_Teki1_1_Rt1_3(55) + 65 - 60
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 95 - 55 - 55 - 40 - 5 * ch_Teki1_1_Rt1_3(55)
                End If
            End If
            ' Every slot gets speed 24 on both axes. For m_Back_No values other than 7, 8 and 9,
            ' neither the position nor dr is assigned, so the slot starts from whatever x, y and
            ' dr it already held, such as the parked point and 0 left by the init routine.
            If Kazu1 >= 0 And Kazu1 <= 179 Then
                ch_Teki1_1_55_V36_BW5_Val0_0_0_dx(Kazu1) = 24
                ch_Teki1_1_55_V36_BW5_Val0_0_0_dy(Kazu1) = 24
            End If

            ' Headings drop by 10 degrees per 36-slot group, from 280 degrees for slots 0 to 35
            ' down to 240 degrees for slots 144 to 179, converted to radians. For example, slot 50
            ' is in the second group and gets 270*π/180 = 1.5π.
            If m_Back_No = 7 Or m_Back_No = 8 Or m_Back_No = 9 Then
                If Kazu1 >= 0 And Kazu1 <= 179 Then
                    If Kazu1 >= 0 And Kazu1 <= 35 Then
                        ch_Teki1_1_55_V36_BW5_Val0_0_0_dr(Kazu1) = Math.PI * 280 / 180
                    End If
                    If Kazu1 >= 36 And Kazu1 <= 71 Then
                        ch_Teki1_1_55_V36_BW5_Val0_0_0_dr(Kazu1) = Math.PI * 270 / 180
                    End If
                    If Kazu1 >= 72 And Kazu1 <= 107 Then
                        ch_Teki1_1_55_V36_BW5_Val0_0_0_dr(Kazu1) = Math.PI * 260 / 180
                    End If
                    If Kazu1 >= 108 And Kazu1 <= 143 Then
                        ch_Teki1_1_55_V36_BW5_Val0_0_0_dr(Kazu1) = Math.PI * 250 / 180
                    End If
                    If Kazu1 >= 144 And Kazu1 <= 179 Then
                        ch_Teki1_1_55_V36_BW5_Val0_0_0_dr(Kazu1) = Math.PI * 240 / 180
                    End If
                End If
            End If

            ' The per-slot counters are cleared before the active flag is raised, so each launch
            ' starts its timers from 0 instead of from where a previous flight left them.
            ch_Teki1_1_55_V36_BW5_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_55_V36_BW5_Val0_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_55_V36_BW5_Val0_0_0_stf(Kazu1) = 0
            ch_Teki1_1_55_V36_BW5_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_55_V36_BW5_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_55_V36_BW5_Val0_0_0_active(Kazu1) = 1
        End If
    End Sub

End Class
