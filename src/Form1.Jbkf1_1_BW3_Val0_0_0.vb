' Runs two streams of 108 projectile slots each, held in parallel per-slot arrays on the form; the
' first stream has init, launch, schedule and move routines, and the second has init and launch.
' Init parks every slot off-screen, inactive, and clears the schedule counter. Each call to
' SetJbkf1_1_BW3_Val0_0_0 advances a counter while m_Back_No is 2, 4, 6, 8 or 10, and launches
' three slots at a time through Put. MoveJbkf1_1_BW3_Val0_0_0 turns and advances each active slot,
' re-parks slots that stray past a 1000-pixel margin, and raises ch_Jiki1_1_BonBon when a slot
' enters a box offset from ch_Jiki1_1_Px/Py. The slot index picks the starting heading in three
' groups of 36, and the second stream mirrors the first's spawn offset and headings about the
' vertical.
Option Explicit On 

Imports System.Math
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Parks all 108 slots of the left stream off the right edge at Screen_Width + 2550, vertically centred
    ''' and inactive. The arrays must hold at least 108 entries. Clearing the counter restarts the
    ''' spawn pattern from its first step.
    ''' </summary>
    Sub InitJbkf1_1_BW3_Val0_0_0()
        Dim i As Integer

        For i = 0 To 107
            ' Move skips inactive slots, so this park point only matters when Put launches a slot
            ' while m_Jiki_No is not 3, because such a slot starts from here.
            ch_Jbkf1_1_BW3_Val0_0_0_x(i) = Screen_Width + 850 * 3
            ' The division gives a Double that is rounded into the Integer. For example, Screen_Height =
            ' 480 parks the slot at y = 235.
            ch_Jbkf1_1_BW3_Val0_0_0_y(i) = (Screen_Height - 10) / 2
            ch_Jbkf1_1_BW3_Val0_0_0_dx(i) = 0
            ch_Jbkf1_1_BW3_Val0_0_0_dy(i) = 0
            ch_Jbkf1_1_BW3_Val0_0_0_dr(i) = 0
            ch_Jbkf1_1_BW3_Val0_0_0_drt(i) = 0
            ch_Jbkf1_1_BW3_Val0_0_0_acnt(i) = 0
            ch_Jbkf1_1_BW3_Val0_0_0_stf(i) = 0
            ch_Jbkf1_1_BW3_Val0_0_0_bonbon(i) = 0
            ch_Jbkf1_1_BW3_Val0_0_0_bonbon_cnt(i) = 0
            ch_Jbkf1_1_BW3_Val0_0_0_active(i) = 0
        Next i

        ch_Jbkf1_1_BW3_Val0_0_0_cnt = 0
    End Sub

    ''' <summary>
    ''' Launches slot Kazu1 only if it is inactive, so calling it on a slot already in flight does
    ''' nothing. Kazu1 indexes the arrays before any range check, so it must be 0 to 107.
    ''' </summary>
    Sub PutJbkf1_1_BW3_Val0_0_0(ByVal Kazu1 As Integer)
        If ch_Jbkf1_1_BW3_Val0_0_0_active(Kazu1) = 0 Then
            ' Only when m_Jiki_No is 3 does the slot move to the launch point, 35 pixels left of
            ' ch_Jbkf1_1_Px and 55 below ch_Jbkf1_1_Py; otherwise it keeps its current position.
            If m_Jiki_No = 3 Then
                ch_Jbkf1_1_BW3_Val0_0_0_x(Kazu1) = ch_Jbkf1_1_Px + 10.0 - 45.0
                ch_Jbkf1_1_BW3_Val0_0_0_y(Kazu1) = ch_Jbkf1_1_Py + 55
            End If
            If (Kazu1 >= 0 And Kazu1 <= 107) Then
                ' Move multiplies these by the cosine and sine of the heading, so a slot covers
                ' about 24 pixels per move in any direction.
                ch_Jbkf1_1_BW3_Val0_0_0_dx(Kazu1) = 12 * 2
                ch_Jbkf1_1_BW3_Val0_0_0_dy(Kazu1) = 12 * 2
            End If

            If (Kazu1 >= 0 And Kazu1 <= 107) Then
                ' The index picks the starting heading, converted from degrees to radians. Slots
                ' 0–35 get 90 (pure +y), 36–71 get 110, and 72–107 get 130; the last two have a
                ' negative cosine and so also drift toward smaller x.
                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Jbkf1_1_BW3_Val0_0_0_dr(Kazu1) = 90.0 * (PI / 180)
                End If
                If Kazu1 >= 36 And Kazu1 <= 71 Then
                    ch_Jbkf1_1_BW3_Val0_0_0_dr(Kazu1) = 110.0 * (PI / 180)
                End If
                If Kazu1 >= 72 And Kazu1 <= 107 Then
                    ch_Jbkf1_1_BW3_Val0_0_0_dr(Kazu1) = 130.0 * (PI / 180)
                End If
            End If

            ' Clearing drt restarts Move's turning sequence from its first step.
            ch_Jbkf1_1_BW3_Val0_0_0_drt(Kazu1) = 0
            ch_Jbkf1_1_BW3_Val0_0_0_acnt(Kazu1) = 0
            ch_Jbkf1_1_BW3_Val0_0_0_stf(Kazu1) = 0
            ch_Jbkf1_1_BW3_Val0_0_0_bonbon(Kazu1) = 0
            ch_Jbkf1_1_BW3_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Jbkf1_1_BW3_Val0_0_0_active(Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' At count c the three slots launched are k = c/2 − 1, k + 36 and k + 72, one from each
    ''' heading group; for example count 10 launches 4, 40 and 76. The even counts 2 to 72 give 36
    ''' volleys, and while m_Back_No is outside the listed values the counter does not advance.
    ''' </summary>
    Sub SetJbkf1_1_BW3_Val0_0_0()
        If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
            ch_Jbkf1_1_BW3_Val0_0_0_cnt += 1
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 2 Then
                ' If a slot from the previous cycle is still active, Put skips it, and that volley
                ' fires fewer than three shots.
                PutJbkf1_1_BW3_Val0_0_0(0)
                PutJbkf1_1_BW3_Val0_0_0(36)
                PutJbkf1_1_BW3_Val0_0_0(72)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 4 Then
                PutJbkf1_1_BW3_Val0_0_0(1)
                PutJbkf1_1_BW3_Val0_0_0(37)
                PutJbkf1_1_BW3_Val0_0_0(73)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 6 Then
                PutJbkf1_1_BW3_Val0_0_0(2)
                PutJbkf1_1_BW3_Val0_0_0(38)
                PutJbkf1_1_BW3_Val0_0_0(74)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 8 Then
                PutJbkf1_1_BW3_Val0_0_0(3)
                PutJbkf1_1_BW3_Val0_0_0(39)
                PutJbkf1_1_BW3_Val0_0_0(75)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 10 Then
                PutJbkf1_1_BW3_Val0_0_0(4)
                PutJbkf1_1_BW3_Val0_0_0(40)
                PutJbkf1_1_BW3_Val0_0_0(76)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 12 Then
                PutJbkf1_1_BW3_Val0_0_0(5)
                PutJbkf1_1_BW3_Val0_0_0(41)
                PutJbkf1_1_BW3_Val0_0_0(77)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 14 Then
                PutJbkf1_1_BW3_Val0_0_0(6)
                PutJbkf1_1_BW3_Val0_0_0(42)
                PutJbkf1_1_BW3_Val0_0_0(78)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 16 Then
                PutJbkf1_1_BW3_Val0_0_0(7)
                PutJbkf1_1_BW3_Val0_0_0(43)
                PutJbkf1_1_BW3_Val0_0_0(79)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 18 Then
                PutJbkf1_1_BW3_Val0_0_0(8)
                PutJbkf1_1_BW3_Val0_0_0(44)
                PutJbkf1_1_BW3_Val0_0_0(80)
            End If

            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 20 Then
                PutJbkf1_1_BW3_Val0_0_0(9)
                PutJbkf1_1_BW3_Val0_0_0(45)
                PutJbkf1_1_BW3_Val0_0_0(81)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 22 Then
                PutJbkf1_1_BW3_Val0_0_0(10)
                PutJbkf1_1_BW3_Val0_0_0(46)
                PutJbkf1_1_BW3_Val0_0_0(82)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 24 Then
                PutJbkf1_1_BW3_Val0_0_0(11)
                PutJbkf1_1_BW3_Val0_0_0(47)
                PutJbkf1_1_BW3_Val0_0_0(83)
            End If

            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 26 Then
                PutJbkf1_1_BW3_Val0_0_0(12)
                PutJbkf1_1_BW3_Val0_0_0(48)
                PutJbkf1_1_BW3_Val0_0_0(84)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 28 Then
                PutJbkf1_1_BW3_Val0_0_0(13)
                PutJbkf1_1_BW3_Val0_0_0(49)
                PutJbkf1_1_BW3_Val0_0_0(85)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 30 Then
                PutJbkf1_1_BW3_Val0_0_0(14)
                PutJbkf1_1_BW3_Val0_0_0(50)
                PutJbkf1_1_BW3_Val0_0_0(86)
            End If

            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 32 Then
                PutJbkf1_1_BW3_Val0_0_0(15)
                PutJbkf1_1_BW3_Val0_0_0(51)
                PutJbkf1_1_BW3_Val0_0_0(87)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 34 Then
                PutJbkf1_1_BW3_Val0_0_0(16)
                PutJbkf1_1_BW3_Val0_0_0(52)
                PutJbkf1_1_BW3_Val0_0_0(88)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 36 Then
                PutJbkf1_1_BW3_Val0_0_0(17)
                PutJbkf1_1_BW3_Val0_0_0(53)
                PutJbkf1_1_BW3_Val0_0_0(89)
            End If

            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 38 Then
                PutJbkf1_1_BW3_Val0_0_0(18)
                PutJbkf1_1_BW3_Val0_0_0(54)
                PutJbkf1_1_BW3_Val0_0_0(90)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 40 Then
                PutJbkf1_1_BW3_Val0_0_0(19)
                PutJbkf1_1_BW3_Val0_0_0(55)
                PutJbkf1_1_BW3_Val0_0_0(91)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 42 Then
                PutJbkf1_1_BW3_Val0_0_0(20)
                PutJbkf1_1_BW3_Val0_0_0(56)
                PutJbkf1_1_BW3_Val0_0_0(92)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 44 Then
                PutJbkf1_1_BW3_Val0_0_0(21)
                PutJbkf1_1_BW3_Val0_0_0(57)
                PutJbkf1_1_BW3_Val0_0_0(93)
            End If

            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 46 Then
                PutJbkf1_1_BW3_Val0_0_0(22)
                PutJbkf1_1_BW3_Val0_0_0(58)
                PutJbkf1_1_BW3_Val0_0_0(94)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 48 Then
                PutJbkf1_1_BW3_Val0_0_0(23)
                PutJbkf1_1_BW3_Val0_0_0(59)
                PutJbkf1_1_BW3_Val0_0_0(95)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 50 Then
                PutJbkf1_1_BW3_Val0_0_0(24)
                PutJbkf1_1_BW3_Val0_0_0(60)
                PutJbkf1_1_BW3_Val0_0_0(96)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 52 Then
                PutJbkf1_1_BW3_Val0_0_0(25)
                PutJbkf1_1_BW3_Val0_0_0(61)
                PutJbkf1_1_BW3_Val0_0_0(97)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 54 Then
                PutJbkf1_1_BW3_Val0_0_0(26)
                PutJbkf1_1_BW3_Val0_0_0(62)
                PutJbkf1_1_BW3_Val0_0_0(98)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 56 Then
                PutJbkf1_1_BW3_Val0_0_0(27)
                PutJbkf1_1_BW3_Val0_0_0(63)
                PutJbkf1_1_BW3_Val0_0_0(99)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 58 Then
                PutJbkf1_1_BW3_Val0_0_0(28)
                PutJbkf1_1_BW3_Val0_0_0(64)
                PutJbkf1_1_BW3_Val0_0_0(100)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 60 Then
                PutJbkf1_1_BW3_Val0_0_0(29)
                PutJbkf1_1_BW3_Val0_0_0(65)
                PutJbkf1_1_BW3_Val0_0_0(101)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 62 Then
                PutJbkf1_1_BW3_Val0_0_0(30)
                PutJbkf1_1_BW3_Val0_0_0(66)
                PutJbkf1_1_BW3_Val0_0_0(102)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 64 Then
                PutJbkf1_1_BW3_Val0_0_0(31)
                PutJbkf1_1_BW3_Val0_0_0(67)
                PutJbkf1_1_BW3_Val0_0_0(103)
            End If

            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 66 Then
                PutJbkf1_1_BW3_Val0_0_0(32)
                PutJbkf1_1_BW3_Val0_0_0(68)
                PutJbkf1_1_BW3_Val0_0_0(104)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 68 Then
                PutJbkf1_1_BW3_Val0_0_0(33)
                PutJbkf1_1_BW3_Val0_0_0(69)
                PutJbkf1_1_BW3_Val0_0_0(105)
            End If
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 70 Then
                PutJbkf1_1_BW3_Val0_0_0(34)
                PutJbkf1_1_BW3_Val0_0_0(70)
                PutJbkf1_1_BW3_Val0_0_0(106)
            End If

            If ch_Jbkf1_1_BW3_Val0_0_0_cnt = 72 Then
                PutJbkf1_1_BW3_Val0_0_0(35)
                PutJbkf1_1_BW3_Val0_0_0(71)
                PutJbkf1_1_BW3_Val0_0_0(107)
            End If
            ' Counts 73 to 199 launch nothing. Resetting at 200 makes the next call's count 1, so
            ' each cycle lasts 200 calls and the next volley comes two calls after the reset.
            If ch_Jbkf1_1_BW3_Val0_0_0_cnt >= 200 Then
                ch_Jbkf1_1_BW3_Val0_0_0_cnt = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles each active slot in a fixed order each call: turn the heading, step the position,
    ''' re-park if it is out of range, then test it against the target box.
    ''' </summary>
    Sub MoveJbkf1_1_BW3_Val0_0_0()
        Dim i As Integer

        For i = 0 To 107
            If ch_Jbkf1_1_BW3_Val0_0_0_active(i) = 1 Then
                ' drt counts moves since launch. Moves 1–10 turn the heading 18° each, 180° in
                ' all, and moves 11–100 turn it 1° each, another 90°. From then on drt is pinned
                ' at 102, so the heading stops changing. A slot starting at 90° ends at 360°, one
                ' at 110° ends at 380° (20°), and one at 130° ends at 400° (40°).
                ch_Jbkf1_1_BW3_Val0_0_0_drt(i) += 1

                If ch_Jbkf1_1_BW3_Val0_0_0_drt(i) >= 1 And ch_Jbkf1_1_BW3_Val0_0_0_drt(i) <= 10 Then ch_Jbkf1_1_BW3_Val0_0_0_dr(i) += (PI / 180) * 18.0
                If ch_Jbkf1_1_BW3_Val0_0_0_drt(i) >= 11 And ch_Jbkf1_1_BW3_Val0_0_0_drt(i) <= 100 Then ch_Jbkf1_1_BW3_Val0_0_0_dr(i) += (PI / 180) * 1.0
                If ch_Jbkf1_1_BW3_Val0_0_0_drt(i) >= 101 Then ch_Jbkf1_1_BW3_Val0_0_0_drt(i) = 102

                ' CInt rounds to the nearest integer, with halves going to even. On the first move
                ' of a 90° slot the heading becomes 108°: 24·cos 108° ≈ −7.42 gives −7, and 24·sin
                ' 108° ≈ 22.83 gives 23.
                ch_Jbkf1_1_BW3_Val0_0_0_x(i) += CInt(ch_Jbkf1_1_BW3_Val0_0_0_dx(i) * Math.Cos(ch_Jbkf1_1_BW3_Val0_0_0_dr(i)))
                ch_Jbkf1_1_BW3_Val0_0_0_y(i) += CInt(ch_Jbkf1_1_BW3_Val0_0_0_dy(i) * Math.Sin(ch_Jbkf1_1_BW3_Val0_0_0_dr(i)))

                ' A slot more than 1000 pixels outside the screen on either axis goes back to
                ' Init's park point and becomes inactive; dr and drt are left alone because Put
                ' resets them. The park x of Screen_Width + 2550 fails this test itself, so a slot
                ' launched from the park point is deactivated on its first move.
                If ch_Jbkf1_1_BW3_Val0_0_0_x(i) <= -1000 Or ch_Jbkf1_1_BW3_Val0_0_0_x(i) >= Screen_Width + 1000 Or ch_Jbkf1_1_BW3_Val0_0_0_y(i) <= -1000 Or ch_Jbkf1_1_BW3_Val0_0_0_y(i) >= Screen_Height + 1000 Then
                    ch_Jbkf1_1_BW3_Val0_0_0_x(i) = Screen_Width + 850 * 3
                    ch_Jbkf1_1_BW3_Val0_0_0_y(i) = (Screen_Height - 10) / 2
                    ch_Jbkf1_1_BW3_Val0_0_0_dx(i) = 0
                    ch_Jbkf1_1_BW3_Val0_0_0_dy(i) = 0
                    ch_Jbkf1_1_BW3_Val0_0_0_active(i) = 0
                End If

                ' This test runs even for a slot just re-parked in this move, and x > 0 excludes
                ' slots left of the screen edge. It fires when ch_Jiki1_1_Active is 1 or BonBon is
                ' still 0, and sets BonBon only inside Px+20..Px+30 by Py+30..Py+60, both ends
                ' inclusive. The slot stays active after a hit.
                If ch_Jbkf1_1_BW3_Val0_0_0_x(i) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If ch_Jbkf1_1_BW3_Val0_0_0_x(i) >= ch_Jiki1_1_Px + 20 And ch_Jbkf1_1_BW3_Val0_0_0_x(i) <= ch_Jiki1_1_Px + 30 Then
                            If ch_Jbkf1_1_BW3_Val0_0_0_y(i) >= ch_Jiki1_1_Py + 30 And ch_Jbkf1_1_BW3_Val0_0_0_y(i) <= ch_Jiki1_1_Py + 60 Then ch_Jiki1_1_BonBon = 1
                        End If
                    End If
                End If
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Does the same work as InitJbkf1_1_BW3_Val0_0_0 on the second stream's arrays: every slot is
    ''' parked at Screen_Width + 2550, vertically centred, zeroed and made inactive, and the counter
    ''' is cleared.
    ''' </summary>
    Sub InitJbkf1_1_BW3_Val0_0_1()
        Dim i As Integer

        For i = 0 To 107
            ch_Jbkf1_1_BW3_Val0_0_1_x(i) = Screen_Width + 850 * 3
            ch_Jbkf1_1_BW3_Val0_0_1_y(i) = (Screen_Height - 10) / 2
            ch_Jbkf1_1_BW3_Val0_0_1_dx(i) = 0
            ch_Jbkf1_1_BW3_Val0_0_1_dy(i) = 0
            ch_Jbkf1_1_BW3_Val0_0_1_dr(i) = 0
            ch_Jbkf1_1_BW3_Val0_0_1_drt(i) = 0
            ch_Jbkf1_1_BW3_Val0_0_1_acnt(i) = 0
            ch_Jbkf1_1_BW3_Val0_0_1_stf(i) = 0
            ch_Jbkf1_1_BW3_Val0_0_1_bonbon(i) = 0
            ch_Jbkf1_1_BW3_Val0_0_1_bonbon_cnt(i) = 0
            ch_Jbkf1_1_BW3_Val0_0_1_active(i) = 0
        Next i

        ch_Jbkf1_1_BW3_Val0_0_1_cnt = 0
    End Sub

    ''' <summary>
    ''' Works like PutJbkf1_1_BW3_Val0_0_0, with the same inactive-only guard, speeds and state
    ''' reset, but the launch point is 55 pixels right of ch_Jbkf1_1_Px.
    ''' </summary>
    Sub PutJbkf1_1_BW3_Val0_0_1(ByVal Kazu1 As Integer)
        If ch_Jbkf1_1_BW3_Val0_0_1_active(Kazu1) = 0 Then
            If m_Jiki_No = 3 Then
                ch_Jbkf1_1_BW3_Val0_0_1_x(Kazu1) = ch_Jbkf1_1_Px + 10.0 + 45.0
                ch_Jbkf1_1_BW3_Val0_0_1_y(Kazu1) = ch_Jbkf1_1_Py + 55
            End If
            If (Kazu1 >= 0 And Kazu1 <= 107) Then
                ch_Jbkf1_1_BW3_Val0_0_1_dx(Kazu1) = 12 * 2
                ch_Jbkf1_1_BW3_Val0_0_1_dy(Kazu1) = 12 * 2
            End If

            If (Kazu1 >= 0 And Kazu1 <= 107) Then
                ' Headings 90, 70 and 50 mirror the first stream's 90, 110 and 130 about the
                ' vertical: the cosine changes sign and the sine stays the same, so groups 36–71
                ' and 72–107 drift toward larger x.
                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Jbkf1_1_BW3_Val0_0_1_dr(Kazu1) = 90.0 * (PI / 180)
                End If
                If Kazu1 >= 36 And Kazu1 <= 71 Then
                    ch_Jbkf1_1_BW3_Val0_0_1_dr(Kazu1) = 70.0 * (PI / 180)
                End If
                If Kazu1 >= 72 And Kazu1 <= 107 Then
                    ch_Jbkf1_1_BW3_Val0_0_1_dr(Kazu1) = 50.0 * (PI / 180)
                End If
            End If

            ' Clearing drt and the other per-slot counters gives a relaunched slot the same state
            ' as its first launch, and active is set last, once the reset is done.
            ch_Jbkf1_1_BW3_Val0_0_1_drt(Kazu1) = 0
            ch_Jbkf1_1_BW3_Val0_0_1_acnt(Kazu1) = 0
            ch_Jbkf1_1_BW3_Val0_0_1_stf(Kazu1) = 0
            ch_Jbkf1_1_BW3_Val0_0_1_bonbon(Kazu1) = 0
            ch_Jbkf1_1_BW3_Val0_0_1_bonbon_cnt(Kazu1) = 0
            ch_Jbkf1_1_BW3_Val0_0_1_active(Kazu1) = 1
        End If
    End Sub


End Class
