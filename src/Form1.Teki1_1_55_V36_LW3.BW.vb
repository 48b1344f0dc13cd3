' Spawns, moves and hit-tests two pools of bullets whose per-slot state lives in parallel arrays
' on the form: one pool of 108 slots laid out as three groups of 36, and one of 36 slots. Each Set
' method bumps its own counter on every call while m_Back_No is at least 1 and places slots on
' even counts, so calling Set once per tick yields a steady stream. Each Move method walks its
' pool, turns every active slot's heading by a schedule keyed on that slot's own drt count, and
' steps the slot by dx and dy. It parks the slot once it is far off-screen and sets
' ch_Jiki1_1_BonBon when the slot falls inside the player's hit box. The active flag (1 in flight,
' 0 free) is the link between placing and moving, and m_Back_No picks the turn rates of the large
' pool and the spawn point of the small one.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
#Region "雑魚55.V36_LW3_Val0_0_1 変数宣言 ========================================================================="
#End Region
#Region "雑魚55.V36_BW_Val0_0_0 変数宣言 ======================================================================="
#End Region
#Region "雑魚55.V36_LW3_Val0_0_1関数 ======================================================================="
    ''' <summary>
    ''' On count 2k, for k from 1 to 36, it places slot k-1 of each group, that is slots k-1, k-1+36
    ''' and k-1+72, so one full cycle covers all 108 slots once. For example, count 10 places slots
    ''' 4, 40 and 76.
    ''' </summary>
    Sub SetTeki1_1_55_V36_LW3_Val0_0_1()
        ' While m_Back_No is below 1 the counter is frozen, so placing later resumes from the same
        ' count.
        If m_Back_No >= 1 Then
            ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt += 1
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 2 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0)
                ' The offsets 36 and 72 select the same position in the second and third groups.
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 4 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 1)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 1 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 1 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 6 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 2)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 2 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 2 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 8 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 3)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 3 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 3 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 10 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 4)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 4 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 4 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 12 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 5)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 5 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 5 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 14 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 6)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 6 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 6 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 16 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 7)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 7 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 7 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 18 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 8)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 8 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 8 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 20 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 9)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 9 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 9 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 22 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 10)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 10 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 10 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 24 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 11)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 11 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 11 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 26 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 12)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 12 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 12 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 28 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 13)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 13 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 13 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 30 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 14)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 14 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 14 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 32 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 15)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 15 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 15 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 34 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 16)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 16 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 16 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 36 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 17)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 17 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 17 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 38 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 18)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 18 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 18 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 40 Then
                ' This tick places slots 19, 55 and 91 in line with its neighbours.
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 19)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 19 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 19 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 42 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 20)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 20 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 20 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 44 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 21)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 21 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 21 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 46 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 22)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 22 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 22 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 48 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 23)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 23 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 23 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 50 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 24)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 24 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 24 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 52 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 25)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 25 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 25 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 54 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 26)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 26 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 26 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 56 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 27)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 27 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 27 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 58 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 28)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 28 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 28 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 60 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 29)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 29 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 29 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 62 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 30)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 30 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 30 + 72)
            End If
            ' This is the tick-64 step for slots 31, 67 and 103.
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 64 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 31)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 31 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 31 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 66 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 32)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 32 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 32 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 68 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 33)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 33 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 33 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 70 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 34)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 34 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 34 + 72)
            End If
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 72 Then
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 35)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 35 + 36)
                PutTeki1_1_55_V36_LW3_Val0_0_1(0 + 35 + 72)
            End If
            ' The reset runs right after count 72 places slots 35, 71 and 107, so the cycle is 72
            ' calls long and the next placement at count 2 comes just two calls later, keeping the
            ' spacing even with no pause, unlike the 82-call cycle of the 36-slot pool.
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt >= 72 Then ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt = 0
        End If
    End Sub
    ''' <summary>
    ''' Runs over all 108 slots on each call; drt counts the ticks since that slot's turn schedule
    ''' began, and dr is the heading offset it builds up.
    ''' </summary>
    Sub MoveTeki1_1_55_V36_LW3_Val0_0_1()
        For q As Integer = 0 To 107
            ' Free slots are skipped entirely, so their drt and dr do not advance.
            If ch_Teki1_1_55_V36_LW3_Val0_0_1_active(q) = 1 Then
                ' drt is bumped on every tick whatever m_Back_No is, but it is capped at 102 only
                ' inside the two branches below; with any other m_Back_No it keeps growing and dr
                ' does not change.
                ch_Teki1_1_55_V36_LW3_Val0_0_1_drt(q) += 1
                If m_Back_No = 2 Then
                    ' Ticks 1 to 10 add pi/20 each, a quarter turn in total.
                    If ch_Teki1_1_55_V36_LW3_Val0_0_1_drt(q) >= 1 And ch_Teki1_1_55_V36_LW3_Val0_0_1_drt(q) <= 10 Then ch_Teki1_1_55_V36_LW3_Val0_0_1_dr(q) += (Math.PI / 20)
                    ' Ticks 11 to 100 add pi/90 each, and those 90 steps make a further half turn,
                    ' so with m_Back_No = 2 the heading ends three quarters of a turn from where
                    ' it began.
                    If ch_Teki1_1_55_V36_LW3_Val0_0_1_drt(q) >= 11 And ch_Teki1_1_55_V36_LW3_Val0_0_1_drt(q) <= 100 Then ch_Teki1_1_55_V36_LW3_Val0_0_1_dr(q) += (Math.PI / 90)
                    ' Pinning drt at 102 keeps it above 100, so after tick 100 dr stays fixed and
                    ' the slot flies straight; the next tick makes drt 103, which is pinned back
                    ' to 102.
                    If ch_Teki1_1_55_V36_LW3_Val0_0_1_drt(q) >= 101 Then ch_Teki1_1_55_V36_LW3_Val0_0_1_drt(q) = 102
                End If
                If m_Back_No = 3 Then
                    If ch_Teki1_1_55_V36_LW3_Val0_0_1_drt(q) >= 1 And ch_Teki1_1_55_V36_LW3_Val0_0_1_drt(q) <= 10 Then ch_Teki1_1_55_V36_LW3_Val0_0_1_dr(q) += (Math.PI / 20)
                    ' With m_Back_No = 3 the slower span adds pi/72 per tick instead, and 90 steps
                    ' give 1.25 pi, so the heading ends 1.75 pi from its start.
                    If ch_Teki1_1_55_V36_LW3_Val0_0_1_drt(q) >= 11 And ch_Teki1_1_55_V36_LW3_Val0_0_1_drt(q) <= 100 Then ch_Teki1_1_55_V36_LW3_Val0_0_1_dr(q) += (Math.PI / 72)
                    If ch_Teki1_1_55_V36_LW3_Val0_0_1_drt(q) >= 101 Then ch_Teki1_1_55_V36_LW3_Val0_0_1_drt(q) = 102
                End If
                ' Adding pi turns the heading half a turn, so the x step is -dx*cos(dr), rounded
                ' by CInt to a whole number, half to even. With dr = 0 and a positive dx, the slot
                ' moves dx units toward smaller x each tick.
                ch_Teki1_1_55_V36_LW3_Val0_0_1_x(q) += CInt(ch_Teki1_1_55_V36_LW3_Val0_0_1_dx(q) * Math.Cos(Math.PI + ch_Teki1_1_55_V36_LW3_Val0_0_1_dr(q)))
                ' Likewise the y step is -dy*sin(dr); at dr = pi/2 it is -dy, while the x step
                ' rounds to 0.
                ch_Teki1_1_55_V36_LW3_Val0_0_1_y(q) += CInt(ch_Teki1_1_55_V36_LW3_Val0_0_1_dy(q) * Math.Sin(Math.PI + ch_Teki1_1_55_V36_LW3_Val0_0_1_dr(q)))
                ' A bullet is recycled only once it is 1000 units past an edge of the 0..Screen_Width by
                ' 0..Screen_Height field. This leaves room for a curving path to leave the screen and
                ' re-enter.
                If ch_Teki1_1_55_V36_LW3_Val0_0_1_x(q) <= -1000 Or ch_Teki1_1_55_V36_LW3_Val0_0_1_x(q) >= Screen_Width + 1000 Or ch_Teki1_1_55_V36_LW3_Val0_0_1_y(q) <= -1000 Or ch_Teki1_1_55_V36_LW3_Val0_0_1_y(q) >= Screen_Height + 1000 Then
                    ' The parking spot lies beyond the Screen_Width + 1000 limit, so it is outside
                    ' the field; dr and drt are left as they are here.
                    ch_Teki1_1_55_V36_LW3_Val0_0_1_x(q) = Screen_Width + 2550
                    ' / is floating division, and with Option Strict Off the result is rounded to
                    ' Integer half to even. For example, Screen_Height = 481 gives 235.5, stored as 236.
                    ch_Teki1_1_55_V36_LW3_Val0_0_1_y(q) = (Screen_Height - 10) / 2
                    ch_Teki1_1_55_V36_LW3_Val0_0_1_dx(q) = 0
                    ch_Teki1_1_55_V36_LW3_Val0_0_1_dy(q) = 0
                    ch_Teki1_1_55_V36_LW3_Val0_0_1_active(q) = 0
                End If
                ' The hit test runs for any slot with x above 0, including one parked on this same
                ' tick, because parking does not end the loop body.
                If ch_Teki1_1_55_V36_LW3_Val0_0_1_x(q) > 0 Then
                    ' VB's Or evaluates both sides; the test is skipped only when
                    ' ch_Jiki1_1_Active is not 1 and ch_Jiki1_1_BonBon is already nonzero.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The hit box is 10 units wide, from Px+20 to Px+30 inclusive, and 30
                        ' units tall, from Py+30 to Py+60, tested against the bullet's single x,y
                        ' point. For example, with Px = 100, a bullet at x = 125 passes the x
                        ' test.
                        If ch_Teki1_1_55_V36_LW3_Val0_0_1_x(q) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_55_V36_LW3_Val0_0_1_x(q) <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_55_V36_LW3_Val0_0_1_y(q) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_55_V36_LW3_Val0_0_1_y(q) <= ch_Jiki1_1_Py + 60 Then
                                ' Only the flag is set; the bullet stays active and keeps moving,
                                ' so it can meet this test again on later ticks.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next q
    End Sub
#End Region
#Region "雑魚55.V36_BW_Val0_0_0関数 ======================================================================="
    ''' <summary>
    ''' Puts all 36 slots of the small pool into the parked, free state and zeroes its counter, so
    ''' the next Set call starts a fresh cycle at count 1.
    ''' </summary>
    Sub InitTeki1_1_55_V36_BW_Val0_0_0()
        For q As Integer = 0 To 35
            ' This is the same parking spot that Move uses when it recycles a slot, outside the
            ' Screen_Width + 1000 limit.
            ch_Teki1_1_55_V36_BW_Val0_0_0_x(q) = Screen_Width + 2550
            ch_Teki1_1_55_V36_BW_Val0_0_0_y(q) = (Screen_Height - 10) / 2
            ch_Teki1_1_55_V36_BW_Val0_0_0_dx(q) = 0
            ch_Teki1_1_55_V36_BW_Val0_0_0_dy(q) = 0
            ch_Teki1_1_55_V36_BW_Val0_0_0_dr(q) = 0
            ch_Teki1_1_55_V36_BW_Val0_0_0_drt(q) = 0
            ch_Teki1_1_55_V36_BW_Val0_0_0_acnt(q) = 0
            ch_Teki1_1_55_V36_BW_Val0_0_0_stf(q) = 0
            ch_Teki1_1_55_V36_BW_Val0_0_0_bonbon(q) = 0
            ch_Teki1_1_55_V36_BW_Val0_0_0_bonbon_cnt(q) = 0
            ch_Teki1_1_55_V36_BW_Val0_0_0_active(q) = 0
        Next q
        ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 0
    End Sub
    ''' <summary>
    ''' Kazu1 is the slot index, 0 to 35 as Set calls it. A slot that is still active is left
    ''' untouched, so a placement that falls due while the slot is in flight is skipped and the slot
    ''' keeps its path.
    ''' </summary>
    Sub PutTeki1_1_55_V36_BW_Val0_0_0(ByVal Kazu1 As Integer)
        If ch_Teki1_1_55_V36_BW_Val0_0_0_active(Kazu1) = 0 Then
            ' The start point is measured from enemy 55's position and its Rt1_2 and Rt1_3 values,
            ' and m_Back_No values 1 and 3 each have their own offset. Any other value leaves x
            ' and y as they were, which for a free slot is the parking spot set by Init or by
            ' Move's recycling.
            If m_Back_No = 1 Then
                ' The constants sum to -60, so x = Px(55) - 60 - Rt1_2(55); the y below works out
                ' to Py(55) - 90.
                ch_Teki1_1_55_V36_BW_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 25 - 30 - 40 - 1 * ch_Teki1_1_Rt1_2(55) + 35.0
                ch_Teki1_1_55_V36_BW_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 15 - 40 - 35
            End If
            If m_Back_No = 3 Then
                ' The constants sum to -150, so x = Px(55) - 150 - 3*Rt1_2(55) - 0.5*Rt1_3(55).
                ch_Teki1_1_55_V36_BW_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 35 - 30 - 10 - 80 - 3 * ch_Teki1_1_Rt1_2(55) - 0.5 * ch_Teki1_1_Rt1_3(55) + 45 - 40
                ' These constants also sum to -150, giving y = Py(55) - 150 - 0.5*Rt1_3(55).
                ch_Teki1_1_55_V36_BW_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 25 - 35 - 30 - 130 + 70 - 0.5 * ch_Teki1_1_Rt1_3(55)
            End If
            ' With both speeds at 24, each tick before rounding is a step of length 24 along
            ' heading dr.
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ch_Teki1_1_55_V36_BW_Val0_0_0_dx(Kazu1) = 24
                ch_Teki1_1_55_V36_BW_Val0_0_0_dy(Kazu1) = 24
            End If
            ' The heading restarts at Pi3_2 and drt restarts at 0, so every placement repeats the
            ' same curve from its new start point.
            If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_55_V36_BW_Val0_0_0_dr(Kazu1) = Pi3_2
            ch_Teki1_1_55_V36_BW_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_55_V36_BW_Val0_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_55_V36_BW_Val0_0_0_stf(Kazu1) = 0
            ch_Teki1_1_55_V36_BW_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_55_V36_BW_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ' Setting active last hands the fully reset slot to Move on its next pass.
            ch_Teki1_1_55_V36_BW_Val0_0_0_active(Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Places slot k-1 on count 2k for k from 1 to 36, so slot 0 on count 2 and slot 35 on count
    ''' 72.
    ''' </summary>
    Sub SetTeki1_1_55_V36_BW_Val0_0_0()
        If m_Back_No >= 1 Then
            ch_Teki1_1_55_V36_BW_Val0_0_0_cnt += 1
            ' Each placement goes through Put, which ignores a slot that is still active.
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 2 Then PutTeki1_1_55_V36_BW_Val0_0_0(0)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 4 Then PutTeki1_1_55_V36_BW_Val0_0_0(1)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 6 Then PutTeki1_1_55_V36_BW_Val0_0_0(2)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 8 Then PutTeki1_1_55_V36_BW_Val0_0_0(3)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 10 Then PutTeki1_1_55_V36_BW_Val0_0_0(4)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 12 Then PutTeki1_1_55_V36_BW_Val0_0_0(5)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 14 Then PutTeki1_1_55_V36_BW_Val0_0_0(6)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 16 Then PutTeki1_1_55_V36_BW_Val0_0_0(7)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 18 Then PutTeki1_1_55_V36_BW_Val0_0_0(8)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 20 Then PutTeki1_1_55_V36_BW_Val0_0_0(9)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 22 Then PutTeki1_1_55_V36_BW_Val0_0_0(10)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 24 Then PutTeki1_1_55_V36_BW_Val0_0_0(11)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 26 Then PutTeki1_1_55_V36_BW_Val0_0_0(12)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 28 Then PutTeki1_1_55_V36_BW_Val0_0_0(13)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 30 Then PutTeki1_1_55_V36_BW_Val0_0_0(14)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 32 Then PutTeki1_1_55_V36_BW_Val0_0_0(15)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 34 Then PutTeki1_1_55_V36_BW_Val0_0_0(16)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 36 Then PutTeki1_1_55_V36_BW_Val0_0_0(17)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 38 Then PutTeki1_1_55_V36_BW_Val0_0_0(18)
            ' This keeps slot 19 on tick 40, in sequence with the rest.
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 40 Then PutTeki1_1_55_V36_BW_Val0_0_0(19)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 42 Then PutTeki1_1_55_V36_BW_Val0_0_0(20)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 44 Then PutTeki1_1_55_V36_BW_Val0_0_0(21)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 46 Then PutTeki1_1_55_V36_BW_Val0_0_0(22)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 48 Then PutTeki1_1_55_V36_BW_Val0_0_0(23)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 50 Then PutTeki1_1_55_V36_BW_Val0_0_0(24)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 52 Then PutTeki1_1_55_V36_BW_Val0_0_0(25)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 54 Then PutTeki1_1_55_V36_BW_Val0_0_0(26)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 56 Then PutTeki1_1_55_V36_BW_Val0_0_0(27)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 58 Then PutTeki1_1_55_V36_BW_Val0_0_0(28)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 60 Then PutTeki1_1_55_V36_BW_Val0_0_0(29)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 62 Then PutTeki1_1_55_V36_BW_Val0_0_0(30)
            ' Slot 31 is placed on tick 64.
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 64 Then PutTeki1_1_55_V36_BW_Val0_0_0(31)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 66 Then PutTeki1_1_55_V36_BW_Val0_0_0(32)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 68 Then PutTeki1_1_55_V36_BW_Val0_0_0(33)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 70 Then PutTeki1_1_55_V36_BW_Val0_0_0(34)
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 72 Then PutTeki1_1_55_V36_BW_Val0_0_0(35)
            ' Resetting only at 82 leaves counts 73 to 82 with no placement, so slot 0 is next
            ' placed 12 calls after slot 35 instead of the usual 2.
            If ch_Teki1_1_55_V36_BW_Val0_0_0_cnt >= 82 Then ch_Teki1_1_55_V36_BW_Val0_0_0_cnt = 0
        End If
    End Sub
    ''' <summary>
    ''' Unlike the large pool, the turn schedule here does not depend on m_Back_No, and drt is
    ''' always capped.
    ''' </summary>
    Sub MoveTeki1_1_55_V36_BW_Val0_0_0()
        For q As Integer = 0 To 35
            If ch_Teki1_1_55_V36_BW_Val0_0_0_active(q) = 1 Then
                ch_Teki1_1_55_V36_BW_Val0_0_0_drt(q) += 1
                ' Ticks 1 to 10 add -pi/10 each, a half turn in the negative direction.
                If ch_Teki1_1_55_V36_BW_Val0_0_0_drt(q) >= 1 And ch_Teki1_1_55_V36_BW_Val0_0_0_drt(q) <= 10 Then ch_Teki1_1_55_V36_BW_Val0_0_0_dr(q) += (-Math.PI / 10)
                ' Ticks 11 to 100 add -pi/90 each for another half turn, so after tick 100 dr
                ' equals its start minus 2 pi and the slot again faces its starting direction.
                If ch_Teki1_1_55_V36_BW_Val0_0_0_drt(q) >= 11 And ch_Teki1_1_55_V36_BW_Val0_0_0_drt(q) <= 100 Then ch_Teki1_1_55_V36_BW_Val0_0_0_dr(q) += (-Math.PI / 90)
                ' Holding drt at 102 keeps it past both ranges, so dr stops changing and the slot
                ' then flies straight.
                If ch_Teki1_1_55_V36_BW_Val0_0_0_drt(q) >= 101 Then ch_Teki1_1_55_V36_BW_Val0_0_0_drt(q) = 102
                ' There is no half-turn offset here, so the step is dx*cos(dr) and dy*sin(dr),
                ' rounded by CInt; with dr = 0 and dx = 24 the slot moves +24 in x.
                ch_Teki1_1_55_V36_BW_Val0_0_0_x(q) += CInt(ch_Teki1_1_55_V36_BW_Val0_0_0_dx(q) * Math.Cos(0 + ch_Teki1_1_55_V36_BW_Val0_0_0_dr(q)))
                ch_Teki1_1_55_V36_BW_Val0_0_0_y(q) += CInt(ch_Teki1_1_55_V36_BW_Val0_0_0_dy(q) * Math.Sin(0 + ch_Teki1_1_55_V36_BW_Val0_0_0_dr(q)))
                ' These are the same recycling limits as the large pool: 1000 units beyond any
                ' edge.
                If ch_Teki1_1_55_V36_BW_Val0_0_0_x(q) <= -1000 Or ch_Teki1_1_55_V36_BW_Val0_0_0_x(q) >= Screen_Width + 1000 Or ch_Teki1_1_55_V36_BW_Val0_0_0_y(q) <= -1000 Or ch_Teki1_1_55_V36_BW_Val0_0_0_y(q) >= Screen_Height + 1000 Then
                    ch_Teki1_1_55_V36_BW_Val0_0_0_x(q) = Screen_Width + 2550
                    ch_Teki1_1_55_V36_BW_Val0_0_0_y(q) = (Screen_Height - 10) / 2
                    ch_Teki1_1_55_V36_BW_Val0_0_0_dx(q) = 0
                    ch_Teki1_1_55_V36_BW_Val0_0_0_dy(q) = 0
                    ' dr and drt keep their values here; Put resets them when the slot is placed
                    ' again.
                    ch_Teki1_1_55_V36_BW_Val0_0_0_active(q) = 0
                End If
                ' This is the same point-in-box test as the large pool, x from Px+20 to Px+30 and
                ' y from Py+30 to Py+60, and a hit only sets ch_Jiki1_1_BonBon without freeing the
                ' bullet.
                If ch_Teki1_1_55_V36_BW_Val0_0_0_x(q) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If ch_Teki1_1_55_V36_BW_Val0_0_0_x(q) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_55_V36_BW_Val0_0_0_x(q) <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_55_V36_BW_Val0_0_0_y(q) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_55_V36_BW_Val0_0_0_y(q) <= ch_Jiki1_1_Py + 60 Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next q
    End Sub
#End Region
End Class
