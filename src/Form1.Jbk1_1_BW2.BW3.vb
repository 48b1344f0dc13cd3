' Drives pools of enemy projectiles kept in parallel per-slot arrays on the form (position,
' per-axis speed, heading, turn counter and active flag), with one group of arrays per pattern.
' While m_Back_No is at least 1, a schedule routine counts its calls and, on every second count,
' launches one slot from each block of 36. A volley therefore fans out over 72 counts, and the
' cycle then idles until its counter wraps. The move routine turns each active projectile's
' heading on a fixed curve, advances it, and parks and frees it once it is 1000 pixels past the
' screen. It also raises ch_Jiki1_1_BonBon when a projectile enters a small box relative to the
' player's position, and a slot can be launched again only after the move routine has cleared its
' active flag.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "敵処理_WN002-BW2"
    ''' <summary>
    ''' Launch schedule for the 72-slot pool: at count 2k+2, for k from 0 to 35, it launches slot k
    ''' and its partner k+36, so count 2 fires 0 and 36 and count 72 fires 35 and 71. Counts 73 to
    ''' 182 launch nothing, and with the reset below a full cycle is 182 calls long.
    ''' </summary>
    Sub SetJbk1_1_BW2_Val0_0_1()
        ' With m_Back_No below 1 the counter is frozen, so the schedule resumes where it stopped
        ' rather than restarting.
        If m_Back_No >= 1 Then
            ' Incremented before the checks, so the first call after a reset sees 1 and nothing
            ' fires until the second call.
            ch_Jbk1_1_BW2_Val0_0_1_cnt += 1
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 2 Then
                PutJbk1_1_BW2_Val0_0_1(0)
                PutJbk1_1_BW2_Val0_0_1(36)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 4 Then
                PutJbk1_1_BW2_Val0_0_1(1)
                PutJbk1_1_BW2_Val0_0_1(37)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 6 Then
                PutJbk1_1_BW2_Val0_0_1(2)
                PutJbk1_1_BW2_Val0_0_1(38)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 8 Then
                PutJbk1_1_BW2_Val0_0_1(3)
                PutJbk1_1_BW2_Val0_0_1(39)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 10 Then
                PutJbk1_1_BW2_Val0_0_1(4)
                PutJbk1_1_BW2_Val0_0_1(40)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 12 Then
                PutJbk1_1_BW2_Val0_0_1(5)
                PutJbk1_1_BW2_Val0_0_1(41)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 14 Then
                PutJbk1_1_BW2_Val0_0_1(6)
                PutJbk1_1_BW2_Val0_0_1(42)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 16 Then
                PutJbk1_1_BW2_Val0_0_1(7)
                PutJbk1_1_BW2_Val0_0_1(43)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 18 Then
                PutJbk1_1_BW2_Val0_0_1(8)
                PutJbk1_1_BW2_Val0_0_1(44)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 20 Then
                PutJbk1_1_BW2_Val0_0_1(9)
                PutJbk1_1_BW2_Val0_0_1(45)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 22 Then
                PutJbk1_1_BW2_Val0_0_1(10)
                PutJbk1_1_BW2_Val0_0_1(46)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 24 Then
                PutJbk1_1_BW2_Val0_0_1(11)
                PutJbk1_1_BW2_Val0_0_1(47)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 26 Then
                PutJbk1_1_BW2_Val0_0_1(12)
                PutJbk1_1_BW2_Val0_0_1(48)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 28 Then
                PutJbk1_1_BW2_Val0_0_1(13)
                PutJbk1_1_BW2_Val0_0_1(49)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 30 Then
                PutJbk1_1_BW2_Val0_0_1(14)
                PutJbk1_1_BW2_Val0_0_1(50)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 32 Then
                PutJbk1_1_BW2_Val0_0_1(15)
                PutJbk1_1_BW2_Val0_0_1(51)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 34 Then
                PutJbk1_1_BW2_Val0_0_1(16)
                PutJbk1_1_BW2_Val0_0_1(52)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 36 Then
                PutJbk1_1_BW2_Val0_0_1(17)
                PutJbk1_1_BW2_Val0_0_1(53)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 38 Then
                PutJbk1_1_BW2_Val0_0_1(18)
                PutJbk1_1_BW2_Val0_0_1(54)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 40 Then
                PutJbk1_1_BW2_Val0_0_1(19)
                PutJbk1_1_BW2_Val0_0_1(55)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 42 Then
                PutJbk1_1_BW2_Val0_0_1(20)
                PutJbk1_1_BW2_Val0_0_1(56)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 44 Then
                PutJbk1_1_BW2_Val0_0_1(21)
                PutJbk1_1_BW2_Val0_0_1(57)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 46 Then
                PutJbk1_1_BW2_Val0_0_1(22)
                PutJbk1_1_BW2_Val0_0_1(58)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 48 Then
                PutJbk1_1_BW2_Val0_0_1(23)
                PutJbk1_1_BW2_Val0_0_1(59)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 50 Then
                PutJbk1_1_BW2_Val0_0_1(24)
                PutJbk1_1_BW2_Val0_0_1(60)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 52 Then
                PutJbk1_1_BW2_Val0_0_1(25)
                PutJbk1_1_BW2_Val0_0_1(61)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 54 Then
                PutJbk1_1_BW2_Val0_0_1(26)
                PutJbk1_1_BW2_Val0_0_1(62)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 56 Then
                PutJbk1_1_BW2_Val0_0_1(27)
                PutJbk1_1_BW2_Val0_0_1(63)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 58 Then
                PutJbk1_1_BW2_Val0_0_1(28)
                PutJbk1_1_BW2_Val0_0_1(64)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 60 Then
                PutJbk1_1_BW2_Val0_0_1(29)
                PutJbk1_1_BW2_Val0_0_1(65)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 62 Then
                PutJbk1_1_BW2_Val0_0_1(30)
                PutJbk1_1_BW2_Val0_0_1(66)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 64 Then
                PutJbk1_1_BW2_Val0_0_1(31)
                PutJbk1_1_BW2_Val0_0_1(67)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 66 Then
                PutJbk1_1_BW2_Val0_0_1(32)
                PutJbk1_1_BW2_Val0_0_1(68)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 68 Then
                PutJbk1_1_BW2_Val0_0_1(33)
                PutJbk1_1_BW2_Val0_0_1(69)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 70 Then
                PutJbk1_1_BW2_Val0_0_1(34)
                PutJbk1_1_BW2_Val0_0_1(70)
            End If
            If ch_Jbk1_1_BW2_Val0_0_1_cnt = 72 Then
                PutJbk1_1_BW2_Val0_0_1(35)
                PutJbk1_1_BW2_Val0_0_1(71)
            End If
            ' Resetting to 0 means the next call sees 1. The >= test also wraps any counter value
            ' above 182, which a plain = 182 test would let grow without end.
            If ch_Jbk1_1_BW2_Val0_0_1_cnt >= 182 Then
                ch_Jbk1_1_BW2_Val0_0_1_cnt = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Advances all 72 slots by one step. Each active projectile's heading dr decreases by pi/10
    ''' per call for its first 10 calls, a half turn, then by pi/180 per call for the next 90 calls,
    ''' a further quarter turn, and stays fixed after that. Once drt reaches 101, the heading is
    ''' therefore the launch heading minus 3*pi/2.
    ''' </summary>
    Sub MoveJbk1_1_BW2_Val0_0_1()
        Dim cnt As Integer

        For cnt = 0 To 71
            ' Inactive slots are skipped entirely, including the hit test, so a parked projectile
            ' never sets the player's flag.
            If ch_Jbk1_1_BW2_Val0_0_1_active(cnt) = 1 Then
                ch_Jbk1_1_BW2_Val0_0_1_drt(cnt) += 1
                ' A slot with drt 0 turns on its very first move, because drt is raised to 1
                ' before these band tests.
                If ch_Jbk1_1_BW2_Val0_0_1_drt(cnt) >= 1 And ch_Jbk1_1_BW2_Val0_0_1_drt(cnt) <= 10 Then
                    ch_Jbk1_1_BW2_Val0_0_1_dr(cnt) -= Math.PI / 10
                End If
                If ch_Jbk1_1_BW2_Val0_0_1_drt(cnt) >= 11 And ch_Jbk1_1_BW2_Val0_0_1_drt(cnt) <= 100 Then
                    ch_Jbk1_1_BW2_Val0_0_1_dr(cnt) -= Math.PI / 180
                End If
                ' Clamping to 102 keeps drt out of both turning bands. The next call raises it to
                ' 103 and it is set back to 102, so it never grows without bound and the heading
                ' stays fixed.
                If ch_Jbk1_1_BW2_Val0_0_1_drt(cnt) >= 101 Then
                    ch_Jbk1_1_BW2_Val0_0_1_drt(cnt) = 102
                End If

                ' x uses dx times the cosine of the heading and y uses dy times its sine, and CInt
                ' rounds each step to the nearest integer (halves to even), so a small component
                ' can round to 0. With dx = dy = 24 and dr = 0.6*pi, the step is CInt(-7.42) = -7
                ' in x and CInt(22.83) = 23 in y.
                ch_Jbk1_1_BW2_Val0_0_1_x(cnt) += CInt(ch_Jbk1_1_BW2_Val0_0_1_dx(cnt) * Math.Cos(0 + ch_Jbk1_1_BW2_Val0_0_1_dr(cnt)))
                ch_Jbk1_1_BW2_Val0_0_1_y(cnt) += CInt(ch_Jbk1_1_BW2_Val0_0_1_dy(cnt) * Math.Sin(0 + ch_Jbk1_1_BW2_Val0_0_1_dr(cnt)))

                ' The out-of-area margin is 1000 pixels beyond every side of the Screen_Width by
                ' Screen_Height area, so a projectile may travel well off screen before its slot
                ' is recycled.
                If ch_Jbk1_1_BW2_Val0_0_1_x(cnt) <= -1000 Or ch_Jbk1_1_BW2_Val0_0_1_x(cnt) >= Screen_Width + 1000 Or ch_Jbk1_1_BW2_Val0_0_1_y(cnt) <= -1000 Or ch_Jbk1_1_BW2_Val0_0_1_y(cnt) >= Screen_Height + 1000 Then
                    ' A parked bullet sits at Screen_Width + 2550 and half of Screen_Height - 10, with zero speed.
                    ' Clearing active frees the slot for the next launch.
                    ch_Jbk1_1_BW2_Val0_0_1_x(cnt) = Screen_Width + 2550
                    ' The division yields a Double that CInt rounds: Screen_Height 480 gives 235,
                    ' and 481 gives 235.5, which rounds to even 236.
                    ch_Jbk1_1_BW2_Val0_0_1_y(cnt) = CInt((Screen_Height - 10) / 2)
                    ch_Jbk1_1_BW2_Val0_0_1_dx(cnt) = 0
                    ch_Jbk1_1_BW2_Val0_0_1_dy(cnt) = 0
                    ch_Jbk1_1_BW2_Val0_0_1_active(cnt) = 0
                End If
                ' A slot parked earlier in this same pass still reaches this test, but its x of
                ' Screen_Width + 2550 lies outside the box unless the player's Px is near that
                ' value.
                If ch_Jbk1_1_BW2_Val0_0_1_x(cnt) > 0 Then
                    ' A hit is registered while the player is active or not yet flagged; once
                    ' BonBon is 1 and Active is not 1, further hits are ignored.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The box is tested against the projectile's single point: x from Px + 20
                        ' to Px + 30 inclusive (11 pixels) and y from Py + 30 to Py + 60 (31
                        ' pixels). For Px = 100, any x from 120 to 130 qualifies.
                        If ((ch_Jbk1_1_BW2_Val0_0_1_x(cnt) >= ch_Jiki1_1_Px + 20 And ch_Jbk1_1_BW2_Val0_0_1_x(cnt) <= ch_Jiki1_1_Px + 30)) Then
                            If (ch_Jbk1_1_BW2_Val0_0_1_y(cnt) >= ch_Jiki1_1_Py + 30 And ch_Jbk1_1_BW2_Val0_0_1_y(cnt) <= ch_Jiki1_1_Py + 60) Then
                                ' Only the flag is set: the projectile is neither deactivated nor
                                ' counted, so it keeps flying and can set the flag again on later
                                ' calls.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next
    End Sub
#End Region

#Region "敵処理_WN003-BW3"
    ''' <summary>
    ''' Parks all 108 slots of the first three-way pool at the same point the move routine uses for
    ''' projectiles that leave the area. It also zeroes the schedule counter, so the next schedule
    ''' call begins a fresh volley at count 1.
    ''' </summary>
    Sub InitJbk1_1_BW3_Val0_0_0()
        Dim cnt As Integer

        For cnt = 0 To 107
            ch_Jbk1_1_BW3_Val0_0_0_x(cnt) = Screen_Width + 2550
            ch_Jbk1_1_BW3_Val0_0_0_y(cnt) = CInt((Screen_Height - 10) / 2)
            ch_Jbk1_1_BW3_Val0_0_0_dx(cnt) = 0
            ch_Jbk1_1_BW3_Val0_0_0_dy(cnt) = 0
            ch_Jbk1_1_BW3_Val0_0_0_dr(cnt) = 0
            ch_Jbk1_1_BW3_Val0_0_0_drt(cnt) = 0
            ch_Jbk1_1_BW3_Val0_0_0_acnt(cnt) = 0
            ch_Jbk1_1_BW3_Val0_0_0_stf(cnt) = 0
            ch_Jbk1_1_BW3_Val0_0_0_bonbon(cnt) = 0
            ch_Jbk1_1_BW3_Val0_0_0_bonbon_cnt(cnt) = 0
            ch_Jbk1_1_BW3_Val0_0_0_active(cnt) = 0
        Next
        ch_Jbk1_1_BW3_Val0_0_0_cnt = 0
    End Sub

    ''' <summary>
    ''' Launches one slot of the three-way pool. A slot whose active flag is still 1 is left
    ''' untouched, so a launch that comes round while that slot's previous projectile is in flight
    ''' is silently dropped.
    ''' </summary>
    Sub PutJbk1_1_BW3_Val0_0_0(ByVal Kazu1 As Integer)
        If ch_Jbk1_1_BW3_Val0_0_0_active(Kazu1) = 0 Then
            ' Position and heading are set only when m_Back_No is 5. Otherwise a slot parked by
            ' Init or by the move routine keeps its x of Screen_Width + 2550, which is past the
            ' Screen_Width + 1000 edge, so the next move call parks it again and clears active.
            If m_Back_No = 5 Then
                ' The spawn point is an offset from Px, Py: the constants sum to Px - 160 -
                ' 2*Rt1_3 and Py + 125 + 2*Rt1_3. For example, Rt1_3 = 10 gives Px - 180 and Py +
                ' 145, so each unit of Rt1_3 lowers x and raises y by 2.
                ch_Jbk1_1_BW3_Val0_0_0_x(Kazu1) = ch_Jbk1_1_Px - 75 - 65 - 40 - 2 * ch_Jbk1_1_Rt1_3 + 20
                ch_Jbk1_1_BW3_Val0_0_0_y(Kazu1) = ch_Jbk1_1_Py - 75 + 10 + 40 + 2 * ch_Jbk1_1_Rt1_3 + 170 - 20
            End If

            ' Every slot gets a speed of 24 on both axes, so each move step has length 24 before
            ' rounding.
            If Kazu1 >= 0 And Kazu1 <= 107 Then
                ch_Jbk1_1_BW3_Val0_0_0_dx(Kazu1) = 24
                ch_Jbk1_1_BW3_Val0_0_0_dy(Kazu1) = 24
            End If
            If m_Back_No = 5 Then
                If Kazu1 >= 0 And Kazu1 <= 107 Then
                    ' The three blocks of 36 slots differ only in launch heading: pi/2 for slots 0
                    ' to 35, pi/2 + pi/9 (20 degrees more) for 36 to 71, and pi/2 + 2*pi/9 for 72
                    ' to 107. After the move routine adds 3*pi/2, they settle at 2*pi, 2*pi + pi/9
                    ' and 2*pi + 2*pi/9.
                    If Kazu1 >= 0 And Kazu1 <= 35 Then
                        ch_Jbk1_1_BW3_Val0_0_0_dr(Kazu1) = Math.PI / 2
                    End If
                    If Kazu1 >= 36 And Kazu1 <= 71 Then
                        ch_Jbk1_1_BW3_Val0_0_0_dr(Kazu1) = Math.PI / 2 + Math.PI / 9
                    End If
                    If Kazu1 >= 72 And Kazu1 <= 107 Then
                        ch_Jbk1_1_BW3_Val0_0_0_dr(Kazu1) = Math.PI / 2 + Math.PI / 9 * 2
                    End If
                End If
            End If
            ' drt is zeroed here because the move routine's turning bands count from it; a reused
            ' slot would otherwise keep its clamped 102 and never turn.
            ch_Jbk1_1_BW3_Val0_0_0_drt(Kazu1) = 0
            ch_Jbk1_1_BW3_Val0_0_0_acnt(Kazu1) = 0
            ch_Jbk1_1_BW3_Val0_0_0_stf(Kazu1) = 0
            ch_Jbk1_1_BW3_Val0_0_0_bonbon(Kazu1) = 0
            ch_Jbk1_1_BW3_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ' Setting active last marks the slot as in flight. This lets the move routine process
            ' it and blocks further launches into it until it is parked.
            ch_Jbk1_1_BW3_Val0_0_0_active(Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Same schedule as the two-way pool but with three slots per step: count 2k+2 launches k, k+36
    ''' and k+72 for k from 0 to 35, so count 72 fires 35, 71 and 107. Counts 73 to 172 launch
    ''' nothing, giving a cycle of 172 calls.
    ''' </summary>
    Sub SetJbk1_1_BW3_Val0_0_0()
        If m_Back_No >= 1 Then
            ch_Jbk1_1_BW3_Val0_0_0_cnt += 1
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 2 Then
                PutJbk1_1_BW3_Val0_0_0(0)
                PutJbk1_1_BW3_Val0_0_0(36)
                PutJbk1_1_BW3_Val0_0_0(72)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 4 Then
                PutJbk1_1_BW3_Val0_0_0(1)
                PutJbk1_1_BW3_Val0_0_0(37)
                PutJbk1_1_BW3_Val0_0_0(73)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 6 Then
                PutJbk1_1_BW3_Val0_0_0(2)
                PutJbk1_1_BW3_Val0_0_0(38)
                PutJbk1_1_BW3_Val0_0_0(74)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 8 Then
                PutJbk1_1_BW3_Val0_0_0(3)
                PutJbk1_1_BW3_Val0_0_0(39)
                PutJbk1_1_BW3_Val0_0_0(75)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 10 Then
                PutJbk1_1_BW3_Val0_0_0(4)
                PutJbk1_1_BW3_Val0_0_0(40)
                PutJbk1_1_BW3_Val0_0_0(76)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 12 Then
                PutJbk1_1_BW3_Val0_0_0(5)
                PutJbk1_1_BW3_Val0_0_0(41)
                PutJbk1_1_BW3_Val0_0_0(77)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 14 Then
                PutJbk1_1_BW3_Val0_0_0(6)
                PutJbk1_1_BW3_Val0_0_0(42)
                PutJbk1_1_BW3_Val0_0_0(78)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 16 Then
                PutJbk1_1_BW3_Val0_0_0(7)
                PutJbk1_1_BW3_Val0_0_0(43)
                PutJbk1_1_BW3_Val0_0_0(79)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 18 Then
                PutJbk1_1_BW3_Val0_0_0(8)
                PutJbk1_1_BW3_Val0_0_0(44)
                PutJbk1_1_BW3_Val0_0_0(80)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 20 Then
                PutJbk1_1_BW3_Val0_0_0(9)
                PutJbk1_1_BW3_Val0_0_0(45)
                PutJbk1_1_BW3_Val0_0_0(81)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 22 Then
                PutJbk1_1_BW3_Val0_0_0(10)
                PutJbk1_1_BW3_Val0_0_0(46)
                PutJbk1_1_BW3_Val0_0_0(82)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 24 Then
                PutJbk1_1_BW3_Val0_0_0(11)
                PutJbk1_1_BW3_Val0_0_0(47)
                PutJbk1_1_BW3_Val0_0_0(83)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 26 Then
                PutJbk1_1_BW3_Val0_0_0(12)
                PutJbk1_1_BW3_Val0_0_0(48)
                PutJbk1_1_BW3_Val0_0_0(84)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 28 Then
                PutJbk1_1_BW3_Val0_0_0(13)
                PutJbk1_1_BW3_Val0_0_0(49)
                PutJbk1_1_BW3_Val0_0_0(85)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 30 Then
                PutJbk1_1_BW3_Val0_0_0(14)
                PutJbk1_1_BW3_Val0_0_0(50)
                PutJbk1_1_BW3_Val0_0_0(86)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 32 Then
                PutJbk1_1_BW3_Val0_0_0(15)
                PutJbk1_1_BW3_Val0_0_0(51)
                PutJbk1_1_BW3_Val0_0_0(87)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 34 Then
                PutJbk1_1_BW3_Val0_0_0(16)
                PutJbk1_1_BW3_Val0_0_0(52)
                PutJbk1_1_BW3_Val0_0_0(88)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 36 Then
                PutJbk1_1_BW3_Val0_0_0(17)
                PutJbk1_1_BW3_Val0_0_0(53)
                PutJbk1_1_BW3_Val0_0_0(89)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 38 Then
                PutJbk1_1_BW3_Val0_0_0(18)
                PutJbk1_1_BW3_Val0_0_0(54)
                PutJbk1_1_BW3_Val0_0_0(90)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 40 Then
                PutJbk1_1_BW3_Val0_0_0(19)
                PutJbk1_1_BW3_Val0_0_0(55)
                PutJbk1_1_BW3_Val0_0_0(91)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 42 Then
                PutJbk1_1_BW3_Val0_0_0(20)
                PutJbk1_1_BW3_Val0_0_0(56)
                PutJbk1_1_BW3_Val0_0_0(92)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 44 Then
                PutJbk1_1_BW3_Val0_0_0(21)
                PutJbk1_1_BW3_Val0_0_0(57)
                PutJbk1_1_BW3_Val0_0_0(93)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 46 Then
                PutJbk1_1_BW3_Val0_0_0(22)
                PutJbk1_1_BW3_Val0_0_0(58)
                PutJbk1_1_BW3_Val0_0_0(94)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 48 Then
                PutJbk1_1_BW3_Val0_0_0(23)
                PutJbk1_1_BW3_Val0_0_0(59)
                PutJbk1_1_BW3_Val0_0_0(95)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 50 Then
                PutJbk1_1_BW3_Val0_0_0(24)
                PutJbk1_1_BW3_Val0_0_0(60)
                PutJbk1_1_BW3_Val0_0_0(96)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 52 Then
                PutJbk1_1_BW3_Val0_0_0(25)
                PutJbk1_1_BW3_Val0_0_0(61)
                PutJbk1_1_BW3_Val0_0_0(97)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 54 Then
                PutJbk1_1_BW3_Val0_0_0(26)
                PutJbk1_1_BW3_Val0_0_0(62)
                PutJbk1_1_BW3_Val0_0_0(98)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 56 Then
                PutJbk1_1_BW3_Val0_0_0(27)
                PutJbk1_1_BW3_Val0_0_0(63)
                PutJbk1_1_BW3_Val0_0_0(99)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 58 Then
                PutJbk1_1_BW3_Val0_0_0(28)
                PutJbk1_1_BW3_Val0_0_0(64)
                PutJbk1_1_BW3_Val0_0_0(100)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 60 Then
                PutJbk1_1_BW3_Val0_0_0(29)
                PutJbk1_1_BW3_Val0_0_0(65)
                PutJbk1_1_BW3_Val0_0_0(101)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 62 Then
                PutJbk1_1_BW3_Val0_0_0(30)
                PutJbk1_1_BW3_Val0_0_0(66)
                PutJbk1_1_BW3_Val0_0_0(102)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 64 Then
                PutJbk1_1_BW3_Val0_0_0(31)
                PutJbk1_1_BW3_Val0_0_0(67)
                PutJbk1_1_BW3_Val0_0_0(103)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 66 Then
                PutJbk1_1_BW3_Val0_0_0(32)
                PutJbk1_1_BW3_Val0_0_0(68)
                PutJbk1_1_BW3_Val0_0_0(104)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 68 Then
                PutJbk1_1_BW3_Val0_0_0(33)
                PutJbk1_1_BW3_Val0_0_0(69)
                PutJbk1_1_BW3_Val0_0_0(105)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 70 Then
                PutJbk1_1_BW3_Val0_0_0(34)
                PutJbk1_1_BW3_Val0_0_0(70)
                PutJbk1_1_BW3_Val0_0_0(106)
            End If
            If ch_Jbk1_1_BW3_Val0_0_0_cnt = 72 Then
                PutJbk1_1_BW3_Val0_0_0(35)
                PutJbk1_1_BW3_Val0_0_0(71)
                PutJbk1_1_BW3_Val0_0_0(107)
            End If
            ' This counter wraps at 172, ten counts sooner than the two-way pool's 182. Two
            ' schedules called once per frame from the same start therefore fall out of step after
            ' the first cycle.
            If ch_Jbk1_1_BW3_Val0_0_0_cnt >= 172 Then
                ch_Jbk1_1_BW3_Val0_0_0_cnt = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same stepping as the two-way move routine, but over 108 slots and with dr increasing: pi/10
    ''' per call for 10 calls, then pi/180 for 90 calls, 3*pi/2 in all. Slot 0, launched at pi/2,
    ''' reaches dr = 0.6*pi and steps (-7, 23) on its first call, and after 100 calls reaches dr =
    ''' 2*pi and moves +24 in x per call.
    ''' </summary>
    Sub MoveJbk1_1_BW3_Val0_0_0()
        Dim cnt As Integer

        For cnt = 0 To 107
            If ch_Jbk1_1_BW3_Val0_0_0_active(cnt) = 1 Then
                ch_Jbk1_1_BW3_Val0_0_0_drt(cnt) += 1
                If ch_Jbk1_1_BW3_Val0_0_0_drt(cnt) >= 1 And ch_Jbk1_1_BW3_Val0_0_0_drt(cnt) <= 10 Then
                    ch_Jbk1_1_BW3_Val0_0_0_dr(cnt) += Math.PI / 10
                End If
                If ch_Jbk1_1_BW3_Val0_0_0_drt(cnt) >= 11 And ch_Jbk1_1_BW3_Val0_0_0_drt(cnt) <= 100 Then
                    ch_Jbk1_1_BW3_Val0_0_0_dr(cnt) += Math.PI / 180
                End If
                ' After 100 calls the heading is frozen, and the clamp keeps the counter from
                ' growing on later calls.
                If ch_Jbk1_1_BW3_Val0_0_0_drt(cnt) >= 101 Then
                    ch_Jbk1_1_BW3_Val0_0_0_drt(cnt) = 102
                End If

                ch_Jbk1_1_BW3_Val0_0_0_x(cnt) += CInt(ch_Jbk1_1_BW3_Val0_0_0_dx(cnt) * Math.Cos(0 + ch_Jbk1_1_BW3_Val0_0_0_dr(cnt)))
                ch_Jbk1_1_BW3_Val0_0_0_y(cnt) += CInt(ch_Jbk1_1_BW3_Val0_0_0_dy(cnt) * Math.Sin(0 + ch_Jbk1_1_BW3_Val0_0_0_dr(cnt)))

                ' Outside the 1000-pixel margin the slot is parked at zero speed and its active
                ' flag cleared, just as in the two-way pool, so the schedule can reuse it.
                If ch_Jbk1_1_BW3_Val0_0_0_x(cnt) <= -1000 Or ch_Jbk1_1_BW3_Val0_0_0_x(cnt) >= Screen_Width + 1000 Or ch_Jbk1_1_BW3_Val0_0_0_y(cnt) <= -1000 Or ch_Jbk1_1_BW3_Val0_0_0_y(cnt) >= Screen_Height + 1000 Then
                    ch_Jbk1_1_BW3_Val0_0_0_x(cnt) = Screen_Width + 2550
                    ch_Jbk1_1_BW3_Val0_0_0_y(cnt) = CInt((Screen_Height - 10) / 2)
                    ch_Jbk1_1_BW3_Val0_0_0_dx(cnt) = 0
                    ch_Jbk1_1_BW3_Val0_0_0_dy(cnt) = 0
                    ch_Jbk1_1_BW3_Val0_0_0_active(cnt) = 0
                End If
                ' Same player hit test as the two-way pool, with the same box and the same
                ' Active/BonBon gate.
                If ch_Jbk1_1_BW3_Val0_0_0_x(cnt) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If ((ch_Jbk1_1_BW3_Val0_0_0_x(cnt) >= ch_Jiki1_1_Px + 20 And ch_Jbk1_1_BW3_Val0_0_0_x(cnt) <= ch_Jiki1_1_Px + 30)) Then
                            If (ch_Jbk1_1_BW3_Val0_0_0_y(cnt) >= ch_Jiki1_1_Py + 30 And ch_Jbk1_1_BW3_Val0_0_0_y(cnt) <= ch_Jiki1_1_Py + 60) Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Parks all 108 slots of the second three-way pool's arrays and zeroes that pool's own
    ''' counter. It changes none of the first pool's state, so each pool is reset only by its own
    ''' Init.
    ''' </summary>
    Sub InitJbk1_1_BW3_Val0_0_1()
        Dim cnt As Integer

        For cnt = 0 To 107
            ch_Jbk1_1_BW3_Val0_0_1_x(cnt) = Screen_Width + 2550
            ch_Jbk1_1_BW3_Val0_0_1_y(cnt) = CInt((Screen_Height - 10) / 2)
            ch_Jbk1_1_BW3_Val0_0_1_dx(cnt) = 0
            ch_Jbk1_1_BW3_Val0_0_1_dy(cnt) = 0
            ch_Jbk1_1_BW3_Val0_0_1_dr(cnt) = 0
            ch_Jbk1_1_BW3_Val0_0_1_drt(cnt) = 0
            ch_Jbk1_1_BW3_Val0_0_1_acnt(cnt) = 0
            ch_Jbk1_1_BW3_Val0_0_1_stf(cnt) = 0
            ch_Jbk1_1_BW3_Val0_0_1_bonbon(cnt) = 0
            ch_Jbk1_1_BW3_Val0_0_1_bonbon_cnt(cnt) = 0
            ch_Jbk1_1_BW3_Val0_0_1_active(cnt) = 0
        Next
        ch_Jbk1_1_BW3_Val0_0_1_cnt = 0
    End Sub

#End Region

End Class
