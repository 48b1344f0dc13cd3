' Runs two pools of enemy shots. Each pool is held in parallel arrays indexed by enemy and slot: a
' fan pool (V1_20) and a 36-shot ring pool (V36). SetTeki1_1_V1_20_Val0_0_0 advances one enemy's
' counter and, at set counts, calls PutTeki1_1_V1_20_Val0_0_0 to launch batches of slots.
' MoveTeki1_1_V1_20_Val0_0_0 then steps every live fan shot, may turn it toward the player,
' retires it off screen and flags a player hit. Each Put only fills a slot whose active flag is 0,
' so a slot is reused only after Move or Init clears that flag. InitTeki1_1_V36_Val0_0_0 parks and
' clears every ring slot, and PutTeki1_1_V36_Val0_0_0 fills one ring slot aimed from the player's
' current position.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Launches one fan shot for enemy Kazu0 in slot Kazu1. Position is written before heading
    ''' because each heading is measured from the shot's new position to the player.
    ''' </summary>
    Public Sub PutTeki1_1_V1_20_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' A slot that is still live is left untouched, so calling Put again for it does nothing.
        If ch_Teki1_1_V1_20_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' Placement and aiming happen only on backgrounds 9 and 10 for enemies 15–17, 28–30
            ' and 52, the same set that Set and Move test.
            If ((m_Back_No = 9) Or (m_Back_No = 10)) And ((Kazu0 >= 15) And (Kazu0 <= 17) Or (Kazu0 >= 28) And (Kazu0 <= 30) Or (Kazu0 = 52)) Then
                'ëÊNåÇÊ⁄
                If Kazu1 >= 0 And Kazu1 <= 199 Then
                    ' Slots 0–199 start 60 px left of the enemy point (Px+10) and 60 px below it.
                    ' Slots 200 and up use the point 60 px to the right, so each volley leaves
                    ' from two muzzles 120 px apart.
                    ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 - 60
                    ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 60
                    ch_Teki1_1_V1_20_Val0_0_0_dx(Kazu0, Kazu1) = 14
                    ' 3.5 × 4 is 14, equal to dx, so Move's step is 14 px long in every direction
                    ' before rounding.
                    ch_Teki1_1_V1_20_Val0_0_0_dy(Kazu0, Kazu1) = 3.5 * 4
                End If

                If Kazu1 >= 200 And Kazu1 <= ch_Teki1_1_V1_20_Val0_0_0_MAX Then
                    ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 + 60
                    ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 60
                    ch_Teki1_1_V1_20_Val0_0_0_dx(Kazu0, Kazu1) = 14
                    ch_Teki1_1_V1_20_Val0_0_0_dy(Kazu0, Kazu1) = 3.5 * 4
                End If

                If Kazu1 >= 0 And Kazu1 <= 19 Then
                    ' Each block of 20 slots forms one fan. The offset is 6° times (slot minus the
                    ' block's last slot), plus 57°. It is added to PI + Atan2(shot − player),
                    ' which is the bearing from the shot's (+5,+5) point to the player's (+25,+30)
                    ' point. For slot 5, 6×(5−19)+57 = −27°, so that shot flies 27° off the aim
                    ' line. Slot 0 gets −57° and slot 19 gets +57°, giving 20 shots 6° apart
                    ' across 114°.
                    ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 19) * Math.PI / 180 + 57 * Math.PI / 180 + PI + Math.Atan2((ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
                End If

                If Kazu1 >= 20 And Kazu1 <= 39 Then
                    ' Same formula with 39 as the block end: slot 20 gets −57°, slot 30 gets +3°
                    ' and slot 39 gets +57°.
                    ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 39) * Math.PI / 180 + 57 * Math.PI / 180 + PI + Math.Atan2((ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
                End If

                If Kazu1 >= 40 And Kazu1 <= 59 Then
                    ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 59) * Math.PI / 180 + 57 * Math.PI / 180 + PI + Math.Atan2((ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
                End If

                If Kazu1 >= 60 And Kazu1 <= 79 Then
                    ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 79) * Math.PI / 180 + 57 * Math.PI / 180 + PI + Math.Atan2((ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
                End If

                If Kazu1 >= 80 And Kazu1 <= 99 Then
                    ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 99) * Math.PI / 180 + 57 * Math.PI / 180 + PI + Math.Atan2((ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
                End If

                If Kazu1 >= 100 And Kazu1 <= 119 Then
                    ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 119) * Math.PI / 180 + 57 * Math.PI / 180 + PI + Math.Atan2((ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
                End If

                If Kazu1 >= 120 And Kazu1 <= 139 Then
                    ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 139) * Math.PI / 180 + 57 * Math.PI / 180 + PI + Math.Atan2((ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
                End If

                If Kazu1 >= 140 And Kazu1 <= 159 Then
                    ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 159) * Math.PI / 180 + 57 * Math.PI / 180 + PI + Math.Atan2((ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
                End If

                If Kazu1 >= 160 And Kazu1 <= 179 Then
                    ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 179) * Math.PI / 180 + 57 * Math.PI / 180 + PI + Math.Atan2((ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
                End If


                If Kazu1 >= 180 And Kazu1 <= 199 Then
                    ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 199) * Math.PI / 180 + 57 * Math.PI / 180 + PI + Math.Atan2((ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
                End If

                ' Slots 200–219 repeat the offsets of slots 0–19. Each muzzle aims from its own
                ' position, so the left and right fans are each centred on their own line to the
                ' player.
                If Kazu1 >= 200 And Kazu1 <= 219 Then
                    ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 219) * Math.PI / 180 + 57 * Math.PI / 180 + PI + Math.Atan2((ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
                End If

                If Kazu1 >= 220 And Kazu1 <= 239 Then
                    ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 239) * Math.PI / 180 + 57 * Math.PI / 180 + PI + Math.Atan2((ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
                End If

                If Kazu1 >= 240 And Kazu1 <= 259 Then
                    ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 259) * Math.PI / 180 + 57 * Math.PI / 180 + PI + Math.Atan2((ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
                End If

                If Kazu1 >= 260 And Kazu1 <= 279 Then
                    ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 279) * Math.PI / 180 + 57 * Math.PI / 180 + PI + Math.Atan2((ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
                End If

                If Kazu1 >= 280 And Kazu1 <= 299 Then
                    ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 299) * Math.PI / 180 + 57 * Math.PI / 180 + PI + Math.Atan2((ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
                End If

                If Kazu1 >= 300 And Kazu1 <= 319 Then
                    ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 319) * Math.PI / 180 + 57 * Math.PI / 180 + PI + Math.Atan2((ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
                End If

                If Kazu1 >= 320 And Kazu1 <= 339 Then
                    ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 339) * Math.PI / 180 + 57 * Math.PI / 180 + PI + Math.Atan2((ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
                End If

                If Kazu1 >= 340 And Kazu1 <= 359 Then
                    ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 359) * Math.PI / 180 + 57 * Math.PI / 180 + PI + Math.Atan2((ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
                End If

                If Kazu1 >= 360 And Kazu1 <= 379 Then
                    ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 379) * Math.PI / 180 + 57 * Math.PI / 180 + PI + Math.Atan2((ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
                End If

                If Kazu1 >= 380 And Kazu1 <= ch_Teki1_1_V1_20_Val0_0_0_MAX Then
                    ' The last block's first slot gets 6×(380−MAX)+57 degrees. That is −57° only
                    ' when ch_Teki1_1_V1_20_Val0_0_0_MAX is 399, so the pool size sets the width
                    ' of this fan.
                    ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - ch_Teki1_1_V1_20_Val0_0_0_MAX) * Math.PI / 180 + 57 * Math.PI / 180 + PI + Math.Atan2((ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
                End If

            End If

            ' These resets and the activation run for every free slot, even when the placement
            ' branch above was skipped. drt restarts the move count that Move uses for its
            ' one-time re-aim.
            ch_Teki1_1_V1_20_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_20_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_20_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_20_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Active is set last; it marks the slot as live for Move and busy for later Put calls.
            ch_Teki1_1_V1_20_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Counts calls for enemy Kazu0 and fires fan volleys when that counter reaches fixed values.
    ''' </summary>
    Public Sub SetTeki1_1_V1_20_Val0_0_0(ByVal Kazu0 As Integer)
        ' The counter advances only while the enemy is active and not exploding (BonBon 0). A
        ' halted enemy therefore freezes its schedule. If it halts on a firing count, each later
        ' call repeats that volley's Put calls, which refill only slots that Move has freed.
        If ch_Teki1_1_Active(Kazu0) = 1 And ch_Teki1_1_BonBon(Kazu0) = 0 Then
            ch_Teki1_1_V1_20_Val0_0_0_cnt(Kazu0) += 1
        End If

        If ((m_Back_No = 9) Or (m_Back_No = 10)) And ((Kazu0 >= 15) And (Kazu0 <= 17) Or (Kazu0 >= 28) And (Kazu0 <= 30) Or (Kazu0 = 52)) Then

            ' Volleys fall at counts 4, 14, …, 94, ten calls apart. Each volley fires slots k to
            ' k+19 and k+200 to k+219, one fan per muzzle, so ten volleys span slots 0–399.
            If ch_Teki1_1_V1_20_Val0_0_0_cnt(Kazu0) = 4 Then
                For i As Integer = 0 To 19
                    PutTeki1_1_V1_20_Val0_0_0(Kazu0, i)
                Next i

                For i As Integer = 200 To 219
                    PutTeki1_1_V1_20_Val0_0_0(Kazu0, i)
                Next i
            End If

            If ch_Teki1_1_V1_20_Val0_0_0_cnt(Kazu0) = 14 Then
                For i As Integer = 20 To 39
                    PutTeki1_1_V1_20_Val0_0_0(Kazu0, i)
                Next i

                For i As Integer = 220 To 239
                    PutTeki1_1_V1_20_Val0_0_0(Kazu0, i)
                Next i
            End If

            If ch_Teki1_1_V1_20_Val0_0_0_cnt(Kazu0) = 24 Then
                For i As Integer = 40 To 59
                    PutTeki1_1_V1_20_Val0_0_0(Kazu0, i)
                Next i

                For i As Integer = 240 To 259
                    PutTeki1_1_V1_20_Val0_0_0(Kazu0, i)
                Next i
            End If

            If ch_Teki1_1_V1_20_Val0_0_0_cnt(Kazu0) = 34 Then
                For i As Integer = 60 To 79
                    PutTeki1_1_V1_20_Val0_0_0(Kazu0, i)
                Next i

                For i As Integer = 260 To 279
                    PutTeki1_1_V1_20_Val0_0_0(Kazu0, i)
                Next i
            End If

            If ch_Teki1_1_V1_20_Val0_0_0_cnt(Kazu0) = 44 Then
                For i As Integer = 80 To 99
                    PutTeki1_1_V1_20_Val0_0_0(Kazu0, i)
                Next i

                For i As Integer = 280 To 299
                    PutTeki1_1_V1_20_Val0_0_0(Kazu0, i)
                Next i
            End If

            If ch_Teki1_1_V1_20_Val0_0_0_cnt(Kazu0) = 54 Then
                For i As Integer = 100 To 119
                    PutTeki1_1_V1_20_Val0_0_0(Kazu0, i)
                Next i

                For i As Integer = 300 To 319
                    PutTeki1_1_V1_20_Val0_0_0(Kazu0, i)
                Next i


            End If

            If ch_Teki1_1_V1_20_Val0_0_0_cnt(Kazu0) = 64 Then
                For i As Integer = 120 To 139
                    PutTeki1_1_V1_20_Val0_0_0(Kazu0, i)
                Next i

                For i As Integer = 320 To 339
                    PutTeki1_1_V1_20_Val0_0_0(Kazu0, i)
                Next i

            End If


            If ch_Teki1_1_V1_20_Val0_0_0_cnt(Kazu0) = 74 Then
                For i As Integer = 140 To 159
                    PutTeki1_1_V1_20_Val0_0_0(Kazu0, i)
                Next i

                For i As Integer = 340 To 359
                    PutTeki1_1_V1_20_Val0_0_0(Kazu0, i)
                Next i

            End If

            If ch_Teki1_1_V1_20_Val0_0_0_cnt(Kazu0) = 84 Then
                For i As Integer = 160 To 179
                    PutTeki1_1_V1_20_Val0_0_0(Kazu0, i)
                Next i

                For i As Integer = 360 To 379
                    PutTeki1_1_V1_20_Val0_0_0(Kazu0, i)
                Next i

            End If

            If ch_Teki1_1_V1_20_Val0_0_0_cnt(Kazu0) = 94 Then
                For i As Integer = 180 To 199
                    PutTeki1_1_V1_20_Val0_0_0(Kazu0, i)
                Next i

                ' The last right-hand batch runs to the pool limit rather than a fixed 399,
                ' matching Put's last direction block.
                For i As Integer = 380 To ch_Teki1_1_V1_20_Val0_0_0_MAX
                    PutTeki1_1_V1_20_Val0_0_0(Kazu0, i)
                Next i
            End If

        End If
        '¸Qó≤ÿ¿
        If Kazu0 = 54 Or Kazu0 = 55 Then
            ' Enemies 54 and 55 instead wrap to 0 once they reach 160, so their counter
            ' keeps cycling.
            If ch_Teki1_1_V1_20_Val0_0_0_cnt(Kazu0) >= 160 Then ch_Teki1_1_V1_20_Val0_0_0_cnt(Kazu0) = 0
        Else
            ' For every enemy other than 54 and 55, the counter is pinned. On reaching 2080 it
            ' jumps to 2090; the next increment gives 2091, which is set back to 2090. As a
            ' result, the volleys at 4–94 never fire again.
            If ch_Teki1_1_V1_20_Val0_0_0_cnt(Kazu0) >= 2080 Then ch_Teki1_1_V1_20_Val0_0_0_cnt(Kazu0) = 2090
        End If
    End Sub

    ''' <summary>
    ''' Steps every live fan shot of every enemy once, in this order: optional re-aim, move, retire
    ''' if off screen, then player hit test.
    ''' </summary>
    Public Sub MoveTeki1_1_V1_20_Val0_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To ch_Teki1_1_V1_20_Val0_0_0_MAX
                If ch_Teki1_1_V1_20_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    ' The outer test repeats the firing set, and the inner test narrows it to
                    ' background 10. Only there do fan shots turn toward the player.
                    If ((m_Back_No = 9) Or (m_Back_No = 10)) And ((Kazu0 >= 15) And (Kazu0 <= 17) Or (Kazu0 >= 28) And (Kazu0 <= 30) Or (Kazu0 = 52)) Then
                        If ((m_Back_No = 10) And ((Kazu0 >= 15) And (Kazu0 <= 17) Or (Kazu0 >= 28) And (Kazu0 <= 30) Or (Kazu0 = 52))) Then
                            ' drt counts moves since launch; Put reset it to 0.
                            ch_Teki1_1_V1_20_Val0_0_0_drt(Kazu0, Kazu1) += 1

                            If ch_Teki1_1_V1_20_Val0_0_0_drt(Kazu0, Kazu1) = 16 Then
                                ' On the 16th move the fan offset is dropped and the shot heads
                                ' straight from its (+5,+5) point to the player's current
                                ' (+25,+30) point. This happens once, because drt keeps rising
                                ' past 16.
                                ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1) = PI + Math.Atan2((ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
                            End If
                        End If
                    End If

                    ' CInt rounds each step to a whole pixel, rounding halves to even. At speed 14
                    ' with a 57° heading, x changes by 8 (14×cos57° ≈ 7.6) and y by 12 (14×sin57°
                    ' ≈ 11.7). The rounding error is dropped every step, not carried over.
                    ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) += CInt(ch_Teki1_1_V1_20_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) += CInt(ch_Teki1_1_V1_20_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1)))

                    ' Leaving the band −130 to Screen_Width+30 across or −60 to Screen_Height+60 down parks the
                    ' shot at the off-screen spot InitTeki1_1_V36_Val0_0_0 also uses, and frees
                    ' the slot for the next Put.
                    If ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) <= -130 Or ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) >= Screen_Width + 30 Or ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) >= Screen_Height + 60 Then
                        ' Parking far past the right edge moves the shot well away from the screen
                        ' band before the hit test below runs.
                        ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) = Screen_Width + 2550
                        ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) = (Screen_Height - 10) / 2
                        ' Clearing active frees the slot for Put. The hit test below still runs on
                        ' this call with the parked coordinates.
                        ch_Teki1_1_V1_20_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If

                    '¼ÆºÀ³ÒØNÒÕ°ÁÀ›°ƒæ¿½Ã›—›Ë∂
                    If ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' The hit test uses the shot's (+5,+5) point against the box Px+20 to
                        ' Px+30 across and Py+30 to Py+70 down. The aim point (Px+25, Py+30) sits
                        ' centred across the box, on its top edge.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Px + 30 Then
                                ' Example: with the player at (100,200), the box spans x 120–130
                                ' and y 230–270. A shot at (118,240) tests (123,245) and hits. A
                                ' hit only sets ch_Jiki1_1_BonBon to 1; the shot stays active and
                                ' keeps flying.
                                If ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If
            Next Kazu1
        Next Kazu0
    End Sub

    ''' <summary>
    ''' Resets all 36 ring slots of every enemy to parked, still and inactive, and zeroes each
    ''' enemy's ring counter. Put treats a slot as free only while its active flag is 0.
    ''' </summary>
    Public Sub InitTeki1_1_V36_Val0_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 35
                ' Slots are parked far past the right edge at (Screen_Height − 10) / 2, the same
                ' spot Move uses to retire fan shots.
                ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = Screen_Width + 2550
                ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = (Screen_Height - 10) / 2
                ch_Teki1_1_V36_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next Kazu1
            ' Zeroes the per-enemy ring counter once all of that enemy's slots are cleared.
            ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 0
        Next Kazu0
    End Sub

    ''' <summary>
    ''' Fills one ring slot for enemy Kazu0. Slot number Kazu1 (0–35) sets that shot's angle within
    ''' the ring.
    ''' </summary>
    Public Sub PutTeki1_1_V36_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V36_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' The launch point depends on the enemy. This set fires from 30 px left of Px+10 at
            ' Py+10, enemy 55 fires from 60 px left, and enemies 126–130 and 136–140 fire from the
            ' point itself. Any other enemy keeps whatever coordinates the slot already holds.
            If (Kazu0 >= 1 And Kazu0 <= 6) Or (Kazu0 >= 15 And Kazu0 <= 19) Or (Kazu0 >= 28 And Kazu0 <= 30) Then
                'ëÊNåÇÊ⁄
                ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 - 40
                ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10
            End If

            If (Kazu0 = 55) Then
                ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 - 70
                ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10
            End If

            If (Kazu0 >= 126 And Kazu0 <= 130) Or (Kazu0 >= 136 And Kazu0 <= 140) Then
                ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
                ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10
            End If

            'Çí≤ÆºÀ§◊›˘≥›‘ø¿ ™ìoè¡ÇÈÇÊÇ§Ç…Ç∑ÇÈ
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                '¼ÆºÀNÒÕ°ÁÀæŸº›ÆÉåÉCÉãÉóÉåÉCÉÑÅ[â°ë¨
                ch_Teki1_1_V36_Val0_0_0_dx(Kazu0, Kazu1) = 10
                ' Speed 10 on each axis, so a step driven by cos and sin of dr is 10 px long
                ' before rounding.
                ch_Teki1_1_V36_Val0_0_0_dy(Kazu0, Kazu1) = 10
            End If

            ' Unlike the fan, no PI is added, so the base bearing points from the player to the
            ' shot. Slot k is turned by −10°×k + 45°, so the 36 slots cover the full circle 10°
            ' apart. The line back to the player lies ±180° from the base: slot 22 gets −175° and
            ' slot 23 gets −185°. The ring's nearest shots therefore pass 5° either side of the
            ' player, and none heads straight at them.
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                'ÇPÇQÇOìxÇÕÉWÉÉÉìÉvå¸Ç´ÅB
                ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = (-10 * Kazu1 * Math.PI / 180) + 45 * Math.PI / 180 + Math.Atan2((ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30)), (ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25)))
            End If

            '·∞∏¶º∞§Œú ›—›ƒÕóÎA
            ch_Teki1_1_V36_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ' Timers, counters and hit state restart before active is set to 1, which marks the
            ' slot live and stops later Put calls from overwriting it.
            ch_Teki1_1_V36_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_0_stf(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

End Class
