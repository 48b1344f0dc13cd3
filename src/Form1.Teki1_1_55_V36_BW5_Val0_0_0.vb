' Runs one 180-slot bullet pattern whose state sits in parallel arrays on the form.
' SetTeki1_1_55_V36_BW5_Val0_0_0 hands slots to PutTeki1_1_55_V36_BW5_Val0_0_0 in volleys of five
' on every second call. MoveTeki1_1_55_V36_BW5_Val0_0_0 steers each live slot along a heading that
' turns a full circle, retires it once it leaves a wide margin and tests it against the player's
' box. Set and Move share the _0_0 arrays, and Move only processes slots whose active flag is 1.
' InitTeki1_1_55_V36_BW5_Val0_0_1 parks and zeroes the companion _0_1 arrays.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	





    ''' <summary>
    ''' Meant to be called once per tick, and it returns before counting while m_Back_No is below 1.
    ''' Only even counts from 2 to 72 fire, so one cycle of 72 calls gives 36 volleys. Volley k, at
    ''' count 2k, passes slots k-1, k+35, k+71, k+107 and k+143. The five bullets of one volley are
    ''' therefore 36 slots apart, and the 36 volleys cover slots 0 to 179 exactly once per cycle.
    ''' </summary>
    Public Sub SetTeki1_1_55_V36_BW5_Val0_0_0()
                '    *** SetTeki1_1_55_V36_BW5_Val0_0_0 ***

        If m_Back_No < 1 Then Exit Sub

        ' This counter is the only clock for the pattern, so setting it to 0 elsewhere restarts
        ' the sequence at slots 0, 36, 72, 108 and 144.
        ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt += 1

        ' Count 2 is the first volley, with slots 0 + 36j for j = 0 to 4.
        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 2 Then

            PutTeki1_1_55_V36_BW5_Val0_0_0(0)
            PutTeki1_1_55_V36_BW5_Val0_0_0(36)
            PutTeki1_1_55_V36_BW5_Val0_0_0(72)
            PutTeki1_1_55_V36_BW5_Val0_0_0(108)
            PutTeki1_1_55_V36_BW5_Val0_0_0(144)

        End If

        ' Count 4 is volley 2, giving slots 1, 37, 73, 109 and 145.
        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 4 Then

            PutTeki1_1_55_V36_BW5_Val0_0_0(1)
            PutTeki1_1_55_V36_BW5_Val0_0_0(37)
            PutTeki1_1_55_V36_BW5_Val0_0_0(73)
            PutTeki1_1_55_V36_BW5_Val0_0_0(109)
            PutTeki1_1_55_V36_BW5_Val0_0_0(145)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 6 Then

            PutTeki1_1_55_V36_BW5_Val0_0_0(2)
            PutTeki1_1_55_V36_BW5_Val0_0_0(38)
            PutTeki1_1_55_V36_BW5_Val0_0_0(74)
            PutTeki1_1_55_V36_BW5_Val0_0_0(110)
            PutTeki1_1_55_V36_BW5_Val0_0_0(146)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 8 Then

            PutTeki1_1_55_V36_BW5_Val0_0_0(3)
            PutTeki1_1_55_V36_BW5_Val0_0_0(39)
            PutTeki1_1_55_V36_BW5_Val0_0_0(75)
            PutTeki1_1_55_V36_BW5_Val0_0_0(111)
            PutTeki1_1_55_V36_BW5_Val0_0_0(147)

        End If

        ' Worked example: count 10 is volley 5, so the first slot is 5 - 1 = 4 and the rest follow
        ' at +36 each, giving 40, 76, 112 and 148.
        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 10 Then


            PutTeki1_1_55_V36_BW5_Val0_0_0(4)
            PutTeki1_1_55_V36_BW5_Val0_0_0(40)
            PutTeki1_1_55_V36_BW5_Val0_0_0(76)
            PutTeki1_1_55_V36_BW5_Val0_0_0(112)
            PutTeki1_1_55_V36_BW5_Val0_0_0(148)


        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 12 Then

            PutTeki1_1_55_V36_BW5_Val0_0_0(5)
            PutTeki1_1_55_V36_BW5_Val0_0_0(41)
            PutTeki1_1_55_V36_BW5_Val0_0_0(77)
            PutTeki1_1_55_V36_BW5_Val0_0_0(113)
            PutTeki1_1_55_V36_BW5_Val0_0_0(149)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 14 Then

            PutTeki1_1_55_V36_BW5_Val0_0_0(6)
            PutTeki1_1_55_V36_BW5_Val0_0_0(42)
            PutTeki1_1_55_V36_BW5_Val0_0_0(78)
            PutTeki1_1_55_V36_BW5_Val0_0_0(114)
            PutTeki1_1_55_V36_BW5_Val0_0_0(150)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 16 Then


            PutTeki1_1_55_V36_BW5_Val0_0_0(7)
            PutTeki1_1_55_V36_BW5_Val0_0_0(43)
            PutTeki1_1_55_V36_BW5_Val0_0_0(79)
            PutTeki1_1_55_V36_BW5_Val0_0_0(115)
            PutTeki1_1_55_V36_BW5_Val0_0_0(151)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 18 Then


            PutTeki1_1_55_V36_BW5_Val0_0_0(8)
            PutTeki1_1_55_V36_BW5_Val0_0_0(44)
            PutTeki1_1_55_V36_BW5_Val0_0_0(80)
            PutTeki1_1_55_V36_BW5_Val0_0_0(116)
            PutTeki1_1_55_V36_BW5_Val0_0_0(152)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 20 Then


            PutTeki1_1_55_V36_BW5_Val0_0_0(9)
            PutTeki1_1_55_V36_BW5_Val0_0_0(45)
            PutTeki1_1_55_V36_BW5_Val0_0_0(81)
            PutTeki1_1_55_V36_BW5_Val0_0_0(117)
            PutTeki1_1_55_V36_BW5_Val0_0_0(153)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 22 Then


            PutTeki1_1_55_V36_BW5_Val0_0_0(10)
            PutTeki1_1_55_V36_BW5_Val0_0_0(46)
            PutTeki1_1_55_V36_BW5_Val0_0_0(82)
            PutTeki1_1_55_V36_BW5_Val0_0_0(118)
            PutTeki1_1_55_V36_BW5_Val0_0_0(154)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 24 Then


            PutTeki1_1_55_V36_BW5_Val0_0_0(11)
            PutTeki1_1_55_V36_BW5_Val0_0_0(47)
            PutTeki1_1_55_V36_BW5_Val0_0_0(83)
            PutTeki1_1_55_V36_BW5_Val0_0_0(119)
            PutTeki1_1_55_V36_BW5_Val0_0_0(155)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 26 Then


            PutTeki1_1_55_V36_BW5_Val0_0_0(12)
            PutTeki1_1_55_V36_BW5_Val0_0_0(48)
            PutTeki1_1_55_V36_BW5_Val0_0_0(84)
            PutTeki1_1_55_V36_BW5_Val0_0_0(120)
            PutTeki1_1_55_V36_BW5_Val0_0_0(156)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 28 Then


            PutTeki1_1_55_V36_BW5_Val0_0_0(13)
            PutTeki1_1_55_V36_BW5_Val0_0_0(49)
            PutTeki1_1_55_V36_BW5_Val0_0_0(85)
            PutTeki1_1_55_V36_BW5_Val0_0_0(121)
            PutTeki1_1_55_V36_BW5_Val0_0_0(157)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 30 Then


            PutTeki1_1_55_V36_BW5_Val0_0_0(14)
            PutTeki1_1_55_V36_BW5_Val0_0_0(50)
            PutTeki1_1_55_V36_BW5_Val0_0_0(86)
            PutTeki1_1_55_V36_BW5_Val0_0_0(122)
            PutTeki1_1_55_V36_BW5_Val0_0_0(158)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 32 Then

            PutTeki1_1_55_V36_BW5_Val0_0_0(15)
            PutTeki1_1_55_V36_BW5_Val0_0_0(51)
            PutTeki1_1_55_V36_BW5_Val0_0_0(87)
            PutTeki1_1_55_V36_BW5_Val0_0_0(123)
            PutTeki1_1_55_V36_BW5_Val0_0_0(159)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 34 Then


            PutTeki1_1_55_V36_BW5_Val0_0_0(16)
            PutTeki1_1_55_V36_BW5_Val0_0_0(52)
            PutTeki1_1_55_V36_BW5_Val0_0_0(88)
            PutTeki1_1_55_V36_BW5_Val0_0_0(124)
            PutTeki1_1_55_V36_BW5_Val0_0_0(160)

        End If

        ' Count 36 is the middle volley of the cycle, starting at slot 17.
        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 36 Then


            PutTeki1_1_55_V36_BW5_Val0_0_0(17)
            PutTeki1_1_55_V36_BW5_Val0_0_0(53)
            PutTeki1_1_55_V36_BW5_Val0_0_0(89)
            PutTeki1_1_55_V36_BW5_Val0_0_0(125)
            PutTeki1_1_55_V36_BW5_Val0_0_0(161)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 38 Then


            PutTeki1_1_55_V36_BW5_Val0_0_0(18)
            PutTeki1_1_55_V36_BW5_Val0_0_0(54)
            PutTeki1_1_55_V36_BW5_Val0_0_0(90)
            PutTeki1_1_55_V36_BW5_Val0_0_0(126)
            PutTeki1_1_55_V36_BW5_Val0_0_0(162)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 40 Then


            PutTeki1_1_55_V36_BW5_Val0_0_0(19)
            PutTeki1_1_55_V36_BW5_Val0_0_0(55)
            PutTeki1_1_55_V36_BW5_Val0_0_0(91)
            PutTeki1_1_55_V36_BW5_Val0_0_0(127)
            PutTeki1_1_55_V36_BW5_Val0_0_0(163)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 42 Then


            PutTeki1_1_55_V36_BW5_Val0_0_0(20)
            PutTeki1_1_55_V36_BW5_Val0_0_0(56)
            PutTeki1_1_55_V36_BW5_Val0_0_0(92)
            PutTeki1_1_55_V36_BW5_Val0_0_0(128)
            PutTeki1_1_55_V36_BW5_Val0_0_0(164)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 44 Then


            PutTeki1_1_55_V36_BW5_Val0_0_0(21)
            PutTeki1_1_55_V36_BW5_Val0_0_0(57)
            PutTeki1_1_55_V36_BW5_Val0_0_0(93)
            PutTeki1_1_55_V36_BW5_Val0_0_0(129)
            PutTeki1_1_55_V36_BW5_Val0_0_0(165)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 46 Then

            PutTeki1_1_55_V36_BW5_Val0_0_0(22)
            PutTeki1_1_55_V36_BW5_Val0_0_0(58)
            PutTeki1_1_55_V36_BW5_Val0_0_0(94)
            PutTeki1_1_55_V36_BW5_Val0_0_0(130)
            PutTeki1_1_55_V36_BW5_Val0_0_0(166)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 48 Then

            PutTeki1_1_55_V36_BW5_Val0_0_0(23)
            PutTeki1_1_55_V36_BW5_Val0_0_0(59)
            PutTeki1_1_55_V36_BW5_Val0_0_0(95)
            PutTeki1_1_55_V36_BW5_Val0_0_0(131)
            PutTeki1_1_55_V36_BW5_Val0_0_0(167)


        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 50 Then

            PutTeki1_1_55_V36_BW5_Val0_0_0(24)
            PutTeki1_1_55_V36_BW5_Val0_0_0(60)
            PutTeki1_1_55_V36_BW5_Val0_0_0(96)
            PutTeki1_1_55_V36_BW5_Val0_0_0(132)
            PutTeki1_1_55_V36_BW5_Val0_0_0(168)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 52 Then

            PutTeki1_1_55_V36_BW5_Val0_0_0(25)
            PutTeki1_1_55_V36_BW5_Val0_0_0(61)
            PutTeki1_1_55_V36_BW5_Val0_0_0(97)
            PutTeki1_1_55_V36_BW5_Val0_0_0(133)
            PutTeki1_1_55_V36_BW5_Val0_0_0(169)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 54 Then

            PutTeki1_1_55_V36_BW5_Val0_0_0(26)
            PutTeki1_1_55_V36_BW5_Val0_0_0(62)
            PutTeki1_1_55_V36_BW5_Val0_0_0(98)
            PutTeki1_1_55_V36_BW5_Val0_0_0(134)
            PutTeki1_1_55_V36_BW5_Val0_0_0(170)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 56 Then

            PutTeki1_1_55_V36_BW5_Val0_0_0(27)
            PutTeki1_1_55_V36_BW5_Val0_0_0(63)
            PutTeki1_1_55_V36_BW5_Val0_0_0(99)
            PutTeki1_1_55_V36_BW5_Val0_0_0(135)
            PutTeki1_1_55_V36_BW5_Val0_0_0(171)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 58 Then

            PutTeki1_1_55_V36_BW5_Val0_0_0(28)
            PutTeki1_1_55_V36_BW5_Val0_0_0(64)
            PutTeki1_1_55_V36_BW5_Val0_0_0(100)
            PutTeki1_1_55_V36_BW5_Val0_0_0(136)
            PutTeki1_1_55_V36_BW5_Val0_0_0(172)


        End If


        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 60 Then


            PutTeki1_1_55_V36_BW5_Val0_0_0(29)
            PutTeki1_1_55_V36_BW5_Val0_0_0(65)
            PutTeki1_1_55_V36_BW5_Val0_0_0(101)
            PutTeki1_1_55_V36_BW5_Val0_0_0(137)
            PutTeki1_1_55_V36_BW5_Val0_0_0(173)


        End If


        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 62 Then


            PutTeki1_1_55_V36_BW5_Val0_0_0(30)
            PutTeki1_1_55_V36_BW5_Val0_0_0(66)
            PutTeki1_1_55_V36_BW5_Val0_0_0(102)
            PutTeki1_1_55_V36_BW5_Val0_0_0(138)
            PutTeki1_1_55_V36_BW5_Val0_0_0(174)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 64 Then


            PutTeki1_1_55_V36_BW5_Val0_0_0(31)
            PutTeki1_1_55_V36_BW5_Val0_0_0(67)
            PutTeki1_1_55_V36_BW5_Val0_0_0(103)
            PutTeki1_1_55_V36_BW5_Val0_0_0(139)
            PutTeki1_1_55_V36_BW5_Val0_0_0(175)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 66 Then


            PutTeki1_1_55_V36_BW5_Val0_0_0(32)
            PutTeki1_1_55_V36_BW5_Val0_0_0(68)
            PutTeki1_1_55_V36_BW5_Val0_0_0(104)
            PutTeki1_1_55_V36_BW5_Val0_0_0(140)
            PutTeki1_1_55_V36_BW5_Val0_0_0(176)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 68 Then


            PutTeki1_1_55_V36_BW5_Val0_0_0(33)
            PutTeki1_1_55_V36_BW5_Val0_0_0(69)
            PutTeki1_1_55_V36_BW5_Val0_0_0(105)
            PutTeki1_1_55_V36_BW5_Val0_0_0(141)
            PutTeki1_1_55_V36_BW5_Val0_0_0(177)

        End If

        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 70 Then


            PutTeki1_1_55_V36_BW5_Val0_0_0(34)
            PutTeki1_1_55_V36_BW5_Val0_0_0(70)
            PutTeki1_1_55_V36_BW5_Val0_0_0(106)
            PutTeki1_1_55_V36_BW5_Val0_0_0(142)
            PutTeki1_1_55_V36_BW5_Val0_0_0(178)

        End If

        ' The last volley starts at slot 35 and ends at 179, the top index that
        ' MoveTeki1_1_55_V36_BW5_Val0_0_0 loops over.
        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 72 Then


            PutTeki1_1_55_V36_BW5_Val0_0_0(35)
            PutTeki1_1_55_V36_BW5_Val0_0_0(71)
            PutTeki1_1_55_V36_BW5_Val0_0_0(107)
            PutTeki1_1_55_V36_BW5_Val0_0_0(143)
            PutTeki1_1_55_V36_BW5_Val0_0_0(179)

        End If

        ' This runs after the volley at 72, so the next call sees count 1 and does not fire, and
        ' the call after that fires slots 0, 36, 72, 108 and 144 again. Each slot is therefore
        ' handed to Put again 72 calls after its previous placement, whether or not its bullet has
        ' left. The >= also pulls back any count that was pushed above 72 from outside.
        If ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt >= 72 Then ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt = 0

    End Sub

    ''' <summary>
    ''' Per-tick update for slots 0 to 179. Inactive slots are skipped whole. Each active slot
    ''' turns, moves, is retired if it has left the margin, and is then hit-tested against the
    ''' player.
    ''' </summary>
    Public Sub MoveTeki1_1_55_V36_BW5_Val0_0_0()
        '    *** MoveTeki1_1_55_V36_BW5_Val0_0_0 ***

        For i As Integer = 0 To 179

            ' Only the value 1 counts as live, and any other value skips the slot for this tick.
            If ch_Teki1_1_55_V36_BW5_Val0_0_0_active(i) = 1 Then


                ' drt is the slot's tick age, and its value chooses the turn rate on the next
                ' three lines.
                ch_Teki1_1_55_V36_BW5_Val0_0_0_drt(i) += 1
                ' For the first 10 ticks the heading drops by 0.1π each tick, which is a half turn
                ' (π) in total, so the bullet swings sharply just after it appears.
                If (ch_Teki1_1_55_V36_BW5_Val0_0_0_drt(i) >= 1) And (ch_Teki1_1_55_V36_BW5_Val0_0_0_drt(i) <= 10) Then ch_Teki1_1_55_V36_BW5_Val0_0_0_dr(i) -= (Math.PI * 0.1)
                ' Ticks 11 to 100 apply 90 steps of π/90 (2 degrees each), which adds another π.
                ' By tick 100 the heading has turned a full 2π from where it started.
                If (ch_Teki1_1_55_V36_BW5_Val0_0_0_drt(i) >= 11) And (ch_Teki1_1_55_V36_BW5_Val0_0_0_drt(i) <= 100) Then ch_Teki1_1_55_V36_BW5_Val0_0_0_dr(i) -= (Math.PI / 90)
                ' Holding drt at 102 keeps it above 100, so neither turn branch fires again and
                ' the counter stops growing. From here on the bullet travels in a straight line.
                If ch_Teki1_1_55_V36_BW5_Val0_0_0_drt(i) >= 101 Then ch_Teki1_1_55_V36_BW5_Val0_0_0_drt(i) = 102

                ' dx and dy scale the two axes separately, so unequal values stretch the curve
                ' into an ellipse. With dr = 0 and dx = 3, x gains 3 this tick.
                ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) += (ch_Teki1_1_55_V36_BW5_Val0_0_0_dx(i)) * Math.Cos((0) + ch_Teki1_1_55_V36_BW5_Val0_0_0_dr(i))
                ' For example, a heading of -π/2 gives a sine of -1, so y falls by dy this tick.
                ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) += (ch_Teki1_1_55_V36_BW5_Val0_0_0_dy(i)) * Math.Sin((0) + ch_Teki1_1_55_V36_BW5_Val0_0_0_dr(i))


                ' Allows a 1000-unit margin on every side of 0..Screen_Width by 0..Screen_Height before a bullet is
                ' dropped.
                If (ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) <= -1000) Or _
                   (ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) >= (Screen_Width + 1000)) Or _
                   (ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) <= -1000) Or _
                   (ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) >= (Screen_Height + 1000)) Then

                    ' The parked x is past Screen_Width + 1000. Because active is also cleared, the slot
                    ' is skipped until it is placed again.
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) = (Screen_Width + 2550)
                    ' The "/" here yields a Double that is rounded to Integer. For example, Screen_Height =
                    ' 480 gives 235.
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) = ((Screen_Height - 10) / 2)
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_dx(i) = 0 'X移動量-->0
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_dy(i) = 0 'Y移動量-->0
                    ' Clearing active makes the loop skip this slot from the next tick on. The hit
                    ' test below still runs this tick, using the parked position.
                    ch_Teki1_1_55_V36_BW5_Val0_0_0_active(i) = 0

                End If


                ' Only positive x is tested, so a bullet in the left margin (x from -1000 up to 0)
                ' cannot hit the player.
                If ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) > 0 Then

                    ' The test is skipped only when the player is not active and BonBon is already
                    ' nonzero.
                    If (ch_Jiki1_1_Active = 1) Or (ch_Jiki1_1_BonBon = 0) Then

                        ' The hit box is offset from the player's origin: x from Px+20 to Px+30
                        ' and y from Py+30 to Py+60. For example, Px = 100 and Py = 200 give a hit
                        ' for x 120..130 and y 230..260.
                        If (ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) >= (ch_Jiki1_1_Px + 20)) And (ch_Teki1_1_55_V36_BW5_Val0_0_0_x(i) <= (ch_Jiki1_1_Px + 30)) Then

                            If (ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) >= (ch_Jiki1_1_Py + 30)) And (ch_Teki1_1_55_V36_BW5_Val0_0_0_y(i) <= (ch_Jiki1_1_Py + 60)) Then

                                ' Only the flag is set here. The bullet stays active and keeps
                                ' moving, and a second hit in the same tick just sets the flag to
                                ' 1 again.
                                ch_Jiki1_1_BonBon = 1

                            End If

                        End If

                    End If

                End If


            End If

        Next

    End Sub

    ''' <summary>
    ''' Puts the 180 slots of the _0_1 arrays into the parked, idle state that a _0_0 bullet gets
    ''' when it leaves the margin, and zeroes the _0_1 counter. None of the _0_0 arrays used above
    ''' are touched.
    ''' </summary>
    Public Sub InitTeki1_1_55_V36_BW5_Val0_0_1()
        '    *** InitTeki1_1_55_V36_BW5_Val0_0_1 ***

        For i As Integer = 0 To 179

            ' The slot is parked past Screen_Width + 1000, outside the margin, at the same place a
            ' retired _0_0 bullet is put.
            ch_Teki1_1_55_V36_BW5_Val0_0_1_x(i) = (Screen_Width + 2550)
            ch_Teki1_1_55_V36_BW5_Val0_0_1_y(i) = ((Screen_Height - 10) / 2)
            ch_Teki1_1_55_V36_BW5_Val0_0_1_dx(i) = 0
            ch_Teki1_1_55_V36_BW5_Val0_0_1_dy(i) = 0
            ' The heading and its tick age both start at 0.
            ch_Teki1_1_55_V36_BW5_Val0_0_1_dr(i) = 0
            ch_Teki1_1_55_V36_BW5_Val0_0_1_drt(i) = 0
            ch_Teki1_1_55_V36_BW5_Val0_0_1_acnt(i) = 0
            ch_Teki1_1_55_V36_BW5_Val0_0_1_stf(i) = 0
            ch_Teki1_1_55_V36_BW5_Val0_0_1_bonbon(i) = 0
            ch_Teki1_1_55_V36_BW5_Val0_0_1_bonbon_cnt(i) = 0

            ' With active at 0 the slot reads as idle until something places it again.
            ch_Teki1_1_55_V36_BW5_Val0_0_1_active(i) = 0

        Next

        ' Restarts the _0_1 counter from 0.
        ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 0


    End Sub


End Class
