' Drives two 144-slot bullet patterns whose state lives in parallel per-slot Form1 arrays (x, y,
' dx, dy, dr, drt, active and more), indexed by slot number. For the first pattern,
' SetTeki1_1_55_V36_BW4_Val0_0_0 works as a tick scheduler that requests four slots every second
' call. MoveTeki1_1_55_V36_BW4_Val0_0_0 advances each active slot along a turning path, parks
' slots that leave the field and raises ch_Jiki1_1_BonBon on a hit. For the second pattern,
' InitTeki1_1_55_V36_BW4_Val0_0_1 parks and deactivates every slot, and
' PutTeki1_1_55_V36_BW4_Val0_0_1 arms only a slot whose active flag is 0. A slot becomes reusable
' once its active flag returns to 0.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.IO 'File I/O <-- System.IO.File.***
Imports System.Text  'Encoding <-- System.Text.Encoding.***

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'キャラクター1関連変数 ===========================================================================================


    '攻撃ルーチン(144発)-(1)

    '攻撃ルーチン(144発)-(2)


    ''''''''攻撃ルーチン(144発)-(1)
    Public Sub SetTeki1_1_55_V36_BW4_Val0_0_0()
        ' Returns before the counter is touched, so while m_Back_No is below 1 the volley schedule
        ' is frozen at its current step rather than restarted.
        If m_Back_No < 1 Then Exit Sub

        ' One call is one step of a 72-step cycle; volleys fall on even counts only, so a new set
        ' of four slots is requested every second call.
        ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt += 1 '35

        ' A volley at count c requests slots k, k+36, k+72 and k+108 with k = c/2 - 1, one slot
        ' from each 36-slot group; here c = 2 gives k = 0.
        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 2 Then '1
            PutTeki1_1_55_V36_BW4_Val0_0_0(0)
            PutTeki1_1_55_V36_BW4_Val0_0_0(36)
            PutTeki1_1_55_V36_BW4_Val0_0_0(72)
            PutTeki1_1_55_V36_BW4_Val0_0_0(108)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 4 Then '3
            PutTeki1_1_55_V36_BW4_Val0_0_0(1)
            PutTeki1_1_55_V36_BW4_Val0_0_0(37)
            PutTeki1_1_55_V36_BW4_Val0_0_0(73)
            PutTeki1_1_55_V36_BW4_Val0_0_0(109)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 6 Then '5
            PutTeki1_1_55_V36_BW4_Val0_0_0(2)
            PutTeki1_1_55_V36_BW4_Val0_0_0(38)
            PutTeki1_1_55_V36_BW4_Val0_0_0(74)
            PutTeki1_1_55_V36_BW4_Val0_0_0(110)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 8 Then '7
            PutTeki1_1_55_V36_BW4_Val0_0_0(3)
            PutTeki1_1_55_V36_BW4_Val0_0_0(39)
            PutTeki1_1_55_V36_BW4_Val0_0_0(75)
            PutTeki1_1_55_V36_BW4_Val0_0_0(111)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 10 Then '9
            PutTeki1_1_55_V36_BW4_Val0_0_0(4)
            PutTeki1_1_55_V36_BW4_Val0_0_0(40)
            PutTeki1_1_55_V36_BW4_Val0_0_0(76)
            PutTeki1_1_55_V36_BW4_Val0_0_0(112)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 12 Then '11
            PutTeki1_1_55_V36_BW4_Val0_0_0(5)
            PutTeki1_1_55_V36_BW4_Val0_0_0(41)
            PutTeki1_1_55_V36_BW4_Val0_0_0(77)
            PutTeki1_1_55_V36_BW4_Val0_0_0(113)
        End If

        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 14 Then '13
            PutTeki1_1_55_V36_BW4_Val0_0_0(6)
            PutTeki1_1_55_V36_BW4_Val0_0_0(42)
            PutTeki1_1_55_V36_BW4_Val0_0_0(78)
            PutTeki1_1_55_V36_BW4_Val0_0_0(114)
        End If

        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 16 Then '15
            PutTeki1_1_55_V36_BW4_Val0_0_0(7)
            PutTeki1_1_55_V36_BW4_Val0_0_0(43)
            PutTeki1_1_55_V36_BW4_Val0_0_0(79)
            PutTeki1_1_55_V36_BW4_Val0_0_0(115)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 18 Then '17
            PutTeki1_1_55_V36_BW4_Val0_0_0(8)
            PutTeki1_1_55_V36_BW4_Val0_0_0(44)
            PutTeki1_1_55_V36_BW4_Val0_0_0(80)
            PutTeki1_1_55_V36_BW4_Val0_0_0(116)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 20 Then '19
            PutTeki1_1_55_V36_BW4_Val0_0_0(9)
            PutTeki1_1_55_V36_BW4_Val0_0_0(45)
            PutTeki1_1_55_V36_BW4_Val0_0_0(81)
            PutTeki1_1_55_V36_BW4_Val0_0_0(117)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 22 Then '21
            PutTeki1_1_55_V36_BW4_Val0_0_0(10)
            PutTeki1_1_55_V36_BW4_Val0_0_0(46)
            PutTeki1_1_55_V36_BW4_Val0_0_0(82)
            PutTeki1_1_55_V36_BW4_Val0_0_0(118)
        End If

        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 24 Then '23
            PutTeki1_1_55_V36_BW4_Val0_0_0(11)
            PutTeki1_1_55_V36_BW4_Val0_0_0(47)
            PutTeki1_1_55_V36_BW4_Val0_0_0(83)
            PutTeki1_1_55_V36_BW4_Val0_0_0(119)
        End If

        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 26 Then '25
            PutTeki1_1_55_V36_BW4_Val0_0_0(12)
            PutTeki1_1_55_V36_BW4_Val0_0_0(48)
            PutTeki1_1_55_V36_BW4_Val0_0_0(84)
            PutTeki1_1_55_V36_BW4_Val0_0_0(120)
        End If

        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 28 Then '27
            PutTeki1_1_55_V36_BW4_Val0_0_0(13)
            PutTeki1_1_55_V36_BW4_Val0_0_0(49)
            PutTeki1_1_55_V36_BW4_Val0_0_0(85)
            PutTeki1_1_55_V36_BW4_Val0_0_0(121)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 30 Then '29
            PutTeki1_1_55_V36_BW4_Val0_0_0(14)
            PutTeki1_1_55_V36_BW4_Val0_0_0(50)
            PutTeki1_1_55_V36_BW4_Val0_0_0(86)
            PutTeki1_1_55_V36_BW4_Val0_0_0(122)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 32 Then '31
            PutTeki1_1_55_V36_BW4_Val0_0_0(15)
            PutTeki1_1_55_V36_BW4_Val0_0_0(51)
            PutTeki1_1_55_V36_BW4_Val0_0_0(87)
            PutTeki1_1_55_V36_BW4_Val0_0_0(123)
        End If

        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 34 Then '33
            PutTeki1_1_55_V36_BW4_Val0_0_0(16)
            PutTeki1_1_55_V36_BW4_Val0_0_0(52)
            PutTeki1_1_55_V36_BW4_Val0_0_0(88)
            PutTeki1_1_55_V36_BW4_Val0_0_0(124)
        End If

        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 36 Then '35
            PutTeki1_1_55_V36_BW4_Val0_0_0(17)
            PutTeki1_1_55_V36_BW4_Val0_0_0(53)
            PutTeki1_1_55_V36_BW4_Val0_0_0(89)
            PutTeki1_1_55_V36_BW4_Val0_0_0(125)
        End If

        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 38 Then '37
            PutTeki1_1_55_V36_BW4_Val0_0_0(18)
            PutTeki1_1_55_V36_BW4_Val0_0_0(54)
            PutTeki1_1_55_V36_BW4_Val0_0_0(90)
            PutTeki1_1_55_V36_BW4_Val0_0_0(126)
        End If

        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 40 Then '39
            PutTeki1_1_55_V36_BW4_Val0_0_0(19)
            PutTeki1_1_55_V36_BW4_Val0_0_0(55)
            PutTeki1_1_55_V36_BW4_Val0_0_0(91)
            PutTeki1_1_55_V36_BW4_Val0_0_0(127)
        End If

        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 42 Then '41
            PutTeki1_1_55_V36_BW4_Val0_0_0(20)
            PutTeki1_1_55_V36_BW4_Val0_0_0(56)
            PutTeki1_1_55_V36_BW4_Val0_0_0(92)
            PutTeki1_1_55_V36_BW4_Val0_0_0(128)
        End If

        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 44 Then '43
            PutTeki1_1_55_V36_BW4_Val0_0_0(21)
            PutTeki1_1_55_V36_BW4_Val0_0_0(57)
            PutTeki1_1_55_V36_BW4_Val0_0_0(93)
            PutTeki1_1_55_V36_BW4_Val0_0_0(129)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 46 Then '45
            PutTeki1_1_55_V36_BW4_Val0_0_0(22)
            PutTeki1_1_55_V36_BW4_Val0_0_0(58)
            PutTeki1_1_55_V36_BW4_Val0_0_0(94)
            PutTeki1_1_55_V36_BW4_Val0_0_0(130)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 48 Then '47
            PutTeki1_1_55_V36_BW4_Val0_0_0(23)
            PutTeki1_1_55_V36_BW4_Val0_0_0(59)
            PutTeki1_1_55_V36_BW4_Val0_0_0(95)
            PutTeki1_1_55_V36_BW4_Val0_0_0(131)
        End If

        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 50 Then '49
            PutTeki1_1_55_V36_BW4_Val0_0_0(24)
            PutTeki1_1_55_V36_BW4_Val0_0_0(60)
            PutTeki1_1_55_V36_BW4_Val0_0_0(96)
            PutTeki1_1_55_V36_BW4_Val0_0_0(132)
        End If

        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 52 Then '51
            PutTeki1_1_55_V36_BW4_Val0_0_0(25)
            PutTeki1_1_55_V36_BW4_Val0_0_0(61)
            PutTeki1_1_55_V36_BW4_Val0_0_0(97)
            PutTeki1_1_55_V36_BW4_Val0_0_0(133)
        End If

        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 54 Then '53
            PutTeki1_1_55_V36_BW4_Val0_0_0(26)
            PutTeki1_1_55_V36_BW4_Val0_0_0(62)
            PutTeki1_1_55_V36_BW4_Val0_0_0(98)
            PutTeki1_1_55_V36_BW4_Val0_0_0(134)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 56 Then '55
            PutTeki1_1_55_V36_BW4_Val0_0_0(27)
            PutTeki1_1_55_V36_BW4_Val0_0_0(63)
            PutTeki1_1_55_V36_BW4_Val0_0_0(99)
            PutTeki1_1_55_V36_BW4_Val0_0_0(135)
        End If

        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 58 Then '57
            PutTeki1_1_55_V36_BW4_Val0_0_0(28)
            PutTeki1_1_55_V36_BW4_Val0_0_0(64)
            PutTeki1_1_55_V36_BW4_Val0_0_0(100)
            PutTeki1_1_55_V36_BW4_Val0_0_0(136)
        End If

        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 60 Then '59
            PutTeki1_1_55_V36_BW4_Val0_0_0(29)
            PutTeki1_1_55_V36_BW4_Val0_0_0(65)
            PutTeki1_1_55_V36_BW4_Val0_0_0(101)
            PutTeki1_1_55_V36_BW4_Val0_0_0(137)
        End If

        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 62 Then '61
            PutTeki1_1_55_V36_BW4_Val0_0_0(30)
            PutTeki1_1_55_V36_BW4_Val0_0_0(66)
            PutTeki1_1_55_V36_BW4_Val0_0_0(102)
            PutTeki1_1_55_V36_BW4_Val0_0_0(138)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 64 Then '63
            PutTeki1_1_55_V36_BW4_Val0_0_0(31)
            PutTeki1_1_55_V36_BW4_Val0_0_0(67)
            PutTeki1_1_55_V36_BW4_Val0_0_0(103)
            PutTeki1_1_55_V36_BW4_Val0_0_0(139)
        End If

        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 66 Then
            PutTeki1_1_55_V36_BW4_Val0_0_0(32)
            PutTeki1_1_55_V36_BW4_Val0_0_0(68)
            PutTeki1_1_55_V36_BW4_Val0_0_0(104)
            PutTeki1_1_55_V36_BW4_Val0_0_0(140)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 68 Then
            PutTeki1_1_55_V36_BW4_Val0_0_0(33)
            PutTeki1_1_55_V36_BW4_Val0_0_0(69)
            PutTeki1_1_55_V36_BW4_Val0_0_0(105)
            PutTeki1_1_55_V36_BW4_Val0_0_0(141)
        End If
        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 70 Then
            PutTeki1_1_55_V36_BW4_Val0_0_0(34)
            PutTeki1_1_55_V36_BW4_Val0_0_0(70)
            PutTeki1_1_55_V36_BW4_Val0_0_0(106)
            PutTeki1_1_55_V36_BW4_Val0_0_0(142)
        End If

        ' Last volley: c = 72 gives k = 35, so slots 35, 71, 107 and 143 close the cycle after
        ' each of the 144 slots has been requested once.
        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 72 Then
            PutTeki1_1_55_V36_BW4_Val0_0_0(35)
            PutTeki1_1_55_V36_BW4_Val0_0_0(71)
            PutTeki1_1_55_V36_BW4_Val0_0_0(107)
            PutTeki1_1_55_V36_BW4_Val0_0_0(143)
        End If

        ' The reset runs in the same call as the c = 72 volley, so the next call counts 1 and the
        ' next volley comes at 2 with slots 0, 36, 72 and 108; the >= also pulls back a counter
        ' already above 72.
        If ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt >= 72 Then
            ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 0
        End If
    End Sub

    ''' <summary>
    ''' Each call is one tick for the first pattern: it steps a slot's turn timer, rotates its
    ''' heading, moves it, parks it once far outside the field and tests it against the ch_Jiki1_1
    ''' box; inactive slots are skipped.
    ''' </summary>
    Public Sub MoveTeki1_1_55_V36_BW4_Val0_0_0()
        Dim i As Integer = 0

        Do
            If ch_Teki1_1_55_V36_BW4_Val0_0_0_active(i) = 1 Then
                ' drt counts ticks since the slot's timer was last cleared and selects the turn
                ' rate below.
                ch_Teki1_1_55_V36_BW4_Val0_0_0_drt(i) += 1
                ' Ticks 1 to 10 turn the heading by π/10 each: 10 × π/10 = π, a half turn in ten
                ' ticks.
                If ch_Teki1_1_55_V36_BW4_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_55_V36_BW4_Val0_0_0_drt(i) <= 10 Then
                    ch_Teki1_1_55_V36_BW4_Val0_0_0_dr(i) -= Math.PI / 10
                End If
                ' Ticks 11 to 100 turn by π/90 each: 90 × π/90 = π, a second, slower half turn, so
                ' the heading ends 2π below where it started.
                If ch_Teki1_1_55_V36_BW4_Val0_0_0_drt(i) >= 11 And ch_Teki1_1_55_V36_BW4_Val0_0_0_drt(i) <= 100 Then
                    ch_Teki1_1_55_V36_BW4_Val0_0_0_dr(i) -= Math.PI / 90
                End If

                ' From tick 101 the timer is held at 102 (it becomes 103 on the next tick and is
                ' set back), so the heading stays fixed and drt cannot grow without bound.
                If ch_Teki1_1_55_V36_BW4_Val0_0_0_drt(i) >= 101 Then
                    ch_Teki1_1_55_V36_BW4_Val0_0_0_drt(i) = 102
                End If

                '初期角度  0 + なら時計回り   0 - なら反時計回り
                ch_Teki1_1_55_V36_BW4_Val0_0_0_x(i) += CInt(ch_Teki1_1_55_V36_BW4_Val0_0_0_dx(i) * Math.Cos(Math.PI * 0 / 180 + ch_Teki1_1_55_V36_BW4_Val0_0_0_dr(i)))
                ' Each axis uses its own speed and CInt rounds each step to a whole pixel; for
                ' example, speed 24 at a heading of 260° gives CInt(-4.17) = -4 in x and
                ' CInt(-23.64) = -24 in y.
                ch_Teki1_1_55_V36_BW4_Val0_0_0_y(i) += CInt(ch_Teki1_1_55_V36_BW4_Val0_0_0_dy(i) * Math.Sin(Math.PI * 0 / 180 + ch_Teki1_1_55_V36_BW4_Val0_0_0_dr(i)))
                ' A bullet is dropped only once it is 1000 px beyond the 0..Screen_Width or 0..Screen_Height range.
                ' It is parked at the same position the Init routine uses, with zero speed.
                If ch_Teki1_1_55_V36_BW4_Val0_0_0_x(i) <= -1000 Or _
                   ch_Teki1_1_55_V36_BW4_Val0_0_0_x(i) >= Screen_Width + 1000 Or _
                    ch_Teki1_1_55_V36_BW4_Val0_0_0_y(i) <= -1000 Or _
                    ch_Teki1_1_55_V36_BW4_Val0_0_0_y(i) >= Screen_Height + 1000 Then
                    ch_Teki1_1_55_V36_BW4_Val0_0_0_x(i) = Screen_Width + 2550
                    ch_Teki1_1_55_V36_BW4_Val0_0_0_y(i) = CInt((Screen_Height - 10) / 2)
                    ch_Teki1_1_55_V36_BW4_Val0_0_0_dx(i) = 0
                    ch_Teki1_1_55_V36_BW4_Val0_0_0_dy(i) = 0
                    ' Clearing active frees the slot for a later volley; dr and drt are not reset
                    ' here.
                    ch_Teki1_1_55_V36_BW4_Val0_0_0_active(i) = 0
                End If

                ' The hit test still runs for a bullet parked in this same tick, but its parked x
                ' is far to the right of Screen_Width.
                If ch_Teki1_1_55_V36_BW4_Val0_0_0_x(i) > 0 Then
                    ' The test runs while the player is active or no hit is registered yet; Or
                    ' evaluates both operands, and a later overlap only writes 1 again.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The box is tested against the bullet's point alone: x from Px+20 to
                        ' Px+30 and y from Py+30 to Py+60, bounds inclusive.
                        If ch_Teki1_1_55_V36_BW4_Val0_0_0_x(i) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_55_V36_BW4_Val0_0_0_x(i) <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_55_V36_BW4_Val0_0_0_y(i) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_55_V36_BW4_Val0_0_0_y(i) <= ch_Jiki1_1_Py + 60 Then
                                ' Only the flag is set; the bullet stays active and keeps moving,
                                ' so it can overlap the box again on later ticks.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If

            End If
            ' Do...Loop Until tests after the body, so indices run from 0 through 143 and slot 0
            ' is processed on every call.
            i += 1
        Loop Until i >= 144
    End Sub

    ''''''''攻撃ルーチン(144発)-(2)
    Public Sub InitTeki1_1_55_V36_BW4_Val0_0_1()
        ' Every one of the 144 slots of the second pattern is parked, zeroed and made inactive,
        ' and the pattern counter is restarted, so each later Put call finds its slot free.
        Dim i As Integer = 0

        Do
            ' The slot is parked at Screen_Width + 2550 and at mid-height; for example,
            ' Screen_Height = 490 gives y = CInt(480 / 2) = 240.
            ch_Teki1_1_55_V36_BW4_Val0_0_1_x(i) = Screen_Width + 2550
            ch_Teki1_1_55_V36_BW4_Val0_0_1_y(i) = CInt((Screen_Height - 10) / 2)
            ch_Teki1_1_55_V36_BW4_Val0_0_1_dx(i) = 0
            ch_Teki1_1_55_V36_BW4_Val0_0_1_dy(i) = 0
            ch_Teki1_1_55_V36_BW4_Val0_0_1_dr(i) = 0
            ch_Teki1_1_55_V36_BW4_Val0_0_1_drt(i) = 0
            ch_Teki1_1_55_V36_BW4_Val0_0_1_acnt(i) = 0
            ch_Teki1_1_55_V36_BW4_Val0_0_1_stf(i) = 0
            ch_Teki1_1_55_V36_BW4_Val0_0_1_bonbon(i) = 0
            ch_Teki1_1_55_V36_BW4_Val0_0_1_bonbon_cnt(i) = 0
            ch_Teki1_1_55_V36_BW4_Val0_0_1_active(i) = 0
            i += 1
        Loop Until i >= 144
        ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt = 0
    End Sub

    ''' <summary>
    ''' Arms slot Kazu1 of the second pattern: places it relative to entry 55 of ch_Teki1_1_Px and
    ''' ch_Teki1_1_Py, gives it speed 24 and a heading chosen by its 36-slot group, clears its
    ''' counters and marks it active. A slot that is already active is left untouched, so a request
    ''' cannot overwrite a bullet in flight.
    ''' </summary>
    Public Sub PutTeki1_1_55_V36_BW4_Val0_0_1(ByVal Kazu1 As Integer)
        If ch_Teki1_1_55_V36_BW4_Val0_0_1_active(Kazu1) = 0 Then
            ' Position is written only when m_Back_No is 6; otherwise x and y keep their previous
            ' values, such as the parked spot written by Init.
            If m_Back_No = 6 Then
                If m_Back_No = 6 Then
                    ' The constants sum to +165, so x = Px(55) + 165 + 3.5·Rt1_2(55) +
                    ' 3.5·Rt1_3(55); with Px = 100, Rt1_2 = 0 and Rt1_3 = 2 this is CInt(100 + 165
                    ' + 0 + 7) = 272.
                    ch_Teki1_1_55_V36_BW4_Val0_0_1_x(Kazu1) = CInt(ch_Teki1_1_Px(55) - 40 + 40 + 30 + 30 + 30 - 20 + 3.5 * ch_Teki1_1_Rt1_2(55) + 3.5 * ch_Teki1_1_Rt1_3(55) + 50 + 45)
                    ' The constants sum to -145, and Rt1_3 pulls y the opposite way from x: with
                    ' Py = 300 and Rt1_3 = 2, y = CInt(300 - 145 - 7) = 148.
                    ch_Teki1_1_55_V36_BW4_Val0_0_1_y(Kazu1) = CInt(ch_Teki1_1_Py(55) - 25 - 40 - 40 - 40 - 3.5 * ch_Teki1_1_Rt1_3(55))
                End If
            End If

            If Kazu1 >= 0 And Kazu1 <= 143 Then
                ' Every valid slot gets the same speed of 24 on both axes; for an index outside
                ' 0..143, dx and dy keep their previous values.
                ch_Teki1_1_55_V36_BW4_Val0_0_1_dx(Kazu1) = 24
                ch_Teki1_1_55_V36_BW4_Val0_0_1_dy(Kazu1) = 24
            End If

            ' The four groups of 36 slots get four angles 10° apart. Since Pi3_2 is
            ' 3π/2 (270°), where sin = -1, the middle lanes head toward smaller y.
            If m_Back_No = 6 Then
                If Kazu1 >= 0 And Kazu1 <= 143 Then
                    If Kazu1 >= 0 And Kazu1 <= 35 Then
                        ' Headings are radians by group: slots 0–35 get 260°, 72–107 get 280° and
                        ' 108–143 get 290°, so the four lanes fan out over 30°. As with position,
                        ' dr is only written when m_Back_No is 6.
                        ch_Teki1_1_55_V36_BW4_Val0_0_1_dr(Kazu1) = 4.537856055185257
                    End If
                    If Kazu1 >= 36 And Kazu1 <= 71 Then
                        ch_Teki1_1_55_V36_BW4_Val0_0_1_dr(Kazu1) = Pi3_2
                    End If
                    If Kazu1 >= 72 And Kazu1 <= 107 Then
                        ch_Teki1_1_55_V36_BW4_Val0_0_1_dr(Kazu1) = 4.886921905584122
                    End If
                    If Kazu1 >= 108 And Kazu1 <= 143 Then
                        ch_Teki1_1_55_V36_BW4_Val0_0_1_dr(Kazu1) = 5.061454830783555
                    End If
                End If
            End If

            ' Clearing drt and the other per-slot counters makes a reused slot start from zero
            ' rather than from where its previous flight ended.
            ch_Teki1_1_55_V36_BW4_Val0_0_1_drt(Kazu1) = 0
            ch_Teki1_1_55_V36_BW4_Val0_0_1_acnt(Kazu1) = 0
            ch_Teki1_1_55_V36_BW4_Val0_0_1_stf(Kazu1) = 0
            ch_Teki1_1_55_V36_BW4_Val0_0_1_bonbon(Kazu1) = 0
            ch_Teki1_1_55_V36_BW4_Val0_0_1_bonbon_cnt(Kazu1) = 0
            ' active is set last, after every other field has been written; until it is cleared
            ' again, further Put calls for this slot do nothing.
            ch_Teki1_1_55_V36_BW4_Val0_0_1_active(Kazu1) = 1
        End If
    End Sub


End Class
