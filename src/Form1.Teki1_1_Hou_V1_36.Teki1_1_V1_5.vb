' Runs three families of enemy bullets for the Teki1_1 enemies, each stored in parallel arrays
' indexed by enemy number and bullet slot. A Set method takes an enemy index and advances that
' enemy's counter. At fixed counter values it calls the matching Put method, which fills one
' bullet slot only if that slot is inactive. A Move method steps every active bullet along its
' angle, parks and deactivates bullets that leave the play area, and sets ch_Jiki1_1_BonBon to 1
' when a bullet lands in the player's hit box. Init methods return a family's slots and counters
' to the parked, inactive state.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '(既存関数)
    '関数名:             PutTeki1_1_Hou_V1_36_Val0_0_1
    '引数１:             Kazu0 弾カズ
    '引数２:             Kazu1 間数
    Sub PutTeki1_1_Hou_V1_36_Val0_0_1(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' Does nothing while slot Kazu1 is still in flight, so a spawn time that comes before that
        ' slot's previous bullet has left the play area produces no new bullet.
        If ch_Teki1_1_Hou_V1_36_Val0_0_1_active(Kazu0, Kazu1) = 0 Then
            ' Both index ranges receive identical values. Enemy indices outside 175–179 and
            ' 185–189 leave position and motion unchanged, and SetTeki1_1_Hou_V1_36_Val0_0_1 only
            ' calls with those ranges. The bullet starts 10 pixels right of and 10 below the
            ' enemy's position.
            If Kazu0 >= 175 And Kazu0 <= 179 Then ch_Teki1_1_Hou_V1_36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
            If Kazu0 >= 175 And Kazu0 <= 179 Then ch_Teki1_1_Hou_V1_36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10
            If Kazu0 >= 175 And Kazu0 <= 179 Then ch_Teki1_1_Hou_V1_36_Val0_0_1_dx(Kazu0, Kazu1) = 24
            If Kazu0 >= 175 And Kazu0 <= 179 Then ch_Teki1_1_Hou_V1_36_Val0_0_1_dy(Kazu0, Kazu1) = 24
            ' The angle in radians is 90° plus the enemy's ch_Teki1_1_Rt1_6 in degrees. With Rt1_6
            ' = 0 each Move step is CInt(24·cos 90°) = 0 in x and CInt(24·sin 90°) = 24 in y. With
            ' Rt1_6 = 30 the angle is 120°, which gives steps of -12 in x and 21 in y.
            If Kazu0 >= 175 And Kazu0 <= 179 Then ch_Teki1_1_Hou_V1_36_Val0_0_1_dr(Kazu0, Kazu1) = 90 * PI / 180 + ch_Teki1_1_Rt1_6(Kazu0) * PI / 180
            If Kazu0 >= 185 And Kazu0 <= 189 Then ch_Teki1_1_Hou_V1_36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
            If Kazu0 >= 185 And Kazu0 <= 189 Then ch_Teki1_1_Hou_V1_36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10
            If Kazu0 >= 185 And Kazu0 <= 189 Then ch_Teki1_1_Hou_V1_36_Val0_0_1_dx(Kazu0, Kazu1) = 24
            If Kazu0 >= 185 And Kazu0 <= 189 Then ch_Teki1_1_Hou_V1_36_Val0_0_1_dy(Kazu0, Kazu1) = 24
            If Kazu0 >= 185 And Kazu0 <= 189 Then ch_Teki1_1_Hou_V1_36_Val0_0_1_dr(Kazu0, Kazu1) = 90 * PI / 180 + ch_Teki1_1_Rt1_6(Kazu0) * PI / 180

            ' These fields are cleared here, but the Move method in this file does not read them.
            ch_Teki1_1_Hou_V1_36_Val0_0_1_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_V1_36_Val0_0_1_acnt(Kazu0, Kazu1) = 0

            ch_Teki1_1_Hou_V1_36_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_V1_36_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Once the slot is marked active, MoveTeki1_1_Hou_V1_36_Val0_0_1 starts moving it, and
            ' the guard above blocks any new spawn into it until it leaves the play area.
            ch_Teki1_1_Hou_V1_36_Val0_0_1_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    'Set Teki1 Hou V1_36 Val0_0_1
    '(既存関数)
    '関数名:  SetTeki1_1_Hou_V1_36_Val0_0_1
    '引数１:       Kazu0 敵の種類＝１（画像Cut1)
    '説明:       idは連番
    Sub SetTeki1_1_Hou_V1_36_Val0_0_1(ByVal Kazu0 As Integer)

        ' The volley runs only on backgrounds 5, 6 and 7 and only for the ten enemy indices
        ' listed. Every other call goes to the Else branch.
        If (m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7) And (Kazu0 >= 175 And Kazu0 <= 179 Or Kazu0 >= 185 And Kazu0 <= 189) Then
            ' The counter advances only while the enemy is active, not hit, and has a hit count of
            ' zero. Otherwise it keeps its value, which pauses the volley partway through.
            If ch_Teki1_1_Active(Kazu0) = 1 Then
                If ch_Teki1_1_BonBon(Kazu0) = 0 Then
                    If ch_Teki1_1_BonBon_Cnt(Kazu0) = 0 Then
                        ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) += 1
                        ' Each even count fires one slot, slot = count / 2 - 1, so counts 2, 4 …
                        ' 72 fill slots 0 to 35 in order. That is one bullet every second call,
                        ' and a full volley spans 72 calls. Odd counts fire nothing.
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 2 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 0)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 4 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 1)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 6 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 2)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 8 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 3)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 10 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 4)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 12 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 5)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 14 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 6)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 16 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 7)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 18 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 8)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 20 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 9)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 22 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 10)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 24 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 11)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 26 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 12)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 28 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 13)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 30 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 14)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 32 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 15)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 34 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 16)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 36 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 17)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 38 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 18)
                        End If
                        ' This fires slot 19, which is exactly 40 / 2 - 1.
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 40 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 19)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 42 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 20)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 44 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 21)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 46 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 22)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 48 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 23)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 50 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 24)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 52 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 25)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 54 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 26)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 56 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 27)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 58 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 28)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 60 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 29)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 62 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 30)
                        End If
                        ' This fires slot 31 at count 64, the next even count after 62.
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 64 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 31)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 66 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 32)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 68 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 33)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 70 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 34)
                        End If
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 72 Then
                            PutTeki1_1_Hou_V1_36_Val0_0_1(Kazu0, 35)
                        End If
                        ' Slot 35 has just fired at 72, so the counter restarts here. The next
                        ' call brings it to 1 and the one after to 2, so slot 0 fires again two
                        ' calls after slot 35.
                        If ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) >= 72 Then ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 0
                    End If
                End If
            End If
        Else
            ' Parks the counter at 73, a value that no spawn check matches. When the gate opens
            ' again and the enemy can fire, the first call raises it to 74, and the >= 72 reset
            ' turns that into 0. The volley then restarts from slot 0 instead of resuming partway
            ' through.
            ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(Kazu0) = 73
        End If

    End Sub

    'Teki1 Hou V1_36 Val0_0_1 Move
    '(既存関数)
    '関数名:  MoveTeki1_1_Hou_V1_36_Val0_0_1
    Sub MoveTeki1_1_Hou_V1_36_Val0_0_1()
        ' Walks every enemy index from 0 to ch_Teki1_1_MAX inclusive, and every one of the 36
        ' slots for each enemy.
        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 36 - 1
                If ch_Teki1_1_Hou_V1_36_Val0_0_1_active(i, j) = 1 Then

                    ' Each call moves the bullet by its speed times the cosine and sine of its
                    ' angle. CInt rounds each step to the nearest integer, with halves going to
                    ' even, so small components vanish: at 90° the x step is 0.
                    ch_Teki1_1_Hou_V1_36_Val0_0_1_x(i, j) = ch_Teki1_1_Hou_V1_36_Val0_0_1_x(i, j) + CInt(ch_Teki1_1_Hou_V1_36_Val0_0_1_dx(i, j) * Math.Cos(ch_Teki1_1_Hou_V1_36_Val0_0_1_dr(i, j)))
                    ch_Teki1_1_Hou_V1_36_Val0_0_1_y(i, j) = ch_Teki1_1_Hou_V1_36_Val0_0_1_y(i, j) + CInt(ch_Teki1_1_Hou_V1_36_Val0_0_1_dy(i, j) * Math.Sin(ch_Teki1_1_Hou_V1_36_Val0_0_1_dr(i, j)))
                    ' A bullet is dropped once x ≤ -130 or x ≥ Screen_Width + 30, or y ≤ -60 or y ≥ Screen_Height +
                    ' 60.
                    If ch_Teki1_1_Hou_V1_36_Val0_0_1_x(i, j) <= -10 - 120 Or ch_Teki1_1_Hou_V1_36_Val0_0_1_x(i, j) >= Screen_Width + 30 Or ch_Teki1_1_Hou_V1_36_Val0_0_1_y(i, j) <= -30 - 30 Or ch_Teki1_1_Hou_V1_36_Val0_0_1_y(i, j) >= Screen_Height + 30 + 30 Then
                        ' Parks the bullet 2550 pixels beyond the screen width, the same resting
                        ' position the Init methods in this file use.
                        ch_Teki1_1_Hou_V1_36_Val0_0_1_x(i, j) = Screen_Width + 255 * 10
                        ' / is floating division, and the result is rounded to Integer on
                        ' assignment with halves going to even. For example, Screen_Height = 500 gives 245.
                        ch_Teki1_1_Hou_V1_36_Val0_0_1_y(i, j) = (Screen_Height - 10) / 2
                        ch_Teki1_1_Hou_V1_36_Val0_0_1_active(i, j) = 0
                    End If
                    'Teki1 Hou V1_36 Val0_0_1 Hit
                    If ch_Teki1_1_Hou_V1_36_Val0_0_1_x(i, j) > 0 Then
                        ' The player is tested if active or not already hit. A hit only sets
                        ' ch_Jiki1_1_BonBon to 1 and leaves the bullet in flight, so the same
                        ' bullet can set the flag again on later calls.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' Tests the point 5 pixels into the bullet against a box 10 wide and
                            ' 40 tall, offset by (20, 30) from the player's position, with every
                            ' edge inclusive. For example, with Px = 100 and Py = 200 a hit needs
                            ' x from 115 to 125 and y from 225 to 265.
                            If ch_Teki1_1_Hou_V1_36_Val0_0_1_x(i, j) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Hou_V1_36_Val0_0_1_x(i, j) + 5 <= ch_Jiki1_1_Px + 20 + 10 Then
                                If ch_Teki1_1_Hou_V1_36_Val0_0_1_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Hou_V1_36_Val0_0_1_y(i, j) + 5 <= ch_Jiki1_1_Py + 30 + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If

            Next
        Next

    End Sub

    'Teki1 V1_5 Val0_0_0 Init
    '(既存関数)
    '関数名:  InitTeki1_1_V1_5_Val0_0_0
    Sub InitTeki1_1_V1_5_Val0_0_0()
        ' Sets all 5 slots of every enemy to parked and inactive and zeroes each enemy's counter,
        ' so the first Set call afterwards starts the cycle at 1.
        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 5 - 1
                ch_Teki1_1_V1_5_Val0_0_0_x(i, j) = Screen_Width + 255 * 10
                ch_Teki1_1_V1_5_Val0_0_0_y(i, j) = (Screen_Height - 10) / 2
                ch_Teki1_1_V1_5_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_V1_5_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_V1_5_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_V1_5_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_V1_5_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_V1_5_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V1_5_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V1_5_Val0_0_0_active(i, j) = 0

            Next
            ch_Teki1_1_V1_5_Val0_0_0_cnt(i) = 0
        Next

    End Sub

    'Teki1 V1_5 Val0_0_0
    '(既存関数)
    '関数名:  PutTeki1_1_V1_5_Val0_0_0
    '引数１:  Kazu0 弾カズ
    Sub PutTeki1_1_V1_5_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' Uses the same slot guard as the other Put method: an active slot is left alone, so a
        ' spawn time produces a bullet only if that slot's previous shot has left the play area.
        If ch_Teki1_1_V1_5_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If Kazu0 >= 0 And Kazu0 <= 14 Then
                If Kazu1 >= 0 And Kazu1 <= 4 Then ch_Teki1_1_V1_5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
                ' The bullet starts 10 pixels right of the enemy and 30 below it, 20 pixels lower
                ' than the Hou_V1_36 bullets.
                If Kazu1 >= 0 And Kazu1 <= 4 Then ch_Teki1_1_V1_5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 20
                If Kazu1 >= 0 And Kazu1 <= 4 Then ch_Teki1_1_V1_5_Val0_0_0_dx(Kazu0, Kazu1) = 7 * 2

                If Kazu1 >= 0 And Kazu1 <= 4 Then ch_Teki1_1_V1_5_Val0_0_0_dy(Kazu0, Kazu1) = 7 * 2
                ' Aims at the player. Atan2 gives the direction from the target point (Px + 25, Py
                ' + 30) to the bullet centre (x + 5, y + 5), and adding π turns it toward the
                ' player. The x and y lines above must run first, because this line reads them.
                ' For example, a target at (125, 230) and a bullet centre at (125, 130) give
                ' atan2(-100, 0) = -π/2; adding π gives π/2, so each move is 0 in x and 14 in y.
                If Kazu1 >= 0 And Kazu1 <= 4 Then ch_Teki1_1_V1_5_Val0_0_0_dr(Kazu0, Kazu1) = 180 * PI / 180 + Math.Atan2((ch_Teki1_1_V1_5_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V1_5_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))

            End If
            ' These resets and the activation run for any Kazu0. Position and aim are set only for
            ' enemies 0 to 14 and slots 0 to 4.
            ch_Teki1_1_V1_5_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_5_Val0_0_0_acnt(Kazu0, Kazu1) = 0

            ch_Teki1_1_V1_5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_5_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    'Set Teki1 V1_5 Val0_0_0
    'Teki1 設定攻撃
    '(既存関数)
    '関数名:  SetTeki1_1_V1_5_Val0_0_0
    '引数１:  Kazu0 敵の種類＝１（画像Cut1)
    '説明:  idは連番
    Sub SetTeki1_1_V1_5_Val0_0_0(ByVal Kazu0 As Integer)

        ' Fires on every background number of 1 or more, for enemies 0 to 14.
        If m_Back_No >= 1 Then
            If Kazu0 >= 0 And Kazu0 <= 14 Then
                ' Only the increment depends on the enemy being active and not hit; the spawn
                ' checks below run either way. If the counter stops on a spawn value, each call
                ' retries that slot, and it respawns once its earlier bullet has left.
                If ch_Teki1_1_Active(Kazu0) = 1 Then
                    If ch_Teki1_1_BonBon(Kazu0) = 0 Then
                        ch_Teki1_1_V1_5_Val0_0_0_cnt(Kazu0) += 1
                    End If
                End If
                ' Counts 4, 14, 24, 34 and 44 fire slots 0 to 4, ten calls apart. Nothing fires
                ' from 45 to 127.
                If ch_Teki1_1_V1_5_Val0_0_0_cnt(Kazu0) = 4 Then
                    PutTeki1_1_V1_5_Val0_0_0(Kazu0, 0)
                End If
                If ch_Teki1_1_V1_5_Val0_0_0_cnt(Kazu0) = 14 Then
                    PutTeki1_1_V1_5_Val0_0_0(Kazu0, 1)
                End If
                If ch_Teki1_1_V1_5_Val0_0_0_cnt(Kazu0) = 24 Then
                    PutTeki1_1_V1_5_Val0_0_0(Kazu0, 2)
                End If
                If ch_Teki1_1_V1_5_Val0_0_0_cnt(Kazu0) = 34 Then
                    PutTeki1_1_V1_5_Val0_0_0(Kazu0, 3)
                End If
                If ch_Teki1_1_V1_5_Val0_0_0_cnt(Kazu0) = 44 Then
                    PutTeki1_1_V1_5_Val0_0_0(Kazu0, 4)
                End If
                ' The counter resets at 128, so one cycle is 128 increments. Five aimed shots fall
                ' between counts 4 and 44. From the fifth shot it takes 84 increments to reach 128
                ' and reset to 0, then 4 more to reach 4, a gap of 88.
                If ch_Teki1_1_V1_5_Val0_0_0_cnt(Kazu0) >= 128 Then ch_Teki1_1_V1_5_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

    End Sub

    'Teki1 V1_5 Val0_0_0 Move
    '(既存関数)
    '関数名:  MoveTeki1_1_V1_5_Val0_0_0
    Sub MoveTeki1_1_V1_5_Val0_0_0()
        ' Uses the same stepping, parking and hit test as MoveTeki1_1_Hou_V1_36_Val0_0_1, over 5
        ' slots per enemy. The angle is fixed when the bullet is spawned, so the bullet flies
        ' straight toward where the player was at that moment.
        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 5 - 1
                If ch_Teki1_1_V1_5_Val0_0_0_active(i, j) = 1 Then

                    ch_Teki1_1_V1_5_Val0_0_0_x(i, j) = ch_Teki1_1_V1_5_Val0_0_0_x(i, j) + CInt(ch_Teki1_1_V1_5_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V1_5_Val0_0_0_dr(i, j)))
                    ch_Teki1_1_V1_5_Val0_0_0_y(i, j) = ch_Teki1_1_V1_5_Val0_0_0_y(i, j) + CInt(ch_Teki1_1_V1_5_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V1_5_Val0_0_0_dr(i, j)))
                    If ch_Teki1_1_V1_5_Val0_0_0_x(i, j) <= -10 - 120 Or ch_Teki1_1_V1_5_Val0_0_0_x(i, j) >= Screen_Width + 30 Or ch_Teki1_1_V1_5_Val0_0_0_y(i, j) <= -30 - 30 Or ch_Teki1_1_V1_5_Val0_0_0_y(i, j) >= Screen_Height + 30 + 30 Then
                        ch_Teki1_1_V1_5_Val0_0_0_x(i, j) = Screen_Width + 255 * 10
                        ch_Teki1_1_V1_5_Val0_0_0_y(i, j) = (Screen_Height - 10) / 2
                        ch_Teki1_1_V1_5_Val0_0_0_active(i, j) = 0
                    End If
                    'Teki1 V1_5 Val0_0_0 Hit
                    If ch_Teki1_1_V1_5_Val0_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V1_5_Val0_0_0_x(i, j) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V1_5_Val0_0_0_x(i, j) + 5 <= ch_Jiki1_1_Px + 20 + 10 Then
                                If ch_Teki1_1_V1_5_Val0_0_0_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V1_5_Val0_0_0_y(i, j) + 5 <= ch_Jiki1_1_Py + 30 + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next

    End Sub

    'Teki1 V_En_Val1_1_0 Init
    '(既存関数)
    '関数名:  InitTeki1_1_V_En_Val1_1_0
    Sub InitTeki1_1_V_En_Val1_1_0()
        ' Resets 72 slots per enemy, twice the 36 of the Hou_V1_36 family, to the same parked,
        ' inactive state used elsewhere in this file.
        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 72 - 1
                ch_Teki1_1_V_En_Val1_1_0_x(i, j) = Screen_Width + 255 * 10
                ch_Teki1_1_V_En_Val1_1_0_y(i, j) = (Screen_Height - 10) / 2
                ch_Teki1_1_V_En_Val1_1_0_dx(i, j) = 0
                ch_Teki1_1_V_En_Val1_1_0_dy(i, j) = 0
                ch_Teki1_1_V_En_Val1_1_0_dr(i, j) = 0
                ch_Teki1_1_V_En_Val1_1_0_drt(i, j) = 0
                ch_Teki1_1_V_En_Val1_1_0_acnt(i, j) = 0
                ch_Teki1_1_V_En_Val1_1_0_bonbon(i, j) = 0
                ch_Teki1_1_V_En_Val1_1_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V_En_Val1_1_0_active(i, j) = 0

            Next
            ch_Teki1_1_V_En_Val1_1_0_cnt(i) = 0
        Next

    End Sub

End Class
