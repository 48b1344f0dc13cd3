' Arms one bullet slot, indexed by shooter Kazu0 and bullet Kazu1, but only while that slot's
' active flag is 0. It places the bullet relative to the shooter's ch_Teki1_1_Px/Py and picks a
' speed from m_Back_No. It then sets a heading aimed at ch_Jiki1_1_Px/Py, plus a fan angle derived
' from Kazu1. Position has to be written before the heading, because the Atan2 aim reads the new x
' and y. The per-bullet counters are cleared and the active flag is set to 1 last, so calling
' again on a live slot changes nothing.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	Sub PutTeki1_1_V_En_Val1_1_1(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		' Only a free slot is initialised; an active slot is left untouched, so repeated calls
		' cannot restart a bullet in flight.
		If ch_Teki1_1_V_En_Val1_1_1_active(Kazu0, Kazu1) = 0 Then

			' Shooter 55 on m_Back_No 1 spawns at an extra offset of +80 in x and -50 in y, e.g.
			' Px 100, Py 200 gives x 190, y 160.
			If (m_Back_No = 1) And (Kazu0 = 55) Then
				ch_Teki1_1_V_En_Val1_1_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 + 80
				ch_Teki1_1_V_En_Val1_1_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 - 50
			End If

			' Shooters 0 to 54 spawn 10 pixels right and down from their position; for any other
			' shooter or m_Back_No combination x and y keep whatever values the slot already held.
			If (m_Back_No >= 1) And ((Kazu0 >= 0) And (Kazu0 <= 54)) Then
				ch_Teki1_1_V_En_Val1_1_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
				ch_Teki1_1_V_En_Val1_1_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10
			End If

			' Speed goes on both dx and dy and falls with m_Back_No: 16, 12, 11, 10 for 1, 3, 5,
			' 7. Bullets outside 0 to 71, or other m_Back_No values, keep their previous dx and
			' dy.
			If (m_Back_No = 1) Then
				If (((Kazu1 >= 0) And (Kazu1 <= 71))) Then
					ch_Teki1_1_V_En_Val1_1_1_dx(Kazu0, Kazu1) = 16
					ch_Teki1_1_V_En_Val1_1_1_dy(Kazu0, Kazu1) = 16
				End If
			End If
			If (m_Back_No = 3) Then
				If (((Kazu1 >= 0) And (Kazu1 <= 71))) Then
					ch_Teki1_1_V_En_Val1_1_1_dx(Kazu0, Kazu1) = 12
					ch_Teki1_1_V_En_Val1_1_1_dy(Kazu0, Kazu1) = 12
				End If
			End If
			If (m_Back_No = 5) Then
				If (((Kazu1 >= 0) And (Kazu1 <= 71))) Then
					ch_Teki1_1_V_En_Val1_1_1_dx(Kazu0, Kazu1) = 11
					ch_Teki1_1_V_En_Val1_1_1_dy(Kazu0, Kazu1) = 11
				End If
			End If
			If (m_Back_No = 7) Then
				If (((Kazu1 >= 0) And (Kazu1 <= 71))) Then
					ch_Teki1_1_V_En_Val1_1_1_dx(Kazu0, Kazu1) = 10
					ch_Teki1_1_V_En_Val1_1_1_dy(Kazu0, Kazu1) = 10
				End If
			End If

			' The heading is Atan2 of bullet point minus target point plus Math.PI, which reverses
			' it to point toward the target. A fan offset is added, in 40-degree steps in groups
			' of nine bullets here. Bullets 36 and above get no new heading on m_Back_No 1.
			If (m_Back_No = 1) Then
				If (((Kazu1 >= 0) And (Kazu1 <= 8))) Then
					ch_Teki1_1_V_En_Val1_1_1_dr(Kazu0, Kazu1) = (40 * Kazu1) * PI / 180 + Math.PI + Math.Atan2(
					(ch_Teki1_1_V_En_Val1_1_1_y(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Py + 30),
					(ch_Teki1_1_V_En_Val1_1_1_x(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Px + 25))
				End If
				' This group sweeps back down: bullet 9 adds 320 degrees and bullet 17 adds 0.
				If (((Kazu1 >= 9) And (Kazu1 <= 17))) Then
					ch_Teki1_1_V_En_Val1_1_1_dr(Kazu0, Kazu1) = (40 * (17 - Kazu1)) * PI / 180 + Math.PI + Math.Atan2(
					(ch_Teki1_1_V_En_Val1_1_1_y(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Py + 30),
					(ch_Teki1_1_V_En_Val1_1_1_x(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Px + 25))
				End If
				' This offset goes negative: bullet 20 gives 40 * (18 - 20) = -80 degrees, which
				' is the same direction as 280.
				If (((Kazu1 >= 18) And (Kazu1 <= 26))) Then
					ch_Teki1_1_V_En_Val1_1_1_dr(Kazu0, Kazu1) = (40 * (18 - Kazu1)) * PI / 180 + Math.PI + Math.Atan2(
					(ch_Teki1_1_V_En_Val1_1_1_y(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Py + 30),
					(ch_Teki1_1_V_En_Val1_1_1_x(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Px + 25))
				End If
				' Bullet 27 adds 320 degrees and bullet 35 adds 0, mirroring the first group.
				If (((Kazu1 >= 27) And (Kazu1 <= 35))) Then
					ch_Teki1_1_V_En_Val1_1_1_dr(Kazu0, Kazu1) = (40 * (35 - Kazu1)) * PI / 180 + Math.PI + Math.Atan2(
					(ch_Teki1_1_V_En_Val1_1_1_y(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Py + 30),
					(ch_Teki1_1_V_En_Val1_1_1_x(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Px + 25))
				End If
			End If

			' Same 40-degree fan as m_Back_No 1, but with a fifth group covering bullets 36 to 44.
			If (m_Back_No = 3) Then
				If (((Kazu1 >= 0) And (Kazu1 <= 8))) Then
					ch_Teki1_1_V_En_Val1_1_1_dr(Kazu0, Kazu1) = (40 * Kazu1) * PI / 180 + Math.PI + Math.Atan2(
					(ch_Teki1_1_V_En_Val1_1_1_y(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Py + 30),
					(ch_Teki1_1_V_En_Val1_1_1_x(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Px + 25))
				End If
				If (((Kazu1 >= 9) And (Kazu1 <= 17))) Then
					ch_Teki1_1_V_En_Val1_1_1_dr(Kazu0, Kazu1) = (40 * (17 - Kazu1)) * PI / 180 + Math.PI + Math.Atan2(
					(ch_Teki1_1_V_En_Val1_1_1_y(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Py + 30),
					(ch_Teki1_1_V_En_Val1_1_1_x(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Px + 25))
				End If
				If (((Kazu1 >= 18) And (Kazu1 <= 26))) Then
					ch_Teki1_1_V_En_Val1_1_1_dr(Kazu0, Kazu1) = (40 * (18 - Kazu1)) * PI / 180 + Math.PI + Math.Atan2(
					(ch_Teki1_1_V_En_Val1_1_1_y(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Py + 30),
					(ch_Teki1_1_V_En_Val1_1_1_x(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Px + 25))
				End If
				If (((Kazu1 >= 27) And (Kazu1 <= 35))) Then
					ch_Teki1_1_V_En_Val1_1_1_dr(Kazu0, Kazu1) = (40 * (35 - Kazu1)) * PI / 180 + Math.PI + Math.Atan2(
					(ch_Teki1_1_V_En_Val1_1_1_y(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Py + 30),
					(ch_Teki1_1_V_En_Val1_1_1_x(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Px + 25))
				End If
				' Bullet 36 adds 320 degrees down to bullet 44, which adds 0.
				If (((Kazu1 >= 36) And (Kazu1 <= 44))) Then
					ch_Teki1_1_V_En_Val1_1_1_dr(Kazu0, Kazu1) = (40 * (44 - Kazu1)) * PI / 180 + Math.PI + Math.Atan2(
					(ch_Teki1_1_V_En_Val1_1_1_y(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Py + 30),
					(ch_Teki1_1_V_En_Val1_1_1_x(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Px + 25))
				End If
			End If

			' Finer fan in 20-degree steps over four groups of eighteen covering bullets 0 to 71.
			' Bullet 5 adds 100 degrees; bullet 18 adds 20 * 17 = 340.
			If (m_Back_No = 5) Then
				If (((Kazu1 >= 0) And (Kazu1 <= 17))) Then
					ch_Teki1_1_V_En_Val1_1_1_dr(Kazu0, Kazu1) = (20 * Kazu1) * PI / 180 + Math.PI + Math.Atan2(
					(ch_Teki1_1_V_En_Val1_1_1_y(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Py + 30),
					(ch_Teki1_1_V_En_Val1_1_1_x(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Px + 25))
				End If
				If (((Kazu1 >= 18) And (Kazu1 <= 35))) Then
					ch_Teki1_1_V_En_Val1_1_1_dr(Kazu0, Kazu1) = (20 * (35 - Kazu1)) * PI / 180 + Math.PI + Math.Atan2(
					(ch_Teki1_1_V_En_Val1_1_1_y(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Py + 30),
					(ch_Teki1_1_V_En_Val1_1_1_x(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Px + 25))
				End If
				If (((Kazu1 >= 36) And (Kazu1 <= 53))) Then
					ch_Teki1_1_V_En_Val1_1_1_dr(Kazu0, Kazu1) = (20 * (53 - Kazu1)) * PI / 180 + Math.PI + Math.Atan2(
					(ch_Teki1_1_V_En_Val1_1_1_y(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Py + 30),
					(ch_Teki1_1_V_En_Val1_1_1_x(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Px + 25))
				End If
				If (((Kazu1 >= 54) And (Kazu1 <= 71))) Then
					ch_Teki1_1_V_En_Val1_1_1_dr(Kazu0, Kazu1) = (20 * (71 - Kazu1)) * PI / 180 + Math.PI + Math.Atan2(
					(ch_Teki1_1_V_En_Val1_1_1_y(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Py + 30),
					(ch_Teki1_1_V_En_Val1_1_1_x(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Px + 25))
				End If
			End If

			' Identical heading pattern to m_Back_No 5; only the speed set above differs.
			If (m_Back_No = 7) Then
				If (((Kazu1 >= 0) And (Kazu1 <= 17))) Then
					ch_Teki1_1_V_En_Val1_1_1_dr(Kazu0, Kazu1) = (20 * Kazu1) * PI / 180 + Math.PI + Math.Atan2(
					(ch_Teki1_1_V_En_Val1_1_1_y(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Py + 30),
					(ch_Teki1_1_V_En_Val1_1_1_x(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Px + 25))
				End If
				If (((Kazu1 >= 18) And (Kazu1 <= 35))) Then
					ch_Teki1_1_V_En_Val1_1_1_dr(Kazu0, Kazu1) = (20 * (35 - Kazu1)) * PI / 180 + Math.PI + Math.Atan2(
					(ch_Teki1_1_V_En_Val1_1_1_y(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Py + 30),
					(ch_Teki1_1_V_En_Val1_1_1_x(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Px + 25))
				End If
				If (((Kazu1 >= 36) And (Kazu1 <= 53))) Then
					ch_Teki1_1_V_En_Val1_1_1_dr(Kazu0, Kazu1) = (20 * (53 - Kazu1)) * PI / 180 + Math.PI + Math.Atan2(
					(ch_Teki1_1_V_En_Val1_1_1_y(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Py + 30),
					(ch_Teki1_1_V_En_Val1_1_1_x(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Px + 25))
				End If
				If (((Kazu1 >= 54) And (Kazu1 <= 71))) Then
					ch_Teki1_1_V_En_Val1_1_1_dr(Kazu0, Kazu1) = (20 * (71 - Kazu1)) * PI / 180 + Math.PI + Math.Atan2(
					(ch_Teki1_1_V_En_Val1_1_1_y(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Py + 30),
					(ch_Teki1_1_V_En_Val1_1_1_x(Kazu0, Kazu1) + 5) _
					- (ch_Jiki1_1_Px + 25))
				End If
			End If

			' Per-bullet counters and flags are zeroed so a reused slot starts fresh.
			ch_Teki1_1_V_En_Val1_1_1_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V_En_Val1_1_1_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V_En_Val1_1_1_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_V_En_Val1_1_1_bonbon_cnt(Kazu0, Kazu1) = 0
			' Setting active to 1 comes last, after every field is written.
			ch_Teki1_1_V_En_Val1_1_1_active(Kazu0, Kazu1) = 1
		End If
	End Sub
End Class
