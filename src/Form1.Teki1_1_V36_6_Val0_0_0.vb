' Schedules, moves and resets sets of bullets tied to Teki1_1 slots, all through state shared on
' Form1. SetTeki1_1_V36_6_Val0_0_0 counts qualifying calls for slot 55 during a game-time window.
' On each even count from 2 to 72 it passes six bullet indices to both PutTeki1_1_V36_6_Val0_0_0
' and PutTeki1_1_V36_6_Val0_0_1. MoveTeki1_1_V36_6_Val0_0_0 advances each active bullet in the
' _0_0_0 arrays, retires bullets far off the field and sets ch_Jiki1_1_BonBon on a hit.
' InitTeki1_1_V36_6_Val0_0_1 returns every _0_0_1 bullet and its per-slot counter to a parked,
' inactive state.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Each qualifying call advances a per-slot counter. The counter's value, not elapsed time,
	''' picks which block of six of the 216 indices is fired, so 36 volleys cover indices 0 to 215
	''' once per counter cycle.
	''' </summary>
	Public Sub SetTeki1_1_V36_6_Val0_0_0(ByVal Kazu0 As Integer)
		Dim i As Integer
		' All three tests must hold: m_Back_No is 8 or 10, m_GameTime is from 3030 to 3800
		' inclusive, and Kazu0 is 55. Any other slot returns without touching its counter.
		If (m_Back_No = 8 Or m_Back_No = 10) And (m_GameTime >= 3030 And m_GameTime <= 3800) And Kazu0 = 55 Then 
			' The counter advances only while slot Kazu0 is active with BonBon 0, but the volley
			' tests below still read whatever value it holds.
			If ch_Teki1_1_Active(Kazu0) = 1 And ch_Teki1_1_BonBon(Kazu0) = 0 Then 
				ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) + 1
			End If 
			' Count 2k fires indices 6(k-1) through 6k-1. For example, count 10 gives k = 5 and
			' indices 24 to 29, and count 72 gives the last block, 210 to 215. Odd counts and
			' counts from 73 up fire nothing.
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 2 Then 
				For i = 0 To 5
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 4 Then 
				For i = 6 To 11
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 6 Then 
				For i = 12 To 17
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 8 Then 
				For i = 18 To 23
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 10 Then 
				For i = 24 To 29
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 12 Then 
				For i = 30 To 35
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 14 Then 
				For i = 36 To 41
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 16 Then 
				For i = 42 To 47
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 18 Then 
				For i = 48 To 53
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 20 Then 
				For i = 54 To 59
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 22 Then 
				For i = 60 To 65
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 24 Then 
				For i = 66 To 71
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 26 Then 
				For i = 72 To 77
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 28 Then 
				For i = 78 To 83
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 30 Then 
				For i = 84 To 89
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 32 Then 
				For i = 90 To 95
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 34 Then 
				For i = 96 To 101
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 36 Then 
				For i = 102 To 107
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 38 Then 
				For i = 108 To 113
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 40 Then 
				For i = 114 To 119
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 42 Then 
				For i = 120 To 125
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 44 Then 
				For i = 126 To 131
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 46 Then 
				For i = 132 To 137
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 48 Then 
				For i = 138 To 143
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 50 Then 
				For i = 144 To 149
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 52 Then 
				For i = 150 To 155
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 54 Then 
				For i = 156 To 161
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 56 Then 
				For i = 162 To 167
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 58 Then 
				For i = 168 To 173
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 60 Then 
				For i = 174 To 179
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 62 Then 
				For i = 180 To 185
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 64 Then 
				For i = 186 To 191
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 66 Then 
				For i = 192 To 197
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 68 Then 
				For i = 198 To 203
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 70 Then 
				For i = 204 To 209
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 72 Then 
				For i = 210 To 215
					PutTeki1_1_V36_6_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_6_Val0_0_1(Kazu0, i)
				Next 
			End If 
			' The outer test fixes Kazu0 at 55, so the counter is cleared once it reaches 128,
			' after this call's volley checks. The next qualifying call makes it 1, so volleys
			' repeat every 128 counts with a quiet gap from 73 to 127.
			If Kazu0 = 54 Or Kazu0 = 55 Then 
				If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) >= 128 Then ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 0
			Else 
				If ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) >= 2080 Then ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 2090
			End If 
		End If 
	End Sub
	
	''' <summary>
	''' Visits every slot from 0 to ch_Teki1_1_MAX and all 216 bullet indices, so the _0_0_0 arrays
	''' must be at least that large in both dimensions. Inactive bullets are skipped entirely.
	''' </summary>
	Public Sub MoveTeki1_1_V36_6_Val0_0_0()
		Dim j As Integer
		Dim i As Integer
		For j = 0 To ch_Teki1_1_MAX
			For i = 0 To 215
				If ch_Teki1_1_V36_6_Val0_0_0_active(j, i) = 1 Then 
					' dx and dy are scaled by the cosine and sine of dr in radians, and CInt
					' rounds each step to the nearest integer. With dx = 4 and dr = 0, x moves by
					' 4, and since sin(0) is 0, y does not change.
					ch_Teki1_1_V36_6_Val0_0_0_x(j, i) = ch_Teki1_1_V36_6_Val0_0_0_x(j, i) + CInt(ch_Teki1_1_V36_6_Val0_0_0_dx(j, i) * System.Math.Cos(ch_Teki1_1_V36_6_Val0_0_0_dr(j, i)))
					ch_Teki1_1_V36_6_Val0_0_0_y(j, i) = ch_Teki1_1_V36_6_Val0_0_0_y(j, i) + CInt(ch_Teki1_1_V36_6_Val0_0_0_dy(j, i) * System.Math.Sin(ch_Teki1_1_V36_6_Val0_0_0_dr(j, i)))
					' A bullet is kept until it is 1000 beyond any edge of the Screen_Width by Screen_Height field.
					If ch_Teki1_1_V36_6_Val0_0_0_x(j, i) <= -1000 Or ch_Teki1_1_V36_6_Val0_0_0_x(j, i) >= Screen_Width + 1000 Or ch_Teki1_1_V36_6_Val0_0_0_y(j, i) <= -1000 Or ch_Teki1_1_V36_6_Val0_0_0_y(j, i) >= Screen_Height + 1000 Then 
						' These far-negative parking coordinates keep a retired bullet out of the
						' x > 0 hit test below in this same call.
						ch_Teki1_1_V36_6_Val0_0_0_x(j, i) = -3550
						ch_Teki1_1_V36_6_Val0_0_0_y(j, i) = -5550
						ch_Teki1_1_V36_6_Val0_0_0_active(j, i) = 0
					End If 
					' Only bullets with positive x are tested, which skips parked bullets and any
					' bullet at or left of the field's left edge.
					If ch_Teki1_1_V36_6_Val0_0_0_x(j, i) > 0 Then 
						' The test passes when either condition holds, so a player with Active 0
						' is still hit-tested as long as BonBon is 0.
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then 
							' The bullet's point offset by 5 must fall inside a 10-wide, 40-tall
							' box relative to the player. With ch_Jiki1_1_Px = 100 and
							' ch_Jiki1_1_Py = 200, x must be 115 to 125 and y must be 225 to 265.
							If ch_Teki1_1_V36_6_Val0_0_0_x(j, i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V36_6_Val0_0_0_x(j, i) + 5 <= ch_Jiki1_1_Px + 30 Then 
								If ch_Teki1_1_V36_6_Val0_0_0_y(j, i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V36_6_Val0_0_0_y(j, i) + 5 <= ch_Jiki1_1_Py + 70 Then 
									' A hit only sets the flag; the bullet stays active and keeps
									' moving, and later hits set the same value again.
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
	''' Resets the _0_0_1 arrays for every slot and all 216 indices, leaving each bullet inactive
	''' with zero motion, counter and status values.
	''' </summary>
	Public Sub InitTeki1_1_V36_6_Val0_0_1()
		Dim j As Integer
		Dim i As Integer
		For j = 0 To ch_Teki1_1_MAX
			For i = 0 To 215
				' Parks x 2550 beyond the right edge, well away from the visible field.
				ch_Teki1_1_V36_6_Val0_0_1_x(j, i) = Screen_Width + 2550
				' The division yields a Double, which is rounded to Integer under Option Strict
				' Off; Screen_Height = 480 gives 235.
				ch_Teki1_1_V36_6_Val0_0_1_y(j, i) = (Screen_Height - 10) / 2
				ch_Teki1_1_V36_6_Val0_0_1_dx(j, i) = 0
				ch_Teki1_1_V36_6_Val0_0_1_dy(j, i) = 0
				ch_Teki1_1_V36_6_Val0_0_1_dr(j, i) = 0
				ch_Teki1_1_V36_6_Val0_0_1_drt(j, i) = 0
				ch_Teki1_1_V36_6_Val0_0_1_acnt(j, i) = 0
				ch_Teki1_1_V36_6_Val0_0_1_stf(j, i) = 0
				ch_Teki1_1_V36_6_Val0_0_1_bonbon(j, i) = 0
				ch_Teki1_1_V36_6_Val0_0_1_bonbon_cnt(j, i) = 0
				ch_Teki1_1_V36_6_Val0_0_1_active(j, i) = 0
			Next 
			' This slot's counter for the _0_0_1 set is cleared once, after all of that slot's
			' bullets are reset.
			ch_Teki1_1_V36_6_Val0_0_1_cnt(j) = 0
		Next 
	End Sub
End Class
