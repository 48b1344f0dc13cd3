' Spawns, moves and resets bursts of enemy bullets held in per-enemy arrays of 144 slots.
' SetTeki1_1_V36_4_Val0_0_0 is called with one enemy index. It advances that enemy's counter while
' the enemy is active and not exploding. At chosen counter values it fills a group of four slots
' through the two Put routines, and it wraps the counter back to 0 at 128.
' MoveTeki1_1_V36_4_Val0_0_0 steps every active slot of the _0 arrays, parks the ones far off
' screen and flags the player as hit on overlap. InitTeki1_1_V36_4_Val0_0_1 returns every _1 slot
' and the _1 counters to an idle, off-screen state.
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Runs one timing step of the burst pattern for enemy Kazu0. Two independent gates pick the
	''' pattern: a stage-4 time window for index 55, and even-numbered backgrounds for four index
	''' bands. Every burst fills the same slot indices of both the _0 and _1 arrays.
	''' </summary>
	Public Sub SetTeki1_1_V36_4_Val0_0_0(ByVal Kazu0 As Integer)
		Dim i As Integer

		' This block only acts for background 4 while m_GameTime is between 3030 and 3800
		' inclusive. Outside that window the counter for index 55 is left untouched.
		If m_Back_No = 4 And m_GameTime >= 3030 And m_GameTime <= 3800 Then
			If Kazu0 = 55 Then
				' The counter grows only while the enemy is active and not exploding. The equality
				' checks below run on every call even when the counter did not grow, so a counter
				' held at a trigger value fires that group again on each call.
				If ch_Teki1_1_Active(Kazu0) = 1 And ch_Teki1_1_BonBon(Kazu0) = 0 Then
					ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) += 1
				End If
				' Each even count fires the next group of four slots, starting at (cnt / 2 - 1) *
				' 4. For example, cnt = 10 fires slots 16 to 19. The 36 groups from cnt 2 to 72
				' cover slots 0 to 143 exactly once per cycle.
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 2 Then
					For i = 0 To 3
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 4 Then
					For i = 4 To 7
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 6 Then
					For i = 8 To 11
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 8 Then
					For i = 12 To 15
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 10 Then
					For i = 16 To 19
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 12 Then
					For i = 20 To 23
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 14 Then
					For i = 24 To 27
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 16 Then
					For i = 28 To 31
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 18 Then
					For i = 32 To 35
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 20 Then
					For i = 36 To 39
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 22 Then
					For i = 40 To 43
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 24 Then
					For i = 44 To 47
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 26 Then
					For i = 48 To 51
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 28 Then
					For i = 52 To 55
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 30 Then
					For i = 56 To 59
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 32 Then
					For i = 60 To 63
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 34 Then
					For i = 64 To 67
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 36 Then
					For i = 68 To 71
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 38 Then
					For i = 72 To 75
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 40 Then
					For i = 76 To 79
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 42 Then
					For i = 80 To 83
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 44 Then
					For i = 84 To 87
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 46 Then
					For i = 88 To 91
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 48 Then
					For i = 92 To 95
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 50 Then
					For i = 96 To 99
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 52 Then
					For i = 100 To 103
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 54 Then
					For i = 104 To 107
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 56 Then
					For i = 108 To 111
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 58 Then
					For i = 112 To 115
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 60 Then
					For i = 116 To 119
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 62 Then
					For i = 120 To 123
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 64 Then
					For i = 124 To 127
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 66 Then
					For i = 128 To 131
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 68 Then
					For i = 132 To 135
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 70 Then
					For i = 136 To 139
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 72 Then
					For i = 140 To 143
						PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
						PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
					Next
				End If
				' Index 55 takes the first branch, so its counter wraps to 0 on reaching 128.
				' After the last burst at 72, the counts from 73 to 127 are a quiet gap before the
				' pattern repeats.
				If Kazu0 = 54 Or Kazu0 = 55 Then
					If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) >= 128 Then
						ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 0
					End If
				Else
					If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) >= 2080 Then
						ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 2090
					End If
				End If
			End If
		End If

		' The second pattern runs on backgrounds 2, 4, 6, 8 and 10 for enemies 126–130, 136–140,
		' 146–150 and 156–160. It is not tied to game time, and index 55 lies in none of these
		' bands, so the two blocks never act on the same enemy.
		If (m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10) And ((Kazu0 >= 126 And Kazu0 <= 130) Or (Kazu0 >= 146 And Kazu0 <= 150) Or (Kazu0 >= 136 And Kazu0 <= 140) Or (Kazu0 >= 156 And Kazu0 <= 160)) Then
			If ch_Teki1_1_Active(Kazu0) = 1 And ch_Teki1_1_BonBon(Kazu0) = 0 Then
				ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) += 1
			End If
			' Here a group fires only on every fourth count, from 2 to 70, starting at slot (cnt -
			' 2) * 2. For example, cnt = 14 fires slots 24 to 27. That gives 18 groups that use
			' every other block of four slots.
			If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 2 Then
				For i = 0 To 3
					PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
				Next
			End If
			If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 6 Then
				For i = 8 To 11
					PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
				Next
			End If
			If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 10 Then
				For i = 16 To 19
					PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
				Next
			End If
			If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 14 Then
				For i = 24 To 27
					PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
				Next
			End If
			If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 18 Then
				For i = 32 To 35
					PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
				Next
			End If
			If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 22 Then
				For i = 40 To 43
					PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
				Next
			End If
			If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 26 Then
				For i = 48 To 51
					PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
				Next
			End If
			If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 30 Then
				For i = 56 To 59
					PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
				Next
			End If
			If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 34 Then
				For i = 64 To 67
					PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
				Next
			End If
			If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 38 Then
				For i = 72 To 75
					PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
				Next
			End If
			If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 42 Then
				For i = 80 To 83
					PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
				Next
			End If
			If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 46 Then
				For i = 88 To 91
					PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
				Next
			End If
			If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 50 Then
				For i = 96 To 99
					PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
				Next
			End If
			If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 54 Then
				For i = 104 To 107
					PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
				Next
			End If
			If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 58 Then
				For i = 112 To 115
					PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
				Next
			End If
			If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 62 Then
				For i = 120 To 123
					PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
				Next
			End If
			If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 66 Then
				For i = 128 To 131
					PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
				Next
			End If
			If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 70 Then
				For i = 136 To 139
					PutTeki1_1_V36_4_Val0_0_0(Kazu0, i)
					PutTeki1_1_V36_4_Val0_0_1(Kazu0, i)
				Next
			End If
			' This repeats the entry test, so every enemy reaching this point takes the first
			' branch and wraps to 0 at 128.
			If (Kazu0 >= 126 And Kazu0 <= 130) Or (Kazu0 >= 146 And Kazu0 <= 150) Or (Kazu0 >= 136 And Kazu0 <= 140) Or (Kazu0 >= 156 And Kazu0 <= 160) Then
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) >= 128 Then
					ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 0
				End If
			Else
				If ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) >= 2080 Then
					ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 2090
				End If
			End If
		End If
	End Sub


	''' <summary>
	''' Moves every active bullet of every enemy by one step, culls the far-off-screen ones, then
	''' tests each surviving bullet against the player's hit box. Only the _0 arrays are moved here.
	''' </summary>
	Public Sub MoveTeki1_1_V36_4_Val0_0_0()
		Dim i As Integer
		Dim j As Integer

		For i = 0 To ch_Teki1_1_MAX
			For j = 0 To 143
				If ch_Teki1_1_V36_4_Val0_0_0_active(i, j) = 1 Then
					' Each axis has its own speed: x uses dx times the cosine of dr, y uses dy
					' times the sine of dr, with dr in radians. CInt rounds each step to the
					' nearest integer, with halves going to the even value. For example, dx = 4
					' and dr = 0 moves x by 4 and leaves y unchanged.
					ch_Teki1_1_V36_4_Val0_0_0_x(i, j) = ch_Teki1_1_V36_4_Val0_0_0_x(i, j) + CInt(ch_Teki1_1_V36_4_Val0_0_0_dx(i, j) * System.Math.Cos(ch_Teki1_1_V36_4_Val0_0_0_dr(i, j)))
					ch_Teki1_1_V36_4_Val0_0_0_y(i, j) = ch_Teki1_1_V36_4_Val0_0_0_y(i, j) + CInt(ch_Teki1_1_V36_4_Val0_0_0_dy(i, j) * System.Math.Sin(ch_Teki1_1_V36_4_Val0_0_0_dr(i, j)))
					' A bullet leaving the band 1000 pixels outside 0..Screen_Width or 0..Screen_Height is parked
					' at a far negative position and deactivated.
					If ch_Teki1_1_V36_4_Val0_0_0_x(i, j) <= -1000 Or ch_Teki1_1_V36_4_Val0_0_0_x(i, j) >= Screen_Width + 1000 Or ch_Teki1_1_V36_4_Val0_0_0_y(i, j) <= -1000 Or ch_Teki1_1_V36_4_Val0_0_0_y(i, j) >= Screen_Height + 1000 Then
						ch_Teki1_1_V36_4_Val0_0_0_x(i, j) = -3550
						ch_Teki1_1_V36_4_Val0_0_0_y(i, j) = -5550
						ch_Teki1_1_V36_4_Val0_0_0_active(i, j) = 0
					End If

					' Only bullets with a positive x are tested. This skips the slots just parked
					' at -3550, and it also skips any bullet at or left of the screen's left edge.
					If ch_Teki1_1_V36_4_Val0_0_0_x(i, j) > 0 Then
						' The hit test runs when the player is active or when the player is not
						' already exploding; either condition alone is enough.
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
							' The bullet's point at (x + 5, y + 5) must fall inside a box 10 wide
							' and 40 tall, offset from the player's position. For example, with Px
							' = 100 and Py = 200, a hit needs x from 115 to 125 and y from 225 to
							' 265.
							If ch_Teki1_1_V36_4_Val0_0_0_x(i, j) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V36_4_Val0_0_0_x(i, j) + 5 <= ch_Jiki1_1_Px + 30 Then
								If ch_Teki1_1_V36_4_Val0_0_0_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V36_4_Val0_0_0_y(i, j) + 5 <= ch_Jiki1_1_Py + 70 Then
									' A hit only raises the player's explosion flag. The bullet
									' stays active, so it can set the flag again on later steps.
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
	''' Puts every _1 slot of every enemy into an idle, inactive state with all motion and state
	''' fields cleared. Nothing is spawned until the Put routines set these fields again.
	''' </summary>
	Public Sub InitTeki1_1_V36_4_Val0_0_1()
		Dim i As Integer
		Dim j As Integer

		For i = 0 To ch_Teki1_1_MAX
			' The inner bound of 143 matches the 144 slots that one full burst cycle fills.
			For j = 0 To 143
				' The x position is set 2550 pixels past Screen_Width, which lies beyond the 1000-pixel
				' removal margin used by the movement code.
				ch_Teki1_1_V36_4_Val0_0_1_x(i, j) = Screen_Width + 2550
				' The y position is the vertical middle, less 5. For example, Screen_Height = 480 gives
				' CInt(470 / 2) = 235.
				ch_Teki1_1_V36_4_Val0_0_1_y(i, j) = CInt((Screen_Height - 10) / 2)
				ch_Teki1_1_V36_4_Val0_0_1_dx(i, j) = 0
				ch_Teki1_1_V36_4_Val0_0_1_dy(i, j) = 0
				ch_Teki1_1_V36_4_Val0_0_1_dr(i, j) = 0
				ch_Teki1_1_V36_4_Val0_0_1_drt(i, j) = 0
				ch_Teki1_1_V36_4_Val0_0_1_acnt(i, j) = 0
				ch_Teki1_1_V36_4_Val0_0_1_stf(i, j) = 0
				ch_Teki1_1_V36_4_Val0_0_1_bonbon(i, j) = 0
				ch_Teki1_1_V36_4_Val0_0_1_bonbon_cnt(i, j) = 0
				ch_Teki1_1_V36_4_Val0_0_1_active(i, j) = 0
			Next
			' Each enemy's _1 counter restarts at 0, so any timing driven by it begins from the
			' start.
			ch_Teki1_1_V36_4_Val0_0_1_cnt(i) = 0
		Next
	End Sub
End Class
