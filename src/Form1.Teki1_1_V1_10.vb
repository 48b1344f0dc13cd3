' Runs the V1_10 enemy bullet pattern. A per-enemy counter schedules ten waves, each launching two
' 10-bullet fans aimed at the player, and a per-frame pass moves each live bullet, retires it once
' it leaves the screen area and tests it against the player. All state lives in class-level arrays
' indexed by (enemy, slot), plus one counter per enemy. SetTeki1_1_V1_10_Val0_0_0 advances one
' enemy's counter and calls PutTeki1_1_V1_10_Val0_0_0 for the due slots, while
' MoveTeki1_1_V1_10_Val0_0_0 advances every enemy's bullets in one sweep. Aiming and firing only
' happen when m_Back_No is 6 or 8 and the enemy index is 15–17, 28–30 or 52.
' InitTeki1_1_V1_12_Val0_0_0 resets the separate V1_12 arrays to the parked, inactive state that
' retired V1_10 bullets also take.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	
	
	'変数定義（キャラクター）
    '変数定義（キャラクター 自機）
    ''' <summary>
    ''' Its value 160 also serves as a slot bound in the wave grouping of the V1_10 pattern.
    ''' </summary>
    '変数定義（キャラクター 敵１）
    '爆発回転数
    '弾発射の向き設定数
    '敵10弾x10用
    '敵12弾x20用
    Sub PutTeki1_1_V1_10_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' Launches one bullet in slot Kazu1 of enemy Kazu0. A slot that is already active is left
        ' untouched, so repeated calls never restart a bullet in flight. Slots 0–99 form the
        ' left-hand fan and slots 100 up to the MAX bound form the right-hand fan. Each fan is
        ' split into groups of ten that SetTeki1_1_V1_10_Val0_0_0 fires together.
        If ch_Teki1_1_V1_10_Val0_0_0_active(Kazu0, Kazu1) = 0 Then


            '弾パターンへの設定


            If (m_Back_No = 6 Or m_Back_No = 8) And ((Kazu0 >= 15 And Kazu0 <= 17) Or (Kazu0 >= 28 And Kazu0 <= 30) Or Kazu0 = 52) Then
                ' Left-hand spawn point: the enemy position plus 10, shifted 60 px left and 60 px
                ' down, moving at 14 px per frame on each axis. The position must be set before
                ' the heading below, because the aim is computed from it.
                If Kazu1 >= 0 And Kazu1 <= 99 Then
                    ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) + 10 - 60)
                    ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) = CInt(ch_Teki1_1_Py(Kazu0) + 10 + 60)
                    ch_Teki1_1_V1_10_Val0_0_0_dx(Kazu0, Kazu1) = 14
                    ch_Teki1_1_V1_10_Val0_0_0_dy(Kazu0, Kazu1) = 14
                End If
                ' Right-hand spawn point, the mirror of the left one: 60 px right of the same
                ' anchor and 60 px down.
                If Kazu1 >= 100 And Kazu1 <= ch_Teki1_1_V1_10_Val0_0_0_MAX Then
                    ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) + 10 + 60)
                    ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) = CInt(ch_Teki1_1_Py(Kazu0) + 10 + 60)
                    ch_Teki1_1_V1_10_Val0_0_0_dx(Kazu0, Kazu1) = 14
                    ch_Teki1_1_V1_10_Val0_0_0_dy(Kazu0, Kazu1) = 14
                End If
                ' Heading aims from the bullet's centre (x+5, y+5) at the player's centre (Px+25,
                ' Py+30), plus a fan offset. Atan2 gives the direction from player to bullet, and
                ' adding π turns it round. The offset is 6° × (slot − last slot of the group) +
                ' 27°, where 27° is 36/480 of a full turn. Slot 0 therefore gets −54° + 27° = −27°
                ' and slot 9 gets +27°, a symmetric spread in 6° steps. Each following group block
                ' repeats this with its own last slot.
                If Kazu1 >= 0 And Kazu1 <= 9 Then
                    ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 9) * Math.PI / 180 + 36 / 480 * 2 * Math.PI + Math.PI + Math.Atan2(ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 10 And Kazu1 <= 19 Then
                    ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 19) * Math.PI / 180 + 36 / 480 * 2 * Math.PI + Math.PI + Math.Atan2(ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 20 And Kazu1 <= 29 Then
                    ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 29) * Math.PI / 180 + 36 / 480 * 2 * Math.PI + Math.PI + Math.Atan2(ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 30 And Kazu1 <= 39 Then
                    ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 39) * Math.PI / 180 + 36 / 480 * 2 * Math.PI + Math.PI + Math.Atan2(ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 40 And Kazu1 <= 49 Then
                    ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 49) * Math.PI / 180 + 36 / 480 * 2 * Math.PI + Math.PI + Math.Atan2(ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 50 And Kazu1 <= 59 Then
                    ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 59) * Math.PI / 180 + 36 / 480 * 2 * Math.PI + Math.PI + Math.Atan2(ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 60 And Kazu1 <= 69 Then
                    ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 69) * Math.PI / 180 + 36 / 480 * 2 * Math.PI + Math.PI + Math.Atan2(ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 70 And Kazu1 <= 79 Then
                    ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 79) * Math.PI / 180 + 36 / 480 * 2 * Math.PI + Math.PI + Math.Atan2(ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 80 And Kazu1 <= 89 Then
                    ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 89) * Math.PI / 180 + 36 / 480 * 2 * Math.PI + Math.PI + Math.Atan2(ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 90 And Kazu1 <= 99 Then
                    ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 99) * Math.PI / 180 + 36 / 480 * 2 * Math.PI + Math.PI + Math.Atan2(ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 100 And Kazu1 <= 109 Then
                    ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 109) * Math.PI / 180 + 36 / 480 * 2 * Math.PI + Math.PI + Math.Atan2(ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 110 And Kazu1 <= 119 Then
                    ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 119) * Math.PI / 180 + 36 / 480 * 2 * Math.PI + Math.PI + Math.Atan2(ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 120 And Kazu1 <= 129 Then
                    ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 129) * Math.PI / 180 + 36 / 480 * 2 * Math.PI + Math.PI + Math.Atan2(ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 130 And Kazu1 <= 139 Then
                    ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 139) * Math.PI / 180 + 36 / 480 * 2 * Math.PI + Math.PI + Math.Atan2(ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 140 And Kazu1 <= 149 Then
                    ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 149) * Math.PI / 180 + 36 / 480 * 2 * Math.PI + Math.PI + Math.Atan2(ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 150 And Kazu1 <= 159 Then
                    ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 159) * Math.PI / 180 + 36 / 480 * 2 * Math.PI + Math.PI + Math.Atan2(ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                ' 160 here only marks the first slot of this group.
                If Kazu1 >= 160 And Kazu1 <= 169 Then
                    ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 169) * Math.PI / 180 + 36 / 480 * 2 * Math.PI + Math.PI + Math.Atan2(ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 170 And Kazu1 <= 179 Then
                    ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 179) * Math.PI / 180 + 36 / 480 * 2 * Math.PI + Math.PI + Math.Atan2(ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                If Kazu1 >= 180 And Kazu1 <= 189 Then
                    ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - 189) * Math.PI / 180 + 36 / 480 * 2 * Math.PI + Math.PI + Math.Atan2(ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If
                ' The final group measures its offset from ch_Teki1_1_V1_10_Val0_0_0_MAX instead
                ' of a fixed last slot. Its spread therefore matches the other groups when that
                ' bound is 199.
                If Kazu1 >= 190 And Kazu1 <= ch_Teki1_1_V1_10_Val0_0_0_MAX Then
                    ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1) = 6 * (Kazu1 - ch_Teki1_1_V1_10_Val0_0_0_MAX) * Math.PI / 180 + 36 / 480 * 2 * Math.PI + Math.PI + Math.Atan2(ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                End If

            End If
            ' These timers and flags are cleared, and the slot is activated, whether or not the
            ' stage/enemy test above passed. Outside that test the slot keeps whatever position,
            ' speed and heading it last held. drt has to start from 0 because
            ' MoveTeki1_1_V1_10_Val0_0_0 re-aims the bullet when drt reaches 16.
            ch_Teki1_1_V1_10_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_10_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_10_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_10_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_10_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If
    End Sub
    ''' <summary>
    ''' Advances enemy Kazu0's pattern counter by one and launches the wave scheduled for the
    ''' counter's new value.
    ''' </summary>
    Sub SetTeki1_1_V1_10_Val0_0_0(ByVal Kazu0 As Integer)
        ' The counter only runs while the enemy is active and not exploding. Otherwise it holds
        ' its value rather than resetting.
        If ch_Teki1_1_Active(Kazu0) = 1 And ch_Teki1_1_BonBon(Kazu0) = 0 Then
            ch_Teki1_1_V1_10_Val0_0_0_cnt(Kazu0) += 1
        End If
        '弾パターンへの設定

        If (m_Back_No = 6 Or m_Back_No = 8) And ((Kazu0 >= 15 And Kazu0 <= 17) Or (Kazu0 >= 28 And Kazu0 <= 30) Or Kazu0 = 52) Then
            ' Waves fire at counts 4, 14, …, 94, ten ticks apart. Wave n (0–9) fills left slots
            ' 10n to 10n+9 and right slots 100+10n to 100+10n+9; for example, count 34 gives n =
            ' 3, slots 30–39 and 130–139. These tests do not recheck the enemy's flags. While the
            ' counter sits on a wave value, each call relaunches any of that wave's slots that
            ' have gone inactive.
            If ch_Teki1_1_V1_10_Val0_0_0_cnt(Kazu0) = 4 Then
                Dim cnt1 As Integer
                For cnt1 = 0 To 9
                    PutTeki1_1_V1_10_Val0_0_0(Kazu0, cnt1)
                Next cnt1
                For cnt1 = 100 To 109
                    PutTeki1_1_V1_10_Val0_0_0(Kazu0, cnt1)
                Next cnt1
            End If
            If ch_Teki1_1_V1_10_Val0_0_0_cnt(Kazu0) = 14 Then
                Dim cnt1 As Integer
                For cnt1 = 10 To 19
                    PutTeki1_1_V1_10_Val0_0_0(Kazu0, cnt1)
                Next cnt1
                For cnt1 = 110 To 119
                    PutTeki1_1_V1_10_Val0_0_0(Kazu0, cnt1)
                Next cnt1
            End If
            If ch_Teki1_1_V1_10_Val0_0_0_cnt(Kazu0) = 24 Then
                Dim cnt1 As Integer
                For cnt1 = 20 To 29
                    PutTeki1_1_V1_10_Val0_0_0(Kazu0, cnt1)
                Next cnt1
                For cnt1 = 120 To 129
                    PutTeki1_1_V1_10_Val0_0_0(Kazu0, cnt1)
                Next cnt1
            End If
            If ch_Teki1_1_V1_10_Val0_0_0_cnt(Kazu0) = 34 Then
                Dim cnt1 As Integer
                For cnt1 = 30 To 39
                    PutTeki1_1_V1_10_Val0_0_0(Kazu0, cnt1)
                Next cnt1
                For cnt1 = 130 To 139
                    PutTeki1_1_V1_10_Val0_0_0(Kazu0, cnt1)
                Next cnt1
            End If
            If ch_Teki1_1_V1_10_Val0_0_0_cnt(Kazu0) = 44 Then
                Dim cnt1 As Integer
                For cnt1 = 40 To 49
                    PutTeki1_1_V1_10_Val0_0_0(Kazu0, cnt1)
                Next cnt1
                For cnt1 = 140 To 149
                    PutTeki1_1_V1_10_Val0_0_0(Kazu0, cnt1)
                Next cnt1
            End If
            If ch_Teki1_1_V1_10_Val0_0_0_cnt(Kazu0) = 54 Then
                Dim cnt1 As Integer
                For cnt1 = 50 To 59
                    PutTeki1_1_V1_10_Val0_0_0(Kazu0, cnt1)
                Next cnt1
                For cnt1 = 150 To 159
                    PutTeki1_1_V1_10_Val0_0_0(Kazu0, cnt1)
                Next cnt1
            End If
            If ch_Teki1_1_V1_10_Val0_0_0_cnt(Kazu0) = 64 Then
                Dim cnt1 As Integer
                For cnt1 = 60 To 69
                    PutTeki1_1_V1_10_Val0_0_0(Kazu0, cnt1)
                Next cnt1
                For cnt1 = 160 To 169
                    PutTeki1_1_V1_10_Val0_0_0(Kazu0, cnt1)
                Next cnt1
            End If
            If ch_Teki1_1_V1_10_Val0_0_0_cnt(Kazu0) = 74 Then
                Dim cnt1 As Integer
                For cnt1 = 70 To 79
                    PutTeki1_1_V1_10_Val0_0_0(Kazu0, cnt1)
                Next cnt1
                For cnt1 = 170 To 179
                    PutTeki1_1_V1_10_Val0_0_0(Kazu0, cnt1)
                Next cnt1
            End If
            If ch_Teki1_1_V1_10_Val0_0_0_cnt(Kazu0) = 84 Then
                Dim cnt1 As Integer
                For cnt1 = 80 To 89
                    PutTeki1_1_V1_10_Val0_0_0(Kazu0, cnt1)
                Next cnt1
                For cnt1 = 180 To 189
                    PutTeki1_1_V1_10_Val0_0_0(Kazu0, cnt1)
                Next cnt1
            End If
            If ch_Teki1_1_V1_10_Val0_0_0_cnt(Kazu0) = 94 Then
                Dim cnt1 As Integer
                For cnt1 = 90 To 99
                    PutTeki1_1_V1_10_Val0_0_0(Kazu0, cnt1)
                Next cnt1
                ' The last right-hand fan runs up to ch_Teki1_1_V1_10_Val0_0_0_MAX, the same bound
                ' PutTeki1_1_V1_10_Val0_0_0 uses for its final group.
                For cnt1 = 190 To ch_Teki1_1_V1_10_Val0_0_0_MAX
                    PutTeki1_1_V1_10_Val0_0_0(Kazu0, cnt1)
                Next cnt1
            End If
        End If

        ' Enemies 54 and 55 wrap their counter to 0 once it reaches 160, giving a repeating
        ' 160-tick cycle. They are not among the enemies that fire this pattern in this method.
        If Kazu0 = 54 Or Kazu0 = 55 Then
            If Not ch_Teki1_1_V1_10_Val0_0_0_cnt(Kazu0) < 160 Then
                ch_Teki1_1_V1_10_Val0_0_0_cnt(Kazu0) = 0
            End If
        Else
            ' For every other enemy the counter stops cycling. From 2080 on it is pinned to 2090;
            ' the next tick makes it 2091, which is pinned back again. This method therefore never
            ' brings the counter back to the wave values 4–94.
            If Not ch_Teki1_1_V1_10_Val0_0_0_cnt(Kazu0) < 2080 Then
                ch_Teki1_1_V1_10_Val0_0_0_cnt(Kazu0) = 2090
            End If
        End If

    End Sub

    ''' <summary>
    ''' Steps each active V1_10 bullet of each enemy by one frame, in this order: optional re-aim,
    ''' move, off-screen retirement, then the player hit test.
    ''' </summary>
    Sub MoveTeki1_1_V1_10_Val0_0_0()

        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX

            For Kazu1 As Integer = 0 To ch_Teki1_1_V1_10_Val0_0_0_MAX
                If ch_Teki1_1_V1_10_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    If (m_Back_No = 6 Or m_Back_No = 8) And ((Kazu0 >= 15 And Kazu0 <= 17) Or (Kazu0 >= 28 And Kazu0 <= 30) Or Kazu0 = 52) Then

                        ' On background 8 only, each bullet counts its own frames in drt. At frame
                        ' 16 it drops its fan offset and turns straight toward the player's
                        ' current centre. Because drt keeps rising past 16, this re-aim happens
                        ' once per launch. On background 6 bullets keep their launch heading.
                        If m_Back_No = 8 And ((Kazu0 >= 15 And Kazu0 <= 17) Or (Kazu0 >= 28 And Kazu0 <= 30) Or Kazu0 = 52) Then '六角
                            ch_Teki1_1_V1_10_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            If ch_Teki1_1_V1_10_Val0_0_0_drt(Kazu0, Kazu1) = 4 * 4 Then
                                '敵弾の向き
                                ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI + Math.Atan2(ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                            End If
                        End If
                    End If

                    ' Each axis moves by its speed times the cosine or sine of the heading,
                    ' rounded separately by CInt. For example, heading π/4 gives 14 × 0.7071 ≈
                    ' 9.9, so 10 px on each axis.
                    ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) += CInt(ch_Teki1_1_V1_10_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) += CInt(ch_Teki1_1_V1_10_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1)))

                    '端に来た場合は消す
                    If ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) <= -130 Or
                       ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) >= Screen_Width + 30 Or
                       ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) <= -60 Or
                       ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) >= Screen_Height + 60 Then
                        ' Parks the bullet 2550 px right of Screen_Width, the same parked position
                        ' InitTeki1_1_V1_12_Val0_0_0 uses.
                        ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) = Screen_Width + 2550
                        ' "/" yields a Double and CInt rounds half to even; for example, Screen_Height =
                        ' 480 gives 235.
                        ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) = CInt((Screen_Height - 10) / 2)
                        ' Clearing active frees the slot for the next PutTeki1_1_V1_10_Val0_0_0
                        ' call. The retirement bounds are lopsided: they allow 130 px beyond the
                        ' left edge, 30 px beyond the right, and 60 px above or below.
                        ch_Teki1_1_V1_10_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If

                    ' Bullets with x ≤ 0 skip the hit test. A bullet retired just above is still
                    ' tested in this frame, using its parked coordinates.
                    If ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' Either condition is enough to run the test: the player's active flag is
                        ' 1, or its explosion flag is still 0.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The bullet's centre (x+5, y+5) must fall inside a 10 × 40 px box on
                            ' the player, edges included: x from Px+20 to Px+30 and y from Py+30
                            ' to Py+70.
                            If ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Px + 20 And
                               ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Px + 30 Then
                                If ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Py + 30 And
                                   ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' A hit only raises the player's explosion flag; the bullet
                                    ' stays active and keeps moving.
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
    ''' Resets every slot of every enemy for the V1_12 pattern. These are the V1_12 arrays, not the
    ''' V1_10 ones that MoveTeki1_1_V1_10_Val0_0_0 advances. Each enemy's V1_12 counter is also
    ''' returned to 0.
    ''' </summary>
    Sub InitTeki1_1_V1_12_Val0_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To ch_Teki1_1_V1_12_Val0_0_0_MAX
                ' Parks the slot far right of the screen with zero speed and heading. y is set to
                ' the vertically centred value CInt((Screen_Height − 10) / 2).
                ch_Teki1_1_V1_12_Val0_0_0_x(Kazu0, Kazu1) = Screen_Width + 2550
                ch_Teki1_1_V1_12_Val0_0_0_y(Kazu0, Kazu1) = CInt((Screen_Height - 10) / 2)
                ch_Teki1_1_V1_12_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V1_12_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V1_12_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_V1_12_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V1_12_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V1_12_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V1_12_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V1_12_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next Kazu1
            ch_Teki1_1_V1_12_Val0_0_0_cnt(Kazu0) = 0
        Next Kazu0
    End Sub
End Class
