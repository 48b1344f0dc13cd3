' Drives pooled bullet groups on the form. The Init methods park every slot off screen, idle, and
' reset a group's call counter. The Set methods count calls and, on each even count up to 72, hand
' slot indices to a Put method, which arms an idle slot with a start point, speed and heading. The
' Move methods then step each armed slot along a heading that curves over its first hundred steps,
' retire slots that stray far off screen, and raise ch_Jiki1_1_BonBon when a slot enters a small
' box offset from ch_Jiki1_1_Px and ch_Jiki1_1_Py. Each group keeps its own parallel per-slot
' arrays and counter: the BW2 groups have 72 slots launched in pairs, and the BW group moves 36.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Paces launches for the 36-slot group. The counter climbs by one per call, and each even
    ''' value from 2 to 72 launches slot value/2 − 1, so count 10 launches slot 4. Counts 73 to 181
    ''' launch nothing, and at 182 the counter returns to 0, so the next call makes it 1 and a new
    ''' 182-call cycle begins.
    ''' </summary>
    Public Sub SetJbk1_1_BW_Val0_0_1()


        ' While m_Back_No is below 1, nothing is counted or launched, so the cycle pauses where it
        ' is rather than restarting.
        If m_Back_No < 1 Then Exit Sub


        ch_Jbk1_1_BW_Val0_0_1_cnt += 1
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 2 Then
            PutJbk1_1_BW_Val0_0_1(0)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 4 Then
            PutJbk1_1_BW_Val0_0_1(1)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 6 Then
            PutJbk1_1_BW_Val0_0_1(2)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 8 Then
            PutJbk1_1_BW_Val0_0_1(3)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 10 Then
            PutJbk1_1_BW_Val0_0_1(4)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 12 Then
            PutJbk1_1_BW_Val0_0_1(5)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 14 Then
            PutJbk1_1_BW_Val0_0_1(6)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 16 Then
            PutJbk1_1_BW_Val0_0_1(7)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 18 Then
            PutJbk1_1_BW_Val0_0_1(8)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 20 Then
            PutJbk1_1_BW_Val0_0_1(9)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 22 Then
            PutJbk1_1_BW_Val0_0_1(10)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 24 Then
            PutJbk1_1_BW_Val0_0_1(11)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 26 Then
            PutJbk1_1_BW_Val0_0_1(12)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 28 Then
            PutJbk1_1_BW_Val0_0_1(13)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 30 Then
            PutJbk1_1_BW_Val0_0_1(14)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 32 Then
            PutJbk1_1_BW_Val0_0_1(15)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 34 Then
            PutJbk1_1_BW_Val0_0_1(16)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 36 Then
            PutJbk1_1_BW_Val0_0_1(17)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 38 Then
            PutJbk1_1_BW_Val0_0_1(18)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 40 Then
            PutJbk1_1_BW_Val0_0_1(19)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 42 Then
            PutJbk1_1_BW_Val0_0_1(20)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 44 Then
            PutJbk1_1_BW_Val0_0_1(21)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 46 Then
            PutJbk1_1_BW_Val0_0_1(22)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 48 Then
            PutJbk1_1_BW_Val0_0_1(23)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 50 Then
            PutJbk1_1_BW_Val0_0_1(24)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 52 Then
            PutJbk1_1_BW_Val0_0_1(25)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 54 Then
            PutJbk1_1_BW_Val0_0_1(26)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 56 Then
            PutJbk1_1_BW_Val0_0_1(27)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 58 Then
            PutJbk1_1_BW_Val0_0_1(28)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 60 Then
            PutJbk1_1_BW_Val0_0_1(29)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 62 Then
            PutJbk1_1_BW_Val0_0_1(30)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 64 Then
            PutJbk1_1_BW_Val0_0_1(31)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 66 Then
            PutJbk1_1_BW_Val0_0_1(32)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 68 Then
            PutJbk1_1_BW_Val0_0_1(33)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 70 Then
            PutJbk1_1_BW_Val0_0_1(34)
        End If
        If ch_Jbk1_1_BW_Val0_0_1_cnt = 72 Then
            PutJbk1_1_BW_Val0_0_1(35)
        End If
        ' 30 * 6 + 2 is 182, and the >= test means any count at or past 182 restarts the cycle.
        If ch_Jbk1_1_BW_Val0_0_1_cnt >= 30 * 6 + 2 Then
            ch_Jbk1_1_BW_Val0_0_1_cnt = 0
        End If


    End Sub

    ''' <summary>
    ''' Advances every active slot by one step. The heading dr turns by π/10 on each of the first 10
    ''' steps, a half turn in all. It then turns by π/180 on steps 11 to 100, a further quarter
    ''' turn, and stays fixed afterwards. Here dr is decreased, so the path bends the opposite way
    ''' from MoveJbk1_1_BW2_Val0_0_0.
    ''' </summary>
    Public Sub MoveJbk1_1_BW_Val0_0_1()
        Dim cnt As Integer

        For cnt = 0 To 35 Step 1

            ' Idle slots are skipped entirely, so parked slots neither move nor take part in the
            ' hit test.
            If ch_Jbk1_1_BW_Val0_0_1_active(cnt) = 1 Then
                ch_Jbk1_1_BW_Val0_0_1_drt(cnt) += 1
                If ch_Jbk1_1_BW_Val0_0_1_drt(cnt) >= 1 And ch_Jbk1_1_BW_Val0_0_1_drt(cnt) <= 10 Then
                    ch_Jbk1_1_BW_Val0_0_1_dr(cnt) -= Math.PI / 10.0#
                End If
                If ch_Jbk1_1_BW_Val0_0_1_drt(cnt) >= 11 And ch_Jbk1_1_BW_Val0_0_1_drt(cnt) <= 10 * 10 Then
                    ch_Jbk1_1_BW_Val0_0_1_dr(cnt) -= Math.PI / 180.0#
                End If
                ' Once past 100, the step count is pinned at 102. Each later call raises it to 103
                ' and pins it again, so it never re-enters either turning range and never grows
                ' without bound.
                If ch_Jbk1_1_BW_Val0_0_1_drt(cnt) >= 10 * 10 + 1 Then
                    ch_Jbk1_1_BW_Val0_0_1_drt(cnt) = 10 * 10 + 2
                End If
                ' Speeds are scaled by the cosine and sine of dr and rounded by CInt to whole
                ' pixels. With dx at 24 and dr at π/3, x gains 12. A product that rounds to 0
                ' leaves that axis unchanged for the step.
                ch_Jbk1_1_BW_Val0_0_1_x(cnt) += CInt(ch_Jbk1_1_BW_Val0_0_1_dx(cnt) * Math.Cos(0 + ch_Jbk1_1_BW_Val0_0_1_dr(cnt)))
                ch_Jbk1_1_BW_Val0_0_1_y(cnt) += CInt(ch_Jbk1_1_BW_Val0_0_1_dy(cnt) * Math.Sin(0 + ch_Jbk1_1_BW_Val0_0_1_dr(cnt)))
                ' A slot more than 1000 pixels past any screen edge is parked far to the right at
                ' mid-height with zero speed and marked idle. That frees it for the next Put on
                ' the same index.
                If ch_Jbk1_1_BW_Val0_0_1_x(cnt) <= -1000 Or ch_Jbk1_1_BW_Val0_0_1_x(cnt) >= Screen_Width + 1000 Or ch_Jbk1_1_BW_Val0_0_1_y(cnt) <= -1000 Or ch_Jbk1_1_BW_Val0_0_1_y(cnt) >= Screen_Height + 1000 Then
                    ch_Jbk1_1_BW_Val0_0_1_x(cnt) = Screen_Width + 2550
                    ch_Jbk1_1_BW_Val0_0_1_y(cnt) = CInt((Screen_Height - 10) / 2.0#)
                    ch_Jbk1_1_BW_Val0_0_1_dx(cnt) = 0
                    ch_Jbk1_1_BW_Val0_0_1_dy(cnt) = 0
                    ch_Jbk1_1_BW_Val0_0_1_active(cnt) = 0
                End If
                ' The hit test runs after the retire step and only for positive x. A hit is a
                ' point from Px+20 to Px+30 across and from Py+30 to Py+60 down. It only ever sets
                ' ch_Jiki1_1_BonBon to 1 and never clears it.
                If ch_Jbk1_1_BW_Val0_0_1_x(cnt) > 0 Then
                    ' The test is skipped only when ch_Jiki1_1_Active is not 1 and
                    ' ch_Jiki1_1_BonBon is already nonzero.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If ch_Jbk1_1_BW_Val0_0_1_x(cnt) >= ch_Jiki1_1_Px + 20 And ch_Jbk1_1_BW_Val0_0_1_x(cnt) <= ch_Jiki1_1_Px + 30 Then
                            If ch_Jbk1_1_BW_Val0_0_1_y(cnt) >= ch_Jiki1_1_Py + 30 And ch_Jbk1_1_BW_Val0_0_1_y(cnt) <= ch_Jiki1_1_Py + 60 Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If

        Next cnt


    End Sub

    ''' <summary>
    ''' Returns all 72 slots to the same parked, idle state that Move's retire step uses. It also
    ''' restarts the launch counter, so the next Set call begins a fresh cycle.
    ''' </summary>
    Public Sub InitJbk1_1_BW2_Val0_0_0()
        Dim cnt As Integer

        For cnt = 0 To 71 Step 1
            ch_Jbk1_1_BW2_Val0_0_0_x(cnt) = Screen_Width + 2550
            ch_Jbk1_1_BW2_Val0_0_0_y(cnt) = CInt((Screen_Height - 10) / 2.0#)
            ch_Jbk1_1_BW2_Val0_0_0_dx(cnt) = 0
            ch_Jbk1_1_BW2_Val0_0_0_dy(cnt) = 0
            ch_Jbk1_1_BW2_Val0_0_0_dr(cnt) = 0.0#
            ch_Jbk1_1_BW2_Val0_0_0_drt(cnt) = 0
            ch_Jbk1_1_BW2_Val0_0_0_acnt(cnt) = 0
            ch_Jbk1_1_BW2_Val0_0_0_stf(cnt) = 0
            ch_Jbk1_1_BW2_Val0_0_0_bonbon(cnt) = 0
            ch_Jbk1_1_BW2_Val0_0_0_bonbon_cnt(cnt) = 0
            ch_Jbk1_1_BW2_Val0_0_0_active(cnt) = 0
        Next cnt

        ch_Jbk1_1_BW2_Val0_0_0_cnt = 0
    End Sub

    ''' <summary>
    ''' Arms slot Kazu1 only if it is idle, so a slot still in flight when its turn comes round
    ''' again keeps going unchanged. Kazu1 is expected in 0 to 71, the range Init covers.
    ''' </summary>
    Public Sub PutJbk1_1_BW2_Val0_0_0(ByVal Kazu1 As Integer)

        If ch_Jbk1_1_BW2_Val0_0_0_active(Kazu1) = 0 Then
            ' The start point is set only when m_Back_No is 3; otherwise the slot starts wherever
            ' it was parked. The sums come to Px − 160 − 2·Rt1_3 across and Py + 125 + 2·Rt1_3
            ' down. With ch_Jbk1_1_Rt1_3 at 10, the slot starts at Px − 180, Py + 145.
            If m_Back_No = 3 Then
                ch_Jbk1_1_BW2_Val0_0_0_x(Kazu1) = ch_Jbk1_1_Px - 75 - 65 - (20 + 20) - 2 * ch_Jbk1_1_Rt1_3 + 20
                ch_Jbk1_1_BW2_Val0_0_0_y(Kazu1) = ch_Jbk1_1_Py - 75 + 10 + 40 + 2 * ch_Jbk1_1_Rt1_3 + 170 - 20
            End If
            If (Kazu1 >= 0 And Kazu1 <= 71) Then
                ' Both speed factors are 24 pixels per step before Move scales them by cosine and
                ' sine.
                ch_Jbk1_1_BW2_Val0_0_0_dx(Kazu1) = 30 - 6
                ch_Jbk1_1_BW2_Val0_0_0_dy(Kazu1) = 30 - 6
            End If
            If (Kazu1 >= 0 And Kazu1 <= 71) Then
                ' Slots 0 to 35 and slots 36 to 71 start at two different headings. Each pair
                ' launched on the same call therefore leaves one start point along two diverging
                ' curves.
                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Jbk1_1_BW2_Val0_0_0_dr(Kazu1) = 1.9198621771937625
                End If
                If Kazu1 >= 36 And Kazu1 <= 71 Then
                    ch_Jbk1_1_BW2_Val0_0_0_dr(Kazu1) = 2.2689280275926285
                End If
            End If
            ' Clearing drt restarts Move's turning schedule for a reused slot.
            ch_Jbk1_1_BW2_Val0_0_0_drt(Kazu1) = 0
            ch_Jbk1_1_BW2_Val0_0_0_acnt(Kazu1) = 0

            ch_Jbk1_1_BW2_Val0_0_0_stf(Kazu1) = 0
            ch_Jbk1_1_BW2_Val0_0_0_bonbon(Kazu1) = 0
            ch_Jbk1_1_BW2_Val0_0_0_bonbon_cnt(Kazu1) = 0

            ' The active flag is set last, after every other field is ready, and it is the flag
            ' Move checks before touching the slot.
            ch_Jbk1_1_BW2_Val0_0_0_active(Kazu1) = 1
        End If


    End Sub

    ''' <summary>
    ''' Uses the same 182-call cycle as SetJbk1_1_BW_Val0_0_1, but each even count from 2 to 72 arms
    ''' two slots, k and k + 36, where k = count/2 − 1. For example, count 48 arms slots 23 and 59.
    ''' </summary>
    Public Sub SetJbk1_1_BW2_Val0_0_0()


        ' While m_Back_No is below 1, the counter is frozen and no pairs are launched.
        If m_Back_No < 1 Then Exit Sub


        ch_Jbk1_1_BW2_Val0_0_0_cnt += 1
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 2 Then
            PutJbk1_1_BW2_Val0_0_0(0)
            PutJbk1_1_BW2_Val0_0_0(0 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 4 Then
            PutJbk1_1_BW2_Val0_0_0(1)
            PutJbk1_1_BW2_Val0_0_0(1 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 6 Then
            PutJbk1_1_BW2_Val0_0_0(2)
            PutJbk1_1_BW2_Val0_0_0(2 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 8 Then
            PutJbk1_1_BW2_Val0_0_0(3)
            PutJbk1_1_BW2_Val0_0_0(3 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 10 Then
            PutJbk1_1_BW2_Val0_0_0(4)
            PutJbk1_1_BW2_Val0_0_0(4 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 12 Then
            PutJbk1_1_BW2_Val0_0_0(5)
            PutJbk1_1_BW2_Val0_0_0(5 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 14 Then
            PutJbk1_1_BW2_Val0_0_0(6)
            PutJbk1_1_BW2_Val0_0_0(6 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 16 Then
            PutJbk1_1_BW2_Val0_0_0(7)
            PutJbk1_1_BW2_Val0_0_0(7 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 18 Then
            PutJbk1_1_BW2_Val0_0_0(8)
            PutJbk1_1_BW2_Val0_0_0(8 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 20 Then
            PutJbk1_1_BW2_Val0_0_0(9)
            PutJbk1_1_BW2_Val0_0_0(9 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 22 Then
            PutJbk1_1_BW2_Val0_0_0(10)
            PutJbk1_1_BW2_Val0_0_0(10 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 24 Then
            PutJbk1_1_BW2_Val0_0_0(11)
            PutJbk1_1_BW2_Val0_0_0(11 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 26 Then
            PutJbk1_1_BW2_Val0_0_0(12)
            PutJbk1_1_BW2_Val0_0_0(12 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 28 Then
            PutJbk1_1_BW2_Val0_0_0(13)
            PutJbk1_1_BW2_Val0_0_0(13 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 30 Then
            PutJbk1_1_BW2_Val0_0_0(14)
            PutJbk1_1_BW2_Val0_0_0(14 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 32 Then
            PutJbk1_1_BW2_Val0_0_0(15)
            PutJbk1_1_BW2_Val0_0_0(15 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 34 Then
            PutJbk1_1_BW2_Val0_0_0(16)
            PutJbk1_1_BW2_Val0_0_0(16 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 36 Then
            PutJbk1_1_BW2_Val0_0_0(17)
            PutJbk1_1_BW2_Val0_0_0(17 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 38 Then
            PutJbk1_1_BW2_Val0_0_0(18)
            PutJbk1_1_BW2_Val0_0_0(18 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 40 Then
            PutJbk1_1_BW2_Val0_0_0(19)
            PutJbk1_1_BW2_Val0_0_0(19 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 42 Then
            PutJbk1_1_BW2_Val0_0_0(20)
            PutJbk1_1_BW2_Val0_0_0(20 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 44 Then
            PutJbk1_1_BW2_Val0_0_0(21)
            PutJbk1_1_BW2_Val0_0_0(21 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 46 Then
            PutJbk1_1_BW2_Val0_0_0(22)
            PutJbk1_1_BW2_Val0_0_0(22 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 48 Then
            PutJbk1_1_BW2_Val0_0_0(23)
            PutJbk1_1_BW2_Val0_0_0(59)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 50 Then
            PutJbk1_1_BW2_Val0_0_0(24)
            PutJbk1_1_BW2_Val0_0_0(24 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 52 Then
            PutJbk1_1_BW2_Val0_0_0(25)
            PutJbk1_1_BW2_Val0_0_0(25 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 54 Then
            PutJbk1_1_BW2_Val0_0_0(26)
            PutJbk1_1_BW2_Val0_0_0(26 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 56 Then
            PutJbk1_1_BW2_Val0_0_0(27)
            PutJbk1_1_BW2_Val0_0_0(27 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 58 Then
            PutJbk1_1_BW2_Val0_0_0(28)
            PutJbk1_1_BW2_Val0_0_0(64)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 60 Then
            PutJbk1_1_BW2_Val0_0_0(29)
            PutJbk1_1_BW2_Val0_0_0(29 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 62 Then
            PutJbk1_1_BW2_Val0_0_0(30)
            PutJbk1_1_BW2_Val0_0_0(30 + 36)
        End If

        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 64 Then
            PutJbk1_1_BW2_Val0_0_0(31)
            PutJbk1_1_BW2_Val0_0_0(31 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 66 Then
            PutJbk1_1_BW2_Val0_0_0(32)
            PutJbk1_1_BW2_Val0_0_0(32 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 68 Then
            PutJbk1_1_BW2_Val0_0_0(33)
            PutJbk1_1_BW2_Val0_0_0(33 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 70 Then
            PutJbk1_1_BW2_Val0_0_0(34)
            PutJbk1_1_BW2_Val0_0_0(34 + 36)
        End If
        If ch_Jbk1_1_BW2_Val0_0_0_cnt = 72 Then
            PutJbk1_1_BW2_Val0_0_0(35)
            PutJbk1_1_BW2_Val0_0_0(35 + 36)
        End If
        ' Any count at or past 182 sends the counter back to 0, so the first launch of the next
        ' cycle comes two calls later.
        If ch_Jbk1_1_BW2_Val0_0_0_cnt >= 30 * 6 + 2 Then
            ch_Jbk1_1_BW2_Val0_0_0_cnt = 0
        End If


    End Sub

    ''' <summary>
    ''' Steps the 72 slots the same way as MoveJbk1_1_BW_Val0_0_1, except that dr is increased, so
    ''' the path bends the other way. That is a half turn over steps 1 to 10, a quarter turn over
    ''' steps 11 to 100, then a straight line.
    ''' </summary>
    Public Sub MoveJbk1_1_BW2_Val0_0_0()
        Dim cnt As Integer

        For cnt = 0 To 71 Step 1

            If ch_Jbk1_1_BW2_Val0_0_0_active(cnt) = 1 Then
                ch_Jbk1_1_BW2_Val0_0_0_drt(cnt) += 1
                If ch_Jbk1_1_BW2_Val0_0_0_drt(cnt) >= 1 And ch_Jbk1_1_BW2_Val0_0_0_drt(cnt) <= 10 Then
                    ch_Jbk1_1_BW2_Val0_0_0_dr(cnt) += Math.PI / 10.0#
                End If
                If ch_Jbk1_1_BW2_Val0_0_0_drt(cnt) >= 11 And ch_Jbk1_1_BW2_Val0_0_0_drt(cnt) <= 10 * 10 Then
                    ch_Jbk1_1_BW2_Val0_0_0_dr(cnt) += (Math.PI / 180.0#)
                End If
                ' Pinning at 102 keeps the heading fixed after step 100 and stops drt from growing
                ' on long flights.
                If ch_Jbk1_1_BW2_Val0_0_0_drt(cnt) >= 10 * 10 + 1 Then
                    ch_Jbk1_1_BW2_Val0_0_0_drt(cnt) = 10 * 10 + 2
                End If
                ch_Jbk1_1_BW2_Val0_0_0_x(cnt) += CInt(ch_Jbk1_1_BW2_Val0_0_0_dx(cnt) * Math.Cos(0 + ch_Jbk1_1_BW2_Val0_0_0_dr(cnt)))
                ch_Jbk1_1_BW2_Val0_0_0_y(cnt) += CInt(ch_Jbk1_1_BW2_Val0_0_0_dy(cnt) * Math.Sin(0 + ch_Jbk1_1_BW2_Val0_0_0_dr(cnt)))
                ' Retired slots get the same parked position and idle flag that Init gives, so Put
                ' treats them like fresh slots.
                If ch_Jbk1_1_BW2_Val0_0_0_x(cnt) <= -1000 Or ch_Jbk1_1_BW2_Val0_0_0_x(cnt) >= Screen_Width + 1000 Or ch_Jbk1_1_BW2_Val0_0_0_y(cnt) <= -1000 Or ch_Jbk1_1_BW2_Val0_0_0_y(cnt) >= Screen_Height + 1000 Then
                    ch_Jbk1_1_BW2_Val0_0_0_x(cnt) = Screen_Width + 2550
                    ch_Jbk1_1_BW2_Val0_0_0_y(cnt) = CInt((Screen_Height - 10) / 2.0#)
                    ch_Jbk1_1_BW2_Val0_0_0_dx(cnt) = 0
                    ch_Jbk1_1_BW2_Val0_0_0_dy(cnt) = 0
                    ch_Jbk1_1_BW2_Val0_0_0_active(cnt) = 0
                End If
                ' This group uses the same hit box and flag as the 36-slot group, so any of the
                ' groups can raise ch_Jiki1_1_BonBon.
                If ch_Jbk1_1_BW2_Val0_0_0_x(cnt) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If ch_Jbk1_1_BW2_Val0_0_0_x(cnt) >= ch_Jiki1_1_Px + 20 And ch_Jbk1_1_BW2_Val0_0_0_x(cnt) <= ch_Jiki1_1_Px + 30 Then
                            If ch_Jbk1_1_BW2_Val0_0_0_y(cnt) >= ch_Jiki1_1_Py + 30 And ch_Jbk1_1_BW2_Val0_0_0_y(cnt) <= ch_Jiki1_1_Py + 60 Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If

        Next cnt


    End Sub

    ''' <summary>
    ''' Applies the same reset as InitJbk1_1_BW2_Val0_0_0 to the _1 arrays and counter.
    ''' </summary>
    Public Sub InitJbk1_1_BW2_Val0_0_1()
        Dim cnt As Integer

        For cnt = 0 To 71 Step 1
            ch_Jbk1_1_BW2_Val0_0_1_x(cnt) = Screen_Width + 2550
            ch_Jbk1_1_BW2_Val0_0_1_y(cnt) = CInt((Screen_Height - 10) / 2.0#)
            ch_Jbk1_1_BW2_Val0_0_1_dx(cnt) = 0
            ch_Jbk1_1_BW2_Val0_0_1_dy(cnt) = 0
            ch_Jbk1_1_BW2_Val0_0_1_dr(cnt) = 0.0#
            ch_Jbk1_1_BW2_Val0_0_1_drt(cnt) = 0
            ch_Jbk1_1_BW2_Val0_0_1_acnt(cnt) = 0

            ch_Jbk1_1_BW2_Val0_0_1_stf(cnt) = 0
            ch_Jbk1_1_BW2_Val0_0_1_bonbon(cnt) = 0
            ch_Jbk1_1_BW2_Val0_0_1_bonbon_cnt(cnt) = 0
            ch_Jbk1_1_BW2_Val0_0_1_active(cnt) = 0
        Next cnt

        ch_Jbk1_1_BW2_Val0_0_1_cnt = 0
    End Sub

    ''' <summary>
    ''' Mirrors PutJbk1_1_BW2_Val0_0_0 using its own arrays and start headings; only an idle slot is
    ''' armed.
    ''' </summary>
    Public Sub PutJbk1_1_BW2_Val0_0_1(ByVal Kazu1 As Integer)

        If ch_Jbk1_1_BW2_Val0_0_1_active(Kazu1) = 0 Then
            ' The start is Px + 180 + 2·Rt1_3 across and the same Py + 125 + 2·Rt1_3 down as the
            ' _0 group. The two groups therefore start 340 + 4·Rt1_3 apart, one on each side. With
            ' Rt1_3 at 10, this slot starts at Px + 200.
            If m_Back_No = 3 Then
                ch_Jbk1_1_BW2_Val0_0_1_x(Kazu1) = ch_Jbk1_1_Px - 75 + 65 + (20 + 20) + 2 * ch_Jbk1_1_Rt1_3 + 170 - 20
                ch_Jbk1_1_BW2_Val0_0_1_y(Kazu1) = ch_Jbk1_1_Py - 75 + 10 + 40 + 2 * ch_Jbk1_1_Rt1_3 + 170 - 20
            End If
            If (Kazu1 >= 0 And Kazu1 <= 71) Then
                ch_Jbk1_1_BW2_Val0_0_1_dx(Kazu1) = 30 - 6
                ch_Jbk1_1_BW2_Val0_0_1_dy(Kazu1) = 30 - 6
            End If
            If (Kazu1 >= 0 And Kazu1 <= 71) Then
                ' Both headings here are smaller than the _0 group's, again with one value per
                ' half of the pool.
                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Jbk1_1_BW2_Val0_0_1_dr(Kazu1) = 1.2217304763960306
                End If
                If Kazu1 >= 36 And Kazu1 <= 71 Then
                    ch_Jbk1_1_BW2_Val0_0_1_dr(Kazu1) = 0.8726646259971648
                End If
            End If
            ' Resetting drt and the other per-slot fields lets a retired slot be reused from the
            ' start of its schedule.
            ch_Jbk1_1_BW2_Val0_0_1_drt(Kazu1) = 0
            ch_Jbk1_1_BW2_Val0_0_1_acnt(Kazu1) = 0

            ch_Jbk1_1_BW2_Val0_0_1_stf(Kazu1) = 0
            ch_Jbk1_1_BW2_Val0_0_1_bonbon(Kazu1) = 0
            ch_Jbk1_1_BW2_Val0_0_1_bonbon_cnt(Kazu1) = 0

            ch_Jbk1_1_BW2_Val0_0_1_active(Kazu1) = 1
        End If


    End Sub

End Class
