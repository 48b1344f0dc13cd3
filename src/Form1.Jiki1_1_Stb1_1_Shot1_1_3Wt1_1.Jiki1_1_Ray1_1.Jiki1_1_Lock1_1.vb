' Runs per-enemy effects kept in shared Form1 arrays indexed by enemy slot: curling beams that
' start from an origin taken from ch_Jiki1_1_Px/Py and steer toward each enemy, bursts of
' particles thrown from an enemy, lock-on markers that add score while an enemy stays in view, and
' enemy spawning. Each Init method parks its slots at far-off sentinel coordinates and must run
' before the matching Move or Put method is called each frame. The beam update feeds the other
' parts. A segment hitting an enemy sets that enemy's RayShot particles back to 0 so they
' relaunch, and a landing beam sets ch_Teki1_1_BonBon, which blocks new lock-ons until PutTeki1_1
' clears it.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Math

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Parks every particle of every enemy slot (80 groups of 4) at (-2550, -3550) with zero
	''' velocity and Active 0, so none moves until its group's trigger flag is 1.
	''' </summary>
	Public Sub InitJiki1_1_Stb1_1_Shot1_1_3Wt1_1()
		Dim ti1_1 As Integer
		Dim n1_1 As Integer
		Dim c1 As Integer
		For ti1_1 = 0 To ch_Teki1_1_MAX
			For n1_1 = 0 To 79
				For c1 = 0 To 3
					ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Px(ti1_1, n1_1, c1) = -2550
					ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Py(ti1_1, n1_1, c1) = -3550
					ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Dx(ti1_1, n1_1, c1) = 0
					ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Dy(ti1_1, n1_1, c1) = 0
					ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Active(ti1_1, n1_1, c1) = 0
					ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Sxyct(ti1_1, n1_1, c1) = 0
				Next
			Next
		Next
	End Sub
	''' <summary>
	''' Per frame, launches and moves up to four particles per (enemy, group) pair. A group launches
	''' only while ch_Jiki1_1_Shot1_1_3Wt1_1_Stb is 1, and that flag is indexed (group, enemy), the
	''' reverse order of the particle arrays.
	''' </summary>
	Public Sub MoveJiki1_1_Stb1_1_Shot1_1_3Wt1_1()
		Dim ti1_1 As Integer
		Dim n1_1 As Integer
		Dim c1 As Integer
		Dim Dr_v As New Random
		For ti1_1 = 0 To ch_Teki1_1_MAX
			For n1_1 = 0 To 79
				For c1 = 0 To 3
					' Only inactive particles spawn, so a particle already in flight is not reset
					' while the flag stays 1. The spawn point is the enemy position + 15, the same
					' offset the beam aims at.
					If ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Active(ti1_1, n1_1, c1) = 0 And ch_Jiki1_1_Shot1_1_3Wt1_1_Stb(n1_1, ti1_1) = 1 Then
						ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Px(ti1_1, n1_1, c1) = ch_Teki1_1_Px(ti1_1) + 15
						ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Py(ti1_1, n1_1, c1) = ch_Teki1_1_Py(ti1_1) + 15
                        ' Next(20) gives 0 to 19, so the difference of two draws minus 4 spans -23
                        ' to 15, leaning negative; e.g. 3 - 12 - 4 = -13.
                        ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Dx(ti1_1, n1_1, c1) = Dr_v.Next(20) - Dr_v.Next(20) - 4
                        ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Dy(ti1_1, n1_1, c1) = Dr_v.Next(20) - Dr_v.Next(20) - 4
                        ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Active(ti1_1, n1_1, c1) = 1
						ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Sxyct(ti1_1, n1_1, c1) = 0
					End If
					If ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Active(ti1_1, n1_1, c1) = 1 Then
                        ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Px(ti1_1, n1_1, c1) += ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Dx(ti1_1, n1_1, c1)
                        ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Py(ti1_1, n1_1, c1) += ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Dy(ti1_1, n1_1, c1)
                        If ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Dx(ti1_1, n1_1, c1) = 0 Then ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Dx(ti1_1, n1_1, c1) = 0
						' A particle that drew a vertical speed of exactly 0 gets -20 here, after
						' this frame's move, so it starts moving vertically from the next frame.
						If ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Dy(ti1_1, n1_1, c1) = 0 Then ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Dy(ti1_1, n1_1, c1) = -20
						' Going 100 pixels past the WG1366 by HG768 area parks the particle and
						' clears its group's trigger flag. The group's other particles keep
						' flying, but none relaunch until the flag is 1 again.
						If ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Px(ti1_1, n1_1, c1) <= -100 Or ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Px(ti1_1, n1_1, c1) >= WG1366 + 100 Or ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Py(ti1_1, n1_1, c1) <= -100 Or ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Py(ti1_1, n1_1, c1) >= HG768 + 100 Then
							ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Px(ti1_1, n1_1, c1) = -2550
							ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Py(ti1_1, n1_1, c1) = -3550
							ch_Jiki1_1_Shot1_1_3Wt1_1_Stb(n1_1, ti1_1) = 0
							ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Active(ti1_1, n1_1, c1) = 0
						End If
					End If
				Next
			Next
		Next
	End Sub
	''' <summary>
	''' Resets 21 beam segments (0 to 20) per enemy slot plus the per-enemy beam state. Set_Active 0
	''' is what lets MoveJiki1_1_Ray1_1 arm a new beam, and in this file only this method returns an
	''' ended beam (Set_Active 2) to 0.
	''' </summary>
	Public Sub InitJiki1_1_Ray1_1()
		Dim ti1_1 As Integer
		Dim ti1_2 As Integer
		For ti1_1 = 0 To ch_Teki1_1_MAX
			For ti1_2 = 0 To 20
				sp_bl_1y_Ray2_ww1_x(ti1_1, ti1_2) = -2550
				sp_bl_1y_Ray2_ww1_y(ti1_1, ti1_2) = -3550
				sp_bl_1y_Ray2_ww1_active(ti1_1, ti1_2) = 0
				bl_Ray2_ww1_Dr(ti1_1, ti1_2) = 0
				bl_Ray2_ww1_Dr2(ti1_1, ti1_2) = 0
				bl_Ray2_ww1_D_Mt(ti1_1, ti1_2) = 0
				bl_Ray2_ww1_dx(ti1_1, ti1_2) = 0
				bl_Ray2_ww1_dy(ti1_1, ti1_2) = 0
				sp_bl_1y_Ray2_ww1_rot(ti1_1, ti1_2) = 0
				bl_Ray2_ww1_D_Mv(ti1_1, ti1_2) = 0
				bl_Ray2_ww1_stf(ti1_1, ti1_2) = 0
			Next
			bl_Ray2_ww1_Set_Active(ti1_1) = 0
			bl_Ray2_ww1_St(ti1_1) = 0
			bl_Ray2_ww1_On(ti1_1) = 0
			ch_jiki1_Ray2_ww1_x(ti1_1) = -2550
			ch_jiki1_Ray2_ww1_y(ti1_1) = -3550
			bl_Ray2_ww1_Suugi100(ti1_1) = 0
			bl_Ray2_ww1_Suugi100_2(ti1_1) = 0
		Next
	End Sub
	''' <summary>
	''' Each frame, arms, launches, steers and retires one beam per enemy slot 0 to 55.
	''' bl_Ray2_ww1_St is the beam clock: it counts up from a negative delay, and segment k launches
	''' on the frame St equals k.
	''' </summary>
	Public Sub MoveJiki1_1_Ray1_1()
		Dim ti1_1 As Integer
		Dim ti1_2 As Integer
		' With the laser off nothing advances, so beam clocks and segment positions freeze rather
		' than reset.
		If m_Laser_On <> 1 Then Exit Sub
		For ti1_1 = 0 To 55
			' A beam arms only when the enemy's Py is between 30 and Screen_Height + 1000, so an
			' enemy freshly spawned at Py -500 is not targeted until its Py reaches 30.
			If ch_Teki1_1_Py(ti1_1) >= 30 And ch_Teki1_1_Py(ti1_1) <= Screen_Height + 1000 Then
				If bl_Ray2_ww1_Set_Active(ti1_1) = 0 Then
					' Even slots start from ch_Jiki1_1_Px + 10 and odd slots from + 40, both at
					' ch_Jiki1_1_Py + 50. The two parities also turn in opposite directions later
					' on.
					If ti1_1 = 0 Or ti1_1 = 2 Or ti1_1 = 4 Or ti1_1 = 6 Or ti1_1 = 8 Or ti1_1 = 10 Or ti1_1 = 12 Or ti1_1 = 14 Or ti1_1 = 16 Or ti1_1 = 18 Or ti1_1 = 20 Or ti1_1 = 22 Or ti1_1 = 24 Or ti1_1 = 26 Or ti1_1 = 28 Or ti1_1 = 30 Or ti1_1 = 32 Or ti1_1 = 34 Or ti1_1 = 36 Or ti1_1 = 38 Or ti1_1 = 40 Or ti1_1 = 42 Or ti1_1 = 44 Or ti1_1 = 46 Or ti1_1 = 48 Or ti1_1 = 50 Or ti1_1 = 52 Or ti1_1 = 54 Then
						ch_jiki1_Ray2_ww1_x(ti1_1) = ch_Jiki1_1_Px + 10
						ch_jiki1_Ray2_ww1_y(ti1_1) = ch_Jiki1_1_Py + 50
					End If
					If ti1_1 = 1 Or ti1_1 = 3 Or ti1_1 = 5 Or ti1_1 = 7 Or ti1_1 = 9 Or ti1_1 = 11 Or ti1_1 = 13 Or ti1_1 = 15 Or ti1_1 = 17 Or ti1_1 = 19 Or ti1_1 = 21 Or ti1_1 = 23 Or ti1_1 = 25 Or ti1_1 = 27 Or ti1_1 = 29 Or ti1_1 = 31 Or ti1_1 = 33 Or ti1_1 = 35 Or ti1_1 = 37 Or ti1_1 = 39 Or ti1_1 = 41 Or ti1_1 = 43 Or ti1_1 = 45 Or ti1_1 = 47 Or ti1_1 = 49 Or ti1_1 = 51 Or ti1_1 = 53 Or ti1_1 = 55 Then
						ch_jiki1_Ray2_ww1_x(ti1_1) = ch_Jiki1_1_Px + 40
						ch_jiki1_Ray2_ww1_y(ti1_1) = ch_Jiki1_1_Py + 50
					End If
					' The value set here is a negative delay in frames before the first segment
					' launches. For example, slot 5 falls to the Else branch and gets -15, so its
					' segment 0 launches on the 15th increment. Slot 54 also gets -15 when
					' m_Back_No is outside 1 to 7.
					If ti1_1 >= 7 And ti1_1 <= 10 Or ti1_1 >= 11 And ti1_1 <= 14 Then
						bl_Ray2_ww1_St(ti1_1) = -6
					ElseIf ti1_1 >= 15 And ti1_1 <= 17 Then
						bl_Ray2_ww1_St(ti1_1) = -25
					ElseIf ti1_1 = 40 Or ti1_1 = 41 Then
						bl_Ray2_ww1_St(ti1_1) = -2
					ElseIf ti1_1 >= 51 And ti1_1 <= 53 Then
						bl_Ray2_ww1_St(ti1_1) = -25
					ElseIf ti1_1 = 54 And (m_Back_No >= 1 And m_Back_No <= 6) Then
						bl_Ray2_ww1_St(ti1_1) = -250
					ElseIf ti1_1 = 54 And m_Back_No = 7 Then
						bl_Ray2_ww1_St(ti1_1) = -1250
					ElseIf ti1_1 = 55 Then
						bl_Ray2_ww1_St(ti1_1) = -600
					Else
						bl_Ray2_ww1_St(ti1_1) = -15
					End If
					' Set_Active 1 keeps this arming block from restarting the delay on later
					' frames.
					bl_Ray2_ww1_Set_Active(ti1_1) = 1
				End If
			End If
		Next
		For ti1_1 = 0 To 55
			If bl_Ray2_ww1_Set_Active(ti1_1) = 1 Then
				' The clock advances only while the beam is in state 1. After a landing or exit it
				' is set to -1000 with state 2, so it never counts again.
				bl_Ray2_ww1_St(ti1_1) += 1
				' When the delay runs out, the origin is re-read from the current
				' ch_Jiki1_1_Px/Py, and segments 0 to 19 are all stacked at origin + 1.
				If bl_Ray2_ww1_St(ti1_1) = 0 Then
					If ti1_1 = 0 Or ti1_1 = 2 Or ti1_1 = 4 Or ti1_1 = 6 Or ti1_1 = 8 Or ti1_1 = 10 Or ti1_1 = 12 Or ti1_1 = 14 Or ti1_1 = 16 Or ti1_1 = 18 Or ti1_1 = 20 Or ti1_1 = 22 Or ti1_1 = 24 Or ti1_1 = 26 Or ti1_1 = 28 Or ti1_1 = 30 Or ti1_1 = 32 Or ti1_1 = 34 Or ti1_1 = 36 Or ti1_1 = 38 Or ti1_1 = 40 Or ti1_1 = 42 Or ti1_1 = 44 Or ti1_1 = 46 Or ti1_1 = 48 Or ti1_1 = 50 Or ti1_1 = 52 Or ti1_1 = 54 Then
						ch_jiki1_Ray2_ww1_x(ti1_1) = ch_Jiki1_1_Px + 10
						ch_jiki1_Ray2_ww1_y(ti1_1) = ch_Jiki1_1_Py + 50
					End If
					If ti1_1 = 1 Or ti1_1 = 3 Or ti1_1 = 5 Or ti1_1 = 7 Or ti1_1 = 9 Or ti1_1 = 11 Or ti1_1 = 13 Or ti1_1 = 15 Or ti1_1 = 17 Or ti1_1 = 19 Or ti1_1 = 21 Or ti1_1 = 23 Or ti1_1 = 25 Or ti1_1 = 27 Or ti1_1 = 29 Or ti1_1 = 31 Or ti1_1 = 33 Or ti1_1 = 35 Or ti1_1 = 37 Or ti1_1 = 39 Or ti1_1 = 41 Or ti1_1 = 43 Or ti1_1 = 45 Or ti1_1 = 47 Or ti1_1 = 49 Or ti1_1 = 51 Or ti1_1 = 53 Or ti1_1 = 55 Then
						ch_jiki1_Ray2_ww1_x(ti1_1) = ch_Jiki1_1_Px + 40
						ch_jiki1_Ray2_ww1_y(ti1_1) = ch_Jiki1_1_Py + 50
					End If
					For ti1_2 = 0 To 19
						sp_bl_1y_Ray2_ww1_x(ti1_1, ti1_2) = ch_jiki1_Ray2_ww1_x(ti1_1) + 1
						sp_bl_1y_Ray2_ww1_y(ti1_1, ti1_2) = ch_jiki1_Ray2_ww1_y(ti1_1) + 1
					Next
				End If
				' While St is 0 to 20, one segment launches per frame: the one whose index equals
				' St. Dr starts at pi and Dr2 is the Atan2 angle from the segment to the enemy
				' position + 15, so the heading Dr + Dr2 first points directly away from the
				' enemy.
				If bl_Ray2_ww1_St(ti1_1) >= 0 And bl_Ray2_ww1_St(ti1_1) <= 20 Then
					sp_bl_1y_Ray2_ww1_x(ti1_1, bl_Ray2_ww1_St(ti1_1)) = ch_jiki1_Ray2_ww1_x(ti1_1) + 1
					sp_bl_1y_Ray2_ww1_y(ti1_1, bl_Ray2_ww1_St(ti1_1)) = ch_jiki1_Ray2_ww1_y(ti1_1) + 1
					bl_Ray2_ww1_Dr(ti1_1, bl_Ray2_ww1_St(ti1_1)) = 180.0# / 180 * System.Math.PI
					bl_Ray2_ww1_Dr2(ti1_1, bl_Ray2_ww1_St(ti1_1)) = System.Math.Atan2((ch_Teki1_1_Py(ti1_1) + 15) - sp_bl_1y_Ray2_ww1_y(ti1_1, bl_Ray2_ww1_St(ti1_1)), (ch_Teki1_1_Px(ti1_1) + 15) - sp_bl_1y_Ray2_ww1_x(ti1_1, bl_Ray2_ww1_St(ti1_1)))
					' D_Mt and rot hold that heading in degrees; e.g. an enemy straight along +x
					' gives Dr2 0 and rot 180.
					bl_Ray2_ww1_D_Mt(ti1_1, bl_Ray2_ww1_St(ti1_1)) = (bl_Ray2_ww1_Dr(ti1_1, bl_Ray2_ww1_St(ti1_1)) + bl_Ray2_ww1_Dr2(ti1_1, bl_Ray2_ww1_St(ti1_1))) * (180.0# / System.Math.PI)
					sp_bl_1y_Ray2_ww1_rot(ti1_1, bl_Ray2_ww1_St(ti1_1)) = bl_Ray2_ww1_D_Mt(ti1_1, bl_Ray2_ww1_St(ti1_1))
					bl_Ray2_ww1_dx(ti1_1, bl_Ray2_ww1_St(ti1_1)) = 0
					bl_Ray2_ww1_dy(ti1_1, bl_Ray2_ww1_St(ti1_1)) = 0
					bl_Ray2_ww1_D_Mv(ti1_1, bl_Ray2_ww1_St(ti1_1)) = 0
					bl_Ray2_ww1_stf(ti1_1, bl_Ray2_ww1_St(ti1_1)) = 1
					sp_bl_1y_Ray2_ww1_active(ti1_1, bl_Ray2_ww1_St(ti1_1)) = 1
				End If
			End If
		Next
		' Segment k steers in two phases keyed on the beam clock: a turning phase while St is k to
		' k + 20, then a homing phase from k + 21 on.
		For ti1_1 = 0 To 55
			For ti1_2 = 0 To 19
                If sp_bl_1y_Ray2_ww1_active(ti1_1, ti1_2) = 1 Then
                    ' Turning phase: Dr changes by 0.1208304866765305 rad per frame, subtracted
                    ' for odd slots and added for even ones, so the two parities curl in opposite
                    ' directions. The launch frame already counts, so after 21 frames Dr is pi
                    ' plus or minus about 2.537. Speed here is 10 in x and 13 in y.
                    If bl_Ray2_ww1_St(ti1_1) >= 0 + ti1_2 And bl_Ray2_ww1_St(ti1_1) <= 20 + ti1_2 Then
                        If ti1_1 = 1 Or ti1_1 = 3 Or ti1_1 = 5 Or ti1_1 = 7 Or ti1_1 = 9 Or ti1_1 = 11 Or ti1_1 = 13 Or ti1_1 = 15 Or ti1_1 = 17 Or ti1_1 = 19 Or ti1_1 = 21 Or ti1_1 = 23 Or ti1_1 = 25 Or ti1_1 = 27 Or ti1_1 = 29 Or ti1_1 = 31 Or ti1_1 = 33 Or ti1_1 = 35 Or ti1_1 = 37 Or ti1_1 = 39 Or ti1_1 = 41 Or ti1_1 = 43 Or ti1_1 = 45 Or ti1_1 = 47 Or ti1_1 = 49 Or ti1_1 = 51 Or ti1_1 = 53 Or ti1_1 = 55 Then
                            bl_Ray2_ww1_Dr(ti1_1, ti1_2) += -0.1208304866765305
                        End If
                        If ti1_1 = 0 Or ti1_1 = 2 Or ti1_1 = 4 Or ti1_1 = 6 Or ti1_1 = 8 Or ti1_1 = 10 Or ti1_1 = 12 Or ti1_1 = 14 Or ti1_1 = 16 Or ti1_1 = 18 Or ti1_1 = 20 Or ti1_1 = 22 Or ti1_1 = 24 Or ti1_1 = 26 Or ti1_1 = 28 Or ti1_1 = 30 Or ti1_1 = 32 Or ti1_1 = 34 Or ti1_1 = 36 Or ti1_1 = 38 Or ti1_1 = 40 Or ti1_1 = 42 Or ti1_1 = 44 Or ti1_1 = 46 Or ti1_1 = 48 Or ti1_1 = 50 Or ti1_1 = 52 Or ti1_1 = 54 Then
                            bl_Ray2_ww1_Dr(ti1_1, ti1_2) += 0.1208304866765305
                        End If

                        bl_Ray2_ww1_Dr2(ti1_1, ti1_2) = System.Math.Atan2((ch_Teki1_1_Py(ti1_1) + 15) - sp_bl_1y_Ray2_ww1_y(ti1_1, ti1_2), (ch_Teki1_1_Px(ti1_1) + 15) - sp_bl_1y_Ray2_ww1_x(ti1_1, ti1_2))
                        ' Only m_Back_No 1 to 10 set a velocity. For any other value dx and dy
                        ' keep their last values, which are 0 from launch, so the segment stays
                        ' where it is.
                        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                            bl_Ray2_ww1_dx(ti1_1, ti1_2) = 10 * System.Math.Cos(bl_Ray2_ww1_Dr(ti1_1, ti1_2) + bl_Ray2_ww1_Dr2(ti1_1, ti1_2))
                            bl_Ray2_ww1_dy(ti1_1, ti1_2) = 13 * System.Math.Sin(bl_Ray2_ww1_Dr(ti1_1, ti1_2) + bl_Ray2_ww1_Dr2(ti1_1, ti1_2))
                        End If
                        If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                            bl_Ray2_ww1_dx(ti1_1, ti1_2) = 10 * System.Math.Cos(bl_Ray2_ww1_Dr(ti1_1, ti1_2) + bl_Ray2_ww1_Dr2(ti1_1, ti1_2))
                            bl_Ray2_ww1_dy(ti1_1, ti1_2) = 13 * System.Math.Sin(bl_Ray2_ww1_Dr(ti1_1, ti1_2) + bl_Ray2_ww1_Dr2(ti1_1, ti1_2))
                        End If
                        sp_bl_1y_Ray2_ww1_x(ti1_1, ti1_2) = sp_bl_1y_Ray2_ww1_x(ti1_1, ti1_2) + bl_Ray2_ww1_dx(ti1_1, ti1_2)
                        sp_bl_1y_Ray2_ww1_y(ti1_1, ti1_2) = sp_bl_1y_Ray2_ww1_y(ti1_1, ti1_2) + bl_Ray2_ww1_dy(ti1_1, ti1_2)

                    End If
                    ' Homing phase: Dr no longer changes, so the offset left over from turning is
                    ' added to a freshly aimed Dr2 each frame. Speed rises to 18 in x and 23 in y,
                    ' rounded to whole numbers by CInt (halves go to even).
                    If bl_Ray2_ww1_St(ti1_1) >= 21 + ti1_2 Then
                        bl_Ray2_ww1_Dr2(ti1_1, ti1_2) = System.Math.Atan2((ch_Teki1_1_Py(ti1_1) + 15) - sp_bl_1y_Ray2_ww1_y(ti1_1, ti1_2), (ch_Teki1_1_Px(ti1_1) + 15) - sp_bl_1y_Ray2_ww1_x(ti1_1, ti1_2))
                        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                            bl_Ray2_ww1_dx(ti1_1, ti1_2) = CInt(18 * System.Math.Cos(bl_Ray2_ww1_Dr(ti1_1, ti1_2) + bl_Ray2_ww1_Dr2(ti1_1, ti1_2)))
                            bl_Ray2_ww1_dy(ti1_1, ti1_2) = CInt(23 * System.Math.Sin(bl_Ray2_ww1_Dr(ti1_1, ti1_2) + bl_Ray2_ww1_Dr2(ti1_1, ti1_2)))
                        End If
                        If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                            bl_Ray2_ww1_dx(ti1_1, ti1_2) = CInt(18 * System.Math.Cos(bl_Ray2_ww1_Dr(ti1_1, ti1_2) + bl_Ray2_ww1_Dr2(ti1_1, ti1_2)))
                            bl_Ray2_ww1_dy(ti1_1, ti1_2) = CInt(23 * System.Math.Sin(bl_Ray2_ww1_Dr(ti1_1, ti1_2) + bl_Ray2_ww1_Dr2(ti1_1, ti1_2)))
                        End If
                        sp_bl_1y_Ray2_ww1_x(ti1_1, ti1_2) = sp_bl_1y_Ray2_ww1_x(ti1_1, ti1_2) + bl_Ray2_ww1_dx(ti1_1, ti1_2)
                        sp_bl_1y_Ray2_ww1_y(ti1_1, ti1_2) = sp_bl_1y_Ray2_ww1_y(ti1_1, ti1_2) + bl_Ray2_ww1_dy(ti1_1, ti1_2)
                    End If

                    ' Only segments 1 to 16 are tested for hits and exits here, so this method
                    ' never stops segments 0, 17 or 18. They stop moving once the clock is set to
                    ' -1000.
                    If ti1_2 >= 1 And ti1_2 <= 16 Then
                        ' A hit is a segment strictly inside a box around the enemy position + 15,
                        ' from -9 to +10 in x and -9 to +20 in y. The segment stops, and the 8
                        ' RayShot particles for this (enemy, segment) are set to 0 so
                        ' MoveJiki1_1_Stb1_1_RayShot1_1 relaunches them from the enemy.
                        If sp_bl_1y_Ray2_ww1_x(ti1_1, ti1_2) > ch_Teki1_1_Px(ti1_1) + 15 - 9 And sp_bl_1y_Ray2_ww1_x(ti1_1, ti1_2) < ch_Teki1_1_Px(ti1_1) + 15 + 10 And sp_bl_1y_Ray2_ww1_y(ti1_1, ti1_2) > ch_Teki1_1_Py(ti1_1) + 15 - 9 And sp_bl_1y_Ray2_ww1_y(ti1_1, ti1_2) < ch_Teki1_1_Py(ti1_1) + 15 + 20 Then
                            sp_bl_1y_Ray2_ww1_active(ti1_1, ti1_2) = 2
                            Dim ti1_3 As Integer
                            For ti1_3 = 0 To 7
                                ch_Jiki1_1_Stb1_1_RayShot1_1_Active(ti1_1, ti1_2, ti1_3) = 0
                            Next
                            sp_bl_1y_Ray2_ww1_rot(ti1_1, ti1_2) = 0
                            ' The beam lands only if segment 16 lies in the wider box (-20 to +20
                            ' in x, -15 to +20 in y). Then BonBon is set, and state 2 with clock
                            ' -1000 ends the beam. No window k to k + 20, or k + 21 onward,
                            ' contains -1000, so every remaining segment also stops moving.
                            If sp_bl_1y_Ray2_ww1_x(ti1_1, 16) > ch_Teki1_1_Px(ti1_1) + 15 - 20 And sp_bl_1y_Ray2_ww1_x(ti1_1, 16) < ch_Teki1_1_Px(ti1_1) + 15 + 20 And sp_bl_1y_Ray2_ww1_y(ti1_1, 16) > ch_Teki1_1_Py(ti1_1) + 15 - 15 And sp_bl_1y_Ray2_ww1_y(ti1_1, 16) < ch_Teki1_1_Py(ti1_1) + 15 + 20 Then
                                ch_Teki1_1_BonBon(ti1_1) = 1
                                sp_bl_1y_Ray2_ww1_active(ti1_1, 16) = 2
                                bl_Ray2_ww1_Set_Active(ti1_1) = 2
                                bl_Ray2_ww1_St(ti1_1) = -1000
                                sp_bl_1y_Ray2_ww1_rot(ti1_1, 20) = 0
                            End If
                        End If
                        ' Being more than 800 pixels past any screen edge stops this segment.
                        If sp_bl_1y_Ray2_ww1_x(ti1_1, ti1_2) > Screen_Width + 800 Or sp_bl_1y_Ray2_ww1_x(ti1_1, ti1_2) < -800 Or sp_bl_1y_Ray2_ww1_y(ti1_1, ti1_2) > Screen_Height + 800 Or sp_bl_1y_Ray2_ww1_y(ti1_1, ti1_2) < -800 Then
                            sp_bl_1y_Ray2_ww1_active(ti1_1, ti1_2) = 2
                            sp_bl_1y_Ray2_ww1_rot(ti1_1, ti1_2) = 0
                            ' The whole beam ends only once the segment at index 19 is out of
                            ' bounds as well.
                            If sp_bl_1y_Ray2_ww1_x(ti1_1, 19) > Screen_Width + 800 Or sp_bl_1y_Ray2_ww1_x(ti1_1, 19) < -800 Or sp_bl_1y_Ray2_ww1_y(ti1_1, 19) > Screen_Height + 800 Or sp_bl_1y_Ray2_ww1_y(ti1_1, 19) < -800 Then
                                sp_bl_1y_Ray2_ww1_active(ti1_1, 19) = 2
                                bl_Ray2_ww1_Set_Active(ti1_1) = 2
                                bl_Ray2_ww1_St(ti1_1) = -1000
                                sp_bl_1y_Ray2_ww1_rot(ti1_1, 20) = 0
                            End If
                        End If
                    End If

                End If
            Next
		Next
	End Sub
	''' <summary>
	''' Parks 22 groups of 8 particles per enemy slot with Active 0. Since 0 is the launch state in
	''' MoveJiki1_1_Stb1_1_RayShot1_1, all of them launch on its first call after this reset.
	''' </summary>
	Public Sub InitJiki1_1_Stb1_1_RayShot1_1()
		Dim ti1_1 As Integer
		Dim n1_1 As Integer
		Dim c1 As Integer
		For ti1_1 = 0 To ch_Teki1_1_MAX
			For n1_1 = 0 To 21
				For c1 = 0 To 7
					ch_Jiki1_1_Stb1_1_RayShot1_1_Px(ti1_1, n1_1, c1) = -2550
					ch_Jiki1_1_Stb1_1_RayShot1_1_Py(ti1_1, n1_1, c1) = -3550
					ch_Jiki1_1_Stb1_1_RayShot1_1_Dx(ti1_1, n1_1, c1) = 0
					ch_Jiki1_1_Stb1_1_RayShot1_1_Dy(ti1_1, n1_1, c1) = 0
					ch_Jiki1_1_Stb1_1_RayShot1_1_Active(ti1_1, n1_1, c1) = 0
					ch_Jiki1_1_Stb1_1_RayShot1_1_Sxyct(ti1_1, n1_1, c1) = 0
				Next
			Next
		Next
	End Sub
	''' <summary>
	''' Active cycles through 0 (launch now), 1 (in flight) and 2 (finished and parked). This method
	''' never turns a 2 back into 0; a beam hit in MoveJiki1_1_Ray1_1 does that.
	''' </summary>
	Public Sub MoveJiki1_1_Stb1_1_RayShot1_1()
		Dim ti1_1 As Integer
		Dim n1_1 As Integer
		Dim c1 As Integer
		Dim Dr_v As New Random
		For ti1_1 = 0 To 55
			For n1_1 = 0 To 21
				For c1 = 0 To 7
					If ch_Jiki1_1_Stb1_1_RayShot1_1_Active(ti1_1, n1_1, c1) = 0 Then
						' The launch point is the enemy position + 15 in x and + 25 in y, and each
						' axis speed spans -23 to 15, as for the Shot particles.
						ch_Jiki1_1_Stb1_1_RayShot1_1_Px(ti1_1, n1_1, c1) = ch_Teki1_1_Px(ti1_1) + 15
						ch_Jiki1_1_Stb1_1_RayShot1_1_Py(ti1_1, n1_1, c1) = ch_Teki1_1_Py(ti1_1) + 25
						ch_Jiki1_1_Stb1_1_RayShot1_1_Dx(ti1_1, n1_1, c1) = Dr_v.Next(20) - Dr_v.Next(20) - 4
						ch_Jiki1_1_Stb1_1_RayShot1_1_Dy(ti1_1, n1_1, c1) = Dr_v.Next(20) - Dr_v.Next(20) - 4
						ch_Jiki1_1_Stb1_1_RayShot1_1_Active(ti1_1, n1_1, c1) = 1
						ch_Jiki1_1_Stb1_1_RayShot1_1_Sxyct(ti1_1, n1_1, c1) = 0
					End If
					If ch_Jiki1_1_Stb1_1_RayShot1_1_Active(ti1_1, n1_1, c1) = 1 Then
                        ch_Jiki1_1_Stb1_1_RayShot1_1_Px(ti1_1, n1_1, c1) += ch_Jiki1_1_Stb1_1_RayShot1_1_Dx(ti1_1, n1_1, c1)
                        ch_Jiki1_1_Stb1_1_RayShot1_1_Py(ti1_1, n1_1, c1) += ch_Jiki1_1_Stb1_1_RayShot1_1_Dy(ti1_1, n1_1, c1)
                        ' Any x speed from -4 to 0 becomes -20 after this frame's move; e.g. 7 - 9
                        ' - 4 = -6 is kept, while 2 - 2 - 4 = -4 is replaced.
                        If ch_Jiki1_1_Stb1_1_RayShot1_1_Dx(ti1_1, n1_1, c1) >= -4 And ch_Jiki1_1_Stb1_1_RayShot1_1_Dx(ti1_1, n1_1, c1) <= 0 Then ch_Jiki1_1_Stb1_1_RayShot1_1_Dx(ti1_1, n1_1, c1) = -20
						If ch_Jiki1_1_Stb1_1_RayShot1_1_Dy(ti1_1, n1_1, c1) = 0 Then ch_Jiki1_1_Stb1_1_RayShot1_1_Dy(ti1_1, n1_1, c1) = 0
						' The exit bounds here use Screen_Width and Screen_Height with a 100 pixel
						' margin. A particle that leaves ends in state 2, not 0, so it stays
						' parked.
						If ch_Jiki1_1_Stb1_1_RayShot1_1_Px(ti1_1, n1_1, c1) <= -100 Or ch_Jiki1_1_Stb1_1_RayShot1_1_Px(ti1_1, n1_1, c1) >= Screen_Width + 100 Or ch_Jiki1_1_Stb1_1_RayShot1_1_Py(ti1_1, n1_1, c1) <= -100 Or ch_Jiki1_1_Stb1_1_RayShot1_1_Py(ti1_1, n1_1, c1) >= Screen_Height + 100 Then
							ch_Jiki1_1_Stb1_1_RayShot1_1_Px(ti1_1, n1_1, c1) = -2550
							ch_Jiki1_1_Stb1_1_RayShot1_1_Py(ti1_1, n1_1, c1) = -3550
							ch_Jiki1_1_Stb1_1_RayShot1_1_Active(ti1_1, n1_1, c1) = 2
						End If
					End If
				Next
			Next
		Next
	End Sub
	''' <summary>
	''' Parks each lock marker at (-5550, 5550) with its counters cleared; Active 0 lets
	''' PutJiki1_1_Lock1_1 place a new lock.
	''' </summary>
	Public Sub InitJiki1_1_Lock1_1()
		Dim ti1_1 As Integer
		For ti1_1 = 0 To ch_Teki1_1_MAX
			ch_Jiki1_1_Lock1_1_x(ti1_1) = -5550
			ch_Jiki1_1_Lock1_1_y(ti1_1) = 5550
			ch_Jiki1_1_Lock1_1_cnt(ti1_1) = 0
			ch_Jiki1_1_Lock1_1_cn(ti1_1) = 0
			ch_Jiki1_1_Lock1_1_Active(ti1_1) = 0
		Next
	End Sub
	''' <summary>
	''' Per frame, keeps a marker on each enemy whose position + 15 lies within x 0 to Screen_Width
	''' - 30 and y 30 to Screen_Height + 72, and drops it as soon as the enemy leaves that area.
	''' </summary>
	Public Sub PutJiki1_1_Lock1_1()
		Dim ti1_1 As Integer
		For ti1_1 = 0 To ch_Teki1_1_MAX
			If ch_Teki1_1_Px(ti1_1) + 15 >= 0 And ch_Teki1_1_Px(ti1_1) + 15 <= Screen_Width - 30 And ch_Teki1_1_Py(ti1_1) + 15 >= 30 And ch_Teki1_1_Py(ti1_1) + 15 <= Screen_Height + 72 Then
				' A new lock needs BonBon 0, so an enemy a beam has landed on is not locked again.
				' A lock already active when BonBon was set keeps running.
				If ch_Jiki1_1_Lock1_1_Active(ti1_1) = 0 And ch_Teki1_1_BonBon(ti1_1) = 0 Then
					ch_Jiki1_1_Lock1_1_x(ti1_1) = ch_Teki1_1_Px(ti1_1) + 15
					ch_Jiki1_1_Lock1_1_y(ti1_1) = ch_Teki1_1_Py(ti1_1) + 15
					ch_Jiki1_1_Lock1_1_cnt(ti1_1) = 0
					ch_Jiki1_1_Lock1_1_cn(ti1_1) = 0
					ch_Jiki1_1_Lock1_1_Active(ti1_1) = 1
				End If
				If ch_Jiki1_1_Lock1_1_Active(ti1_1) = 1 Then
					ch_Jiki1_1_Lock1_1_x(ti1_1) = ch_Teki1_1_Px(ti1_1) + 15
					ch_Jiki1_1_Lock1_1_y(ti1_1) = ch_Teki1_1_Py(ti1_1) + 15
					' cnt counts frames up to 20 and then sticks at 21, and cn follows it to 20.
					' On the 20th frame cnt goes from 19 to 20, cn reaches 20, and the score check
					' below passes.
					If ch_Jiki1_1_Lock1_1_cnt(ti1_1) >= 0 And ch_Jiki1_1_Lock1_1_cnt(ti1_1) <= 20 Then
						ch_Jiki1_1_Lock1_1_cnt(ti1_1) += 1
					End If
					If ch_Jiki1_1_Lock1_1_cnt(ti1_1) >= 0 And ch_Jiki1_1_Lock1_1_cnt(ti1_1) <= 20 Then
						ch_Jiki1_1_Lock1_1_cn(ti1_1) += 1
					End If
					' Because cnt stays at 21, this check passes on every later frame too, so
					' score rises by 2 + slot for each frame the lock stays. For example, slot 3
					' adds 5 per frame from the 20th frame on.
					If ch_Jiki1_1_Lock1_1_cnt(ti1_1) >= 20 Then
						m_Score += 2 + ti1_1
						ch_Jiki1_1_Lock1_1_cnt(ti1_1) = 21
					End If
				End If

			Else
				' Outside the area the marker is parked and freed. cnt and cn are left as they are
				' here and are zeroed when a new lock is placed.
				ch_Jiki1_1_Lock1_1_x(ti1_1) = -5550
				ch_Jiki1_1_Lock1_1_y(ti1_1) = 5550
				ch_Jiki1_1_Lock1_1_Active(ti1_1) = 0
			End If
		Next
	End Sub
    ''' <summary>
    ''' Spawns an enemy into slot ti1_1 only if that slot's Active is 0; an active slot is left
    ''' untouched.
    ''' </summary>
    Public Sub PutTeki1_1(ByVal ti1_1 As Integer, ByVal ADD_DX As Integer, ByVal ADD_DY As Integer)
		' Static keeps one generator across all calls, so successive spawns draw from one
		' continuing random sequence.
		Static Px_v As New Random
		If ch_Teki1_1_Active(ti1_1) = 0 Then

            ' Random.Next(max) returns 0 to max − 1 and throws if Screen_Width − 30 is negative.
            ch_Teki1_1_Px(ti1_1) = Px_v.Next(Screen_Width - 30)
            ' Starting at Py -500 keeps the enemy outside the beam and lock ranges, which begin
            ' near Py 30, until its Py grows into them.
            ch_Teki1_1_Py(ti1_1) = -500
            ch_Teki1_1_Dx(ti1_1) = ADD_DX
            ch_Teki1_1_Dy(ti1_1) = ADD_DY
            ch_Teki1_1_Mrt1_1(ti1_1) = 0
            ch_Teki1_1_Mr1_1(ti1_1) = 0
            ch_Teki1_1_Drt1_1(ti1_1) = 0
            ch_Teki1_1_Dr1_1(ti1_1) = 0
            ch_Teki1_1_Rt1_1(ti1_1) = 0
            ch_Teki1_1_Rot1_1(ti1_1) = 0
            ch_Teki1_1_Rt1_2(ti1_1) = 0
            ch_Teki1_1_Rot1_2(ti1_1) = 0
            ch_Teki1_1_Rt1_3(ti1_1) = 0
            ch_Teki1_1_Rot1_3(ti1_1) = 0
            ch_Teki1_1_Rt1_4(ti1_1) = 0
            ch_Teki1_1_Rt1_5(ti1_1) = 0
            ch_Teki1_1_Rt1_6(ti1_1) = 0
            ch_Teki1_1_Rt1_7(ti1_1) = 0
            ch_Teki1_1_Rt1_8(ti1_1) = 0
            ch_Teki1_1_Sxyt1_1(ti1_1) = 0
            ch_Teki1_1_Sx1_1(ti1_1) = 0
            ch_Teki1_1_Sx1_2(ti1_1) = 0
            ch_Teki1_1_Sy1_1(ti1_1) = 0
            ch_Teki1_1_Sy1_2(ti1_1) = 0
            ch_Teki1_1_BkfCt1_1(ti1_1) = 0
            ch_Teki1_1_BkfCnt1_1(ti1_1) = 0
            ch_Teki1_1_Acnt1_1(ti1_1) = 0
            ch_Teki1_1_Acn1_1(ti1_1) = 0
            ' Clearing BonBon lets PutJiki1_1_Lock1_1 place a lock on this slot again.
            ch_Teki1_1_BonBon(ti1_1) = 0
            ch_Teki1_1_BonBon_Cnt(ti1_1) = 0
            ch_Teki1_1_Active(ti1_1) = 1

		End If
	End Sub
End Class
