' Drives trails of sprite segments for up to 56 sources indexed by i, each with lanes j up to
' ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX and 20 moving segment slots wj per lane. While m_Back_No is 8,
' an idle lane (Set_Active 0) is armed with a muzzle point beside its source and a negative
' countdown St. Each call then advances St, and from 0 to 20 it seeds one slot per call at the
' muzzle, so the segments leave one call apart. A separate pass runs on any background while
' m_Laser_On is 1: it turns and moves every active slot, and it retires the lane once slot 1 to 16
' leaves the screen margins. St is the shared clock that both times the seeding and picks each
' slot's motion phase.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	Public Sub MoveTeki1_1_Ray0_0_1()
		
		Dim i As Integer
		' j is an Object, so with Option Strict Off the comparisons, array indexing and arithmetic
		' such as 4 * j on it are resolved at run time; it still holds whole numbers from its For
		' loops.
		Dim j As Object
		Dim wj As Integer
		
		' Nothing moves or spawns unless m_Laser_On is 1. Only the arming and countdown block
		' below also needs m_Back_No 8; the movement pass at the end runs on any background.
		If (m_Laser_On = 1) Then
			If (m_Back_No = 8) Then
				
				For i = 0 To 55
					
					For j = 0 To ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX
						
						' Only lanes in state 0 are armed, and only once their source's Py has
						' reached 30. Set_Active 1 and 2 both block re-arming here.
						If (ch_Teki1_1_Py(i) >= 30 And bl_Teki1_1_Ray0_0_1_ww0_0_1_Set_Active(i, j) = 0) Then
							
							' Lanes 0 to 3 start 5 left of and 5 above the source's Px/Py, and
							' lanes 4 to 7 start 35 right of Px and 5 above Py. Odd i below takes
							' the same offsets, and lanes outside 0 to 7 keep the muzzle point
							' they already had.
							If (i = 0 Or i = 2 Or i = 4 Or i = 6 Or i = 8 Or i = 10 Or i = 12 Or i = 14 Or i = 16 Or i = 18 Or i = 20 Or i = 22 Or i = 24 Or i = 26 Or i = 28 Or i = 30 Or i = 32 Or i = 34 Or i = 36 Or i = 38 Or i = 40 Or i = 42 Or i = 44 Or i = 46 Or i = 48 Or i = 50 Or i = 52 Or i = 54) Then
								If (j >= 0 And j <= 3) Then
									ch_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j) = ch_Teki1_1_Px(i) - 5
									ch_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j) = ch_Teki1_1_Py(i) - 5
								End If
								If (j >= 4 And j <= 7) Then
									ch_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j) = ch_Teki1_1_Px(i) + 35
									ch_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j) = ch_Teki1_1_Py(i) - 5
								End If
								
								
							End If
							
							If (i = 1 Or i = 3 Or i = 5 Or i = 7 Or i = 9 Or i = 11 Or i = 13 Or i = 15 Or i = 17 Or i = 19 Or i = 21 Or i = 23 Or i = 25 Or i = 27 Or i = 29 Or i = 31 Or i = 33 Or i = 35 Or i = 37 Or i = 39 Or i = 41 Or i = 43 Or i = 45 Or i = 47 Or i = 49 Or i = 51 Or i = 53 Or i = 55) Then
								If (j >= 0 And j <= 3) Then
									ch_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j) = ch_Teki1_1_Px(i) - 5
									ch_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j) = ch_Teki1_1_Py(i) - 5
								End If
								If (j >= 4 And j <= 7) Then
									ch_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j) = ch_Teki1_1_Px(i) + 35
									ch_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j) = ch_Teki1_1_Py(i) - 5
								End If
								
								
							End If
							
							
							' The negative St is a delay in calls before seeding starts: -25 needs
							' 25 increments to reach 0, and -45 needs 45. Sources 40 and 41 always
							' wait 45, and source 55 waits 45 only while m_GameTime is from 3030
							' to 3800.
							If (i = 40 Or i = 41) Then
								bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j) = -45
							ElseIf ((i >= 51) And (i <= 54)) Then 
								bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j) = -25
							ElseIf ((i = 55) And (m_GameTime >= 3030 And m_GameTime <= 3800)) Then 
								bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j) = -45
							Else
								
								bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j) = -25
							End If
							
							' Set_Active 1 hands the lane to the countdown loop below, which
							' touches only lanes in this state.
							bl_Teki1_1_Ray0_0_1_ww0_0_1_Set_Active(i, j) = 1
							
						End If
					Next 
				Next 
				
				
				For i = 0 To 55
					
					For j = 0 To ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX
						If (bl_Teki1_1_Ray0_0_1_ww0_0_1_Set_Active(i, j) = 1) Then
							
							' St rises by one per call, and this is the only place it advances. A
							' lane parked at St 1000 with Set_Active 2 therefore never counts
							' again here.
							bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j) = bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j) + 1
							
							' At exactly 0 the muzzle point is re-read from the source's current
							' position, so a source that moved during the delay fires from where
							' it is now. All 20 slots are then placed on that point plus 1.
							If (bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j) = 0) Then
								
								
								If (i = 0 Or i = 2 Or i = 4 Or i = 6 Or i = 8 Or i = 10 Or i = 12 Or i = 14 Or i = 16 Or i = 18 Or i = 20 Or i = 22 Or i = 24 Or i = 26 Or i = 28 Or i = 30 Or i = 32 Or i = 34 Or i = 36 Or i = 38 Or i = 40 Or i = 42 Or i = 44 Or i = 46 Or i = 48 Or i = 50 Or i = 52 Or i = 54) Then
									If (j >= 0 And j <= 3) Then
										ch_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j) = ch_Teki1_1_Px(i) - 5
										ch_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j) = ch_Teki1_1_Py(i) - 5
									End If
									If (j >= 4 And j <= 7) Then
										ch_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j) = ch_Teki1_1_Px(i) + 35
										ch_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j) = ch_Teki1_1_Py(i) - 5
									End If
									
								End If
								
								If (i = 1 Or i = 3 Or i = 5 Or i = 7 Or i = 9 Or i = 11 Or i = 13 Or i = 15 Or i = 17 Or i = 19 Or i = 21 Or i = 23 Or i = 25 Or i = 27 Or i = 29 Or i = 31 Or i = 33 Or i = 35 Or i = 37 Or i = 39 Or i = 41 Or i = 43 Or i = 45 Or i = 47 Or i = 49 Or i = 51 Or i = 53 Or i = 55) Then
									If (j >= 0 And j <= 3) Then
										ch_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j) = ch_Teki1_1_Px(i) - 5
										ch_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j) = ch_Teki1_1_Py(i) - 5
									End If
									If (j >= 4 And j <= 7) Then
										ch_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j) = ch_Teki1_1_Px(i) + 35
										ch_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j) = ch_Teki1_1_Py(i) - 5
									End If
								End If
								
								For wj = 0 To 19
									sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j, wj) = ch_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j) + 1
									sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j, wj) = ch_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j) + 1
								Next 
								
							End If
							
							
							' While St is 0 to 20, the slot indexed by St is seeded, one per call:
							' slot 0 at St 0, slot 5 at St 5, up to slot 20. Each starts at rest
							' (dx and dy 0) with active 1, so the movement pass below picks it up
							' in this same call.
							If (((bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j) >= 0) And (bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j) <= 20))) Then
								
								
								sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j, bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j)) = ch_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j) + 1
								sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j, bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j)) = ch_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j) + 1
								' Dr starts at pi, which turns the heading half a circle away from
								' Dr2. Dr2 aims at the point centred across the field and 1500
								' below Screen_Height, so each segment first flies away from that point.
								bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j)) = Math.PI
								bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr2(i, j, bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j)) = System.Math.Atan2(Screen_Height + 1500 - sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j, bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j)), Screen_Width / 2 - sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j, bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j)))
								' D_Mt is the summed heading in degrees for the sprite rotation.
								' For example, an aim point straight below gives Dr2 = pi/2, so Dr
								' + Dr2 = 1.5 pi, or 270.
								bl_Teki1_1_Ray0_0_1_ww0_0_1_D_Mt(i, j, bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j)) = (bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j)) + bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr2(i, j, bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j))) * (180 / Math.PI)
								sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_rot(i, j, bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j)) = bl_Teki1_1_Ray0_0_1_ww0_0_1_D_Mt(i, j, bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j))
								bl_Teki1_1_Ray0_0_1_ww0_0_1_dx(i, j, bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j)) = 0
								bl_Teki1_1_Ray0_0_1_ww0_0_1_dy(i, j, bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j)) = 0
								bl_Teki1_1_Ray0_0_1_ww0_0_1_D_Mv(i, j, bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j)) = 0
								bl_Teki1_1_Ray0_0_1_ww0_0_1_stf(i, j, bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j)) = 1
								sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_active(i, j, bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j)) = 1
								
							End If
						End If
					Next 
				Next 
			End If
			
			
			' Each active slot is in one of two phases, picked by how far St has passed the slot's
			' own index wj, since slot wj was seeded when St equalled wj.
			For i = 0 To 55
				
				For j = 0 To ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX
					For wj = 0 To 19
						If (sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_active(i, j, wj) = 1) Then
							
							' In the first phase, the 21 calls with St from wj to wj + 20, Dr
							' turns by pi/21 per call, a full pi over the phase. It goes from pi
							' to 0 for lanes 0 to 3, or to 2 pi for lanes 4 to 7. The segment
							' swings from flying away from the aim point round to flying toward
							' it, curling in opposite senses for the two lane groups.
							If (((bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j) >= 0 + wj) And (bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j) <= 20 + wj))) Then
								
								If (i = 1 Or i = 3 Or i = 5 Or i = 7 Or i = 9 Or i = 11 Or i = 13 Or i = 15 Or i = 17 Or i = 19 Or i = 21 Or i = 23 Or i = 25 Or i = 27 Or i = 29 Or i = 31 Or i = 33 Or i = 35 Or i = 37 Or i = 39 Or i = 41 Or i = 43 Or i = 45 Or i = 47 Or i = 49 Or i = 51 Or i = 53 Or i = 55) Then
									If (j >= 0 And j <= 3) Then
										bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, wj) = bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, wj) + (-Math.PI / 21)
									End If
									If (j >= 4 And j <= 7) Then
										bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, wj) = bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, wj) + (Math.PI / 21)
									End If
								End If
								
								If (i = 0 Or i = 2 Or i = 4 Or i = 6 Or i = 8 Or i = 10 Or i = 12 Or i = 14 Or i = 16 Or i = 18 Or i = 20 Or i = 22 Or i = 24 Or i = 26 Or i = 28 Or i = 30 Or i = 32 Or i = 34 Or i = 36 Or i = 38 Or i = 40 Or i = 42 Or i = 44 Or i = 46 Or i = 48 Or i = 50 Or i = 52 Or i = 54) Then
									If (j >= 0 And j <= 3) Then
										bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, wj) = bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, wj) + (-Math.PI / 21)
									End If
									If (j >= 4 And j <= 7) Then
										bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, wj) = bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, wj) + (Math.PI / 21)
									End If
								End If
								
								' The aim point here is 3500 below Screen_Height rather than the
								' 1500 used at seeding, and it is recomputed each call from the
								' slot's current position.
								bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr2(i, j, wj) = System.Math.Atan2(Screen_Height + 3500 - sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j, wj), Screen_Width / 2 - sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j, wj))
								bl_Teki1_1_Ray0_0_1_ww0_0_1_D_Mt(i, j, wj) = (bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, wj) + bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr2(i, j, wj)) * (180 / Math.PI)
								sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_rot(i, j, wj) = bl_Teki1_1_Ray0_0_1_ww0_0_1_D_Mt(i, j, wj)
								
								' Speed grows with the lane: lane 0 or 4 steps with scale 20 in x
								' and 18 in y, and lane 3 or 7 with 44 and 42. On other
								' backgrounds dx and dy are not recomputed, so the slot keeps
								' stepping by its last values, which are zero if it was just
								' seeded.
								If (m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10) Then
									If (j >= 0 And j <= 3) Then
										bl_Teki1_1_Ray0_0_1_ww0_0_1_dx(i, j, wj) = 2 * (10 + 4 * j) * Math.Cos(bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, wj) + bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr2(i, j, wj))
										bl_Teki1_1_Ray0_0_1_ww0_0_1_dy(i, j, wj) = 2 * (9 + 4 * j) * Math.Sin(bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, wj) + bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr2(i, j, wj))
									End If
								End If
								
								If (m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10) Then
									If (j >= 4 And j <= 7) Then
										bl_Teki1_1_Ray0_0_1_ww0_0_1_dx(i, j, wj) = 2 * (10 + 4 * (j - 4)) * Math.Cos(bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, wj) + bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr2(i, j, wj))
										bl_Teki1_1_Ray0_0_1_ww0_0_1_dy(i, j, wj) = 2 * (9 + 4 * (j - 4)) * Math.Sin(bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, wj) + bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr2(i, j, wj))
									End If
								End If
								
								
								
								sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j, wj) = sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j, wj) + bl_Teki1_1_Ray0_0_1_ww0_0_1_dx(i, j, wj)
								sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j, wj) = sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j, wj) + bl_Teki1_1_Ray0_0_1_ww0_0_1_dy(i, j, wj)
								
							End If
							
							' The second phase runs from St = wj + 21 on. Dr keeps curling in the
							' same sense as before by 4 to 7 degrees per call (4 for lane 0 or 4,
							' 7 for lane 3 or 7), and speed is a fixed 48 per call.
							If (bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j) >= 21 + wj) Then
								
								If (j >= 0 And j <= 3) Then
									bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, wj) = bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, wj) + ((-(4 + j)) * Math.PI / 180)
								End If
								If (j >= 4 And j <= 7) Then
									bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, wj) = bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, wj) + ((4 + (j - 4)) * Math.PI / 180)
								End If
								
								bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr2(i, j, wj) = System.Math.Atan2(Screen_Height + 3500 - sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j, wj), Screen_Width / 2 - sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j, wj))
								
								If (m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10) Then
									If (j >= 0 And j <= 3) Then
										bl_Teki1_1_Ray0_0_1_ww0_0_1_dx(i, j, wj) = ((4 * 2) * 6) * Math.Cos(bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, wj) + bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr2(i, j, wj))
										bl_Teki1_1_Ray0_0_1_ww0_0_1_dy(i, j, wj) = ((4 * 2) * 6) * Math.Sin(bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, wj) + bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr2(i, j, wj))
									End If
								End If
								
								If (m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10) Then
									If (j >= 4 And j <= 7) Then
										bl_Teki1_1_Ray0_0_1_ww0_0_1_dx(i, j, wj) = ((4 * 2) * 6) * Math.Cos(bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, wj) + bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr2(i, j, wj))
										bl_Teki1_1_Ray0_0_1_ww0_0_1_dy(i, j, wj) = ((4 * 2) * 6) * Math.Sin(bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, j, wj) + bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr2(i, j, wj))
									End If
								End If
								
								
								sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j, wj) = sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j, wj) + bl_Teki1_1_Ray0_0_1_ww0_0_1_dx(i, j, wj)
								sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j, wj) = sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j, wj) + bl_Teki1_1_Ray0_0_1_ww0_0_1_dy(i, j, wj)
								
							End If
							
							' Only slots 1 to 16 are tested against the bounds, which are 800 past
							' either side and 200 past the top or bottom. The first one outside
							' retires the whole lane.
							If (wj >= 1 And wj <= 16) Then
								
								If (sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j, wj) > Screen_Width + 800 Or sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j, wj) < -800 Or sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j, wj) > Screen_Height + 200) Or sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j, wj) < -200 Then
									
									' Active 2 stops the slot from being moved, and the -8550
									' position keeps it off screen. Set_Active 2 keeps the lane
									' out of both arming and counting above. St 1000 is past 21 +
									' wj for every slot 0 to 19, so any slots still active finish
									' in the second phase.
									sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_active(i, j, wj) = 2
									sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j, wj) = -8550
									sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j, wj) = -8550
									
									sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_rot(i, j, wj) = 0
									bl_Teki1_1_Ray0_0_1_ww0_0_1_Set_Active(i, j) = 2
									bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j) = 1000
									
									' When a tested slot leaves, the last slot, 19, is checked
									' against the same bounds; if it is also outside, it is
									' deactivated, and the rotation of slot 20 is cleared.
									If (sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j, 19) > Screen_Width + 800 Or sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(i, j, 19) < -800 Or sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j, 19) > Screen_Height + 200) Or sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(i, j, 19) < -200 Then
										sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_active(i, j, 19) = 2
										
										
										bl_Teki1_1_Ray0_0_1_ww0_0_1_Set_Active(i, j) = 2
										bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, j) = 1000
										
										sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_rot(i, j, 20) = 0
									End If
									
								End If
							End If
							
						End If
					Next 
				Next 
			Next 
		End If
		
	End Sub
End Class
