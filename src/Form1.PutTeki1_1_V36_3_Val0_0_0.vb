' Sets up one slot of a two-dimensional group of moving entries, indexed by Kazu0 and Kazu1, and
' only if that slot's active flag is still 0. The start position comes from the ch_Teki1_1_Px/Py
' entry for Kazu0, and the size is fixed at 16 by 16. The heading is built from the angle between
' the new position and the ch_Jiki1_1_Px/Py point, plus a fan offset taken from Kazu1. The step
' counters are then cleared and the slot is marked active, so calling again for a slot that is
' already active changes nothing.
Option Strict Off
Option Explicit On
Imports System.Math
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Kazu0 picks the origin entry in ch_Teki1_1_Px/Py, and Kazu1 picks the slot; every per-slot
    ''' array is read and written at (Kazu0, Kazu1).
    ''' </summary>
    Sub PutTeki1_1_V36_3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V36_3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' The position is set only for these Kazu0 ranges and for 55. For any other Kazu0, x
            ' and y keep whatever values they already hold, and the angle calculations below read
            ' those values.
            If (Kazu0 >= 1 And Kazu0 <= 6) Or (Kazu0 >= 15 And Kazu0 <= 19) Or (Kazu0 >= 28 And Kazu0 <= 30) Then
                ' The net horizontal offset is +10 - 30 = -20, so an origin at Px = 100 gives x =
                ' 80. The vertical offset is +10.
                ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10.0# - 30.0#
                ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10.0#
            End If
            ' Kazu0 = 55 shifts further left: +10 - 70 = -60, so Px = 100 gives x = 40, while y
            ' still uses +10.
            If Kazu0 = 55 Then
                ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10.0# - 70.0#
                ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10.0#
            End If
            ' The size range 0..107 matches the union of the 36 three-slot angle groups below. A
            ' Kazu1 outside it gets no size and no heading, but is still reset and marked active
            ' at the end.
            If Kazu1 >= 0 And Kazu1 <= 107 Then
                ch_Teki1_1_V36_3_Val0_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V36_3_Val0_0_0_dy(Kazu0, Kazu1) = 16
            End If
            ' Slots come in groups of three, and the group with first slot 3k also subtracts 10k
            ' degrees, from 0° for slots 0..2 up to 350° for slots 105..107. Inside a group,
            ' -120*(Kazu1 - last slot) gives 240°, 120° and 0° for the three members, which
            ' spreads them evenly around a circle. The 45° term is added to every slot.
            If Kazu1 >= 0 And Kazu1 <= 2 Then 'sh_Teki1_1_V36_3_Val0
                ' Atan2 takes the angle of the vector from (ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py +
                ' 30) to (x + 5, y + 5), so x and y must already be set above. For example, Kazu1
                ' = 0 with the point straight to the right (Atan2 = 0) gives 240° + 45° = 285°,
                ' about 4.974 rad. Kazu1 = 2 gives 45°, about 0.785 rad.
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 2) * PI / 180.0# - 0 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            ' Second group: Kazu1 = 4 gives -120 * (4 - 5) = 120°, minus 10°, plus 45°, which is
            ' 155° before the Atan2 term.
            If Kazu1 >= 3 And Kazu1 <= 5 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 5) * PI / 180.0# - 10 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            ' Third group: the three slots are turned 20° clockwise from the first group, so Kazu1
            ' = 8 gives 0 - 20 + 45 = 25° before the Atan2 term.
            If Kazu1 >= 6 And Kazu1 <= 8 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 8) * PI / 180.0# - 20 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 9 And Kazu1 <= 11 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 11) * PI / 180.0# - 30 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 12 And Kazu1 <= 14 Then 'sh_Teki1_1_V36_3_Val0 
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 14) * PI / 180.0# - 40 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 15 And Kazu1 <= 17 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 17) * PI / 180.0# - 50 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            ' Group for slots 18..20: Kazu1 = 20 gives 0 - 60 + 45 = -15° before Atan2, so dr may
            ' be negative and is not wrapped into any range.
            If Kazu1 >= 18 And Kazu1 <= 20 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 20) * PI / 180.0# - 60 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 21 And Kazu1 <= 23 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 23) * PI / 180.0# - 70 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 24 And Kazu1 <= 26 Then 'sh_Teki1_1_V36_3_Val0 
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 26) * PI / 180.0# - 80 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 27 And Kazu1 <= 29 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 29) * PI / 180.0# - 90 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 30 And Kazu1 <= 32 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 32) * PI / 180.0# - 100 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            ' Group for slots 33..35 subtracts 110°, so Kazu1 = 33 gives 240 - 110 + 45 = 175°
            ' before the Atan2 term.
            If Kazu1 >= 33 And Kazu1 <= 35 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 35) * PI / 180.0# - 110 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            ' The slots 36..38 use Kazu1 - 18 in the first term. Traced for 36, 37 and 38, it
            ' gives -2160°, -2280° and -2400°, which equal 0°, 240° and 120° modulo 360°. The
            ' group still subtracts 120°.
            If Kazu1 >= 36 And Kazu1 <= 38 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 18) * PI / 180.0# - 120 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 39 And Kazu1 <= 41 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 41) * PI / 180.0# - 130 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 42 And Kazu1 <= 44 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 44) * PI / 180.0# - 140 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 45 And Kazu1 <= 47 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 47) * PI / 180.0# - 150 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 48 And Kazu1 <= 50 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 50) * PI / 180.0# - 160 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 51 And Kazu1 <= 53 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 53) * PI / 180.0# - 170 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            ' Group for slots 54..56 subtracts 180°, so Kazu1 = 56 gives 0 - 180 + 45 = -135°
            ' before Atan2. This is the heading exactly opposite to slot 2's 45°.
            If Kazu1 >= 54 And Kazu1 <= 56 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 56) * PI / 180.0# - 180 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 57 And Kazu1 <= 59 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 59) * PI / 180.0# - 190 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 60 And Kazu1 <= 62 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 62) * PI / 180.0# - 200 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 63 And Kazu1 <= 65 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 65) * PI / 180.0# - 210 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 66 And Kazu1 <= 68 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 68) * PI / 180.0# - 220 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 69 And Kazu1 <= 71 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 71) * PI / 180.0# - 230 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 72 And Kazu1 <= 74 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 74) * PI / 180.0# - 240 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 75 And Kazu1 <= 77 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 77) * PI / 180.0# - 250 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 78 And Kazu1 <= 80 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 80) * PI / 180.0# - 260 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            ' Group for slots 81..83 subtracts 270°, so Kazu1 = 81 gives 240 - 270 + 45 = 15°
            ' before the Atan2 term.
            If Kazu1 >= 81 And Kazu1 <= 83 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 83) * PI / 180.0# - 270 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 84 And Kazu1 <= 86 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 86) * PI / 180.0# - 280 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 87 And Kazu1 <= 89 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 89) * PI / 180.0# - 290 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 90 And Kazu1 <= 92 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 92) * PI / 180.0# - 300 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 93 And Kazu1 <= 95 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 95) * PI / 180.0# - 310 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 96 And Kazu1 <= 98 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 98) * PI / 180.0# - 320 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 99 And Kazu1 <= 101 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 101) * PI / 180.0# - 330 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            If Kazu1 >= 102 And Kazu1 <= 104 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 104) * PI / 180.0# - 340 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            ' Last group: Kazu1 = 107 gives 0 - 350 + 45 = -305°, which is the same direction as
            ' 55°. No slot above 107 receives a heading.
            If Kazu1 >= 105 And Kazu1 <= 107 Then 'sh_Teki1_1_V36_3_Val0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = -120 * (Kazu1 - 107) * PI / 180.0# - 350 * PI / 180# + PI / 4.0# + System.Math.Atan2(ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30 - 0), ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25 - 0))
            End If
            ' These counters restart at 0 for every newly set-up slot. They are cleared on each
            ' setup, so values left over from an earlier use of the same pair are not carried
            ' forward.
            ch_Teki1_1_V36_3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_3_Val0_0_0_stf(Kazu0, Kazu1) = 0

            ' bonbon and its counter are also cleared here, so they begin from 0 along with the
            ' other per-slot state.
            ch_Teki1_1_V36_3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_3_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If
    End Sub
End Class
