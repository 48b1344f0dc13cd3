Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Places shot Kazu1 of enemy Kazu0 and aims it at the player. A slot whose active flag is not
    ''' 0 is left untouched, so calling again on a live shot does nothing.
    ''' </summary>
    Public Sub PutTeki1_1_V1_6_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        '敵の設置
        If ch_Teki1_1_V1_6_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            '星黒板
            If (m_Back_No = 2 Or m_Back_No = 4) And ((Kazu0 >= 15 And Kazu0 <= 17) Or (Kazu0 >= 28 And Kazu0 <= 30) Or (Kazu0 = 52)) Or m_Back_No = 1 And Kazu0 = 55 Then
                ' The enclosing test groups as (background 2 or 4 and Kazu0 in the list) Or
                ' (background 1 and Kazu0 = 55), since And binds tighter than Or. Only this branch
                ' sets x, y, dx and dy; for other backgrounds the aim below reads whatever x and y
                ' already hold.
                If Kazu1 >= 0 And Kazu1 <= 59 Then
                    ' Left emitter: with the enemy at (200, 100) the shot starts at (150, 170).
                    ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 - 60
                    ' Both emitters use this same y formula, so they sit on one row 70 below Py
                    ' and differ only in x; moving one emitter up or down means editing both
                    ' blocks.
                    ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 60
                    ' This method writes dx and dy only here, both as 14, and only inside this
                    ' background branch; neither is derived from dr, so for other backgrounds they
                    ' keep whatever the slot last held.
                    ch_Teki1_1_V1_6_Val0_0_0_dx(Kazu0, Kazu1) = 14
                    ch_Teki1_1_V1_6_Val0_0_0_dy(Kazu0, Kazu1) = 14
                End If
                ' The two emitter ranges meet at 59/60 without overlap, so each Kazu1 from 0 to
                ' MAX gets exactly one position. A Kazu1 above MAX gets neither a position nor a
                ' direction in this branch.
                If Kazu1 >= 60 And Kazu1 <= ch_Teki1_1_V1_6_Val0_0_0_MAX Then
                    ' Right emitter: same enemy gives (270, 170), 120 to the right of the left
                    ' one.
                    ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 + 60
                    ' Same +70 row offset as the left emitter; keep the two in step.
                    ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 60
                    ' Same fixed 14 as the left emitter, so the two emitters differ only in their
                    ' starting x.
                    ch_Teki1_1_V1_6_Val0_0_0_dx(Kazu0, Kazu1) = 14
                    ch_Teki1_1_V1_6_Val0_0_0_dy(Kazu0, Kazu1) = 14
                End If
                ' Position must be set before this point because Atan2 reads x and y. Atan2 of
                ' (shot minus player) points from the player to the shot; adding PI turns it round
                ' toward the player.
                If Kazu1 >= 0 And Kazu1 <= 5 Then
                    ' Six shots per fan, 6 degrees apart: Kazu1 = 0 gives 6 * -5 + 15 = -15
                    ' degrees off the aim line, Kazu1 = 5 gives +15. Each group of six repeats the
                    ' same fan.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 5) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                ' Each six-slot block subtracts its own last index, so the offset depends only on
                ' Kazu1 mod 6 and equals 6 * (Kazu1 mod 6) - 15 degrees. That gives the symmetric
                ' set -15, -9, -3, +3, +9, +15, and no shot flies exactly along the aim line.
                If Kazu1 >= 6 And Kazu1 <= 11 Then
                    ' Worked aim: a shot at (150, 170) has centre (155, 175), and a player at
                    ' (130, 370) has centre (155, 400). Atan2(175 - 400, 155 - 155) = Atan2(-225,
                    ' 0) = -PI/2, and adding PI gives PI/2, pointing from the shot toward the
                    ' player at larger y. Kazu1 = 6 then adds 6 * -5 + 15 = -15 degrees, so dr is
                    ' 75 degrees, stored in radians as about 1.309.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 11) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 12 And Kazu1 <= 17 Then
                    ' Atan2 returns values in (-PI, PI], so after adding PI the aim lies in (0,
                    ' 2PI], and the fan offset can push dr a little below 0 or above 2PI. Nothing
                    ' here wraps dr back into a single turn. Kazu1 = 14 gives 6 * (14 - 17) + 15 =
                    ' -3 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 17) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 18 And Kazu1 <= 23 Then
                    ' If the shot centre and the player centre coincide, .NET's Math.Atan2(0, 0)
                    ' returns 0, so the aim line falls back to exactly PI plus the fan offset.
                    ' Kazu1 = 21 gives 6 * -2 + 15 = +3 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 23) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 24 And Kazu1 <= 29 Then
                    ' The range tests are separate Ifs rather than ElseIf, but no two ranges
                    ' overlap, so at most one of them assigns dr on a call.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 29) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 30 And Kazu1 <= 35 Then
                    ' Kazu1 = 33 gives 6 * (33 - 35) + 15 = +3 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 35) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 36 And Kazu1 <= 41 Then
                    ' The player position is read only at this moment and kept as an angle in dr,
                    ' so the fan is aimed where the player was when the slot was placed, not where
                    ' the player is later.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 41) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 42 And Kazu1 <= 47 Then
                    ' Kazu1 = 47, the last slot of this fan, gives 6 * 0 + 15 = +15 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 47) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 48 And Kazu1 <= 53 Then
                    ' Kazu1 = 48, the first slot of this fan, gives 6 * -5 + 15 = -15 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 53) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                ' The fan end is taken from the constant (59), so it must stay equal to this
                ' group's last index.
                If Kazu1 >= 54 And Kazu1 <= 59 Then
                    ' Kazu1 = 54 gives 6 * -5 + 15 = -15 degrees, and Kazu1 = 59, the last slot on
                    ' the left emitter, gives +15.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 59) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                ' Right-hand emitter starts its fans again at -15 degrees.
                If Kazu1 >= 60 And Kazu1 <= 65 Then
                    ' These slots take their x from the right emitter, so their aim line starts
                    ' 120 to the right. In the same frame it therefore points at the player at a
                    ' slightly different angle from the left fans. Kazu1 = 60 gives -15 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 65) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 66 And Kazu1 <= 71 Then
                    ' Kazu1 = 68 gives 6 * (68 - 71) + 15 = -3 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 71) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 72 And Kazu1 <= 77 Then
                    ' Kazu1 = 72 gives 6 * -5 + 15 = -15 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 77) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 78 And Kazu1 <= 83 Then
                    ' Kazu1 = 82 gives 6 * -1 + 15 = +9 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 83) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 84 And Kazu1 <= 89 Then
                    ' Kazu1 = 86 gives 6 * (86 - 89) + 15 = -3 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 89) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 90 And Kazu1 <= 95 Then
                    ' Kazu1 = 91 gives 6 * -4 + 15 = -9 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 95) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 96 And Kazu1 <= 101 Then
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 101) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 102 And Kazu1 <= 107 Then
                    ' Kazu1 = 105 gives 6 * (105 - 107) + 15 = +3 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 107) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 108 And Kazu1 <= 113 Then
                    ' Kazu1 = 113, the last slot of this fan, gives +15 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 113) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                ' The fan end is taken from the constant (119), so it must stay equal to this
                ' group's last index.
                If Kazu1 >= 114 And Kazu1 <= ch_Teki1_1_V1_6_Val0_0_0_MAX Then
                    ' With MAX at 119, Kazu1 = 116 gives 6 * (116 - 119) + 15 = -3 degrees. If MAX
                    ' falls below 114, this block never runs. If MAX rises, the group grows past
                    ' six slots and its first offsets drop below -15: MAX = 125 would give Kazu1 =
                    ' 114 an offset of 6 * -11 + 15 = -51 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - ch_Teki1_1_V1_6_Val0_0_0_MAX) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
            End If
            '天球の位置
            If m_Back_No = 20 Then
                ' Two shots per fan, 10 degrees apart: Kazu1 = 0 gives -10 + 5 = -5 degrees, Kazu1
                ' = 1 gives +5. Only Kazu1 0 to 11 get a direction.
                If Kazu1 >= 0 And Kazu1 <= 1 Then
                    ' This branch and the ones below each test background numbers that the first
                    ' branch's test rejects and that no other branch shares, so on any call at
                    ' most one branch assigns dr.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 1) * PI / 180 + 5 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 2 And Kazu1 <= 3 Then
                    ' Kazu1 = 2 gives 10 * (2 - 3) + 5 = -5 degrees and Kazu1 = 3 gives +5, the
                    ' same pair as slots 0 and 1.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 3) * PI / 180 + 5 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 4 And Kazu1 <= 5 Then
                    ' Kazu1 = 5 gives 10 * 0 + 5 = +5 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 5) * PI / 180 + 5 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 6 And Kazu1 <= 7 Then
                    ' As with the other pairs, the block subtracts its own last index, so the
                    ' offset works out to 10 * (Kazu1 mod 2) - 5 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 7) * PI / 180 + 5 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 8 And Kazu1 <= 9 Then
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 9) * PI / 180 + 5 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 10 And Kazu1 <= 11 Then
                    ' Kazu1 = 10 gives 10 * -1 + 5 = -5 degrees; this is the last pair aimed for
                    ' this background.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 11) * PI / 180 + 5 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
            End If
            '天球の位置
            If m_Back_No = 30 Then
                ' Four shots per fan, 10 degrees apart: -15, -5, +5 and +15 degrees. Only Kazu1 0
                ' to 23 get a direction.
                If Kazu1 >= 0 And Kazu1 <= 3 Then
                    ' Offsets work out to 10 * (Kazu1 mod 4) - 15 degrees; Kazu1 = 2 gives 10 * -1
                    ' + 15 = +5.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 3) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 4 And Kazu1 <= 7 Then
                    ' Kazu1 = 5 gives 10 * (5 - 7) + 15 = -5 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 7) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 8 And Kazu1 <= 11 Then
                    ' Kazu1 = 8 gives 10 * (8 - 11) + 15 = -15 degrees, the first shot of the
                    ' third fan.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 11) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 12 And Kazu1 <= 15 Then
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 15) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                ' The fan end uses the constant 19, so it must stay equal to this group's last
                ' index.
                If Kazu1 >= 16 And Kazu1 <= 19 Then
                    ' Kazu1 = 17 gives 10 * -2 + 15 = -5 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 19) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 20 And Kazu1 <= 23 Then
                    ' Kazu1 = 23, the last slot aimed for this background, gives +15 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 23) * PI / 180 + 15 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
            End If
            ' Backgrounds 40 and 50 produce the identical fan, and no other branch tests these
            ' values.
            If m_Back_No = 40 Or m_Back_No = 50 Then
                ' Six shots per fan, 10 degrees apart: 10 * -5 + 25 = -25 up to +25 degrees. Only
                ' Kazu1 0 to 35 get a direction.
                If Kazu1 >= 0 And Kazu1 <= 5 Then
                    ' Offsets work out to 10 * (Kazu1 mod 6) - 25 degrees; Kazu1 = 2 gives 10 * -3
                    ' + 25 = -5. The whole fan spans 50 degrees, wider than the 30-degree fans of
                    ' the first branch.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 5) * PI / 180 + 25 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 6 And Kazu1 <= 11 Then
                    ' Kazu1 = 11 gives 10 * 0 + 25 = +25 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 11) * PI / 180 + 25 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 12 And Kazu1 <= 17 Then
                    ' Kazu1 = 15 gives 10 * (15 - 17) + 25 = +5 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 17) * PI / 180 + 25 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 18 And Kazu1 <= 23 Then
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 23) * PI / 180 + 25 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 24 And Kazu1 <= 29 Then
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 29) * PI / 180 + 25 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 30 And Kazu1 <= 35 Then
                    ' Kazu1 = 35, the last slot aimed here, gives +25 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 35) * PI / 180 + 25 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
            End If
            '天球の位置
            If m_Back_No = 60 Or m_Back_No = 70 Then
                ' Ten shots per fan, 10 degrees apart: 10 * -9 + 45 = -45 up to +45 degrees. Only
                ' Kazu1 0 to 59 get a direction.
                If Kazu1 >= 0 And Kazu1 <= 9 Then
                    ' Offsets work out to 10 * (Kazu1 mod 10) - 45 degrees. Kazu1 = 4 gives 10 *
                    ' -5 + 45 = -5 and Kazu1 = 5 gives +5, so the ten shots straddle the aim line
                    ' and span 90 degrees in all.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 9) * PI / 180 + 45 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                ' The fan end uses the constant 19, which matches this group's last index.
                If Kazu1 >= 10 And Kazu1 <= 19 Then
                    ' Kazu1 = 10 gives 10 * (10 - 19) + 45 = -45 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 19) * PI / 180 + 45 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 20 And Kazu1 <= 29 Then
                    ' Kazu1 = 27 gives 10 * (27 - 29) + 45 = +25 degrees.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 29) * PI / 180 + 45 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 30 And Kazu1 <= 39 Then
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 39) * PI / 180 + 45 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 40 And Kazu1 <= 49 Then
                    ' Kazu1 = 40 gives 10 * -9 + 45 = -45 degrees, the first shot of the fifth
                    ' fan.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 49) * PI / 180 + 45 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                ' The fan end uses the constant 59, which matches this group's last index.
                If Kazu1 >= 50 And Kazu1 <= 59 Then
                    ' Kazu1 = 59 gives +45 degrees. With six ten-shot fans, this branch aims 60
                    ' slots, more than any of the other single-background branches.
                    ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 59) * PI / 180 + 45 * PI / 180 + PI + Math.Atan2(ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
            End If
            ' Clears what the slot kept from its previous use, so a reused shot starts with fresh
            ' timers and no explosion state.
            ch_Teki1_1_V1_6_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ' Like drt, acnt restarts from 0 on every placement, whichever background branch ran.
            ch_Teki1_1_V1_6_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ' bonbon and bonbon_cnt are cleared together; leaving either one set would carry its
            ' old value into the new shot.
            ch_Teki1_1_V1_6_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_6_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Set last and whatever the background, even if no branch above matched. In that case
            ' dr, x and y keep their earlier values.
            ch_Teki1_1_V1_6_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

End Class
