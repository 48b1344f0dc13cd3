' Spawns, moves and hit-tests 216 bullet slots, and paints a ship-selection picture onto a canvas.
' SetTeki1_1_55_V36_BW6_Val0_0_1 is called repeatedly and, on every second call, passes six slot
' indices spaced 36 apart to PutTeki1_1_55_V36_BW6_Val0_0_1. MoveTeki1_1_55_V36_BW6_Val0_0_1 then
' advances each slot whose active value is 1, turns its heading on a fixed tick schedule, parks it
' once it is far off screen, and sets ch_Jiki1_1_BonBon when it enters a small box offset from
' ch_Jiki1_1_Px and ch_Jiki1_1_Py. The spawner and the mover share the per-slot arrays indexed 0
' to 215, and the spawn counter is changed here only by SetTeki. DisplayJikiSelect1_1 stands apart
' from them and draws on a caller-supplied bitmap during a window of m_GameTime.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form








    ''' <summary>
    ''' Each call advances the counter by one, and only even counts from 2 to 72 fire. Count 2k
    ''' fires slots k-1, k+35, k+71, k+107, k+143 and k+179; for example, count 10 gives k = 5 and
    ''' slots 4, 40, 76, 112, 148 and 184. One cycle of 72 calls therefore passes each of the 216
    ''' slots, 0 to 215, to PutTeki1_1_55_V36_BW6_Val0_0_1 exactly once, in 36 groups of six.
    ''' </summary>
    Public Sub SetTeki1_1_55_V36_BW6_Val0_0_1()
        ' While m_Back_No is below 1 the counter is left untouched, so the spawn cycle pauses and
        ' later resumes where it stopped instead of restarting.
        If m_Back_No < 1 Then Exit Sub


        ' Because the counter is incremented before the tests, the first call after a reset
        ' reaches 1 and spawns nothing; odd counts are idle steps that put two calls between
        ' groups.
        ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt += 1
        ' Within each group the six indices are 36 apart, which fits the 6 by 36 = 216 slots that
        ' MoveTeki1_1_55_V36_BW6_Val0_0_1 walks.
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 2 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(0)
            PutTeki1_1_55_V36_BW6_Val0_0_1(36)
            PutTeki1_1_55_V36_BW6_Val0_0_1(72)
            PutTeki1_1_55_V36_BW6_Val0_0_1(108)
            PutTeki1_1_55_V36_BW6_Val0_0_1(144)
            PutTeki1_1_55_V36_BW6_Val0_0_1(180)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 4 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(1)
            PutTeki1_1_55_V36_BW6_Val0_0_1(37)
            PutTeki1_1_55_V36_BW6_Val0_0_1(73)
            PutTeki1_1_55_V36_BW6_Val0_0_1(109)
            PutTeki1_1_55_V36_BW6_Val0_0_1(145)
            PutTeki1_1_55_V36_BW6_Val0_0_1(181)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 6 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(2)
            PutTeki1_1_55_V36_BW6_Val0_0_1(38)
            PutTeki1_1_55_V36_BW6_Val0_0_1(74)
            PutTeki1_1_55_V36_BW6_Val0_0_1(110)
            PutTeki1_1_55_V36_BW6_Val0_0_1(146)
            PutTeki1_1_55_V36_BW6_Val0_0_1(182)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 8 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(3)
            PutTeki1_1_55_V36_BW6_Val0_0_1(39)
            PutTeki1_1_55_V36_BW6_Val0_0_1(75)
            PutTeki1_1_55_V36_BW6_Val0_0_1(111)
            PutTeki1_1_55_V36_BW6_Val0_0_1(147)
            PutTeki1_1_55_V36_BW6_Val0_0_1(183)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 10 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(4)
            PutTeki1_1_55_V36_BW6_Val0_0_1(40)
            PutTeki1_1_55_V36_BW6_Val0_0_1(76)
            PutTeki1_1_55_V36_BW6_Val0_0_1(112)
            PutTeki1_1_55_V36_BW6_Val0_0_1(148)
            PutTeki1_1_55_V36_BW6_Val0_0_1(184)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 12 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(5)
            PutTeki1_1_55_V36_BW6_Val0_0_1(41)
            PutTeki1_1_55_V36_BW6_Val0_0_1(77)
            PutTeki1_1_55_V36_BW6_Val0_0_1(113)
            PutTeki1_1_55_V36_BW6_Val0_0_1(149)
            PutTeki1_1_55_V36_BW6_Val0_0_1(185)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 14 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(6)
            PutTeki1_1_55_V36_BW6_Val0_0_1(42)
            PutTeki1_1_55_V36_BW6_Val0_0_1(78)
            PutTeki1_1_55_V36_BW6_Val0_0_1(114)
            PutTeki1_1_55_V36_BW6_Val0_0_1(150)
            PutTeki1_1_55_V36_BW6_Val0_0_1(186)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 16 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(7)
            PutTeki1_1_55_V36_BW6_Val0_0_1(43)
            PutTeki1_1_55_V36_BW6_Val0_0_1(79)
            PutTeki1_1_55_V36_BW6_Val0_0_1(115)
            PutTeki1_1_55_V36_BW6_Val0_0_1(151)
            PutTeki1_1_55_V36_BW6_Val0_0_1(187)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 18 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(8)
            PutTeki1_1_55_V36_BW6_Val0_0_1(44)
            PutTeki1_1_55_V36_BW6_Val0_0_1(80)
            PutTeki1_1_55_V36_BW6_Val0_0_1(116)
            PutTeki1_1_55_V36_BW6_Val0_0_1(152)
            PutTeki1_1_55_V36_BW6_Val0_0_1(188)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 20 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(9)
            PutTeki1_1_55_V36_BW6_Val0_0_1(45)
            PutTeki1_1_55_V36_BW6_Val0_0_1(81)
            PutTeki1_1_55_V36_BW6_Val0_0_1(117)
            PutTeki1_1_55_V36_BW6_Val0_0_1(153)
            PutTeki1_1_55_V36_BW6_Val0_0_1(189)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 22 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(10)
            PutTeki1_1_55_V36_BW6_Val0_0_1(46)
            PutTeki1_1_55_V36_BW6_Val0_0_1(82)
            PutTeki1_1_55_V36_BW6_Val0_0_1(118)
            PutTeki1_1_55_V36_BW6_Val0_0_1(154)
            PutTeki1_1_55_V36_BW6_Val0_0_1(190)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 24 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(11)
            PutTeki1_1_55_V36_BW6_Val0_0_1(47)
            PutTeki1_1_55_V36_BW6_Val0_0_1(83)
            PutTeki1_1_55_V36_BW6_Val0_0_1(119)
            PutTeki1_1_55_V36_BW6_Val0_0_1(155)
            PutTeki1_1_55_V36_BW6_Val0_0_1(191)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 26 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(12)
            PutTeki1_1_55_V36_BW6_Val0_0_1(48)
            PutTeki1_1_55_V36_BW6_Val0_0_1(84)
            PutTeki1_1_55_V36_BW6_Val0_0_1(120)
            PutTeki1_1_55_V36_BW6_Val0_0_1(156)
            PutTeki1_1_55_V36_BW6_Val0_0_1(192)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 28 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(13)
            PutTeki1_1_55_V36_BW6_Val0_0_1(49)
            PutTeki1_1_55_V36_BW6_Val0_0_1(85)
            PutTeki1_1_55_V36_BW6_Val0_0_1(121)
            PutTeki1_1_55_V36_BW6_Val0_0_1(157)
            PutTeki1_1_55_V36_BW6_Val0_0_1(193)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 30 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(14)
            PutTeki1_1_55_V36_BW6_Val0_0_1(50)
            PutTeki1_1_55_V36_BW6_Val0_0_1(86)
            PutTeki1_1_55_V36_BW6_Val0_0_1(122)
            PutTeki1_1_55_V36_BW6_Val0_0_1(158)
            PutTeki1_1_55_V36_BW6_Val0_0_1(194)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 32 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(15)
            PutTeki1_1_55_V36_BW6_Val0_0_1(51)
            PutTeki1_1_55_V36_BW6_Val0_0_1(87)
            PutTeki1_1_55_V36_BW6_Val0_0_1(123)
            PutTeki1_1_55_V36_BW6_Val0_0_1(159)
            PutTeki1_1_55_V36_BW6_Val0_0_1(195)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 34 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(16)
            PutTeki1_1_55_V36_BW6_Val0_0_1(52)
            PutTeki1_1_55_V36_BW6_Val0_0_1(88)
            PutTeki1_1_55_V36_BW6_Val0_0_1(124)
            PutTeki1_1_55_V36_BW6_Val0_0_1(160)
            PutTeki1_1_55_V36_BW6_Val0_0_1(196)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 36 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(17)
            PutTeki1_1_55_V36_BW6_Val0_0_1(53)
            PutTeki1_1_55_V36_BW6_Val0_0_1(89)
            PutTeki1_1_55_V36_BW6_Val0_0_1(125)
            PutTeki1_1_55_V36_BW6_Val0_0_1(161)
            PutTeki1_1_55_V36_BW6_Val0_0_1(197)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 38 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(18)
            PutTeki1_1_55_V36_BW6_Val0_0_1(54)
            PutTeki1_1_55_V36_BW6_Val0_0_1(90)
            PutTeki1_1_55_V36_BW6_Val0_0_1(126)
            PutTeki1_1_55_V36_BW6_Val0_0_1(162)
            PutTeki1_1_55_V36_BW6_Val0_0_1(198)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 40 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(19)
            PutTeki1_1_55_V36_BW6_Val0_0_1(55)
            PutTeki1_1_55_V36_BW6_Val0_0_1(91)
            PutTeki1_1_55_V36_BW6_Val0_0_1(127)
            PutTeki1_1_55_V36_BW6_Val0_0_1(163)
            PutTeki1_1_55_V36_BW6_Val0_0_1(199)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 42 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(20)
            PutTeki1_1_55_V36_BW6_Val0_0_1(56)
            PutTeki1_1_55_V36_BW6_Val0_0_1(92)
            PutTeki1_1_55_V36_BW6_Val0_0_1(128)
            PutTeki1_1_55_V36_BW6_Val0_0_1(164)
            PutTeki1_1_55_V36_BW6_Val0_0_1(200)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 44 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(21)
            PutTeki1_1_55_V36_BW6_Val0_0_1(57)
            PutTeki1_1_55_V36_BW6_Val0_0_1(93)
            PutTeki1_1_55_V36_BW6_Val0_0_1(129)
            PutTeki1_1_55_V36_BW6_Val0_0_1(165)
            PutTeki1_1_55_V36_BW6_Val0_0_1(201)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 46 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(22)
            PutTeki1_1_55_V36_BW6_Val0_0_1(58)
            PutTeki1_1_55_V36_BW6_Val0_0_1(94)
            PutTeki1_1_55_V36_BW6_Val0_0_1(130)
            PutTeki1_1_55_V36_BW6_Val0_0_1(166)
            PutTeki1_1_55_V36_BW6_Val0_0_1(202)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 48 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(23)
            PutTeki1_1_55_V36_BW6_Val0_0_1(59)
            PutTeki1_1_55_V36_BW6_Val0_0_1(95)
            PutTeki1_1_55_V36_BW6_Val0_0_1(131)
            PutTeki1_1_55_V36_BW6_Val0_0_1(167)
            PutTeki1_1_55_V36_BW6_Val0_0_1(203)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 50 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(24)
            PutTeki1_1_55_V36_BW6_Val0_0_1(60)
            PutTeki1_1_55_V36_BW6_Val0_0_1(96)
            PutTeki1_1_55_V36_BW6_Val0_0_1(132)
            PutTeki1_1_55_V36_BW6_Val0_0_1(168)
            PutTeki1_1_55_V36_BW6_Val0_0_1(204)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 52 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(25)
            PutTeki1_1_55_V36_BW6_Val0_0_1(61)
            PutTeki1_1_55_V36_BW6_Val0_0_1(97)
            PutTeki1_1_55_V36_BW6_Val0_0_1(133)
            PutTeki1_1_55_V36_BW6_Val0_0_1(169)
            PutTeki1_1_55_V36_BW6_Val0_0_1(205)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 54 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(26)
            PutTeki1_1_55_V36_BW6_Val0_0_1(62)
            PutTeki1_1_55_V36_BW6_Val0_0_1(98)
            PutTeki1_1_55_V36_BW6_Val0_0_1(134)
            PutTeki1_1_55_V36_BW6_Val0_0_1(170)
            PutTeki1_1_55_V36_BW6_Val0_0_1(206)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 56 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(27)
            PutTeki1_1_55_V36_BW6_Val0_0_1(63)
            PutTeki1_1_55_V36_BW6_Val0_0_1(99)
            PutTeki1_1_55_V36_BW6_Val0_0_1(135)
            PutTeki1_1_55_V36_BW6_Val0_0_1(171)
            PutTeki1_1_55_V36_BW6_Val0_0_1(207)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 58 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(28)
            PutTeki1_1_55_V36_BW6_Val0_0_1(64)
            PutTeki1_1_55_V36_BW6_Val0_0_1(100)
            PutTeki1_1_55_V36_BW6_Val0_0_1(136)
            PutTeki1_1_55_V36_BW6_Val0_0_1(172)
            PutTeki1_1_55_V36_BW6_Val0_0_1(208)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 60 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(29)
            PutTeki1_1_55_V36_BW6_Val0_0_1(65)
            PutTeki1_1_55_V36_BW6_Val0_0_1(101)
            PutTeki1_1_55_V36_BW6_Val0_0_1(137)
            PutTeki1_1_55_V36_BW6_Val0_0_1(173)
            PutTeki1_1_55_V36_BW6_Val0_0_1(209)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 62 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(30)
            PutTeki1_1_55_V36_BW6_Val0_0_1(66)
            PutTeki1_1_55_V36_BW6_Val0_0_1(102)
            PutTeki1_1_55_V36_BW6_Val0_0_1(138)
            PutTeki1_1_55_V36_BW6_Val0_0_1(174)
            PutTeki1_1_55_V36_BW6_Val0_0_1(210)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 64 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(31)
            PutTeki1_1_55_V36_BW6_Val0_0_1(67)
            PutTeki1_1_55_V36_BW6_Val0_0_1(103)
            PutTeki1_1_55_V36_BW6_Val0_0_1(139)
            PutTeki1_1_55_V36_BW6_Val0_0_1(175)
            PutTeki1_1_55_V36_BW6_Val0_0_1(211)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 66 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(32)
            PutTeki1_1_55_V36_BW6_Val0_0_1(68)
            PutTeki1_1_55_V36_BW6_Val0_0_1(104)
            PutTeki1_1_55_V36_BW6_Val0_0_1(140)
            PutTeki1_1_55_V36_BW6_Val0_0_1(176)
            PutTeki1_1_55_V36_BW6_Val0_0_1(212)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 68 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(33)
            PutTeki1_1_55_V36_BW6_Val0_0_1(69)
            PutTeki1_1_55_V36_BW6_Val0_0_1(105)
            PutTeki1_1_55_V36_BW6_Val0_0_1(141)
            PutTeki1_1_55_V36_BW6_Val0_0_1(177)
            PutTeki1_1_55_V36_BW6_Val0_0_1(213)
        End If
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 70 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(34)
            PutTeki1_1_55_V36_BW6_Val0_0_1(70)
            PutTeki1_1_55_V36_BW6_Val0_0_1(106)
            PutTeki1_1_55_V36_BW6_Val0_0_1(142)
            PutTeki1_1_55_V36_BW6_Val0_0_1(178)
            PutTeki1_1_55_V36_BW6_Val0_0_1(214)
        End If
        ' The last group fires at count 72 and covers slots 35 to 215 in steps of 36, which
        ' completes the set.
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 72 Then
            PutTeki1_1_55_V36_BW6_Val0_0_1(35)
            PutTeki1_1_55_V36_BW6_Val0_0_1(71)
            PutTeki1_1_55_V36_BW6_Val0_0_1(107)
            PutTeki1_1_55_V36_BW6_Val0_0_1(143)
            PutTeki1_1_55_V36_BW6_Val0_0_1(179)
            PutTeki1_1_55_V36_BW6_Val0_0_1(215)
        End If
        ' The reset comes after the count-72 group has fired, so that group still runs. Using >=
        ' also pulls any larger count back to 0, and the next cycle starts again with slot 0 on
        ' count 2.
        If ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt >= 72 Then ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt = 0
    End Sub


    ''' <summary>
    ''' Advances each active slot by one tick. Its tick counter drt sets how far the heading dr
    ''' turns, x and y then step along that heading scaled by dx and dy, slots far outside the
    ''' screen are parked, and a slot inside the ship's box sets ch_Jiki1_1_BonBon. Slots whose
    ''' active value is not 1 are skipped entirely.
    ''' </summary>
    Public Sub MoveTeki1_1_55_V36_BW6_Val0_0_1()
        Dim I As Integer

        ' The upper bound 215 is the highest index SetTeki1_1_55_V36_BW6_Val0_0_1 passes, so every
        ' slot it spawns is visited on each call.
        For I = 0 To 215
            If ch_Teki1_1_55_V36_BW6_Val0_0_1_active(I) = 1 Then
                ' drt counts this slot's moves, and its value picks which turn rate below applies.
                ch_Teki1_1_55_V36_BW6_Val0_0_1_drt(I) += 1
                ' Ticks 1 to 10 each add 18 degrees in radians (about 0.314), so after tick 10 dr
                ' has grown by pi, a half-turn.
                If ch_Teki1_1_55_V36_BW6_Val0_0_1_drt(I) >= 1 And ch_Teki1_1_55_V36_BW6_Val0_0_1_drt(I) <= 10 Then
                    ch_Teki1_1_55_V36_BW6_Val0_0_1_dr(I) += ((Math.PI * 2) / 360) * 18
                End If
                ' Ticks 11 to 100 add 2 degrees each, and 90 ticks give another 180 degrees. By
                ' tick 100, dr is 2 pi larger than before tick 1, so the heading points the same
                ' way again.
                If ch_Teki1_1_55_V36_BW6_Val0_0_1_drt(I) >= 11 And ch_Teki1_1_55_V36_BW6_Val0_0_1_drt(I) <= 100 Then
                    ch_Teki1_1_55_V36_BW6_Val0_0_1_dr(I) += ((Math.PI * 2) / 360) * 2
                End If
                ' From tick 101 drt is pinned at 102, which falls outside both ranges above. The
                ' heading stops turning and the counter cannot grow without bound.
                If ch_Teki1_1_55_V36_BW6_Val0_0_1_drt(I) >= 101 Then
                    ch_Teki1_1_55_V36_BW6_Val0_0_1_drt(I) = 102
                End If
                ' The 0 * (...) term adds nothing, so the heading is dr alone. dx scales only the
                ' x step and dy only the y step; with dx = dy = 5 and dr at 18 degrees, x moves
                ' about 4.76 and y about 1.55.
                ch_Teki1_1_55_V36_BW6_Val0_0_1_x(I) += ch_Teki1_1_55_V36_BW6_Val0_0_1_dx(I) * Math.Cos((0 * ((Math.PI * 2) / 360)) + ch_Teki1_1_55_V36_BW6_Val0_0_1_dr(I))
                ch_Teki1_1_55_V36_BW6_Val0_0_1_y(I) += ch_Teki1_1_55_V36_BW6_Val0_0_1_dy(I) * Math.Sin((0 * ((Math.PI * 2) / 360)) + ch_Teki1_1_55_V36_BW6_Val0_0_1_dr(I))
                ' A bullet is dropped only once it is 1000 pixels beyond an edge of the Screen_Width by
                ' Screen_Height area. A path that leaves the area briefly and curls back therefore stays
                ' live.
                If ch_Teki1_1_55_V36_BW6_Val0_0_1_x(I) <= -1000 Or ch_Teki1_1_55_V36_BW6_Val0_0_1_x(I) >= Screen_Width + 1000 Or ch_Teki1_1_55_V36_BW6_Val0_0_1_y(I) <= -1000 Or ch_Teki1_1_55_V36_BW6_Val0_0_1_y(I) >= Screen_Height + 1000 Then
                    ' A parked slot sits at Screen_Width + 2550 with zero speed and active cleared, so
                    ' later passes skip it.
                    ch_Teki1_1_55_V36_BW6_Val0_0_1_x(I) = Screen_Width + 2550
                    ' / is floating division and the result is rounded into the Integer. With Screen_Height
                    ' = 480 this gives 235.
                    ch_Teki1_1_55_V36_BW6_Val0_0_1_y(I) = (Screen_Height - 10) / 2
                    ch_Teki1_1_55_V36_BW6_Val0_0_1_dx(I) = 0
                    ch_Teki1_1_55_V36_BW6_Val0_0_1_dy(I) = 0
                    ' Clearing active is what drops the slot from later passes; this pass still
                    ' runs the hit test below using the parked position.
                    ch_Teki1_1_55_V36_BW6_Val0_0_1_active(I) = 0
                End If
                ' Only slots with x above 0 are tested against the ship, so a slot at or left of x
                ' = 0 never hits.
                If ch_Teki1_1_55_V36_BW6_Val0_0_1_x(I) > 0 Then
                    ' The test runs when the ship is active or while BonBon is still 0; once
                    ' BonBon is 1 and ch_Jiki1_1_Active is not 1, it is skipped.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The box runs 10 pixels across, from Px + 20 to Px + 30, and 30 pixels
                        ' down, from Py + 30 to Py + 60, with both ends inclusive. A slot at x =
                        ' Px + 25, y = Py + 45 therefore hits.
                        If ch_Teki1_1_55_V36_BW6_Val0_0_1_x(I) >= (ch_Jiki1_1_Px + 20) And ch_Teki1_1_55_V36_BW6_Val0_0_1_x(I) <= (ch_Jiki1_1_Px + 30) Then
                            If ch_Teki1_1_55_V36_BW6_Val0_0_1_y(I) >= (ch_Jiki1_1_Py + 30) And ch_Teki1_1_55_V36_BW6_Val0_0_1_y(I) <= (ch_Jiki1_1_Py + 60) Then
                                ' Setting BonBon to 1 is the only effect of a hit here: the slot
                                ' stays active and keeps moving, and further hits set the same
                                ' value again.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' Draws the chosen ship's selection picture stretched over the whole Screen_Width by Screen_Height canvas.
    ''' </summary>
    Public Sub DisplayJikiSelect1_1(ByVal CanvasWork As Bitmap)
        ' Drawing happens only while m_GameTime is from 101 to 200 inclusive, which is 100 values;
        ' outside that window CanvasWork comes back unchanged.
        If m_GameTime >= 101 And m_GameTime <= 200 Then
            ' Ship number 1 draws PicJikiSelect01_02, number 2 draws PicJikiSelect01_01 and number
            ' 3 draws PicJikiSelect01_03; any other m_Jiki_No draws nothing.
            If m_Jiki_No = 1 Then
                Dim G As Graphics
                ' A Graphics is created from the caller's bitmap for this one draw and disposed
                ' straight after, so it does not outlive the call; the bitmap itself stays with
                ' the caller.
                G = Graphics.FromImage(CanvasWork)
                ' Passing a width and height to DrawImage scales the picture to fill the full
                ' canvas, whatever the image's own size.
                G.DrawImage(PicJikiSelect01_02.Image, 0, 0, Screen_Width, Screen_Height)
                G.Dispose()
                G = Nothing
            End If
            If m_Jiki_No = 2 Then
                Dim G As Graphics
                G = Graphics.FromImage(CanvasWork)
                G.DrawImage(PicJikiSelect01_01.Image, 0, 0, Screen_Width, Screen_Height)
                G.Dispose()
                G = Nothing
            End If
            If m_Jiki_No = 3 Then
                Dim G As Graphics
                G = Graphics.FromImage(CanvasWork)
                G.DrawImage(PicJikiSelect01_03.Image, 0, 0, Screen_Width, Screen_Height)
                G.Dispose()
                G = Nothing
            End If
        End If
    End Sub
End Class
