' Initialises one slot in a set of two-dimensional arrays indexed by Kazu0 and Kazu1, but only if
' that slot's active flag is 0. The start x and y come from ch_Teki1_1_Px/Py(Kazu0) plus an offset
' chosen by Kazu0. dx and dy are set to 16. The start angle dr is derived from Kazu1 and from the
' slot's position relative to the ch_Jiki1_1_Px/Py point. Five counters are then cleared and the
' flag is set to 1. Position must be written before the angle, because the angle is computed from
' it, and the angle uses the ch_Jiki1_1 position as it stands at the moment of the call.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	'Chara
	
	'Max
	
	Public Sub PutTeki1_1_V36_4_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
	
		' Only a free slot (active = 0) is initialised. An active slot is left untouched, so
		' repeated calls for the same pair do nothing until the flag is set back to 0.
		If ch_Teki1_1_V36_4_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
			
			' Kazu0 selects the start offset. Any Kazu0 outside the listed values matches no Case,
			' so x and y keep whatever the slot held before, and the angle below is computed from
			' those values.
			Select Case Kazu0
				' The middle range is 15 To 19. Net offset is x - 20 and y + 10 from the
				' enemy.
				Case 1 To 6, 15 To 19, 28 To 30
					' For example, with Px = 200 and Py = 100 the slot starts at x = 180, y = 110.
					ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 - 30
					ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10
				Case 55
					' Kazu0 = 55 uses a wider horizontal offset, a net x - 70 and y + 10, so Px =
					' 200 gives x = 130.
					ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 - 80
					ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10
				Case 126 To 130, 136 To 140
					' Kazu0 126 to 130 and 136 to 140 get a net offset of +10 on both axes, so Px
					' = 200 and Py = 100 give x = 210, y = 110. Kazu0 131 to 135 is not listed and
					' falls through with no position set.
					ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
					ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10
			End Select
			' dx and dy are set only for Kazu1 from 0 to 143, the same range the angle lines
			' cover. A Kazu1 outside it keeps its previous dx, dy and dr, though the counters and
			' flag below are still reset.
			If Kazu1 >= 0 And Kazu1 <= 143 Then
				ch_Teki1_1_V36_4_Val0_0_0_dx(Kazu0, Kazu1) = 16
				ch_Teki1_1_V36_4_Val0_0_0_dy(Kazu0, Kazu1) = 16
			End If
			' Each of the 36 lines that follow handles one block of four Kazu1 values. Block g
			' (Kazu1 from 4g to 4g+3) uses 4g+3 as its base, so -90 * (Kazu1 - base) gives 270,
			' 180, 90 or 0 degrees within the block. Then 10g degrees are subtracted and 45 added,
			' all converted to radians. The last term is Atan2 of the slot's point plus (5, 5)
			' minus the ch_Jiki1_1 point plus (25, 30), with the y difference first, giving an
			' angle from -pi to pi.
			If Kazu1 >= 0 And Kazu1 <= 3 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 3) * Math.PI / 180 - 0 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			' Kazu1 = 5 gives -90 * (5 - 7) = 180 degrees, minus 10, plus 45, so 215 degrees
			' (about 3.752 radians) plus the Atan2 term.
			If Kazu1 >= 4 And Kazu1 <= 7 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 7) * Math.PI / 180 - 10 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 8 And Kazu1 <= 11 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 11) * Math.PI / 180 - 20 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 12 And Kazu1 <= 15 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 15) * Math.PI / 180 - 30 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			' The upper bound and the group base here are both 19, which gives the
			' four-way pattern. The same holds for 59, 99 and 119 below.
			If Kazu1 >= 16 And Kazu1 <= 19 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 19) * Math.PI / 180 - 40 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			' Kazu1 = 20 is the first of its block: -90 * (20 - 23) = 270 degrees, minus 50, plus
			' 45, giving 265 degrees plus the Atan2 term.
			If Kazu1 >= 20 And Kazu1 <= 23 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 23) * Math.PI / 180 - 50 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 24 And Kazu1 <= 27 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 27) * Math.PI / 180 - 60 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 28 And Kazu1 <= 31 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 31) * Math.PI / 180 - 70 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 32 And Kazu1 <= 35 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 35) * Math.PI / 180 - 80 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 36 And Kazu1 <= 39 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 39) * Math.PI / 180 - 90 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 40 And Kazu1 <= 43 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 43) * Math.PI / 180 - 100 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 44 And Kazu1 <= 47 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 47) * Math.PI / 180 - 110 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 48 And Kazu1 <= 51 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 51) * Math.PI / 180 - 120 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 52 And Kazu1 <= 55 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 55) * Math.PI / 180 - 130 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 56 And Kazu1 <= 59 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 59) * Math.PI / 180 - 140 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 60 And Kazu1 <= 63 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 63) * Math.PI / 180 - 150 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 64 And Kazu1 <= 67 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 67) * Math.PI / 180 - 160 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 68 And Kazu1 <= 71 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 71) * Math.PI / 180 - 170 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			' The angle is never wrapped into a fixed range, so dr can go negative or exceed 2 pi.
			' For example, Kazu1 = 72 gives 270 - 180 + 45 = 135 degrees, while Kazu1 = 75 gives 0
			' - 180 + 45 = -135 degrees, each plus the Atan2 term.
			If Kazu1 >= 72 And Kazu1 <= 75 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 75) * Math.PI / 180 - 180 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 76 And Kazu1 <= 79 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 79) * Math.PI / 180 - 190 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 80 And Kazu1 <= 83 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 83) * Math.PI / 180 - 200 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 84 And Kazu1 <= 87 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 87) * Math.PI / 180 - 210 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 88 And Kazu1 <= 91 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 91) * Math.PI / 180 - 220 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 92 And Kazu1 <= 95 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 95) * Math.PI / 180 - 230 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 96 And Kazu1 <= 99 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 99) * Math.PI / 180 - 240 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 100 And Kazu1 <= 103 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 103) * Math.PI / 180 - 250 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 104 And Kazu1 <= 107 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 107) * Math.PI / 180 - 260 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 108 And Kazu1 <= 111 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 111) * Math.PI / 180 - 270 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 112 And Kazu1 <= 115 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 115) * Math.PI / 180 - 280 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 116 And Kazu1 <= 119 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 119) * Math.PI / 180 - 290 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 120 And Kazu1 <= 123 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 123) * Math.PI / 180 - 300 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 124 And Kazu1 <= 127 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 127) * Math.PI / 180 - 310 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 128 And Kazu1 <= 131 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 131) * Math.PI / 180 - 320 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 132 And Kazu1 <= 135 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 135) * Math.PI / 180 - 330 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			If Kazu1 >= 136 And Kazu1 <= 139 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 139) * Math.PI / 180 - 340 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			' In the last block, Kazu1 = 143 gives 0 - 350 + 45 = -305 degrees plus the Atan2
			' term. Across the 36 blocks the four directions of each block are turned 10 degrees
			' further than the block before.
			If Kazu1 >= 140 And Kazu1 <= 143 Then ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = -90 * (Kazu1 - 143) * Math.PI / 180 - 350 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
			' The five per-slot counters and flags are cleared so that a reused slot does not
			' carry values from its previous use.
			ch_Teki1_1_V36_4_Val0_0_0_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V36_4_Val0_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V36_4_Val0_0_0_stf(Kazu0, Kazu1) = 0
			ch_Teki1_1_V36_4_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_V36_4_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			' The slot is marked active only after all its fields are written. This also makes the
			' guard at the top skip it on later calls.
			ch_Teki1_1_V36_4_Val0_0_0_active(Kazu0, Kazu1) = 1
			
		End If

	End Sub
End Class
