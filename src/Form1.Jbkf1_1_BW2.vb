' Drives two mirror-image groups of 72 projectile slots each, kept in parallel per-slot arrays on
' Form1 with a 0/1 active flag per slot. The Init routine parks every slot off-screen and clears
' its group's fire counter. The Set routine is called repeatedly and, on a fixed counter schedule,
' calls Put to arm pairs of slots beside ch_Jbkf1_1_Px/Py with a set speed and starting angle. The
' Move routine steps each active slot along a turning path, retires it once it leaves a 1000-pixel
' margin around the screen, and sets ch_Jiki1_1_BonBon when a slot enters a small box offset from
' ch_Jiki1_1_Px/Py. Group 0 turns with increasing angle and starts left of the spawn point, while
' group 1 mirrors it with decreasing angle and starts to the right.
Option Strict On

Imports Microsoft.Win32
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns every group-0 slot to the parked, inactive state and restarts the fire schedule, so
    ''' it must run before Set and Move for this group.
    ''' </summary>
    Public Sub InitJbkf1_1_BW2_Val0_0_0()
        For i As Integer = 0 To 71
            ' The parking spot lies beyond the right-hand removal limit of Screen_Width + 1000, so a
            ' parked slot is never drawn on screen.
            ch_Jbkf1_1_BW2_Val0_0_0_x(i) = Screen_Width + 2550
            ' Vertical middle of the screen, for example Screen_Height 480 gives (480 - 10) / 2 =
            ' 235; CInt rounds a .5 result to the nearest even integer.
            ch_Jbkf1_1_BW2_Val0_0_0_y(i) = CInt((Screen_Height - 10) / 2)

            ch_Jbkf1_1_BW2_Val0_0_0_dx(i) = 0
            ch_Jbkf1_1_BW2_Val0_0_0_dy(i) = 0
            ch_Jbkf1_1_BW2_Val0_0_0_dr(i) = 0
            ch_Jbkf1_1_BW2_Val0_0_0_drt(i) = 0

            ' These per-slot values are cleared here and again in Put, so each slot starts from
            ' zero.
            ch_Jbkf1_1_BW2_Val0_0_0_acnt(i) = 0
            ch_Jbkf1_1_BW2_Val0_0_0_stf(i) = 0

            ch_Jbkf1_1_BW2_Val0_0_0_bonbon(i) = 0
            ch_Jbkf1_1_BW2_Val0_0_0_bonbon_cnt(i) = 0

            ' A 0 flag marks the slot as free, which is the only state Put will arm and the only
            ' state Move skips.
            ch_Jbkf1_1_BW2_Val0_0_0_active(i) = 0
        Next

        ' Zeroing the counter makes the next Set call count 1, so the first pair fires on the
        ' second call.
        ch_Jbkf1_1_BW2_Val0_0_0_cnt = 0
    End Sub

    ''' <summary>
    ''' Arms slot Kazu1 of group 0; callers in this file pass only indexes 0 to 71.
    ''' </summary>
    Public Sub PutJbkf1_1_BW2_Val0_0_0(ByVal Kazu1 As Integer)
        ' A slot still in flight is left untouched and this request is dropped rather than queued.
        If ch_Jbkf1_1_BW2_Val0_0_0_active(Kazu1) = 0 Then
            ' Position is set only when m_Jiki_No is 2; otherwise the slot keeps its parked
            ' coordinates, so its first Move leaves it past Screen_Width + 1000 and it is retired
            ' at once.
            If m_Jiki_No = 2 Then
                ' Spawns 25 pixels left of Px and 45 below Py; group 1 spawns at Px + 45, so the
                ' two groups start 70 pixels apart, centred on Px + 10.
                ch_Jbkf1_1_BW2_Val0_0_0_x(Kazu1) = ch_Jbkf1_1_Px + 10 - 35
                ch_Jbkf1_1_BW2_Val0_0_0_y(Kazu1) = ch_Jbkf1_1_Py + 45
            End If

            If Kazu1 >= 0 And Kazu1 <= 71 Then
                ' Equal x and y factors make each step 24 pixels long along the heading, whatever
                ' the angle.
                ch_Jbkf1_1_BW2_Val0_0_0_dx(Kazu1) = 24
                ch_Jbkf1_1_BW2_Val0_0_0_dy(Kazu1) = 24
            End If
            If Kazu1 >= 0 And Kazu1 <= 71 Then
                ' Slots 0 to 35 start at 110 degrees and slots 36 to 71 at 130 degrees, so each
                ' pair Set fires together (k and k + 36) leaves 20 degrees apart; angles are kept
                ' in radians.
                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Jbkf1_1_BW2_Val0_0_0_dr(Kazu1) = 110 * PI / 180
                End If
                If Kazu1 >= 36 And Kazu1 <= 71 Then
                    ch_Jbkf1_1_BW2_Val0_0_0_dr(Kazu1) = 130 * PI / 180
                End If
            End If

            ' Restarting the turn counter gives a re-armed slot the full turn sequence in Move
            ' again.
            ch_Jbkf1_1_BW2_Val0_0_0_drt(Kazu1) = 0

            ch_Jbkf1_1_BW2_Val0_0_0_acnt(Kazu1) = 0
            ch_Jbkf1_1_BW2_Val0_0_0_stf(Kazu1) = 0

            ch_Jbkf1_1_BW2_Val0_0_0_bonbon(Kazu1) = 0
            ch_Jbkf1_1_BW2_Val0_0_0_bonbon_cnt(Kazu1) = 0

            ' The flag is raised only after every field is reset, so Move never sees a
            ' half-initialised slot.
            ch_Jbkf1_1_BW2_Val0_0_0_active(Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Called repeatedly to advance group 0's fire schedule by one step per call.
    ''' </summary>
    Public Sub SetJbkf1_1_BW2_Val0_0_0()
        ' Only m_Back_No values 2, 4, 6, 8 and 10 advance the schedule; for any other value the
        ' counter holds its value and resumes from it later.
        If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
            ch_Jbkf1_1_BW2_Val0_0_0_cnt = ch_Jbkf1_1_BW2_Val0_0_0_cnt + 1
            ' Each even count from 2 to 72 fires slot k = count / 2 - 1 together with slot k + 36,
            ' for example count 10 fires slots 4 and 40, so one cycle arms all 72 slots once.
            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 2 Then
                PutJbkf1_1_BW2_Val0_0_0(0)
                PutJbkf1_1_BW2_Val0_0_0(36)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 4 Then
                PutJbkf1_1_BW2_Val0_0_0(1)
                PutJbkf1_1_BW2_Val0_0_0(37)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 6 Then
                PutJbkf1_1_BW2_Val0_0_0(2)
                PutJbkf1_1_BW2_Val0_0_0(38)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 8 Then
                PutJbkf1_1_BW2_Val0_0_0(3)
                PutJbkf1_1_BW2_Val0_0_0(39)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 10 Then
                PutJbkf1_1_BW2_Val0_0_0(4)
                PutJbkf1_1_BW2_Val0_0_0(40)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 12 Then
                PutJbkf1_1_BW2_Val0_0_0(5)
                PutJbkf1_1_BW2_Val0_0_0(41)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 14 Then
                PutJbkf1_1_BW2_Val0_0_0(6)
                PutJbkf1_1_BW2_Val0_0_0(42)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 16 Then
                PutJbkf1_1_BW2_Val0_0_0(7)
                PutJbkf1_1_BW2_Val0_0_0(43)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 18 Then
                PutJbkf1_1_BW2_Val0_0_0(8)
                PutJbkf1_1_BW2_Val0_0_0(44)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 20 Then
                PutJbkf1_1_BW2_Val0_0_0(9)
                PutJbkf1_1_BW2_Val0_0_0(45)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 22 Then
                PutJbkf1_1_BW2_Val0_0_0(10)
                PutJbkf1_1_BW2_Val0_0_0(46)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 24 Then
                PutJbkf1_1_BW2_Val0_0_0(11)
                PutJbkf1_1_BW2_Val0_0_0(47)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 26 Then
                PutJbkf1_1_BW2_Val0_0_0(12)
                PutJbkf1_1_BW2_Val0_0_0(48)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 28 Then
                PutJbkf1_1_BW2_Val0_0_0(13)
                PutJbkf1_1_BW2_Val0_0_0(49)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 30 Then
                PutJbkf1_1_BW2_Val0_0_0(14)
                PutJbkf1_1_BW2_Val0_0_0(50)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 32 Then
                PutJbkf1_1_BW2_Val0_0_0(15)
                PutJbkf1_1_BW2_Val0_0_0(51)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 34 Then
                PutJbkf1_1_BW2_Val0_0_0(16)
                PutJbkf1_1_BW2_Val0_0_0(52)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 36 Then
                PutJbkf1_1_BW2_Val0_0_0(17)
                PutJbkf1_1_BW2_Val0_0_0(53)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 38 Then
                PutJbkf1_1_BW2_Val0_0_0(18)
                PutJbkf1_1_BW2_Val0_0_0(54)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 40 Then
                PutJbkf1_1_BW2_Val0_0_0(19)
                PutJbkf1_1_BW2_Val0_0_0(55)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 42 Then
                PutJbkf1_1_BW2_Val0_0_0(20)
                PutJbkf1_1_BW2_Val0_0_0(56)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 44 Then
                PutJbkf1_1_BW2_Val0_0_0(21)
                PutJbkf1_1_BW2_Val0_0_0(57)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 46 Then
                PutJbkf1_1_BW2_Val0_0_0(22)
                PutJbkf1_1_BW2_Val0_0_0(58)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 48 Then
                PutJbkf1_1_BW2_Val0_0_0(23)
                PutJbkf1_1_BW2_Val0_0_0(59)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 50 Then
                PutJbkf1_1_BW2_Val0_0_0(24)
                PutJbkf1_1_BW2_Val0_0_0(60)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 52 Then
                PutJbkf1_1_BW2_Val0_0_0(25)
                PutJbkf1_1_BW2_Val0_0_0(61)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 54 Then
                PutJbkf1_1_BW2_Val0_0_0(26)
                PutJbkf1_1_BW2_Val0_0_0(62)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 56 Then
                PutJbkf1_1_BW2_Val0_0_0(27)
                PutJbkf1_1_BW2_Val0_0_0(63)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 58 Then
                PutJbkf1_1_BW2_Val0_0_0(28)
                PutJbkf1_1_BW2_Val0_0_0(64)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 60 Then
                PutJbkf1_1_BW2_Val0_0_0(29)
                PutJbkf1_1_BW2_Val0_0_0(65)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 62 Then
                PutJbkf1_1_BW2_Val0_0_0(30)
                PutJbkf1_1_BW2_Val0_0_0(66)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 64 Then
                PutJbkf1_1_BW2_Val0_0_0(31)
                PutJbkf1_1_BW2_Val0_0_0(67)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 66 Then
                PutJbkf1_1_BW2_Val0_0_0(32)
                PutJbkf1_1_BW2_Val0_0_0(68)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 68 Then
                PutJbkf1_1_BW2_Val0_0_0(33)
                PutJbkf1_1_BW2_Val0_0_0(69)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 70 Then
                PutJbkf1_1_BW2_Val0_0_0(34)
                PutJbkf1_1_BW2_Val0_0_0(70)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_0_cnt = 72 Then
                PutJbkf1_1_BW2_Val0_0_0(35)
                PutJbkf1_1_BW2_Val0_0_0(71)
            End If
            ' Counts 73 to 179 fire nothing; resetting at 180 makes the next call count 1, giving
            ' a 180-call cycle, and a slot still active when its turn comes round again is skipped
            ' by Put.
            If ch_Jbkf1_1_BW2_Val0_0_0_cnt >= 180 Then
                ch_Jbkf1_1_BW2_Val0_0_0_cnt = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Advances every active group-0 slot by one step: turn first, then move, then the off-screen
    ''' check, then the hit test.
    ''' </summary>
    Public Sub MoveJbkf1_1_BW2_Val0_0_0()
        For i As Integer = 0 To 71
            If ch_Jbkf1_1_BW2_Val0_0_0_active(i) = 1 Then
                ' drt counts the frames since the slot was armed and selects the turn rate below.
                ch_Jbkf1_1_BW2_Val0_0_0_drt(i) = ch_Jbkf1_1_BW2_Val0_0_0_drt(i) + 1
                ' Frames 1 to 10 add 18 degrees each, 180 degrees in all; the turn comes before
                ' the move, so slot 0's first step already uses 110 + 18 = 128 degrees.
                If ch_Jbkf1_1_BW2_Val0_0_0_drt(i) >= 1 And ch_Jbkf1_1_BW2_Val0_0_0_drt(i) <= 10 Then
                    ch_Jbkf1_1_BW2_Val0_0_0_dr(i) = ch_Jbkf1_1_BW2_Val0_0_0_dr(i) + 18 * PI / 180
                End If
                ' Frames 11 to 100 add 1 degree each, another 90 degrees, so slot 0 ends at 110 +
                ' 270 = 380 degrees (20) and slot 36 at 400 degrees (40).
                If ch_Jbkf1_1_BW2_Val0_0_0_drt(i) >= 11 And ch_Jbkf1_1_BW2_Val0_0_0_drt(i) <= 100 Then
                    ch_Jbkf1_1_BW2_Val0_0_0_dr(i) = ch_Jbkf1_1_BW2_Val0_0_0_dr(i) + 1 * PI / 180
                End If
                ' Holding drt at 102 means the next increment gives 103, which matches neither
                ' turn band and is reset again, so the heading stays fixed and the counter stays
                ' bounded.
                If ch_Jbkf1_1_BW2_Val0_0_0_drt(i) >= 101 Then
                    ch_Jbkf1_1_BW2_Val0_0_0_drt(i) = 102
                End If

                ' Each axis moves by 24 times cos or sin of the heading, rounded by CInt; at 128
                ' degrees that is 24 x -0.616 = -14.8, giving -15 in x, and 24 x 0.788 = 18.9,
                ' giving +19 in y, and a positive sine increases y.
                ch_Jbkf1_1_BW2_Val0_0_0_x(i) = ch_Jbkf1_1_BW2_Val0_0_0_x(i) + CInt(ch_Jbkf1_1_BW2_Val0_0_0_dx(i) * Math.Cos(0 + ch_Jbkf1_1_BW2_Val0_0_0_dr(i)))
                ch_Jbkf1_1_BW2_Val0_0_0_y(i) = ch_Jbkf1_1_BW2_Val0_0_0_y(i) + CInt(ch_Jbkf1_1_BW2_Val0_0_0_dy(i) * Math.Sin(0 + ch_Jbkf1_1_BW2_Val0_0_0_dr(i)))


                ' A slot is retired only once it is 1000 pixels or more outside the screen on any
                ' side, so it can leave and re-enter the visible area while turning.
                If ch_Jbkf1_1_BW2_Val0_0_0_x(i) <= -1000 Or ch_Jbkf1_1_BW2_Val0_0_0_x(i) >= Screen_Width + 1000 _
                 Or ch_Jbkf1_1_BW2_Val0_0_0_y(i) <= -1000 Or ch_Jbkf1_1_BW2_Val0_0_0_y(i) >= Screen_Height + 1000 Then

                    ' Retiring restores the same parked state as Init; dr and drt are left as they
                    ' are because Put resets them on the next arm.
                    ch_Jbkf1_1_BW2_Val0_0_0_x(i) = Screen_Width + 2550
                    ch_Jbkf1_1_BW2_Val0_0_0_y(i) = CInt((Screen_Height - 10) / 2)
                    ch_Jbkf1_1_BW2_Val0_0_0_dx(i) = 0
                    ch_Jbkf1_1_BW2_Val0_0_0_dy(i) = 0
                    ch_Jbkf1_1_BW2_Val0_0_0_active(i) = 0
                End If

                ' The hit test runs only for positive x, so slots at or left of the screen's left
                ' edge never register.
                If ch_Jbkf1_1_BW2_Val0_0_0_x(i) > 0 Then
                    ' Testing happens while ch_Jiki1_1_Active is 1 or while ch_Jiki1_1_BonBon is
                    ' still 0.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then

                        ' The hit box is inclusive: 11 pixels wide (Px + 20 to Px + 30) and 31
                        ' pixels tall (Py + 30 to Py + 60), measured from the slot's single point.
                        If ch_Jbkf1_1_BW2_Val0_0_0_x(i) >= ch_Jiki1_1_Px + 20 And ch_Jbkf1_1_BW2_Val0_0_0_x(i) <= ch_Jiki1_1_Px + 30 Then
                            If ch_Jbkf1_1_BW2_Val0_0_0_y(i) >= ch_Jiki1_1_Py + 30 And ch_Jbkf1_1_BW2_Val0_0_0_y(i) <= ch_Jiki1_1_Py + 60 Then
                                ' Only the flag is set; the slot keeps flying, and several slots
                                ' may set it in the same frame.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If

                    End If
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' Same parked, inactive reset as group 0, applied to group 1's own arrays and counter.
    ''' </summary>
    Public Sub InitJbkf1_1_BW2_Val0_0_1()
        For i As Integer = 0 To 71
            ch_Jbkf1_1_BW2_Val0_0_1_x(i) = Screen_Width + 2550
            ch_Jbkf1_1_BW2_Val0_0_1_y(i) = CInt((Screen_Height - 10) / 2)

            ch_Jbkf1_1_BW2_Val0_0_1_dx(i) = 0
            ch_Jbkf1_1_BW2_Val0_0_1_dy(i) = 0
            ch_Jbkf1_1_BW2_Val0_0_1_dr(i) = 0
            ch_Jbkf1_1_BW2_Val0_0_1_drt(i) = 0

            ch_Jbkf1_1_BW2_Val0_0_1_acnt(i) = 0
            ch_Jbkf1_1_BW2_Val0_0_1_stf(i) = 0

            ch_Jbkf1_1_BW2_Val0_0_1_bonbon(i) = 0
            ch_Jbkf1_1_BW2_Val0_0_1_bonbon_cnt(i) = 0

            ch_Jbkf1_1_BW2_Val0_0_1_active(i) = 0
        Next

        ch_Jbkf1_1_BW2_Val0_0_1_cnt = 0
    End Sub

    ''' <summary>
    ''' Arms slot Kazu1 of group 1 with the same rules as group 0 but mirrored about the vertical
    ''' line through Px + 10.
    ''' </summary>
    Public Sub PutJbkf1_1_BW2_Val0_0_1(ByVal Kazu1 As Integer)
        If ch_Jbkf1_1_BW2_Val0_0_1_active(Kazu1) = 0 Then
            If m_Jiki_No = 2 Then
                ' Spawns 45 pixels right of Px, the mirror of group 0's Px - 25.
                ch_Jbkf1_1_BW2_Val0_0_1_x(Kazu1) = ch_Jbkf1_1_Px + 10 + 35
                ch_Jbkf1_1_BW2_Val0_0_1_y(Kazu1) = ch_Jbkf1_1_Py + 45
            End If

            If Kazu1 >= 0 And Kazu1 <= 71 Then
                ch_Jbkf1_1_BW2_Val0_0_1_dx(Kazu1) = 24
                ch_Jbkf1_1_BW2_Val0_0_1_dy(Kazu1) = 24
            End If
            If Kazu1 >= 0 And Kazu1 <= 71 Then
                ' 70 and 50 degrees mirror group 0's 110 and 130 about 90 degrees, so the two
                ' groups start out as left-right mirror images.
                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Jbkf1_1_BW2_Val0_0_1_dr(Kazu1) = 70 * PI / 180
                End If
                If Kazu1 >= 36 And Kazu1 <= 71 Then
                    ch_Jbkf1_1_BW2_Val0_0_1_dr(Kazu1) = 50 * PI / 180
                End If
            End If

            ' Restarting the turn counter gives the re-armed slot the full turn sequence in Move.
            ch_Jbkf1_1_BW2_Val0_0_1_drt(Kazu1) = 0

            ch_Jbkf1_1_BW2_Val0_0_1_acnt(Kazu1) = 0
            ch_Jbkf1_1_BW2_Val0_0_1_stf(Kazu1) = 0

            ch_Jbkf1_1_BW2_Val0_0_1_bonbon(Kazu1) = 0
            ch_Jbkf1_1_BW2_Val0_0_1_bonbon_cnt(Kazu1) = 0

            ' Raised last, after every field has been reset, as in group 0.
            ch_Jbkf1_1_BW2_Val0_0_1_active(Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Same 180-call schedule as group 0, but counted in group 1's own counter, so it stays in step
    ''' with group 0 only if both Set routines are called together.
    ''' </summary>
    Public Sub SetJbkf1_1_BW2_Val0_0_1()
        If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
            ch_Jbkf1_1_BW2_Val0_0_1_cnt = ch_Jbkf1_1_BW2_Val0_0_1_cnt + 1
            ' Count 2 fires slots 0 and 36; each later even count up to 72 fires the next pair k
            ' and k + 36.
            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 2 Then
                PutJbkf1_1_BW2_Val0_0_1(0)
                PutJbkf1_1_BW2_Val0_0_1(36)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 4 Then
                PutJbkf1_1_BW2_Val0_0_1(1)
                PutJbkf1_1_BW2_Val0_0_1(37)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 6 Then
                PutJbkf1_1_BW2_Val0_0_1(2)
                PutJbkf1_1_BW2_Val0_0_1(38)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 8 Then
                PutJbkf1_1_BW2_Val0_0_1(3)
                PutJbkf1_1_BW2_Val0_0_1(39)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 10 Then
                PutJbkf1_1_BW2_Val0_0_1(4)
                PutJbkf1_1_BW2_Val0_0_1(40)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 12 Then
                PutJbkf1_1_BW2_Val0_0_1(5)
                PutJbkf1_1_BW2_Val0_0_1(41)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 14 Then
                PutJbkf1_1_BW2_Val0_0_1(6)
                PutJbkf1_1_BW2_Val0_0_1(42)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 16 Then
                PutJbkf1_1_BW2_Val0_0_1(7)
                PutJbkf1_1_BW2_Val0_0_1(43)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 18 Then
                PutJbkf1_1_BW2_Val0_0_1(8)
                PutJbkf1_1_BW2_Val0_0_1(44)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 20 Then
                PutJbkf1_1_BW2_Val0_0_1(9)
                PutJbkf1_1_BW2_Val0_0_1(45)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 22 Then
                PutJbkf1_1_BW2_Val0_0_1(10)
                PutJbkf1_1_BW2_Val0_0_1(46)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 24 Then
                PutJbkf1_1_BW2_Val0_0_1(11)
                PutJbkf1_1_BW2_Val0_0_1(47)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 26 Then
                PutJbkf1_1_BW2_Val0_0_1(12)
                PutJbkf1_1_BW2_Val0_0_1(48)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 28 Then
                PutJbkf1_1_BW2_Val0_0_1(13)
                PutJbkf1_1_BW2_Val0_0_1(49)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 30 Then
                PutJbkf1_1_BW2_Val0_0_1(14)
                PutJbkf1_1_BW2_Val0_0_1(50)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 32 Then
                PutJbkf1_1_BW2_Val0_0_1(15)
                PutJbkf1_1_BW2_Val0_0_1(51)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 34 Then
                PutJbkf1_1_BW2_Val0_0_1(16)
                PutJbkf1_1_BW2_Val0_0_1(52)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 36 Then
                PutJbkf1_1_BW2_Val0_0_1(17)
                PutJbkf1_1_BW2_Val0_0_1(53)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 38 Then
                PutJbkf1_1_BW2_Val0_0_1(18)
                PutJbkf1_1_BW2_Val0_0_1(54)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 40 Then
                PutJbkf1_1_BW2_Val0_0_1(19)
                PutJbkf1_1_BW2_Val0_0_1(55)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 42 Then
                PutJbkf1_1_BW2_Val0_0_1(20)
                PutJbkf1_1_BW2_Val0_0_1(56)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 44 Then
                PutJbkf1_1_BW2_Val0_0_1(21)
                PutJbkf1_1_BW2_Val0_0_1(57)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 46 Then
                PutJbkf1_1_BW2_Val0_0_1(22)
                PutJbkf1_1_BW2_Val0_0_1(58)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 48 Then
                PutJbkf1_1_BW2_Val0_0_1(23)
                PutJbkf1_1_BW2_Val0_0_1(59)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 50 Then
                PutJbkf1_1_BW2_Val0_0_1(24)
                PutJbkf1_1_BW2_Val0_0_1(60)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 52 Then
                PutJbkf1_1_BW2_Val0_0_1(25)
                PutJbkf1_1_BW2_Val0_0_1(61)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 54 Then
                PutJbkf1_1_BW2_Val0_0_1(26)
                PutJbkf1_1_BW2_Val0_0_1(62)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 56 Then
                PutJbkf1_1_BW2_Val0_0_1(27)
                PutJbkf1_1_BW2_Val0_0_1(63)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 58 Then
                PutJbkf1_1_BW2_Val0_0_1(28)
                PutJbkf1_1_BW2_Val0_0_1(64)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 60 Then
                PutJbkf1_1_BW2_Val0_0_1(29)
                PutJbkf1_1_BW2_Val0_0_1(65)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 62 Then
                PutJbkf1_1_BW2_Val0_0_1(30)
                PutJbkf1_1_BW2_Val0_0_1(66)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 64 Then
                PutJbkf1_1_BW2_Val0_0_1(31)
                PutJbkf1_1_BW2_Val0_0_1(67)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 66 Then
                PutJbkf1_1_BW2_Val0_0_1(32)
                PutJbkf1_1_BW2_Val0_0_1(68)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 68 Then
                PutJbkf1_1_BW2_Val0_0_1(33)
                PutJbkf1_1_BW2_Val0_0_1(69)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 70 Then
                PutJbkf1_1_BW2_Val0_0_1(34)
                PutJbkf1_1_BW2_Val0_0_1(70)
            End If

            If ch_Jbkf1_1_BW2_Val0_0_1_cnt = 72 Then
                PutJbkf1_1_BW2_Val0_0_1(35)
                PutJbkf1_1_BW2_Val0_0_1(71)
            End If
            ' Resetting at 180 gives the same 108 silent calls after the last pair at 72 as in
            ' group 0.
            If ch_Jbkf1_1_BW2_Val0_0_1_cnt >= 180 Then
                ch_Jbkf1_1_BW2_Val0_0_1_cnt = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Advances group-1 slots like group 0, but each turn subtracts angle, so the paths curve the
    ''' opposite way.
    ''' </summary>
    Public Sub MoveJbkf1_1_BW2_Val0_0_1()
        For i As Integer = 0 To 71
            If ch_Jbkf1_1_BW2_Val0_0_1_active(i) = 1 Then
                ch_Jbkf1_1_BW2_Val0_0_1_drt(i) = ch_Jbkf1_1_BW2_Val0_0_1_drt(i) + 1
                ' Frames 1 to 10 subtract 18 degrees each; slot 0's first step uses 70 - 18 = 52
                ' degrees, moving +15 in x and +19 in y, the mirror of group 0's -15 and +19.
                If ch_Jbkf1_1_BW2_Val0_0_1_drt(i) >= 1 And ch_Jbkf1_1_BW2_Val0_0_1_drt(i) <= 10 Then
                    ch_Jbkf1_1_BW2_Val0_0_1_dr(i) = ch_Jbkf1_1_BW2_Val0_0_1_dr(i) - 18 * PI / 180
                End If
                ' After 90 more frames of -1 degree, slot 0 ends at 70 - 270 = -200 degrees (160)
                ' and slot 36 at -220 degrees (140), the mirror of group 0's 20 and 40.
                If ch_Jbkf1_1_BW2_Val0_0_1_drt(i) >= 11 And ch_Jbkf1_1_BW2_Val0_0_1_drt(i) <= 100 Then
                    ch_Jbkf1_1_BW2_Val0_0_1_dr(i) = ch_Jbkf1_1_BW2_Val0_0_1_dr(i) - 1 * PI / 180
                End If
                ' Same clamp as group 0: drt cycles between 102 and 103, so the heading no longer
                ' changes.
                If ch_Jbkf1_1_BW2_Val0_0_1_drt(i) >= 101 Then
                    ch_Jbkf1_1_BW2_Val0_0_1_drt(i) = 102
                End If

                ch_Jbkf1_1_BW2_Val0_0_1_x(i) = ch_Jbkf1_1_BW2_Val0_0_1_x(i) + CInt(ch_Jbkf1_1_BW2_Val0_0_1_dx(i) * Math.Cos(0 + ch_Jbkf1_1_BW2_Val0_0_1_dr(i)))
                ch_Jbkf1_1_BW2_Val0_0_1_y(i) = ch_Jbkf1_1_BW2_Val0_0_1_y(i) + CInt(ch_Jbkf1_1_BW2_Val0_0_1_dy(i) * Math.Sin(0 + ch_Jbkf1_1_BW2_Val0_0_1_dr(i)))


                ' Same 1000-pixel margin on every side before a slot is retired and parked.
                If ch_Jbkf1_1_BW2_Val0_0_1_x(i) <= -1000 Or ch_Jbkf1_1_BW2_Val0_0_1_x(i) >= Screen_Width + 1000 _
                 Or ch_Jbkf1_1_BW2_Val0_0_1_y(i) <= -1000 Or ch_Jbkf1_1_BW2_Val0_0_1_y(i) >= Screen_Height + 1000 Then

                    ch_Jbkf1_1_BW2_Val0_0_1_x(i) = Screen_Width + 2550
                    ch_Jbkf1_1_BW2_Val0_0_1_y(i) = CInt((Screen_Height - 10) / 2)
                    ch_Jbkf1_1_BW2_Val0_0_1_dx(i) = 0
                    ch_Jbkf1_1_BW2_Val0_0_1_dy(i) = 0
                    ch_Jbkf1_1_BW2_Val0_0_1_active(i) = 0
                End If

                ' Same positive-x rule and inclusive 11 by 31 pixel box as group 0, so either
                ' group can set the same ch_Jiki1_1_BonBon flag.
                If ch_Jbkf1_1_BW2_Val0_0_1_x(i) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then

                        If ch_Jbkf1_1_BW2_Val0_0_1_x(i) >= ch_Jiki1_1_Px + 20 And ch_Jbkf1_1_BW2_Val0_0_1_x(i) <= ch_Jiki1_1_Px + 30 Then
                            If ch_Jbkf1_1_BW2_Val0_0_1_y(i) >= ch_Jiki1_1_Py + 30 And ch_Jbkf1_1_BW2_Val0_0_1_y(i) <= ch_Jiki1_1_Py + 60 Then
                                ' The slot is not retired on a hit and can keep setting the flag
                                ' on later frames while it stays inside the box.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If

                    End If
                End If
            End If
        Next
    End Sub

End Class
