' Enemy bullet patterns for a group of enemies are kept in parallel two-dimensional arrays indexed
' by enemy and bullet slot, holding position, speed, heading, timers and an active flag, plus a
' per-enemy firing counter. A Set routine is called per enemy to advance that enemy's counter and
' launch bullet slots at fixed counter values, while a Move routine steps every active slot,
' retires bullets that leave the screen and sets the player's hit flag on contact. Put arms one
' slot, and Init parks every slot off-screen and zeroes the counters. Init is expected to run
' before the first Set or Move for a pattern, since Put and Move read the parked state it leaves.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region "V1_8_ek"
    ''' <summary>
    ''' Advances enemy Kazu0's firing counter by one call and launches bullet volleys at counter
    ''' multiples of three; it is meant to be called once per tick for each enemy.
    ''' </summary>
    Sub SetTeki1_1_V1_8_ek_Val0_0_0(ByVal Kazu0 As Integer)
        ' The counter only advances while the enemy is active and not in its BonBon state, so a
        ' paused counter keeps matching the same trigger value and Put is called again with the
        ' same slots on every later call.
        If ch_Teki1_1_Active(Kazu0) = 1 And ch_Teki1_1_BonBon(Kazu0) = 0 Then ch_Teki1_1_V1_8_ek_Val0_0_0_cnt(Kazu0) += 1
        ' The ten volleys below are launched only on backgrounds 9 and 10 and only by enemies 18
        ' and 19.
        If (m_Back_No = 9 Or m_Back_No = 10) And (Kazu0 = 18 Or Kazu0 = 19) Then
            ' Volley n (n = 1..10) fires when the counter reaches 3n and uses slots n-1, n+9, ...,
            ' n+69, one from each group of ten. For example, counter 6 is volley 2 and arms slots
            ' 1, 11, 21, ..., 71, so by counter 30 all 80 slots have been used.
            If ch_Teki1_1_V1_8_ek_Val0_0_0_cnt(Kazu0) = 3 Then
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 0)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 10)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 20)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 30)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 40)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 50)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 60)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 70)
            End If
            If ch_Teki1_1_V1_8_ek_Val0_0_0_cnt(Kazu0) = 6 Then
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 1)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 11)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 21)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 31)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 41)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 51)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 61)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 71)
            End If
            If ch_Teki1_1_V1_8_ek_Val0_0_0_cnt(Kazu0) = 9 Then
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 2)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 12)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 22)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 32)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 42)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 52)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 62)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 72)
            End If
            If ch_Teki1_1_V1_8_ek_Val0_0_0_cnt(Kazu0) = 12 Then
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 3)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 13)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 23)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 33)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 43)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 53)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 63)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 73)
            End If
            If ch_Teki1_1_V1_8_ek_Val0_0_0_cnt(Kazu0) = 15 Then
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 4)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 14)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 24)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 34)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 44)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 54)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 64)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 74)
            End If
            If ch_Teki1_1_V1_8_ek_Val0_0_0_cnt(Kazu0) = 18 Then
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 5)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 15)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 25)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 35)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 45)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 55)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 65)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 75)
            End If
            If ch_Teki1_1_V1_8_ek_Val0_0_0_cnt(Kazu0) = 21 Then
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 6)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 16)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 26)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 36)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 46)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 56)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 66)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 76)
            End If
            If ch_Teki1_1_V1_8_ek_Val0_0_0_cnt(Kazu0) = 24 Then
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 7)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 17)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 27)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 37)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 47)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 57)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 67)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 77)
            End If
            If ch_Teki1_1_V1_8_ek_Val0_0_0_cnt(Kazu0) = 27 Then
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 8)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 18)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 28)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 38)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 48)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 58)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 68)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 78)
            End If
            If ch_Teki1_1_V1_8_ek_Val0_0_0_cnt(Kazu0) = 30 Then
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 9)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 19)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 29)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 39)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 49)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 59)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 69)
                PutTeki1_1_V1_8_ek_Val0_0_0(Kazu0, 79)
            End If
        End If
        ' Enemies 54 and 55 restart their counter at 0 once it reaches 160, which gives them a
        ' repeating cycle.
        If Kazu0 = 54 Or Kazu0 = 55 Then
            If ch_Teki1_1_V1_8_ek_Val0_0_0_cnt(Kazu0) >= 160 Then ch_Teki1_1_V1_8_ek_Val0_0_0_cnt(Kazu0) = 0
        Else
            ' Every other enemy holds its counter at 2090 once it reaches 2080. This keeps it far
            ' above the trigger values 3 to 30, so the volleys fire only once per run of the
            ' counter.
            If ch_Teki1_1_V1_8_ek_Val0_0_0_cnt(Kazu0) >= 2080 Then ch_Teki1_1_V1_8_ek_Val0_0_0_cnt(Kazu0) = 2090
        End If
    End Sub
    ''' <summary>
    ''' Steps every active slot of every enemy once. The steps are optional homing for enemies 18
    ''' and 19 on background 10, integer movement along the heading, retiring slots that leave the
    ''' screen, and a point-in-box test against the player.
    ''' </summary>
    Sub MoveTeki1_1_V1_8_ek_Val0_0_0()
        Dim i, j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 79
                If ch_Teki1_1_V1_8_ek_Val0_0_0_active(i, j) = 1 Then
                    If (m_Back_No = 9 Or m_Back_No = 10) And (i = 18 Or i = 19) Then
                        ' Only background 10 retargets bullets. On background 9 they keep the
                        ' heading they were launched with.
                        If m_Back_No = 10 And (i = 18 Or i = 19) Then
                            ch_Teki1_1_V1_8_ek_Val0_0_0_drt(i, j) += 1
                            ' Because drt only ever increases here, the exact test is true on a
                            ' single tick: the 16th move after drt was last cleared.
                            If ch_Teki1_1_V1_8_ek_Val0_0_0_drt(i, j) = 16 Then
                                ' Atan2 of (bullet - player) gives the direction from the player
                                ' to the bullet, and adding pi (180/180 * pi) reverses it to point
                                ' from the bullet centre (+5,+5) at the player reference point
                                ' (Px+25, Py+30). For example, a bullet centre 100 px directly
                                ' above that point gives atan2(-100, 0) = -pi/2, and adding pi
                                ' gives pi/2, so sin is 1 and y grows toward the player.
                                ch_Teki1_1_V1_8_ek_Val0_0_0_dr(i, j) = 180 / 180 * Math.PI + Math.Atan2(ch_Teki1_1_V1_8_ek_Val0_0_0_y(i, j) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_8_ek_Val0_0_0_x(i, j) + 5 - (ch_Jiki1_1_Px + 25))
                            End If
                        End If
                    End If
                    ' CInt rounds each component to the nearest integer (halves go to the even
                    ' value), so a component smaller than 0.5 in size is lost. A speed of 16 at 88
                    ' degrees moves x by CInt(0.56) = 1.
                    ch_Teki1_1_V1_8_ek_Val0_0_0_x(i, j) += CInt(ch_Teki1_1_V1_8_ek_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V1_8_ek_Val0_0_0_dr(i, j)))
                    ch_Teki1_1_V1_8_ek_Val0_0_0_y(i, j) += CInt(ch_Teki1_1_V1_8_ek_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V1_8_ek_Val0_0_0_dr(i, j)))
                    ' The margins allow 130 px left of the screen, 30 px right, and 60 px above
                    ' and below before a bullet is retired.
                    If ch_Teki1_1_V1_8_ek_Val0_0_0_x(i, j) <= -130 Or ch_Teki1_1_V1_8_ek_Val0_0_0_x(i, j) >= (Screen_Width) + 30 Or ch_Teki1_1_V1_8_ek_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_V1_8_ek_Val0_0_0_y(i, j) >= (Screen_Height) + 60 Then
                        ' Retired slots are parked far right of the screen at mid-height and
                        ' marked inactive, the same state Init gives them.
                        ch_Teki1_1_V1_8_ek_Val0_0_0_x(i, j) = Screen_Width + 2550
                        ch_Teki1_1_V1_8_ek_Val0_0_0_y(i, j) = (Screen_Height - 10) / 2
                        ch_Teki1_1_V1_8_ek_Val0_0_0_active(i, j) = 0
                    End If
                    ' A hit is tested only for bullets with x above 0, and only when the player is
                    ' active or not already in BonBon.
                    If ch_Teki1_1_V1_8_ek_Val0_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The bullet centre (x+5, y+5) must fall inside a 10 px wide by 40 px
                            ' tall box at Px+20..Px+30, Py+30..Py+70. A hit only sets the player's
                            ' BonBon flag; the bullet stays active and keeps moving.
                            If ch_Teki1_1_V1_8_ek_Val0_0_0_x(i, j) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V1_8_ek_Val0_0_0_x(i, j) + 5 <= ch_Jiki1_1_Px + 30 Then
                                If ch_Teki1_1_V1_8_ek_Val0_0_0_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V1_8_ek_Val0_0_0_y(i, j) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next j
        Next i
    End Sub
#End Region

#Region "V1_4_cs"
    ''' <summary>
    ''' Resets all 40 slots of every enemy for this pattern to the parked position, with zero speed,
    ''' heading and timers, and inactive, then clears each enemy's firing counter.
    ''' </summary>
    Sub InitTeki1_1_V1_4_cs_Val0_0_0()
        Dim i, j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 39
                ch_Teki1_1_V1_4_cs_Val0_0_0_x(i, j) = Screen_Width + 2550
                ' The division gives a floating value, which Option Strict Off lets convert
                ' implicitly into the array element.
                ch_Teki1_1_V1_4_cs_Val0_0_0_y(i, j) = (Screen_Height - 10) / 2
                ch_Teki1_1_V1_4_cs_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_V1_4_cs_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_V1_4_cs_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_V1_4_cs_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_V1_4_cs_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_V1_4_cs_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V1_4_cs_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V1_4_cs_Val0_0_0_active(i, j) = 0
            Next j
            ch_Teki1_1_V1_4_cs_Val0_0_0_cnt(i) = 0
        Next i
    End Sub
    ''' <summary>
    ''' Arms slot Kazu1 of enemy Kazu0. Calls for a slot that is still active do nothing, so
    ''' repeated triggers cannot restart a bullet in flight.
    ''' </summary>
    Sub PutTeki1_1_V1_4_cs_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V1_4_cs_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' Position, speed and heading are set only for enemies 18 and 19 on background 1.
            ' Otherwise the slot is still marked active below with whatever it held; from the Init
            ' state it sits parked, and the next Move retires it because x is past Screen_Width+4.
            If m_Back_No = 1 And (Kazu0 = 18 Or Kazu0 = 19) Then
                If (Kazu1 >= 0 And Kazu1 <= 9) Or (Kazu1 >= 20 And Kazu1 <= 29) Then
                    ' Slots 0-9 and 20-29 start 30 px left of the enemy's Px+10 point, and slots
                    ' 10-19 and 30-39 start 30 px right of it. Both start 40 px below Py.
                    ch_Teki1_1_V1_4_cs_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 - 30
                    ch_Teki1_1_V1_4_cs_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 30
                    ' Speed 16 is applied through cos and sin of the heading, so each tick moves
                    ' the bullet about 16 px in total.
                    ch_Teki1_1_V1_4_cs_Val0_0_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V1_4_cs_Val0_0_0_dy(Kazu0, Kazu1) = 16
                End If
                If (Kazu1 >= 10 And Kazu1 <= 19) Or (Kazu1 >= 30 And Kazu1 <= 39) Then
                    ch_Teki1_1_V1_4_cs_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 + 30
                    ch_Teki1_1_V1_4_cs_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 30
                    ch_Teki1_1_V1_4_cs_Val0_0_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V1_4_cs_Val0_0_0_dy(Kazu0, Kazu1) = 16
                End If
                If Kazu0 = 18 Then
                    ' For enemy 18 each group of ten fans 2 degrees apart, ending at its base
                    ' angle. Slots 0-9 and 10-19 go from 72 to 90 degrees, slots 20-29 go from 92
                    ' to 110 degrees (base shifted by +20), and slots 30-39 go from 52 to 70
                    ' degrees (base shifted by -20).
                    If Kazu1 >= 0 And Kazu1 <= 9 Then ch_Teki1_1_V1_4_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 9) * Math.PI / 180 + Math.PI / 2
                    If Kazu1 >= 10 And Kazu1 <= 19 Then ch_Teki1_1_V1_4_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 19) * Math.PI / 180 + Math.PI / 2
                    If Kazu1 >= 20 And Kazu1 <= 29 Then ch_Teki1_1_V1_4_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 29) * Math.PI / 180 + Math.PI / 2 + 20 / 180 * Math.PI
                    If Kazu1 >= 30 And Kazu1 <= 39 Then ch_Teki1_1_V1_4_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 39) * Math.PI / 180 + Math.PI / 2 - 20 / 180 * Math.PI
                End If
                If Kazu0 = 19 Then
                    ' Enemy 19 uses the negated offset, giving a mirrored fan: slot 0 starts at
                    ' 108 degrees and slot 9 at 90 degrees, slots 20-29 run from 128 to 110, and
                    ' slots 30-39 from 88 to 70.
                    If Kazu1 >= 0 And Kazu1 <= 9 Then ch_Teki1_1_V1_4_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 9) * Math.PI / 180 + Math.PI / 2
                    If Kazu1 >= 10 And Kazu1 <= 19 Then ch_Teki1_1_V1_4_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 19) * Math.PI / 180 + Math.PI / 2
                    If Kazu1 >= 20 And Kazu1 <= 29 Then ch_Teki1_1_V1_4_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 29) * Math.PI / 180 + Math.PI / 2 + 20 / 180 * Math.PI
                    If Kazu1 >= 30 And Kazu1 <= 39 Then ch_Teki1_1_V1_4_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 39) * Math.PI / 180 + Math.PI / 2 - 20 / 180 * Math.PI
                End If
            End If
            ' Clearing drt here restarts the turning schedule in Move for the reused slot.
            ch_Teki1_1_V1_4_cs_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_4_cs_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_4_cs_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_4_cs_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_4_cs_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Same counter and wrap rules as the V1_8_ek Set. This one fires on background 1 only and arms
    ''' four slots per volley instead of eight.
    ''' </summary>
    Sub SetTeki1_1_V1_4_cs_Val0_0_0(ByVal Kazu0 As Integer)
        If ch_Teki1_1_Active(Kazu0) = 1 And ch_Teki1_1_BonBon(Kazu0) = 0 Then ch_Teki1_1_V1_4_cs_Val0_0_0_cnt(Kazu0) += 1
        If m_Back_No = 1 And (Kazu0 = 18 Or Kazu0 = 19) Then
            ' Volley n fires at counter 3n and arms slots n-1, n+9, n+19 and n+29. For example,
            ' counter 9 arms slots 2, 12, 22 and 32, and counter 30 completes all 40.
            If ch_Teki1_1_V1_4_cs_Val0_0_0_cnt(Kazu0) = 3 Then
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 0)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 10)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 20)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 30)
            End If
            If ch_Teki1_1_V1_4_cs_Val0_0_0_cnt(Kazu0) = 6 Then
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 1)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 11)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 21)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 31)
            End If
            If ch_Teki1_1_V1_4_cs_Val0_0_0_cnt(Kazu0) = 9 Then
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 2)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 12)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 22)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 32)
            End If
            If ch_Teki1_1_V1_4_cs_Val0_0_0_cnt(Kazu0) = 12 Then
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 3)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 13)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 23)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 33)
            End If
            If ch_Teki1_1_V1_4_cs_Val0_0_0_cnt(Kazu0) = 15 Then
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 4)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 14)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 24)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 34)
            End If
            If ch_Teki1_1_V1_4_cs_Val0_0_0_cnt(Kazu0) = 18 Then
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 5)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 15)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 25)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 35)
            End If
            If ch_Teki1_1_V1_4_cs_Val0_0_0_cnt(Kazu0) = 21 Then
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 6)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 16)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 26)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 36)
            End If
            If ch_Teki1_1_V1_4_cs_Val0_0_0_cnt(Kazu0) = 24 Then
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 7)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 17)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 27)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 37)
            End If
            If ch_Teki1_1_V1_4_cs_Val0_0_0_cnt(Kazu0) = 27 Then
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 8)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 18)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 28)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 38)
            End If
            If ch_Teki1_1_V1_4_cs_Val0_0_0_cnt(Kazu0) = 30 Then
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 9)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 19)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 29)
                PutTeki1_1_V1_4_cs_Val0_0_0(Kazu0, 39)
            End If
        End If
        ' Enemies 54 and 55 cycle at 160, and all other enemies stop at 2090, which is out of
        ' reach of the triggers 3 to 30.
        If Kazu0 = 54 Or Kazu0 = 55 Then
            If ch_Teki1_1_V1_4_cs_Val0_0_0_cnt(Kazu0) >= 160 Then ch_Teki1_1_V1_4_cs_Val0_0_0_cnt(Kazu0) = 0
        Else
            If ch_Teki1_1_V1_4_cs_Val0_0_0_cnt(Kazu0) >= 2080 Then ch_Teki1_1_V1_4_cs_Val0_0_0_cnt(Kazu0) = 2090
        End If
    End Sub
    ''' <summary>
    ''' Steps all 40 slots of every enemy. For enemies 18 and 19 on background 1, each bullet first
    ''' flies straight, then curves for a fixed number of ticks, then flies straight again.
    ''' </summary>
    Sub MoveTeki1_1_V1_4_cs_Val0_0_0()
        Dim i, j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 39
                If ch_Teki1_1_V1_4_cs_Val0_0_0_active(i, j) = 1 Then
                    If m_Back_No = 1 And (i = 18 Or i = 19) Then
                        ' drt counts ticks since Put, and it decides when the curve starts and
                        ' stops.
                        ch_Teki1_1_V1_4_cs_Val0_0_0_drt(i, j) += 1
                        If (j >= 0 And j <= 9) Or (j >= 20 And j <= 29) Then
                            ' Left-side groups turn by -4 degrees per tick while drt is between 14
                            ' and 50. That is 37 ticks, or 148 degrees in total. For example,
                            ' enemy 18's slot 0 goes from 72 to -76 degrees, ending with y
                            ' shrinking by about 16 px per tick.
                            If ch_Teki1_1_V1_4_cs_Val0_0_0_drt(i, j) >= 14 And ch_Teki1_1_V1_4_cs_Val0_0_0_drt(i, j) <= 50 Then ch_Teki1_1_V1_4_cs_Val0_0_0_dr(i, j) -= 4 / 180 * Math.PI
                            ' Pinning drt at 52 keeps it above the turning window, so the curve
                            ' never repeats and the counter cannot grow without bound.
                            If ch_Teki1_1_V1_4_cs_Val0_0_0_drt(i, j) >= 51 Then ch_Teki1_1_V1_4_cs_Val0_0_0_drt(i, j) = 52
                        End If
                        If (j >= 10 And j <= 19) Or (j >= 30 And j <= 39) Then
                            ' Right-side groups turn the opposite way by the same 148 degrees. For
                            ' example, enemy 18's slot 10 goes from 72 to 220 degrees.
                            If ch_Teki1_1_V1_4_cs_Val0_0_0_drt(i, j) >= 14 And ch_Teki1_1_V1_4_cs_Val0_0_0_drt(i, j) <= 50 Then ch_Teki1_1_V1_4_cs_Val0_0_0_dr(i, j) += 4 / 180 * Math.PI
                            If ch_Teki1_1_V1_4_cs_Val0_0_0_drt(i, j) >= 51 Then ch_Teki1_1_V1_4_cs_Val0_0_0_drt(i, j) = 52
                        End If
                    End If
                    ch_Teki1_1_V1_4_cs_Val0_0_0_x(i, j) += CInt(ch_Teki1_1_V1_4_cs_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V1_4_cs_Val0_0_0_dr(i, j)))
                    ch_Teki1_1_V1_4_cs_Val0_0_0_y(i, j) += CInt(ch_Teki1_1_V1_4_cs_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V1_4_cs_Val0_0_0_dr(i, j)))
                    ' The margins here are tighter than in the V1_8_ek pattern: 34 px left, above
                    ' and below, and 4 px right.
                    If ch_Teki1_1_V1_4_cs_Val0_0_0_x(i, j) <= -34 Or ch_Teki1_1_V1_4_cs_Val0_0_0_x(i, j) >= (Screen_Width) + 4 Or ch_Teki1_1_V1_4_cs_Val0_0_0_y(i, j) <= -34 Or ch_Teki1_1_V1_4_cs_Val0_0_0_y(i, j) >= (Screen_Height) + 34 Then
                        ch_Teki1_1_V1_4_cs_Val0_0_0_x(i, j) = Screen_Width + 2550
                        ch_Teki1_1_V1_4_cs_Val0_0_0_y(i, j) = (Screen_Height - 10) / 2
                        ch_Teki1_1_V1_4_cs_Val0_0_0_active(i, j) = 0
                    End If
                    ' This hit test uses the same player box and conditions as the V1_8_ek
                    ' pattern, and a hit only sets the player's BonBon flag.
                    If ch_Teki1_1_V1_4_cs_Val0_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V1_4_cs_Val0_0_0_x(i, j) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V1_4_cs_Val0_0_0_x(i, j) + 5 <= ch_Jiki1_1_Px + 30 Then
                                If ch_Teki1_1_V1_4_cs_Val0_0_0_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V1_4_cs_Val0_0_0_y(i, j) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next j
        Next i
    End Sub
    ''' <summary>
    ''' Resets the V1_6_cs pattern the same way as the V1_4_cs Init. The only difference is that the
    ''' slot range runs up to ch_Teki1_1_V1_6_cs_Val0_0_0_MAX instead of a fixed 39.
    ''' </summary>
    Sub InitTeki1_1_V1_6_cs_Val0_0_0()
        Dim i, j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To ch_Teki1_1_V1_6_cs_Val0_0_0_MAX
                ch_Teki1_1_V1_6_cs_Val0_0_0_x(i, j) = Screen_Width + 2550
                ch_Teki1_1_V1_6_cs_Val0_0_0_y(i, j) = (Screen_Height - 10) / 2
                ch_Teki1_1_V1_6_cs_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_V1_6_cs_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_V1_6_cs_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_V1_6_cs_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_V1_6_cs_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_V1_6_cs_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V1_6_cs_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V1_6_cs_Val0_0_0_active(i, j) = 0
            Next j
            ' Clearing the counter lets this pattern's trigger schedule start over from zero for
            ' each enemy.
            ch_Teki1_1_V1_6_cs_Val0_0_0_cnt(i) = 0
        Next i
    End Sub
#End Region

End Class
