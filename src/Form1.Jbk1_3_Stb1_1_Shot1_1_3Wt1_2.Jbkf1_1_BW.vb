' Runs three kinds of moving objects, one frame per call, using fixed-size arrays held on the
' form. Each kind has an Init routine that parks every slot far off-screen and marks it inactive,
' so Init must run before the first Move. A grid of shots, indexed by enemy, group and sub-slot,
' launches from enemy positions whenever a shared request flag asks for them. The Jbkf1_1 object
' rises into place below the player from game time 1000 and runs a 20-frame up-down counter. Two
' mirrored sets of 36 curving projectiles leave from beside it on a schedule driven by the Set
' routines and are tested against a box around the player.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'ｊぶん。
    Public Sub InitJbk1_3_Stb1_1_Shot1_1_3Wt1_2()


        '      Jbk1_3_Stb1_1_Shot1_1_3Wt1_2
        Dim a As Integer
        Dim b As Integer
        Dim c As Integer

        a = 0

        ' Do...Loop Until tests at the bottom, so each body runs at least once. a covers 0 through
        ' ch_Teki1_1_MAX inclusive, b covers 0 to 79 and c covers 0 to 3, giving four sub-slots
        ' per enemy and group.
        Do

            b = 0

            Do

                c = 0

                Do

                    ' Parked coordinates far outside the play area. The Move routine writes the
                    ' same pair when a shot leaves the screen, so every idle slot sits at one
                    ' known spot.
                    ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Px(a, b, c) = -2550
                    ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Py(a, b, c) = -3550

                    ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Dx(a, b, c) = 0
                    ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Dy(a, b, c) = 0

                    ' 0 marks the slot free. Only a free slot can take a new launch in
                    ' MoveJbk1_3_Stb1_1_Shot1_1_3Wt1_2.
                    ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Active(a, b, c) = 0

                    ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Sxyct(a, b, c) = 0

                    c = c + 1
                Loop Until c > 3

                b = b + 1
            Loop Until b > 79

            a = a + 1
        Loop Until a > ch_Teki1_1_MAX



    End Sub

    ''' <summary>
    ''' Each call launches requested shots into free slots, then moves every active shot and retires
    ''' any that left the screen.
    ''' </summary>
    Public Sub MoveJbk1_3_Stb1_1_Shot1_1_3Wt1_2()

        Dim Rnd1 As New Random

        Dim a As Integer
        Dim b As Integer
        Dim c As Integer

        a = 0

        Do

            b = 0

            Do

                c = 0

                Do

                    ' The request flag is indexed (b, a), group first and then enemy, the reverse
                    ' of the shot arrays. While it is 1, every free sub-slot c of that enemy and
                    ' group launches in this same pass, so up to four shots can leave together.
                    If ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Active(a, b, c) = 0 And ch_Jbk1_3_Shot1_1_3Wt1_2_Stb(b, a) = 1 Then

                        'Jbk1_3_Stb1_1_Shot1_1_3Wt1_2
                        ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Px(a, b, c) = ch_Teki1_1_Px(a) + 15
                        ' Shots start 15 units right of and 15 below the enemy's stored position.
                        ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Py(a, b, c) = ch_Teki1_1_Py(a) + 15

                        ' Each Next(20) returns 0 to 19, so the difference spans -19 to 19 and the
                        ' final step spans -23 to 15 per frame, leaning negative. Example: draws
                        ' of 7 and 12 give 7 - 12 - 4 = -9.
                        ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Dx(a, b, c) = Rnd1.Next(20) - Rnd1.Next(20) - 4
                        ' The vertical step uses the same spread and is drawn independently of Dx.
                        ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Dy(a, b, c) = Rnd1.Next(20) - Rnd1.Next(20) - 4

                        ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Active(a, b, c) = 1

                        ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Sxyct(a, b, c) = 0

                    End If

                    ' This is not an Else, so a shot launched just above also moves in this call
                    ' and its first frame already advances by Dx, Dy.
                    If ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Active(a, b, c) = 1 Then

                        ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Px(a, b, c) += ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Dx(a, b, c)
                        ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Py(a, b, c) += ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Dy(a, b, c)

                        '自機狙い弾対策
                        If (ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Dx(a, b, c) = 0) Then
                            ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Dx(a, b, c) = 0
                        End If
                        ' A vertical step of 0 is replaced after this frame's move. From the next
                        ' frame such a shot moves 20 toward smaller Y each frame instead of
                        ' travelling only sideways.
                        If (ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Dy(a, b, c) = 0) Then
                            ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Dy(a, b, c) = -20
                        End If

                        '画面外判断　Xの-100から+100　Yの-100から+100外なら画面外と判断
                        If (ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Px(a, b, c) <= -100 Or _
                        ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Px(a, b, c) >= WG1366 + 100 Or _
                        ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Py(a, b, c) <= -100 Or _
                        ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Py(a, b, c) >= HG768 + 100) Then

                            ' Once a shot is 100 units past any edge of the WG1366 by HG768 area,
                            ' it returns to the parked spot and becomes free.
                            ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Px(a, b, c) = -2550
                            ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Py(a, b, c) = -3550

                            ' Clearing the flag ends the request for all four sub-slots of this
                            ' enemy and group. Later c values in this pass no longer see it as 1,
                            ' and they stay free until the flag is 1 again.
                            ch_Jbk1_3_Shot1_1_3Wt1_2_Stb(b, a) = 0

                            ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Active(a, b, c) = 0

                        End If

                    End If

                    c = c + 1
                Loop Until c > 3

                b = b + 1
            Loop Until b > 79

            a = a + 1
        Loop Until a > ch_Teki1_1_MAX

    End Sub
    ''' <summary>
    ''' Resets Jbkf1_1 to parked and inactive with its pulse counters at zero. MoveJbkf1_1 activates
    ''' it again only at game time 1000.
    ''' </summary>
    Public Sub InitJbkf1_1()

        '初期設定。

        'Jbkf1_1
        ch_Jbkf1_1_Px = -2550
        ch_Jbkf1_1_Py = -3550

        ch_Jbkf1_1_Dx = 0
        ch_Jbkf1_1_Dy = 0

        ch_Jbkf1_1_Rt1_1 = 70
        ch_Jbkf1_1_Rt1_2 = 0
        ch_Jbkf1_1_Rt1_3 = 0
        ch_Jbkf1_1_Rt1_4 = 0

        ch_Jbkf1_1_BkfCt1_1 = 0
        ch_Jbkf1_1_BkfCnt1_1 = 0

        ch_Jbkf1_1_Active = 0

    End Sub

    ''' <summary>
    ''' Places Jbkf1_1 relative to the player according to game time and runs its pulse counter.
    ''' Nothing happens unless m_Back_No is 2, 4, 6, 8 or 10.
    ''' </summary>
    Public Sub MoveJbkf1_1()

        '関数処理
        If (m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10) Then

            '初級
            If (m_GameTime = 1000) Then

                '１００秒（１０００フレーム）まで
                ch_Jbkf1_1_Active = 1

                ' At time 1000 the object appears 1000 units below its later spot. In every phase
                ' Px follows the player with a fixed +10 offset.
                ch_Jbkf1_1_Px = ch_Jiki1_1_Px + 10
                ch_Jbkf1_1_Py = ch_Jiki1_1_Py + 15 + 5 * m_Jiki_No + 1000

            End If

            ' In the rising phase the Y offset drops by 10 per frame for 100 frames. With
            ' m_Jiki_No = 1, time 1001 gives Jiki Py + 1060 and time 1100 gives Jiki Py + 70, and
            ' the next phase then holds it at Jiki Py + 60.
            If (m_GameTime >= 1001 And m_GameTime <= 1100) Then

                If (ch_Jbkf1_1_Active = 1) Then

                    ch_Jbkf1_1_Px = ch_Jiki1_1_Px + 10
                    ch_Jbkf1_1_Py = ch_Jiki1_1_Py + 15 + 40 + 5 * m_Jiki_No + 1000 - 10 * (m_GameTime - 1001)

                End If

            End If

            ' The holding phase lasts through time 4000. Outside 1000 to 4000 this method does not
            ' update the position, so the object stays where the last update left it.
            If (m_GameTime >= 1101 And m_GameTime <= 4000) Then

                If (ch_Jbkf1_1_Active = 1) Then

                    ch_Jbkf1_1_Px = ch_Jiki1_1_Px + 10
                    ch_Jbkf1_1_Py = ch_Jiki1_1_Py + 15 + 40 + 5 * m_Jiki_No

                End If

            End If

            If (ch_Jbkf1_1_Active = 1) Then

                ' BkfCt counts 1 to 20 and wraps. BkfCnt rises by 1 on counts 1 to 10 and falls by
                ' 1 on counts 11 to 20, a triangle from 0 up to 10 and back. Trace from zero:
                ' after 10 frames Ct = 10 and Cnt = 10, and after 20 frames Cnt = 0 and Ct wraps
                ' to 0.
                If (ch_Jbkf1_1_BkfCt1_1 >= 0 And ch_Jbkf1_1_BkfCt1_1 <= 20) Then
                    ch_Jbkf1_1_BkfCt1_1 = (ch_Jbkf1_1_BkfCt1_1 + 1)
                End If

                If (ch_Jbkf1_1_BkfCt1_1 >= 1 And ch_Jbkf1_1_BkfCt1_1 <= 10) Then
                    ch_Jbkf1_1_BkfCnt1_1 = (ch_Jbkf1_1_BkfCnt1_1 + 1)
                End If

                If (ch_Jbkf1_1_BkfCt1_1 >= 11 And ch_Jbkf1_1_BkfCt1_1 <= 20) Then
                    ch_Jbkf1_1_BkfCnt1_1 = (ch_Jbkf1_1_BkfCnt1_1 - 1)
                End If

                ' The wrap comes after both adjustments, so count 20 still applies its decrement
                ' before returning to 0.
                If (ch_Jbkf1_1_BkfCt1_1 >= 20) Then
                    ch_Jbkf1_1_BkfCt1_1 = 0
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Parks all 36 left-side projectiles right of the screen, vertically centred, at rest and
    ''' inactive, and restarts their firing counter.
    ''' </summary>
    Public Sub InitJbkf1_1_BW_Val0_0_0()

        '初期設定。

        Dim Kazu1 As Integer

        For Kazu1 = 0 To 35

            ' This parked X is beyond Screen_Width + 1000, which the Move routine treats as
            ' off-screen.
            ch_Jbkf1_1_BW_Val0_0_0_x(Kazu1) = Screen_Width + 2550
            ch_Jbkf1_1_BW_Val0_0_0_y(Kazu1) = (Screen_Height - 10) / 2

            ch_Jbkf1_1_BW_Val0_0_0_dx(Kazu1) = 0
            ch_Jbkf1_1_BW_Val0_0_0_dy(Kazu1) = 0
            ch_Jbkf1_1_BW_Val0_0_0_dr(Kazu1) = 0.0#
            ch_Jbkf1_1_BW_Val0_0_0_drt(Kazu1) = 0

            ch_Jbkf1_1_BW_Val0_0_0_acnt(Kazu1) = 0
            ch_Jbkf1_1_BW_Val0_0_0_stf(Kazu1) = 0
            ch_Jbkf1_1_BW_Val0_0_0_bonbon(Kazu1) = 0
            ch_Jbkf1_1_BW_Val0_0_0_bonbon_cnt(Kazu1) = 0

            ch_Jbkf1_1_BW_Val0_0_0_active(Kazu1) = 0

        Next

        ch_Jbkf1_1_BW_Val0_0_0_cnt = 0

    End Sub

    ''' <summary>
    ''' Arms one projectile only if its slot is free. A slot still active when its turn comes is
    ''' left alone, and that shot is skipped for this cycle.
    ''' </summary>
    Public Sub PutJbkf1_1_BW_Val0_0_0(ByVal Kazu1 As Integer)

        If (ch_Jbkf1_1_BW_Val0_0_0_active(Kazu1) = 0) Then

            ' The start point is set only when m_Jiki_No is 1. Otherwise the slot keeps its parked
            ' coordinates, and its first Move retires it at once because its X stays past
            ' Screen_Width + 1000.
            If (m_Jiki_No = 1) Then

                ' The start is 20 left of Jbkf1_1's X (+10 - 30) and 40 below its Y. The mirrored
                ' set starts at +40, so the two starts sit 30 units either side of Px + 10.
                ch_Jbkf1_1_BW_Val0_0_0_x(Kazu1) = ch_Jbkf1_1_Px + 10 - 30
                ch_Jbkf1_1_BW_Val0_0_0_y(Kazu1) = ch_Jbkf1_1_Py + 40

            End If

            If (Kazu1 >= 0 And Kazu1 <= 35) Then

                ' The Move routine uses dx and dy as a speed of 24 per frame along the heading,
                ' multiplied by cos and sin.
                ch_Jbkf1_1_BW_Val0_0_0_dx(Kazu1) = 24
                ch_Jbkf1_1_BW_Val0_0_0_dy(Kazu1) = 24

            End If

            If (Kazu1 >= 0 And Kazu1 <= 35) Then

                '110deg = 1.9198621771937625
                ch_Jbkf1_1_BW_Val0_0_0_dr(Kazu1) = 1.9198621771937625#

            End If

            ' Restarting the heading timer makes the turn sequence in the Move routine begin again
            ' from the start.
            ch_Jbkf1_1_BW_Val0_0_0_drt(Kazu1) = 0

            ch_Jbkf1_1_BW_Val0_0_0_acnt(Kazu1) = 0
            ch_Jbkf1_1_BW_Val0_0_0_stf(Kazu1) = 0
            ch_Jbkf1_1_BW_Val0_0_0_bonbon(Kazu1) = 0
            ch_Jbkf1_1_BW_Val0_0_0_bonbon_cnt(Kazu1) = 0

            ch_Jbkf1_1_BW_Val0_0_0_active(Kazu1) = 1

        End If

    End Sub

    ''' <summary>
    ''' Each call advances the counter, and slot n is released when the counter reaches 2(n + 1):
    ''' slot 0 at 2, slot 4 at 10, slot 35 at 72. Counts 73 to 180 release nothing, so each 180-call
    ''' cycle opens with a 36-shot stream, one shot every second call.
    ''' </summary>
    Public Sub SetJbkf1_1_BW_Val0_0_0()

        If (m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10) Then

            ch_Jbkf1_1_BW_Val0_0_0_cnt = (ch_Jbkf1_1_BW_Val0_0_0_cnt + 1)

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 2) Then

                PutJbkf1_1_BW_Val0_0_0(0)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 4) Then

                PutJbkf1_1_BW_Val0_0_0(1)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 6) Then

                PutJbkf1_1_BW_Val0_0_0(2)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 8) Then

                PutJbkf1_1_BW_Val0_0_0(3)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 10) Then

                PutJbkf1_1_BW_Val0_0_0(4)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 12) Then

                PutJbkf1_1_BW_Val0_0_0(5)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 14) Then

                PutJbkf1_1_BW_Val0_0_0(6)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 16) Then

                PutJbkf1_1_BW_Val0_0_0(7)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 18) Then

                PutJbkf1_1_BW_Val0_0_0(8)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 20) Then

                PutJbkf1_1_BW_Val0_0_0(9)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 22) Then

                PutJbkf1_1_BW_Val0_0_0(10)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 24) Then

                PutJbkf1_1_BW_Val0_0_0(11)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 26) Then

                PutJbkf1_1_BW_Val0_0_0(12)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 28) Then

                PutJbkf1_1_BW_Val0_0_0(13)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 30) Then

                PutJbkf1_1_BW_Val0_0_0(14)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 32) Then

                PutJbkf1_1_BW_Val0_0_0(15)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 34) Then

                PutJbkf1_1_BW_Val0_0_0(16)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 36) Then

                PutJbkf1_1_BW_Val0_0_0(17)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 38) Then

                PutJbkf1_1_BW_Val0_0_0(18)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 40) Then

                PutJbkf1_1_BW_Val0_0_0(19)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 42) Then

                PutJbkf1_1_BW_Val0_0_0(20)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 44) Then

                PutJbkf1_1_BW_Val0_0_0(21)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 46) Then

                PutJbkf1_1_BW_Val0_0_0(22)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 48) Then

                PutJbkf1_1_BW_Val0_0_0(23)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 50) Then

                PutJbkf1_1_BW_Val0_0_0(24)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 52) Then

                PutJbkf1_1_BW_Val0_0_0(25)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 54) Then

                PutJbkf1_1_BW_Val0_0_0(26)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 56) Then

                PutJbkf1_1_BW_Val0_0_0(27)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 58) Then

                PutJbkf1_1_BW_Val0_0_0(28)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 60) Then

                PutJbkf1_1_BW_Val0_0_0(29)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 62) Then

                PutJbkf1_1_BW_Val0_0_0(30)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 64) Then

                PutJbkf1_1_BW_Val0_0_0(31)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 66) Then

                PutJbkf1_1_BW_Val0_0_0(32)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 68) Then

                PutJbkf1_1_BW_Val0_0_0(33)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 70) Then

                PutJbkf1_1_BW_Val0_0_0(34)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_0_cnt = 72) Then

                PutJbkf1_1_BW_Val0_0_0(35)

            End If

            ' The reset comes after the checks, so the next call raises the counter to 1 and the
            ' pattern starts over.
            If (ch_Jbkf1_1_BW_Val0_0_0_cnt >= 180) Then

                ch_Jbkf1_1_BW_Val0_0_0_cnt = 0

            End If

        End If

    End Sub

    ''' <summary>
    ''' Moves every active left-side projectile along a turning heading, retires any that go 1000
    ''' units past the screen, then tests each against the player's box.
    ''' </summary>
    Public Sub MoveJbkf1_1_BW_Val0_0_0()

        Dim a As Integer

        For a = 0 To 35

            If (ch_Jbkf1_1_BW_Val0_0_0_active(a) = 1) Then

                ' The timer and heading update before the move, so a projectile's first step
                ' already uses 110° + 18° = 128°. That gives 24 × cos 128° ≈ -14.8 and 24 × sin
                ' 128° ≈ 18.9, rounded to -15 and 19.
                ch_Jbkf1_1_BW_Val0_0_0_drt(a) += 1
                If (ch_Jbkf1_1_BW_Val0_0_0_drt(a) >= 1 And ch_Jbkf1_1_BW_Val0_0_0_drt(a) <= 10) Then

                    ' Frames 1 to 10 each add 0.1π (18°), a half turn in all, taking the heading
                    ' from 110° to 290°.
                    ch_Jbkf1_1_BW_Val0_0_0_dr(a) += 0.1 * PI

                End If

                If (ch_Jbkf1_1_BW_Val0_0_0_drt(a) >= 11 And ch_Jbkf1_1_BW_Val0_0_0_drt(a) <= 100) Then

                    ' Frames 11 to 100 add 1° each, another 90°, ending at 380°, the same
                    ' direction as 20°.
                    ch_Jbkf1_1_BW_Val0_0_0_dr(a) += 1 * PI / 180

                End If

                If (ch_Jbkf1_1_BW_Val0_0_0_drt(a) >= 101) Then

                    ' Holding the timer at 102 stops all further turning, so the projectile flies
                    ' straight from then on and the timer stops growing.
                    ch_Jbkf1_1_BW_Val0_0_0_drt(a) = 102

                End If

                ' CInt rounds each step to a whole number, with halves going to even. Small
                ' components can become 0, so the path is built from whole-unit steps.
                ch_Jbkf1_1_BW_Val0_0_0_x(a) += CInt(ch_Jbkf1_1_BW_Val0_0_0_dx(a) * Math.Cos(0.0# + ch_Jbkf1_1_BW_Val0_0_0_dr(a)))
                ch_Jbkf1_1_BW_Val0_0_0_y(a) += CInt(ch_Jbkf1_1_BW_Val0_0_0_dy(a) * Math.Sin(0.0# + ch_Jbkf1_1_BW_Val0_0_0_dr(a)))

                '画面外判断　Xの-1000から+1000　Yの-1000から+1000外なら画面外と判断
                If (ch_Jbkf1_1_BW_Val0_0_0_x(a) <= -1000 Or ch_Jbkf1_1_BW_Val0_0_0_x(a) >= Screen_Width + 1000 Or ch_Jbkf1_1_BW_Val0_0_0_y(a) <= -1000 Or ch_Jbkf1_1_BW_Val0_0_0_y(a) >= Screen_Height + 1000) Then

                    ' A retired slot returns to the same parked state that the Init routine sets,
                    ' with zero speed.
                    ch_Jbkf1_1_BW_Val0_0_0_x(a) = Screen_Width + 2550
                    ch_Jbkf1_1_BW_Val0_0_0_y(a) = (Screen_Height - 10) / 2

                    ch_Jbkf1_1_BW_Val0_0_0_dx(a) = 0
                    ch_Jbkf1_1_BW_Val0_0_0_dy(a) = 0

                    ch_Jbkf1_1_BW_Val0_0_0_active(a) = 0

                End If

                ' The hit test checks the projectile's point against a box around the player, 11
                ' units wide (Px + 20 to Px + 30) and 31 tall (Py + 30 to Py + 60). It runs only
                ' when X is positive.
                If (ch_Jbkf1_1_BW_Val0_0_0_x(a) > 0) Then

                    ' The test runs when the player is active or BonBon is still 0. A hit only
                    ' sets ch_Jiki1_1_BonBon to 1 and does not retire the projectile, so it can
                    ' match again on later frames.
                    If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then

                        If (ch_Jbkf1_1_BW_Val0_0_0_x(a) >= ch_Jiki1_1_Px + 20 And ch_Jbkf1_1_BW_Val0_0_0_x(a) <= ch_Jiki1_1_Px + 30) Then

                            If (ch_Jbkf1_1_BW_Val0_0_0_y(a) >= ch_Jiki1_1_Py + 30 And ch_Jbkf1_1_BW_Val0_0_0_y(a) <= ch_Jiki1_1_Py + 60) Then

                                ch_Jiki1_1_BonBon = 1

                            End If

                        End If

                    End If

                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' Gives the right-side set of 36 the same parked state and counter reset.
    ''' </summary>
    Public Sub InitJbkf1_1_BW_Val0_0_1()

        '初期設定。

        Dim Kazu1 As Integer

        For Kazu1 = 0 To 35

            ch_Jbkf1_1_BW_Val0_0_1_x(Kazu1) = Screen_Width + 2550
            ch_Jbkf1_1_BW_Val0_0_1_y(Kazu1) = (Screen_Height - 10) / 2

            ch_Jbkf1_1_BW_Val0_0_1_dx(Kazu1) = 0
            ch_Jbkf1_1_BW_Val0_0_1_dy(Kazu1) = 0
            ch_Jbkf1_1_BW_Val0_0_1_dr(Kazu1) = 0.0#
            ch_Jbkf1_1_BW_Val0_0_1_drt(Kazu1) = 0

            ch_Jbkf1_1_BW_Val0_0_1_acnt(Kazu1) = 0
            ch_Jbkf1_1_BW_Val0_0_1_stf(Kazu1) = 0
            ch_Jbkf1_1_BW_Val0_0_1_bonbon(Kazu1) = 0
            ch_Jbkf1_1_BW_Val0_0_1_bonbon_cnt(Kazu1) = 0

            ch_Jbkf1_1_BW_Val0_0_1_active(Kazu1) = 0

        Next

        ch_Jbkf1_1_BW_Val0_0_1_cnt = 0

    End Sub

    ''' <summary>
    ''' Uses the same arming rules as PutJbkf1_1_BW_Val0_0_0, but starts 30 right of Px + 10 with a
    ''' heading of 70°, the mirror of 110° across the vertical.
    ''' </summary>
    Public Sub PutJbkf1_1_BW_Val0_0_1(ByVal Kazu1 As Integer)

        If (ch_Jbkf1_1_BW_Val0_0_1_active(Kazu1) = 0) Then

            If (m_Jiki_No = 1) Then

                ch_Jbkf1_1_BW_Val0_0_1_x(Kazu1) = ch_Jbkf1_1_Px + 10 + 30
                ch_Jbkf1_1_BW_Val0_0_1_y(Kazu1) = ch_Jbkf1_1_Py + 40

            End If

            If (Kazu1 >= 0 And Kazu1 <= 35) Then

                ch_Jbkf1_1_BW_Val0_0_1_dx(Kazu1) = 24
                ch_Jbkf1_1_BW_Val0_0_1_dy(Kazu1) = 24

            End If

            If (Kazu1 >= 0 And Kazu1 <= 35) Then

                '70deg = 1.2217304763960306
                ch_Jbkf1_1_BW_Val0_0_1_dr(Kazu1) = 1.2217304763960306#

            End If

            ch_Jbkf1_1_BW_Val0_0_1_drt(Kazu1) = 0

            ch_Jbkf1_1_BW_Val0_0_1_acnt(Kazu1) = 0
            ch_Jbkf1_1_BW_Val0_0_1_stf(Kazu1) = 0
            ch_Jbkf1_1_BW_Val0_0_1_bonbon(Kazu1) = 0
            ch_Jbkf1_1_BW_Val0_0_1_bonbon_cnt(Kazu1) = 0

            ch_Jbkf1_1_BW_Val0_0_1_active(Kazu1) = 1

        End If

    End Sub

    ''' <summary>
    ''' Follows the same 180-call schedule as SetJbkf1_1_BW_Val0_0_0 but keeps its own counter. If
    ''' both are called equally often, the two sets release slot n on the same counts.
    ''' </summary>
    Public Sub SetJbkf1_1_BW_Val0_0_1()

        If (m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10) Then

            ch_Jbkf1_1_BW_Val0_0_1_cnt = (ch_Jbkf1_1_BW_Val0_0_1_cnt + 1)

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 2) Then

                PutJbkf1_1_BW_Val0_0_1(0)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 4) Then

                PutJbkf1_1_BW_Val0_0_1(1)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 6) Then

                PutJbkf1_1_BW_Val0_0_1(2)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 8) Then

                PutJbkf1_1_BW_Val0_0_1(3)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 10) Then

                PutJbkf1_1_BW_Val0_0_1(4)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 12) Then

                PutJbkf1_1_BW_Val0_0_1(5)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 14) Then

                PutJbkf1_1_BW_Val0_0_1(6)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 16) Then

                PutJbkf1_1_BW_Val0_0_1(7)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 18) Then

                PutJbkf1_1_BW_Val0_0_1(8)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 20) Then

                PutJbkf1_1_BW_Val0_0_1(9)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 22) Then

                PutJbkf1_1_BW_Val0_0_1(10)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 24) Then

                PutJbkf1_1_BW_Val0_0_1(11)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 26) Then

                PutJbkf1_1_BW_Val0_0_1(12)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 28) Then

                PutJbkf1_1_BW_Val0_0_1(13)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 30) Then

                PutJbkf1_1_BW_Val0_0_1(14)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 32) Then

                PutJbkf1_1_BW_Val0_0_1(15)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 34) Then

                PutJbkf1_1_BW_Val0_0_1(16)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 36) Then

                PutJbkf1_1_BW_Val0_0_1(17)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 38) Then

                PutJbkf1_1_BW_Val0_0_1(18)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 40) Then

                PutJbkf1_1_BW_Val0_0_1(19)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 42) Then

                PutJbkf1_1_BW_Val0_0_1(20)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 44) Then

                PutJbkf1_1_BW_Val0_0_1(21)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 46) Then

                PutJbkf1_1_BW_Val0_0_1(22)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 48) Then

                PutJbkf1_1_BW_Val0_0_1(23)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 50) Then

                PutJbkf1_1_BW_Val0_0_1(24)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 52) Then

                PutJbkf1_1_BW_Val0_0_1(25)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 54) Then

                PutJbkf1_1_BW_Val0_0_1(26)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 56) Then

                PutJbkf1_1_BW_Val0_0_1(27)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 58) Then

                PutJbkf1_1_BW_Val0_0_1(28)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 60) Then

                PutJbkf1_1_BW_Val0_0_1(29)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 62) Then

                PutJbkf1_1_BW_Val0_0_1(30)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 64) Then

                PutJbkf1_1_BW_Val0_0_1(31)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 66) Then

                PutJbkf1_1_BW_Val0_0_1(32)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 68) Then

                PutJbkf1_1_BW_Val0_0_1(33)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 70) Then

                PutJbkf1_1_BW_Val0_0_1(34)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt = 72) Then

                PutJbkf1_1_BW_Val0_0_1(35)

            End If

            If (ch_Jbkf1_1_BW_Val0_0_1_cnt >= 180) Then

                ch_Jbkf1_1_BW_Val0_0_1_cnt = 0

            End If

        End If

    End Sub

    ''' <summary>
    ''' Mirrors MoveJbkf1_1_BW_Val0_0_0 with the heading turning the other way: 18° a frame for 10
    ''' frames, then 1° a frame for 90, from 70° to -110° and then -200°. Each heading equals 180°
    ''' minus the left set's, so cos changes sign, sin stays the same, and the path reflects the
    ''' left set's across the launch centre line.
    ''' </summary>
    Public Sub MoveJbkf1_1_BW_Val0_0_1()

        Dim a As Integer

        For a = 0 To 35

            If (ch_Jbkf1_1_BW_Val0_0_1_active(a) = 1) Then

                ch_Jbkf1_1_BW_Val0_0_1_drt(a) += 1
                If (ch_Jbkf1_1_BW_Val0_0_1_drt(a) >= 1 And ch_Jbkf1_1_BW_Val0_0_1_drt(a) <= 10) Then

                    ' The first step uses 52°, giving moves of +15 and +19, which mirror the left
                    ' set's -15 and 19.
                    ch_Jbkf1_1_BW_Val0_0_1_dr(a) -= 0.1 * PI

                End If

                If (ch_Jbkf1_1_BW_Val0_0_1_drt(a) >= 11 And ch_Jbkf1_1_BW_Val0_0_1_drt(a) <= 100) Then

                    ch_Jbkf1_1_BW_Val0_0_1_dr(a) -= 1 * PI / 180

                End If

                If (ch_Jbkf1_1_BW_Val0_0_1_drt(a) >= 101) Then

                    ' The same clamp as the left set stops turning after frame 100.
                    ch_Jbkf1_1_BW_Val0_0_1_drt(a) = 102

                End If

                ch_Jbkf1_1_BW_Val0_0_1_x(a) += CInt(ch_Jbkf1_1_BW_Val0_0_1_dx(a) * Math.Cos(0.0# + ch_Jbkf1_1_BW_Val0_0_1_dr(a)))
                ch_Jbkf1_1_BW_Val0_0_1_y(a) += CInt(ch_Jbkf1_1_BW_Val0_0_1_dy(a) * Math.Sin(0.0# + ch_Jbkf1_1_BW_Val0_0_1_dr(a)))

                '画面外判断　Xの-1000から+1000　Yの-1000から+1000外なら画面外と判断
                If (ch_Jbkf1_1_BW_Val0_0_1_x(a) <= -1000 Or ch_Jbkf1_1_BW_Val0_0_1_x(a) >= Screen_Width + 1000 Or ch_Jbkf1_1_BW_Val0_0_1_y(a) <= -1000 Or ch_Jbkf1_1_BW_Val0_0_1_y(a) >= Screen_Height + 1000) Then

                    ch_Jbkf1_1_BW_Val0_0_1_x(a) = Screen_Width + 2550
                    ch_Jbkf1_1_BW_Val0_0_1_y(a) = (Screen_Height - 10) / 2

                    ch_Jbkf1_1_BW_Val0_0_1_dx(a) = 0
                    ch_Jbkf1_1_BW_Val0_0_1_dy(a) = 0

                    ch_Jbkf1_1_BW_Val0_0_1_active(a) = 0

                End If

                ' This uses the same point-in-box test against the player as the left set, and it
                ' also only sets BonBon.
                If (ch_Jbkf1_1_BW_Val0_0_1_x(a) > 0) Then

                    If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then

                        If (ch_Jbkf1_1_BW_Val0_0_1_x(a) >= ch_Jiki1_1_Px + 20 And ch_Jbkf1_1_BW_Val0_0_1_x(a) <= ch_Jiki1_1_Px + 30) Then

                            If (ch_Jbkf1_1_BW_Val0_0_1_y(a) >= ch_Jiki1_1_Py + 30 And ch_Jbkf1_1_BW_Val0_0_1_y(a) <= ch_Jiki1_1_Py + 60) Then

                                ch_Jiki1_1_BonBon = 1

                            End If

                        End If

                    End If

                End If

            End If

        Next

    End Sub

End Class
