' Drives one enemy bullet pattern. On background 1 or 3, enemies 15 to 17, 28 to 30 and 52 each
' fire ten volleys, ten counter ticks apart. Each volley is two 12-bullet fans aimed at the
' player. SetTeki1_1_V1_12_Val0_0_0 advances one enemy's counter and, on trigger ticks, calls
' PutTeki1_1_V1_12_Val0_0_0 for each slot of the volley. MoveTeki1_1_V1_12_Val0_0_0 then steps
' every active slot of every enemy, retires slots that leave the screen margins and flags the
' player on contact. All state lives in shared arrays indexed by enemy and bullet slot, and the
' active flag marks which slots are in flight.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '-------------------------------------
    '　自機定数および変数
    '-------------------------------------


    '-------------------------------------
    '　敵定数および変数
    '-------------------------------------

    '----------------------------------------------------------------------------------------------
    '敵［１］の移動パターンV1_12_Val0_0_0 *****START********************************************************
    '----------------------------------------------------------------------------------------------

    Public Sub PutTeki1_1_V1_12_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' Only a free slot is launched, so repeat calls for a slot still in flight leave it
        ' untouched.
        If ch_Teki1_1_V1_12_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' Launch geometry is set only on background 1 or 3 and only for enemies 15 to 17, 28
            ' to 30 and 52; otherwise the slot keeps its earlier position, speed and heading.
            If (m_Back_No = 1 Or m_Back_No = 3) And ((Kazu0 >= 15 And Kazu0 <= 17) Or (Kazu0 >= 28 And Kazu0 <= 30) Or Kazu0 = 52) Then
                If Kazu1 >= 0 And Kazu1 <= 119 Then
                    ' Slots 0 to 119 form the left-hand stream, starting 60 pixels left and 60
                    ' pixels down (larger y) from the enemy position plus 10; the speed of 14 is
                    ' later scaled by the heading's cosine and sine.
                    ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 - 60 : ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 60 : ch_Teki1_1_V1_12_Val0_0_0_dx(Kazu0, Kazu1) = 14 : ch_Teki1_1_V1_12_Val0_0_0_dy(Kazu0, Kazu1) = 14
                End If
                ' Slots 120 to the maximum form the right-hand stream, mirrored 60 pixels to the
                ' right at the same height, so each volley comes from two points 120 pixels apart.
                If Kazu1 >= 120 And Kazu1 <= ch_Teki1_1_V1_12_Val0_0_0_MAX Then
                    ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 + 60 : ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 60 : ch_Teki1_1_V1_12_Val0_0_0_dx(Kazu0, Kazu1) = 14 : ch_Teki1_1_V1_12_Val0_0_0_dy(Kazu0, Kazu1) = 14
                End If
                ' Each block of 12 slots is one fan. Math.PI plus Atan2 of the slot's centre (x+5,
                ' y+5) minus the player point (Px+25, Py+30) points from the slot toward the
                ' player. Then 6° times the offset within the block, plus 33°, spreads the bullets
                ' from −33° to +33° around that line. For slot 0 the offset is −11, giving
                ' −66°+33° = −33°, and for slot 11 it is 0, giving +33°. It reads the x and y just
                ' assigned, which is why positions are set first.
                If Kazu1 >= 0 And Kazu1 <= 11 Then ch_Teki1_1_V1_12_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 11) * Math.PI / 180 + 33 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                If Kazu1 >= 12 And Kazu1 <= 23 Then ch_Teki1_1_V1_12_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 23) * Math.PI / 180 + 33 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                If Kazu1 >= 24 And Kazu1 <= 35 Then ch_Teki1_1_V1_12_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 35) * Math.PI / 180 + 33 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                If Kazu1 >= 36 And Kazu1 <= 47 Then ch_Teki1_1_V1_12_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 47) * Math.PI / 180 + 33 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                If Kazu1 >= 48 And Kazu1 <= 59 Then ch_Teki1_1_V1_12_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 59) * Math.PI / 180 + 33 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                If Kazu1 >= 60 And Kazu1 <= 71 Then ch_Teki1_1_V1_12_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 71) * Math.PI / 180 + 33 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                If Kazu1 >= 72 And Kazu1 <= 83 Then ch_Teki1_1_V1_12_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 83) * Math.PI / 180 + 33 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                If Kazu1 >= 84 And Kazu1 <= 95 Then ch_Teki1_1_V1_12_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 95) * Math.PI / 180 + 33 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                If Kazu1 >= 96 And Kazu1 <= 107 Then ch_Teki1_1_V1_12_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 107) * Math.PI / 180 + 33 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                If Kazu1 >= 108 And Kazu1 <= 119 Then ch_Teki1_1_V1_12_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 119) * Math.PI / 180 + 33 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                If Kazu1 >= 120 And Kazu1 <= 131 Then ch_Teki1_1_V1_12_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 131) * Math.PI / 180 + 33 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                If Kazu1 >= 132 And Kazu1 <= 143 Then ch_Teki1_1_V1_12_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 143) * Math.PI / 180 + 33 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                If Kazu1 >= 144 And Kazu1 <= 155 Then ch_Teki1_1_V1_12_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 155) * Math.PI / 180 + 33 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                If Kazu1 >= 156 And Kazu1 <= 167 Then ch_Teki1_1_V1_12_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 167) * Math.PI / 180 + 33 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                If Kazu1 >= 168 And Kazu1 <= 179 Then ch_Teki1_1_V1_12_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 179) * Math.PI / 180 + 33 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                If Kazu1 >= 180 And Kazu1 <= 191 Then ch_Teki1_1_V1_12_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 191) * Math.PI / 180 + 33 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                If Kazu1 >= 192 And Kazu1 <= 203 Then ch_Teki1_1_V1_12_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 203) * Math.PI / 180 + 33 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                If Kazu1 >= 204 And Kazu1 <= 215 Then ch_Teki1_1_V1_12_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 215) * Math.PI / 180 + 33 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                If Kazu1 >= 216 And Kazu1 <= 227 Then ch_Teki1_1_V1_12_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 227) * Math.PI / 180 + 33 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                ' The last block counts back from the maximum slot index instead of a literal, so
                ' the slot equal to the maximum gets offset 0 and the +33° edge.
                If Kazu1 >= 228 And Kazu1 <= ch_Teki1_1_V1_12_Val0_0_0_MAX Then ch_Teki1_1_V1_12_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - ch_Teki1_1_V1_12_Val0_0_0_MAX) * Math.PI / 180 + 33 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            End If
            ' Clears the retarget timer and the other per-slot counters before marking the slot
            ' active, so the 16-tick retarget count in MoveTeki1_1_V1_12_Val0_0_0 starts from zero
            ' for each launch.
            ch_Teki1_1_V1_12_Val0_0_0_drt(Kazu0, Kazu1) = 0 : ch_Teki1_1_V1_12_Val0_0_0_acnt(Kazu0, Kazu1) = 0 : ch_Teki1_1_V1_12_Val0_0_0_bonbon(Kazu0, Kazu1) = 0 : ch_Teki1_1_V1_12_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0 : ch_Teki1_1_V1_12_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Advances one enemy's pattern counter and launches volleys on fixed counter values.
    ''' </summary>
    Public Sub SetTeki1_1_V1_12_Val0_0_0(ByVal Kazu0 As Integer)
        ' The counter only advances while the enemy is active and its BonBon flag is 0. While it
        ' is held on a trigger value, each further call reruns that volley's Put loops, which
        ' refill only slots that have been freed.
        If ch_Teki1_1_Active(Kazu0) = 1 And ch_Teki1_1_BonBon(Kazu0) = 0 Then ch_Teki1_1_V1_12_Val0_0_0_cnt(Kazu0) += 1

        If (m_Back_No = 1 Or m_Back_No = 3) And ((Kazu0 >= 15 And Kazu0 <= 17) Or (Kazu0 >= 28 And Kazu0 <= 30) Or Kazu0 = 52) Then
            ' Trigger values are 4, 14, ..., 94. Every 10 counts, one block of 12 left-hand slots
            ' and the matching block 120 higher on the right are launched, so the ten blocks of
            ' each stream are used in order.
            If ch_Teki1_1_V1_12_Val0_0_0_cnt(Kazu0) = 4 Then
                For jj As Integer = 0 To 11
                    PutTeki1_1_V1_12_Val0_0_0(Kazu0, jj)
                Next
                For jj As Integer = 120 To 131
                    PutTeki1_1_V1_12_Val0_0_0(Kazu0, jj)
                Next
            End If
            If ch_Teki1_1_V1_12_Val0_0_0_cnt(Kazu0) = 14 Then
                For jj As Integer = 12 To 23
                    PutTeki1_1_V1_12_Val0_0_0(Kazu0, jj)
                Next
                For jj As Integer = 132 To 143
                    PutTeki1_1_V1_12_Val0_0_0(Kazu0, jj)
                Next
            End If
            If ch_Teki1_1_V1_12_Val0_0_0_cnt(Kazu0) = 24 Then
                For jj As Integer = 24 To 35
                    PutTeki1_1_V1_12_Val0_0_0(Kazu0, jj)
                Next
                For jj As Integer = 144 To 155
                    PutTeki1_1_V1_12_Val0_0_0(Kazu0, jj)
                Next
            End If
            If ch_Teki1_1_V1_12_Val0_0_0_cnt(Kazu0) = 34 Then
                For jj As Integer = 36 To 47
                    PutTeki1_1_V1_12_Val0_0_0(Kazu0, jj)
                Next
                For jj As Integer = 156 To 167
                    PutTeki1_1_V1_12_Val0_0_0(Kazu0, jj)
                Next
            End If
            If ch_Teki1_1_V1_12_Val0_0_0_cnt(Kazu0) = 44 Then
                For jj As Integer = 48 To 59
                    PutTeki1_1_V1_12_Val0_0_0(Kazu0, jj)
                Next
                For jj As Integer = 168 To 179
                    PutTeki1_1_V1_12_Val0_0_0(Kazu0, jj)
                Next
            End If
            If ch_Teki1_1_V1_12_Val0_0_0_cnt(Kazu0) = 54 Then
                For jj As Integer = 60 To 71
                    PutTeki1_1_V1_12_Val0_0_0(Kazu0, jj)
                Next
                For jj As Integer = 180 To 191
                    PutTeki1_1_V1_12_Val0_0_0(Kazu0, jj)
                Next
            End If
            If ch_Teki1_1_V1_12_Val0_0_0_cnt(Kazu0) = 64 Then
                For jj As Integer = 72 To 83
                    PutTeki1_1_V1_12_Val0_0_0(Kazu0, jj)
                Next
                For jj As Integer = 192 To 203
                    PutTeki1_1_V1_12_Val0_0_0(Kazu0, jj)
                Next
            End If
            If ch_Teki1_1_V1_12_Val0_0_0_cnt(Kazu0) = 74 Then
                For jj As Integer = 84 To 95
                    PutTeki1_1_V1_12_Val0_0_0(Kazu0, jj)
                Next
                For jj As Integer = 204 To 215
                    PutTeki1_1_V1_12_Val0_0_0(Kazu0, jj)
                Next
            End If
            If ch_Teki1_1_V1_12_Val0_0_0_cnt(Kazu0) = 84 Then
                For jj As Integer = 96 To 107
                    PutTeki1_1_V1_12_Val0_0_0(Kazu0, jj)
                Next
                For jj As Integer = 216 To 227
                    PutTeki1_1_V1_12_Val0_0_0(Kazu0, jj)
                Next
            End If
            If ch_Teki1_1_V1_12_Val0_0_0_cnt(Kazu0) = 94 Then
                For jj As Integer = 108 To 119
                    PutTeki1_1_V1_12_Val0_0_0(Kazu0, jj)
                Next
                ' The final right-hand block runs to the maximum slot index, matching the last
                ' heading branch in PutTeki1_1_V1_12_Val0_0_0.
                For jj As Integer = 228 To ch_Teki1_1_V1_12_Val0_0_0_MAX
                    PutTeki1_1_V1_12_Val0_0_0(Kazu0, jj)
                Next
            End If
        End If

        ' For enemies 54 and 55 the counter wraps to 0 at 160, so it cycles. For all others it is
        ' set to 2090 once it reaches 2080; the next increment gives 2091, which is set back to
        ' 2090, so it never returns to the trigger values and the ten volleys fire once.
        If Kazu0 = 54 Or Kazu0 = 55 Then
            If ch_Teki1_1_V1_12_Val0_0_0_cnt(Kazu0) >= 160 Then
                ch_Teki1_1_V1_12_Val0_0_0_cnt(Kazu0) = 0
            End If
        Else
            If ch_Teki1_1_V1_12_Val0_0_0_cnt(Kazu0) >= 2080 Then
                ch_Teki1_1_V1_12_Val0_0_0_cnt(Kazu0) = 2090
            End If
        End If
    End Sub

    ''' <summary>
    ''' Steps every active bullet of every enemy once per call, retires those beyond the screen
    ''' margins and tests each against the player's hit box.
    ''' </summary>
    Public Sub MoveTeki1_1_V1_12_Val0_0_0()
        For a As Integer = 0 To ch_Teki1_1_MAX
            For b As Integer = 0 To ch_Teki1_1_V1_12_Val0_0_0_MAX
                If ch_Teki1_1_V1_12_Val0_0_0_active(a, b) = 1 Then
                    If (m_Back_No = 1 Or m_Back_No = 3) And ((a >= 15 And a <= 17) Or (a >= 28 And a <= 30) Or a = 52) Then
                        ' On background 3 only, a bullet keeps its fan heading for 15 ticks. On
                        ' the 16th it is re-aimed straight at the player's current point with no
                        ' fan offset. drt keeps counting past 16, so this happens once per launch.
                        If m_Back_No = 3 And ((a >= 15 And a <= 17) Or (a >= 28 And a <= 30) Or a = 52) Then
                            ch_Teki1_1_V1_12_Val0_0_0_drt(a, b) += 1
                            If ch_Teki1_1_V1_12_Val0_0_0_drt(a, b) = 16 Then
                                ch_Teki1_1_V1_12_Val0_0_0_dr(a, b) = Math.PI + Math.Atan2(ch_Teki1_1_V1_12_Val0_0_0_y(a, b) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_12_Val0_0_0_x(a, b) + 5 - (ch_Jiki1_1_Px + 25))
                            End If
                        End If
                    End If
                    ' Velocity is speed times the cosine and sine of the heading, rounded by CInt
                    ' to whole pixels. For example, a heading of π/4 gives 14 × 0.707 ≈ 9.9, so
                    ' both x and y move 10.
                    ch_Teki1_1_V1_12_Val0_0_0_x(a, b) += CInt(ch_Teki1_1_V1_12_Val0_0_0_dx(a, b) * Math.Cos(ch_Teki1_1_V1_12_Val0_0_0_dr(a, b)))
                    ch_Teki1_1_V1_12_Val0_0_0_y(a, b) += CInt(ch_Teki1_1_V1_12_Val0_0_0_dy(a, b) * Math.Sin(ch_Teki1_1_V1_12_Val0_0_0_dr(a, b)))
                    ' Margins are uneven: −130 and +30 on x, and 60 beyond either edge on y. A
                    ' retired slot is parked far to the right at mid-height, the same position
                    ' InitTeki1_1_V1_16_Val0_0_0 uses, and becomes free for
                    ' PutTeki1_1_V1_12_Val0_0_0.
                    If ch_Teki1_1_V1_12_Val0_0_0_x(a, b) <= -130 Or ch_Teki1_1_V1_12_Val0_0_0_x(a, b) >= Screen_Width + 30 Or ch_Teki1_1_V1_12_Val0_0_0_y(a, b) <= -60 Or ch_Teki1_1_V1_12_Val0_0_0_y(a, b) >= Screen_Height + 60 Then ch_Teki1_1_V1_12_Val0_0_0_x(a, b) = Screen_Width + 2550 : ch_Teki1_1_V1_12_Val0_0_0_y(a, b) = (Screen_Height - 10) / 2 : ch_Teki1_1_V1_12_Val0_0_0_active(a, b) = 0
                    ' Collision is tested only while x is above 0. This includes a slot retired on
                    ' this same call, which is tested at its parked coordinates.
                    If ch_Teki1_1_V1_12_Val0_0_0_x(a, b) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box tests whether the bullet centre (x+5, y+5) lies within a
                            ' 10-wide, 40-tall band: Px+20 to Px+30 and Py+30 to Py+70, bounds
                            ' included. For example, with Px=100, a bullet at x=115 (centre 120)
                            ' is inside on x.
                            If ch_Teki1_1_V1_12_Val0_0_0_x(a, b) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V1_12_Val0_0_0_x(a, b) + 5 <= ch_Jiki1_1_Px + 30 Then
                                ' A hit only sets the player's BonBon flag; the bullet stays
                                ' active and keeps moving.
                                If ch_Teki1_1_V1_12_Val0_0_0_y(a, b) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V1_12_Val0_0_0_y(a, b) + 5 <= ch_Jiki1_1_Py + 70 Then ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Resets every slot of the V1_16 pattern for every enemy to the parked, inactive state and
    ''' zeroes each enemy's counter, so later launches and counters start from a known state.
    ''' </summary>
    Public Sub InitTeki1_1_V1_16_Val0_0_0()
        For a As Integer = 0 To ch_Teki1_1_MAX
            For b As Integer = 0 To ch_Teki1_1_V1_16_Val0_0_0_MAX
                ch_Teki1_1_V1_16_Val0_0_0_x(a, b) = Screen_Width + 2550 : ch_Teki1_1_V1_16_Val0_0_0_y(a, b) = (Screen_Height - 10) / 2 : ch_Teki1_1_V1_16_Val0_0_0_dx(a, b) = 0 : ch_Teki1_1_V1_16_Val0_0_0_dy(a, b) = 0 : ch_Teki1_1_V1_16_Val0_0_0_dr(a, b) = 0.0 : ch_Teki1_1_V1_16_Val0_0_0_drt(a, b) = 0 : ch_Teki1_1_V1_16_Val0_0_0_acnt(a, b) = 0 : ch_Teki1_1_V1_16_Val0_0_0_bonbon(a, b) = 0 : ch_Teki1_1_V1_16_Val0_0_0_bonbon_cnt(a, b) = 0 : ch_Teki1_1_V1_16_Val0_0_0_active(a, b) = 0
            Next
            ch_Teki1_1_V1_16_Val0_0_0_cnt(a) = 0
        Next
    End Sub

End Class
