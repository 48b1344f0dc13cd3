' Runs one enemy bullet pattern of up to 108 bullets per spawn point (Kazu1 0 to 107). The bullets
' come in triples 120 degrees apart, each triple turned a further 10 degrees, all headed relative
' to where the player stands when the bullet is placed. PutTeki1_1_V36_3_Val0_0_1 arms one free
' slot with a start point, speed and heading. MoveTeki1_1_V36_3_Val0_0_1 is the per-frame step: it
' advances armed slots, retires those far off screen and flags a player hit through
' ch_Jiki1_1_BonBon. The two share the per-slot arrays indexed (Kazu0, Kazu1) and the active flag,
' which Put sets to 1 and Move clears to 0, so a slot can only be re-armed after Move has retired
' it. InitTeki1_1_V36_4_Val0_0_0 resets a second set of 144 slots per spawn point to an idle,
' inactive state.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region " RequireDeclare "

#End Region

#Region " ch_Teki Declare "


    ''' <summary>
    ''' Arms bullet slot (Kazu0, Kazu1): Kazu0 picks the spawn point whose ch_Teki1_1_Px/Py give the
    ''' start, and Kazu1 picks the bullet within the pattern and so its heading. Position is written
    ''' before speed and heading because every heading formula below reads the new x and y.
    ''' </summary>
    Public Sub PutTeki1_1_V36_3_Val0_0_1(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' A slot that is already active is left untouched, so calling this again for a live bullet
        ' neither restarts nor re-aims it.
        If ch_Teki1_1_V36_3_Val0_0_1_active(Kazu0, Kazu1) = 0 Then
            ' And binds tighter than Or in VB, so this reads as three ranges: Kazu0 1 to 6, 15 to
            ' 19 and 28 to 30 start at +40 in x and +10 in y from the spawn point. For Kazu0 = 55
            ' the next block uses +80 in x instead. Any other Kazu0 keeps whatever x and y the
            ' slot already holds, such as -3550,-5550 left by a retire.
            If Kazu0 >= 1 And Kazu0 <= 6 Or Kazu0 >= 15 And Kazu0 <= 19 _
                     Or Kazu0 >= 28 And Kazu0 <= 30 Then
                ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 + 30
                ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10
            End If
            If Kazu0 = 55 Then
                ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 + 70
                ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10
            End If
            ' Both speeds become 16 for Kazu1 0 to 107; outside that range dx and dy keep their
            ' old values.
            If Kazu1 >= 0 And Kazu1 <= 107 Then
                ch_Teki1_1_V36_3_Val0_0_1_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V36_3_Val0_0_1_dy(Kazu0, Kazu1) = 16
            End If
            ' Heading in radians. Atan2 takes the vector from the player's point (Px+25, Py+30) to
            ' the bullet's point (x+5, y+5), so on its own it points straight away from the
            ' player, and (Math.PI * 2) * 7 / 8 adds 315 degrees to that. The first term spreads
            ' the triple: Kazu1 0, 1, 2 add -240, -120 and 0 degrees.
            If Kazu1 >= 0 And Kazu1 <= 2 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                      120 * (Kazu1 - 2) * Math.PI / 180 + 0 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                      ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                          ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            ' Same formula with this triple's last index and 10 more degrees. Example, Kazu1 = 4:
            ' 120 * (4 - 5) + 10 + 315 = 205 degrees plus the aim angle. Kazu1 3 and 5 give 85 and
            ' 325, so successive triples step the whole spread round by 10 degrees.
            If Kazu1 >= 3 And Kazu1 <= 5 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                      120 * (Kazu1 - 5) * Math.PI / 180 + 10 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                      ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                          ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 6 And Kazu1 <= 8 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                      120 * (Kazu1 - 8) * Math.PI / 180 + 20 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                      ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                          ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 9 And Kazu1 <= 11 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                      120 * (Kazu1 - 11) * Math.PI / 180 + 30 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                      ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                          ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 12 And Kazu1 <= 14 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                      120 * (Kazu1 - 14) * Math.PI / 180 + 40 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                      ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                          ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 15 And Kazu1 <= 17 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                      120 * (Kazu1 - 17) * Math.PI / 180 + 50 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                      ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                          ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 18 And Kazu1 <= 20 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                      120 * (Kazu1 - 20) * Math.PI / 180 + 60 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                      ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                          ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 21 And Kazu1 <= 23 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                      120 * (Kazu1 - 23) * Math.PI / 180 + 70 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                      ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                          ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 24 And Kazu1 <= 26 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                      120 * (Kazu1 - 26) * Math.PI / 180 + 80 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                      ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                          ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 27 And Kazu1 <= 29 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                      120 * (Kazu1 - 29) * Math.PI / 180 + 90 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                      ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                          ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 30 And Kazu1 <= 32 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                      120 * (Kazu1 - 32) * Math.PI / 180 + 100 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                      ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                          ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 33 And Kazu1 <= 35 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                      120 * (Kazu1 - 35) * Math.PI / 180 + 110 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                      ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                          ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            ' Here the first term uses Kazu1 - 18: Kazu1 36, 37, 38 give 2160, 2280 and 2400
            ' degrees, which as angles are 0, 120 and 240. That is the same three directions as
            ' -240, -120 and 0, reached by a different Kazu1.
            If Kazu1 >= 36 And Kazu1 <= 38 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                      120 * (Kazu1 - 18) * Math.PI / 180 + 120 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                      ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                          ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 39 And Kazu1 <= 41 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                      120 * (Kazu1 - 41) * Math.PI / 180 + 130 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                      ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                          ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 42 And Kazu1 <= 44 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                    120 * (Kazu1 - 44) * Math.PI / 180 + 140 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 45 And Kazu1 <= 47 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                    120 * (Kazu1 - 47) * Math.PI / 180 + 150 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 48 And Kazu1 <= 50 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                    120 * (Kazu1 - 50) * Math.PI / 180 + 160 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 51 And Kazu1 <= 53 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                    120 * (Kazu1 - 53) * Math.PI / 180 + 170 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 54 And Kazu1 <= 56 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                    120 * (Kazu1 - 56) * Math.PI / 180 + 180 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 57 And Kazu1 <= 59 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                    120 * (Kazu1 - 59) * Math.PI / 180 + 190 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 60 And Kazu1 <= 62 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                    120 * (Kazu1 - 62) * Math.PI / 180 + 200 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 63 And Kazu1 <= 65 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                    120 * (Kazu1 - 65) * Math.PI / 180 + 210 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 66 And Kazu1 <= 68 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                    120 * (Kazu1 - 68) * Math.PI / 180 + 220 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 69 And Kazu1 <= 71 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                    120 * (Kazu1 - 71) * Math.PI / 180 + 230 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 72 And Kazu1 <= 74 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                    120 * (Kazu1 - 74) * Math.PI / 180 + 240 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 75 And Kazu1 <= 77 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                    120 * (Kazu1 - 77) * Math.PI / 180 + 250 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 78 And Kazu1 <= 80 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                    120 * (Kazu1 - 80) * Math.PI / 180 + 260 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 81 And Kazu1 <= 83 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                    120 * (Kazu1 - 83) * Math.PI / 180 + 270 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 84 And Kazu1 <= 86 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                    120 * (Kazu1 - 86) * Math.PI / 180 + 280 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 87 And Kazu1 <= 89 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                    120 * (Kazu1 - 89) * Math.PI / 180 + 290 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 90 And Kazu1 <= 92 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                    120 * (Kazu1 - 92) * Math.PI / 180 + 300 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 93 And Kazu1 <= 95 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                    120 * (Kazu1 - 95) * Math.PI / 180 + 310 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 96 And Kazu1 <= 98 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                    120 * (Kazu1 - 98) * Math.PI / 180 + 320 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 99 And Kazu1 <= 101 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                    120 * (Kazu1 - 101) * Math.PI / 180 + 330 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 102 And Kazu1 <= 104 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                    120 * (Kazu1 - 104) * Math.PI / 180 + 340 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            ' The last triple, Kazu1 105 to 107, adds 350 degrees, so the 10 degree steps from 0
            ' to 350 cover one full turn over the 36 triples.
            If Kazu1 >= 105 And Kazu1 <= 107 Then ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1) = _
                    120 * (Kazu1 - 107) * Math.PI / 180 + 350 * Math.PI / 180 + (Math.PI * 2) * 7 / 8 + Math.Atan2( _
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), _
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            ' The remaining per-slot fields are cleared so nothing from the slot's previous bullet
            ' carries over; MoveTeki1_1_V36_3_Val0_0_1 does not read any of them.
            ch_Teki1_1_V36_3_Val0_0_1_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_3_Val0_0_1_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_3_Val0_0_1_stf(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_3_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_3_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Set last, after every other field is filled, so Move picks the bullet up on its next
            ' pass with complete data.
            ch_Teki1_1_V36_3_Val0_0_1_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Per-frame step for this set. It scans Kazu0 from 0 to ch_Teki1_1_MAX inclusive and Kazu1 0
    ''' to 107, so the arrays need at least those bounds, and a slot armed outside that Kazu1 range
    ''' is never moved.
    ''' </summary>
    Public Sub MoveTeki1_1_V36_3_Val0_0_1()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer
        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 107
                If ch_Teki1_1_V36_3_Val0_0_1_active(Kazu0, Kazu1) = 1 Then

                    ' Each step is speed times the cosine or sine of the heading, rounded by CInt
                    ' to whole pixels, with halves going to the nearest even number. Example: dx =
                    ' dy = 16 at a 45 degree heading gives 16 * 0.7071 = 11.31, so x and y each
                    ' move 11. A heading of 0 moves x by 16 and y by 0.
                    ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) += CInt(ch_Teki1_1_V36_3_Val0_0_1_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) += CInt(ch_Teki1_1_V36_3_Val0_0_1_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V36_3_Val0_0_1_dr(Kazu0, Kazu1)))

                    ' A bullet is retired only once it is 1000 px past an edge, measured against
                    ' 0, Screen_Width and Screen_Height. It is then parked at -3550,-5550, which lies beyond that
                    ' margin and fails the x > 0 test below, so it cannot score a hit in the same
                    ' frame.
                    If ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) <= -1000 Or ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) >= Screen_Width + 1000 Or ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) <= -1000 Or ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) >= Screen_Height + 1000 Then
                        ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) = -3550
                        ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) = -5550
                        ch_Teki1_1_V36_3_Val0_0_1_active(Kazu0, Kazu1) = 0
                    End If

                    ' Hit test against the player's box. A bullet at x 0 or less is never tested,
                    ' whether or not it is on screen.
                    If ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) > 0 Then
                        ' Because this is Or, a player with Active = 1 is still tested when BonBon
                        ' is already 1; an inactive player is tested only while BonBon is 0.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The bullet point x + 5 must lie in Px + 20 to Px + 30, a 10 px wide
                            ' band. With Px = 100 that is bullet x 115 to 125.
                            If ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V36_3_Val0_0_1_x(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Px + 30 Then
                                ' The bullet point y + 5 must lie in Py + 30 to Py + 70, a 40 px
                                ' tall band. With Py = 200 that is bullet y 225 to 265.
                                If ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V36_3_Val0_0_1_y(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' Only the player flag is set. The bullet stays active and
                                    ' keeps moving, so it can pass this test again on later
                                    ' frames.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If
            Next
        Next
    End Sub

    'ch_Teki1_1_V36_4_Val0_0_0
    'ch_Teki1_1_V36_4_Val0_0_0
    Public Sub InitTeki1_1_V36_4_Val0_0_0()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer
        ' Resets a second set of per-slot arrays. Kazu0 spans 0 to ch_Teki1_1_MAX like the first
        ' set, but Kazu1 runs 0 to 143, giving 144 slots against the first set's 108.
        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 143
                ' Idle bullets sit 2550 px right of Screen_Width. That is past the 1000 px off-screen
                ' margin used for the first set, and well to the right of the field.
                ch_Teki1_1_V36_4_Val0_0_0_x(Kazu0, Kazu1) = Screen_Width + 2550
                ' The / operator yields a Double, which is rounded when stored. Example: Screen_Height =
                ' 480 gives 235; Screen_Height = 481 gives 235.5, which becomes 236.
                ch_Teki1_1_V36_4_Val0_0_0_y(Kazu0, Kazu1) = (Screen_Height - 10) / 2
                ch_Teki1_1_V36_4_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_4_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_4_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_4_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_4_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_4_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_4_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_4_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ' Speed, heading and the other fields are zeroed and active is 0, so each slot
                ' starts idle at the parked point above rather than with values from an earlier
                ' run.
                ch_Teki1_1_V36_4_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next
            ' The per-Kazu0 counter is reset once per spawn point, after its 144 slots, so it
            ' starts from 0 together with them.
            ch_Teki1_1_V36_4_Val0_0_0_cnt(Kazu0) = 0
        Next
    End Sub

#End Region

End Class
