' Drives a small curved beam fired by each of 56 enemies, each beam made of up to 20 segments
' launched one per frame from a point beside the enemy. An enemy is armed once it is at least 30
' down the screen. It then waits out a countdown in St and launches segments while St runs from 0
' to 20. Each segment first curves quickly relative to a far point below mid-screen, then turns
' more slowly at a higher speed. Set_Active tracks each enemy's beam (0 ready, 1 firing, 2
' finished), and St is the frame counter that the per-segment phases compare against.
Option Strict Off
Option Explicit On

Imports System.Math
Imports VB = Microsoft.VisualBasic

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	'   敵キャラクタ                                           
	'   敵１−１ 小ビームの定義                                 

	Public Sub MoveTeki1_1_Ray0_0()
		Dim I As Integer
		Dim J As Integer
		Dim K As Integer
		' Nothing spawns or moves unless m_Laser_On is exactly 1, so existing segments stay where
		' they are for that call.
		If m_Laser_On <> 1 Then Exit Sub
		' New beams are armed and launched only for these backgrounds; 8 and 10 skip this block,
		' but the motion loop below still runs.
		If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 3 Or m_Back_No = 4 Or m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7 Or m_Back_No = 9 Then
			For I = 0 To 55
				' Arming needs Set_Active = 0, so an enemy whose beam is running (1) or finished
				' (2) is not rearmed here.
				If ch_Teki1_1_Py(I) >= 0 + 30 And bl_Teki1_1_Ray0_0_ww0_0_Set_Active(I) = 0 Then
					' Even-indexed enemies emit 5 left of Px and odd ones 35 right of it, both 5
					' above Py; for example, an odd enemy at (100, 200) gets origin (135, 195).
					If I = 0 Or I = 2 Or I = 4 Or I = 6 Or I = 8 Or I = 10 Or I = 12 Or I = 14 Or I = 16 Or I = 18 Or I = 20 Or I = 22 Or I = 24 Or I = 26 Or I = 28 Or I = 30 Or I = 32 Or I = 34 Or I = 36 Or I = 38 Or I = 40 Or I = 42 Or I = 44 Or I = 46 Or I = 48 Or I = 50 Or I = 52 Or I = 54 Then
						ch_Teki1_1_Ray0_0_ww0_0_x(I) = ch_Teki1_1_Px(I) - 5
						ch_Teki1_1_Ray0_0_ww0_0_y(I) = ch_Teki1_1_Py(I) - 5
					End If
					If I = 1 Or I = 3 Or I = 5 Or I = 7 Or I = 9 Or I = 11 Or I = 13 Or I = 15 Or I = 17 Or I = 19 Or I = 21 Or I = 23 Or I = 25 Or I = 27 Or I = 29 Or I = 31 Or I = 33 Or I = 35 Or I = 37 Or I = 39 Or I = 41 Or I = 43 Or I = 45 Or I = 47 Or I = 49 Or I = 51 Or I = 53 Or I = 55 Then
						ch_Teki1_1_Ray0_0_ww0_0_x(I) = ch_Teki1_1_Px(I) + 35
						ch_Teki1_1_Ray0_0_ww0_0_y(I) = ch_Teki1_1_Py(I) - 5
					End If
					' The negative St is a delay before the first segment: -25 reaches 0 on the
					' 25th call, and -45 on the 45th. Enemy 55 uses the longer delay only while
					' m_GameTime is within 3030 to 3800.
					If I = 40 Or I = 41 Then
						bl_Teki1_1_Ray0_0_ww0_0_St(I) = -45
					ElseIf I >= 51 And I <= 54 Then 
						bl_Teki1_1_Ray0_0_ww0_0_St(I) = -25
					ElseIf I = 55 And (m_GameTime >= 3030 And m_GameTime <= 3800) Then 
						bl_Teki1_1_Ray0_0_ww0_0_St(I) = -45
					Else
						bl_Teki1_1_Ray0_0_ww0_0_St(I) = -25
					End If
					bl_Teki1_1_Ray0_0_ww0_0_Set_Active(I) = 1
				End If
			Next I
			For J = 0 To 55
				If bl_Teki1_1_Ray0_0_ww0_0_Set_Active(J) = 1 Then
					' St advances once per call for every firing enemy and is the only clock the
					' segment phases below use.
					bl_Teki1_1_Ray0_0_ww0_0_St(J) = bl_Teki1_1_Ray0_0_ww0_0_St(J) + 1
					' When the countdown hits 0, the origin is refreshed from the enemy's current
					' position and all 20 segments are stacked there. Segments launched later
					' therefore start from this fixed point rather than following the enemy.
					If bl_Teki1_1_Ray0_0_ww0_0_St(J) = 0 Then
						If J = 0 Or J = 2 Or J = 4 Or J = 6 Or J = 8 Or J = 10 Or J = 12 Or J = 14 Or J = 16 Or J = 18 Or J = 20 Or J = 22 Or J = 24 Or J = 26 Or J = 28 Or J = 30 Or J = 32 Or J = 34 Or J = 36 Or J = 38 Or J = 40 Or J = 42 Or J = 44 Or J = 46 Or J = 48 Or J = 50 Or J = 52 Or J = 54 Then
							ch_Teki1_1_Ray0_0_ww0_0_x(J) = ch_Teki1_1_Px(J) - 5
							ch_Teki1_1_Ray0_0_ww0_0_y(J) = ch_Teki1_1_Py(J) - 5
						End If
						If J = 1 Or J = 3 Or J = 5 Or J = 7 Or J = 9 Or J = 11 Or J = 13 Or J = 15 Or J = 17 Or J = 19 Or J = 21 Or J = 23 Or J = 25 Or J = 27 Or J = 29 Or J = 31 Or J = 33 Or J = 35 Or J = 37 Or J = 39 Or J = 41 Or J = 43 Or J = 45 Or J = 47 Or J = 49 Or J = 51 Or J = 53 Or J = 55 Then
							ch_Teki1_1_Ray0_0_ww0_0_x(J) = ch_Teki1_1_Px(J) + 35
							ch_Teki1_1_Ray0_0_ww0_0_y(J) = ch_Teki1_1_Py(J) - 5
						End If
						For K = 0 To 19
							sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(J, K) = ch_Teki1_1_Ray0_0_ww0_0_x(J) + 1
							sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(J, K) = ch_Teki1_1_Ray0_0_ww0_0_y(J) + 1
						Next K
					End If
					' Segment number St is launched this frame, so segment 0 leaves at St = 0,
					' segment 1 at St = 1, and so on. stf and active then mark it as live.
					If bl_Teki1_1_Ray0_0_ww0_0_St(J) >= 0 And bl_Teki1_1_Ray0_0_ww0_0_St(J) <= 0 + 20 Then
						sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(J, bl_Teki1_1_Ray0_0_ww0_0_St(J)) = ch_Teki1_1_Ray0_0_ww0_0_x(J) + 1
						sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(J, bl_Teki1_1_Ray0_0_ww0_0_St(J)) = ch_Teki1_1_Ray0_0_ww0_0_y(J) + 1
						bl_Teki1_1_Ray0_0_ww0_0_Dr(J, bl_Teki1_1_Ray0_0_ww0_0_St(J)) = PI
						' Dr2 is the heading from the segment toward a point far below the middle
						' of the screen (Screen_Width / 2, Screen_Height + 3500). Dr starts at PI, so the first
						' heading Dr + Dr2 points the opposite way, away from that point.
						bl_Teki1_1_Ray0_0_ww0_0_Dr2(J, bl_Teki1_1_Ray0_0_ww0_0_St(J)) = Atan2((Screen_Height + 3500) - sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(J, bl_Teki1_1_Ray0_0_ww0_0_St(J)), Screen_Width / 2 - sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(J, bl_Teki1_1_Ray0_0_ww0_0_St(J)))
						' Multiplying by 180/PI turns the radian heading into degrees for rot.
						bl_Teki1_1_Ray0_0_ww0_0_D_Mt(J, bl_Teki1_1_Ray0_0_ww0_0_St(J)) = (bl_Teki1_1_Ray0_0_ww0_0_Dr(J, bl_Teki1_1_Ray0_0_ww0_0_St(J)) + bl_Teki1_1_Ray0_0_ww0_0_Dr2(J, bl_Teki1_1_Ray0_0_ww0_0_St(J))) * 57.29577951308232
						sp_bl_1y_Teki1_1_Ray0_0_ww0_0_rot(J, bl_Teki1_1_Ray0_0_ww0_0_St(J)) = bl_Teki1_1_Ray0_0_ww0_0_D_Mt(J, bl_Teki1_1_Ray0_0_ww0_0_St(J))
						bl_Teki1_1_Ray0_0_ww0_0_dx(J, bl_Teki1_1_Ray0_0_ww0_0_St(J)) = 0
						bl_Teki1_1_Ray0_0_ww0_0_dy(J, bl_Teki1_1_Ray0_0_ww0_0_St(J)) = 0
						bl_Teki1_1_Ray0_0_ww0_0_D_Mv(J, bl_Teki1_1_Ray0_0_ww0_0_St(J)) = 0
						bl_Teki1_1_Ray0_0_ww0_0_stf(J, bl_Teki1_1_Ray0_0_ww0_0_St(J)) = 1
						sp_bl_1y_Teki1_1_Ray0_0_ww0_0_active(J, bl_Teki1_1_Ray0_0_ww0_0_St(J)) = 1
					End If
				End If
			Next J
		End If
		'ウエーブ１（Teki1_1_ray0_0） 
		For I = 0 To 55
			' Only segments 0 to 19 are moved here. A segment launched this frame also moves in
			' this same call, because its St window starts at J.
			For J = 0 To 0 + 19
				If sp_bl_1y_Teki1_1_Ray0_0_ww0_0_active(I, J) = 1 Then
					'ウエーブセット 
					If bl_Teki1_1_Ray0_0_ww0_0_St(I) >= 0 + J And bl_Teki1_1_Ray0_0_ww0_0_St(I) <= 20 + J Then
						If I = 1 Or I = 3 Or I = 5 Or I = 7 Or I = 9 Or I = 11 Or I = 13 Or I = 15 Or I = 17 Or I = 19 Or I = 21 Or I = 23 Or I = 25 Or I = 27 Or I = 29 Or I = 31 Or I = 33 Or I = 35 Or I = 37 Or I = 39 Or I = 41 Or I = 43 Or I = 45 Or I = 47 Or I = 49 Or I = 51 Or I = 53 Or I = 55 Then
							bl_Teki1_1_Ray0_0_ww0_0_Dr(I, J) = bl_Teki1_1_Ray0_0_ww0_0_Dr(I, J) + 0.14959965017094254
						End If
						If I = 0 Or I = 2 Or I = 4 Or I = 6 Or I = 8 Or I = 10 Or I = 12 Or I = 14 Or I = 16 Or I = 18 Or I = 20 Or I = 22 Or I = 24 Or I = 26 Or I = 28 Or I = 30 Or I = 32 Or I = 34 Or I = 36 Or I = 38 Or I = 40 Or I = 42 Or I = 44 Or I = 46 Or I = 48 Or I = 50 Or I = 52 Or I = 54 Then
							bl_Teki1_1_Ray0_0_ww0_0_Dr(I, J) = bl_Teki1_1_Ray0_0_ww0_0_Dr(I, J) + -0.14959965017094254
						End If
						'ウエーブSTOP 
						bl_Teki1_1_Ray0_0_ww0_0_Dr2(I, J) = Atan2((Screen_Height + 3500) - sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(I, J), Screen_Width / 2 - sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(I, J))
						bl_Teki1_1_Ray0_0_ww0_0_D_Mt(I, J) = (bl_Teki1_1_Ray0_0_ww0_0_Dr(I, J) + bl_Teki1_1_Ray0_0_ww0_0_Dr2(I, J)) * 57.29577951308232
						sp_bl_1y_Teki1_1_Ray0_0_ww0_0_rot(I, J) = bl_Teki1_1_Ray0_0_ww0_0_D_Mt(I, J)
						' Both background groups use the same step: 20 times the cosine across and
						' 18 times the sine down. For any other m_Back_No, dx and dy keep their
						' last values, which are 0 for a freshly launched segment.
						If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
							bl_Teki1_1_Ray0_0_ww0_0_dx(I, J) = 20 * Cos(bl_Teki1_1_Ray0_0_ww0_0_Dr(I, J) + bl_Teki1_1_Ray0_0_ww0_0_Dr2(I, J))
							bl_Teki1_1_Ray0_0_ww0_0_dy(I, J) = 18 * Sin(bl_Teki1_1_Ray0_0_ww0_0_Dr(I, J) + bl_Teki1_1_Ray0_0_ww0_0_Dr2(I, J))
						End If
						If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
							bl_Teki1_1_Ray0_0_ww0_0_dx(I, J) = 20 * Cos(bl_Teki1_1_Ray0_0_ww0_0_Dr(I, J) + bl_Teki1_1_Ray0_0_ww0_0_Dr2(I, J))
							bl_Teki1_1_Ray0_0_ww0_0_dy(I, J) = 18 * Sin(bl_Teki1_1_Ray0_0_ww0_0_Dr(I, J) + bl_Teki1_1_Ray0_0_ww0_0_Dr2(I, J))
						End If
						sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(I, J) += bl_Teki1_1_Ray0_0_ww0_0_dx(I, J)
						sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(I, J) += bl_Teki1_1_Ray0_0_ww0_0_dy(I, J)
					End If
					' The second phase starts once St passes J + 20. The turn slows to about 0.07
					' radians per frame and the step grows to 48 on both axes; for example,
					' segment 5 switches at St = 26.
					If bl_Teki1_1_Ray0_0_ww0_0_St(I) >= 21 + J Then
						If I = 1 Or I = 3 Or I = 5 Or I = 7 Or I = 9 Or I = 11 Or I = 13 Or I = 15 Or I = 17 Or I = 19 Or I = 21 Or I = 23 Or I = 25 Or I = 27 Or I = 29 Or I = 31 Or I = 33 Or I = 35 Or I = 37 Or I = 39 Or I = 41 Or I = 43 Or I = 45 Or I = 47 Or I = 49 Or I = 51 Or I = 53 Or I = 55 Then
							bl_Teki1_1_Ray0_0_ww0_0_Dr(I, J) = bl_Teki1_1_Ray0_0_ww0_0_Dr(I, J) + 0.06981317007977318
						End If
						If I = 0 Or I = 2 Or I = 4 Or I = 6 Or I = 8 Or I = 10 Or I = 12 Or I = 14 Or I = 16 Or I = 18 Or I = 20 Or I = 22 Or I = 24 Or I = 26 Or I = 28 Or I = 30 Or I = 32 Or I = 34 Or I = 36 Or I = 38 Or I = 40 Or I = 42 Or I = 44 Or I = 46 Or I = 48 Or I = 50 Or I = 52 Or I = 54 Then
							bl_Teki1_1_Ray0_0_ww0_0_Dr(I, J) = bl_Teki1_1_Ray0_0_ww0_0_Dr(I, J) + -0.06981317007977318
						End If
						'ウエーブSTOP 
						bl_Teki1_1_Ray0_0_ww0_0_Dr2(I, J) = Atan2((Screen_Height + 3500) - sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(I, J), Screen_Width / 2 - sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(I, J))
						bl_Teki1_1_Ray0_0_ww0_0_D_Mt(I, J) = (bl_Teki1_1_Ray0_0_ww0_0_Dr(I, J) + bl_Teki1_1_Ray0_0_ww0_0_Dr2(I, J)) * 57.29577951308232
						sp_bl_1y_Teki1_1_Ray0_0_ww0_0_rot(I, J) = bl_Teki1_1_Ray0_0_ww0_0_D_Mt(I, J)
						If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
							bl_Teki1_1_Ray0_0_ww0_0_dx(I, J) = 48 * Cos(bl_Teki1_1_Ray0_0_ww0_0_Dr(I, J) + bl_Teki1_1_Ray0_0_ww0_0_Dr2(I, J))
							bl_Teki1_1_Ray0_0_ww0_0_dy(I, J) = 48 * Sin(bl_Teki1_1_Ray0_0_ww0_0_Dr(I, J) + bl_Teki1_1_Ray0_0_ww0_0_Dr2(I, J))
						End If
						If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
							bl_Teki1_1_Ray0_0_ww0_0_dx(I, J) = 48 * Cos(bl_Teki1_1_Ray0_0_ww0_0_Dr(I, J) + bl_Teki1_1_Ray0_0_ww0_0_Dr2(I, J))
							bl_Teki1_1_Ray0_0_ww0_0_dy(I, J) = 48 * Sin(bl_Teki1_1_Ray0_0_ww0_0_Dr(I, J) + bl_Teki1_1_Ray0_0_ww0_0_Dr2(I, J))
						End If
						sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(I, J) += bl_Teki1_1_Ray0_0_ww0_0_dx(I, J)
						sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(I, J) += bl_Teki1_1_Ray0_0_ww0_0_dy(I, J)
					End If
					' Only segments 1 to 16 are tested against bounds lying 1800 beyond each
					' screen edge. An escaped segment gets active = 2 and is no longer updated.
					If J >= 1 And J <= 0 + 16 Then
						If sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(I, J) > Screen_Width + 1800 Or sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(I, J) < -1800 Or sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(I, J) > Screen_Height + 1800 Or sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(I, J) < -1800 Then
							sp_bl_1y_Teki1_1_Ray0_0_ww0_0_active(I, J) = 2
							sp_bl_1y_Teki1_1_Ray0_0_ww0_0_rot(I, J) = 0
							' The beam ends only once segment 19 is also out. Set_Active = 2
							' blocks rearming, and St, held at -1000 and no longer incremented,
							' passes neither phase test, so any segments still marked 1 stay put.
							If sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(I, 0 + 19) > Screen_Width + 1800 Or sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(I, 0 + 19) < -1800 Or sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(I, 0 + 19) > Screen_Height + 1800 Or sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(I, 0 + 19) < -1800 Then
								sp_bl_1y_Teki1_1_Ray0_0_ww0_0_active(I, 0 + 19) = 2
								bl_Teki1_1_Ray0_0_ww0_0_Set_Active(I) = 2
								bl_Teki1_1_Ray0_0_ww0_0_St(I) = -1000
								sp_bl_1y_Teki1_1_Ray0_0_ww0_0_rot(I, 20) = 0
							End If
						End If
					End If
				End If
			Next J
		Next I
	End Sub
	''' <summary>
	''' Parks segments 0 to 20 of every enemy's Ray0_1 beam at (-2550, -3550), far off screen, and
	''' zeroes their headings, steps, rotations and flags, for enemies 0 through ch_Teki1_1_MAX.
	''' </summary>
	Public Sub InitTeki1_1_Ray0_1()
		Dim I As Integer
		Dim J As Integer
		'ウエーブ１ 
		For I = 0 To ch_Teki1_1_MAX
			For J = 0 To 0 + 20
				sp_bl_1y_Teki1_1_Ray0_1_ww0_0_x(I, J) = -2550
				sp_bl_1y_Teki1_1_Ray0_1_ww0_0_y(I, J) = -3550
				sp_bl_1y_Teki1_1_Ray0_1_ww0_0_active(I, J) = 0
				bl_Teki1_1_Ray0_1_ww0_0_Dr(I, J) = 0
				bl_Teki1_1_Ray0_1_ww0_0_Dr2(I, J) = 0
				bl_Teki1_1_Ray0_1_ww0_0_D_Mt(I, J) = 0
				bl_Teki1_1_Ray0_1_ww0_0_dx(I, J) = 0
				bl_Teki1_1_Ray0_1_ww0_0_dy(I, J) = 0
				sp_bl_1y_Teki1_1_Ray0_1_ww0_0_rot(I, J) = 0
				bl_Teki1_1_Ray0_1_ww0_0_D_Mv(I, J) = 0
				bl_Teki1_1_Ray0_1_ww0_0_stf(I, J) = 0
			Next J
			' Clears the per-enemy state, counter, On flag and both Suugi100 values, and parks the
			' emitter origin at the same off-screen point. In the Ray0_0 routine above, a
			' Set_Active of 0 is what permits arming.
			bl_Teki1_1_Ray0_1_ww0_0_Set_Active(I) = 0
			bl_Teki1_1_Ray0_1_ww0_0_St(I) = 0
			bl_Teki1_1_Ray0_1_ww0_0_On(I) = 0
			ch_Teki1_1_Ray0_1_ww0_0_x(I) = -2550
			ch_Teki1_1_Ray0_1_ww0_0_y(I) = -3550
			bl_Teki1_1_Ray0_1_ww0_0_Suugi100(I) = 0
			bl_Teki1_1_Ray0_1_ww0_0_Suugi100_2(I) = 0
		Next I
	End Sub
End Class
