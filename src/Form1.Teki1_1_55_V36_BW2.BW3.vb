' Manages two fixed pools of projectiles launched from the position of entry 55 in the ch_Teki1_1
' arrays: a 72-slot pool (BW2) and a 108-slot pool (BW3), each kept as parallel arrays indexed by
' slot. Init parks every slot off screen and marks it inactive. Put arms one inactive slot with a
' start point, a speed of 24 and a heading chosen by slot range and m_Back_No. Each Set call
' advances a counter that arms BW2 slots in pairs on a fixed schedule. Move advances each active
' BW2 slot along a turning heading, culls it far outside the screen, and raises ch_Jiki1_1_BonBon
' when it enters a small box relative to ch_Jiki1_1_Px/Py.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets every BW2 slot to the parked, inactive state and zeroes the schedule counter, so the
    ''' next Set call restarts the firing pattern from its first pair.
    ''' </summary>
    Public Sub InitTeki1_1_55_V36_BW2_Val0_0_1()
        Dim i As Integer
        ' The 72 slots, indices 0 to 71, match the range Put and Move expect; the first 36 and the
        ' last 36 form the two halves that Set fires in pairs.
        For i = 0 To 71
            ' Parks the slot far to the right, past the cull limit at Screen_Width + 1000, away from the
            ' play area.
            ch_Teki1_1_55_V36_BW2_Val0_0_1_x(i) = Screen_Width + 2550 '' ちょっとずらしてる
            ' The division gives a Double; if Screen_Height - 10 is odd, the half is rounded to even when
            ' stored.
            ch_Teki1_1_55_V36_BW2_Val0_0_1_y(i) = (Screen_Height - 10) / 2
            ch_Teki1_1_55_V36_BW2_Val0_0_1_dx(i) = 0
            ch_Teki1_1_55_V36_BW2_Val0_0_1_dy(i) = 0
            ch_Teki1_1_55_V36_BW2_Val0_0_1_dr(i) = 0.0#
            ch_Teki1_1_55_V36_BW2_Val0_0_1_drt(i) = 0
            ch_Teki1_1_55_V36_BW2_Val0_0_1_acnt(i) = 0
            ch_Teki1_1_55_V36_BW2_Val0_0_1_stf(i) = 0
            ch_Teki1_1_55_V36_BW2_Val0_0_1_bonbon(i) = 0
            ch_Teki1_1_55_V36_BW2_Val0_0_1_bonbon_cnt(i) = 0
            ' Move skips inactive slots, and these are the only slots Put will arm.
            ch_Teki1_1_55_V36_BW2_Val0_0_1_active(i) = 0
        Next
        ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 0
    End Sub

    ''' <summary>
    ''' Arms slot Kazu1 only if it is inactive; a slot still moving is left alone, so a scheduled
    ''' fire for it does not happen. Fields not set here keep their previous values.
    ''' </summary>
    Public Sub PutTeki1_1_55_V36_BW2_Val0_0_1(ByVal Kazu1 As Integer)
        If ch_Teki1_1_55_V36_BW2_Val0_0_1_active(Kazu1) = 0 Then
            ' Only background 5 gives a start point near entry 55. Under any other m_Back_No the
            ' slot keeps its current position, which after Init or a cull is the parked point, and
            ' the first Move culls it again because a step of at most 24 px cannot bring x below
            ' Screen_Width + 1000.
            If m_Back_No = 5 Then
                ' The start point is offset from entry 55 by fixed pixels plus scaled Rt1_2/Rt1_3
                ' terms; with both at zero, x = Px + 35 and y = Py - 135.
                ch_Teki1_1_55_V36_BW2_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(55) + 25 + 0.5 * ch_Teki1_1_Rt1_2(55) + 10
                ch_Teki1_1_55_V36_BW2_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(55) - 20 - 35 - 80 - 2 * ch_Teki1_1_Rt1_3(55)
            End If

            ' dx and dy act as the length of each step: Move multiplies them by the cos and sin of
            ' dr, so equal values give a speed of about 24 px in any direction.
            If Kazu1 >= 0 And Kazu1 <= 71 Then     '' 24
                ch_Teki1_1_55_V36_BW2_Val0_0_1_dx(Kazu1) = 24
            End If

            If Kazu1 >= 0 And Kazu1 <= 71 Then      '' 24
                ch_Teki1_1_55_V36_BW2_Val0_0_1_dy(Kazu1) = 24
            End If

            If Kazu1 >= 0 And Kazu1 <= 71 Then
                ' Headings are in radians. The two halves start 15 degrees apart, 255 degrees for
                ' slots 0..35 and 270 for slots 36..71; because sin(270°) = -1, the second half
                ' starts out heading toward smaller y.
                If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_55_V36_BW2_Val0_0_1_dr(Kazu1) = 255 * Math.PI / 180

                If Kazu1 >= 36 And Kazu1 <= 71 Then ch_Teki1_1_55_V36_BW2_Val0_0_1_dr(Kazu1) = 270 * Math.PI / 180

            End If

            ' drt restarts at 0 so that Move runs the full turning sequence from this heading.
            ch_Teki1_1_55_V36_BW2_Val0_0_1_drt(Kazu1) = 0
            ch_Teki1_1_55_V36_BW2_Val0_0_1_acnt(Kazu1) = 0
            ch_Teki1_1_55_V36_BW2_Val0_0_1_stf(Kazu1) = 0
            ch_Teki1_1_55_V36_BW2_Val0_0_1_bonbon(Kazu1) = 0
            ch_Teki1_1_55_V36_BW2_Val0_0_1_bonbon_cnt(Kazu1) = 0

            ch_Teki1_1_55_V36_BW2_Val0_0_1_active(Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' While m_Back_No is at least 1, each call adds 1 to the counter; when m_Back_No is 0 the
    ''' counter stays where it is. On each even count from 2 to 72 it arms slot k and slot k + 36,
    ''' with k = count / 2 - 1. One cycle is therefore 82 calls: 36 pairs spaced 2 calls apart, then
    ''' 10 calls with no fire.
    ''' </summary>
    Public Sub SetTeki1_1_55_V36_BW2_Val0_0_1()
        If m_Back_No >= 1 Then
            ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt + 1
            ' For example, count 2 arms slots 0 and 36, count 10 arms slots 4 and 40, and count 72
            ' arms slots 35 and 71.
            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 2 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(0)
                PutTeki1_1_55_V36_BW2_Val0_0_1(36)
            End If
            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 4 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(1)
                PutTeki1_1_55_V36_BW2_Val0_0_1(37)
            End If
            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 6 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(2)
                PutTeki1_1_55_V36_BW2_Val0_0_1(38)
            End If
            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 8 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(3)
                PutTeki1_1_55_V36_BW2_Val0_0_1(39)
            End If
            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 10 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(4)
                PutTeki1_1_55_V36_BW2_Val0_0_1(40)
            End If
            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 12 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(5)
                PutTeki1_1_55_V36_BW2_Val0_0_1(41)
            End If
            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 14 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(6)
                PutTeki1_1_55_V36_BW2_Val0_0_1(42)
            End If
            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 16 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(7)
                PutTeki1_1_55_V36_BW2_Val0_0_1(43)
            End If
            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 18 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(8)
                PutTeki1_1_55_V36_BW2_Val0_0_1(44)
            End If
            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 20 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(9)
                PutTeki1_1_55_V36_BW2_Val0_0_1(45)
            End If
            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 22 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(10)
                PutTeki1_1_55_V36_BW2_Val0_0_1(46)
            End If
            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 24 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(11)
                PutTeki1_1_55_V36_BW2_Val0_0_1(47)
            End If
            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 26 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(12)
                PutTeki1_1_55_V36_BW2_Val0_0_1(48)
            End If
            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 28 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(13)
                PutTeki1_1_55_V36_BW2_Val0_0_1(49)
            End If
            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 30 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(14)
                PutTeki1_1_55_V36_BW2_Val0_0_1(50)
            End If
            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 32 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(15)
                PutTeki1_1_55_V36_BW2_Val0_0_1(51)
            End If
            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 34 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(16)
                PutTeki1_1_55_V36_BW2_Val0_0_1(52)
            End If
            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 36 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(17)
                PutTeki1_1_55_V36_BW2_Val0_0_1(53)
            End If
            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 38 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(18)
                PutTeki1_1_55_V36_BW2_Val0_0_1(54)
            End If

            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 40 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(19)
                PutTeki1_1_55_V36_BW2_Val0_0_1(55)
            End If

            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 42 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(20)
                PutTeki1_1_55_V36_BW2_Val0_0_1(56)
            End If

            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 44 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(21)
                PutTeki1_1_55_V36_BW2_Val0_0_1(57)
            End If

            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 46 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(22)
                PutTeki1_1_55_V36_BW2_Val0_0_1(58)
            End If

            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 48 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(23)
                PutTeki1_1_55_V36_BW2_Val0_0_1(59)
            End If

            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 50 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(24)
                PutTeki1_1_55_V36_BW2_Val0_0_1(60)
            End If

            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 52 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(25)
                PutTeki1_1_55_V36_BW2_Val0_0_1(61)
            End If

            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 54 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(26)
                PutTeki1_1_55_V36_BW2_Val0_0_1(62)
            End If

            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 56 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(27)
                PutTeki1_1_55_V36_BW2_Val0_0_1(63)
            End If

            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 58 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(28)
                PutTeki1_1_55_V36_BW2_Val0_0_1(64)
            End If

            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 60 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(29)
                PutTeki1_1_55_V36_BW2_Val0_0_1(65)
            End If


            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 62 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(30)
                PutTeki1_1_55_V36_BW2_Val0_0_1(66)
            End If


            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 64 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(31)
                PutTeki1_1_55_V36_BW2_Val0_0_1(67)
            End If


            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 66 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(32)
                PutTeki1_1_55_V36_BW2_Val0_0_1(68)
            End If

            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 68 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(33)
                PutTeki1_1_55_V36_BW2_Val0_0_1(69)
            End If

            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 70 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(34)
                PutTeki1_1_55_V36_BW2_Val0_0_1(70)
            End If

            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 72 Then
                PutTeki1_1_55_V36_BW2_Val0_0_1(35)
                PutTeki1_1_55_V36_BW2_Val0_0_1(71)
            End If

            ' The reset at 82 gives 10 silent calls after the last pair at 72, before count 2
            ' fires slots 0 and 36 again; if a slot from the previous cycle is still active then,
            ' Put skips it.
            If ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt >= 82 Then
                ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt = 0
            End If

        End If
    End Sub

    ''' <summary>
    ''' For each active slot, in order: turn the heading, take one step, cull the slot if it is far
    ''' off screen, then test it against the ch_Jiki1_1 box.
    ''' </summary>
    Public Sub MoveTeki1_1_55_V36_BW2_Val0_0_1()
        Dim i As Integer
        For i = 0 To 71
            If ch_Teki1_1_55_V36_BW2_Val0_0_1_active(i) = 1 Then
                ' drt counts Move calls since arming. Calls 1..10 add 18 degrees each (180 in
                ' total) and calls 11..100 add 2 degrees each (another 180), so after 100 calls
                ' the heading has turned a full circle back to its start angle modulo 360. After
                ' that the slot moves in a straight line.
                ch_Teki1_1_55_V36_BW2_Val0_0_1_drt(i) = ch_Teki1_1_55_V36_BW2_Val0_0_1_drt(i) + 1
                If ch_Teki1_1_55_V36_BW2_Val0_0_1_drt(i) >= 1 And ch_Teki1_1_55_V36_BW2_Val0_0_1_drt(i) <= 10 Then ch_Teki1_1_55_V36_BW2_Val0_0_1_dr(i) = ch_Teki1_1_55_V36_BW2_Val0_0_1_dr(i) + 18 * Math.PI / 180
                If ch_Teki1_1_55_V36_BW2_Val0_0_1_drt(i) >= 11 And ch_Teki1_1_55_V36_BW2_Val0_0_1_drt(i) <= 100 Then ch_Teki1_1_55_V36_BW2_Val0_0_1_dr(i) = ch_Teki1_1_55_V36_BW2_Val0_0_1_dr(i) + 2 * Math.PI / 180
                ' Clamping to 102 keeps drt above 100 from then on, so neither turning branch runs
                ' again and the counter stops growing.
                If ch_Teki1_1_55_V36_BW2_Val0_0_1_drt(i) >= 101 Then ch_Teki1_1_55_V36_BW2_Val0_0_1_drt(i) = 102

                ' Turning happens before the step, so the first step already uses the start angle
                ' plus 18 degrees. For example, slot 36 starts at 270 and takes its first step at
                ' 288 degrees: CInt(24 × 0.309) = 7 in x and CInt(24 × -0.951) = -23 in y. CInt
                ' rounds to nearest (ties to even), so the step length is only roughly 24.
                ch_Teki1_1_55_V36_BW2_Val0_0_1_x(i) = ch_Teki1_1_55_V36_BW2_Val0_0_1_x(i) + CInt(ch_Teki1_1_55_V36_BW2_Val0_0_1_dx(i) * Math.Cos(0 + ch_Teki1_1_55_V36_BW2_Val0_0_1_dr(i)))
                ch_Teki1_1_55_V36_BW2_Val0_0_1_y(i) = ch_Teki1_1_55_V36_BW2_Val0_0_1_y(i) + CInt(ch_Teki1_1_55_V36_BW2_Val0_0_1_dy(i) * Math.Sin(0 + ch_Teki1_1_55_V36_BW2_Val0_0_1_dr(i)))

                ' Bullets are dropped only 1000 px beyond 0..Screen_Width and 0..Screen_Height, so a bullet may
                ' leave the form and curve back in. dr and drt are left as they are here; Put sets
                ' them again on the next fire.
                If ch_Teki1_1_55_V36_BW2_Val0_0_1_x(i) <= -1000 Or ch_Teki1_1_55_V36_BW2_Val0_0_1_x(i) >= Screen_Width + 1000 Or ch_Teki1_1_55_V36_BW2_Val0_0_1_y(i) <= -1000 Or ch_Teki1_1_55_V36_BW2_Val0_0_1_y(i) >= Screen_Height + 1000 Then
                    ' Culled slots return to the same parked state Init uses; dx and dy are zeroed
                    ' here, and Put sets them to 24 again on the next fire.
                    ch_Teki1_1_55_V36_BW2_Val0_0_1_x(i) = Screen_Width + 2550 '' ちょっとずらしてる
                    ch_Teki1_1_55_V36_BW2_Val0_0_1_y(i) = (Screen_Height - 10) / 2
                    ch_Teki1_1_55_V36_BW2_Val0_0_1_dx(i) = 0
                    ch_Teki1_1_55_V36_BW2_Val0_0_1_dy(i) = 0
                    ch_Teki1_1_55_V36_BW2_Val0_0_1_active(i) = 0
                End If
                ' The hit box runs from Px + 20 to Px + 30 in x and from Py + 30 to Py + 60 in y,
                ' both ends included. A hit only sets ch_Jiki1_1_BonBon to 1; the slot stays
                ' active and keeps moving.
                If ch_Teki1_1_55_V36_BW2_Val0_0_1_x(i) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If ch_Teki1_1_55_V36_BW2_Val0_0_1_x(i) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_55_V36_BW2_Val0_0_1_x(i) <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_55_V36_BW2_Val0_0_1_y(i) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_55_V36_BW2_Val0_0_1_y(i) <= ch_Jiki1_1_Py + 60 Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If

        Next
    End Sub

    ''' <summary>
    ''' Performs the same reset as the BW2 Init, but over 108 slots in three groups of 36.
    ''' </summary>
    Public Sub InitTeki1_1_55_V36_BW3_Val0_0_0()
        Dim i As Integer
        For i = 0 To 107
            ch_Teki1_1_55_V36_BW3_Val0_0_0_x(i) = Screen_Width + 2550 '' ちょっとずらしてる
            ch_Teki1_1_55_V36_BW3_Val0_0_0_y(i) = (Screen_Height - 10) / 2
            ch_Teki1_1_55_V36_BW3_Val0_0_0_dx(i) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_0_dy(i) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_0_dr(i) = 0.0#
            ch_Teki1_1_55_V36_BW3_Val0_0_0_drt(i) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_0_acnt(i) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_0_stf(i) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_0_bonbon(i) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_0_bonbon_cnt(i) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_0_active(i) = 0
        Next
        ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt = 0
    End Sub

    ''' <summary>
    ''' Arms an inactive BW3 slot. The slot's group (0..35, 36..71, 72..107) picks its start point
    ''' and heading, and m_Back_No picks between two layouts. For any other m_Back_No, both position
    ''' and dr stay as they were, so the slot keeps its parked point and whatever dr it last had.
    ''' </summary>
    Public Sub PutTeki1_1_55_V36_BW3_Val0_0_0(ByVal Kazu1 As Integer)

        If ch_Teki1_1_55_V36_BW3_Val0_0_0_active(Kazu1) = 0 Then

            ' Background 4 places the three groups side by side. With Rt1_2 and Rt1_3 both zero,
            ' the offsets reduce to x = Px - 90, Px - 50 and Px - 10, and y = Py - 170, Py - 175
            ' and Py - 170. The ±2.6 Rt1_3 terms push the outer groups further apart as Rt1_3
            ' grows.
            If m_Back_No = 4 Then

                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Teki1_1_55_V36_BW3_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 25 - 30 - 40 - 1.5 * ch_Teki1_1_Rt1_2(55) - 2.6 * ch_Teki1_1_Rt1_3(55) + 35 - 30

                    ch_Teki1_1_55_V36_BW3_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 30 - 35 - 30 - 30 - 45 - 3 * ch_Teki1_1_Rt1_3(55)
                End If

                If Kazu1 >= 36 And Kazu1 <= 71 Then
                    ch_Teki1_1_55_V36_BW3_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 30 - 30 - 1.5 * ch_Teki1_1_Rt1_2(55) + 10

                    ch_Teki1_1_55_V36_BW3_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 30 - 35 - 30 - 30 - 50 - 3 * ch_Teki1_1_Rt1_3(55)
                End If

                If Kazu1 >= 72 And Kazu1 <= 107 Then
                    ch_Teki1_1_55_V36_BW3_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 25 - 30 - 40 + 20 - 1.5 * ch_Teki1_1_Rt1_2(55) + 2.6 * ch_Teki1_1_Rt1_3(55) + 35 + 30

                    ch_Teki1_1_55_V36_BW3_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 30 - 35 - 30 - 30 - 45 - 3 * ch_Teki1_1_Rt1_3(55)
                End If
            End If

            ' Background 5 starts all three groups at one point: with both terms zero, x = Px -
            ' 140 and y = Py - 30. Only the heading tells the groups apart.
            If m_Back_No = 5 Then
                ch_Teki1_1_55_V36_BW3_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 35 - 35 - 35 - 60 + 20 - 2.5 * ch_Teki1_1_Rt1_2(55) - 3 * ch_Teki1_1_Rt1_3(55) + 45 - 40

                ch_Teki1_1_55_V36_BW3_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 60 - 30 + 80 - 20 - 4 * ch_Teki1_1_Rt1_3(55)
            End If

            ' BW3 uses the same step length of 24 as BW2.
            If Kazu1 >= 0 And Kazu1 <= 107 Then     '' 24
                ch_Teki1_1_55_V36_BW3_Val0_0_0_dx(Kazu1) = 24
            End If

            If Kazu1 >= 0 And Kazu1 <= 107 Then      '' 24
                ch_Teki1_1_55_V36_BW3_Val0_0_0_dy(Kazu1) = 24
            End If

            If m_Back_No = 4 Then
                If Kazu1 >= 0 And Kazu1 <= 107 Then
                    ' Under background 4 the groups fan out 10 degrees apart (260, 270, 280); sin
                    ' is close to -1 for each, so all three head mainly toward smaller y.
                    If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_55_V36_BW3_Val0_0_0_dr(Kazu1) = 260 * Math.PI / 180

                    If Kazu1 >= 36 And Kazu1 <= 71 Then ch_Teki1_1_55_V36_BW3_Val0_0_0_dr(Kazu1) = 270 * Math.PI / 180

                    If Kazu1 >= 72 And Kazu1 <= 107 Then ch_Teki1_1_55_V36_BW3_Val0_0_0_dr(Kazu1) = 280 * Math.PI / 180

                End If
            End If

            ' Under background 5 the fan is wider, 25 degrees apart (200, 225, 250), and heads
            ' toward smaller x as well as smaller y, since cos and sin are both negative at these
            ' angles.
            If m_Back_No = 5 Then
                If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_55_V36_BW3_Val0_0_0_dr(Kazu1) = 200 * Math.PI / 180

                If Kazu1 >= 36 And Kazu1 <= 71 Then ch_Teki1_1_55_V36_BW3_Val0_0_0_dr(Kazu1) = 225 * Math.PI / 180

                If Kazu1 >= 72 And Kazu1 <= 107 Then ch_Teki1_1_55_V36_BW3_Val0_0_0_dr(Kazu1) = 250 * Math.PI / 180

            End If

            ' Resetting drt and the other counters clears what is left from the slot's last flight
            ' before it becomes active again.
            ch_Teki1_1_55_V36_BW3_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_0_stf(Kazu1) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_55_V36_BW3_Val0_0_0_bonbon_cnt(Kazu1) = 0

            ch_Teki1_1_55_V36_BW3_Val0_0_0_active(Kazu1) = 1
        End If

    End Sub

End Class
