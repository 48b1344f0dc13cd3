' Runs enemy bullet pools of 108 slots each, kept in parallel per-slot arrays on the form:
' position x and y, speeds dx and dy, heading dr in radians, turn timer drt and an active flag.
' For pool _0_0_0, a scheduler called once per tick requests three slots on every second call, and
' the mover turns each active bullet along a timed curve, retires it far off-screen and tests it
' against the player's hit box. For pool _0_0_1, Init parks every slot and clears its state. Put
' then launches an inactive slot from enemy 55's position, with a layout chosen by m_Back_No.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Spawn scheduler for pool _0_0_0, meant to be called once per tick; the counter persists
    ''' between calls, so the pattern spans 72 calls.
    ''' </summary>
    Public Sub SetTeki1_1_55_V36_BW3_Val0_0_0()
        ' Backgrounds below 1 spawn nothing, and the counter is not advanced.
        If m_Back_No < 1 Then Exit Sub
        ' Only even counter values from 2 to 72 trigger a volley, so bullets come out every second
        ' call.
        ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt + 1
        ' Each volley takes slot k and its partners k+36 and k+72, with k = cnt/2 - 1; for
        ' example, cnt = 10 gives k = 4 and slots 4, 40 and 76.
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 2 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(0)
            PutTeki1_1_55_V36_BW3_Val0_0_0(36)
            PutTeki1_1_55_V36_BW3_Val0_0_0(72)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 4 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(1)
            PutTeki1_1_55_V36_BW3_Val0_0_0(37)
            PutTeki1_1_55_V36_BW3_Val0_0_0(73)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 6 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(2)
            PutTeki1_1_55_V36_BW3_Val0_0_0(38)
            PutTeki1_1_55_V36_BW3_Val0_0_0(74)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 8 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(3)
            PutTeki1_1_55_V36_BW3_Val0_0_0(39)
            PutTeki1_1_55_V36_BW3_Val0_0_0(75)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 10 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(4)
            PutTeki1_1_55_V36_BW3_Val0_0_0(40)
            PutTeki1_1_55_V36_BW3_Val0_0_0(76)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 12 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(5)
            PutTeki1_1_55_V36_BW3_Val0_0_0(41)
            PutTeki1_1_55_V36_BW3_Val0_0_0(77)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 14 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(6)
            PutTeki1_1_55_V36_BW3_Val0_0_0(42)
            PutTeki1_1_55_V36_BW3_Val0_0_0(78)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 16 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(7)
            PutTeki1_1_55_V36_BW3_Val0_0_0(43)
            PutTeki1_1_55_V36_BW3_Val0_0_0(79)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 18 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(8)
            PutTeki1_1_55_V36_BW3_Val0_0_0(44)
            PutTeki1_1_55_V36_BW3_Val0_0_0(80)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 20 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(9)
            PutTeki1_1_55_V36_BW3_Val0_0_0(45)
            PutTeki1_1_55_V36_BW3_Val0_0_0(81)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 22 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(10)
            PutTeki1_1_55_V36_BW3_Val0_0_0(46)
            PutTeki1_1_55_V36_BW3_Val0_0_0(82)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 24 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(11)
            PutTeki1_1_55_V36_BW3_Val0_0_0(47)
            PutTeki1_1_55_V36_BW3_Val0_0_0(83)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 26 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(12)
            PutTeki1_1_55_V36_BW3_Val0_0_0(48)
            PutTeki1_1_55_V36_BW3_Val0_0_0(84)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 28 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(13)
            PutTeki1_1_55_V36_BW3_Val0_0_0(49)
            PutTeki1_1_55_V36_BW3_Val0_0_0(85)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 30 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(14)
            PutTeki1_1_55_V36_BW3_Val0_0_0(50)
            PutTeki1_1_55_V36_BW3_Val0_0_0(86)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 32 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(15)
            PutTeki1_1_55_V36_BW3_Val0_0_0(51)
            PutTeki1_1_55_V36_BW3_Val0_0_0(87)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 34 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(16)
            PutTeki1_1_55_V36_BW3_Val0_0_0(52)
            PutTeki1_1_55_V36_BW3_Val0_0_0(88)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 36 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(17)
            PutTeki1_1_55_V36_BW3_Val0_0_0(53)
            PutTeki1_1_55_V36_BW3_Val0_0_0(89)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 38 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(18)
            PutTeki1_1_55_V36_BW3_Val0_0_0(54)
            PutTeki1_1_55_V36_BW3_Val0_0_0(90)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 40 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(19)
            PutTeki1_1_55_V36_BW3_Val0_0_0(55)
            PutTeki1_1_55_V36_BW3_Val0_0_0(91)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 42 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(20)
            PutTeki1_1_55_V36_BW3_Val0_0_0(56)
            PutTeki1_1_55_V36_BW3_Val0_0_0(92)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 44 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(21)
            PutTeki1_1_55_V36_BW3_Val0_0_0(57)
            PutTeki1_1_55_V36_BW3_Val0_0_0(93)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 46 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(22)
            PutTeki1_1_55_V36_BW3_Val0_0_0(58)
            PutTeki1_1_55_V36_BW3_Val0_0_0(94)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 48 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(23)
            PutTeki1_1_55_V36_BW3_Val0_0_0(59)
            PutTeki1_1_55_V36_BW3_Val0_0_0(95)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 50 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(24)
            PutTeki1_1_55_V36_BW3_Val0_0_0(60)
            PutTeki1_1_55_V36_BW3_Val0_0_0(96)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 52 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(25)
            PutTeki1_1_55_V36_BW3_Val0_0_0(61)
            PutTeki1_1_55_V36_BW3_Val0_0_0(97)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 54 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(26)
            PutTeki1_1_55_V36_BW3_Val0_0_0(62)
            PutTeki1_1_55_V36_BW3_Val0_0_0(98)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 56 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(27)
            PutTeki1_1_55_V36_BW3_Val0_0_0(63)
            PutTeki1_1_55_V36_BW3_Val0_0_0(99)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 58 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(28)
            PutTeki1_1_55_V36_BW3_Val0_0_0(64)
            PutTeki1_1_55_V36_BW3_Val0_0_0(100)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 60 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(29)
            PutTeki1_1_55_V36_BW3_Val0_0_0(65)
            PutTeki1_1_55_V36_BW3_Val0_0_0(101)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 62 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(30)
            PutTeki1_1_55_V36_BW3_Val0_0_0(66)
            PutTeki1_1_55_V36_BW3_Val0_0_0(102)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 64 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(31)
            PutTeki1_1_55_V36_BW3_Val0_0_0(67)
            PutTeki1_1_55_V36_BW3_Val0_0_0(103)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 66 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(32)
            PutTeki1_1_55_V36_BW3_Val0_0_0(68)
            PutTeki1_1_55_V36_BW3_Val0_0_0(104)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 68 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(33)
            PutTeki1_1_55_V36_BW3_Val0_0_0(69)
            PutTeki1_1_55_V36_BW3_Val0_0_0(105)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 70 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(34)
            PutTeki1_1_55_V36_BW3_Val0_0_0(70)
            PutTeki1_1_55_V36_BW3_Val0_0_0(106)
        End If
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 72 Then
            PutTeki1_1_55_V36_BW3_Val0_0_0(35)
            PutTeki1_1_55_V36_BW3_Val0_0_0(71)
            PutTeki1_1_55_V36_BW3_Val0_0_0(107)
        End If
        ' Reset comes after the cnt = 72 volley, so the next call makes it 1 again; one cycle is
        ' 72 calls and 36 volleys, and each of the 108 indices is requested exactly once.
        If ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt >= 72 Then
            ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 0
        End If
    End Sub

    ''' <summary>
    ''' Advances every active slot of pool _0_0_0 by one step. The heading turns on a fixed
    ''' schedule, the position moves by rounded cosine and sine components, and out-of-range bullets
    ''' are retired. Each remaining active bullet may set the player's hit flag.
    ''' </summary>
    Public Sub MoveTeki1_1_55_V36_BW3_Val0_0_0()
        Dim Kazu1 As Integer

            For Kazu1 = 0 To 107
                ' Inactive slots are skipped entirely, including the hit test below.
                If ch_Teki1_1_55_V36_BW3_Val0_0_0_active(Kazu1) = 1 Then
                    ch_Teki1_1_55_V36_BW3_Val0_0_0_drt(Kazu1) = ch_Teki1_1_55_V36_BW3_Val0_0_0_drt(Kazu1) + 1
                    ' During the first 10 steps the heading drops by 18 degrees (about 0.314 rad)
                    ' per step, a 180 degree turn in total.
                    If ch_Teki1_1_55_V36_BW3_Val0_0_0_drt(Kazu1) >= 1 And ch_Teki1_1_55_V36_BW3_Val0_0_0_drt(Kazu1) <= 10 Then ch_Teki1_1_55_V36_BW3_Val0_0_0_dr(Kazu1) = ch_Teki1_1_55_V36_BW3_Val0_0_0_dr(Kazu1) - (18 * 2 * Math.PI / 360)
                    ' For steps 11 to 100 the heading drops by 2 degrees per step, another 180
                    ' degrees over 90 steps, so the full curve is one complete turn.
                    If ch_Teki1_1_55_V36_BW3_Val0_0_0_drt(Kazu1) >= 11 And ch_Teki1_1_55_V36_BW3_Val0_0_0_drt(Kazu1) <= 100 Then ch_Teki1_1_55_V36_BW3_Val0_0_0_dr(Kazu1) = ch_Teki1_1_55_V36_BW3_Val0_0_0_dr(Kazu1) - (2 * 2 * Math.PI / 360)
                    ' Holding drt at 102 keeps it outside both windows above, so after step 100
                    ' the heading stays fixed and the bullet flies straight.
                    If ch_Teki1_1_55_V36_BW3_Val0_0_0_drt(Kazu1) >= 101 Then ch_Teki1_1_55_V36_BW3_Val0_0_0_drt(Kazu1) = 102

                    ' The step is rounded to a whole number with CInt, which rounds halves to
                    ' even; with dx = 24 and dr at 18 degrees, 24 * 0.951 = 22.8 gives 23.
                    ch_Teki1_1_55_V36_BW3_Val0_0_0_x(Kazu1) = ch_Teki1_1_55_V36_BW3_Val0_0_0_x(Kazu1) + CInt(ch_Teki1_1_55_V36_BW3_Val0_0_0_dx(Kazu1) * Math.Cos(0 + ch_Teki1_1_55_V36_BW3_Val0_0_0_dr(Kazu1)))
                    ch_Teki1_1_55_V36_BW3_Val0_0_0_y(Kazu1) = ch_Teki1_1_55_V36_BW3_Val0_0_0_y(Kazu1) + CInt(ch_Teki1_1_55_V36_BW3_Val0_0_0_dy(Kazu1) * Math.Sin(0 + ch_Teki1_1_55_V36_BW3_Val0_0_0_dr(Kazu1)))
                    ' A bullet is retired only once it is 1000 pixels beyond the Screen_Width by Screen_Height
                    ' area. It is then parked with zero speed and marked inactive.
                    If ch_Teki1_1_55_V36_BW3_Val0_0_0_x(Kazu1) <= -1000 Or ch_Teki1_1_55_V36_BW3_Val0_0_0_x(Kazu1) >= Screen_Width + 1000 Or ch_Teki1_1_55_V36_BW3_Val0_0_0_y(Kazu1) <= -1000 Or ch_Teki1_1_55_V36_BW3_Val0_0_0_y(Kazu1) >= Screen_Height + 1000 Then
                        ' Retired slots are parked far to the right of the screen, matching the
                        ' rest position used by Init.
                        ch_Teki1_1_55_V36_BW3_Val0_0_0_x(Kazu1) = Screen_Width + 2550
                        ' The division yields a Double that is rounded into the Integer; for
                        ' example, Screen_Height = 480 gives 235.
                        ch_Teki1_1_55_V36_BW3_Val0_0_0_y(Kazu1) = (Screen_Height - 10) / 2
                        ch_Teki1_1_55_V36_BW3_Val0_0_0_dx(Kazu1) = 0
                        ch_Teki1_1_55_V36_BW3_Val0_0_0_dy(Kazu1) = 0
                        ' Clearing the flag makes later passes skip this slot.
                        ch_Teki1_1_55_V36_BW3_Val0_0_0_active(Kazu1) = 0
                    End If
                    ' Only bullets with a positive x are tested against the player.
                    If ch_Teki1_1_55_V36_BW3_Val0_0_0_x(Kazu1) > 0 Then '撃墜えお
                        ' The box test runs while the player is active, or while no hit has yet
                        ' been recorded.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is a strip 10 wide and 30 tall relative to the player's
                            ' origin; for example, Px = 100 and Py = 200 give x from 120 to 130
                            ' and y from 230 to 260.
                            If ch_Teki1_1_55_V36_BW3_Val0_0_0_x(Kazu1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_55_V36_BW3_Val0_0_0_x(Kazu1) <= ch_Jiki1_1_Px + 30 Then
                                If ch_Teki1_1_55_V36_BW3_Val0_0_0_y(Kazu1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_55_V36_BW3_Val0_0_0_y(Kazu1) <= ch_Jiki1_1_Py + 60 Then
                                    ' The flag is only set here, never cleared, so one hit stays
                                    ' recorded for code elsewhere to act on.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next Kazu1
    End Sub

    ''' <summary>
    ''' Returns every slot of pool _0_0_1 to the parked position with zero speed, heading and timers
    ''' and marks it inactive. The volley counter is also reset so a new pattern starts from the
    ''' beginning.
    ''' </summary>
    Public Sub InitTeki1_1_55_V36_BW3_Val0_0_1()
        Dim i As Integer

        For i = 0 To 107
            ch_Teki1_1_55_V36_BW3_Val0_0_1_x(i) = Screen_Width + 2550
            ch_Teki1_1_55_V36_BW3_Val0_0_1_y(i) = (Screen_Height - 10) / 2
            ch_Teki1_1_55_V36_BW3_Val0_0_1_dx(i) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_1_dy(i) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_1_dr(i) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_1_drt(i) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_1_acnt(i) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_1_stf(i) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_1_bonbon(i) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_1_bonbon_cnt(i) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_1_active(i) = 0
        Next i
        ' The pool's volley counter starts over as well.
        ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 0
    End Sub

    ''' <summary>
    ''' Launches slot Kazu1 of pool _0_0_1 from enemy 55's current position. The placement and
    ''' heading come from m_Back_No and from which third of the pool the index falls in.
    ''' </summary>
    Public Sub PutTeki1_1_55_V36_BW3_Val0_0_1(ByVal Kazu1 As Integer)
        ' A slot already in flight is left untouched, so repeated requests for the same index do
        ' nothing until that bullet is retired.
        If ch_Teki1_1_55_V36_BW3_Val0_0_1_active(Kazu1) = 0 Then
            If m_Back_No = 4 Then
                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ' On background 4 the constants add up to x + 110 and y - 170, with offsets
                    ' from Rt1_2 and Rt1_3 of enemy 55.
                    ch_Teki1_1_55_V36_BW3_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(55) - 25 + 30 + 40 + 1.5 * ch_Teki1_1_Rt1_2(55) + 2.6 * ch_Teki1_1_Rt1_3(55) + 35 + 30
                    ch_Teki1_1_55_V36_BW3_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(55) - 30 - 35 - 30 - 30 - 45 - 3 * ch_Teki1_1_Rt1_3(55)
                End If
                If Kazu1 >= 36 And Kazu1 <= 71 Then
                    ' The middle group sits at x + 70 + 1.5 * Rt1_2, y - 175 - 3 * Rt1_3; the
                    ' first and third groups lie 40 + 2.6 * Rt1_3 to either side of it in x.
                    ch_Teki1_1_55_V36_BW3_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(55) + 30 + 30 + 1.5 * ch_Teki1_1_Rt1_2(55) + 10
                    ch_Teki1_1_55_V36_BW3_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(55) - 30 - 35 - 30 - 30 - 50 - 3 * ch_Teki1_1_Rt1_3(55)
                End If
                If Kazu1 >= 72 And Kazu1 <= 107 Then
                    ' The constants here sum to x + 30, and the Rt1_3 term is subtracted,
                    ' mirroring the first group around the middle one.
                    ch_Teki1_1_55_V36_BW3_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(55) - 25 + 30 + 40 - 20 + 1.5 * ch_Teki1_1_Rt1_2(55) - 2.6 * ch_Teki1_1_Rt1_3(55) + 35 - 30
                    ch_Teki1_1_55_V36_BW3_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(55) - 30 - 35 - 30 - 30 - 45 - 3 * ch_Teki1_1_Rt1_3(55)
                End If
            End If
            If m_Back_No = 5 Then
                If m_Back_No = 5 Then
                    ' On background 5 all 108 slots share one spawn point: x + 160 + 2.5 * Rt1_2 +
                    ' 3 * Rt1_3, y - 30 - 4 * Rt1_3.
                    ch_Teki1_1_55_V36_BW3_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(55) - 35 + 35 + 35 + 60 - 20 + 2.5 * ch_Teki1_1_Rt1_2(55) + 3 * ch_Teki1_1_Rt1_3(55) + 45 + 40
                    ch_Teki1_1_55_V36_BW3_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(55) - 60 - 30 + 80 - 20 - 4 * ch_Teki1_1_Rt1_3(55)
                End If
            End If
            ' For any other m_Back_No, neither x, y nor dr is set here, so the slot keeps the
            ' values it already held.
            If Kazu1 >= 0 And Kazu1 <= 107 Then
                ' Every launched slot gets the same speed of 24 on both axes.
                ch_Teki1_1_55_V36_BW3_Val0_0_1_dx(Kazu1) = 24
                ch_Teki1_1_55_V36_BW3_Val0_0_1_dy(Kazu1) = 24
            End If
            If m_Back_No = 4 Then
                If Kazu1 >= 0 And Kazu1 <= 107 Then
                    ' Background 4 headings are 280, 270 and 260 degrees for the three groups,
                    ' converted to radians; 270 degrees is about 4.712 rad.
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_55_V36_BW3_Val0_0_1_dr(Kazu1) = (370 - 90) * 2 * Math.PI / 360
                    If Kazu1 >= 36 And Kazu1 <= 71 Then ch_Teki1_1_55_V36_BW3_Val0_0_1_dr(Kazu1) = (360 - 90) * 2 * Math.PI / 360
                    If Kazu1 >= 72 And Kazu1 <= 107 Then ch_Teki1_1_55_V36_BW3_Val0_0_1_dr(Kazu1) = (350 - 90) * 2 * Math.PI / 360
                End If
            End If
            If m_Back_No = 5 Then
                ' Background 5 headings fan out at 290, 315 and 340 degrees, 25 degrees apart.
                If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_55_V36_BW3_Val0_0_1_dr(Kazu1) = (380 - 90) * 2 * Math.PI / 360
                If Kazu1 >= 36 And Kazu1 <= 71 Then ch_Teki1_1_55_V36_BW3_Val0_0_1_dr(Kazu1) = (405 - 90) * 2 * Math.PI / 360
                If Kazu1 >= 72 And Kazu1 <= 107 Then ch_Teki1_1_55_V36_BW3_Val0_0_1_dr(Kazu1) = (430 - 90) * 2 * Math.PI / 360
            End If
            ' The per-slot timers and flags are cleared so the new bullet starts its behaviour
            ' from step zero.
            ch_Teki1_1_55_V36_BW3_Val0_0_1_drt(Kazu1) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_1_acnt(Kazu1) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_1_stf(Kazu1) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_1_bonbon(Kazu1) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_1_bonbon_cnt(Kazu1) = 0
            ' The slot is marked active only after all its fields are set, and this flag is what
            ' blocks further launches into it.
            ch_Teki1_1_55_V36_BW3_Val0_0_1_active(Kazu1) = 1
        End If
    End Sub
End Class
