' Fires and moves curved bullet fans for enemies held in the ch_Teki1_1 arrays. Every bullet's
' state lives in two-dimensional arrays indexed by enemy and bullet slot.
' SetTeki1_1_V1_6_cs_Val0_0_0 advances a per-enemy counter and, on fixed counts, calls
' PutTeki1_1_V1_6_cs_Val0_0_0 to arm slots. MoveTeki1_1_V1_6_cs_Val0_0_0 then steps every armed
' slot, bends its heading, frees it when it leaves the screen and sets ch_Jiki1_1_BonBon when it
' overlaps the player. Put only fills inactive slots, so Move must free a slot before it can fire
' again. The V1_8 routines reset and arm a larger eighty-slot version of the same fan for
' background 5.
Partial Public Class Form1
    Inherits Form


#Region "宣言  m"

#End Region
#Region "宣言"





    '[OK]●自機1_1

    '[OK]●敵1_1



    '[OK]v1_6 CS単射

    '[OK]v1_8 CS円形射

#End Region

    ''' <summary>
    ''' Arms bullet slot Kazu1 of enemy Kazu0. An already active slot is left untouched, so repeated
    ''' calls cannot restart a bullet in flight.
    ''' </summary>
    Public Sub PutTeki1_1_V1_6_cs_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V1_6_cs_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' Spawn position, speed and heading are only set for enemies 18 and 19 on background
            ' 3. In every other case the slot keeps whatever x, y, dx, dy and dr it last held, and
            ' only its counters are reset below.
            If m_Back_No = 3 And (Kazu0 = 18 Or Kazu0 = 19) Then
                ' Slots come in groups of ten. Groups 0, 2 and 4 spawn at the enemy's Px-20, and
                ' groups 1, 3 and 5 spawn at Px+40, all at Py+40.
                If Kazu1 >= 0 And Kazu1 <= 9 Or Kazu1 >= 20 And Kazu1 <= 29 Or Kazu1 >= 40 And Kazu1 <= 49 Then
                    ch_Teki1_1_V1_6_cs_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) + 10.0 - 30.0)
                    ch_Teki1_1_V1_6_cs_Val0_0_0_y(Kazu0, Kazu1) = CInt(ch_Teki1_1_Py(Kazu0) + 10.0 + 30.0)
                    ' dx and dy hold the same speed, 16 per tick, which
                    ' MoveTeki1_1_V1_6_cs_Val0_0_0 multiplies by the cosine and sine of dr.
                    ch_Teki1_1_V1_6_cs_Val0_0_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V1_6_cs_Val0_0_0_dy(Kazu0, Kazu1) = 16
                End If
                If Kazu1 >= 10 And Kazu1 <= 19 Or Kazu1 >= 30 And Kazu1 <= 39 Or Kazu1 >= 50 And Kazu1 <= 59 Then
                    ch_Teki1_1_V1_6_cs_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) + 10.0 + 30.0)
                    ch_Teki1_1_V1_6_cs_Val0_0_0_y(Kazu0, Kazu1) = CInt(ch_Teki1_1_Py(Kazu0) + 10.0 + 30.0)
                    ch_Teki1_1_V1_6_cs_Val0_0_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V1_6_cs_Val0_0_0_dy(Kazu0, Kazu1) = 16
                End If
                ' dr is in radians with 90 degrees as the base. Within a group the slot index
                ' steps the angle by 2 degrees, ending at the group's end angle for its last slot,
                ' and each pair of groups is shifted by plus and minus 20 or 40 degrees to spread
                ' the fan.
                If Kazu0 = 18 Then
                    ' Example: slot 0 gives 2*(0-9) = -18 degrees, so 72 degrees, while slot 9
                    ' gives exactly 90 degrees.
                    If Kazu1 >= 0 And Kazu1 <= 9 Then ch_Teki1_1_V1_6_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 9) * Math.PI / 180 + Math.PI / 2
                    If Kazu1 >= 10 And Kazu1 <= 19 Then ch_Teki1_1_V1_6_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 19) * Math.PI / 180 + Math.PI / 2
                    ' Slots 20-29 cover 92 to 110 degrees, and slots 30-39 on the next line cover
                    ' 52 to 70.
                    If Kazu1 >= 20 And Kazu1 <= 29 Then ch_Teki1_1_V1_6_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 29) * Math.PI / 180 + Math.PI / 2 + 20 * Math.PI / 180
                    If Kazu1 >= 30 And Kazu1 <= 39 Then ch_Teki1_1_V1_6_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 39) * Math.PI / 180 + Math.PI / 2 - 20 * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 49 Then ch_Teki1_1_V1_6_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 49) * Math.PI / 180 + Math.PI / 2 + 40 * Math.PI / 180
                    If Kazu1 >= 50 And Kazu1 <= 59 Then ch_Teki1_1_V1_6_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 59) * Math.PI / 180 + Math.PI / 2 - 40 * Math.PI / 180
                End If
                ' Enemy 19 negates the per-slot step, so in each group its slot 0 starts 18
                ' degrees above the group's end angle instead of below it; slot 0 gives 108
                ' degrees and slot 9 again ends at 90.
                If Kazu0 = 19 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then ch_Teki1_1_V1_6_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 9) * Math.PI / 180 + Math.PI / 2
                    If Kazu1 >= 10 And Kazu1 <= 19 Then ch_Teki1_1_V1_6_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 19) * Math.PI / 180 + Math.PI / 2
                    If Kazu1 >= 20 And Kazu1 <= 29 Then ch_Teki1_1_V1_6_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 29) * Math.PI / 180 + Math.PI / 2 + 20 * Math.PI / 180
                    If Kazu1 >= 30 And Kazu1 <= 39 Then ch_Teki1_1_V1_6_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 39) * Math.PI / 180 + Math.PI / 2 - 20 * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 49 Then ch_Teki1_1_V1_6_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 49) * Math.PI / 180 + Math.PI / 2 + 40 * Math.PI / 180
                    If Kazu1 >= 50 And Kazu1 <= 59 Then ch_Teki1_1_V1_6_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 59) * Math.PI / 180 + Math.PI / 2 - 40 * Math.PI / 180
                End If
            End If
            ' drt is the per-bullet age that MoveTeki1_1_V1_6_cs_Val0_0_0 uses to time the turn,
            ' so it must restart at 0 on every launch.
            ch_Teki1_1_V1_6_cs_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_6_cs_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_6_cs_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_6_cs_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active last marks the slot as in flight, and MoveTeki1_1_V1_6_cs_Val0_0_0
            ' clears it again when the bullet leaves the screen.
            ch_Teki1_1_V1_6_cs_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Runs the firing schedule for one enemy. Each volley is keyed to an exact counter value, so
    ''' it expects one call per tick per enemy.
    ''' </summary>
    Public Sub SetTeki1_1_V1_6_cs_Val0_0_0(ByVal Kazu0 As Integer)
        ' The counter only advances while the enemy is active and its BonBon flag is 0, so the
        ' schedule pauses otherwise.
        If ch_Teki1_1_Active(Kazu0) = 1 And ch_Teki1_1_BonBon(Kazu0) = 0 Then
            ch_Teki1_1_V1_6_cs_Val0_0_0_cnt(Kazu0) += 1
        End If
        If m_Back_No = 3 And (Kazu0 = 18 Or Kazu0 = 19) Then
            ' Every 3 counts from 3 to 30 releases one column n = cnt/3 - 1 across all six groups,
            ' in slot 10*g + n. For example, cnt 9 arms slots 2, 12, 22, 32, 42 and 52. Ten
            ' volleys of six fill all sixty slots.
            If ch_Teki1_1_V1_6_cs_Val0_0_0_cnt(Kazu0) = 3 Then
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 0)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 10)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 20)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 30)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 40)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 50)
            End If
            If ch_Teki1_1_V1_6_cs_Val0_0_0_cnt(Kazu0) = 6 Then
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 1)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 11)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 21)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 31)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 41)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 51)
            End If
            If ch_Teki1_1_V1_6_cs_Val0_0_0_cnt(Kazu0) = 9 Then
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 2)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 12)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 22)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 32)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 42)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 52)
            End If
            If ch_Teki1_1_V1_6_cs_Val0_0_0_cnt(Kazu0) = 12 Then
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 3)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 13)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 23)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 33)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 43)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 53)
            End If
            If ch_Teki1_1_V1_6_cs_Val0_0_0_cnt(Kazu0) = 15 Then
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 4)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 14)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 24)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 34)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 44)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 54)
            End If
            If ch_Teki1_1_V1_6_cs_Val0_0_0_cnt(Kazu0) = 18 Then
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 5)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 15)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 25)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 35)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 45)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 55)
            End If
            If ch_Teki1_1_V1_6_cs_Val0_0_0_cnt(Kazu0) = 21 Then
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 6)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 16)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 26)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 36)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 46)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 56)
            End If
            If ch_Teki1_1_V1_6_cs_Val0_0_0_cnt(Kazu0) = 24 Then
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 7)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 17)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 27)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 37)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 47)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 57)
            End If
            If ch_Teki1_1_V1_6_cs_Val0_0_0_cnt(Kazu0) = 27 Then
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 8)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 18)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 28)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 38)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 48)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 58)
            End If
            If ch_Teki1_1_V1_6_cs_Val0_0_0_cnt(Kazu0) = 30 Then
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 9)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 19)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 29)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 39)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 49)
                PutTeki1_1_V1_6_cs_Val0_0_0(Kazu0, 59)
            End If
        End If
        ' Enemies 54 and 55 keep a repeating counter that goes back to 0 once it reaches 160.
        If Kazu0 = 54 Or Kazu0 = 55 Then
            If ch_Teki1_1_V1_6_cs_Val0_0_0_cnt(Kazu0) >= 160 Then ch_Teki1_1_V1_6_cs_Val0_0_0_cnt(Kazu0) = 0
        Else
            ' For every other enemy the counter is held near 2090. Reaching 2080 makes it jump to
            ' 2090, and each later increment to 2091 is pulled back, so it cannot climb back into
            ' the 3-30 firing range.
            If ch_Teki1_1_V1_6_cs_Val0_0_0_cnt(Kazu0) >= 2080 Then ch_Teki1_1_V1_6_cs_Val0_0_0_cnt(Kazu0) = 2090
        End If
    End Sub

    ''' <summary>
    ''' Advances every active V1_6 bullet of every enemy by one tick, doing the optional turn, the
    ''' movement, the off-screen release and the player hit test, in that order.
    ''' </summary>
    Public Sub MoveTeki1_1_V1_6_cs_Val0_0_0()
        For a As Integer = 0 To ch_Teki1_1_MAX
            For b As Integer = 0 To ch_Teki1_1_V1_6_cs_Val0_0_0_MAX
                If ch_Teki1_1_V1_6_cs_Val0_0_0_active(a, b) = 1 Then
                    ' Curving applies only to enemies 18 and 19 on background 3. Other bullets fly
                    ' straight along their stored dr.
                    If m_Back_No = 3 And (a = 18 Or a = 19) Then
                        ' drt is 1 on the first move after launch, so turning happens on moves 14
                        ' through 50: 37 ticks of 4 degrees each, 148 degrees in all.
                        ch_Teki1_1_V1_6_cs_Val0_0_0_drt(a, b) += 1
                        If b >= 0 And b <= 9 Or b >= 20 And b <= 29 Or b >= 40 And b <= 49 Then
                            ' Groups 0, 2 and 4, which start left of the enemy, turn by decreasing
                            ' dr. Groups 1, 3 and 5 turn the other way below.
                            If ch_Teki1_1_V1_6_cs_Val0_0_0_drt(a, b) >= 14 And ch_Teki1_1_V1_6_cs_Val0_0_0_drt(a, b) <= 50 Then
                                ch_Teki1_1_V1_6_cs_Val0_0_0_dr(a, b) -= 4 * Math.PI / 180
                            End If
                            ' Once past 50 the age is pinned at 52, so it stays outside the
                            ' turning window and never grows further.
                            If ch_Teki1_1_V1_6_cs_Val0_0_0_drt(a, b) >= 51 Then ch_Teki1_1_V1_6_cs_Val0_0_0_drt(a, b) = 52
                        End If
                        If b >= 10 And b <= 19 Or b >= 30 And b <= 39 Or b >= 50 And b <= 59 Then
                            If ch_Teki1_1_V1_6_cs_Val0_0_0_drt(a, b) >= 14 And ch_Teki1_1_V1_6_cs_Val0_0_0_drt(a, b) <= 50 Then
                                ch_Teki1_1_V1_6_cs_Val0_0_0_dr(a, b) += 4 * Math.PI / 180
                            End If
                            If ch_Teki1_1_V1_6_cs_Val0_0_0_drt(a, b) >= 51 Then ch_Teki1_1_V1_6_cs_Val0_0_0_drt(a, b) = 52
                        End If
                    End If
                    ' CInt rounds each step to whole pixels. At dr = 72 degrees, 16*cos gives 4.94
                    ' and 16*sin gives 15.22, so the bullet moves 5 across and 15 along y each
                    ' tick.
                    ch_Teki1_1_V1_6_cs_Val0_0_0_x(a, b) += CInt(ch_Teki1_1_V1_6_cs_Val0_0_0_dx(a, b) * Math.Cos(ch_Teki1_1_V1_6_cs_Val0_0_0_dr(a, b)))
                    ch_Teki1_1_V1_6_cs_Val0_0_0_y(a, b) += CInt(ch_Teki1_1_V1_6_cs_Val0_0_0_dy(a, b) * Math.Sin(ch_Teki1_1_V1_6_cs_Val0_0_0_dr(a, b)))
                    ' Once outside -34 to Screen_Width+4 horizontally or -34 to Screen_Height+34 vertically, the
                    ' slot is parked off to the right and freed for reuse.
                    If ch_Teki1_1_V1_6_cs_Val0_0_0_x(a, b) <= -34 Or ch_Teki1_1_V1_6_cs_Val0_0_0_x(a, b) >= Screen_Width + 4 Or ch_Teki1_1_V1_6_cs_Val0_0_0_y(a, b) <= -34 Or ch_Teki1_1_V1_6_cs_Val0_0_0_y(a, b) >= Screen_Height + 34 Then
                        ch_Teki1_1_V1_6_cs_Val0_0_0_x(a, b) = Screen_Width + 2550
                        ch_Teki1_1_V1_6_cs_Val0_0_0_y(a, b) = CInt((Screen_Height - 10) / 2)
                        ch_Teki1_1_V1_6_cs_Val0_0_0_active(a, b) = 0
                    End If
                    If ch_Teki1_1_V1_6_cs_Val0_0_0_x(a, b) > 0 Then
                        ' The test runs when the player is active or not yet hit. It is skipped
                        ' only when the player is inactive and BonBon is already set.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The bullet's point x+5, y+5 must fall inside a box 10 wide and 40
                            ' tall, from Px+20 to Px+30 and from Py+30 to Py+70. A hit only sets
                            ' ch_Jiki1_1_BonBon to 1 and leaves the bullet flying.
                            If ch_Teki1_1_V1_6_cs_Val0_0_0_x(a, b) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V1_6_cs_Val0_0_0_x(a, b) + 5 <= ch_Jiki1_1_Px + 30 Then
                                If ch_Teki1_1_V1_6_cs_Val0_0_0_y(a, b) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V1_6_cs_Val0_0_0_y(a, b) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Resets all eighty V1_8 slots of every enemy to the parked, inactive state and clears each
    ''' enemy's V1_8 counter. The bound 79 matches the eight groups of ten used by
    ''' PutTeki1_1_V1_8_cs_Val0_0_0.
    ''' </summary>
    Public Sub InitTeki1_1_V1_8_cs_Val0_0_0()
        For a As Integer = 0 To ch_Teki1_1_MAX
            For b As Integer = 0 To 79
                ' The parked position is the same one MoveTeki1_1_V1_6_cs_Val0_0_0 uses for freed
                ' slots: far right of the screen and halfway down.
                ch_Teki1_1_V1_8_cs_Val0_0_0_x(a, b) = Screen_Width + 2550
                ch_Teki1_1_V1_8_cs_Val0_0_0_y(a, b) = CInt((Screen_Height - 10) / 2)
                ch_Teki1_1_V1_8_cs_Val0_0_0_dx(a, b) = 0
                ch_Teki1_1_V1_8_cs_Val0_0_0_dy(a, b) = 0
                ch_Teki1_1_V1_8_cs_Val0_0_0_dr(a, b) = 0
                ch_Teki1_1_V1_8_cs_Val0_0_0_drt(a, b) = 0
                ch_Teki1_1_V1_8_cs_Val0_0_0_acnt(a, b) = 0
                ch_Teki1_1_V1_8_cs_Val0_0_0_bonbon(a, b) = 0
                ch_Teki1_1_V1_8_cs_Val0_0_0_bonbon_cnt(a, b) = 0
                ch_Teki1_1_V1_8_cs_Val0_0_0_active(a, b) = 0
            Next
            ch_Teki1_1_V1_8_cs_Val0_0_0_cnt(a) = 0
        Next
    End Sub

    ''' <summary>
    ''' Follows the same arming rule as PutTeki1_1_V1_6_cs_Val0_0_0, but for background 5 and eighty
    ''' slots in eight groups of ten.
    ''' </summary>
    Public Sub PutTeki1_1_V1_8_cs_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V1_8_cs_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 5 And (Kazu0 = 18 Or Kazu0 = 19) Then
                ' Even groups 0, 2, 4 and 6 spawn at Px-20, and odd groups 1, 3, 5 and 7 spawn at
                ' Px+40, all at Py+40.
                If Kazu1 >= 0 And Kazu1 <= 9 Or Kazu1 >= 20 And Kazu1 <= 29 Or Kazu1 >= 40 And Kazu1 <= 49 Or Kazu1 >= 60 And Kazu1 <= 69 Then
                    ch_Teki1_1_V1_8_cs_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) + 10.0 - 30.0)
                    ch_Teki1_1_V1_8_cs_Val0_0_0_y(Kazu0, Kazu1) = CInt(ch_Teki1_1_Py(Kazu0) + 10.0 + 30.0)
                    ch_Teki1_1_V1_8_cs_Val0_0_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V1_8_cs_Val0_0_0_dy(Kazu0, Kazu1) = 16
                End If
                If Kazu1 >= 10 And Kazu1 <= 19 Or Kazu1 >= 30 And Kazu1 <= 39 Or Kazu1 >= 50 And Kazu1 <= 59 Or Kazu1 >= 70 And Kazu1 <= 79 Then
                    ch_Teki1_1_V1_8_cs_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) + 10.0 + 30.0)
                    ch_Teki1_1_V1_8_cs_Val0_0_0_y(Kazu0, Kazu1) = CInt(ch_Teki1_1_Py(Kazu0) + 10.0 + 30.0)
                    ch_Teki1_1_V1_8_cs_Val0_0_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V1_8_cs_Val0_0_0_dy(Kazu0, Kazu1) = 16
                End If
                If Kazu0 = 18 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then ch_Teki1_1_V1_8_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 9) * Math.PI / 180 + Math.PI / 2
                    If Kazu1 >= 10 And Kazu1 <= 19 Then ch_Teki1_1_V1_8_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 19) * Math.PI / 180 + Math.PI / 2
                    If Kazu1 >= 20 And Kazu1 <= 29 Then ch_Teki1_1_V1_8_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 29) * Math.PI / 180 + Math.PI / 2 + 20 * Math.PI / 180
                    If Kazu1 >= 30 And Kazu1 <= 39 Then ch_Teki1_1_V1_8_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 39) * Math.PI / 180 + Math.PI / 2 - 20 * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 49 Then ch_Teki1_1_V1_8_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 49) * Math.PI / 180 + Math.PI / 2 + 40 * Math.PI / 180
                    If Kazu1 >= 50 And Kazu1 <= 59 Then ch_Teki1_1_V1_8_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 59) * Math.PI / 180 + Math.PI / 2 - 40 * Math.PI / 180
                    ' The extra pair of groups widens the fan by 60 degrees each way. For enemy
                    ' 18, slots 60-69 cover 132 to 150 degrees and slots 70-79 cover 12 to 30.
                    If Kazu1 >= 60 And Kazu1 <= 69 Then ch_Teki1_1_V1_8_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 69) * Math.PI / 180 + Math.PI / 2 + 60 * Math.PI / 180
                    If Kazu1 >= 70 And Kazu1 <= 79 Then ch_Teki1_1_V1_8_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 79) * Math.PI / 180 + Math.PI / 2 - 60 * Math.PI / 180
                End If
                ' As in V1_6, enemy 19 negates the per-slot step, so each group's slot 0 starts 18
                ' degrees above the group's end angle.
                If Kazu0 = 19 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then ch_Teki1_1_V1_8_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 9) * Math.PI / 180 + Math.PI / 2
                    If Kazu1 >= 10 And Kazu1 <= 19 Then ch_Teki1_1_V1_8_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 19) * Math.PI / 180 + Math.PI / 2
                    If Kazu1 >= 20 And Kazu1 <= 29 Then ch_Teki1_1_V1_8_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 29) * Math.PI / 180 + Math.PI / 2 + 20 * Math.PI / 180
                    If Kazu1 >= 30 And Kazu1 <= 39 Then ch_Teki1_1_V1_8_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 39) * Math.PI / 180 + Math.PI / 2 - 20 * Math.PI / 180
                    If Kazu1 >= 40 And Kazu1 <= 49 Then ch_Teki1_1_V1_8_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 49) * Math.PI / 180 + Math.PI / 2 + 40 * Math.PI / 180
                    If Kazu1 >= 50 And Kazu1 <= 59 Then ch_Teki1_1_V1_8_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 59) * Math.PI / 180 + Math.PI / 2 - 40 * Math.PI / 180
                    If Kazu1 >= 60 And Kazu1 <= 69 Then ch_Teki1_1_V1_8_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 69) * Math.PI / 180 + Math.PI / 2 + 60 * Math.PI / 180
                    If Kazu1 >= 70 And Kazu1 <= 79 Then ch_Teki1_1_V1_8_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 79) * Math.PI / 180 + Math.PI / 2 - 60 * Math.PI / 180
                End If
            End If
            ' As in V1_6, outside the background-5 case only the counters and the active flag are
            ' set, so the earlier position and heading carry over.
            ch_Teki1_1_V1_8_cs_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_8_cs_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_8_cs_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_8_cs_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_8_cs_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

End Class
