' Fires and moves aimed fan-shaped bullet volleys for a set of enemies, and resets a separate
' bullet set. Each enemy owns a row of bullet slots held in parallel two-dimensional arrays
' indexed by enemy (Kazu0) and slot (Kazu1). SetTeki1_1_V1_16_Val0_0_0 advances a per-enemy
' counter and, at fixed counts, calls PutTeki1_1_V1_16_Val0_0_0 to arm groups of slots.
' MoveTeki1_1_V1_16_Val0_0_0 then steps every active slot on each call, retires bullets that leave
' the play area and raises the player's hit flag on contact. InitTeki1_1_V1_20_Val0_0_0 puts every
' slot of the V1_20 arrays into the parked, inactive state.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	' ---------- キャラクター データ定義 ----------
	
	' 自機１
    '-------
    '-------
	
	' 敵機１
    '-------
    '-------
    '-------
    '-------
    '-------
    '-------
	'-------
	
	' ---------- キャラクター動作定義 ----------
	
    ' 敵機１
    Sub PutTeki1_1_V1_16_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' A slot that is already active is left untouched, so arming the same group again does not
        ' restart bullets still in flight. Outside the enemy and background set below, only the
        ' counters are cleared and the slot is marked active, keeping whatever position, speeds
        ' and angle it held before.
        If ch_Teki1_1_V1_16_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            ' This enemy and background test appears again in SetTeki1_1_V1_16_Val0_0_0 and
            ' MoveTeki1_1_V1_16_Val0_0_0, so the three copies have to change together.
            If (m_Back_No = 5 Or m_Back_No = 7) _
                And ( _
                ((Kazu0 >= 15) And (Kazu0 <= 17)) _
                Or ((Kazu0 >= 28) And (Kazu0 <= 30)) _
                Or ((Kazu0 = 52)) _
                ) Then

                ' Kazu0 =  15,16,17,28,29,30,52
                If (Kazu1 >= 0) And (Kazu1 <= 159) Then
                    ' Slots 0 to 159 start 60 pixels left of the enemy's reference point and 70
                    ' pixels below it. For example, an enemy at Px = 300, Py = 100 gives x = 250,
                    ' y = 170, and the right-hand half below gives x = 370. Position must be set
                    ' before dr, because the angle is aimed from these new coordinates.
                    ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + (10) - (60)
                    ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + (10) + (60)
                    ' dx and dy are both 14, so MoveTeki1_1_V1_16_Val0_0_0 moves the bullet 14
                    ' pixels per step along dr, scaled by cos and sin.
                    ch_Teki1_1_V1_16_Val0_0_0_dx(Kazu0, Kazu1) = (14)
                    ch_Teki1_1_V1_16_Val0_0_0_dy(Kazu0, Kazu1) = (14)
                End If
                ' 160 to ch_Teki1_1_V1_16_Val0_0_0_MAX (319) is the right-muzzle half.
                If (Kazu1 >= 160) And (Kazu1 <= ch_Teki1_1_V1_16_Val0_0_0_MAX) Then
                    ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + (10) + (60)
                    ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + (10) + (60)
                    ch_Teki1_1_V1_16_Val0_0_0_dx(Kazu0, Kazu1) = (14)
                    ch_Teki1_1_V1_16_Val0_0_0_dy(Kazu0, Kazu1) = (14)
                End If
                ' Atan2 of (bullet centre minus player point) points away from the player, and
                ' adding Math.PI turns it back toward the point (Px + 25, Py + 30). The extra term
                ' 6° × (Kazu1 − 15) + 45° spreads the 16 slots of a group across ±45° in 6° steps.
                ' For example, Kazu1 = 0 gives −90° + 45° = −45°, Kazu1 = 15 gives +45°, and Kazu1
                ' = 7 gives −3°.
                If (Kazu1 >= 0) And (Kazu1 <= 15) Then ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1) = _
                6 * (Kazu1 - 15) * Math.PI / 180 + Math.PI / 180 * 45 + Math.PI + _
                Math.Atan2( _
                ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Py + 30), _
                ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Px + 25) _
                )
                ' Each group of 16 repeats the same formula, subtracting its own last index so
                ' that the first slot sits at −45° and the last at +45° from the aim line. A new
                ' group needs a matching block with its own last index.
                If (Kazu1 >= 16) And (Kazu1 <= 31) Then ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1) = _
                6 * (Kazu1 - 31) * Math.PI / 180 + Math.PI / 180 * 45 + Math.PI + _
                Math.Atan2(ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Px + 25 _
                ))
                If (Kazu1 >= 32) And (Kazu1 <= 47) Then ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1) = _
                6 * (Kazu1 - 47) * Math.PI / 180 + Math.PI / 180 * 45 + Math.PI + _
                Math.Atan2( _
                ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Py + 30), _
                ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Px + 25) _
                )
                If (Kazu1 >= 48) And (Kazu1 <= 63) Then ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1) = _
                6 * (Kazu1 - 63) * Math.PI / 180 + Math.PI / 180 * 45 + Math.PI + _
                Math.Atan2( _
                ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Py + 30), _
                ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Px + 25) _
                )
                ' This is the 64 to 79 fan.
                If (Kazu1 >= 64) And (Kazu1 <= 79) Then ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1) = _
                6 * (Kazu1 - 79) * Math.PI / 180 + Math.PI / 180 * 45 + Math.PI + _
                Math.Atan2( _
                ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Py + 30), _
                ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Px + 25) _
                )
                If (Kazu1 >= 80) And (Kazu1 <= 95) Then ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1) = _
                6 * (Kazu1 - 95) * Math.PI / 180 + Math.PI / 180 * 45 + Math.PI + _
                Math.Atan2( _
                ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Py + 30), _
                ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Px + 25) _
                )
                If (Kazu1 >= 96) And (Kazu1 <= 111) Then ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1) = _
                6 * (Kazu1 - 111) * Math.PI / 180 + Math.PI / 180 * 45 + Math.PI + _
                Math.Atan2( _
                ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Py + 30), _
                ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Px + 25) _
                )
                If (Kazu1 >= 112) And (Kazu1 <= 127) Then ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1) = _
                6 * (Kazu1 - 127) * Math.PI / 180 + Math.PI / 180 * 45 + Math.PI + _
                Math.Atan2( _
                ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Py + 30), _
                ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Px + 25) _
                )
                If (Kazu1 >= 128) And (Kazu1 <= 143) Then ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1) = _
                6 * (Kazu1 - 143) * Math.PI / 180 + Math.PI / 180 * 45 + Math.PI + _
                Math.Atan2( _
                ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Py + 30), _
                ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Px + 25) _
                )
                If (Kazu1 >= 144) And (Kazu1 <= 159) Then ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1) = _
                6 * (Kazu1 - 159) * Math.PI / 180 + Math.PI / 180 * 45 + Math.PI + _
                Math.Atan2( _
                ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Py + 30), _
                ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Px + 25) _
                )
                ' This is the 160 to 175 fan.
                If (Kazu1 >= 160) And (Kazu1 <= 175) Then ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1) = _
                6 * (Kazu1 - 175) * Math.PI / 180 + Math.PI / 180 * 45 + Math.PI + _
                Math.Atan2( _
                ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Py + 30), _
                ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Px + 25) _
                )
                If (Kazu1 >= 176) And (Kazu1 <= 191) Then ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1) = _
                6 * (Kazu1 - 191) * Math.PI / 180 + Math.PI / 180 * 45 + Math.PI + _
                Math.Atan2( _
                ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Py + 30), _
                ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Px + 25) _
                )
                If (Kazu1 >= 192) And (Kazu1 <= 207) Then ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1) = _
                6 * (Kazu1 - 207) * Math.PI / 180 + Math.PI / 180 * 45 + Math.PI + _
                Math.Atan2( _
                ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Py + 30), _
                ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Px + 25) _
                )
                If (Kazu1 >= 208) And (Kazu1 <= 223) Then ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1) = _
                6 * (Kazu1 - 223) * Math.PI / 180 + Math.PI / 180 * 45 + Math.PI + _
                Math.Atan2( _
                ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Py + 30), _
                ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Px + 25) _
                )
                ' This is the 224 to 239 fan.
                If (Kazu1 >= 224) And (Kazu1 <= 239) Then ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1) = _
                6 * (Kazu1 - 239) * Math.PI / 180 + Math.PI / 180 * 45 + Math.PI + _
                Math.Atan2( _
                ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Py + 30), _
                ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Px + 25) _
                )
                If (Kazu1 >= 240) And (Kazu1 <= 255) Then ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1) = _
                6 * (Kazu1 - 255) * Math.PI / 180 + Math.PI / 180 * 45 + Math.PI + _
                Math.Atan2( _
                ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Py + 30), _
                ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Px + 25) _
                )
                ' This is the 256 to 271 fan.
                If (Kazu1 >= 256) And (Kazu1 <= 271) Then ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1) = _
                6 * (Kazu1 - 271) * Math.PI / 180 + Math.PI / 180 * 45 + Math.PI + _
                Math.Atan2( _
                ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Py + 30), _
                ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Px + 25) _
                )
                If (Kazu1 >= 272) And (Kazu1 <= 287) Then ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1) = _
                6 * (Kazu1 - 287) * Math.PI / 180 + Math.PI / 180 * 45 + Math.PI + _
                Math.Atan2( _
                ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Py + 30), _
                ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Px + 25) _
                )
                If (Kazu1 >= 288) And (Kazu1 <= 303) Then ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1) = _
                6 * (Kazu1 - 303) * Math.PI / 180 + Math.PI / 180 * 45 + Math.PI + _
                Math.Atan2( _
                ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Py + 30), _
                ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Px + 25) _
                )
                ' The upper bound reads ch_Teki1_1_V1_16_Val0_0_0_MAX, but the offset is the
                ' literal 319. If MAX changes, this last group's spread stays ±45° only while MAX
                ' is still 319.
                If (Kazu1 >= 304) And (Kazu1 <= ch_Teki1_1_V1_16_Val0_0_0_MAX) Then ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1) = _
                6 * (Kazu1 - 319) * Math.PI / 180 + Math.PI / 180 * 45 + Math.PI + _
                Math.Atan2( _
                ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Py + 30), _
                ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Px + 25) _
                )

            End If
            ' drt counts the steps each bullet has flown, and MoveTeki1_1_V1_16_Val0_0_0 re-aims
            ' on background 7 when drt reaches 16. It has to start at 0 for that re-aim to land on
            ' the bullet's 16th step.
            ch_Teki1_1_V1_16_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_16_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_16_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_16_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active last makes MoveTeki1_1_V1_16_Val0_0_0 pick the slot up on its next
            ' pass.
            ch_Teki1_1_V1_16_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Call once per enemy per frame. Its firing times are counter values, so the spacing between
    ''' waves is measured in calls.
    ''' </summary>
    Sub SetTeki1_1_V1_16_Val0_0_0(ByVal Kazu0 As Integer)
        ' 敵機がいる時
        If ch_Teki1_1_Active(Kazu0) = 1 And ch_Teki1_1_BonBon(Kazu0) = 0 Then
            ' The counter advances only while the enemy is active and its BonBon is 0. While
            ' either test fails it holds its value, and a held value equal to a firing count
            ' re-runs that wave's Put calls each time.
            ch_Teki1_1_V1_16_Val0_0_0_cnt(Kazu0) += 1
        End If

        ' Ten waves fire at counts 4, 14, 24 … 94. Wave n (0 to 9) arms left slots 16n to 16n + 15
        ' and right slots 160 + 16n to 175 + 16n, so each wave is two 16-bullet fans and the ten
        ' waves fill all 320 slots once.
        If (m_Back_No = 5 Or m_Back_No = 7) _
            And ( _
            ((Kazu0 >= 15) And (Kazu0 <= 17)) _
            Or ((Kazu0 >= 28) And (Kazu0 <= 30)) _
            Or ((Kazu0 = 52)) _
            ) Then

            ' Kazu0 =  15,16,17,28,29,30,52
            ' Kazu1 = 0 to 15, 160 to 175
            If (ch_Teki1_1_V1_16_Val0_0_0_cnt(Kazu0) = 4) Then
                ' Kazu1 is declared again inside each If block. Each declaration is local to its
                ' own block, so the repeats do not clash.
                Dim Kazu1 As Integer
                For Kazu1 = 0 To 15
                    PutTeki1_1_V1_16_Val0_0_0(Kazu0, Kazu1)
                Next
                For Kazu1 = 160 To 175
                    PutTeki1_1_V1_16_Val0_0_0(Kazu0, Kazu1)
                Next
            End If
            ' Kazu0 =  15,16,17,28,29,30,52
            ' Kazu1 = 16 to 31, 176 to 191
            If (ch_Teki1_1_V1_16_Val0_0_0_cnt(Kazu0) = 14) Then
                Dim Kazu1 As Integer
                For Kazu1 = 16 To 31
                    PutTeki1_1_V1_16_Val0_0_0(Kazu0, Kazu1)
                Next
                For Kazu1 = 176 To 191
                    PutTeki1_1_V1_16_Val0_0_0(Kazu0, Kazu1)
                Next
            End If
            ' Kazu0 =  15,16,17,28,29,30,52
            ' Kazu1 = 32 to 47, 192 to 207
            If (ch_Teki1_1_V1_16_Val0_0_0_cnt(Kazu0) = 24) Then
                Dim Kazu1 As Integer
                For Kazu1 = 32 To 47
                    PutTeki1_1_V1_16_Val0_0_0(Kazu0, Kazu1)
                Next
                For Kazu1 = 192 To 207
                    PutTeki1_1_V1_16_Val0_0_0(Kazu0, Kazu1)
                Next
            End If
            ' Kazu0 =  15,16,17,28,29,30,52
            ' Kazu1 = 48 to 63, 208 to 223
            If (ch_Teki1_1_V1_16_Val0_0_0_cnt(Kazu0) = 34) Then
                Dim Kazu1 As Integer
                For Kazu1 = 48 To 63
                    PutTeki1_1_V1_16_Val0_0_0(Kazu0, Kazu1)
                Next
                For Kazu1 = 208 To 223
                    PutTeki1_1_V1_16_Val0_0_0(Kazu0, Kazu1)
                Next

            End If
            ' Kazu0 =  15,16,17,28,29,30,52
            ' Kazu1 = 64 to 79, 224 to 239
            If (ch_Teki1_1_V1_16_Val0_0_0_cnt(Kazu0) = 44) Then
                Dim Kazu1 As Integer
                For Kazu1 = 64 To 79
                    PutTeki1_1_V1_16_Val0_0_0(Kazu0, Kazu1)
                Next
                For Kazu1 = 224 To 239
                    PutTeki1_1_V1_16_Val0_0_0(Kazu0, Kazu1)
                Next

            End If
            ' Kazu0 =  15,16,17,28,29,30,52
            ' Kazu1 = 80 to 95, 240 to 255
            If (ch_Teki1_1_V1_16_Val0_0_0_cnt(Kazu0) = 54) Then
                Dim Kazu1 As Integer
                For Kazu1 = 80 To 95
                    PutTeki1_1_V1_16_Val0_0_0(Kazu0, Kazu1)
                Next
                For Kazu1 = 240 To 255
                    PutTeki1_1_V1_16_Val0_0_0(Kazu0, Kazu1)
                Next

            End If
            ' Kazu0 =  15,16,17,28,29,30,52
            ' Kazu1 = 96 to 111, 256 to 271
            If (ch_Teki1_1_V1_16_Val0_0_0_cnt(Kazu0) = 64) Then
                ' Count 64 keeps this wave in the 10-frame step.
                Dim Kazu1 As Integer
                For Kazu1 = 96 To 111
                    PutTeki1_1_V1_16_Val0_0_0(Kazu0, Kazu1)
                Next
                For Kazu1 = 256 To 271
                    PutTeki1_1_V1_16_Val0_0_0(Kazu0, Kazu1)
                Next

            End If
            ' Kazu0 =  15,16,17,28,29,30,52
            ' Kazu1 = 112 to 127, 272 to 287
            If (ch_Teki1_1_V1_16_Val0_0_0_cnt(Kazu0) = 74) Then
                Dim Kazu1 As Integer
                For Kazu1 = 112 To 127
                    PutTeki1_1_V1_16_Val0_0_0(Kazu0, Kazu1)
                Next
                For Kazu1 = 272 To 287
                    PutTeki1_1_V1_16_Val0_0_0(Kazu0, Kazu1)
                Next

            End If
            ' Kazu0 =  15,16,17,28,29,30,52
            ' Kazu1 = 128 to 143, 288 to 303
            If (ch_Teki1_1_V1_16_Val0_0_0_cnt(Kazu0) = 84) Then
                Dim Kazu1 As Integer
                For Kazu1 = 128 To 143
                    PutTeki1_1_V1_16_Val0_0_0(Kazu0, Kazu1)
                Next
                For Kazu1 = 288 To 303
                    PutTeki1_1_V1_16_Val0_0_0(Kazu0, Kazu1)
                Next

            End If
            ' Kazu0 =  15,16,17,28,29,30,52
            ' Kazu1 = 144 to 159, 304 to 319
            If (ch_Teki1_1_V1_16_Val0_0_0_cnt(Kazu0) = 94) Then
                Dim Kazu1 As Integer
                For Kazu1 = 144 To 159
                    PutTeki1_1_V1_16_Val0_0_0(Kazu0, Kazu1)
                Next
                ' The last wave runs up to ch_Teki1_1_V1_16_Val0_0_0_MAX rather than 319, matching
                ' the upper bound in PutTeki1_1_V1_16_Val0_0_0.
                For Kazu1 = 304 To ch_Teki1_1_V1_16_Val0_0_0_MAX
                    PutTeki1_1_V1_16_Val0_0_0(Kazu0, Kazu1)
                Next

            End If
        End If
        '----
        If Kazu0 = 54 Or Kazu0 = 55 Then
            ' Enemies 54 and 55 wrap their counter at 160, so their counter repeats.
            If ch_Teki1_1_V1_16_Val0_0_0_cnt(Kazu0) >= 160 Then
                ' A reset to 0 lets an enemy counter run through counts 4 to 94 again on its next
                ' cycle. Those firing counts only apply to enemies 15 to 17, 28 to 30 and 52, so
                ' enemies 54 and 55 fire nothing here.
                ch_Teki1_1_V1_16_Val0_0_0_cnt(Kazu0) = 0
            End If
        Else
            ' Every other enemy is pinned once it reaches 2080. It is set to 2090, may step to
            ' 2091 and is pulled back to 2090, so it can no longer reach any firing count and the
            ' volley happens once per counter run.
            If ch_Teki1_1_V1_16_Val0_0_0_cnt(Kazu0) >= 2080 Then
                ch_Teki1_1_V1_16_Val0_0_0_cnt(Kazu0) = 2090
            End If
        End If
    End Sub
    ''' <summary>
    ''' Call once per frame. It scans every enemy and slot, and does work only for slots whose
    ''' active flag is 1.
    ''' </summary>
    Sub MoveTeki1_1_V1_16_Val0_0_0()
        Dim Kazu0 As Integer
        For Kazu0 = 0 To ch_Teki1_1_MAX
            Dim Kazu1 As Integer
            For Kazu1 = 0 To ch_Teki1_1_V1_16_Val0_0_0_MAX
                If ch_Teki1_1_V1_16_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    ' Kazu0 =  15,16,17,28,29,30,52
                    If (m_Back_No = 5 Or m_Back_No = 7) _
                        And ( _
                        ((Kazu0 >= 15) And (Kazu0 <= 17)) _
                        Or ((Kazu0 >= 28) And (Kazu0 <= 30)) _
                        Or ((Kazu0 = 52)) _
                        ) Then

                        ' The outer test accepts background 5 or 7, but the re-aim happens only on
                        ' 7. On background 5 bullets keep their fan angle for the whole flight.
                        If (m_Back_No = 7) _
                            And ( _
                            ((Kazu0 >= 15) And (Kazu0 <= 17)) _
                            Or ((Kazu0 >= 28) And (Kazu0 <= 30)) _
                            Or ((Kazu0 = 52)) _
                            ) Then

                            ' drt keeps growing after 16, so the equality below is true on one
                            ' step only and each bullet re-aims once.
                            ch_Teki1_1_V1_16_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            If ch_Teki1_1_V1_16_Val0_0_0_drt(Kazu0, Kazu1) = 16 Then
                                ' The re-aim drops the fan offset and points straight from the
                                ' bullet's centre at (Px + 25, Py + 30), so all bullets of a fan
                                ' turn toward the player's position at that step.
                                ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI + Math.Atan2( _
                                    ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Py + 30), _
                                    ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) - (ch_Jiki1_1_Px + 25) _
                                    )
                            End If
                        End If

                    End If

                    ' Motion is polar: speed dx or dy times cos or sin of dr. dr is in radians
                    ' with y growing downward, so dr = π/2 moves a bullet straight down 14 pixels
                    ' per step.
                    ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_V1_16_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_V1_16_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V1_16_Val0_0_0_dr(Kazu0, Kazu1))

                    ' The margins are asymmetric: 130 pixels past the left edge, 30 past the
                    ' right, and 60 above and below. A bullet is retired only once it is well
                    ' clear of the visible area.
                    If ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) <= -130 Or ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) >= Screen_Width + 30 _
                    Or ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) >= Screen_Height + 60 Then
                        ' A retired bullet is parked far to the right at mid-height, the same
                        ' place InitTeki1_1_V1_20_Val0_0_0 uses. It is marked inactive so
                        ' PutTeki1_1_V1_16_Val0_0_0 can reuse the slot.
                        ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) = Screen_Width + 2550
                        ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) = (Screen_Height - 10) / 2
                        ch_Teki1_1_V1_16_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If

                    '自機に当たったか調べます
                    If ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' The test runs when either condition holds: the player's Active is 1, or
                        ' its BonBon is 0.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = (0) Then
                            ' The bullet's centre (x + 5, y + 5) must fall within 5 pixels either
                            ' side of Px + 25. For example, Px = 100 accepts bullet x from 115 to
                            ' 125.
                            If ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) >= ch_Jiki1_1_Px + (25 - 5) _
                            And ch_Teki1_1_V1_16_Val0_0_0_x(Kazu0, Kazu1) + (5) <= ch_Jiki1_1_Px + (25 + 5) Then
                                ' Vertically the centre must lie from Py + 30 to Py + 70. For
                                ' example, Py = 200 accepts bullet y from 225 to 265, so the hit
                                ' box is a 10 by 40 strip.
                                If ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) >= ch_Jiki1_1_Py + (30) _
                                And ch_Teki1_1_V1_16_Val0_0_0_y(Kazu0, Kazu1) + (5) <= ch_Jiki1_1_Py + (30 + 5 + 35) Then
                                    ' Only the player's flag is set. The bullet stays active and
                                    ' keeps moving, so it can set the flag again on later steps.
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
    ''' Resets the V1_20 arrays, not the V1_16 ones driven above. Every slot of every enemy is
    ''' parked off-screen, inactive and at rest, and each enemy counter is set to 0.
    ''' </summary>
    Sub InitTeki1_1_V1_20_Val0_0_0()
        Dim Kazu0 As Integer
        For Kazu0 = 0 To ch_Teki1_1_MAX
            Dim Kazu1 As Integer
            For Kazu1 = 0 To ch_Teki1_1_V1_20_Val0_0_0_MAX
                ' Screen_Width + 2550 is the same parking x that MoveTeki1_1_V1_16_Val0_0_0 gives
                ' retired bullets, far outside the bounds that function uses.
                ch_Teki1_1_V1_20_Val0_0_0_x(Kazu0, Kazu1) = Screen_Width + 2550
                ' (Screen_Height - 10) / 2 is a Double and is rounded to Integer on assignment. For
                ' example, Screen_Height = 480 gives 235.
                ch_Teki1_1_V1_20_Val0_0_0_y(Kazu0, Kazu1) = (Screen_Height - 10) / 2
                ' Zero speeds and a zero angle mean a slot goes nowhere until code that arms it
                ' sets new values.
                ch_Teki1_1_V1_20_Val0_0_0_dx(Kazu0, Kazu1) = (0)
                ch_Teki1_1_V1_20_Val0_0_0_dy(Kazu0, Kazu1) = (0)
                ch_Teki1_1_V1_20_Val0_0_0_dr(Kazu0, Kazu1) = 0 * Math.PI
                ch_Teki1_1_V1_20_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V1_20_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V1_20_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V1_20_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V1_20_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next
            ' Clearing the counter puts each enemy's V1_20 firing schedule back at its start.
            ch_Teki1_1_V1_20_Val0_0_0_cnt(Kazu0) = 0
        Next
    End Sub
End Class
