' Fires and advances a spread of bullets kept in parallel two-dimensional arrays on the form: the
' first index (Kazu0) picks a shooter and the second (Kazu1) picks one of 180 bullet slots.
' PutTeki1_1_V36_5_Val0_0_1 arms one inactive slot. It sets a start point from that shooter's
' ch_Teki1_1_Px/Py, a speed of 16, and a heading measured from the ch_Jiki1_1_Px/Py box, then
' marks the slot active. Each call of MoveTeki1_1_V36_5_Val0_0_1 steps every active slot, retires
' slots that are far off screen, and sets ch_Jiki1_1_BonBon to 1 when a bullet lands inside that
' box. Both methods share the per-slot arrays, and the active flag decides which one currently
' owns a slot. The last method resets a separate, larger set of arrays with a different suffix.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Arms slot (Kazu0, Kazu1) of the V36_5 arrays. Kazu1 chooses both whether a speed is set and
    ''' which heading the slot gets. The caller gets no signal when the slot was already busy.
    ''' </summary>
    Sub PutTeki1_1_V36_5_Val0_0_1(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' A slot that is already active is left untouched, so calling Put twice with the same
        ' indices keeps the first bullet's flight instead of restarting it.
        If ch_Teki1_1_V36_5_Val0_0_1_active(Kazu0, Kazu1) = 0 Then
            ' Only these shooter indices and 55 get a fresh start point. For any other Kazu0 the
            ' slot keeps whatever x and y it last held, such as the -3550, -5550 written when
            ' MoveTeki1_1_V36_5_Val0_0_1 retires it.
            If (Kazu0 >= 1 And Kazu0 <= 6) Or (Kazu0 >= 15 And Kazu0 <= 19) Or (Kazu0 >= 28 And Kazu0 <= 30) Then
                ' +10 - 30 nets to 20 left of ch_Teki1_1_Px. For example, Px = 200 gives x = 180,
                ' and CInt rounds any fractional part, with halves going to even.
                ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) + 10.0 - 30.0)
                ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) = CInt(ch_Teki1_1_Py(Kazu0) + 10.0)
            End If
            If Kazu0 = 55 Then
                ' Shooter 55 instead starts 90 to the right of its Px. For example, Px = 200 gives
                ' x = 290, and y uses the same +10 offset as the other shooters.
                ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) + 10.0 + 80.0)
                ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) = CInt(ch_Teki1_1_Py(Kazu0) + 10.0)
            End If
            ' Both components get 16, so a bullet covers about 16 per step before rounding. A
            ' Kazu1 outside 0 to 179 keeps the dx and dy it already had.
            If (Kazu1 >= 0 And Kazu1 <= 179) Then
                ch_Teki1_1_V36_5_Val0_0_1_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V36_5_Val0_0_1_dy(Kazu0, Kazu1) = 16
            End If
            ' Every heading line shares one formula. Take group g = Kazu1 \ 5 and member i = Kazu1
            ' Mod 5. The heading in radians is (72 × (i − 4) + 10 × g + 315) degrees plus the
            ' Atan2 angle of the vector from (ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 30) to the
            ' bullet point (x + 5, y + 5). Each group is therefore a full ring of five headings 72
            ' degrees apart, and each later group turns its ring 10 degrees further. For example,
            ' Kazu1 = 0 gives 27 degrees plus the Atan2 angle.
            If (Kazu1 >= 0 And Kazu1 <= 4) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 4)) * Math.PI / 180) + (0) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            ' Example: Kazu1 = 7 is group 1 with i = 2, so the fixed part is 72 × (7 − 9) + 10 +
            ' 315 = 181 degrees. The ranges never overlap, so at most one line writes dr.
            If (Kazu1 >= 5 And Kazu1 <= 9) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 9)) * Math.PI / 180) + (10 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            ' Every heading reads the x and y written earlier in this method. Placing the position
            ' lines after these would aim from the slot's old position.
            If (Kazu1 >= 10 And Kazu1 <= 14) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 14)) * Math.PI / 180) + (20 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 15 And Kazu1 <= 19) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 19)) * Math.PI / 180) + (30 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 20 And Kazu1 <= 24) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 24)) * Math.PI / 180) + (40 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 25 And Kazu1 <= 29) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 29)) * Math.PI / 180) + (50 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 30 And Kazu1 <= 34) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 34)) * Math.PI / 180) + (60 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 35 And Kazu1 <= 39) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 39)) * Math.PI / 180) + (70 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 40 And Kazu1 <= 44) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 44)) * Math.PI / 180) + (80 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 45 And Kazu1 <= 49) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 49)) * Math.PI / 180) + (90 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 50 And Kazu1 <= 54) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 54)) * Math.PI / 180) + (100 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 55 And Kazu1 <= 59) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 59)) * Math.PI / 180) + (110 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 60 And Kazu1 <= 64) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 64)) * Math.PI / 180) + (120 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 65 And Kazu1 <= 69) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 69)) * Math.PI / 180) + (130 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 70 And Kazu1 <= 74) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 74)) * Math.PI / 180) + (140 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 75 And Kazu1 <= 79) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 79)) * Math.PI / 180) + (150 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 80 And Kazu1 <= 84) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 84)) * Math.PI / 180) + (160 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 85 And Kazu1 <= 89) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 89)) * Math.PI / 180) + (170 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            ' Group 18 adds 180 degrees, so slots 90 to 179 repeat the rings of slots 0 to 89
            ' turned half a circle. Sums above 2π work unchanged with Cos and Sin.
            If (Kazu1 >= 90 And Kazu1 <= 94) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 94)) * Math.PI / 180) + (180 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 95 And Kazu1 <= 99) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 99)) * Math.PI / 180) + (190 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 100 And Kazu1 <= 104) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 104)) * Math.PI / 180) + (200 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 105 And Kazu1 <= 109) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 109)) * Math.PI / 180) + (210 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 110 And Kazu1 <= 114) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 114)) * Math.PI / 180) + (220 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 115 And Kazu1 <= 119) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 119)) * Math.PI / 180) + (230 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 120 And Kazu1 <= 124) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 124)) * Math.PI / 180) + (240 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 125 And Kazu1 <= 129) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 129)) * Math.PI / 180) + (250 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 130 And Kazu1 <= 134) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 134)) * Math.PI / 180) + (260 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 135 And Kazu1 <= 139) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 139)) * Math.PI / 180) + (270 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 140 And Kazu1 <= 144) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 144)) * Math.PI / 180) + (280 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 145 And Kazu1 <= 149) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 149)) * Math.PI / 180) + (290 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 150 And Kazu1 <= 154) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 154)) * Math.PI / 180) + (300 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 155 And Kazu1 <= 159) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 159)) * Math.PI / 180) + (310 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 160 And Kazu1 <= 164) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 164)) * Math.PI / 180) + (320 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 165 And Kazu1 <= 169) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 169)) * Math.PI / 180) + (330 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If (Kazu1 >= 170 And Kazu1 <= 174) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 174)) * Math.PI / 180) + (340 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            ' Kazu1 = 179 is the last member of group 35: 72 × 0 + 350 + 315 = 665 degrees, which
            ' is the same direction as 305 degrees.
            If (Kazu1 >= 175 And Kazu1 <= 179) Then ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1) = ((72 * (Kazu1 - 179)) * Math.PI / 180) + (350 * Math.PI / 180) + Math.PI * 7 / 4 + Math.Atan2(ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            ' The counters and flags below are cleared so a reused slot carries nothing over from
            ' its earlier flight. MoveTeki1_1_V36_5_Val0_0_1 reads none of them.
            ch_Teki1_1_V36_5_Val0_0_1_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_5_Val0_0_1_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_5_Val0_0_1_stf(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_5_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_5_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active last hands the slot to MoveTeki1_1_V36_5_Val0_0_1, which skips any
            ' slot whose flag is not 1.
            ch_Teki1_1_V36_5_Val0_0_1_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Advances every V36_5 bullet by one step, then tests it against the ch_Jiki1_1 box. The two
    ''' components are rounded separately, so a step is not exactly 16 long. At 27 degrees, 16 × cos
    ''' gives 14.26, which becomes 14, and 16 × sin gives 7.26, which becomes 7. The same rounding
    ''' repeats on every step, so a long flight drifts from the exact line.
    ''' </summary>
    Sub MoveTeki1_1_V36_5_Val0_0_1()
        ' Kazu0 runs up to and including ch_Teki1_1_MAX, and only Kazu1 0 to 179 are visited.
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 179
                If ch_Teki1_1_V36_5_Val0_0_1_active(Kazu0, Kazu1) = 1 Then
                    ' CInt rounds each component to a whole number, with halves going to even, so
                    ' x and y stay integers from step to step.
                    ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) += CInt(ch_Teki1_1_V36_5_Val0_0_1_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) += CInt(ch_Teki1_1_V36_5_Val0_0_1_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V36_5_Val0_0_1_dr(Kazu0, Kazu1)))
                    ' A bullet is removed only once it is 1000 past any edge of the Screen_Width by Screen_Height
                    ' area, so its slot stays taken for a while after it leaves view.
                    If (ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) <= -1000 Or ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) >= Screen_Width + 1000 Or ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) <= -1000 Or ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) >= Screen_Height + 1000) Then
                        ' The parking coordinates lie far outside the screen. The negative x also
                        ' stops the hit test below from running for this bullet in the same pass.
                        ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) = -3550
                        ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) = -5550
                        ch_Teki1_1_V36_5_Val0_0_1_active(Kazu0, Kazu1) = 0
                    End If
                    ' Only bullets with x above 0 are hit-tested, so a bullet whose x is 0 or less
                    ' never sets the flag, even when it overlaps the box.
                    If ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) > 0 Then
                        ' The test runs while ch_Jiki1_1_Active is 1 or ch_Jiki1_1_BonBon is still
                        ' 0. Once Active is not 1 and BonBon is not 0, bullets pass without
                        ' effect.
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            ' Point-in-box check: the bullet point (x + 5, y + 5) must lie from 20
                            ' to 30 right of ch_Jiki1_1_Px and from 30 to 70 below ch_Jiki1_1_Py,
                            ' ends included. For example, Px = 100 and Py = 200 accept x from 115
                            ' to 125 and y from 225 to 265.
                            If (ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V36_5_Val0_0_1_x(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Px + 30) Then
                                If (ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V36_5_Val0_0_1_y(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Py + 70) Then
                                    ' A hit only sets the flag. The bullet stays active and keeps
                                    ' moving, and later hits in the same pass simply write 1
                                    ' again.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Resets every slot of the V36_6 arrays, a set separate from the V36_5 arrays used above. The
    ''' inner loop runs Kazu1 from 0 to 215, which is 36 more than the V36_5 loops, so these arrays
    ''' need a second dimension of at least 216.
    ''' </summary>
    Sub InitTeki1_1_V36_6_Val0_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 179 + 36
                ' The slot is parked 2550 past Screen_Width and left inactive, so it neither moves nor
                ' hits until it is placed again.
                ch_Teki1_1_V36_6_Val0_0_0_x(Kazu0, Kazu1) = Screen_Width + 2550
                ' "/" gives a Double and CInt rounds halves to even. For example, Screen_Height = 480 gives
                ' 235, and Screen_Height = 481 gives 235.5, which rounds to 236.
                ch_Teki1_1_V36_6_Val0_0_0_y(Kazu0, Kazu1) = CInt((Screen_Height - 10) / 2)
                ' With zero speeds and a zero heading, a slot marked active without being placed
                ' again would stay where it is.
                ch_Teki1_1_V36_6_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_6_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_6_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_6_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_6_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_6_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_6_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_6_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_6_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next
            ' This per-shooter counter is cleared once for each Kazu0, after all of that shooter's
            ' slots, and the V36_5 methods never touch it.
            ch_Teki1_1_V36_6_Val0_0_0_cnt(Kazu0) = 0
        Next
    End Sub
End Class
