' Runs 144-slot bullet sets kept in parallel arrays on the form. SetJbk1_1_BW4_Val0_0_0 hands out
' slots four at a time on a fixed count schedule. MoveJbk1_1_BW4_Val0_0_0 curls each live bullet,
' recycles it when it passes a margin around the screen, and tests it against the player's box. A
' second set of 144 slots has its own reset routine, InitJbk1_1_BW4_Val0_0_1, and launch routine,
' PutJbk1_1_BW4_Val0_0_1. A slot is live while its active flag is 1. Launching sets the flag, and
' recycling clears it and parks the slot at Screen_Width + 2550 with zero speed, the same state
' the reset gives. Each call to the schedule or move routine advances one step, so all timing is
' counted in calls.
Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    '****************************************
    '処理名：　博物管
    '****************************************

#Region "博物管"

    'コメント(博5)
    'ビームライフルU

    'コメント(博6)
    Public Sub SetJbk1_1_BW4_Val0_0_0()

        ' While m_Back_No is below 1 the counter is not advanced, so the volley schedule pauses
        ' and resumes where it stopped rather than restarting.
        If m_Back_No >= 1 Then
            'コメント(博7)
            'タマの設定
            ch_Jbk1_1_BW4_Val0_0_0_cnt += 1
            ' Volleys fire on even counts 2 through 72, 36 volleys in all. The volley at count c
            ' uses slot k = c / 2 - 1 and also k + 36, k + 72 and k + 108, one slot from each
            ' quarter of the 144. For example, count 2 uses 0, 36, 72 and 108, and count 72 uses
            ' 35, 71, 107 and 143, so one pass hands out every slot exactly once.
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 2) Then
                Call PutJbk1_1_BW4_Val0_0_0(0)
                Call PutJbk1_1_BW4_Val0_0_0(36)
                Call PutJbk1_1_BW4_Val0_0_0(72)
                Call PutJbk1_1_BW4_Val0_0_0(108)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 4) Then
                Call PutJbk1_1_BW4_Val0_0_0(1)
                Call PutJbk1_1_BW4_Val0_0_0(37)
                Call PutJbk1_1_BW4_Val0_0_0(73)
                Call PutJbk1_1_BW4_Val0_0_0(109)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 6) Then
                Call PutJbk1_1_BW4_Val0_0_0(2)
                Call PutJbk1_1_BW4_Val0_0_0(38)
                Call PutJbk1_1_BW4_Val0_0_0(74)
                Call PutJbk1_1_BW4_Val0_0_0(110)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 8) Then
                Call PutJbk1_1_BW4_Val0_0_0(3)
                Call PutJbk1_1_BW4_Val0_0_0(39)
                Call PutJbk1_1_BW4_Val0_0_0(75)
                Call PutJbk1_1_BW4_Val0_0_0(111)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 10) Then
                Call PutJbk1_1_BW4_Val0_0_0(4)
                Call PutJbk1_1_BW4_Val0_0_0(40)
                Call PutJbk1_1_BW4_Val0_0_0(76)
                Call PutJbk1_1_BW4_Val0_0_0(112)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 12) Then
                Call PutJbk1_1_BW4_Val0_0_0(5)
                Call PutJbk1_1_BW4_Val0_0_0(41)
                Call PutJbk1_1_BW4_Val0_0_0(77)
                Call PutJbk1_1_BW4_Val0_0_0(113)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 14) Then
                Call PutJbk1_1_BW4_Val0_0_0(6)
                Call PutJbk1_1_BW4_Val0_0_0(42)
                Call PutJbk1_1_BW4_Val0_0_0(78)
                Call PutJbk1_1_BW4_Val0_0_0(114)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 16) Then
                Call PutJbk1_1_BW4_Val0_0_0(7)
                Call PutJbk1_1_BW4_Val0_0_0(43)
                Call PutJbk1_1_BW4_Val0_0_0(79)
                Call PutJbk1_1_BW4_Val0_0_0(115)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 18) Then
                Call PutJbk1_1_BW4_Val0_0_0(8)
                Call PutJbk1_1_BW4_Val0_0_0(44)
                Call PutJbk1_1_BW4_Val0_0_0(80)
                Call PutJbk1_1_BW4_Val0_0_0(116)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 20) Then
                Call PutJbk1_1_BW4_Val0_0_0(9)
                Call PutJbk1_1_BW4_Val0_0_0(45)
                Call PutJbk1_1_BW4_Val0_0_0(81)
                Call PutJbk1_1_BW4_Val0_0_0(117)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 22) Then
                Call PutJbk1_1_BW4_Val0_0_0(10)
                Call PutJbk1_1_BW4_Val0_0_0(46)
                Call PutJbk1_1_BW4_Val0_0_0(82)
                Call PutJbk1_1_BW4_Val0_0_0(118)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 24) Then
                Call PutJbk1_1_BW4_Val0_0_0(11)
                Call PutJbk1_1_BW4_Val0_0_0(47)
                Call PutJbk1_1_BW4_Val0_0_0(83)
                Call PutJbk1_1_BW4_Val0_0_0(119)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 26) Then
                Call PutJbk1_1_BW4_Val0_0_0(12)
                Call PutJbk1_1_BW4_Val0_0_0(48)
                Call PutJbk1_1_BW4_Val0_0_0(84)
                Call PutJbk1_1_BW4_Val0_0_0(120)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 28) Then
                Call PutJbk1_1_BW4_Val0_0_0(13)
                Call PutJbk1_1_BW4_Val0_0_0(49)
                Call PutJbk1_1_BW4_Val0_0_0(85)
                Call PutJbk1_1_BW4_Val0_0_0(121)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 30) Then
                Call PutJbk1_1_BW4_Val0_0_0(14)
                Call PutJbk1_1_BW4_Val0_0_0(50)
                Call PutJbk1_1_BW4_Val0_0_0(86)
                Call PutJbk1_1_BW4_Val0_0_0(122)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 32) Then
                Call PutJbk1_1_BW4_Val0_0_0(15)
                Call PutJbk1_1_BW4_Val0_0_0(51)
                Call PutJbk1_1_BW4_Val0_0_0(87)
                Call PutJbk1_1_BW4_Val0_0_0(123)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 34) Then
                Call PutJbk1_1_BW4_Val0_0_0(16)
                Call PutJbk1_1_BW4_Val0_0_0(52)
                Call PutJbk1_1_BW4_Val0_0_0(88)
                Call PutJbk1_1_BW4_Val0_0_0(124)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 36) Then
                Call PutJbk1_1_BW4_Val0_0_0(17)
                Call PutJbk1_1_BW4_Val0_0_0(53)
                Call PutJbk1_1_BW4_Val0_0_0(89)
                Call PutJbk1_1_BW4_Val0_0_0(125)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 38) Then
                Call PutJbk1_1_BW4_Val0_0_0(18)
                Call PutJbk1_1_BW4_Val0_0_0(54)
                Call PutJbk1_1_BW4_Val0_0_0(90)
                Call PutJbk1_1_BW4_Val0_0_0(126)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 40) Then
                Call PutJbk1_1_BW4_Val0_0_0(19)
                Call PutJbk1_1_BW4_Val0_0_0(55)
                Call PutJbk1_1_BW4_Val0_0_0(91)
                Call PutJbk1_1_BW4_Val0_0_0(127)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 42) Then
                Call PutJbk1_1_BW4_Val0_0_0(20)
                Call PutJbk1_1_BW4_Val0_0_0(56)
                Call PutJbk1_1_BW4_Val0_0_0(92)
                Call PutJbk1_1_BW4_Val0_0_0(128)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 44) Then
                Call PutJbk1_1_BW4_Val0_0_0(21)
                Call PutJbk1_1_BW4_Val0_0_0(57)
                Call PutJbk1_1_BW4_Val0_0_0(93)
                Call PutJbk1_1_BW4_Val0_0_0(129)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 46) Then
                Call PutJbk1_1_BW4_Val0_0_0(22)
                Call PutJbk1_1_BW4_Val0_0_0(58)
                Call PutJbk1_1_BW4_Val0_0_0(94)
                Call PutJbk1_1_BW4_Val0_0_0(130)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 48) Then
                Call PutJbk1_1_BW4_Val0_0_0(23)
                Call PutJbk1_1_BW4_Val0_0_0(59)
                Call PutJbk1_1_BW4_Val0_0_0(95)
                Call PutJbk1_1_BW4_Val0_0_0(131)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 50) Then
                Call PutJbk1_1_BW4_Val0_0_0(24)
                Call PutJbk1_1_BW4_Val0_0_0(60)
                Call PutJbk1_1_BW4_Val0_0_0(96)
                Call PutJbk1_1_BW4_Val0_0_0(132)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 52) Then
                Call PutJbk1_1_BW4_Val0_0_0(25)
                Call PutJbk1_1_BW4_Val0_0_0(61)
                Call PutJbk1_1_BW4_Val0_0_0(97)
                Call PutJbk1_1_BW4_Val0_0_0(133)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 54) Then
                Call PutJbk1_1_BW4_Val0_0_0(26)
                Call PutJbk1_1_BW4_Val0_0_0(62)
                Call PutJbk1_1_BW4_Val0_0_0(98)
                Call PutJbk1_1_BW4_Val0_0_0(134)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 56) Then
                Call PutJbk1_1_BW4_Val0_0_0(27)
                Call PutJbk1_1_BW4_Val0_0_0(63)
                Call PutJbk1_1_BW4_Val0_0_0(99)
                Call PutJbk1_1_BW4_Val0_0_0(135)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 58) Then
                Call PutJbk1_1_BW4_Val0_0_0(28)
                Call PutJbk1_1_BW4_Val0_0_0(64)
                Call PutJbk1_1_BW4_Val0_0_0(100)
                Call PutJbk1_1_BW4_Val0_0_0(136)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 60) Then
                Call PutJbk1_1_BW4_Val0_0_0(29)
                Call PutJbk1_1_BW4_Val0_0_0(65)
                Call PutJbk1_1_BW4_Val0_0_0(101)
                Call PutJbk1_1_BW4_Val0_0_0(137)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 62) Then
                Call PutJbk1_1_BW4_Val0_0_0(30)
                Call PutJbk1_1_BW4_Val0_0_0(66)
                Call PutJbk1_1_BW4_Val0_0_0(102)
                Call PutJbk1_1_BW4_Val0_0_0(138)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 64) Then
                Call PutJbk1_1_BW4_Val0_0_0(31)
                Call PutJbk1_1_BW4_Val0_0_0(67)
                Call PutJbk1_1_BW4_Val0_0_0(103)
                Call PutJbk1_1_BW4_Val0_0_0(139)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 66) Then
                Call PutJbk1_1_BW4_Val0_0_0(32)
                Call PutJbk1_1_BW4_Val0_0_0(68)
                Call PutJbk1_1_BW4_Val0_0_0(104)
                Call PutJbk1_1_BW4_Val0_0_0(140)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 68) Then
                Call PutJbk1_1_BW4_Val0_0_0(33)
                Call PutJbk1_1_BW4_Val0_0_0(69)
                Call PutJbk1_1_BW4_Val0_0_0(105)
                Call PutJbk1_1_BW4_Val0_0_0(141)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 70) Then
                Call PutJbk1_1_BW4_Val0_0_0(34)
                Call PutJbk1_1_BW4_Val0_0_0(70)
                Call PutJbk1_1_BW4_Val0_0_0(106)
                Call PutJbk1_1_BW4_Val0_0_0(142)
            End If
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt = 72) Then
                Call PutJbk1_1_BW4_Val0_0_0(35)
                Call PutJbk1_1_BW4_Val0_0_0(71)
                Call PutJbk1_1_BW4_Val0_0_0(107)
                Call PutJbk1_1_BW4_Val0_0_0(143)
            End If
            ' Counts 73 through 181 fire nothing, and reaching 182 sets the counter back to 0, so
            ' the next call counts 1. A full cycle is 182 calls, with the volleys in the first 72.
            ' Because the test is >=, a counter already past 182 is also pulled back.
            If (ch_Jbk1_1_BW4_Val0_0_0_cnt >= 182) Then
                ch_Jbk1_1_BW4_Val0_0_0_cnt = 0
            End If

        End If


    End Sub

    'コメント(博8)
    Public Sub MoveJbk1_1_BW4_Val0_0_0()

        Dim i As Integer
        ' All 144 slots are visited on each call, but only slots whose active flag is 1 are
        ' turned, moved or hit-tested.
        For i = 0 To 143
            'コメント(博9)
            If (ch_Jbk1_1_BW4_Val0_0_0_active(i) = 1) Then
                ' drt counts moves since the bullet went live. It is raised before the ranges
                ' below are tested, so a bullet starting at 0 sees 1 on its first move.
                ch_Jbk1_1_BW4_Val0_0_0_drt(i) += 1
                If (ch_Jbk1_1_BW4_Val0_0_0_drt(i) >= 1 And ch_Jbk1_1_BW4_Val0_0_0_drt(i) <= 10) Then
                    ' For ticks 1 to 10 the heading turns PI / 10 (18 degrees) per move, which
                    ' adds up to a half turn.
                    ch_Jbk1_1_BW4_Val0_0_0_dr(i) += (PI / 10)   '18
                End If
                If (ch_Jbk1_1_BW4_Val0_0_0_drt(i) >= 11 And ch_Jbk1_1_BW4_Val0_0_0_drt(i) <= 100) Then
                    ' For ticks 11 to 100 it turns PI / 180 (1 degree) per move, a further quarter
                    ' turn over 90 moves. The bullet then flies straight, 270 degrees from its
                    ' launch heading.
                    ch_Jbk1_1_BW4_Val0_0_0_dr(i) += (PI / 180)
                End If
                If (ch_Jbk1_1_BW4_Val0_0_0_drt(i) >= 101) Then
                    ' Pinning drt at 102 keeps it out of both turning ranges and stops it from
                    ' growing without bound. Each later move raises it to 103, and this line sets
                    ' it back.
                    ch_Jbk1_1_BW4_Val0_0_0_drt(i) = 102
                End If
                'コメント(博12)
                'コメント(博13)
                ch_Jbk1_1_BW4_Val0_0_0_x(i) += CType(ch_Jbk1_1_BW4_Val0_0_0_dx(i) * Cos(ch_Jbk1_1_BW4_Val0_0_0_dr(i) + (0 * PI / 2)), Integer)
                ' Each axis moves by its own speed times the cos or sin of the heading, rounded to
                ' an integer by CType with banker's rounding. The 0 * PI / 2 term adds nothing.
                ' For example, a heading of 108 degrees with dx = dy = 24 gives x += CInt(-7.42) =
                ' -7 and y += CInt(22.83) = 23. A component smaller than 0.5 in size does not move
                ' that axis at all.
                ch_Jbk1_1_BW4_Val0_0_0_y(i) += CType(ch_Jbk1_1_BW4_Val0_0_0_dy(i) * Sin(ch_Jbk1_1_BW4_Val0_0_0_dr(i) + (0 * PI / 2)), Integer)
                ' The 1000-unit margin around the Screen_Width by Screen_Height area lets a curling bullet leave
                ' the area and swing back before it is recycled.
                If (ch_Jbk1_1_BW4_Val0_0_0_x(i) <= -1000 Or ch_Jbk1_1_BW4_Val0_0_0_x(i) >= Screen_Width + 1000 Or ch_Jbk1_1_BW4_Val0_0_0_y(i) <= -1000 Or ch_Jbk1_1_BW4_Val0_0_0_y(i) >= Screen_Height + 1000) Then
                    ' A bullet past the margin is parked far to the right of the screen and
                    ' vertically centred, matching the state InitJbk1_1_BW4_Val0_0_1 gives slots
                    ' of the other set.
                    ch_Jbk1_1_BW4_Val0_0_0_x(i) = Screen_Width + 2550
                    ' "/" is floating division, so the midpoint is rounded. For example, Screen_Height =
                    ' 480 gives 235, and 481 gives 235.5, which rounds to 236.
                    ch_Jbk1_1_BW4_Val0_0_0_y(i) = CType((Screen_Height - 10) / 2, Integer)
                    ch_Jbk1_1_BW4_Val0_0_0_dx(i) = 0
                    ch_Jbk1_1_BW4_Val0_0_0_dy(i) = 0
                    ' Clearing the flag frees the slot for reuse. The hit test below still runs on
                    ' this move, against the parked position.
                    ch_Jbk1_1_BW4_Val0_0_0_active(i) = 0
                End If
                ' Only bullets at positive x are hit-tested, so a bullet left of the screen's
                ' origin is never tested.
                If (ch_Jbk1_1_BW4_Val0_0_0_x(i) > 0) Then
                    'コメント(博16)
                    '自機あたり判定
                    If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                        ' The test runs when either the player's active flag is 1 or its BonBon
                        ' flag is 0. The box covers x from Px + 20 to Px + 30 and y from Py + 30
                        ' to Py + 60, both ends inclusive, so it spans 11 by 31 units around the
                        ' bullet's single point.
                        If (ch_Jbk1_1_BW4_Val0_0_0_x(i) >= ch_Jiki1_1_Px + 20 And ch_Jbk1_1_BW4_Val0_0_0_x(i) <= ch_Jiki1_1_Px + 30) Then
                            If (ch_Jbk1_1_BW4_Val0_0_0_y(i) >= ch_Jiki1_1_Py + 30 And ch_Jbk1_1_BW4_Val0_0_0_y(i) <= ch_Jiki1_1_Py + 60) Then
                                ' A hit only sets the player's BonBon flag. The bullet stays live
                                ' and keeps moving, and later hits set the same value again.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next i

    End Sub

    '********************************************

    'コメント(博20)
    Public Sub InitJbk1_1_BW4_Val0_0_1()

        Dim i As Integer
        ' Every slot of the _0_0_1 set goes back to the parked, inactive state with its motion and
        ' status fields zeroed. Calling this again at any time gives the same result.
        For i = 0 To 143
            'コメント(博21)
            'タマの設定
            ch_Jbk1_1_BW4_Val0_0_1_x(i) = Screen_Width + 2550
            ch_Jbk1_1_BW4_Val0_0_1_y(i) = CType((Screen_Height - 10) / 2, Integer)
            ch_Jbk1_1_BW4_Val0_0_1_dx(i) = 0
            ch_Jbk1_1_BW4_Val0_0_1_dy(i) = 0
            ch_Jbk1_1_BW4_Val0_0_1_dr(i) = 0
            ch_Jbk1_1_BW4_Val0_0_1_drt(i) = 0
            ch_Jbk1_1_BW4_Val0_0_1_acnt(i) = 0
            ch_Jbk1_1_BW4_Val0_0_1_stf(i) = 0
            ch_Jbk1_1_BW4_Val0_0_1_bonbon(i) = 0
            ch_Jbk1_1_BW4_Val0_0_1_bonbon_cnt(i) = 0
            ch_Jbk1_1_BW4_Val0_0_1_active(i) = 0
        Next i
        ' The set's counter is zeroed together with the slots, so both start from their initial
        ' state.
        ch_Jbk1_1_BW4_Val0_0_1_cnt = 0

    End Sub

    'コメント(博26)
    Public Sub PutJbk1_1_BW4_Val0_0_1(ByVal Kazu1 As Integer)

        ' A slot is launched only while it is free. Calling this for a slot that is still live
        ' changes nothing, so the bullet already flying in it is left alone.
        If (ch_Jbk1_1_BW4_Val0_0_1_active(Kazu1) = 0) Then
            If (m_Back_No = 7) Then
                ' The x terms sum to Px + 180 + 2 * Rt1_3 and the y terms to Py + 125 + 2 * Rt1_3.
                ' For example, an emitter at (100, 50) with Rt1_3 = 0 spawns at (280, 175). For
                ' any other m_Back_No the slot keeps its earlier position, such as the parked one
                ' from InitJbk1_1_BW4_Val0_0_1.
                ch_Jbk1_1_BW4_Val0_0_1_x(Kazu1) = ch_Jbk1_1_Px - 75 + 65 + 40 + 2 * ch_Jbk1_1_Rt1_3 + 170 - 20
                ch_Jbk1_1_BW4_Val0_0_1_y(Kazu1) = ch_Jbk1_1_Py - 75 + 10 + 40 + 2 * ch_Jbk1_1_Rt1_3 + 170 - 20
            End If

            ' Every index from 0 to 143 gets speed 24 on both axes. An index outside that range
            ' keeps its old speeds but still gets the rest of the setup below.
            If (Kazu1 >= 0 And Kazu1 <= 143) Then
                ch_Jbk1_1_BW4_Val0_0_1_dx(Kazu1) = 24
                ch_Jbk1_1_BW4_Val0_0_1_dy(Kazu1) = 24
            End If

            If (m_Back_No = 7) Then
                If (Kazu1 >= 0 And Kazu1 <= 143) Then

                    ' The heading depends on the quarter the index falls in. Slots 0 to 35 get PI
                    ' / 2 (90 degrees), 36 to 71 get 75 degrees, 72 to 107 get 60 degrees, and 108
                    ' to 143 get PI / 4 (45 degrees). This means slots k, k + 36, k + 72 and k +
                    ' 108 set off 15 degrees apart. Outside m_Back_No 7 the heading is left as it
                    ' was.
                    If (Kazu1 >= 0 And Kazu1 <= 35) Then
                        ch_Jbk1_1_BW4_Val0_0_1_dr(Kazu1) = (PI / 2)
                    End If
                    If (Kazu1 >= 36 And Kazu1 <= 71) Then
                        ch_Jbk1_1_BW4_Val0_0_1_dr(Kazu1) = (PI / 2) - (PI / 12)
                    End If
                    If (Kazu1 >= 72 And Kazu1 <= 107) Then
                        ch_Jbk1_1_BW4_Val0_0_1_dr(Kazu1) = (PI / 2) - (PI / 6)
                    End If
                    If (Kazu1 >= 108 And Kazu1 <= 143) Then
                        ch_Jbk1_1_BW4_Val0_0_1_dr(Kazu1) = (PI / 4)
                    End If

                End If
            End If

            ' The counters and status fields are cleared before the active flag is set last, so
            ' the slot goes live with fresh values.
            ch_Jbk1_1_BW4_Val0_0_1_drt(Kazu1) = 0
            ch_Jbk1_1_BW4_Val0_0_1_acnt(Kazu1) = 0
            ch_Jbk1_1_BW4_Val0_0_1_stf(Kazu1) = 0
            ch_Jbk1_1_BW4_Val0_0_1_bonbon(Kazu1) = 0
            ch_Jbk1_1_BW4_Val0_0_1_bonbon_cnt(Kazu1) = 0
            ch_Jbk1_1_BW4_Val0_0_1_active(Kazu1) = 1

        End If

    End Sub

#End Region

End Class
