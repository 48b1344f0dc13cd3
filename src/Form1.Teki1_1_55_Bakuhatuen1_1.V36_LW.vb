' Runs two explosion-particle pools and two 36-slot shot streams tied to enemy slot 55, all kept
' in shared Form1 arrays indexed by slot. Each Init method parks every slot off-screen, clears it
' and marks it idle. While enemy 55 is active and its BonBon count is between 1 and 22, each
' explosion Move call refills every idle slot from the enemy's position and moves live particles
' with random jitter. For the shot streams, each Set call counts up and calls Put for one slot on
' every second call; MoveTeki1_1_55_V36_LW_Val0_0_0 steers the first stream's shots along a
' turning heading and flags a hit on the player. Any slot that leaves a margin around the screen
' is parked again and set idle.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Class Data Settings"
    ''' <summary>
    ''' Resets slots 0 to 128 of the first explosion pool to the parking point (-2550, -3550) with
    ''' no velocity, inactive; the Move method below loops over the same bounds and returns culled
    ''' particles to this point.
    ''' </summary>
    Public Sub InitTeki1_1_55_Bakuhatuen1_1_0()
        Dim i As Integer
        For i = 0 To 128
            ch_Teki1_1_55_Bakuhatuen1_1_0_x(i) = -2550
            ch_Teki1_1_55_Bakuhatuen1_1_0_y(i) = -3550
            ch_Teki1_1_55_Bakuhatuen1_1_0_dx(i) = 0
            ch_Teki1_1_55_Bakuhatuen1_1_0_dy(i) = 0
            ch_Teki1_1_55_Bakuhatuen1_1_0_active(i) = 0
        Next i
        ch_Teki1_1_55_Bakuhatuen1_1_0_cnt = 0
    End Sub
    ''' <summary>
    ''' Spawns and moves the first pool in one pass per slot. Inside the BonBon window every idle
    ''' slot is relaunched in the same call, so the whole pool bursts from one point, and culled
    ''' slots keep refilling while the window lasts; outside it, live particles drift until culled.
    ''' </summary>
    Public Sub MoveTeki1_1_55_Bakuhatuen1_1_0()
        ' A new generator is built on each call and shared by every draw in this pass.
        Dim cRandom1 As New Random()
        Dim i As Integer
        For i = 0 To 128
            If ch_Teki1_1_BonBon_Cnt(55) >= 1 And ch_Teki1_1_BonBon_Cnt(55) <= 22 Then
                If ch_Teki1_1_55_Bakuhatuen1_1_0_active(i) = 0 And ch_Teki1_1_Active(55) = 1 Then
                    ' Spawn point is enemy 55's position, offset 15 pixels in both x and y.
                    ch_Teki1_1_55_Bakuhatuen1_1_0_x(i) = ch_Teki1_1_Px(55) + 15             '１－１ＢＯＮＢＯＮ多段爆発エフェクトデータセット
                    ch_Teki1_1_55_Bakuhatuen1_1_0_y(i) = ch_Teki1_1_Py(55) + 15
                    ' Next(64) returns 0 to 63, so dx spans -71 to 55; draws of 40 and 10 give 40
                    ' - 10 - 8 = 22 pixels per frame toward increasing x.
                    ch_Teki1_1_55_Bakuhatuen1_1_0_dx(i) = cRandom1.Next(64) - cRandom1.Next(64) - 8      ''－８→１　加算値がすくない時
                    ' dy spans 0 - 31 - 8 = -39 up to 95 - 0 - 8 = 87, so the burst leans toward
                    ' increasing y rather than being symmetric.
                    ch_Teki1_1_55_Bakuhatuen1_1_0_dy(i) = cRandom1.Next(96) - cRandom1.Next(32) - 8        '-8
                    ch_Teki1_1_55_Bakuhatuen1_1_0_active(i) = 1
                End If
            End If
            ' A slot activated just above is moved in this same pass, so a new particle has
            ' already left its spawn point when the call ends.
            If ch_Teki1_1_55_Bakuhatuen1_1_0_active(i) = 1 Then                                        '１－１多段爆発エフェクト移動処理
                ' Each frame adds the stored velocity plus jitter of -19 to 19 from two Next(20)
                ' draws; the path wobbles while dx and dy stay fixed.
                ch_Teki1_1_55_Bakuhatuen1_1_0_x(i) += ch_Teki1_1_55_Bakuhatuen1_1_0_dx(i) + cRandom1.Next(20) - cRandom1.Next(20)
                ch_Teki1_1_55_Bakuhatuen1_1_0_y(i) += ch_Teki1_1_55_Bakuhatuen1_1_0_dy(i) + cRandom1.Next(20) - cRandom1.Next(20)
                If ch_Teki1_1_55_Bakuhatuen1_1_0_dx(i) = 0 Then ch_Teki1_1_55_Bakuhatuen1_1_0_dx(i) = 0
                ' Runs after the move, so a particle launched with dy = 0 shifts only by jitter on
                ' its first frame and then moves -20 in y per frame.
                If ch_Teki1_1_55_Bakuhatuen1_1_0_dy(i) = 0 Then ch_Teki1_1_55_Bakuhatuen1_1_0_dy(i) = -20                        'ＢＯＮＢＯＮ１個バ－ジョン移動量-20
                ' Particles are culled 100 pixels outside the Screen_Width by Screen_Height field and parked at the
                ' same point Init uses.
                If ch_Teki1_1_55_Bakuhatuen1_1_0_x(i) <= -100 Or ch_Teki1_1_55_Bakuhatuen1_1_0_x(i) >= Screen_Width + 100 Or ch_Teki1_1_55_Bakuhatuen1_1_0_y(i) <= -100 Or ch_Teki1_1_55_Bakuhatuen1_1_0_y(i) >= Screen_Height + 100 Then
                    ch_Teki1_1_55_Bakuhatuen1_1_0_x(i) = -2550                                    '１－１多段爆発エフェクト画面外に出た時、消去位置を設定する
                    ch_Teki1_1_55_Bakuhatuen1_1_0_y(i) = -3550
                    ch_Teki1_1_55_Bakuhatuen1_1_0_active(i) = 0
                End If
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Same reset as the first pool, but over 0 to ch_Teki1_1_55_Bakuhatuen1_1_1_MAX, so each array
    ''' must hold at least MAX + 1 entries; the matching Move loops over the same bound.
    ''' </summary>
    Public Sub InitTeki1_1_55_Bakuhatuen1_1_1()
        Dim i As Integer
        For i = 0 To ch_Teki1_1_55_Bakuhatuen1_1_1_MAX
            ch_Teki1_1_55_Bakuhatuen1_1_1_x(i) = -2550
            ch_Teki1_1_55_Bakuhatuen1_1_1_y(i) = -3550
            ch_Teki1_1_55_Bakuhatuen1_1_1_dx(i) = 0
            ch_Teki1_1_55_Bakuhatuen1_1_1_dy(i) = 0
            ch_Teki1_1_55_Bakuhatuen1_1_1_active(i) = 0
        Next i
        ch_Teki1_1_55_Bakuhatuen1_1_1_cnt = 0
    End Sub
    ''' <summary>
    ''' Same logic as the first pool's Move on the second set of arrays; both pools read the same
    ''' enemy 55 trigger, so within one window both refill together.
    ''' </summary>
    Public Sub MoveTeki1_1_55_Bakuhatuen1_1_1()
        Dim cRandom1 As New Random()
        Dim i As Integer
        For i = 0 To ch_Teki1_1_55_Bakuhatuen1_1_1_MAX
            If ch_Teki1_1_BonBon_Cnt(55) >= 1 And ch_Teki1_1_BonBon_Cnt(55) <= 22 Then
                If ch_Teki1_1_55_Bakuhatuen1_1_1_active(i) = 0 And ch_Teki1_1_Active(55) = 1 Then
                    ch_Teki1_1_55_Bakuhatuen1_1_1_x(i) = ch_Teki1_1_Px(55) + 15             '１－１ＢＯＮＢＯＮ多段爆発エフェクトデータセット
                    ch_Teki1_1_55_Bakuhatuen1_1_1_y(i) = ch_Teki1_1_Py(55) + 15
                    ' Same velocity ranges as the first pool: dx from -71 to 55, dy from -39 to
                    ' 87.
                    ch_Teki1_1_55_Bakuhatuen1_1_1_dx(i) = cRandom1.Next(64) - cRandom1.Next(64) - 8      ''－８→１　加算値がすくない時
                    ch_Teki1_1_55_Bakuhatuen1_1_1_dy(i) = cRandom1.Next(96) - cRandom1.Next(32) - 8        '-8
                    ch_Teki1_1_55_Bakuhatuen1_1_1_active(i) = 1
                End If
            End If
            If ch_Teki1_1_55_Bakuhatuen1_1_1_active(i) = 1 Then                                        '１－１多段爆発エフェクト移動処理
                ch_Teki1_1_55_Bakuhatuen1_1_1_x(i) += ch_Teki1_1_55_Bakuhatuen1_1_1_dx(i) + cRandom1.Next(20) - cRandom1.Next(20)
                ch_Teki1_1_55_Bakuhatuen1_1_1_y(i) += ch_Teki1_1_55_Bakuhatuen1_1_1_dy(i) + cRandom1.Next(20) - cRandom1.Next(20)
                If ch_Teki1_1_55_Bakuhatuen1_1_1_dx(i) = 0 Then ch_Teki1_1_55_Bakuhatuen1_1_1_dx(i) = 0
                ' As in the first pool, a zero dy is replaced after the move, giving -20 in y from
                ' the next frame.
                If ch_Teki1_1_55_Bakuhatuen1_1_1_dy(i) = 0 Then ch_Teki1_1_55_Bakuhatuen1_1_1_dy(i) = -20                        'ＢＯＮＢＯＮ１個バ－ジョン移動量-20
                ' Same 100-pixel cull margin and parking point as the first pool.
                If ch_Teki1_1_55_Bakuhatuen1_1_1_x(i) <= -100 Or ch_Teki1_1_55_Bakuhatuen1_1_1_x(i) >= Screen_Width + 100 Or ch_Teki1_1_55_Bakuhatuen1_1_1_y(i) <= -100 Or ch_Teki1_1_55_Bakuhatuen1_1_1_y(i) >= Screen_Height + 100 Then
                    ch_Teki1_1_55_Bakuhatuen1_1_1_x(i) = -2550                                    '１－１多段爆発エフェクト画面外に出た時、消去位置を設定する
                    ch_Teki1_1_55_Bakuhatuen1_1_1_y(i) = -3550
                    ch_Teki1_1_55_Bakuhatuen1_1_1_active(i) = 0
                End If
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Resets all 36 shots of the first stream: parked past the right-hand cull margin at mid
    ''' height, with heading, turn timer, flags and counters cleared and active 0; Move restores the
    ''' same x, y, dx, dy and active when a shot leaves the field.
    ''' </summary>
    Public Sub InitTeki1_1_55_V36_LW_Val0_0_0()
        Dim i As Integer
        For i = 0 To 35
            ch_Teki1_1_55_V36_LW_Val0_0_0_x(i) = Screen_Width + 2550
            ' The "/" is floating division; with Screen_Height = 480 the parked y is 235, and the parked x
            ' lies past the 1000-pixel cull margin.
            ch_Teki1_1_55_V36_LW_Val0_0_0_y(i) = (Screen_Height - 10) / 2
            ch_Teki1_1_55_V36_LW_Val0_0_0_dx(i) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_0_dy(i) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_0_dr(i) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_0_drt(i) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_0_acnt(i) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_0_stf(i) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_0_bonbon(i) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_0_bonbon_cnt(i) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_0_active(i) = 0
        Next i
        ' Clearing the counter makes the next Set call count 1, the start of a fresh 72-call
        ' cycle.
        ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 0
    End Sub
    ''' <summary>
    ''' Launches shot Kazu1 only if that slot is idle; a shot still in flight is left alone and next
    ''' gets a chance at the same step of a later Set cycle. Speed is 24 on both axes and the start
    ''' heading dr depends on m_Back_No.
    ''' </summary>
    Public Sub PutTeki1_1_55_V36_LW_Val0_0_0(ByVal Kazu1 As Integer)
        ' The active flag is read before the 0 to 35 checks below, so Kazu1 must already be a
        ' valid index into these arrays.
        If ch_Teki1_1_55_V36_LW_Val0_0_0_active(Kazu1) = 0 Then
            ' Position is set only when m_Back_No is 1; otherwise the slot keeps its stored x and
            ' y, which after Init or a cull is the parking point, so Move deactivates it on its
            ' first step because 24 pixels cannot bring it inside the 1000-pixel margin.
            If m_Back_No = 1 Then
                ' Works out to Px(55) - 96 - Rt1_2(55); with Px 300 and Rt1_2 10 the shot starts
                ' at x = 194, and a larger Rt1_2 moves it further toward decreasing x.
                ch_Teki1_1_55_V36_LW_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 25 - 30 - 40 - 1 * ch_Teki1_1_Rt1_2(55)       '座標再設定,Draw関数は別(back_x1)
                ' Both streams start 65 pixels above enemy 55 (-15 - 40 - 35 + 25 = -65).
                ch_Teki1_1_55_V36_LW_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 15 - 40 - 35 + 25
            End If
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ' Move scales dx and dy by the cosine and sine of the heading, so 24 is the step
                ' length in pixels per frame along that heading.
                ch_Teki1_1_55_V36_LW_Val0_0_0_dx(Kazu1) = 8 * 3
                ch_Teki1_1_55_V36_LW_Val0_0_0_dy(Kazu1) = 8 * 3
            End If
            ' Heading 0 gives cos(PI + 0) = -1 and sin(PI) ≈ 0 in Move, so the shot starts moving
            ' 24 pixels per frame toward decreasing x.
            If m_Back_No = 1 Or m_Back_No = 2 Or _
                m_Back_No = 3 Or m_Back_No = 5 Or _
                m_Back_No = 7 Then
                If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_55_V36_LW_Val0_0_0_dr(Kazu1) = 0
            End If
            ' 30 degrees gives cos(210°) ≈ -0.866 and sin(210°) = -0.5, about -20.8 in x and -12
            ' in y per frame. For m_Back_No 6 or any value above 7 neither branch runs, and dr
            ' keeps its previous value.
            If m_Back_No = 4 Then
                If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_55_V36_LW_Val0_0_0_dr(Kazu1) = 30 * (Math.PI / 180)
            End If
            ' The turn timer restarts at 0 so Move replays the full turning profile for the
            ' relaunched shot.
            ch_Teki1_1_55_V36_LW_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_0_stf(Kazu1) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_0_active(Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Emits the first stream on a schedule. While m_Back_No is at least 1 each call raises the
    ''' counter, and at counts 2, 4, up to 72 it calls Put for slots 0 to 35 in order, one shot
    ''' every second call. If m_Back_No falls below 1 the counter holds its value.
    ''' </summary>
    Public Sub SetTeki1_1_55_V36_LW_Val0_0_0()
        If m_Back_No >= 1 Then
            ch_Teki1_1_55_V36_LW_Val0_0_0_cnt += 1
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 1 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(0)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 2 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(1)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 3 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(2)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 4 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(3)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 5 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(4)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 6 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(5)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 7 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(6)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 8 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(7)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 9 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(8)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 10 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(9)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 11 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(10)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 12 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(11)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 13 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(12)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 14 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(13)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 15 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(14)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 16 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(15)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 17 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(16)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 18 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(17)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 19 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(18)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 20 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(19)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 21 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(20)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 22 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(21)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 23 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(22)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 24 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(23)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 25 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(24)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 26 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(25)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 27 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(26)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 28 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(27)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 29 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(28)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 30 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(29)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 31 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(30)
            ' 64 is 32 * 2 written out, so slot 31 fires at its regular place in the sequence.
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 64 Then PutTeki1_1_55_V36_LW_Val0_0_0(31)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 33 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(32)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 34 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(33)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 35 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(34)
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 36 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_0(35)
            ' Checked after slot 35's Put, so that slot still fires at 72; the reset to 0 makes
            ' the next call count 1 and the sequence repeat every 72 calls.
            If ch_Teki1_1_55_V36_LW_Val0_0_0_cnt >= 36 * 2 Then ch_Teki1_1_55_V36_LW_Val0_0_0_cnt = 0
        End If
    End Sub
    ''' <summary>
    ''' For each live shot of the first stream: raises its turn timer, bends its heading by
    ''' m_Back_No, steps it along the heading, culls it past a 1000-pixel margin, then tests it
    ''' against the player.
    ''' </summary>
    Public Sub MoveTeki1_1_55_V36_LW_Val0_0_0()
        Dim i As Integer
        For i = 0 To 35
            If ch_Teki1_1_55_V36_LW_Val0_0_0_active(i) = 1 Then
                ch_Teki1_1_55_V36_LW_Val0_0_0_drt(i) += 1
                If m_Back_No = 1 Or m_Back_No = 2 Or _
                    m_Back_No = 3 Or _
                    m_Back_No = 7 Then
                    ' The whole right side is subtracted, 9 degrees per frame for timer values 1
                    ' to 10, taking heading 0 to -90 degrees; there cos(PI - PI/2) = 0 and sin =
                    ' 1, so the shot has swung from moving toward decreasing x to moving 24 per
                    ' frame toward increasing y.
                    If ch_Teki1_1_55_V36_LW_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_55_V36_LW_Val0_0_0_drt(i) <= 10 Then ch_Teki1_1_55_V36_LW_Val0_0_0_dr(i) -= 1 * (Math.PI / 180) + 8 * (Math.PI / 180)
                    ' Frames 11 to 100 take off 2 degrees each, another 180 degrees, so the
                    ' heading has turned 270 degrees in total by frame 100.
                    If ch_Teki1_1_55_V36_LW_Val0_0_0_drt(i) >= 11 And ch_Teki1_1_55_V36_LW_Val0_0_0_drt(i) <= 100 Then ch_Teki1_1_55_V36_LW_Val0_0_0_dr(i) -= 2 * (Math.PI / 180)
                    ' Pinning the timer at 102 keeps it past 100 after the next increment (103 is
                    ' set back to 102), so turning stops for good and the timer stays bounded.
                    If ch_Teki1_1_55_V36_LW_Val0_0_0_drt(i) >= 101 Then ch_Teki1_1_55_V36_LW_Val0_0_0_drt(i) = 102
                End If
                ' For m_Back_No 4 and 5 the opening turn is the same 9 degrees per frame, but
                ' frames 11 to 100 turn 4 degrees each, 360 degrees more, for 450 degrees in total
                ' from the start heading; for m_Back_No 6 the heading never changes.
                If m_Back_No = 4 Or m_Back_No = 5 Then '角度  2*(ラジアン角度 = 角度 * (Math.PI / 180))(m_Cannon1.angle(0) * (Math.PI / 180)) * ＣＯＳ(回転角度にスピード代入でイニシアルセット)
                    If ch_Teki1_1_55_V36_LW_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_55_V36_LW_Val0_0_0_drt(i) <= 10 Then ch_Teki1_1_55_V36_LW_Val0_0_0_dr(i) -= 1 * (Math.PI / 180) + 8 * (Math.PI / 180)
                    If ch_Teki1_1_55_V36_LW_Val0_0_0_drt(i) >= 11 And ch_Teki1_1_55_V36_LW_Val0_0_0_drt(i) <= 100 Then ch_Teki1_1_55_V36_LW_Val0_0_0_dr(i) -= 4 * (Math.PI / 180)
                    If ch_Teki1_1_55_V36_LW_Val0_0_0_drt(i) >= 101 Then ch_Teki1_1_55_V36_LW_Val0_0_0_drt(i) = 102
                End If
                ' Adding PI flips the direction, so heading 0 points toward decreasing x; since dx
                ' equals dy here, each step has length 24 along the heading.
                ch_Teki1_1_55_V36_LW_Val0_0_0_x(i) += ch_Teki1_1_55_V36_LW_Val0_0_0_dx(i) * Math.Cos(Math.PI + ch_Teki1_1_55_V36_LW_Val0_0_0_dr(i))
                ch_Teki1_1_55_V36_LW_Val0_0_0_y(i) += ch_Teki1_1_55_V36_LW_Val0_0_0_dy(i) * Math.Sin(Math.PI + ch_Teki1_1_55_V36_LW_Val0_0_0_dr(i))
                ' The 1000-pixel margin is ten times that of the explosion pools, so a turning
                ' shot can swing well off-screen and come back before it is culled.
                If ch_Teki1_1_55_V36_LW_Val0_0_0_x(i) <= -1000 Or _
                    ch_Teki1_1_55_V36_LW_Val0_0_0_x(i) >= Screen_Width + 1000 Or _
                    ch_Teki1_1_55_V36_LW_Val0_0_0_y(i) <= -1000 Or _
                    ch_Teki1_1_55_V36_LW_Val0_0_0_y(i) >= Screen_Height + 1000 Then
                    ch_Teki1_1_55_V36_LW_Val0_0_0_x(i) = Screen_Width + 2550
                    ch_Teki1_1_55_V36_LW_Val0_0_0_y(i) = (Screen_Height - 10) / 2
                    ch_Teki1_1_55_V36_LW_Val0_0_0_dx(i) = 0
                    ch_Teki1_1_55_V36_LW_Val0_0_0_dy(i) = 0
                    ch_Teki1_1_55_V36_LW_Val0_0_0_active(i) = 0
                End If
                '爆弾とボンボンバリアーの当たり判定処理
                If ch_Teki1_1_55_V36_LW_Val0_0_0_x(i) > 0 Then
                    ' The test runs when the player is active or its BonBon flag is still 0; VB's
                    ' Or evaluates both sides, but both are plain reads.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The hit box is 10 pixels wide (Px + 20 to Px + 30) and 30 tall (Py + 30
                        ' to Py + 60), inclusive at both ends, measured from the player's stored
                        ' position.
                        If ch_Teki1_1_55_V36_LW_Val0_0_0_x(i) >= ch_Jiki1_1_Px + 20 And _
                                ch_Teki1_1_55_V36_LW_Val0_0_0_x(i) <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_55_V36_LW_Val0_0_0_y(i) >= ch_Jiki1_1_Py + 30 And _
                                        ch_Teki1_1_55_V36_LW_Val0_0_0_y(i) <= ch_Jiki1_1_Py + 60 Then
                                ' A hit only raises the player's BonBon flag; the shot stays
                                ' active and keeps flying, so it can set the flag again on later
                                ' frames.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Resets the second stream's 36 shots the same way as the first stream's Init, using its own
    ''' arrays and counter.
    ''' </summary>
    Public Sub InitTeki1_1_55_V36_LW_Val0_0_1()
        Dim i As Integer
        For i = 0 To 35
            ch_Teki1_1_55_V36_LW_Val0_0_1_x(i) = Screen_Width + 2550
            ch_Teki1_1_55_V36_LW_Val0_0_1_y(i) = (Screen_Height - 10) / 2
            ch_Teki1_1_55_V36_LW_Val0_0_1_dx(i) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_1_dy(i) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_1_dr(i) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_1_drt(i) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_1_acnt(i) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_1_stf(i) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_1_bonbon(i) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_1_bonbon_cnt(i) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_1_active(i) = 0
        Next i
        ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 0
    End Sub
    ''' <summary>
    ''' Launches shot Kazu1 of the second stream under the same idle-slot rule as the first,
    ''' mirrored in x and in heading.
    ''' </summary>
    Public Sub PutTeki1_1_55_V36_LW_Val0_0_1(ByVal Kazu1 As Integer)
        If ch_Teki1_1_55_V36_LW_Val0_0_1_active(Kazu1) = 0 Then
            If m_Back_No = 1 Then
                ' Works out to Px(55) + 115 + Rt1_2(55); with Px 300 and Rt1_2 10 the start is
                ' 425, which is 231 pixels to the right of the first stream's 194.
                ch_Teki1_1_55_V36_LW_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(55) - 25 + 30 + 40 + 1 * ch_Teki1_1_Rt1_2(55) + 80 - 10     '座標再設定,Draw関数は別(back_x1)
                ch_Teki1_1_55_V36_LW_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(55) - 15 - 40 - 35 + 25
            End If
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ch_Teki1_1_55_V36_LW_Val0_0_1_dx(Kazu1) = 8 * 3
                ch_Teki1_1_55_V36_LW_Val0_0_1_dy(Kazu1) = 8 * 3
            End If
            If m_Back_No = 1 Or m_Back_No = 2 Or _
                   m_Back_No = 3 Or m_Back_No = 5 Or _
                   m_Back_No = 7 Then
                ' 180 degrees is the first stream's heading 0 turned around, and the 150 degrees
                ' below mirrors its 30 degrees across the vertical.
                If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_55_V36_LW_Val0_0_1_dr(Kazu1) = 180 * (Math.PI / 180)
            End If
            If m_Back_No = 4 Then
                If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_55_V36_LW_Val0_0_1_dr(Kazu1) = 150 * (Math.PI / 180)
            End If
            ' Timer, flags and counters are cleared as in the first stream before the slot is
            ' marked active.
            ch_Teki1_1_55_V36_LW_Val0_0_1_drt(Kazu1) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_1_stf(Kazu1) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_1_acnt(Kazu1) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_1_bonbon(Kazu1) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_1_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_55_V36_LW_Val0_0_1_active(Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Same 72-call cycle as the first stream's Set, firing slots 0 to 35 of the second stream at
    ''' counts 2 through 72; when both Set methods are called in step, matching slots of the two
    ''' streams fire on the same call.
    ''' </summary>
    Public Sub SetTeki1_1_55_V36_LW_Val0_0_1()
        If m_Back_No >= 1 Then
            ch_Teki1_1_55_V36_LW_Val0_0_1_cnt += 1
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 1 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(0)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 2 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(1)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 3 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(2)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 4 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(3)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 5 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(4)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 6 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(5)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 7 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(6)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 8 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(7)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 9 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(8)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 10 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(9)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 11 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(10)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 12 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(11)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 13 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(12)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 14 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(13)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 15 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(14)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 16 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(15)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 17 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(16)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 18 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(17)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 19 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(18)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 20 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(19)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 21 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(20)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 22 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(21)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 23 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(22)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 24 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(23)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 25 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(24)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 26 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(25)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 27 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(26)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 28 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(27)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 29 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(28)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 30 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(29)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 31 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(30)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 64 Then PutTeki1_1_55_V36_LW_Val0_0_1(31)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 33 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(32)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 34 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(33)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 35 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(34)
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 36 * 2 Then PutTeki1_1_55_V36_LW_Val0_0_1(35)
            ' Reset after slot 35's Put, so this cycle is also 72 calls long.
            If ch_Teki1_1_55_V36_LW_Val0_0_1_cnt >= 36 * 2 Then ch_Teki1_1_55_V36_LW_Val0_0_1_cnt = 0
        End If
    End Sub

#End Region

End Class
