' Sets up one entry of a group of parallel arrays indexed by Kazu0 and Kazu1, giving it a start
' position, a value of 16 on both axes and an angle, then clears its counters and marks it active.
' The position comes from ch_Teki1_1_Px and ch_Teki1_1_Py at index Kazu0. The angle adds a fixed
' offset, chosen by Kazu1, to the Math.Atan2 direction from the point (ch_Jiki1_1_Px + 25,
' ch_Jiki1_1_Py + 30) to the entry's own point shifted by 5. The position has to be written before
' the angle, because the angle reads it. The active flag acts as a guard: a call on an entry
' already set to 1 changes nothing until other code sets the flag back to 0.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Kazu1 picks one of 216 slots, 0 to 215, laid out as 36 groups of six. Inside a group the six
    ''' slots get angles 60 degrees apart, and each later group turns the whole set by a further
    ''' minus 10 degrees, so the 36 groups sweep a full 360 degrees. A Kazu1 outside a range skips
    ''' that range's assignments but still reaches the resets at the end.
    ''' </summary>
    Public Sub PutTeki1_1_V36_6_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' Only an inactive entry (active = 0) is set up. Any other value makes the whole call do
        ' nothing, so calling it again cannot reset an entry that is already in use.
        If (ch_Teki1_1_V36_6_Val0_0_0_active(Kazu0, Kazu1) = 0) Then
            ' Only these Kazu0 values and 55 get a position. For any other Kazu0 the x and y
            ' arrays keep whatever they held before, and the angle below is worked out from those
            ' old values.
            If ((Kazu0 >= 1 And Kazu0 <= 6) Or (Kazu0 >= 15 And Kazu0 <= 19) Or (Kazu0 >= 28 And Kazu0 <= 30)) Then
                ' The net x offset is minus 20 from ch_Teki1_1_Px, and y is ch_Teki1_1_Py plus 10;
                ' for example Px = 100 and Py = 50 give x = 80 and y = 60.
                ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 - 30
                ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10
            End If
            ' Same rule as the block above but with a net x offset of minus 80, so Px = 100 gives
            ' x = 20. Kazu0 = 55 is not in the earlier ranges, so the two blocks never both apply.
            If (Kazu0 = 55) Then
                ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 - 90
                ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10
            End If
            ' Both axis values are fixed at 16 for every Kazu1 from 0 to 215. An out-of-range
            ' Kazu1 leaves the old dx and dy in place.
            If (Kazu1 >= 0 And Kazu1 <= 215) Then
                ch_Teki1_1_V36_6_Val0_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V36_6_Val0_0_0_dy(Kazu0, Kazu1) = 16
            End If
            ' Each block sets dr in radians as (Kazu1 minus the block's last index) times minus 60
            ' degrees, less 10 degrees per block, plus 45 degrees, plus the Atan2 angle. Before
            ' the Atan2 term, Kazu1 = 0 gives 300 + 45 = 345 degrees and Kazu1 = 5 gives 45
            ' degrees.
            If (Kazu1 >= 0 And Kazu1 <= 5) Then
                ' Math.Atan2 takes the y difference first, then the x difference. It returns the
                ' direction from the shifted Jiki point to the entry's point, between minus pi and
                ' pi. When both differences are zero it returns 0, so only the fixed part is left.
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 5) * Math.PI / 180 - 0 * Math.PI + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            ' The extra minus 10 degrees turns this whole group. Kazu1 = 8 gives 180 - 10 + 45 =
            ' 215 degrees, about 3.75 radians, before the Atan2 term.
            If (Kazu1 >= 6 And Kazu1 <= 11) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 11) * Math.PI / 180 - 10 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 12 And Kazu1 <= 17) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 17) * Math.PI / 180 - 20 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 18 And Kazu1 <= 23) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 23) * Math.PI / 180 - 30 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 24 And Kazu1 <= 29) Then
                ' Kazu1 = 24 is this group's first slot: 300 - 40 + 45 = 305 degrees before Atan2.
                ' That is 40 degrees short of slot 0's 345.
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 29) * Math.PI / 180 - 40 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 30 And Kazu1 <= 35) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 35) * Math.PI / 180 - 50 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 36 And Kazu1 <= 41) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 41) * Math.PI / 180 - 60 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 42 And Kazu1 <= 47) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 47) * Math.PI / 180 - 70 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 48 And Kazu1 <= 53) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 53) * Math.PI / 180 - 80 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            ' The upper bound and the block end here are both 59, which gives this block
            ' its 60-degree steps and the 6-per-block layout.
            If (Kazu1 >= 54 And Kazu1 <= 59) Then
                ' With minus 90 degrees, this group's last slot (Kazu1 = 59) gets 45 - 90 = minus
                ' 45 degrees plus Atan2, a quarter turn from slot 5.
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 59) * Math.PI / 180 - 90 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 60 And Kazu1 <= 65) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 65) * Math.PI / 180 - 100 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 66 And Kazu1 <= 71) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 71) * Math.PI / 180 - 110 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 72 And Kazu1 <= 77) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 77) * Math.PI / 180 - 120 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 78 And Kazu1 <= 83) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 83) * Math.PI / 180 - 130 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 84 And Kazu1 <= 89) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 89) * Math.PI / 180 - 140 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 90 And Kazu1 <= 95) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 95) * Math.PI / 180 - 150 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 96 And Kazu1 <= 101) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 101) * Math.PI / 180 - 160 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 102 And Kazu1 <= 107) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 107) * Math.PI / 180 - 170 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 108 And Kazu1 <= 113) Then
                ' At the halfway group, slot 113 gets 45 - 180 = minus 135 degrees plus Atan2,
                ' opposite slot 5.
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 113) * Math.PI / 180 - 180 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            ' The bounds here are 119, the same way as in the block ending at 59, so the
            ' block lines up with 114 to 119.
            If (Kazu1 >= 114 And Kazu1 <= 119) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 119) * Math.PI / 180 - 190 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 120 And Kazu1 <= 125) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 125) * Math.PI / 180 - 200 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 126 And Kazu1 <= 131) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 131) * Math.PI / 180 - 210 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 132 And Kazu1 <= 137) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 137) * Math.PI / 180 - 220 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 138 And Kazu1 <= 143) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 143) * Math.PI / 180 - 230 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 144 And Kazu1 <= 149) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 149) * Math.PI / 180 - 240 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 150 And Kazu1 <= 155) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 155) * Math.PI / 180 - 250 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 156 And Kazu1 <= 161) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 161) * Math.PI / 180 - 260 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 162 And Kazu1 <= 167) Then
                ' Kazu1 = 162 gives 300 - 270 + 45 = 75 degrees before Atan2. No angle is wrapped
                ' into one turn, so the fixed part across all 216 slots runs from minus 305 to 345
                ' degrees.
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 167) * Math.PI / 180 - 270 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 168 And Kazu1 <= 173) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 173) * Math.PI / 180 - 280 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 174 And Kazu1 <= 179) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 179) * Math.PI / 180 - 290 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 180 And Kazu1 <= 185) Then
                ' Kazu1 = 180 gives 300 - 300 + 45 = 45 degrees, the same fixed part as slot 5,
                ' because this group has turned by as much as one slot's full 300-degree spread.
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 185) * Math.PI / 180 - 300 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 186 And Kazu1 <= 191) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 191) * Math.PI / 180 - 310 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 192 And Kazu1 <= 197) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 197) * Math.PI / 180 - 320 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 198 And Kazu1 <= 203) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 203) * Math.PI / 180 - 330 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 204 And Kazu1 <= 209) Then
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 209) * Math.PI / 180 - 340 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            If (Kazu1 >= 210 And Kazu1 <= 215) Then
                ' The last group turns by minus 350 degrees, 10 short of a full turn, so a next
                ' group would land on group 0's angles. Any Kazu1 above 215 gets no angle at all.
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = -60 * (Kazu1 - 215) * Math.PI / 180 - 350 * Math.PI / 180 + Math.PI / 4 + Math.Atan2((ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If
            ' These five counters are zeroed on every activation, even when Kazu0 or Kazu1 fell
            ' outside the ranges above, so an activated entry always starts from cleared counters.
            ch_Teki1_1_V36_6_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_6_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_6_Val0_0_0_stf(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_6_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_6_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' The flag is written last, after every other field. From here on the check at the top
            ' blocks another setup of this entry until other code clears the flag to 0.
            ch_Teki1_1_V36_6_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub


End Class
