' Spawns, moves and parks groups of shots kept in parallel per-slot arrays on the form: position,
' per-axis speed, heading, a turn timer and an active flag. SetJbk1_1_BW3_Val0_0_1 counts its own
' calls and, on set counts, hands three slot numbers to PutJbk1_1_BW3_Val0_0_1, which claims any
' slot whose active flag is 0 and gives it a start point and heading. MoveJbk1_1_BW3_Val0_0_1 then
' turns and steps every active slot, parks it once it leaves the field, and raises
' ch_Jiki1_1_BonBon when a shot lands in a small box near ch_Jiki1_1_Px/Py. The BW4 routines reset
' and claim a second set of 144 slots the same way, with a different start point and four heading
' groups.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Claims slot Kazu1 for a new shot. Slots 0-35, 36-71 and 72-107 form three heading groups, so
    ''' the slot number alone decides the direction.
    ''' </summary>
    Sub PutJbk1_1_BW3_Val0_0_1(ByVal Kazu1 As Integer)
        ' A slot that is still active is left as it is, so a repeated call cannot restart a shot
        ' that is already in flight.
        If ch_Jbk1_1_BW3_Val0_0_1_active(Kazu1) = 0 Then
            If m_Back_No = 5 Then
                ' The offsets sum to +180 on x and +125 on y, so with ch_Jbk1_1_Rt1_3 = 10 the
                ' shot starts at (Px + 200, Py + 145). When m_Back_No is not 5, x, y and dr keep
                ' whatever values the slot already held.
                ch_Jbk1_1_BW3_Val0_0_1_x(Kazu1) = ch_Jbk1_1_Px - 75 + 65 + 40 + 2 * ch_Jbk1_1_Rt1_3 + 170 - 20
                ch_Jbk1_1_BW3_Val0_0_1_y(Kazu1) = ch_Jbk1_1_Py - 75 + 10 + 40 + 2 * ch_Jbk1_1_Rt1_3 + 170 - 20
            End If
            If 0 <= Kazu1 And Kazu1 <= 107 Then
                ' Speed is 24 on both axes. MoveJbk1_1_BW3_Val0_0_1 multiplies it by the cosine
                ' and sine of the heading each step.
                ch_Jbk1_1_BW3_Val0_0_1_dx(Kazu1) = 24
                ch_Jbk1_1_BW3_Val0_0_1_dy(Kazu1) = 24
            End If
            If m_Back_No = 5 Then
                If 0 <= Kazu1 And Kazu1 <= 107 Then
                    ' Group 0 starts at π/2. Each later group starts at a smaller angle, so the
                    ' three shots fired together leave on spread-out headings.
                    If 0 <= Kazu1 And Kazu1 <= 35 Then
                        ch_Jbk1_1_BW3_Val0_0_1_dr(Kazu1) = Math.PI / 2
                    End If
                    If 36 <= Kazu1 And Kazu1 <= 71 Then
                        ch_Jbk1_1_BW3_Val0_0_1_dr(Kazu1) = 1.2217304763960306
                    End If
                    If 72 <= Kazu1 And Kazu1 <= 107 Then
                        ch_Jbk1_1_BW3_Val0_0_1_dr(Kazu1) = 0.8726646259971648
                    End If
                End If
            End If
            ' Clearing drt restarts the turn schedule in MoveJbk1_1_BW3_Val0_0_1 from its first
            ' phase.
            ch_Jbk1_1_BW3_Val0_0_1_drt(Kazu1) = 0
            ch_Jbk1_1_BW3_Val0_0_1_acnt(Kazu1) = 0
            ch_Jbk1_1_BW3_Val0_0_1_stf(Kazu1) = 0
            ch_Jbk1_1_BW3_Val0_0_1_bonbon(Kazu1) = 0
            ch_Jbk1_1_BW3_Val0_0_1_bonbon_cnt(Kazu1) = 0
            ' Setting this flag last makes the slot visible to the move loop only after all its
            ' fields are filled.
            ch_Jbk1_1_BW3_Val0_0_1_active(Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Fires three shots on every second call, from call 2 to call 72, then waits until the count
    ''' reaches 182 and starts over. While m_Back_No is below 1 the counter does not advance.
    ''' </summary>
    Sub SetJbk1_1_BW3_Val0_0_1()
        If Me.m_Back_No >= 1 Then
            ' The increment comes before the checks, so a counter starting at 0 fires nothing on
            ' the first call. Group step k (0 to 35) fires when the count equals 2(k+1).
            ch_Jbk1_1_BW3_Val0_0_1_cnt += 1
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 2 Then
                ' Each firing takes slot k, k+36 and k+72, one from each heading group. The 36
                ' steps therefore use each slot once per cycle.
                PutJbk1_1_BW3_Val0_0_1(0)
                PutJbk1_1_BW3_Val0_0_1(36)
                PutJbk1_1_BW3_Val0_0_1(72)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 4 Then
                PutJbk1_1_BW3_Val0_0_1(1)
                PutJbk1_1_BW3_Val0_0_1(37)
                PutJbk1_1_BW3_Val0_0_1(73)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 6 Then
                PutJbk1_1_BW3_Val0_0_1(2)
                PutJbk1_1_BW3_Val0_0_1(38)
                PutJbk1_1_BW3_Val0_0_1(74)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 8 Then
                PutJbk1_1_BW3_Val0_0_1(3)
                PutJbk1_1_BW3_Val0_0_1(39)
                PutJbk1_1_BW3_Val0_0_1(75)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 10 Then
                PutJbk1_1_BW3_Val0_0_1(4)
                PutJbk1_1_BW3_Val0_0_1(40)
                PutJbk1_1_BW3_Val0_0_1(76)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 12 Then
                PutJbk1_1_BW3_Val0_0_1(5)
                PutJbk1_1_BW3_Val0_0_1(41)
                PutJbk1_1_BW3_Val0_0_1(77)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 14 Then
                PutJbk1_1_BW3_Val0_0_1(6)
                PutJbk1_1_BW3_Val0_0_1(42)
                PutJbk1_1_BW3_Val0_0_1(78)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 16 Then
                PutJbk1_1_BW3_Val0_0_1(7)
                PutJbk1_1_BW3_Val0_0_1(43)
                PutJbk1_1_BW3_Val0_0_1(79)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 18 Then
                PutJbk1_1_BW3_Val0_0_1(8)
                PutJbk1_1_BW3_Val0_0_1(44)
                PutJbk1_1_BW3_Val0_0_1(80)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 20 Then
                PutJbk1_1_BW3_Val0_0_1(9)
                PutJbk1_1_BW3_Val0_0_1(45)
                PutJbk1_1_BW3_Val0_0_1(81)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 22 Then
                PutJbk1_1_BW3_Val0_0_1(10)
                PutJbk1_1_BW3_Val0_0_1(46)
                PutJbk1_1_BW3_Val0_0_1(82)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 24 Then
                PutJbk1_1_BW3_Val0_0_1(11)
                PutJbk1_1_BW3_Val0_0_1(47)
                PutJbk1_1_BW3_Val0_0_1(83)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 26 Then
                PutJbk1_1_BW3_Val0_0_1(12)
                PutJbk1_1_BW3_Val0_0_1(48)
                PutJbk1_1_BW3_Val0_0_1(84)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 28 Then
                PutJbk1_1_BW3_Val0_0_1(13)
                PutJbk1_1_BW3_Val0_0_1(49)
                PutJbk1_1_BW3_Val0_0_1(85)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 30 Then
                PutJbk1_1_BW3_Val0_0_1(14)
                PutJbk1_1_BW3_Val0_0_1(50)
                PutJbk1_1_BW3_Val0_0_1(86)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 32 Then
                PutJbk1_1_BW3_Val0_0_1(15)
                PutJbk1_1_BW3_Val0_0_1(51)
                PutJbk1_1_BW3_Val0_0_1(87)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 34 Then
                PutJbk1_1_BW3_Val0_0_1(16)
                PutJbk1_1_BW3_Val0_0_1(52)
                PutJbk1_1_BW3_Val0_0_1(88)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 36 Then
                PutJbk1_1_BW3_Val0_0_1(17)
                PutJbk1_1_BW3_Val0_0_1(53)
                PutJbk1_1_BW3_Val0_0_1(89)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 38 Then
                PutJbk1_1_BW3_Val0_0_1(18)
                PutJbk1_1_BW3_Val0_0_1(54)
                PutJbk1_1_BW3_Val0_0_1(90)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 40 Then
                PutJbk1_1_BW3_Val0_0_1(19)
                PutJbk1_1_BW3_Val0_0_1(55)
                PutJbk1_1_BW3_Val0_0_1(91)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 42 Then
                PutJbk1_1_BW3_Val0_0_1(20)
                PutJbk1_1_BW3_Val0_0_1(56)
                PutJbk1_1_BW3_Val0_0_1(92)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 44 Then
                PutJbk1_1_BW3_Val0_0_1(21)
                PutJbk1_1_BW3_Val0_0_1(57)
                PutJbk1_1_BW3_Val0_0_1(93)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 46 Then
                PutJbk1_1_BW3_Val0_0_1(22)
                PutJbk1_1_BW3_Val0_0_1(58)
                PutJbk1_1_BW3_Val0_0_1(94)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 48 Then
                PutJbk1_1_BW3_Val0_0_1(23)
                PutJbk1_1_BW3_Val0_0_1(59)
                PutJbk1_1_BW3_Val0_0_1(95)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 50 Then
                PutJbk1_1_BW3_Val0_0_1(24)
                PutJbk1_1_BW3_Val0_0_1(60)
                PutJbk1_1_BW3_Val0_0_1(96)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 52 Then
                PutJbk1_1_BW3_Val0_0_1(25)
                PutJbk1_1_BW3_Val0_0_1(61)
                PutJbk1_1_BW3_Val0_0_1(97)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 54 Then
                PutJbk1_1_BW3_Val0_0_1(26)
                PutJbk1_1_BW3_Val0_0_1(62)
                PutJbk1_1_BW3_Val0_0_1(98)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 56 Then
                PutJbk1_1_BW3_Val0_0_1(27)
                PutJbk1_1_BW3_Val0_0_1(63)
                PutJbk1_1_BW3_Val0_0_1(99)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 58 Then
                PutJbk1_1_BW3_Val0_0_1(28)
                PutJbk1_1_BW3_Val0_0_1(64)
                PutJbk1_1_BW3_Val0_0_1(100)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 60 Then
                PutJbk1_1_BW3_Val0_0_1(29)
                PutJbk1_1_BW3_Val0_0_1(65)
                PutJbk1_1_BW3_Val0_0_1(101)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 62 Then
                PutJbk1_1_BW3_Val0_0_1(30)
                PutJbk1_1_BW3_Val0_0_1(66)
                PutJbk1_1_BW3_Val0_0_1(102)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 64 Then
                PutJbk1_1_BW3_Val0_0_1(31)
                PutJbk1_1_BW3_Val0_0_1(67)
                PutJbk1_1_BW3_Val0_0_1(103)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 66 Then
                PutJbk1_1_BW3_Val0_0_1(32)
                PutJbk1_1_BW3_Val0_0_1(68)
                PutJbk1_1_BW3_Val0_0_1(104)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 68 Then
                PutJbk1_1_BW3_Val0_0_1(33)
                PutJbk1_1_BW3_Val0_0_1(69)
                PutJbk1_1_BW3_Val0_0_1(105)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 70 Then
                PutJbk1_1_BW3_Val0_0_1(34)
                PutJbk1_1_BW3_Val0_0_1(70)
                PutJbk1_1_BW3_Val0_0_1(106)
            End If
            If ch_Jbk1_1_BW3_Val0_0_1_cnt = 72 Then
                PutJbk1_1_BW3_Val0_0_1(35)
                PutJbk1_1_BW3_Val0_0_1(71)
                PutJbk1_1_BW3_Val0_0_1(107)
            End If
            ' Calls 73 to 181 fire nothing, so one full cycle is 182 calls. If a slot is still
            ' active when its turn comes around again, Put skips it.
            If ch_Jbk1_1_BW3_Val0_0_1_cnt >= 182 Then
                ch_Jbk1_1_BW3_Val0_0_1_cnt = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Advances every active slot by one step: first turn the heading, then move, then park
    ''' anything out of bounds, then test for a hit.
    ''' </summary>
    Sub MoveJbk1_1_BW3_Val0_0_1()
        Dim cnt As Integer
        For cnt = 0 To 107
            If ch_Jbk1_1_BW3_Val0_0_1_active(cnt) = 1 Then
                ' drt counts this shot's steps and picks the turn rate. Steps 1-10 subtract 0.1π
                ' each (π in total). Steps 11-100 subtract π/180 each (π/2 in total). A shot that
                ' starts at π/2 is therefore heading at −π/2 after step 10 and at −π after step
                ' 100.
                ch_Jbk1_1_BW3_Val0_0_1_drt(cnt) += 1
                If 1 <= ch_Jbk1_1_BW3_Val0_0_1_drt(cnt) And _
                   ch_Jbk1_1_BW3_Val0_0_1_drt(cnt) <= 10 Then
                    ch_Jbk1_1_BW3_Val0_0_1_dr(cnt) -= 0.1 * Math.PI
                End If
                If 11 <= ch_Jbk1_1_BW3_Val0_0_1_drt(cnt) And _
                   ch_Jbk1_1_BW3_Val0_0_1_drt(cnt) <= 100 Then
                    ch_Jbk1_1_BW3_Val0_0_1_dr(cnt) -= (Math.PI / 180)
                End If
                ' Once drt passes 100 it is held at 102. Every later increment gives 103, which is
                ' clamped back, so the heading stops changing.
                If 101 <= ch_Jbk1_1_BW3_Val0_0_1_drt(cnt) Then
                    ch_Jbk1_1_BW3_Val0_0_1_drt(cnt) = 102
                End If
                ' The heading is turned before the step, so the first step uses 0.4π. That gives x
                ' += CInt(24 × 0.309) = 7 and y += CInt(24 × 0.951) = 23. CInt rounds halves to
                ' the nearest even integer.
                ch_Jbk1_1_BW3_Val0_0_1_x(cnt) += _
                    CInt(ch_Jbk1_1_BW3_Val0_0_1_dx(cnt) * Math.Cos(0 + ch_Jbk1_1_BW3_Val0_0_1_dr(cnt)))
                ch_Jbk1_1_BW3_Val0_0_1_y(cnt) += _
                    CInt(ch_Jbk1_1_BW3_Val0_0_1_dy(cnt) * Math.Sin(0 + ch_Jbk1_1_BW3_Val0_0_1_dr(cnt)))
                ' Screen_Width and Screen_Height bound the field here, with a 1000-unit margin on each side. A shot
                ' outside it is parked and its slot is freed for PutJbk1_1_BW3_Val0_0_1.
                If ch_Jbk1_1_BW3_Val0_0_1_x(cnt) <= -1000 Or Me.Screen_Width + 1000 <= ch_Jbk1_1_BW3_Val0_0_1_x(cnt) Or _
                   ch_Jbk1_1_BW3_Val0_0_1_y(cnt) <= -1000 Or Me.Screen_Height + 1000 <= ch_Jbk1_1_BW3_Val0_0_1_y(cnt) Then
                    ' This is the same park spot InitJbk1_1_BW4_Val0_0_0 uses. With Screen_Height = 480 the
                    ' parked y is 235.
                    ch_Jbk1_1_BW3_Val0_0_1_x(cnt) = Me.Screen_Width + 2550
                    ch_Jbk1_1_BW3_Val0_0_1_y(cnt) = CInt((Me.Screen_Height - 10) / 2)
                    ch_Jbk1_1_BW3_Val0_0_1_dx(cnt) = 0
                    ch_Jbk1_1_BW3_Val0_0_1_dy(cnt) = 0
                    ch_Jbk1_1_BW3_Val0_0_1_active(cnt) = 0
                End If
                ' The hit test runs after parking. A parked shot therefore has x = Screen_Width +
                ' 2550, which is positive and still reaches the box test.
                If 0 < ch_Jbk1_1_BW3_Val0_0_1_x(cnt) Then
                    If ch_Jiki1_1_Active = 1 Or _
                       ch_Jiki1_1_BonBon = 0 Then
                        ' A hit needs x within Px + 20 to Px + 30 and y within Py + 30 to Py + 60,
                        ' both inclusive. The box is 11 by 31 units.
                        If ch_Jbk1_1_BW3_Val0_0_1_x(cnt) >= ch_Jiki1_1_Px + 20 And _
                           ch_Jbk1_1_BW3_Val0_0_1_x(cnt) <= ch_Jiki1_1_Px + 30 Then
                            If ch_Jbk1_1_BW3_Val0_0_1_y(cnt) >= ch_Jiki1_1_Py + 30 And _
                               ch_Jbk1_1_BW3_Val0_0_1_y(cnt) <= ch_Jiki1_1_Py + 60 Then
                                ' Only the flag is raised here. The shot stays active and keeps
                                ' moving, so it can set the flag again on later steps.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns all 144 slots, 0 to 143, to the inactive parked state and zeroes the spawn counter.
    ''' The Put routine can then claim any of them.
    ''' </summary>
    Sub InitJbk1_1_BW4_Val0_0_0()
        Dim cnt As Integer
        For cnt = 0 To 144 - 1
            ch_Jbk1_1_BW4_Val0_0_0_x(cnt) = Me.Screen_Width + 2550
            ' CInt rounds halves to even. With Screen_Height = 481, (481 − 10) / 2 = 235.5, which
            ' parks at y = 236.
            ch_Jbk1_1_BW4_Val0_0_0_y(cnt) = CInt((Me.Screen_Height - 10) / 2)
            ch_Jbk1_1_BW4_Val0_0_0_dx(cnt) = 0
            ch_Jbk1_1_BW4_Val0_0_0_dy(cnt) = 0
            ch_Jbk1_1_BW4_Val0_0_0_dr(cnt) = 0
            ch_Jbk1_1_BW4_Val0_0_0_drt(cnt) = 0
            ch_Jbk1_1_BW4_Val0_0_0_acnt(cnt) = 0
            ch_Jbk1_1_BW4_Val0_0_0_stf(cnt) = 0
            ch_Jbk1_1_BW4_Val0_0_0_bonbon(cnt) = 0
            ch_Jbk1_1_BW4_Val0_0_0_bonbon_cnt(cnt) = 0
            ch_Jbk1_1_BW4_Val0_0_0_active(cnt) = 0
        Next
        ' Resetting the counter restarts the spawn timing for this set from its first step.
        ch_Jbk1_1_BW4_Val0_0_0_cnt = 0
    End Sub
    ''' <summary>
    ''' Claims slot Kazu1 of the 144-slot set, following the same steps as PutJbk1_1_BW3_Val0_0_1
    ''' but keyed to m_Back_No = 7. It uses four heading groups of 36 slots.
    ''' </summary>
    Sub PutJbk1_1_BW4_Val0_0_0(ByVal Kazu1 As Integer)
        If ch_Jbk1_1_BW4_Val0_0_0_active(Kazu1) = 0 Then
            If m_Back_No = 7 Then
                ' The x offsets sum to −160 and also subtract 2 × ch_Jbk1_1_Rt1_3. With Rt1_3 = 10
                ' the shot starts at (Px − 180, Py + 145). This is left of ch_Jbk1_1_Px, while the
                ' BW3 start is to its right.
                ch_Jbk1_1_BW4_Val0_0_0_x(Kazu1) = ch_Jbk1_1_Px - 75 - 65 - 40 - 2 * ch_Jbk1_1_Rt1_3 + 20
                ch_Jbk1_1_BW4_Val0_0_0_y(Kazu1) = ch_Jbk1_1_Py - 75 + 10 + 40 + 2 * ch_Jbk1_1_Rt1_3 + 170 - 20
            End If
            If 0 <= Kazu1 And Kazu1 <= 143 Then
                ch_Jbk1_1_BW4_Val0_0_0_dx(Kazu1) = 24
                ch_Jbk1_1_BW4_Val0_0_0_dy(Kazu1) = 24
            End If
            If m_Back_No = 7 Then
                If 0 <= Kazu1 And Kazu1 <= 143 Then
                    ' Group 0 starts at π/2. Each later group starts at a larger angle than π/2,
                    ' so its cosine is negative and the x step points toward smaller x.
                    If 0 <= Kazu1 And Kazu1 <= 35 Then
                        ch_Jbk1_1_BW4_Val0_0_0_dr(Kazu1) = Math.PI / 2
                    End If
                    If 36 <= Kazu1 And Kazu1 <= 71 Then
                        ch_Jbk1_1_BW4_Val0_0_0_dr(Kazu1) = 1.8325957145940461
                    End If
                    If 72 <= Kazu1 And Kazu1 <= 107 Then
                        ch_Jbk1_1_BW4_Val0_0_0_dr(Kazu1) = 2.0943951023931953
                    End If
                    If 108 <= Kazu1 And Kazu1 <= 143 Then
                        ch_Jbk1_1_BW4_Val0_0_0_dr(Kazu1) = 2.356194490192345
                    End If
                End If
            End If
            ch_Jbk1_1_BW4_Val0_0_0_drt(Kazu1) = 0
            ch_Jbk1_1_BW4_Val0_0_0_acnt(Kazu1) = 0
            ch_Jbk1_1_BW4_Val0_0_0_stf(Kazu1) = 0
            ch_Jbk1_1_BW4_Val0_0_0_bonbon(Kazu1) = 0
            ch_Jbk1_1_BW4_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ' As in the BW3 routine, the flag is set only after every field for the slot is
            ' filled.
            ch_Jbk1_1_BW4_Val0_0_0_active(Kazu1) = 1
        End If
    End Sub


End Class
