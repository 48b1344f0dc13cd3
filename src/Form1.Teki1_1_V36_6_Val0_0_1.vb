' Fires, moves and retires a family of aimed ring bullets, and resets a separate Ray0_0 group of
' arrays. Bullet state lives in Form1 arrays indexed by an emitter number (Kazu0) and a bullet
' slot (Kazu1, 0 to 215). PutTeki1_1_V36_6_Val0_0_1 claims one free slot, places it relative to
' emitter Kazu0's Px/Py, gives it a speed of 16 and a heading built from the slot's ring position
' plus the Atan2 angle between the bullet and Jiki1_1, then marks it active. Each call of
' MoveTeki1_1_V36_6_Val0_0_1 advances every active slot, parks and frees slots far off screen, and
' sets ch_Jiki1_1_BonBon when one lands in the Jiki1_1 box. The two routines meet only through the
' shared arrays, so a slot moves only after Put has set its active flag to 1. InitTeki1_1_Ray0_0
' parks and zeroes every Ray0_0 entry for emitters 0 through ch_Teki1_1_MAX.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Launches one bullet into slot (Kazu0, Kazu1). Launching all 216 slots for one emitter gives
    ''' 36 rings of six bullets, each ring turned 10 degrees further than the one before. Neither
    ''' index is range-checked here, so both must lie within the array bounds.
    ''' </summary>
    Public Sub PutTeki1_1_V36_6_Val0_0_1(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' Only a free slot (active = 0) is set up. Calling this on a bullet already in flight
        ' changes nothing, so a slot cannot be relaunched until Move frees it.
        If ch_Teki1_1_V36_6_Val0_0_1_active(Kazu0, Kazu1) = 0 Then
            ' VB's And binds tighter than Or, so this reads as three ranges: emitters 1-6, 15-19
            ' or 28-30. Emitters outside these ranges and other than 55 get no new x or y. The
            ' slot keeps whatever position it last held, and the heading below is computed from
            ' that old position.
            If (Kazu0 >= 1 And Kazu0 <= 6 Or Kazu0 >= 15 And Kazu0 <= 19 Or Kazu0 >= 28 And Kazu0 <= 30) Then
                ' Offset from the emitter's Px is 10 - 40 + 10 = -20. The 80 / 2 is Double
                ' division, so the result is exact.
                ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 - 80 / 2 + 10
                ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 20 / 2
            End If
            ' Emitter 55 spawns at Px + 100 (10 + 80 + 10) and with the same +10 y offset as the
            ' first group.
            If Kazu0 = 55 Then
                ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 + 80 + 10
                ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 20 / 2
            End If
            ' Every valid slot gets speed 16 on both axes. A Kazu1 outside 0-215 gets no speed and
            ' matches none of the heading blocks below, so it would keep stale values.
            If Kazu1 >= 0 And Kazu1 <= 215 Then
                ch_Teki1_1_V36_6_Val0_0_1_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V36_6_Val0_0_1_dy(Kazu0, Kazu1) = 16
            End If

            ' Headings come in 36 blocks of six slots. In block g (slots 6g to 6g+5) the angle in
            ' degrees is 60*(Kazu1 - (6g+5)) + 10g + 315, added to the radian Atan2 of the vector
            ' from point (Px+25, Py+30) on Jiki1_1 to the bullet point (x+5, y+5). The six slots
            ' of a block are therefore 60 degrees apart and cover a full circle. Atan2 reads the x
            ' and y written just above, so the position must be set before this.
            If Kazu1 >= 0 And Kazu1 <= 5 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 5) * Math.PI) / 180 + 0 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            ' Example for slot 8 in block 1: 60*(8-11) = -180, then -180 + 10 + 315 = 145 degrees,
            ' about 2.53 rad past the Atan2 angle.
            If Kazu1 >= 6 And Kazu1 <= 11 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 11) * Math.PI) / 180 + (10 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            ' Block 2: slot 12 gets -300 + 20 + 315 = 35 degrees and slot 17 gets 0 + 20 + 315 =
            ' 335 degrees, both relative to the Atan2 angle.
            If Kazu1 >= 12 And Kazu1 <= 17 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 17) * Math.PI) / 180 + (20 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            If Kazu1 >= 18 And Kazu1 <= 23 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 23) * Math.PI) / 180 + (30 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            If Kazu1 >= 24 And Kazu1 <= 29 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 29) * Math.PI) / 180 + (40 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            If Kazu1 >= 30 And Kazu1 <= 35 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 35) * Math.PI) / 180 + (50 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            If Kazu1 >= 36 And Kazu1 <= 41 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 41) * Math.PI) / 180 + (60 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            If Kazu1 >= 42 And Kazu1 <= 47 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 47) * Math.PI) / 180 + (70 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            If Kazu1 >= 48 And Kazu1 <= 53 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 53) * Math.PI) / 180 + (80 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            If Kazu1 >= 54 And Kazu1 <= 59 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 59) * Math.PI) / 180 + (90 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            If Kazu1 >= 60 And Kazu1 <= 65 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 65) * Math.PI) / 180 + (100 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            If Kazu1 >= 66 And Kazu1 <= 71 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 71) * Math.PI) / 180 + (110 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            If Kazu1 >= 72 And Kazu1 <= 77 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 77) * Math.PI) / 180 + (120 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            If Kazu1 >= 78 And Kazu1 <= 83 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 83) * Math.PI) / 180 + (130 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            If Kazu1 >= 84 And Kazu1 <= 89 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 89) * Math.PI) / 180 + (140 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            If Kazu1 >= 90 And Kazu1 <= 95 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 95) * Math.PI) / 180 + (150 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            If Kazu1 >= 96 And Kazu1 <= 101 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 101) * Math.PI) / 180 + (160 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            If Kazu1 >= 102 And Kazu1 <= 107 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 107) * Math.PI) / 180 + (170 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            ' Math.PI here is the 180-degree step for block 18. It is written directly but matches
            ' the 10g pattern of the other blocks.
            If Kazu1 >= 108 And Kazu1 <= 113 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 113) * Math.PI) / 180 + Math.PI + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))


            If Kazu1 >= 114 And Kazu1 <= 119 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 119) * Math.PI) / 180 + (190 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))


            If Kazu1 >= 120 And Kazu1 <= 125 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 125) * Math.PI) / 180 + (200 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))


            If Kazu1 >= 126 And Kazu1 <= 131 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 131) * Math.PI) / 180 + (210 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))


            If Kazu1 >= 132 And Kazu1 <= 137 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 137) * Math.PI) / 180 + (220 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))


            If Kazu1 >= 138 And Kazu1 <= 143 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 143) * Math.PI) / 180 + (230 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))


            If Kazu1 >= 144 And Kazu1 <= 149 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 149) * Math.PI) / 180 + (240 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))


            If Kazu1 >= 150 And Kazu1 <= 155 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 155) * Math.PI) / 180 + (250 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))


            If Kazu1 >= 156 And Kazu1 <= 161 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 161) * Math.PI) / 180 + (260 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))


            If Kazu1 >= 162 And Kazu1 <= 167 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 167) * Math.PI) / 180 + (270 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))


            If Kazu1 >= 168 And Kazu1 <= 173 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 173) * Math.PI) / 180 + (280 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            If Kazu1 >= 174 And Kazu1 <= 179 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 179) * Math.PI) / 180 + (290 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            If Kazu1 >= 180 And Kazu1 <= 185 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 185) * Math.PI) / 180 + (300 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            If Kazu1 >= 186 And Kazu1 <= 191 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 191) * Math.PI) / 180 + (310 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            If Kazu1 >= 192 And Kazu1 <= 197 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 197) * Math.PI) / 180 + (320 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))

            If Kazu1 >= 198 And Kazu1 <= 203 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 203) * Math.PI) / 180 + (330 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))


            If Kazu1 >= 204 And Kazu1 <= 209 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 209) * Math.PI) / 180 + (340 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))


            ' Last block, g = 35. Slot 215 gets 0 + 350 + 315 = 665 degrees, which is 305 degrees
            ' after one turn. Cos and Sin accept angles past 2π, so no wrapping is needed.
            If Kazu1 >= 210 And Kazu1 <= 215 Then _
                ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1) = (60 * (Kazu1 - 215) * Math.PI) / 180 + (350 * Math.PI) / 180 + 7 * Math.PI / 4 + Math.Atan2(ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Py + 60 / 2), ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 - (ch_Jiki1_1_Px + 50 / 2))
            ' Timers, counters and flags from the slot's previous use are cleared so a reused slot
            ' starts fresh.
            ch_Teki1_1_V36_6_Val0_0_1_drt(Kazu0, Kazu1) = 0

            ch_Teki1_1_V36_6_Val0_0_1_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_6_Val0_0_1_stf(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_6_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_6_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Set active last. The free-slot check at the top of this Sub and the loop in Move
            ' both key on this flag.
            ch_Teki1_1_V36_6_Val0_0_1_active(Kazu0, Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Advances every active bullet one step and tests it against Jiki1_1. Both loops are Do...Loop
    ''' Until, so each body runs at least once. Each call visits emitters 0 through ch_Teki1_1_MAX
    ''' inclusive, and slots 0 through 215 within each emitter.
    ''' </summary>
    Public Sub MoveTeki1_1_V36_6_Val0_0_1()
        Dim Kazu0 As Integer
        Kazu0 = 0
        Do
            Dim Kazu1 As Integer
            Kazu1 = 0
            Do
                If ch_Teki1_1_V36_6_Val0_0_1_active(Kazu0, Kazu1) = 1 Then
                    ' The step is speed times the cosine or sine of the heading, rounded to a
                    ' whole number by CInt, which rounds .5 to even. With speed 16, heading 0
                    ' gives +16 on x and 0 on y. Heading π/4 gives 16 * 0.7071 = 11.31, which
                    ' becomes 11 on each axis, so diagonal paths are slightly slower.
                    ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) += CInt(ch_Teki1_1_V36_6_Val0_0_1_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) += CInt(ch_Teki1_1_V36_6_Val0_0_1_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V36_6_Val0_0_1_dr(Kazu0, Kazu1)))
                    ' A bullet more than 1000 units outside the 0..Screen_Width by
                    ' 0..Screen_Height area is retired. The margin lets bullets travel well past
                    ' the edges before they are dropped.
                    If ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) <= -1000 Or ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) >= Screen_Width + 1000 Or ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) <= -1000 Or ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) >= Screen_Height + 1000 Then
                        ' The parked point (-3550, -5550) is far off screen. Its negative x also
                        ' fails the x > 0 test below, so a bullet retired in this step cannot
                        ' score a hit.
                        ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) = -5000 + 1450
                        ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) = -3000 - 2550
                        ch_Teki1_1_V36_6_Val0_0_1_active(Kazu0, Kazu1) = 0
                    End If

                    ' Only bullets with positive x are hit-tested. This skips parked slots and
                    ' anything left of the screen edge.
                    If ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) > 0 Then
                        ' The hit test runs when ch_Jiki1_1_Active is 1 or when ch_Jiki1_1_BonBon
                        ' is still 0.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' Point-in-box test on the bullet point (x+5, y+5): it must lie within
                            ' Px+20..Px+30 on x and Py+30..Py+70 on y. Example: with Px = 100 and
                            ' Py = 200, a bullet x from 115 to 125 together with a y from 225 to
                            ' 265 counts as a hit.
                            If ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 >= ch_Jiki1_1_Px + 40 / 2 And ch_Teki1_1_V36_6_Val0_0_1_x(Kazu0, Kazu1) + 20 / 4 <= ch_Jiki1_1_Px + 60 / 2 Then
                                If ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 >= ch_Jiki1_1_Py + 60 / 2 And ch_Teki1_1_V36_6_Val0_0_1_y(Kazu0, Kazu1) + 20 / 4 <= ch_Jiki1_1_Py + 140 / 2 Then
                                    ' A hit only sets the flag. The bullet stays active and keeps
                                    ' moving, and later slots in the same call may set the flag
                                    ' again.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
                Kazu1 = Kazu1 + 1
            Loop Until Kazu1 > 215
            ' The outer bound is ch_Teki1_1_MAX, so every slot array needs at least that many
            ' emitter rows.
            Kazu0 = Kazu0 + 1
        Loop Until Kazu0 > ch_Teki1_1_MAX
    End Sub

    ''' <summary>
    ''' Puts every Ray0_0 entry into its idle state. It covers slots 0 to 20 (21 per emitter) plus
    ''' one set of per-emitter fields, for emitters 0 through ch_Teki1_1_MAX. None of the Val0_0_1
    ''' arrays above are touched.
    ''' </summary>
    Public Sub InitTeki1_1_Ray0_0()
        Dim Kazu0 As Integer

        Kazu0 = 0
        Do
            Dim Kazu1 As Integer
            Kazu1 = 0
            Do
                ' Idle slots are parked at (-2550, -3550), well off screen, with the active flag
                ' at 0.
                sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(Kazu0, Kazu1) = -3000 + 450
                sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(Kazu0, Kazu1) = -3000 - 550
                sp_bl_1y_Teki1_1_Ray0_0_ww0_0_active(Kazu0, Kazu1) = 0
                ' Angles, speeds, rotation and counters are zeroed so a later launch starts from
                ' no motion.
                bl_Teki1_1_Ray0_0_ww0_0_Dr(Kazu0, Kazu1) = 0
                bl_Teki1_1_Ray0_0_ww0_0_Dr2(Kazu0, Kazu1) = 0
                bl_Teki1_1_Ray0_0_ww0_0_D_Mt(Kazu0, Kazu1) = 0
                bl_Teki1_1_Ray0_0_ww0_0_dx(Kazu0, Kazu1) = 0
                bl_Teki1_1_Ray0_0_ww0_0_dy(Kazu0, Kazu1) = 0
                sp_bl_1y_Teki1_1_Ray0_0_ww0_0_rot(Kazu0, Kazu1) = 0
                bl_Teki1_1_Ray0_0_ww0_0_D_Mv(Kazu0, Kazu1) = 0
                bl_Teki1_1_Ray0_0_ww0_0_stf(Kazu0, Kazu1) = 0
                Kazu1 = Kazu1 + 1
            Loop Until Kazu1 > 20
            ' Per-emitter flags and counters are cleared after the slot loop. The emitter's own
            ' Ray0_0 position is parked at the same off-screen point as its slots.
            bl_Teki1_1_Ray0_0_ww0_0_Set_Active(Kazu0) = 0
            bl_Teki1_1_Ray0_0_ww0_0_St(Kazu0) = 0
            bl_Teki1_1_Ray0_0_ww0_0_On(Kazu0) = 0
            ch_Teki1_1_Ray0_0_ww0_0_x(Kazu0) = -3000 + 450
            ch_Teki1_1_Ray0_0_ww0_0_y(Kazu0) = -3000 - 550
            bl_Teki1_1_Ray0_0_ww0_0_Suugi100(Kazu0) = 0
            bl_Teki1_1_Ray0_0_ww0_0_Suugi100_2(Kazu0) = 0

            Kazu0 = Kazu0 + 1
        Loop Until Kazu0 > ch_Teki1_1_MAX
    End Sub

End Class
