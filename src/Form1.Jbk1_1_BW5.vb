' Fires and moves a curving bullet pattern held in 180-slot parallel arrays on the form. Each call
' to the set routine advances a counter, and on every second count it requests five bullets, one
' in each 36-slot group. The move routine walks the active slots in turn: it advances each slot's
' turn timer, bends its angle, steps its position, parks it once it is far off the field, and
' raises ch_Jiki1_1_BonBon when it lands inside a box around ch_Jiki1_1_Px/Py. A second group is
' reset by its init routine, and its put routine then fills a free slot with position, speed and a
' launch angle chosen by slot group. The slots, counters, m_Back_No and the Jiki1_1 fields are
' shared form state read and written across these routines.
Partial Public Class Form1
    Inherits Form

    '――――────=≡≡≡ 自キャラ(Jiki1_1)の定義 ≡≡≡=────――――


    '――――────=≡≡≡ 敵キャラ(Teki1_1)の定義 ≡≡≡=────――――


    '――――────=≡≡≡ 自機弾(Jbk1_1)の定義 ≡≡≡=────――――

    '--- Jbk1_1_BW5_Val0_0_0 (0°)    --- 

    Public Sub SetJbk1_1_BW5_Val0_0_0()
        ' Returning before the increment freezes the counter while m_Back_No is below 1, so the
        ' pattern resumes where it stopped.
        If m_Back_No < 1 Then Return
        ' Odd counts match none of the tests below, so bursts come on every second call only.
        ch_Jbk1_1_BW5_Val0_0_0_cnt = ch_Jbk1_1_BW5_Val0_0_0_cnt + 1
        ' The burst at count 2*(j+1) uses slots j, j+36, j+72, j+108 and j+144. For example, count
        ' 10 gives j = 4, which requests slots 4, 40, 76, 112 and 148. Over counts 2 to 72, j runs
        ' 0 to 35, so each of the 180 slots is requested exactly once per cycle.
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 2 Then
            Call PutJbk1_1_BW5_Val0_0_0(0)
            Call PutJbk1_1_BW5_Val0_0_0(36)
            Call PutJbk1_1_BW5_Val0_0_0(72)
            Call PutJbk1_1_BW5_Val0_0_0(108)
            Call PutJbk1_1_BW5_Val0_0_0(144)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 4 Then
            Call PutJbk1_1_BW5_Val0_0_0(1)
            Call PutJbk1_1_BW5_Val0_0_0(37)
            Call PutJbk1_1_BW5_Val0_0_0(73)
            Call PutJbk1_1_BW5_Val0_0_0(109)
            Call PutJbk1_1_BW5_Val0_0_0(145)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 6 Then
            Call PutJbk1_1_BW5_Val0_0_0(2)
            Call PutJbk1_1_BW5_Val0_0_0(38)
            Call PutJbk1_1_BW5_Val0_0_0(74)
            Call PutJbk1_1_BW5_Val0_0_0(110)
            Call PutJbk1_1_BW5_Val0_0_0(146)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 8 Then
            Call PutJbk1_1_BW5_Val0_0_0(3)
            Call PutJbk1_1_BW5_Val0_0_0(39)
            Call PutJbk1_1_BW5_Val0_0_0(75)
            Call PutJbk1_1_BW5_Val0_0_0(111)
            Call PutJbk1_1_BW5_Val0_0_0(147)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 10 Then
            Call PutJbk1_1_BW5_Val0_0_0(4)
            Call PutJbk1_1_BW5_Val0_0_0(40)
            Call PutJbk1_1_BW5_Val0_0_0(76)
            Call PutJbk1_1_BW5_Val0_0_0(112)
            Call PutJbk1_1_BW5_Val0_0_0(148)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 12 Then
            Call PutJbk1_1_BW5_Val0_0_0(5)
            Call PutJbk1_1_BW5_Val0_0_0(41)
            Call PutJbk1_1_BW5_Val0_0_0(77)
            Call PutJbk1_1_BW5_Val0_0_0(113)
            Call PutJbk1_1_BW5_Val0_0_0(149)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 14 Then
            Call PutJbk1_1_BW5_Val0_0_0(6)
            Call PutJbk1_1_BW5_Val0_0_0(42)
            Call PutJbk1_1_BW5_Val0_0_0(78)
            Call PutJbk1_1_BW5_Val0_0_0(114)
            Call PutJbk1_1_BW5_Val0_0_0(150)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 16 Then
            Call PutJbk1_1_BW5_Val0_0_0(7)
            Call PutJbk1_1_BW5_Val0_0_0(43)
            Call PutJbk1_1_BW5_Val0_0_0(79)
            Call PutJbk1_1_BW5_Val0_0_0(115)
            Call PutJbk1_1_BW5_Val0_0_0(151)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 18 Then
            Call PutJbk1_1_BW5_Val0_0_0(8)
            Call PutJbk1_1_BW5_Val0_0_0(44)
            Call PutJbk1_1_BW5_Val0_0_0(80)
            Call PutJbk1_1_BW5_Val0_0_0(116)
            Call PutJbk1_1_BW5_Val0_0_0(152)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 20 Then
            Call PutJbk1_1_BW5_Val0_0_0(9)
            Call PutJbk1_1_BW5_Val0_0_0(45)
            Call PutJbk1_1_BW5_Val0_0_0(81)
            Call PutJbk1_1_BW5_Val0_0_0(117)
            Call PutJbk1_1_BW5_Val0_0_0(153)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 22 Then
            Call PutJbk1_1_BW5_Val0_0_0(10)
            Call PutJbk1_1_BW5_Val0_0_0(46)
            Call PutJbk1_1_BW5_Val0_0_0(82)
            Call PutJbk1_1_BW5_Val0_0_0(118)
            Call PutJbk1_1_BW5_Val0_0_0(154)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 24 Then
            Call PutJbk1_1_BW5_Val0_0_0(11)
            Call PutJbk1_1_BW5_Val0_0_0(47)
            Call PutJbk1_1_BW5_Val0_0_0(83)
            ' 119 fills slot 11+108 of this burst.
            Call PutJbk1_1_BW5_Val0_0_0(119)
            Call PutJbk1_1_BW5_Val0_0_0(155)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 26 Then
            Call PutJbk1_1_BW5_Val0_0_0(12)
            Call PutJbk1_1_BW5_Val0_0_0(48)
            Call PutJbk1_1_BW5_Val0_0_0(84)
            Call PutJbk1_1_BW5_Val0_0_0(120)
            Call PutJbk1_1_BW5_Val0_0_0(156)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 28 Then
            Call PutJbk1_1_BW5_Val0_0_0(13)
            Call PutJbk1_1_BW5_Val0_0_0(49)
            Call PutJbk1_1_BW5_Val0_0_0(85)
            Call PutJbk1_1_BW5_Val0_0_0(121)
            Call PutJbk1_1_BW5_Val0_0_0(157)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 30 Then
            Call PutJbk1_1_BW5_Val0_0_0(14)
            Call PutJbk1_1_BW5_Val0_0_0(50)
            Call PutJbk1_1_BW5_Val0_0_0(86)
            Call PutJbk1_1_BW5_Val0_0_0(122)
            Call PutJbk1_1_BW5_Val0_0_0(158)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 32 Then
            Call PutJbk1_1_BW5_Val0_0_0(15)
            Call PutJbk1_1_BW5_Val0_0_0(51)
            Call PutJbk1_1_BW5_Val0_0_0(87)
            Call PutJbk1_1_BW5_Val0_0_0(123)
            Call PutJbk1_1_BW5_Val0_0_0(159)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 34 Then
            Call PutJbk1_1_BW5_Val0_0_0(16)
            Call PutJbk1_1_BW5_Val0_0_0(52)
            Call PutJbk1_1_BW5_Val0_0_0(88)
            Call PutJbk1_1_BW5_Val0_0_0(124)
            ' 160 is slot 16+144 of this burst.
            Call PutJbk1_1_BW5_Val0_0_0(160)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 36 Then
            Call PutJbk1_1_BW5_Val0_0_0(17)
            Call PutJbk1_1_BW5_Val0_0_0(53)
            Call PutJbk1_1_BW5_Val0_0_0(89)
            Call PutJbk1_1_BW5_Val0_0_0(125)
            Call PutJbk1_1_BW5_Val0_0_0(161)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 38 Then
            Call PutJbk1_1_BW5_Val0_0_0(18)
            Call PutJbk1_1_BW5_Val0_0_0(54)
            Call PutJbk1_1_BW5_Val0_0_0(90)
            Call PutJbk1_1_BW5_Val0_0_0(126)
            Call PutJbk1_1_BW5_Val0_0_0(162)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 40 Then
            ' 19 is slot 19+0 of this burst.
            Call PutJbk1_1_BW5_Val0_0_0(19)
            Call PutJbk1_1_BW5_Val0_0_0(55)
            Call PutJbk1_1_BW5_Val0_0_0(91)
            Call PutJbk1_1_BW5_Val0_0_0(127)
            Call PutJbk1_1_BW5_Val0_0_0(163)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 42 Then
            Call PutJbk1_1_BW5_Val0_0_0(20)
            Call PutJbk1_1_BW5_Val0_0_0(56)
            Call PutJbk1_1_BW5_Val0_0_0(92)
            Call PutJbk1_1_BW5_Val0_0_0(128)
            Call PutJbk1_1_BW5_Val0_0_0(164)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 44 Then
            Call PutJbk1_1_BW5_Val0_0_0(21)
            Call PutJbk1_1_BW5_Val0_0_0(57)
            Call PutJbk1_1_BW5_Val0_0_0(93)
            Call PutJbk1_1_BW5_Val0_0_0(129)
            Call PutJbk1_1_BW5_Val0_0_0(165)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 46 Then
            Call PutJbk1_1_BW5_Val0_0_0(22)
            Call PutJbk1_1_BW5_Val0_0_0(58)
            Call PutJbk1_1_BW5_Val0_0_0(94)
            Call PutJbk1_1_BW5_Val0_0_0(130)
            Call PutJbk1_1_BW5_Val0_0_0(166)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 48 Then
            Call PutJbk1_1_BW5_Val0_0_0(23)
            ' 59 is slot 23+36 of this burst.
            Call PutJbk1_1_BW5_Val0_0_0(59)
            Call PutJbk1_1_BW5_Val0_0_0(95)
            Call PutJbk1_1_BW5_Val0_0_0(131)
            Call PutJbk1_1_BW5_Val0_0_0(167)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 50 Then
            Call PutJbk1_1_BW5_Val0_0_0(24)
            Call PutJbk1_1_BW5_Val0_0_0(60)
            Call PutJbk1_1_BW5_Val0_0_0(96)
            Call PutJbk1_1_BW5_Val0_0_0(132)
            Call PutJbk1_1_BW5_Val0_0_0(168)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 52 Then
            Call PutJbk1_1_BW5_Val0_0_0(25)
            Call PutJbk1_1_BW5_Val0_0_0(61)
            Call PutJbk1_1_BW5_Val0_0_0(97)
            Call PutJbk1_1_BW5_Val0_0_0(133)
            Call PutJbk1_1_BW5_Val0_0_0(169)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 54 Then
            Call PutJbk1_1_BW5_Val0_0_0(26)
            Call PutJbk1_1_BW5_Val0_0_0(62)
            Call PutJbk1_1_BW5_Val0_0_0(98)
            Call PutJbk1_1_BW5_Val0_0_0(134)
            Call PutJbk1_1_BW5_Val0_0_0(170)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 56 Then
            Call PutJbk1_1_BW5_Val0_0_0(27)
            Call PutJbk1_1_BW5_Val0_0_0(63)
            ' 99 is slot 27+72 of this burst.
            Call PutJbk1_1_BW5_Val0_0_0(99)
            Call PutJbk1_1_BW5_Val0_0_0(135)
            Call PutJbk1_1_BW5_Val0_0_0(171)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 58 Then
            Call PutJbk1_1_BW5_Val0_0_0(28)
            ' 64 is slot 28+36 of this burst.
            Call PutJbk1_1_BW5_Val0_0_0(64)
            Call PutJbk1_1_BW5_Val0_0_0(100)
            Call PutJbk1_1_BW5_Val0_0_0(136)
            Call PutJbk1_1_BW5_Val0_0_0(172)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 60 Then
            Call PutJbk1_1_BW5_Val0_0_0(29)
            Call PutJbk1_1_BW5_Val0_0_0(65)
            Call PutJbk1_1_BW5_Val0_0_0(101)
            Call PutJbk1_1_BW5_Val0_0_0(137)
            Call PutJbk1_1_BW5_Val0_0_0(173)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 62 Then
            Call PutJbk1_1_BW5_Val0_0_0(30)
            Call PutJbk1_1_BW5_Val0_0_0(66)
            Call PutJbk1_1_BW5_Val0_0_0(102)
            Call PutJbk1_1_BW5_Val0_0_0(138)
            Call PutJbk1_1_BW5_Val0_0_0(174)
        End If
        ' This burst fires at count 64.
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 64 Then
            Call PutJbk1_1_BW5_Val0_0_0(31)
            Call PutJbk1_1_BW5_Val0_0_0(67)
            Call PutJbk1_1_BW5_Val0_0_0(103)
            Call PutJbk1_1_BW5_Val0_0_0(139)
            Call PutJbk1_1_BW5_Val0_0_0(175)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 66 Then
            Call PutJbk1_1_BW5_Val0_0_0(32)
            Call PutJbk1_1_BW5_Val0_0_0(68)
            Call PutJbk1_1_BW5_Val0_0_0(104)
            Call PutJbk1_1_BW5_Val0_0_0(140)
            Call PutJbk1_1_BW5_Val0_0_0(176)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 68 Then
            Call PutJbk1_1_BW5_Val0_0_0(33)
            Call PutJbk1_1_BW5_Val0_0_0(69)
            Call PutJbk1_1_BW5_Val0_0_0(105)
            Call PutJbk1_1_BW5_Val0_0_0(141)
            Call PutJbk1_1_BW5_Val0_0_0(177)
        End If
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 70 Then
            Call PutJbk1_1_BW5_Val0_0_0(34)
            Call PutJbk1_1_BW5_Val0_0_0(70)
            Call PutJbk1_1_BW5_Val0_0_0(106)
            Call PutJbk1_1_BW5_Val0_0_0(142)
            Call PutJbk1_1_BW5_Val0_0_0(178)
        End If
        ' This is the last burst of the cycle, with j = 35; counts 73 up to 182 fire nothing.
        If ch_Jbk1_1_BW5_Val0_0_0_cnt = 72 Then
            Call PutJbk1_1_BW5_Val0_0_0(35)
            Call PutJbk1_1_BW5_Val0_0_0(71)
            Call PutJbk1_1_BW5_Val0_0_0(107)
            Call PutJbk1_1_BW5_Val0_0_0(143)
            Call PutJbk1_1_BW5_Val0_0_0(179)
        End If
        ' The reset happens at 182, and the next call makes the count 1. A cycle is therefore 182
        ' calls long: 36 bursts in the first 72 calls, then 110 idle calls.
        If 181 < ch_Jbk1_1_BW5_Val0_0_0_cnt Then ch_Jbk1_1_BW5_Val0_0_0_cnt = 0
    End Sub

    ''' <summary>
    ''' For each active slot, the steps run in this order: turn-timer update, angle change, position
    ''' step, off-field clearing, then the hit test. Slots with active other than 1 are skipped
    ''' entirely.
    ''' </summary>
    Public Sub MoveJbk1_1_BW5_Val0_0_0()
        For lp_i As Integer = 0 To 179
            If ch_Jbk1_1_BW5_Val0_0_0_active(lp_i) = 1 Then
                ch_Jbk1_1_BW5_Val0_0_0_drt(lp_i) = ch_Jbk1_1_BW5_Val0_0_0_drt(lp_i) + 1
                ' During the first 10 calls of a bullet's flight, the angle grows by PI/10 each
                ' call, which is a half turn (PI) in total. VB And evaluates both sides here.
                If 1 <= ch_Jbk1_1_BW5_Val0_0_0_drt(lp_i) And ch_Jbk1_1_BW5_Val0_0_0_drt(lp_i) <= 10 Then
                    ch_Jbk1_1_BW5_Val0_0_0_dr(lp_i) = ch_Jbk1_1_BW5_Val0_0_0_dr(lp_i) + Math.PI / 10
                End If
                ' Calls 11 to 100 add PI/180 each, 90 steps in all, giving another PI/2. The
                ' bullet therefore ends 1.5*PI away from its launch angle.
                If 11 <= ch_Jbk1_1_BW5_Val0_0_0_drt(lp_i) And ch_Jbk1_1_BW5_Val0_0_0_drt(lp_i) <= 100 Then
                    ch_Jbk1_1_BW5_Val0_0_0_dr(lp_i) = ch_Jbk1_1_BW5_Val0_0_0_dr(lp_i) + Math.PI / 180
                End If
                ' Pinning drt at 102 means the next call's increment gives 103, which is pulled
                ' back again. drt never re-enters either turning range, so the angle stays fixed
                ' from then on, and the timer cannot keep growing.
                If ch_Jbk1_1_BW5_Val0_0_0_drt(lp_i) >= 101 Then
                    ch_Jbk1_1_BW5_Val0_0_0_drt(lp_i) = 102
                End If
                ' CInt rounds each step to the nearest integer, with halves going to even, so tiny
                ' components vanish. For example, dx 24 at dr 0.5*PI gives 24*cos ≈ 1.5e-15, which
                ' rounds to 0, while the y step below is 24. Because of the rounding, the per-call
                ' step never carries a fraction forward. The "0 +" term adds nothing to the angle.
                ch_Jbk1_1_BW5_Val0_0_0_x(lp_i) = ch_Jbk1_1_BW5_Val0_0_0_x(lp_i) + CInt(ch_Jbk1_1_BW5_Val0_0_0_dx(lp_i) * Math.Cos(0 + ch_Jbk1_1_BW5_Val0_0_0_dr(lp_i)))
                ' Uses the same angle as x, but with Sin and dy, so dx and dy scale the two axes
                ' independently.
                ch_Jbk1_1_BW5_Val0_0_0_y(lp_i) = ch_Jbk1_1_BW5_Val0_0_0_y(lp_i) + CInt(ch_Jbk1_1_BW5_Val0_0_0_dy(lp_i) * Math.Sin(0 + ch_Jbk1_1_BW5_Val0_0_0_dr(lp_i)))
                ' A bullet is cleared only once it is 1000 pixels outside 0..Screen_Width or 0..Screen_Height, so a
                ' curving bullet may leave the field and return.
                If ch_Jbk1_1_BW5_Val0_0_0_x(lp_i) <= -1000 Or ch_Jbk1_1_BW5_Val0_0_0_x(lp_i) >= Screen_Width + 1000 Or ch_Jbk1_1_BW5_Val0_0_0_y(lp_i) <= -1000 Or ch_Jbk1_1_BW5_Val0_0_0_y(lp_i) >= Screen_Height + 1000 Then
                    ' The parked position is far right at mid-height; for example, Screen_Height of 480
                    ' gives y 235. Setting active to 0 frees the slot.
                    ch_Jbk1_1_BW5_Val0_0_0_x(lp_i) = Screen_Width + 2550
                    ch_Jbk1_1_BW5_Val0_0_0_y(lp_i) = CInt((Screen_Height - 10) / 2)
                    ch_Jbk1_1_BW5_Val0_0_0_dx(lp_i) = 0
                    ch_Jbk1_1_BW5_Val0_0_0_dy(lp_i) = 0
                    ch_Jbk1_1_BW5_Val0_0_0_active(lp_i) = 0
                End If
                If ch_Jbk1_1_BW5_Val0_0_0_x(lp_i) > 0 Then
                    ' Or evaluates both sides. The test runs while ch_Jiki1_1_Active is 1, or
                    ' while BonBon is still 0; once BonBon is 1, further hits register only if
                    ' Active is 1.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The hit box is inclusive: 11 pixels wide (Px+20 to Px+30) and 31 pixels
                        ' tall (Py+30 to Py+60). For example, with Px 100 and Py 200, a bullet at
                        ' (125, 240) is inside.
                        If ch_Jbk1_1_BW5_Val0_0_0_x(lp_i) >= ch_Jiki1_1_Px + 20 And ch_Jbk1_1_BW5_Val0_0_0_x(lp_i) <= ch_Jiki1_1_Px + 30 Then
                            If ch_Jbk1_1_BW5_Val0_0_0_y(lp_i) >= ch_Jiki1_1_Py + 30 And ch_Jbk1_1_BW5_Val0_0_0_y(lp_i) <= ch_Jiki1_1_Py + 60 Then
                                ' Only the flag is set; the bullet stays active, keeps moving and
                                ' may set the flag again on later calls.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next


    End Sub

    '--- Jbk1_1_BW5_Val0_0_1 (0°)    --- 
    ''' <summary>
    ''' Parks all 180 slots at zero speed with active 0, then restarts the burst counter. Every
    ''' array must hold 180 elements.
    ''' </summary>
    Public Sub InitJbk1_1_BW5_Val0_0_1()
        For lp_i As Integer = 0 To 179
            ' This is the same parking spot the move routine uses for cleared bullets, so an
            ' unfired slot sits well to the right of the field.
            ch_Jbk1_1_BW5_Val0_0_1_x(lp_i) = Screen_Width + 2550
            ch_Jbk1_1_BW5_Val0_0_1_y(lp_i) = CInt((Screen_Height - 10) / 2)
            ch_Jbk1_1_BW5_Val0_0_1_dx(lp_i) = 0
            ch_Jbk1_1_BW5_Val0_0_1_dy(lp_i) = 0
            ' A slot that has not been fired since this reset keeps angle 0 if the put routine
            ' leaves its angle unassigned, as it does when m_Back_No is not 9.
            ch_Jbk1_1_BW5_Val0_0_1_dr(lp_i) = 0
            ch_Jbk1_1_BW5_Val0_0_1_drt(lp_i) = 0
            ch_Jbk1_1_BW5_Val0_0_1_acnt(lp_i) = 0
            ch_Jbk1_1_BW5_Val0_0_1_stf(lp_i) = 0
            ch_Jbk1_1_BW5_Val0_0_1_bonbon(lp_i) = 0
            ch_Jbk1_1_BW5_Val0_0_1_bonbon_cnt(lp_i) = 0
            ch_Jbk1_1_BW5_Val0_0_1_active(lp_i) = 0
        Next
        ch_Jbk1_1_BW5_Val0_0_1_cnt = 0
    End Sub

    ''' <summary>
    ''' Kazu1 is the slot index. Its 36-slot group (0–35, 36–71, 72–107, 108–143, 144–179) selects
    ''' the launch angle below.
    ''' </summary>
    Public Sub PutJbk1_1_BW5_Val0_0_1(ByVal Kazu1 As Integer)
        ' Only a free slot is filled. A request for a slot whose bullet is still in flight is
        ' ignored, so that bullet is neither restarted nor moved.
        If ch_Jbk1_1_BW5_Val0_0_1_active(Kazu1) = 0 Then
            If m_Back_No = 9 Then
                ' The constants sum to +180, giving x = Px + 180 + 2*ch_Jbk1_1_Rt1_3. For example,
                ' Px 100 and Rt1_3 5 give x 290.
                ch_Jbk1_1_BW5_Val0_0_1_x(Kazu1) = ch_Jbk1_1_Px - 75 + 65 + 40 + 2 * ch_Jbk1_1_Rt1_3 + 170 - 20
                ' The constants sum to +125, giving y = Py + 125 + 2*Rt1_3. With Py 200 and Rt1_3
                ' 5, y is 335. When m_Back_No is not 9, neither coordinate is assigned and both
                ' keep the slot's earlier values.
                ch_Jbk1_1_BW5_Val0_0_1_y(Kazu1) = ch_Jbk1_1_Py - 75 + 10 + 40 + 2 * ch_Jbk1_1_Rt1_3 + 170 - 20
            End If
            If 0 <= Kazu1 And Kazu1 <= 179 Then
                ' Every slot in range gets the same speed of 24 on both axes. The direction comes
                ' from dr alone.
                ch_Jbk1_1_BW5_Val0_0_1_dx(Kazu1) = 24
                ch_Jbk1_1_BW5_Val0_0_1_dy(Kazu1) = 24
            End If
            ' The angle is assigned only when m_Back_No is 9; otherwise dr keeps whatever the slot
            ' last held.
            If m_Back_No = 9 Then
                If 0 <= Kazu1 And Kazu1 <= 179 Then
                    ' The five group angles start at 0.5*PI (about 1.5708) and fall in equal steps
                    ' of about 0.1745 down to 0.8727. For example, slot 100 falls in 72–107 and
                    ' gets 1.2217304763960306.
                    If 0 <= Kazu1 And Kazu1 <= 35 Then
                        ch_Jbk1_1_BW5_Val0_0_1_dr(Kazu1) = 0.5 * Math.PI
                    End If
                    If 36 <= Kazu1 And Kazu1 <= 71 Then
                        ch_Jbk1_1_BW5_Val0_0_1_dr(Kazu1) = 1.3962634015954636
                    End If
                    If 72 <= Kazu1 And Kazu1 <= 107 Then
                        ch_Jbk1_1_BW5_Val0_0_1_dr(Kazu1) = 1.2217304763960306
                    End If
                    If 108 <= Kazu1 And Kazu1 <= 143 Then
                        ch_Jbk1_1_BW5_Val0_0_1_dr(Kazu1) = 1.0471975511965976
                    End If
                    If 144 <= Kazu1 And Kazu1 <= 179 Then
                        ch_Jbk1_1_BW5_Val0_0_1_dr(Kazu1) = 0.8726646259971648
                    End If
                End If
            End If
            ' Clearing drt and the other per-shot counters makes each new bullet start its timing
            ' from zero, rather than continuing from the slot's previous shot.
            ch_Jbk1_1_BW5_Val0_0_1_drt(Kazu1) = 0
            ch_Jbk1_1_BW5_Val0_0_1_acnt(Kazu1) = 0
            ch_Jbk1_1_BW5_Val0_0_1_stf(Kazu1) = 0
            ch_Jbk1_1_BW5_Val0_0_1_bonbon(Kazu1) = 0
            ch_Jbk1_1_BW5_Val0_0_1_bonbon_cnt(Kazu1) = 0
            ' active is set last. It marks the slot busy, so the check at the top refuses it until
            ' something sets active back to 0.
            ch_Jbk1_1_BW5_Val0_0_1_active(Kazu1) = 1
        End If
    End Sub


End Class
