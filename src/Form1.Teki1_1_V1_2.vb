' Runs one bullet pattern in which each enemy Kazu0 owns a row of bullet slots Kazu1, stored in
' parallel two-dimensional arrays of position, speed, angle, timers and flags.
' SetTeki1_1_V1_2_Val0_0_0 advances a counter for each enemy. When m_Back_No is 2 or 4, it calls
' PutTeki1_1_V1_2_Val0_0_0 at fixed counts for enemies 18 and 19, launching bullets in left and
' right pairs. Put fills a free slot with a fixed fan angle, or with an angle aimed at the
' ch_Jiki1_1 position plus a symmetric spread, chosen by m_Back_No. MoveTeki1_1_V1_2_Val0_0_0
' steps each active bullet, retires those that leave the bounds and sets ch_Jiki1_1_BonBon on
' contact. InitTeki1_1_V1_4_ek_Val0_0_0 resets a separate 40-slot family to a parked, inactive
' state.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "PutTeki1_1_V1_2_Val0_0_0"
    ''' <summary>
    ''' Acts only on an inactive slot, so a call on a bullet in flight changes nothing. Position and
    ''' speed are set only in the m_Back_No 2 or 4 branch for enemies 18 and 19. The other branches
    ''' set only dr and keep whatever x, y, dx and dy the slot already holds. Every accepted call
    ''' clears the timers and flags and sets active to 1, whatever m_Back_No is.
    ''' </summary>
    Public Sub PutTeki1_1_V1_2_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V1_2_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If (m_Back_No = 2 Or m_Back_No = 4) And (Kazu0 = 18 Or Kazu0 = 19) Then
                ' Slots 0 to 9 form the left stream, starting 20 pixels left of the enemy's Px and
                ' 70 below its Py, at speed 16 on each axis.
                If Kazu1 >= 0 And Kazu1 <= 9 Then
                    ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 - 30
                    ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 60
                    ch_Teki1_1_V1_2_Val0_0_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V1_2_Val0_0_0_dy(Kazu0, Kazu1) = 16
                End If
                ' Slots 10 to 19 form the right stream, 60 pixels further right at Px + 40, with
                ' the same height and speed.
                If Kazu1 >= 10 And Kazu1 <= 19 Then
                    ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 + 30
                    ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 60
                    ch_Teki1_1_V1_2_Val0_0_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V1_2_Val0_0_0_dy(Kazu0, Kazu1) = 16
                End If
                ' Angles are radians on a Math.PI / 2 base, and Move adds dy times Sin(dr) to y,
                ' so that base moves straight along +y. Enemy 18 tilts 2 degrees per slot below
                ' the last of its ten: slot 0 gets -18 + 90 = 72 degrees, slot 9 gets exactly 90,
                ' and slots 10 to 19 repeat the sweep.
                If Kazu0 = 18 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = (2 * (Kazu1 - 9)) * Math.PI / 180 + Math.PI / 2
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = (2 * (Kazu1 - 19)) * Math.PI / 180 + Math.PI / 2
                    End If
                End If
                ' Enemy 19 flips the sign. Slot 0 gets 18 + 90 = 108 degrees, so its Cos is
                ' negative where enemy 18's is positive, and the two fans lean toward opposite x
                ' directions.
                If Kazu0 = 19 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = (-2 * (Kazu1 - 9)) * Math.PI / 180 + Math.PI / 2
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = (-2 * (Kazu1 - 19)) * Math.PI / 180 + Math.PI / 2
                    End If
                End If
            End If

            ' Math.PI + Atan2 of the vector from (Px + 25, Py + 30) of ch_Jiki1_1 to the bullet
            ' point (x + 5, y + 5) gives the direction from the bullet toward that point. Here
            ' slots come in pairs, each adding 10 * (Kazu1 - last of pair) + 5 degrees. Slot 0
            ' gets -5 and slot 1 gets +5, so the two straddle the aim line.
            If m_Back_No = 20 Then
                If Kazu1 >= 0 And Kazu1 <= 1 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 1) * Math.PI / 180 + (5 * 1) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 2 And Kazu1 <= 3 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 3) * Math.PI / 180 + (5 * 1) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 4 And Kazu1 <= 5 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 5) * Math.PI / 180 + (5 * 1) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 6 And Kazu1 <= 7 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 7) * Math.PI / 180 + (5 * 1) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 8 And Kazu1 <= 9 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 9) * Math.PI / 180 + (5 * 1) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 10 And Kazu1 <= 11 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 11) * Math.PI / 180 + (5 * 1) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
            End If

            ' Groups of four on a 15 degree base: slot 0 gets 10 * (0 - 3) + 15 = -15, then slots
            ' 1 to 3 get -5, 5 and 15, repeating for each group up to slot 23.
            If m_Back_No = 30 Then
                If Kazu1 >= 0 And Kazu1 <= 3 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 3) * Math.PI / 180 + (5 * 3) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 4 And Kazu1 <= 7 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 7) * Math.PI / 180 + (5 * 3) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 8 And Kazu1 <= 11 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 11) * Math.PI / 180 + (5 * 3) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 12 And Kazu1 <= 15 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 15) * Math.PI / 180 + (5 * 3) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 16 And Kazu1 <= 19 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 19) * Math.PI / 180 + (5 * 3) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 20 And Kazu1 <= 23 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 23) * Math.PI / 180 + (5 * 3) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
            End If

            ' Groups of six: 10 * (k - 5) + 25 gives -25, -15, -5, 5, 15 and 25 degrees across
            ' each group of slots 0 to 35, for both m_Back_No 40 and 50.
            If m_Back_No = 40 Or m_Back_No = 50 Then
                If Kazu1 >= 0 And Kazu1 <= 5 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 5) * Math.PI / 180 + (5 * 5) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 6 And Kazu1 <= 11 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 11) * Math.PI / 180 + (5 * 5) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 12 And Kazu1 <= 17 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 17) * Math.PI / 180 + (5 * 5) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 18 And Kazu1 <= 23 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 23) * Math.PI / 180 + (5 * 5) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 24 And Kazu1 <= 29 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 29) * Math.PI / 180 + (5 * 5) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 30 And Kazu1 <= 35 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 35) * Math.PI / 180 + (5 * 5) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
            End If

            ' Groups of ten: 10 * (k - 9) + 45 spans -45 to 45 degrees in steps of 10 across each
            ' group of slots 0 to 59. In each aimed case the base is 5 times (group size - 1),
            ' which centres a 10-degree-step spread on the aim line.
            If m_Back_No = 60 Or m_Back_No = 70 Then
                If Kazu1 >= 0 And Kazu1 <= 9 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 9) * Math.PI / 180 + (5 * 9) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 10 And Kazu1 <= 19 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 19) * Math.PI / 180 + (5 * 9) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 20 And Kazu1 <= 29 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 29) * Math.PI / 180 + (5 * 9) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 30 And Kazu1 <= 39 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 39) * Math.PI / 180 + (5 * 9) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 40 And Kazu1 <= 49 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 49) * Math.PI / 180 + (5 * 9) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 50 And Kazu1 <= 59 Then
                    ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 59) * Math.PI / 180 + (5 * 9) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
            End If

            ' drt counts frames since launch, and Move re-aims at 16 on m_Back_No 4, so zeroing it
            ' restarts that timer for a reused slot.
            ch_Teki1_1_V1_2_Val0_0_0_drt(Kazu0, Kazu1) = 0

            ch_Teki1_1_V1_2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Move steps only slots flagged 1, and Put will not touch this slot again until Move
            ' clears the flag when the bullet leaves the bounds.
            ch_Teki1_1_V1_2_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
#End Region

#Region "SetTeki1_1_V1_2_Val0_0_0"
    ''' <summary>
    ''' Advances enemy Kazu0's counter and launches bullets when the counter equals fixed values.
    ''' </summary>
    Public Sub SetTeki1_1_V1_2_Val0_0_0(ByVal Kazu0 As Integer)
        ' The counter advances only while the enemy is active and its BonBon flag is 0. Otherwise
        ' it holds its value.
        If ch_Teki1_1_Active(Kazu0) = 1 And ch_Teki1_1_BonBon(Kazu0) = 0 Then
            ch_Teki1_1_V1_2_Val0_0_0_cnt(Kazu0) += 1
        End If

        ' Every third counted tick from 3 to 30 launches left slot k and its right partner k + 10,
        ' so count 3 gives slots 0 and 10 and count 30 gives 9 and 19. These checks also run when
        ' the counter did not advance. A count held on a threshold then calls Put again on each
        ' call, which relaunches the pair only once both slots are inactive.
        If (m_Back_No = 2 Or m_Back_No = 4) And (Kazu0 = 18 Or Kazu0 = 19) Then
            If ch_Teki1_1_V1_2_Val0_0_0_cnt(Kazu0) = 1 * 1 * 3 Then
                PutTeki1_1_V1_2_Val0_0_0(Kazu0, 0)
                PutTeki1_1_V1_2_Val0_0_0(Kazu0, 10)
            End If
            If ch_Teki1_1_V1_2_Val0_0_0_cnt(Kazu0) = 2 * 1 * 3 Then
                PutTeki1_1_V1_2_Val0_0_0(Kazu0, 1)
                PutTeki1_1_V1_2_Val0_0_0(Kazu0, 11)
            End If
            If ch_Teki1_1_V1_2_Val0_0_0_cnt(Kazu0) = 3 * 1 * 3 Then
                PutTeki1_1_V1_2_Val0_0_0(Kazu0, 2)
                PutTeki1_1_V1_2_Val0_0_0(Kazu0, 12)
            End If
            If ch_Teki1_1_V1_2_Val0_0_0_cnt(Kazu0) = 4 * 1 * 3 Then
                PutTeki1_1_V1_2_Val0_0_0(Kazu0, 3)
                PutTeki1_1_V1_2_Val0_0_0(Kazu0, 13)
            End If
            If ch_Teki1_1_V1_2_Val0_0_0_cnt(Kazu0) = 5 * 1 * 3 Then
                PutTeki1_1_V1_2_Val0_0_0(Kazu0, 4)
                PutTeki1_1_V1_2_Val0_0_0(Kazu0, 14)
            End If
            If ch_Teki1_1_V1_2_Val0_0_0_cnt(Kazu0) = 6 * 1 * 3 Then
                PutTeki1_1_V1_2_Val0_0_0(Kazu0, 5)
                PutTeki1_1_V1_2_Val0_0_0(Kazu0, 15)
            End If
            If ch_Teki1_1_V1_2_Val0_0_0_cnt(Kazu0) = 7 * 1 * 3 Then
                PutTeki1_1_V1_2_Val0_0_0(Kazu0, 6)
                PutTeki1_1_V1_2_Val0_0_0(Kazu0, 16)
            End If
            If ch_Teki1_1_V1_2_Val0_0_0_cnt(Kazu0) = 8 * 1 * 3 Then
                PutTeki1_1_V1_2_Val0_0_0(Kazu0, 7)
                PutTeki1_1_V1_2_Val0_0_0(Kazu0, 17)
            End If
            If ch_Teki1_1_V1_2_Val0_0_0_cnt(Kazu0) = 9 * 1 * 3 Then
                PutTeki1_1_V1_2_Val0_0_0(Kazu0, 8)
                PutTeki1_1_V1_2_Val0_0_0(Kazu0, 18)
            End If
            If ch_Teki1_1_V1_2_Val0_0_0_cnt(Kazu0) = 10 * 1 * 3 Then
                PutTeki1_1_V1_2_Val0_0_0(Kazu0, 9)
                PutTeki1_1_V1_2_Val0_0_0(Kazu0, 19)
            End If
        End If

        If Kazu0 = 54 Or Kazu0 = 55 Then
            ' Enemies 54 and 55 wrap instead. The counter returns to 0 on reaching 160, so
            ' it runs 0 to 159 and repeats every 160 counted ticks.
            If ch_Teki1_1_V1_2_Val0_0_0_cnt(Kazu0) >= 160 Then
                ch_Teki1_1_V1_2_Val0_0_0_cnt(Kazu0) = 0
            End If
        Else
            ' Other enemies stop at 2080 (160 * 13): reaching it sets the counter to 2090. Each
            ' later advance to 2091 is pulled back to 2090, so the count stays far above every
            ' launch threshold and cannot grow further.
            If ch_Teki1_1_V1_2_Val0_0_0_cnt(Kazu0) >= 160 * 13 Then
                ch_Teki1_1_V1_2_Val0_0_0_cnt(Kazu0) = 160 * 13 + 10
            End If
        End If
    End Sub
#End Region

#Region "MoveTeki1_1_V1_2_Val0_0_0"
    ''' <summary>
    ''' Visits each enemy from 0 to ch_Teki1_1_MAX and each slot from 0 to
    ''' ch_Teki1_1_V1_2_Val0_0_0_MAX. An index beyond an array's declared bound throws
    ''' IndexOutOfRangeException, so these limits must fit the slot arrays.
    ''' </summary>
    Public Sub MoveTeki1_1_V1_2_Val0_0_0()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer

        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To ch_Teki1_1_V1_2_Val0_0_0_MAX
                If ch_Teki1_1_V1_2_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    If (m_Back_No = 2 Or m_Back_No = 4) And (Kazu0 = 18 Or Kazu0 = 19) Then
                        ' Only on m_Back_No 4 do the bullets of enemies 18 and 19 re-aim; on 2
                        ' they keep the fan angle from Put. When drt reaches 16 (32 / 2), dr is
                        ' replaced once by the exact direction toward (Px + 25, Py + 30), with no
                        ' spread.
                        If m_Back_No = 4 And (Kazu0 = 18 Or Kazu0 = 19) Then
                            ch_Teki1_1_V1_2_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            If ch_Teki1_1_V1_2_Val0_0_0_drt(Kazu0, Kazu1) = 32 / 2 Then
                                ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI + Math.Atan2(ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                            End If
                        End If
                    End If

                    ' Each axis moves by its own rounded component, dx with Cos and dy with Sin,
                    ' and CInt rounds halves to even. With dx = dy = 16 and dr = 72 degrees, x
                    ' gains CInt(4.94) = 5 and y gains CInt(15.22) = 15 every frame.
                    ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) += CInt(ch_Teki1_1_V1_2_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) += CInt(ch_Teki1_1_V1_2_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V1_2_Val0_0_0_dr(Kazu0, Kazu1)))

                    ' A bullet is removed once it is 130 pixels past the left edge, 30 past Screen_Width,
                    ' or 60 above 0 or below Screen_Height.
                    If ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) <= 0 - 130 Or ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) >= Screen_Width + 30 Or ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) <= 0 - 120 / 2 Or ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) >= Screen_Height + 120 / 2 Then
                        ' A removed bullet is parked at Screen_Width + 2550 with its flag cleared. It
                        ' still reaches the x > 0 guard and hit test below in this same frame.
                        ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) = Screen_Width + 2550
                        ' The Single or Double quotient is rounded when stored, the same way as in
                        ' InitTeki1_1_V1_4_ek_Val0_0_0.
                        ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) = (Screen_Height - 10) / 2
                        ch_Teki1_1_V1_2_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If

                    ' The hit test compares the bullet point (x + 5, y + 5) against a box from Px
                    ' + 20 to Px + 30 (100 / 2 * 3 / 5 = 30) and from Py + 30 to Py + 70. With Px
                    ' = 100 and Py = 200, a bullet hits when x is 115 to 125 and y is 225 to 265.
                    If ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' The gate passes when either ch_Jiki1_1_Active is 1 or ch_Jiki1_1_BonBon
                        ' is 0, so it fails only when Active is not 1 and BonBon is already
                        ' nonzero.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V1_2_Val0_0_0_x(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Px + 100 / 2 * 3 / 5 Then
                                If ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Py + 100 / 2 * 3 / 5 And ch_Teki1_1_V1_2_Val0_0_0_y(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' The bullet keeps its active flag after a hit. Only crossing
                                    ' the bounds above clears it.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Resets the V1_4_ek family, with 40 slots (0 to 39) per enemy, to the parked state that
    ''' MoveTeki1_1_V1_2_Val0_0_0 gives a retired bullet. x is set to Screen_Width + 2550, y to
    ''' mid-height, and speeds, angle, timers and flags to zero.
    ''' </summary>
    Public Sub InitTeki1_1_V1_4_ek_Val0_0_0()
        Dim i0 As Integer
        Dim i1 As Integer
        For i0 = 0 To ch_Teki1_1_MAX
            For i1 = 0 To 39
                ch_Teki1_1_V1_4_ek_Val0_0_0_x(i0, i1) = Screen_Width + 2550
                ' (Screen_Height - 10) / 2 is floating division. Storing it in an Integer rounds it, so a
                ' .5 result goes to the even neighbour. The same applies where bullets are parked
                ' in Move.
                ch_Teki1_1_V1_4_ek_Val0_0_0_y(i0, i1) = (Screen_Height - 10) / 2
                ch_Teki1_1_V1_4_ek_Val0_0_0_dx(i0, i1) = 0
                ch_Teki1_1_V1_4_ek_Val0_0_0_dy(i0, i1) = 0
                ch_Teki1_1_V1_4_ek_Val0_0_0_dr(i0, i1) = 0.0!
                ch_Teki1_1_V1_4_ek_Val0_0_0_drt(i0, i1) = 0
                ch_Teki1_1_V1_4_ek_Val0_0_0_acnt(i0, i1) = 0
                ch_Teki1_1_V1_4_ek_Val0_0_0_bonbon(i0, i1) = 0
                ch_Teki1_1_V1_4_ek_Val0_0_0_bonbon_cnt(i0, i1) = 0
                ' Clearing active lets a launcher that checks this flag fill the slot again.
                ch_Teki1_1_V1_4_ek_Val0_0_0_active(i0, i1) = 0
            Next i1
            ' The enemy's counter is cleared after its 40 slots, so counting starts over from 0.
            ch_Teki1_1_V1_4_ek_Val0_0_0_cnt(i0) = 0
        Next i0
    End Sub
End Class
