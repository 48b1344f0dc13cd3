' Initializes one bullet slot of one enemy. It writes to per-slot arrays in Form1 that are indexed
' by enemy and slot. The slot is touched only while its active flag is 0. In that case it sets a
' start point from the enemy's ch_Teki1_1_Px and ch_Teki1_1_Py for certain enemy indexes, gives
' slots 0 to 179 a dx and dy of 16, and computes a heading dr in radians from the slot index and
' the bullet's position. Position must be written before dr, because the heading reads the x and y
' just set. Counters are cleared and the active flag is set to 1 last, so a second call for the
' same slot leaves everything unchanged.
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' This value 160 also serves as the bottom of bullet slots 160 to 164 when enemy bullet angles
    ''' are set up.
    ''' </summary>
    ''' <summary>
    ''' Sets up bullet slot Kazu1 of enemy Kazu0. Both indexes must be inside the bounds of every
    ''' array used here, or the indexing throws.
    ''' </summary>
    Public Sub PutTeki1_1_V36_5_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' Only a free slot (active flag 0) is initialized. For a slot already at 1 the whole
        ' routine does nothing, so a repeated call cannot reset a slot that is in use.
        If ch_Teki1_1_V36_5_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' VB evaluates And before Or, so this reads as three separate ranges: enemies 1 to 6,
            ' 15 to 19 and 28 to 30. Enemy indexes outside these ranges, other than 55, get no new
            ' x or y here. The heading below then works from whatever x and y the slot already
            ' holds.
            If Kazu0 >= 1 And Kazu0 <= 6 Or Kazu0 >= 15 And Kazu0 <= 19 Or Kazu0 >= 28 And Kazu0 <= 30 Then
                ' The net offset is -20, so Px = 100 gives x = 80. If Px holds a fraction, CInt
                ' rounds halves to even: 100.5 gives 80.5, which rounds to 80, not 81.
                ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) + 10.0 - 30)
                ' y is the enemy's Py plus 10, with the same rounding. Enemy 55 below uses the
                ' same y offset.
                ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) = CInt(ch_Teki1_1_Py(Kazu0) + 10.0)
            End If
            If Kazu0 = 55 Then
                ' Enemy 55 uses a net x offset of -70 instead of -20, so Px = 100 gives x = 30.
                ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) + 10.0 - 80)
                ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) = CInt(ch_Teki1_1_Py(Kazu0) + 10.0)
            End If
            ' This range of 0 to 179 matches the 36 five-slot groups of headings below. A slot
            ' outside it keeps its previous dx, dy and dr, and only has its counters cleared and
            ' its flag set.
            If Kazu1 >= 0 And Kazu1 <= 179 Then
                ch_Teki1_1_V36_5_Val0_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V36_5_Val0_0_0_dy(Kazu0, Kazu1) = 16
            End If
            ' Each line from here handles one group of five slots, with group g covering slots 5g
            ' to 5g+4. The term -72*(Kazu1 - (5g+4)) degrees spaces the five slots 72 degrees
            ' apart: 288, 216, 144, 72 and 0 degrees from first to last, a ring spread evenly over
            ' a full turn. A fixed 45 degrees is added, plus Atan2 of the vector from
            ' (ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 30) to (x + 5, y + 5). Here g = 0, so slot 0
            ' gets 333 degrees plus that angle and slot 4 gets 45 degrees plus it.
            If Kazu1 >= 0 And Kazu1 <= 4 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 4) * System.Math.PI / 180 - 0 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            ' Group 1 turns the whole ring by a further -10 degrees. Slot 7 gets 144 - 10 + 45 =
            ' 179 degrees, about 3.124 radians, before the Atan2 term. Each later group turns 10
            ' degrees more than the one before.
            If Kazu1 >= 5 And Kazu1 <= 9 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 9) * System.Math.PI / 180 - 10 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 10 And Kazu1 <= 14 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 14) * System.Math.PI / 180 - 20 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 15 And Kazu1 <= 19 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 19) * System.Math.PI / 180 - 30 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            ' Group 4 is turned -40 degrees, so slot 24 ends at 0 - 40 + 45 = 5 degrees plus the
            ' Atan2 angle.
            If Kazu1 >= 20 And Kazu1 <= 24 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 24) * System.Math.PI / 180 - 40 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 25 And Kazu1 <= 29 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 29) * System.Math.PI / 180 - 50 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 30 And Kazu1 <= 34 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 34) * System.Math.PI / 180 - 60 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 35 And Kazu1 <= 39 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 39) * System.Math.PI / 180 - 70 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 40 And Kazu1 <= 44 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 44) * System.Math.PI / 180 - 80 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 45 And Kazu1 <= 49 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 49) * System.Math.PI / 180 - 90 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 50 And Kazu1 <= 54 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 54) * System.Math.PI / 180 - 100 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 55 And Kazu1 <= 59 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 59) * System.Math.PI / 180 - 110 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 60 And Kazu1 <= 64 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 64) * System.Math.PI / 180 - 120 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 65 And Kazu1 <= 69 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 69) * System.Math.PI / 180 - 130 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 70 And Kazu1 <= 74 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 74) * System.Math.PI / 180 - 140 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 75 And Kazu1 <= 79 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 79) * System.Math.PI / 180 - 150 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 80 And Kazu1 <= 84 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 84) * System.Math.PI / 180 - 160 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 85 And Kazu1 <= 89 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 89) * System.Math.PI / 180 - 170 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            ' Group 18 is half a turn from group 0: slot 94 gets 0 - 180 + 45 = -135 degrees. dr
            ' is never wrapped into a range, so it can be negative or exceed a full turn.
            If Kazu1 >= 90 And Kazu1 <= 94 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 94) * System.Math.PI / 180 - 180 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 95 And Kazu1 <= 99 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 99) * System.Math.PI / 180 - 190 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 100 And Kazu1 <= 104 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 104) * System.Math.PI / 180 - 200 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 105 And Kazu1 <= 109 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 109) * System.Math.PI / 180 - 210 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 110 And Kazu1 <= 114 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 114) * System.Math.PI / 180 - 220 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 115 And Kazu1 <= 119 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 119) * System.Math.PI / 180 - 230 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            ' Group 24 is turned -240 degrees, so slot 120 gets 288 - 240 + 45 = 93 degrees before
            ' the Atan2 term.
            If Kazu1 >= 120 And Kazu1 <= 124 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 124) * System.Math.PI / 180 - 240 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 125 And Kazu1 <= 129 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 129) * System.Math.PI / 180 - 250 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 130 And Kazu1 <= 134 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 134) * System.Math.PI / 180 - 260 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 135 And Kazu1 <= 139 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 139) * System.Math.PI / 180 - 270 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 140 And Kazu1 <= 144 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 144) * System.Math.PI / 180 - 280 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 145 And Kazu1 <= 149 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 149) * System.Math.PI / 180 - 290 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 150 And Kazu1 <= 154 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 154) * System.Math.PI / 180 - 300 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 155 And Kazu1 <= 159 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 159) * System.Math.PI / 180 - 310 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            ' Group 32, slots 160 to 164, is turned -320 degrees, so slot 160 gets 288 - 320 + 45
            ' = 13 degrees.
            If Kazu1 >= 160 And Kazu1 <= 164 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 164) * System.Math.PI / 180 - 320 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 165 And Kazu1 <= 169 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 169) * System.Math.PI / 180 - 330 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 170 And Kazu1 <= 174 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 174) * System.Math.PI / 180 - 340 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            ' The last group, 35, is turned -350 degrees, so slot 179 gets -305 degrees, which
            ' points the same way as 55 degrees. Across the 36 groups the ring steps through a
            ' full turn in 10 degree steps. If both points in Atan2 coincide, Atan2 returns 0 and
            ' only the fixed part of the angle remains.
            If Kazu1 >= 175 And Kazu1 <= 179 Then ch_Teki1_1_V36_5_Val0_0_0_dr(Kazu0, Kazu1) = -72 * (Kazu1 - 179) * System.Math.PI / 180 - 350 * System.Math.PI / 180 + System.Math.PI / 4 + System.Math.Atan2(ch_Teki1_1_V36_5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            ' drt, acnt, stf, bonbon and bonbon_cnt are all reset to 0, so no value from the
            ' slot's earlier use carries over.
            ch_Teki1_1_V36_5_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_5_Val0_0_0_stf(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' The flag is raised only after every field is written. From here on, the check at the
            ' top makes further calls for this slot do nothing until the flag is 0 again.
            ch_Teki1_1_V36_5_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
End Class
