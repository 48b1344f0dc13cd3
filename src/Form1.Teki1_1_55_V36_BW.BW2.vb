' Runs two pools of curving bullets launched from index 55 of the ch_Teki1_1 position arrays. The
' first pool has 36 slots (0 to 35) and the second has 72 (0 to 71); each pool keeps its per-slot
' state in its own parallel arrays. Init parks every slot inactive off to the right and clears the
' pool's counter. Each Set call advances that counter and, on even counts, passes slot numbers to
' Put, which fills a free slot with a start point, speed 24 and a start heading, then marks it
' active. Each Move call turns and steps every active slot, frees those far outside the field, and
' sets ch_Jiki1_1_BonBon when a bullet lands in a small box offset from ch_Jiki1_1_Px,
' ch_Jiki1_1_Py.
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Puts all 36 slots of the first pool in the free, parked state that Put tests for (active 0),
    ''' and zeroes the spawn counter so Set's first launch happens on its second call.
    ''' </summary>
    Public Sub InitTeki1_1_55_V36_BW_Val0_0_1()    'SUB
        Dim jj As Integer
        For jj = 0 To 35
            ch_Teki1_1_55_V36_BW_Val0_0_1_x(jj) = Screen_Width + 2550     '座標位置(X)
            ch_Teki1_1_55_V36_BW_Val0_0_1_y(jj) = CInt((Screen_Height - 10) / 2)     '座標位置(Y)
            ch_Teki1_1_55_V36_BW_Val0_0_1_dx(jj) = 0      '移動量(X)
            ch_Teki1_1_55_V36_BW_Val0_0_1_dy(jj) = 0      '移動量(Y)
            ch_Teki1_1_55_V36_BW_Val0_0_1_dr(jj) = 0   '移動方向   Rad
            ch_Teki1_1_55_V36_BW_Val0_0_1_drt(jj) = 0   '移動時間
            ch_Teki1_1_55_V36_BW_Val0_0_1_acnt(jj) = 0  '動作パターン
            ch_Teki1_1_55_V36_BW_Val0_0_1_stf(jj) = 0   '状態フラグ
            ch_Teki1_1_55_V36_BW_Val0_0_1_bonbon(jj) = 0    'BonBon
            ch_Teki1_1_55_V36_BW_Val0_0_1_bonbon_cnt(jj) = 0    'BonBonCNT
            ch_Teki1_1_55_V36_BW_Val0_0_1_active(jj) = 0        'ActiveFlag
        Next jj
        ' With the counter at 0, the next Set call makes it 1 and the call after that launches
        ' slot 0.
        ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 0   'カウント初期化
    End Sub
    ''' <summary>
    ''' Acts only on a free slot. If the slot is still flying from an earlier cycle, the call does
    ''' nothing, so that launch is skipped rather than restarting a bullet in mid-flight.
    ''' </summary>
    Public Sub PutTeki1_1_55_V36_BW_Val0_0_1(ByVal Kazu1 As Integer)    'SUB
        If ch_Teki1_1_55_V36_BW_Val0_0_1_active(Kazu1) = 0 Then    'ACTIVEチェック
            ' For any m_Back_No other than 1 or 3 the position is left as parked, with x at Screen_Width +
            ' 2550. That is already past the recycle bound, and one step moves x by at most 24, so
            ' Move frees the bullet on its first step.
            If m_Back_No = 1 Then
                ' The constants sum to +80 in x and -90 in y, so the start is (Px(55) + 80 +
                ' Rt1_2(55), Py(55) - 90); for example Px 100 and Rt1_2 10 give x 190.
                ch_Teki1_1_55_V36_BW_Val0_0_1_x(Kazu1) = CInt(ch_Teki1_1_Px(55) - 25 + 30 + 40 + 1 * ch_Teki1_1_Rt1_2(55) + 35.0)     '座標位置(X)
                ch_Teki1_1_55_V36_BW_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(55) - 15 - 40 - 35     '座標位置(Y)
            End If
            If m_Back_No = 3 Then
                ' The constants sum to +170 in x and -150 in y, giving x = Px(55) + 170 +
                ' 3*Rt1_2(55) + 0.5*Rt1_3(55) and y = Py(55) - 150 - 0.5*Rt1_3(55), with CInt
                ' rounding the half terms.
                ch_Teki1_1_55_V36_BW_Val0_0_1_x(Kazu1) = CInt(ch_Teki1_1_Px(55) - 35 + 30 + 10 + 80 + 3 * ch_Teki1_1_Rt1_2(55) + 0.5 * ch_Teki1_1_Rt1_3(55) + 45.0 + 40.0)     '座標位置(X)
                ch_Teki1_1_55_V36_BW_Val0_0_1_y(Kazu1) = CInt(ch_Teki1_1_Py(55) - 25 - 35 - 30 - 130 + 70 - 0.5 * ch_Teki1_1_Rt1_3(55))     '座標位置(Y)
            End If
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ' Equal speeds on both axes make each step 24 long along the heading, because Move
                ' multiplies them by Cos and Sin of the same angle.
                ch_Teki1_1_55_V36_BW_Val0_0_1_dx(Kazu1) = 24      '移動量(X)
                ch_Teki1_1_55_V36_BW_Val0_0_1_dy(Kazu1) = 24      '移動量(Y)
            End If
            ' Pi3_2 is 3π/2, that is 270°, where Sin is -1, so an unturned step would
            ' only decrease y.
            If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_55_V36_BW_Val0_0_1_dr(Kazu1) = Pi3_2   '移動方向   Rad
            ' This reset is required: Move's turning schedule is keyed on drt, and a recycled slot
            ' still holds 102 from its last flight, so without it the bullet would fly straight
            ' with no turn.
            ch_Teki1_1_55_V36_BW_Val0_0_1_drt(Kazu1) = 0   '移動時間
            ch_Teki1_1_55_V36_BW_Val0_0_1_acnt(Kazu1) = 0  '動作パターン
            ch_Teki1_1_55_V36_BW_Val0_0_1_stf(Kazu1) = 0   '状態フラグ
            ch_Teki1_1_55_V36_BW_Val0_0_1_bonbon(Kazu1) = 0    'BonBon
            ch_Teki1_1_55_V36_BW_Val0_0_1_bonbon_cnt(Kazu1) = 0    'BonBonCNT
            ' The slot is set active last, after every other field has been filled; Move first
            ' advances and steps it on its next call.
            ch_Teki1_1_55_V36_BW_Val0_0_1_active(Kazu1) = 1        'ActiveFlag
        End If
    End Sub
    ''' <summary>
    ''' The counter advances only while m_Back_No is 1 or more. Each even count from 2 to 72
    ''' launches slot cnt / 2 - 1, so cnt 20 launches slot 9. Counts 73 to 81 launch nothing, and 82
    ''' resets the counter, so one cycle is 82 calls with 36 launches.
    ''' </summary>
    Public Sub SetTeki1_1_55_V36_BW_Val0_0_1()
        If m_Back_No >= 1 Then
            ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = ch_Teki1_1_55_V36_BW_Val0_0_1_cnt + 1   'カウント進ませる
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 2 Then PutTeki1_1_55_V36_BW_Val0_0_1(0)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 4 Then PutTeki1_1_55_V36_BW_Val0_0_1(1)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 6 Then PutTeki1_1_55_V36_BW_Val0_0_1(2)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 8 Then PutTeki1_1_55_V36_BW_Val0_0_1(3)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 10 Then PutTeki1_1_55_V36_BW_Val0_0_1(4)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 12 Then PutTeki1_1_55_V36_BW_Val0_0_1(5)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 14 Then PutTeki1_1_55_V36_BW_Val0_0_1(6)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 16 Then PutTeki1_1_55_V36_BW_Val0_0_1(7)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 18 Then PutTeki1_1_55_V36_BW_Val0_0_1(8)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 20 Then PutTeki1_1_55_V36_BW_Val0_0_1(9)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 22 Then PutTeki1_1_55_V36_BW_Val0_0_1(10)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 24 Then PutTeki1_1_55_V36_BW_Val0_0_1(11)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 26 Then PutTeki1_1_55_V36_BW_Val0_0_1(12)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 28 Then PutTeki1_1_55_V36_BW_Val0_0_1(13)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 30 Then PutTeki1_1_55_V36_BW_Val0_0_1(14)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 32 Then PutTeki1_1_55_V36_BW_Val0_0_1(15)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 34 Then PutTeki1_1_55_V36_BW_Val0_0_1(16)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 36 Then PutTeki1_1_55_V36_BW_Val0_0_1(17)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 38 Then PutTeki1_1_55_V36_BW_Val0_0_1(18)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 40 Then PutTeki1_1_55_V36_BW_Val0_0_1(19)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 42 Then PutTeki1_1_55_V36_BW_Val0_0_1(20)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 44 Then PutTeki1_1_55_V36_BW_Val0_0_1(21)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 46 Then PutTeki1_1_55_V36_BW_Val0_0_1(22)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 48 Then PutTeki1_1_55_V36_BW_Val0_0_1(23)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 50 Then PutTeki1_1_55_V36_BW_Val0_0_1(24)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 52 Then PutTeki1_1_55_V36_BW_Val0_0_1(25)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 54 Then PutTeki1_1_55_V36_BW_Val0_0_1(26)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 56 Then PutTeki1_1_55_V36_BW_Val0_0_1(27)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 58 Then PutTeki1_1_55_V36_BW_Val0_0_1(28)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 60 Then PutTeki1_1_55_V36_BW_Val0_0_1(29)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 62 Then PutTeki1_1_55_V36_BW_Val0_0_1(30)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 64 Then PutTeki1_1_55_V36_BW_Val0_0_1(31)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 66 Then PutTeki1_1_55_V36_BW_Val0_0_1(32)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 68 Then PutTeki1_1_55_V36_BW_Val0_0_1(33)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 70 Then PutTeki1_1_55_V36_BW_Val0_0_1(34)
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 72 Then PutTeki1_1_55_V36_BW_Val0_0_1(35)
            ' Using >= rather than = also brings back a counter that is already above 82.
            If ch_Teki1_1_55_V36_BW_Val0_0_1_cnt >= 82 Then ch_Teki1_1_55_V36_BW_Val0_0_1_cnt = 0   'カウント初期化
        End If
    End Sub
    ''' <summary>
    ''' Handles each active slot in order: advances its flight time, turns it, steps it, frees it if
    ''' it has left the area, then tests it against the player box.
    ''' </summary>
    Public Sub MoveTeki1_1_55_V36_BW_Val0_0_1()     'SUB 2005/01/01(Sat)
        Dim jj As Integer
        For jj = 0 To 35
            If ch_Teki1_1_55_V36_BW_Val0_0_1_active(jj) = 1 Then    'ACTIVEチェック
                ' On drt 1 to 10 the heading gains 18° per call, 180° in all, and on drt 11 to 100
                ' it gains 2° per call, another 180°. Over the first 100 calls each bullet
                ' therefore turns through one full circle.
                ch_Teki1_1_55_V36_BW_Val0_0_1_drt(jj) = ch_Teki1_1_55_V36_BW_Val0_0_1_drt(jj) + 1
                If ch_Teki1_1_55_V36_BW_Val0_0_1_drt(jj) >= 1 And ch_Teki1_1_55_V36_BW_Val0_0_1_drt(jj) <= 10 Then ch_Teki1_1_55_V36_BW_Val0_0_1_dr(jj) = ch_Teki1_1_55_V36_BW_Val0_0_1_dr(jj) + (18 / 180 * Math.PI)
                If ch_Teki1_1_55_V36_BW_Val0_0_1_drt(jj) >= 11 And ch_Teki1_1_55_V36_BW_Val0_0_1_drt(jj) <= 100 Then ch_Teki1_1_55_V36_BW_Val0_0_1_dr(jj) = ch_Teki1_1_55_V36_BW_Val0_0_1_dr(jj) + (2 / 180 * Math.PI)
                ' Holding drt at 102 (each call adds 1 and this line puts it back) keeps it out of
                ' both turning ranges, so from the 101st call on the bullet flies straight without
                ' drt growing.
                If ch_Teki1_1_55_V36_BW_Val0_0_1_drt(jj) >= 101 Then ch_Teki1_1_55_V36_BW_Val0_0_1_drt(jj) = 102
                ' First step, worked through: dr = 3π/2 + π/10 (288°); 24 * Cos = 7.4, which
                ' rounds to 7, and 24 * Sin = -22.8, which rounds to -23. After the full turn the
                ' heading is 3π/2 + 2π, so x stays put and y drops by 24 per call until the bound
                ' below frees the bullet.
                ch_Teki1_1_55_V36_BW_Val0_0_1_x(jj) = ch_Teki1_1_55_V36_BW_Val0_0_1_x(jj) + CInt(ch_Teki1_1_55_V36_BW_Val0_0_1_dx(jj) * Math.Cos(0 + ch_Teki1_1_55_V36_BW_Val0_0_1_dr(jj)))
                ch_Teki1_1_55_V36_BW_Val0_0_1_y(jj) = ch_Teki1_1_55_V36_BW_Val0_0_1_y(jj) + CInt(ch_Teki1_1_55_V36_BW_Val0_0_1_dy(jj) * Math.Sin(0 + ch_Teki1_1_55_V36_BW_Val0_0_1_dr(jj)))
                ' A bullet is gone only once it is 1000 beyond the field of 0 to Screen_Width by 0 to
                ' Screen_Height. It is then parked as in Init and left free for Put to reuse.
                If ch_Teki1_1_55_V36_BW_Val0_0_1_x(jj) <= -1000 Or ch_Teki1_1_55_V36_BW_Val0_0_1_x(jj) >= Screen_Width + 1000 Or ch_Teki1_1_55_V36_BW_Val0_0_1_y(jj) <= -1000 Or ch_Teki1_1_55_V36_BW_Val0_0_1_y(jj) >= Screen_Height + 1000 Then
                    ' Only position, speed and the active flag are reset here. dr, drt and the
                    ' other fields keep their values until Put refills the slot.
                    ch_Teki1_1_55_V36_BW_Val0_0_1_x(jj) = Screen_Width + 2550     '座標位置(X)
                    ch_Teki1_1_55_V36_BW_Val0_0_1_y(jj) = CInt((Screen_Height - 10) / 2)     '座標位置(Y)
                    ch_Teki1_1_55_V36_BW_Val0_0_1_dx(jj) = 0      '移動量(X)
                    ch_Teki1_1_55_V36_BW_Val0_0_1_dy(jj) = 0      '移動量(Y)
                    ch_Teki1_1_55_V36_BW_Val0_0_1_active(jj) = 0        'ActiveFlag
                End If
                ' The hit test runs after the recycle step, so a bullet freed this tick is tested
                ' at its parking spot, Screen_Width + 2550.
                If ch_Teki1_1_55_V36_BW_Val0_0_1_x(jj) > 0 Then
                    ' The test runs while ch_Jiki1_1_Active is 1 or while ch_Jiki1_1_BonBon is
                    ' still 0; it is skipped only when both fail.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The box spans x from Px + 20 to Px + 30 (11 wide) and y from Py + 30 to
                        ' Py + 60 (31 tall). A hit only sets the flag; the bullet stays active and
                        ' keeps flying.
                        If ch_Teki1_1_55_V36_BW_Val0_0_1_x(jj) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_55_V36_BW_Val0_0_1_x(jj) <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_55_V36_BW_Val0_0_1_y(jj) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_55_V36_BW_Val0_0_1_y(jj) <= ch_Jiki1_1_Py + 60 Then ch_Jiki1_1_BonBon = 1
                        End If
                    End If
                End If
            End If
        Next jj
    End Sub

    ''' <summary>
    ''' Same parking and counter reset as the first pool's Init, over 72 slots.
    ''' </summary>
    Public Sub InitTeki1_1_55_V36_BW2_Val0_0_0()    'SUB
        Dim jj As Integer
        For jj = 0 To 71
            ch_Teki1_1_55_V36_BW2_Val0_0_0_x(jj) = Screen_Width + 2550     '座標位置(X)
            ch_Teki1_1_55_V36_BW2_Val0_0_0_y(jj) = CInt((Screen_Height - 10) / 2)     '座標位置(Y)
            ch_Teki1_1_55_V36_BW2_Val0_0_0_dx(jj) = 0      '移動量(X)
            ch_Teki1_1_55_V36_BW2_Val0_0_0_dy(jj) = 0      '移動量(Y)
            ch_Teki1_1_55_V36_BW2_Val0_0_0_dr(jj) = 0   '移動方向   Rad
            ch_Teki1_1_55_V36_BW2_Val0_0_0_drt(jj) = 0   '移動時間
            ch_Teki1_1_55_V36_BW2_Val0_0_0_acnt(jj) = 0  '動作パターン
            ch_Teki1_1_55_V36_BW2_Val0_0_0_stf(jj) = 0   '状態フラグ
            ch_Teki1_1_55_V36_BW2_Val0_0_0_bonbon(jj) = 0    'BonBon
            ch_Teki1_1_55_V36_BW2_Val0_0_0_bonbon_cnt(jj) = 0    'BonBonCNT
            ch_Teki1_1_55_V36_BW2_Val0_0_0_active(jj) = 0        'ActiveFlag
        Next jj
        ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 0   'カウント初期化
    End Sub
    ''' <summary>
    ''' As in the first pool, Put works only on a free slot. A start point is computed only when
    ''' m_Back_No is 5; for any other value the slot keeps its parked x, and Move frees it on its
    ''' first step.
    ''' </summary>
    Public Sub PutTeki1_1_55_V36_BW2_Val0_0_0(ByVal Kazu1 As Integer)    'SUB
        If ch_Teki1_1_55_V36_BW2_Val0_0_0_active(Kazu1) = 0 Then    'ACTIVEチェック
            If m_Back_No = 5 Then
                ' The constants sum to -15 in x and -135 in y, giving x = Px(55) - 15 -
                ' 0.5*Rt1_2(55) and y = Py(55) - 135 - 2*Rt1_3(55); for example Px 200 and Rt1_2
                ' 10 give x 180.
                ch_Teki1_1_55_V36_BW2_Val0_0_0_x(Kazu1) = CInt(ch_Teki1_1_Px(55) - 25 - 0.5 * ch_Teki1_1_Rt1_2(55) + 10.0)     '座標位置(X)
                ch_Teki1_1_55_V36_BW2_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 20 - 35 - 80 - 2 * ch_Teki1_1_Rt1_3(55)     '座標位置(Y)
            End If
            If Kazu1 >= 0 And Kazu1 <= 71 Then
                ch_Teki1_1_55_V36_BW2_Val0_0_0_dx(Kazu1) = 24      '移動量(X)
                ch_Teki1_1_55_V36_BW2_Val0_0_0_dy(Kazu1) = 24      '移動量(Y)
            End If
            If Kazu1 >= 0 And Kazu1 <= 71 Then
                ' Slots 0 to 35 start from the fixed angle and slots 36 to 71 start from Pi3_2.
                ' Set always launches slot k together with slot k + 36, so each launch sends one
                ' bullet of each heading from the same point.
                If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_55_V36_BW2_Val0_0_0_dr(Kazu1) = 4.97418836818384   '移動方向   Rad
                If Kazu1 >= 36 And Kazu1 <= 71 Then ch_Teki1_1_55_V36_BW2_Val0_0_0_dr(Kazu1) = Pi3_2   '移動方向   Rad
            End If
            ch_Teki1_1_55_V36_BW2_Val0_0_0_drt(Kazu1) = 0   '移動時間
            ch_Teki1_1_55_V36_BW2_Val0_0_0_acnt(Kazu1) = 0  '動作パターン
            ch_Teki1_1_55_V36_BW2_Val0_0_0_stf(Kazu1) = 0   '状態フラグ
            ch_Teki1_1_55_V36_BW2_Val0_0_0_bonbon(Kazu1) = 0    'BonBon
            ch_Teki1_1_55_V36_BW2_Val0_0_0_bonbon_cnt(Kazu1) = 0    'BonBonCNT
            ch_Teki1_1_55_V36_BW2_Val0_0_0_active(Kazu1) = 1        'ActiveFlag
        End If
    End Sub
    ''' <summary>
    ''' Same 82-call cadence as the first pool's Set, but each even count launches a pair: cnt 20
    ''' launches slots 9 and 45.
    ''' </summary>
    Public Sub SetTeki1_1_55_V36_BW2_Val0_0_0()
        If m_Back_No >= 1 Then
            ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt + 1   'カウント進ませる
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 2 Then PutTeki1_1_55_V36_BW2_Val0_0_0(0) : PutTeki1_1_55_V36_BW2_Val0_0_0(36)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 4 Then PutTeki1_1_55_V36_BW2_Val0_0_0(1) : PutTeki1_1_55_V36_BW2_Val0_0_0(37)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 6 Then PutTeki1_1_55_V36_BW2_Val0_0_0(2) : PutTeki1_1_55_V36_BW2_Val0_0_0(38)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 8 Then PutTeki1_1_55_V36_BW2_Val0_0_0(3) : PutTeki1_1_55_V36_BW2_Val0_0_0(39)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 10 Then PutTeki1_1_55_V36_BW2_Val0_0_0(4) : PutTeki1_1_55_V36_BW2_Val0_0_0(40)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 12 Then PutTeki1_1_55_V36_BW2_Val0_0_0(5) : PutTeki1_1_55_V36_BW2_Val0_0_0(41)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 14 Then PutTeki1_1_55_V36_BW2_Val0_0_0(6) : PutTeki1_1_55_V36_BW2_Val0_0_0(42)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 16 Then PutTeki1_1_55_V36_BW2_Val0_0_0(7) : PutTeki1_1_55_V36_BW2_Val0_0_0(43)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 18 Then PutTeki1_1_55_V36_BW2_Val0_0_0(8) : PutTeki1_1_55_V36_BW2_Val0_0_0(44)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 20 Then PutTeki1_1_55_V36_BW2_Val0_0_0(9) : PutTeki1_1_55_V36_BW2_Val0_0_0(45)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 22 Then PutTeki1_1_55_V36_BW2_Val0_0_0(10) : PutTeki1_1_55_V36_BW2_Val0_0_0(46)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 24 Then PutTeki1_1_55_V36_BW2_Val0_0_0(11) : PutTeki1_1_55_V36_BW2_Val0_0_0(47)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 26 Then PutTeki1_1_55_V36_BW2_Val0_0_0(12) : PutTeki1_1_55_V36_BW2_Val0_0_0(48)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 28 Then PutTeki1_1_55_V36_BW2_Val0_0_0(13) : PutTeki1_1_55_V36_BW2_Val0_0_0(49)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 30 Then PutTeki1_1_55_V36_BW2_Val0_0_0(14) : PutTeki1_1_55_V36_BW2_Val0_0_0(50)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 32 Then PutTeki1_1_55_V36_BW2_Val0_0_0(15) : PutTeki1_1_55_V36_BW2_Val0_0_0(51)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 34 Then PutTeki1_1_55_V36_BW2_Val0_0_0(16) : PutTeki1_1_55_V36_BW2_Val0_0_0(52)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 36 Then PutTeki1_1_55_V36_BW2_Val0_0_0(17) : PutTeki1_1_55_V36_BW2_Val0_0_0(53)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 38 Then PutTeki1_1_55_V36_BW2_Val0_0_0(18) : PutTeki1_1_55_V36_BW2_Val0_0_0(54)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 40 Then PutTeki1_1_55_V36_BW2_Val0_0_0(19) : PutTeki1_1_55_V36_BW2_Val0_0_0(55)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 42 Then PutTeki1_1_55_V36_BW2_Val0_0_0(20) : PutTeki1_1_55_V36_BW2_Val0_0_0(56)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 44 Then PutTeki1_1_55_V36_BW2_Val0_0_0(21) : PutTeki1_1_55_V36_BW2_Val0_0_0(57)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 46 Then PutTeki1_1_55_V36_BW2_Val0_0_0(22) : PutTeki1_1_55_V36_BW2_Val0_0_0(58)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 48 Then PutTeki1_1_55_V36_BW2_Val0_0_0(23) : PutTeki1_1_55_V36_BW2_Val0_0_0(59)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 50 Then PutTeki1_1_55_V36_BW2_Val0_0_0(24) : PutTeki1_1_55_V36_BW2_Val0_0_0(60)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 52 Then PutTeki1_1_55_V36_BW2_Val0_0_0(25) : PutTeki1_1_55_V36_BW2_Val0_0_0(61)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 54 Then PutTeki1_1_55_V36_BW2_Val0_0_0(26) : PutTeki1_1_55_V36_BW2_Val0_0_0(62)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 56 Then PutTeki1_1_55_V36_BW2_Val0_0_0(27) : PutTeki1_1_55_V36_BW2_Val0_0_0(63)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 58 Then PutTeki1_1_55_V36_BW2_Val0_0_0(28) : PutTeki1_1_55_V36_BW2_Val0_0_0(64)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 60 Then PutTeki1_1_55_V36_BW2_Val0_0_0(29) : PutTeki1_1_55_V36_BW2_Val0_0_0(65)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 62 Then PutTeki1_1_55_V36_BW2_Val0_0_0(30) : PutTeki1_1_55_V36_BW2_Val0_0_0(66)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 64 Then PutTeki1_1_55_V36_BW2_Val0_0_0(31) : PutTeki1_1_55_V36_BW2_Val0_0_0(67)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 66 Then PutTeki1_1_55_V36_BW2_Val0_0_0(32) : PutTeki1_1_55_V36_BW2_Val0_0_0(68)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 68 Then PutTeki1_1_55_V36_BW2_Val0_0_0(33) : PutTeki1_1_55_V36_BW2_Val0_0_0(69)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 70 Then PutTeki1_1_55_V36_BW2_Val0_0_0(34) : PutTeki1_1_55_V36_BW2_Val0_0_0(70)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 72 Then PutTeki1_1_55_V36_BW2_Val0_0_0(35) : PutTeki1_1_55_V36_BW2_Val0_0_0(71)
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt >= 82 Then ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt = 0   'カウント初期化
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the first pool's Move, but subtracts the turn on the same 18°-then-2° schedule, so
    ''' the bullets circle the other way. After 100 calls each bullet is back on its starting
    ''' heading minus 2π and flies straight.
    ''' </summary>
    Public Sub MoveTeki1_1_55_V36_BW2_Val0_0_0()     'SUB 2005/01/01(Sat)
        Dim jj As Integer
        For jj = 0 To 71
            If ch_Teki1_1_55_V36_BW2_Val0_0_0_active(jj) = 1 Then    'ACTIVEチェック
                ch_Teki1_1_55_V36_BW2_Val0_0_0_drt(jj) = ch_Teki1_1_55_V36_BW2_Val0_0_0_drt(jj) + 1
                ' For slots 36 to 71 the first step uses dr = 3π/2 - π/10 (252°); 24 * Cos rounds
                ' to -7 and 24 * Sin rounds to -23. This is the first pool's opening step with x
                ' reversed.
                If ch_Teki1_1_55_V36_BW2_Val0_0_0_drt(jj) >= 1 And ch_Teki1_1_55_V36_BW2_Val0_0_0_drt(jj) <= 10 Then ch_Teki1_1_55_V36_BW2_Val0_0_0_dr(jj) = ch_Teki1_1_55_V36_BW2_Val0_0_0_dr(jj) - (18 / 180 * Math.PI)
                If ch_Teki1_1_55_V36_BW2_Val0_0_0_drt(jj) >= 11 And ch_Teki1_1_55_V36_BW2_Val0_0_0_drt(jj) <= 100 Then ch_Teki1_1_55_V36_BW2_Val0_0_0_dr(jj) = ch_Teki1_1_55_V36_BW2_Val0_0_0_dr(jj) - (2 / 180 * Math.PI)
                ' Same clamp as the first pool: drt stays at 102, so the heading stops changing
                ' after 100 calls.
                If ch_Teki1_1_55_V36_BW2_Val0_0_0_drt(jj) >= 101 Then ch_Teki1_1_55_V36_BW2_Val0_0_0_drt(jj) = 102
                ch_Teki1_1_55_V36_BW2_Val0_0_0_x(jj) = ch_Teki1_1_55_V36_BW2_Val0_0_0_x(jj) + CInt(ch_Teki1_1_55_V36_BW2_Val0_0_0_dx(jj) * Math.Cos(0 + ch_Teki1_1_55_V36_BW2_Val0_0_0_dr(jj)))
                ch_Teki1_1_55_V36_BW2_Val0_0_0_y(jj) = ch_Teki1_1_55_V36_BW2_Val0_0_0_y(jj) + CInt(ch_Teki1_1_55_V36_BW2_Val0_0_0_dy(jj) * Math.Sin(0 + ch_Teki1_1_55_V36_BW2_Val0_0_0_dr(jj)))
                ' Same recycle bound as the first pool, 1000 beyond each edge of the field; a
                ' freed slot is parked exactly as Init parks it.
                If ch_Teki1_1_55_V36_BW2_Val0_0_0_x(jj) <= -1000 Or ch_Teki1_1_55_V36_BW2_Val0_0_0_x(jj) >= Screen_Width + 1000 Or ch_Teki1_1_55_V36_BW2_Val0_0_0_y(jj) <= -1000 Or ch_Teki1_1_55_V36_BW2_Val0_0_0_y(jj) >= Screen_Height + 1000 Then
                    ch_Teki1_1_55_V36_BW2_Val0_0_0_x(jj) = Screen_Width + 2550     '座標位置(X)
                    ch_Teki1_1_55_V36_BW2_Val0_0_0_y(jj) = CInt((Screen_Height - 10) / 2)     '座標位置(Y)
                    ch_Teki1_1_55_V36_BW2_Val0_0_0_dx(jj) = 0      '移動量(X)
                    ch_Teki1_1_55_V36_BW2_Val0_0_0_dy(jj) = 0      '移動量(Y)
                    ch_Teki1_1_55_V36_BW2_Val0_0_0_active(jj) = 0        'ActiveFlag
                End If
                ' Uses the same gate and box as the first pool, and sets the same
                ' ch_Jiki1_1_BonBon flag, so a hit from either pool sets one shared flag.
                If ch_Teki1_1_55_V36_BW2_Val0_0_0_x(jj) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If ch_Teki1_1_55_V36_BW2_Val0_0_0_x(jj) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_55_V36_BW2_Val0_0_0_x(jj) <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_55_V36_BW2_Val0_0_0_y(jj) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_55_V36_BW2_Val0_0_0_y(jj) <= ch_Jiki1_1_Py + 60 Then ch_Jiki1_1_BonBon = 1
                        End If
                    End If
                End If
            End If
        Next jj
    End Sub

End Class
