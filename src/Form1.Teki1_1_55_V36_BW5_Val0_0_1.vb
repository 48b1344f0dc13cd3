' Runs a pool of 180 curving projectiles split into five groups of 36, each group starting from
' its own offset and angle around element 55 of the ch_Teki1_1 position arrays.
' SetTeki1_1_55_V36_BW5_Val0_0_1 is the timer: on every second call it asks
' PutTeki1_1_55_V36_BW5_Val0_0_1 to launch one slot from each group, so the five groups fire
' together. Put fills only a slot whose active flag is 0, writing its start point, speed, angle
' and zeroed counters, then marks it active. MoveTeki1_1_55_V36_BW5_Val0_0_1 steps every active
' slot along its angle, bends the angle over its first 100 ticks, retires slots far off screen and
' sets ch_Jiki1_1_BonBon when a projectile lands inside a box around ch_Jiki1_1_Px/Py. All three
' share the per-slot arrays, and m_Back_No picks the spawn layout.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form




	''' <summary>
	''' Launches slot Kazu1, expected in 0 to 179, where Kazu1 \ 36 picks the group. A slot that is
	''' still active is left untouched, so a call for a busy slot does nothing. Start points and
	''' angles are written only when m_Back_No is 7, 8 or 9; for any other value x, y and dr keep
	''' whatever the slot last held, while speed, counters and the active flag are still reset.
	''' </summary>
	Public Sub PutTeki1_1_55_V36_BW5_Val0_0_1(ByVal Kazu1 As Integer)

		If ch_Teki1_1_55_V36_BW5_Val0_0_1_active(Kazu1) = 0 Then
			' Layout 7 places three columns above the anchor: with Rt1_2 and Rt1_3 both 0, group 0
			' starts at Px+45, groups 1 and 2 at Px+95 and groups 3 and 4 at Px+145, all at
			' Py-190. Each unit of Rt1_3 moves the outer columns 3 further apart and lowers y by 5
			' or 5.5.
			If m_Back_No = 7 Then

				If Kazu1 >= 0 And Kazu1 <= 35 Then
					ch_Teki1_1_55_V36_BW5_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(55) _
					  - 45 + 45 + 40 + 1.5 * ch_Teki1_1_Rt1_2(55) - 3 * ch_Teki1_1_Rt1_3(55) _
							 + 55.0# - 50
					ch_Teki1_1_55_V36_BW5_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(55) _
					   - 75 - 45 - 40 - 30 - 5 * ch_Teki1_1_Rt1_3(55)
				End If

				' Groups 1 and 2 share one start point in this layout; they differ only by the
				' angle set further down.
				If Kazu1 >= 36 And Kazu1 <= 71 Then
					ch_Teki1_1_55_V36_BW5_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(55) _
					   - 5 + 45 + 40 + 1.5 * ch_Teki1_1_Rt1_2(55) + 15.0#
					ch_Teki1_1_55_V36_BW5_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(55) _
					 - 75 - 45 - 40 - 30 - 5.5 * ch_Teki1_1_Rt1_3(55)
				End If

				If Kazu1 >= 72 And Kazu1 <= 107 Then
					ch_Teki1_1_55_V36_BW5_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(55) _
					   - 5 + 45 + 40 + 1.5 * ch_Teki1_1_Rt1_2(55) + 15.0#
					ch_Teki1_1_55_V36_BW5_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(55) _
					 - 75 - 45 - 40 - 30 - 5.5 * ch_Teki1_1_Rt1_3(55)
				End If

				If Kazu1 >= 108 And Kazu1 <= 143 Then
					ch_Teki1_1_55_V36_BW5_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(55) _
					   - 45 + 45 + 40 + 1.5 * ch_Teki1_1_Rt1_2(55) _
							  + 3 * ch_Teki1_1_Rt1_3(55) + 55.0# + 50
					ch_Teki1_1_55_V36_BW5_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(55) _
					   - 75 - 45 - 40 - 30 - 5 * ch_Teki1_1_Rt1_3(55)
				End If

				If Kazu1 >= 144 And Kazu1 <= 179 Then

					ch_Teki1_1_55_V36_BW5_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(55) _
					   - 45 + 45 + 40 + 1.5 * ch_Teki1_1_Rt1_2(55) _
							  + 3 * ch_Teki1_1_Rt1_3(55) + 55.0# + 50
					ch_Teki1_1_55_V36_BW5_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(55) _
					   - 75 - 45 - 40 - 30 - 5 * ch_Teki1_1_Rt1_3(55)
				End If


			End If


			' Layout 8 has no group test, so every slot starts from one point: Px+100+1.5*Rt1_2,
			' Py-155-7.5*Rt1_3.
			If m_Back_No = 8 Then
				ch_Teki1_1_55_V36_BW5_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(55) _
			   - 10 + 50 + 40 + 1.5 * ch_Teki1_1_Rt1_2(55) + 20.0#
				ch_Teki1_1_55_V36_BW5_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(55) _
				 - 85 - 50 - 20 - 7.5 * ch_Teki1_1_Rt1_3(55)
			End If

			' Layout 9 uses two start points: groups 0 and 1 at Px+95+4.5*Rt1_2, Py-245-6*Rt1_3,
			' and groups 2 to 4 at Px+155+4.5*Rt1_2+5*Rt1_3, Py-245-5*Rt1_3.
			If m_Back_No = 9 Then
				If Kazu1 >= 0 And Kazu1 <= 35 Then
					ch_Teki1_1_55_V36_BW5_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(55) _
									- 10 + 55 + 30 + 30 - 30 _
									+ 4.5 * ch_Teki1_1_Rt1_2(55) + 20.0#
					ch_Teki1_1_55_V36_BW5_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(55) _
					 - 95 - 55 - 55 - 40 - 6 * ch_Teki1_1_Rt1_3(55)
				End If
				If Kazu1 >= 36 And Kazu1 <= 71 Then
					ch_Teki1_1_55_V36_BW5_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(55) _
									- 10 + 55 + 30 + 30 - 30 _
									+ 4.5 * ch_Teki1_1_Rt1_2(55) + 20.0#
					ch_Teki1_1_55_V36_BW5_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(55) _
					 - 95 - 55 - 55 - 40 - 6 * ch_Teki1_1_Rt1_3(55)
				End If
				If Kazu1 >= 72 And Kazu1 <= 107 Then
					ch_Teki1_1_55_V36_BW5_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(55) _
									- 55 + 55 + 30 + 30 - 30 _
								   + 4.5 * ch_Teki1_1_Rt1_2(55) _
								   + 5 * ch_Teki1_1_Rt1_3(55) + 65.0# + 60
					ch_Teki1_1_55_V36_BW5_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(55) _
					 - 95 - 55 - 55 - 40 - 5 * ch_Teki1_1_Rt1_3(55)
				End If
				If Kazu1 >= 108 And Kazu1 <= 143 Then
					ch_Teki1_1_55_V36_BW5_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(55) _
									- 55 + 55 + 30 + 30 - 30 _
								   + 4.5 * ch_Teki1_1_Rt1_2(55) _
								   + 5 * ch_Teki1_1_Rt1_3(55) + 65.0# + 60
					ch_Teki1_1_55_V36_BW5_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(55) _
					 - 95 - 55 - 55 - 40 - 5 * ch_Teki1_1_Rt1_3(55)
				End If
				If Kazu1 >= 144 And Kazu1 <= 179 Then
					ch_Teki1_1_55_V36_BW5_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(55) _
									- 55 + 55 + 30 + 30 - 30 _
								   + 4.5 * ch_Teki1_1_Rt1_2(55) _
								   + 5 * ch_Teki1_1_Rt1_3(55) + 65.0# + 60
					ch_Teki1_1_55_V36_BW5_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(55) _
					 - 95 - 55 - 55 - 40 - 5 * ch_Teki1_1_Rt1_3(55)
				End If
			End If

			' The same speed goes into dx and dy; Move multiplies them by the cosine and sine of
			' dr, so the step length stays near 24 units per tick whatever the angle.
			If Kazu1 >= 0 And Kazu1 <= 179 Then

				ch_Teki1_1_55_V36_BW5_Val0_0_1_dx(Kazu1) = 24
				ch_Teki1_1_55_V36_BW5_Val0_0_1_dy(Kazu1) = 24
			End If

			' m_Back_No = 7か 8か 9なら
			If m_Back_No = 7 Or m_Back_No = 8 Or m_Back_No = 9 Then

				' Each group gets its own starting angle in radians. The literals for groups 0, 2,
				' 3 and 4 rise by about 0.1745 per group (0.349 across group 1's slot), so the
				' five projectiles of one volley leave as a fan.
				If Kazu1 >= 0 And Kazu1 <= 179 Then
					If Kazu1 >= 0 And Kazu1 <= 35 Then
						ch_Teki1_1_55_V36_BW5_Val0_0_1_dr(Kazu1) = 4.537856055185257
					End If
					If Kazu1 >= 36 And Kazu1 <= 71 Then
						ch_Teki1_1_55_V36_BW5_Val0_0_1_dr(Kazu1) = Pi3_2
					End If
					If Kazu1 >= 72 And Kazu1 <= 107 Then
						ch_Teki1_1_55_V36_BW5_Val0_0_1_dr(Kazu1) = 4.886921905584122
					End If
					If Kazu1 >= 108 And Kazu1 <= 143 Then
						ch_Teki1_1_55_V36_BW5_Val0_0_1_dr(Kazu1) = 5.061454830783555
					End If
					If Kazu1 >= 144 And Kazu1 <= 179 Then
						ch_Teki1_1_55_V36_BW5_Val0_0_1_dr(Kazu1) = 5.235987755982989
					End If

				End If
			End If

			' drt is the age counter Move uses to schedule the turn; resetting it restarts the
			' curve from its first phase.
			ch_Teki1_1_55_V36_BW5_Val0_0_1_drt(Kazu1) = 0

			ch_Teki1_1_55_V36_BW5_Val0_0_1_acnt(Kazu1) = 0
			ch_Teki1_1_55_V36_BW5_Val0_0_1_stf(Kazu1) = 0
			ch_Teki1_1_55_V36_BW5_Val0_0_1_bonbon(Kazu1) = 0
			ch_Teki1_1_55_V36_BW5_Val0_0_1_bonbon_cnt(Kazu1) = 0
			' Set last, after every field is ready, because Move touches only slots whose flag is
			' 1 and Put's own guard relies on it.
			ch_Teki1_1_55_V36_BW5_Val0_0_1_active(Kazu1) = 1
		End If
	End Sub 'sub PutTeki1_1_55_V36_BW5_Val0_0_1

	''' <summary>
	''' Drives volley timing through the shared counter cnt and does nothing while m_Back_No is
	''' below 1. Each call adds 1; on even counts 2 to 72 it fires index cnt/2 - 1 in every group,
	''' e.g. cnt 24 fires 11, 47, 83, 119 and 155. After the call that reaches 72 the counter
	''' returns to 0, so the cycle repeats every 72 calls and each slot is requested once per cycle;
	''' Put skips it if the previous projectile is still flying.
	''' </summary>
	Public Sub SetTeki1_1_55_V36_BW5_Val0_0_1()
		If m_Back_No >= 1 Then
			ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt + 1


			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 2 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(0)
				PutTeki1_1_55_V36_BW5_Val0_0_1(0 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(0 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(0 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(0 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 4 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(1)
				PutTeki1_1_55_V36_BW5_Val0_0_1(1 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(1 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(1 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(1 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 6 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(2)
				PutTeki1_1_55_V36_BW5_Val0_0_1(2 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(2 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(2 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(2 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 8 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(3)
				PutTeki1_1_55_V36_BW5_Val0_0_1(3 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(3 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(3 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(3 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 10 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(4)
				PutTeki1_1_55_V36_BW5_Val0_0_1(4 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(4 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(4 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(4 + 144)
			End If

			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 12 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(5)
				PutTeki1_1_55_V36_BW5_Val0_0_1(5 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(5 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(5 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(5 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 14 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(6)
				PutTeki1_1_55_V36_BW5_Val0_0_1(6 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(6 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(6 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(6 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 16 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(7)
				PutTeki1_1_55_V36_BW5_Val0_0_1(7 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(7 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(7 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(7 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 18 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(8)
				PutTeki1_1_55_V36_BW5_Val0_0_1(8 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(8 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(8 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(8 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 20 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(9)
				PutTeki1_1_55_V36_BW5_Val0_0_1(9 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(9 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(9 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(9 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 22 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(10)
				PutTeki1_1_55_V36_BW5_Val0_0_1(10 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(10 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(10 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(10 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 24 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(11)
				PutTeki1_1_55_V36_BW5_Val0_0_1(11 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(11 + 72)
				' 119 is 11 + 108, the group 3 slot for this step.
				PutTeki1_1_55_V36_BW5_Val0_0_1(119)
				PutTeki1_1_55_V36_BW5_Val0_0_1(11 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 26 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(12)
				PutTeki1_1_55_V36_BW5_Val0_0_1(12 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(12 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(12 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(12 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 28 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(13)
				PutTeki1_1_55_V36_BW5_Val0_0_1(13 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(13 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(13 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(13 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 30 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(14)
				PutTeki1_1_55_V36_BW5_Val0_0_1(14 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(14 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(14 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(14 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 32 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(15)
				PutTeki1_1_55_V36_BW5_Val0_0_1(15 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(15 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(15 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(15 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 34 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(16)
				PutTeki1_1_55_V36_BW5_Val0_0_1(16 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(16 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(16 + 108)
				' 160 is 16 + 144, the group 4 slot for this step.
				PutTeki1_1_55_V36_BW5_Val0_0_1(160)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 36 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(17)
				PutTeki1_1_55_V36_BW5_Val0_0_1(17 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(17 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(17 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(17 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 38 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(18)
				PutTeki1_1_55_V36_BW5_Val0_0_1(18 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(18 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(18 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(18 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 40 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(19)
				PutTeki1_1_55_V36_BW5_Val0_0_1(19 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(19 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(19 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(19 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 42 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(20)
				PutTeki1_1_55_V36_BW5_Val0_0_1(20 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(20 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(20 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(20 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 44 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(21)
				PutTeki1_1_55_V36_BW5_Val0_0_1(21 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(21 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(21 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(21 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 46 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(22)
				PutTeki1_1_55_V36_BW5_Val0_0_1(22 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(22 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(22 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(22 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 48 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(23)
				' 59 is 23 + 36, the group 1 slot for this step.
				PutTeki1_1_55_V36_BW5_Val0_0_1(59)
				PutTeki1_1_55_V36_BW5_Val0_0_1(23 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(23 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(23 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 50 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(24)
				PutTeki1_1_55_V36_BW5_Val0_0_1(24 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(24 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(24 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(24 + 144)
			End If

			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 52 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(25)
				PutTeki1_1_55_V36_BW5_Val0_0_1(25 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(25 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(25 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(25 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 54 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(26)
				PutTeki1_1_55_V36_BW5_Val0_0_1(26 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(26 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(26 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(26 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 56 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(27)
				PutTeki1_1_55_V36_BW5_Val0_0_1(27 + 36)
				' 99 is 27 + 72, the group 2 slot for this step.
				PutTeki1_1_55_V36_BW5_Val0_0_1(99)
				PutTeki1_1_55_V36_BW5_Val0_0_1(27 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(27 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 58 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(28)
				' 64 is 28 + 36, the group 1 slot for this step.
				PutTeki1_1_55_V36_BW5_Val0_0_1(64)
				PutTeki1_1_55_V36_BW5_Val0_0_1(28 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(28 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(28 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 60 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(29)
				PutTeki1_1_55_V36_BW5_Val0_0_1(29 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(29 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(29 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(29 + 144)
			End If

			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 62 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(30)
				PutTeki1_1_55_V36_BW5_Val0_0_1(30 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(30 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(30 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(30 + 144)
			End If

			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 64 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(31)
				PutTeki1_1_55_V36_BW5_Val0_0_1(31 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(31 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(31 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(31 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 66 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(32)
				PutTeki1_1_55_V36_BW5_Val0_0_1(32 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(32 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(32 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(32 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 68 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(33)
				PutTeki1_1_55_V36_BW5_Val0_0_1(33 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(33 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(33 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(33 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 70 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(34)
				PutTeki1_1_55_V36_BW5_Val0_0_1(34 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(34 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(34 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(34 + 144)
			End If
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 72 Then

				PutTeki1_1_55_V36_BW5_Val0_0_1(35)
				PutTeki1_1_55_V36_BW5_Val0_0_1(35 + 36)
				PutTeki1_1_55_V36_BW5_Val0_0_1(35 + 72)
				PutTeki1_1_55_V36_BW5_Val0_0_1(35 + 108)
				PutTeki1_1_55_V36_BW5_Val0_0_1(35 + 144)
			End If

			' A count above 72 is reset here too, so the cycle restarts even if cnt arrives out of
			' range.
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt >= 72 Then

				ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt = 0


			End If
		End If
	End Sub
	''' <summary>
	''' Advances every active slot by one tick. The angle turns in two phases keyed on drt: ticks 1
	''' to 10 add π/10 each, half a turn in total, then ticks 11 to 100 add π/90 each, another half
	''' turn, so after 100 ticks a projectile has rotated a full 2π and again heads the way it
	''' started.
	''' </summary>
	Public Sub MoveTeki1_1_55_V36_BW5_Val0_0_1()

		Dim Kazu1 As Integer

		For Kazu1 = 0 To 179
			If ch_Teki1_1_55_V36_BW5_Val0_0_1_active(Kazu1) = 1 Then

				ch_Teki1_1_55_V36_BW5_Val0_0_1_drt(Kazu1) = ch_Teki1_1_55_V36_BW5_Val0_0_1_drt(Kazu1) + 1
				If ch_Teki1_1_55_V36_BW5_Val0_0_1_drt(Kazu1) >= 1 And ch_Teki1_1_55_V36_BW5_Val0_0_1_drt(Kazu1) <= 10 Then
					ch_Teki1_1_55_V36_BW5_Val0_0_1_dr(Kazu1) = ch_Teki1_1_55_V36_BW5_Val0_0_1_dr(Kazu1) + Math.PI / (5 * 2)
				End If
				If ch_Teki1_1_55_V36_BW5_Val0_0_1_drt(Kazu1) >= 11 And ch_Teki1_1_55_V36_BW5_Val0_0_1_drt(Kazu1) <= 100 Then
					ch_Teki1_1_55_V36_BW5_Val0_0_1_dr(Kazu1) = ch_Teki1_1_55_V36_BW5_Val0_0_1_dr(Kazu1) + Math.PI / 90
				End If
				' From tick 101 drt is pinned at 102, so it never grows further and neither
				' turning phase runs again; the projectile then flies straight.
				If ch_Teki1_1_55_V36_BW5_Val0_0_1_drt(Kazu1) >= 101 Then
					ch_Teki1_1_55_V36_BW5_Val0_0_1_drt(Kazu1) = 102
				End If


				' CInt rounds each step to a whole number, halves going to the even integer.
				' Example with dx = dy = 24 and dr = 4.537856055185257: cos is about -0.174,
				' giving -4.17, rounded to -4, and sin is about -0.985, giving -23.6, rounded to
				' -24, so x drops by 4 and y by 24.
				ch_Teki1_1_55_V36_BW5_Val0_0_1_x(Kazu1) = ch_Teki1_1_55_V36_BW5_Val0_0_1_x(Kazu1) + CInt(ch_Teki1_1_55_V36_BW5_Val0_0_1_dx(Kazu1) * Math.Cos(0 + ch_Teki1_1_55_V36_BW5_Val0_0_1_dr(Kazu1)))

				ch_Teki1_1_55_V36_BW5_Val0_0_1_y(Kazu1) = ch_Teki1_1_55_V36_BW5_Val0_0_1_y(Kazu1) + CInt(ch_Teki1_1_55_V36_BW5_Val0_0_1_dy(Kazu1) * Math.Sin(0 + ch_Teki1_1_55_V36_BW5_Val0_0_1_dr(Kazu1)))

				' The margin is 1000 beyond 0 and beyond Screen_Width and Screen_Height, so a curving shot may
				' leave view and come back before it is retired.
				If ch_Teki1_1_55_V36_BW5_Val0_0_1_x(Kazu1) <= -1000 Or ch_Teki1_1_55_V36_BW5_Val0_0_1_x(Kazu1) >= Screen_Width + 1000 Or ch_Teki1_1_55_V36_BW5_Val0_0_1_y(Kazu1) <= -1000 Or ch_Teki1_1_55_V36_BW5_Val0_0_1_y(Kazu1) >= Screen_Height + 1000 Then


					' A retired slot is parked right of the screen with zero speed and flag 0, so
					' Put may reuse it. The hit test below still runs for it in this tick, using
					' the parked point.
					ch_Teki1_1_55_V36_BW5_Val0_0_1_x(Kazu1) = Screen_Width + 2550
					ch_Teki1_1_55_V36_BW5_Val0_0_1_y(Kazu1) = (Screen_Height - 10) / 2
					ch_Teki1_1_55_V36_BW5_Val0_0_1_dx(Kazu1) = 0
					ch_Teki1_1_55_V36_BW5_Val0_0_1_dy(Kazu1) = 0
					ch_Teki1_1_55_V36_BW5_Val0_0_1_active(Kazu1) = 0

				End If
				' Only projectiles with x above 0 are tested, and only while ch_Jiki1_1_Active is
				' 1 or ch_Jiki1_1_BonBon is still 0.
				If ch_Teki1_1_55_V36_BW5_Val0_0_1_x(Kazu1) > 0 Then
					If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then

						' The projectile counts as one point, tested against a window 10 wide and
						' 30 tall, Px+20 to Px+30 and Py+30 to Py+60, bounds included.
						If ch_Teki1_1_55_V36_BW5_Val0_0_1_x(Kazu1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_55_V36_BW5_Val0_0_1_x(Kazu1) <= ch_Jiki1_1_Px + 30 Then
							If ch_Teki1_1_55_V36_BW5_Val0_0_1_y(Kazu1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_55_V36_BW5_Val0_0_1_y(Kazu1) <= ch_Jiki1_1_Py + 60 Then

								' Only the flag is set; the projectile stays active and keeps
								' moving, and Move never clears the flag.
								ch_Jiki1_1_BonBon = 1

							End If
						End If

					End If
				End If
			End If

		Next Kazu1
	End Sub

End Class
