' Runs two mirrored pools of 36 moving shots that appear only while m_Back_No is 10. Init parks
' and clears every slot, Set counts calls and arms one slot of a pool at fixed counts, Put places
' and aims that slot, and Move steps each active slot, curves its path, culls it off screen and
' tests it against the ch_Jiki1_1 box. Pool 0_0_0 starts left of centre and turns one way; pool
' 0_0_1 starts right of centre and turns the other way. Init must run before the other calls,
' because Put only fills slots whose active flag is 0.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Parks all 36 slots at Screen_Width + 2550, well past the cull edge, and zeroes motion,
	''' timers and flags so that each slot can be reused by Put.
	''' </summary>
	Public Sub InitLock_Layer_Ob_V6_Val0_0_0()
		
		Dim i As Integer
		
		For i = 0 To 35
			ch_Lock_Layer_Ob_V6_Val0_0_0_x(i) = Screen_Width + 2550
			ch_Lock_Layer_Ob_V6_Val0_0_0_y(i) = CInt((Screen_Height - 30) / 2)
			ch_Lock_Layer_Ob_V6_Val0_0_0_dx(i) = 0
			ch_Lock_Layer_Ob_V6_Val0_0_0_dy(i) = 0
			ch_Lock_Layer_Ob_V6_Val0_0_0_dr(i) = 0
			ch_Lock_Layer_Ob_V6_Val0_0_0_drt(i) = 0
			ch_Lock_Layer_Ob_V6_Val0_0_0_acnt(i) = 0
			ch_Lock_Layer_Ob_V6_Val0_0_0_bonbon(i) = 0
			ch_Lock_Layer_Ob_V6_Val0_0_0_bonbon_cnt(i) = 0
			ch_Lock_Layer_Ob_V6_Val0_0_0_active(i) = 0
		Next 
		
		' With the counter at 0, the first spawn happens on the fourth Set call.
		ch_Lock_Layer_Ob_V6_Val0_0_0_cnt = 0
		
	End Sub
	
	''' <summary>
	''' Does nothing if the slot is already active. Kazu1 indexes the arrays before any range test
	''' here, so callers pass 0–35.
	''' </summary>
	Public Sub PutLock_Layer_Ob_V6_Val0_0_0(ByVal Kazu1 As Integer)
		
		If ch_Lock_Layer_Ob_V6_Val0_0_0_active(Kazu1) = 0 Then
			
			' When m_Back_No is not 10, x and y keep their previous values, so the aim below is
			' taken from where the slot was parked.
			If m_Back_No = 10 Then
				' Example for a 640-wide screen: CInt(305 - 180 - 212) = -87. This is off screen
				' but inside the -160 cull margin, so Move does not discard it at once.
				ch_Lock_Layer_Ob_V6_Val0_0_0_x(Kazu1) = CInt((Screen_Width - 30) / 2 - 180 - 212)
				ch_Lock_Layer_Ob_V6_Val0_0_0_y(Kazu1) = 0
			End If
			
			If Kazu1 >= 0 And Kazu1 <= 35 Then
				' Speed 12 on both axes makes each step 12 pixels long along dr before rounding.
				ch_Lock_Layer_Ob_V6_Val0_0_0_dx(Kazu1) = 12
				ch_Lock_Layer_Ob_V6_Val0_0_0_dy(Kazu1) = 12
			End If
			' Worked case for a 640×480 screen with slot 0: Atan2(15 - 580, -87 + 15 - 320) =
			' Atan2(-565, -392) ≈ -124.8°. Adding 180° and then −25° gives ≈ 30.2°, so the first
			' steps are 10 right and 6 down.
			If Kazu1 >= 0 And Kazu1 <= 5 Then
				' Aims at (Screen_Width/2, Screen_Height+100). Atan2 gives the direction from that point to (x+15,
				' y+15), and adding π turns it toward the point. Then 10° per slot within the
				' group of six, minus 25°, spreads the fan from −25° (first slot) to +25° (sixth
				' slot). Example: a spawn straight above the aim point gives −90° + 180° = 90°, so
				' Sin is 1 and y grows by 12 per frame.
				ch_Lock_Layer_Ob_V6_Val0_0_0_dr(Kazu1) = 10 * (Kazu1 - 0) * Math.PI / 180.0# - 25 * Math.PI / 180.0# + Math.PI + Math.Atan2((ch_Lock_Layer_Ob_V6_Val0_0_0_y(Kazu1) + 15 - (Screen_Height + 100)), ch_Lock_Layer_Ob_V6_Val0_0_0_x(Kazu1) + 15 - Screen_Width / 2)
			End If
			' Each later block repeats the same formula with its own base slot, so only the slot's
			' position within its group of six changes the fan offset.
			If Kazu1 >= 6 And Kazu1 <= 11 Then
				ch_Lock_Layer_Ob_V6_Val0_0_0_dr(Kazu1) = 10 * (Kazu1 - 6) * Math.PI / 180.0# - 25 * Math.PI / 180.0# + Math.PI + Math.Atan2((ch_Lock_Layer_Ob_V6_Val0_0_0_y(Kazu1) + 15 - (Screen_Height + 100)), ch_Lock_Layer_Ob_V6_Val0_0_0_x(Kazu1) + 15 - Screen_Width / 2)
			End If
			If Kazu1 >= 12 And Kazu1 <= 17 Then
				ch_Lock_Layer_Ob_V6_Val0_0_0_dr(Kazu1) = 10 * (Kazu1 - 12) * Math.PI / 180.0# - 25 * Math.PI / 180.0# + Math.PI + Math.Atan2((ch_Lock_Layer_Ob_V6_Val0_0_0_y(Kazu1) + 15 - (Screen_Height + 100)), ch_Lock_Layer_Ob_V6_Val0_0_0_x(Kazu1) + 15 - Screen_Width / 2)
			End If
			If Kazu1 >= 18 And Kazu1 <= 23 Then
				ch_Lock_Layer_Ob_V6_Val0_0_0_dr(Kazu1) = 10 * (Kazu1 - 18) * Math.PI / 180.0# - 25 * Math.PI / 180.0# + Math.PI + Math.Atan2((ch_Lock_Layer_Ob_V6_Val0_0_0_y(Kazu1) + 15 - (Screen_Height + 100)), ch_Lock_Layer_Ob_V6_Val0_0_0_x(Kazu1) + 15 - Screen_Width / 2)
			End If
			If Kazu1 >= 24 And Kazu1 <= 29 Then
				ch_Lock_Layer_Ob_V6_Val0_0_0_dr(Kazu1) = 10 * (Kazu1 - 24) * Math.PI / 180.0# - 25 * Math.PI / 180.0# + Math.PI + Math.Atan2((ch_Lock_Layer_Ob_V6_Val0_0_0_y(Kazu1) + 15 - (Screen_Height + 100)), ch_Lock_Layer_Ob_V6_Val0_0_0_x(Kazu1) + 15 - Screen_Width / 2)
			End If
			If Kazu1 >= 30 And Kazu1 <= 35 Then
				ch_Lock_Layer_Ob_V6_Val0_0_0_dr(Kazu1) = 10 * (Kazu1 - 30) * Math.PI / 180.0# - 25 * Math.PI / 180.0# + Math.PI + Math.Atan2((ch_Lock_Layer_Ob_V6_Val0_0_0_y(Kazu1) + 15 - (Screen_Height + 100)), ch_Lock_Layer_Ob_V6_Val0_0_0_x(Kazu1) + 15 - Screen_Width / 2)
			End If
			
			' A drt of 0 restarts the straight phase, so the new shot flies straight for its first
			' 23 Move calls.
			ch_Lock_Layer_Ob_V6_Val0_0_0_drt(Kazu1) = 0
			
			ch_Lock_Layer_Ob_V6_Val0_0_0_acnt(Kazu1) = 0
			
			ch_Lock_Layer_Ob_V6_Val0_0_0_bonbon(Kazu1) = 0
			ch_Lock_Layer_Ob_V6_Val0_0_0_bonbon_cnt(Kazu1) = 0
			
			' Set last so Move never sees a half-initialised slot.
			ch_Lock_Layer_Ob_V6_Val0_0_0_active(Kazu1) = 1
		End If
		
	End Sub
	
	''' <summary>
	''' The counter only advances while m_Back_No is 10; otherwise it stays frozen. At counts 4, 14,
	''' 24, 34, 44 and 54 the code fills the first slot of each group of six, so every shot of this
	''' pool gets the −25° offset. After that it waits until 108, which gives a 108-call cycle. If a
	''' slot is still active when its turn comes again, Put skips it and that shot is lost.
	''' </summary>
	Public Sub SetLock_Layer_Ob_V6_Val0_0_0()
		
		If m_Back_No = 10 Then
			
			ch_Lock_Layer_Ob_V6_Val0_0_0_cnt = ch_Lock_Layer_Ob_V6_Val0_0_0_cnt + 1
			
			If ch_Lock_Layer_Ob_V6_Val0_0_0_cnt = 4 Then
				Call PutLock_Layer_Ob_V6_Val0_0_0((0))
			End If
			If ch_Lock_Layer_Ob_V6_Val0_0_0_cnt = 14 Then
				Call PutLock_Layer_Ob_V6_Val0_0_0((6))
			End If
			If ch_Lock_Layer_Ob_V6_Val0_0_0_cnt = 24 Then
				Call PutLock_Layer_Ob_V6_Val0_0_0((12))
			End If
			If ch_Lock_Layer_Ob_V6_Val0_0_0_cnt = 34 Then
				Call PutLock_Layer_Ob_V6_Val0_0_0((18))
			End If
			If ch_Lock_Layer_Ob_V6_Val0_0_0_cnt = 44 Then
				Call PutLock_Layer_Ob_V6_Val0_0_0((24))
			End If
			If ch_Lock_Layer_Ob_V6_Val0_0_0_cnt = 54 Then
				Call PutLock_Layer_Ob_V6_Val0_0_0((30))
			End If
			' Using >= instead of = keeps the counter from running past 108 and then never
			' reaching a spawn count again.
			If ch_Lock_Layer_Ob_V6_Val0_0_0_cnt >= 108 Then
				ch_Lock_Layer_Ob_V6_Val0_0_0_cnt = 0
			End If
			
		End If
		
	End Sub
	
	''' <summary>
	''' Handles each active slot in this order: advance the turn timer, move, cull, then test for a
	''' hit.
	''' </summary>
	Public Sub MoveLock_Layer_Ob_V6_Val0_0_0()
		
		Dim i As Integer
		
		For i = 0 To 35
			If ch_Lock_Layer_Ob_V6_Val0_0_0_active(i) = 1 Then
				
				ch_Lock_Layer_Ob_V6_Val0_0_0_drt(i) = ch_Lock_Layer_Ob_V6_Val0_0_0_drt(i) + 1
				
				' Turns +2° on each of 105 calls (drt 24–128), 210° in all. With y pointing down
				' the screen, a growing angle bends the path toward +y.
				If ch_Lock_Layer_Ob_V6_Val0_0_0_drt(i) >= 24 And ch_Lock_Layer_Ob_V6_Val0_0_0_drt(i) <= 128 Then
					ch_Lock_Layer_Ob_V6_Val0_0_0_dr(i) = ch_Lock_Layer_Ob_V6_Val0_0_0_dr(i) + Math.PI / 180.0# * 2
				End If
				
				' drt wraps to 0 and becomes 1 on the next call, so each 129-call period has 23
				' straight steps and then 105 turning steps.
				If ch_Lock_Layer_Ob_V6_Val0_0_0_drt(i) >= 129 Then
					ch_Lock_Layer_Ob_V6_Val0_0_0_drt(i) = 0
				End If
				
				' CInt rounds each step to a whole pixel, with halves going to even. For example,
				' 12·sin(2°) ≈ 0.42 becomes 0, so steep angles can leave one axis still.
				ch_Lock_Layer_Ob_V6_Val0_0_0_x(i) = ch_Lock_Layer_Ob_V6_Val0_0_0_x(i) + CInt(ch_Lock_Layer_Ob_V6_Val0_0_0_dx(i) * System.Math.Cos(ch_Lock_Layer_Ob_V6_Val0_0_0_dr(i)))
				ch_Lock_Layer_Ob_V6_Val0_0_0_y(i) = ch_Lock_Layer_Ob_V6_Val0_0_0_y(i) + CInt(ch_Lock_Layer_Ob_V6_Val0_0_0_dy(i) * System.Math.Sin(ch_Lock_Layer_Ob_V6_Val0_0_0_dr(i)))
				
				' A 160-pixel margin beyond every edge lets shots leave the screen fully before
				' the slot is parked and freed for Put. The parked y uses (Screen_Height - 10) /
				' 2, which differs from the value Init uses.
				If ch_Lock_Layer_Ob_V6_Val0_0_0_x(i) <= -160 Or ch_Lock_Layer_Ob_V6_Val0_0_0_x(i) >= (Screen_Width + 160) Or ch_Lock_Layer_Ob_V6_Val0_0_0_y(i) <= -160 Or ch_Lock_Layer_Ob_V6_Val0_0_0_y(i) >= (Screen_Height + 160) Then
					ch_Lock_Layer_Ob_V6_Val0_0_0_x(i) = Screen_Width + 2550
					ch_Lock_Layer_Ob_V6_Val0_0_0_y(i) = CInt((Screen_Height - 10) / 2)
					ch_Lock_Layer_Ob_V6_Val0_0_0_active(i) = 0
				End If
				
				' Shots with x ≤ 0, such as a fresh spawn at -87, skip the hit test.
				If ch_Lock_Layer_Ob_V6_Val0_0_0_x(i) > 0 Then
					If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
						' The test point is the shot's (x+5, y+5), checked against a box 10 wide
						' and 40 tall offset from ch_Jiki1_1_Px and ch_Jiki1_1_Py. A hit only sets
						' ch_Jiki1_1_BonBon to 1; the shot stays active and keeps moving.
						If ch_Lock_Layer_Ob_V6_Val0_0_0_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Lock_Layer_Ob_V6_Val0_0_0_x(i) + 5 <= ch_Jiki1_1_Px + 30 Then
							If ch_Lock_Layer_Ob_V6_Val0_0_0_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Lock_Layer_Ob_V6_Val0_0_0_y(i) + 5 <= ch_Jiki1_1_Py + 70 Then
								ch_Jiki1_1_BonBon = 1
							End If
						End If
					End If
				End If
				
			End If
		Next 
		
	End Sub
	
	
	
	''' <summary>
	''' Same reset as pool 0_0_0, applied to the 0_0_1 arrays and counter.
	''' </summary>
	Public Sub InitLock_Layer_Ob_V6_Val0_0_1()
		
		Dim i As Integer
		
		For i = 0 To 35
			ch_Lock_Layer_Ob_V6_Val0_0_1_x(i) = Screen_Width + 2550
			ch_Lock_Layer_Ob_V6_Val0_0_1_y(i) = CInt((Screen_Height - 30) / 2)
			ch_Lock_Layer_Ob_V6_Val0_0_1_dx(i) = 0
			ch_Lock_Layer_Ob_V6_Val0_0_1_dy(i) = 0
			ch_Lock_Layer_Ob_V6_Val0_0_1_dr(i) = 0
			ch_Lock_Layer_Ob_V6_Val0_0_1_drt(i) = 0
			ch_Lock_Layer_Ob_V6_Val0_0_1_acnt(i) = 0
			ch_Lock_Layer_Ob_V6_Val0_0_1_bonbon(i) = 0
			ch_Lock_Layer_Ob_V6_Val0_0_1_bonbon_cnt(i) = 0
			ch_Lock_Layer_Ob_V6_Val0_0_1_active(i) = 0
		Next 
		
		ch_Lock_Layer_Ob_V6_Val0_0_1_cnt = 0
		
	End Sub
	
	Public Sub PutLock_Layer_Ob_V6_Val0_0_1(ByVal Kazu1 As Integer)
		
		If ch_Lock_Layer_Ob_V6_Val0_0_1_active(Kazu1) = 0 Then
			
			If m_Back_No = 10 Then
				' Mirrors pool 0_0_0 around (Screen_Width - 30) / 2. On a 640-wide screen this
				' gives CInt(305 + 392) = 697, past the right edge but inside the 800 cull limit.
				ch_Lock_Layer_Ob_V6_Val0_0_1_x(Kazu1) = CInt((Screen_Width - 30) / 2 + 180 + 212)
				ch_Lock_Layer_Ob_V6_Val0_0_1_y(Kazu1) = 0
			End If
			
			If Kazu1 >= 0 And Kazu1 <= 35 Then
				ch_Lock_Layer_Ob_V6_Val0_0_1_dx(Kazu1) = 12
				ch_Lock_Layer_Ob_V6_Val0_0_1_dy(Kazu1) = 12
			End If
			If Kazu1 >= 0 And Kazu1 <= 5 Then
				' Example for 640×480 with slot 5: Atan2(-565, 697 + 15 - 320) ≈ -55.2°. Adding
				' 180° and +25° gives ≈ 149.8°, so the steps are 10 left and 6 down, the mirror of
				' pool 0_0_0.
				ch_Lock_Layer_Ob_V6_Val0_0_1_dr(Kazu1) = 10 * (Kazu1 - 0) * Math.PI / 180.0# - 25 * Math.PI / 180.0# + Math.PI + Math.Atan2((ch_Lock_Layer_Ob_V6_Val0_0_1_y(Kazu1) + 15 - (Screen_Height + 100)), ch_Lock_Layer_Ob_V6_Val0_0_1_x(Kazu1) + 15 - Screen_Width / 2)
			End If
			If Kazu1 >= 6 And Kazu1 <= 11 Then
				ch_Lock_Layer_Ob_V6_Val0_0_1_dr(Kazu1) = 10 * (Kazu1 - 6) * Math.PI / 180.0# - 25 * Math.PI / 180.0# + Math.PI + Math.Atan2((ch_Lock_Layer_Ob_V6_Val0_0_1_y(Kazu1) + 15 - (Screen_Height + 100)), ch_Lock_Layer_Ob_V6_Val0_0_1_x(Kazu1) + 15 - Screen_Width / 2)
			End If
			If Kazu1 >= 12 And Kazu1 <= 17 Then
				ch_Lock_Layer_Ob_V6_Val0_0_1_dr(Kazu1) = 10 * (Kazu1 - 12) * Math.PI / 180.0# - 25 * Math.PI / 180.0# + Math.PI + Math.Atan2((ch_Lock_Layer_Ob_V6_Val0_0_1_y(Kazu1) + 15 - (Screen_Height + 100)), ch_Lock_Layer_Ob_V6_Val0_0_1_x(Kazu1) + 15 - Screen_Width / 2)
			End If
			If Kazu1 >= 18 And Kazu1 <= 23 Then
				ch_Lock_Layer_Ob_V6_Val0_0_1_dr(Kazu1) = 10 * (Kazu1 - 18) * Math.PI / 180.0# - 25 * Math.PI / 180.0# + Math.PI + Math.Atan2((ch_Lock_Layer_Ob_V6_Val0_0_1_y(Kazu1) + 15 - (Screen_Height + 100)), ch_Lock_Layer_Ob_V6_Val0_0_1_x(Kazu1) + 15 - Screen_Width / 2)
			End If
			If Kazu1 >= 24 And Kazu1 <= 29 Then
				ch_Lock_Layer_Ob_V6_Val0_0_1_dr(Kazu1) = 10 * (Kazu1 - 24) * Math.PI / 180.0# - 25 * Math.PI / 180.0# + Math.PI + Math.Atan2((ch_Lock_Layer_Ob_V6_Val0_0_1_y(Kazu1) + 15 - (Screen_Height + 100)), ch_Lock_Layer_Ob_V6_Val0_0_1_x(Kazu1) + 15 - Screen_Width / 2)
			End If
			If Kazu1 >= 30 And Kazu1 <= 35 Then
				ch_Lock_Layer_Ob_V6_Val0_0_1_dr(Kazu1) = 10 * (Kazu1 - 30) * Math.PI / 180.0# - 25 * Math.PI / 180.0# + Math.PI + Math.Atan2((ch_Lock_Layer_Ob_V6_Val0_0_1_y(Kazu1) + 15 - (Screen_Height + 100)), ch_Lock_Layer_Ob_V6_Val0_0_1_x(Kazu1) + 15 - Screen_Width / 2)
			End If
			
			ch_Lock_Layer_Ob_V6_Val0_0_1_drt(Kazu1) = 0
			
			ch_Lock_Layer_Ob_V6_Val0_0_1_acnt(Kazu1) = 0
			
			ch_Lock_Layer_Ob_V6_Val0_0_1_bonbon(Kazu1) = 0
			ch_Lock_Layer_Ob_V6_Val0_0_1_bonbon_cnt(Kazu1) = 0
			
			ch_Lock_Layer_Ob_V6_Val0_0_1_active(Kazu1) = 1
		End If
		
	End Sub
	
	''' <summary>
	''' Uses the same counts as pool 0_0_0 but the last slot of each group (5, 11, …, 35). That
	''' gives every shot the +25° offset, mirroring the −25° of the other pool.
	''' </summary>
	Public Sub SetLock_Layer_Ob_V6_Val0_0_1()
		
		If m_Back_No = 10 Then
			
			ch_Lock_Layer_Ob_V6_Val0_0_1_cnt = ch_Lock_Layer_Ob_V6_Val0_0_1_cnt + 1
			
			If ch_Lock_Layer_Ob_V6_Val0_0_1_cnt = 4 Then
				Call PutLock_Layer_Ob_V6_Val0_0_1((5))
			End If
			If ch_Lock_Layer_Ob_V6_Val0_0_1_cnt = 14 Then
				Call PutLock_Layer_Ob_V6_Val0_0_1((11))
			End If
			If ch_Lock_Layer_Ob_V6_Val0_0_1_cnt = 24 Then
				Call PutLock_Layer_Ob_V6_Val0_0_1((17))
			End If
			If ch_Lock_Layer_Ob_V6_Val0_0_1_cnt = 34 Then
				Call PutLock_Layer_Ob_V6_Val0_0_1((23))
			End If
			If ch_Lock_Layer_Ob_V6_Val0_0_1_cnt = 44 Then
				Call PutLock_Layer_Ob_V6_Val0_0_1((29))
			End If
			If ch_Lock_Layer_Ob_V6_Val0_0_1_cnt = 54 Then
				Call PutLock_Layer_Ob_V6_Val0_0_1((35))
			End If
			If ch_Lock_Layer_Ob_V6_Val0_0_1_cnt >= 108 Then
				ch_Lock_Layer_Ob_V6_Val0_0_1_cnt = 0
			End If
			
		End If
		
	End Sub
	
	Public Sub MoveLock_Layer_Ob_V6_Val0_0_1()
		
		Dim i As Integer
		
		For i = 0 To 35
			If ch_Lock_Layer_Ob_V6_Val0_0_1_active(i) = 1 Then
				
				ch_Lock_Layer_Ob_V6_Val0_0_1_drt(i) = ch_Lock_Layer_Ob_V6_Val0_0_1_drt(i) + 1
				
				If ch_Lock_Layer_Ob_V6_Val0_0_1_drt(i) >= 24 And ch_Lock_Layer_Ob_V6_Val0_0_1_drt(i) <= 128 Then
					' Subtracts 2° per call, so this pool curves the opposite way to pool 0_0_0
					' over the same 105-call window.
					ch_Lock_Layer_Ob_V6_Val0_0_1_dr(i) = ch_Lock_Layer_Ob_V6_Val0_0_1_dr(i) - Math.PI / 180.0# * 2
				End If
				
				If ch_Lock_Layer_Ob_V6_Val0_0_1_drt(i) >= 129 Then
					ch_Lock_Layer_Ob_V6_Val0_0_1_drt(i) = 0
				End If
				
				ch_Lock_Layer_Ob_V6_Val0_0_1_x(i) = ch_Lock_Layer_Ob_V6_Val0_0_1_x(i) + CInt(ch_Lock_Layer_Ob_V6_Val0_0_1_dx(i) * Math.Cos(ch_Lock_Layer_Ob_V6_Val0_0_1_dr(i)))
				ch_Lock_Layer_Ob_V6_Val0_0_1_y(i) = ch_Lock_Layer_Ob_V6_Val0_0_1_y(i) + CInt(ch_Lock_Layer_Ob_V6_Val0_0_1_dy(i) * Math.Sin(ch_Lock_Layer_Ob_V6_Val0_0_1_dr(i)))
				
				' Same 160-pixel cull and parking as pool 0_0_0; a freed slot can be filled again
				' by Put on its next turn.
				If ch_Lock_Layer_Ob_V6_Val0_0_1_x(i) <= -160 Or ch_Lock_Layer_Ob_V6_Val0_0_1_x(i) >= (Screen_Width + 160) Or ch_Lock_Layer_Ob_V6_Val0_0_1_y(i) <= -160 Or ch_Lock_Layer_Ob_V6_Val0_0_1_y(i) >= (Screen_Height + 160) Then
					ch_Lock_Layer_Ob_V6_Val0_0_1_x(i) = Screen_Width + 2550
					ch_Lock_Layer_Ob_V6_Val0_0_1_y(i) = CInt((Screen_Height - 10) / 2)
					ch_Lock_Layer_Ob_V6_Val0_0_1_active(i) = 0
				End If
				
				If ch_Lock_Layer_Ob_V6_Val0_0_1_x(i) > 0 Then
					If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
						If ch_Lock_Layer_Ob_V6_Val0_0_1_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Lock_Layer_Ob_V6_Val0_0_1_x(i) + 5 <= ch_Jiki1_1_Px + 30 Then
							If ch_Lock_Layer_Ob_V6_Val0_0_1_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Lock_Layer_Ob_V6_Val0_0_1_y(i) + 5 <= ch_Jiki1_1_Py + 70 Then
								' Like pool 0_0_0, this only sets the flag and never clears it,
								' and the shot continues.
								ch_Jiki1_1_BonBon = 1
							End If
						End If
					End If
				End If
				
			End If
		Next 
		
	End Sub
	
End Class
