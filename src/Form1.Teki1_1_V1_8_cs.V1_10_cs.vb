' Drives the Val0_0_0 slot tables kept per Teki index. SetTeki1_1_V1_8_cs_Val0_0_0 advances a
' per-Teki counter once per call and, on m_Back_No 5 for indexes 18 and 19, calls
' PutTeki1_1_V1_8_cs_Val0_0_0 at fixed counts. MoveTeki1_1_V1_8_cs_Val0_0_0 moves every active
' V1_8 slot by speed and angle, bends some groups of ten, parks slots that leave the screen and
' sets ch_Jiki1_1_BonBon on overlap. InitTeki1_1_V1_10_cs_Val0_0_0 parks and zeroes every V1_10
' slot, and PutTeki1_1_V1_10_cs_Val0_0_0 fills only slots whose active flag is 0, so Init must run
' first. All state lives in shared arrays indexed by Teki index and slot number.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    'ボードの高さ＝　４：３　＝　横：幅
    'スタート画面の一部の画像(YouたちsYuu)を表示しないように消すために使用。

    '--1--1--自機
    '自機の座標と幅と高さ
    '自機の素材数
    '自機が動いているかの試験
    '爆発演出をするための素材数(カウント数でもある)

    '敵の数

    '爆発演出をするための素材数(カウント数でもある)

    'v1_2_Valで.≪Val0_0_0≫と使われいる敵の数
    'v1_6_csで.≪Val0_0_0≫と使われいる敵の数
    '≪Val0_0_0≫の座標と敵の画面内外判定と敵の動き開始番号と列生産開始番号
    'とパックマン用のグローバル変数

    Public Sub SetTeki1_1_V1_8_cs_Val0_0_0(Kazu0 As Integer)
        ' The counter advances only while the Teki entry is active and its BonBon flag is 0;
        ' otherwise it keeps its value, but the volley checks below still read it.
        If ch_Teki1_1_Active(Kazu0) = 1 And ch_Teki1_1_BonBon(Kazu0) = 0 Then
            ch_Teki1_1_V1_8_cs_Val0_0_0_cnt(Kazu0) += 1
        End If
        ' Volleys come only from enemies 18 and 19 on stage 5. Every third count from 3
        ' to 30 fires one column of each group of ten, eight bullets at once. Count 3
        ' fills slots 0, 10, ..., 70 and count 30 fills 9, 19, ..., 79, so all 80 slots
        ' go out in ten volleys.
        If m_Back_No = 5 And (Kazu0 = 18 Or Kazu0 = 19) Then
            '≪Val0_0_0≫の生成
            If ch_Teki1_1_V1_8_cs_Val0_0_0_cnt(Kazu0) = 3 Then
                ' Each threshold is an exact match, so a volley goes out only on the call where
                ' the counter equals that value, and each call passes the Teki index and one slot
                ' number.
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 0)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 10)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 20)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 30)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 40)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 50)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 60)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 70)
            End If
            If ch_Teki1_1_V1_8_cs_Val0_0_0_cnt(Kazu0) = 6 Then
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 1)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 11)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 21)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 31)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 41)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 51)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 61)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 71)
            End If
            If ch_Teki1_1_V1_8_cs_Val0_0_0_cnt(Kazu0) = 9 Then
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 2)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 12)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 22)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 32)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 42)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 52)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 62)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 72)
            End If
            If ch_Teki1_1_V1_8_cs_Val0_0_0_cnt(Kazu0) = 12 Then
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 3)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 13)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 23)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 33)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 43)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 53)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 63)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 73)
            End If
            If ch_Teki1_1_V1_8_cs_Val0_0_0_cnt(Kazu0) = 15 Then
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 4)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 14)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 24)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 34)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 44)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 54)
                ' This fills slot 64.
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 64)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 74)
            End If
            If ch_Teki1_1_V1_8_cs_Val0_0_0_cnt(Kazu0) = 18 Then
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 5)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 15)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 25)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 35)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 45)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 55)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 65)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 75)
            End If
            If ch_Teki1_1_V1_8_cs_Val0_0_0_cnt(Kazu0) = 21 Then
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 6)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 16)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 26)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 36)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 46)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 56)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 66)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 76)
            End If
            If ch_Teki1_1_V1_8_cs_Val0_0_0_cnt(Kazu0) = 24 Then
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 7)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 17)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 27)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 37)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 47)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 57)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 67)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 77)
            End If
            If ch_Teki1_1_V1_8_cs_Val0_0_0_cnt(Kazu0) = 27 Then
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 8)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 18)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 28)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 38)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 48)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 58)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 68)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 78)
            End If
            ' Count 30 is the last volley; after it the counter keeps climbing toward the clamp
            ' below without firing again.
            If ch_Teki1_1_V1_8_cs_Val0_0_0_cnt(Kazu0) = 30 Then
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 9)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 19)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 29)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 39)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 49)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 59)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 69)
                Call PutTeki1_1_V1_8_cs_Val0_0_0(Kazu0, 79)
            End If
        End If
        'カウントアップ(リニアリティー)
        If Kazu0 = 54 Or Kazu0 = 55 Then
            ' Enemies 54 and 55 wrap their count to 0 at 160, so their timing repeats. They
            ' return before the clamp below.
            If ch_Teki1_1_V1_8_cs_Val0_0_0_cnt(Kazu0) >= 160 Then
                ch_Teki1_1_V1_8_cs_Val0_0_0_cnt(Kazu0) = 0
            End If
            Exit Sub
        End If
        '普通なら
        If ch_Teki1_1_V1_8_cs_Val0_0_0_cnt(Kazu0) >= 2080 Then
            ' Once the counter reaches 2080 it is pinned at 2090 and cannot grow without bound;
            ' each later call raises it to 2091 and it is set back to 2090.
            ch_Teki1_1_V1_8_cs_Val0_0_0_cnt(Kazu0) = 2090
        End If
    End Sub

    ''' <summary>
    ''' Walks every Teki index from 0 to ch_Teki1_1_MAX and every V1_8 slot. For each active slot it
    ''' updates the angle, moves the slot, retires it when off screen and tests it against the
    ''' ch_Jiki1_1 box, in that order.
    ''' </summary>
    Public Sub MoveTeki1_1_V1_8_cs_Val0_0_0()

        '≪Val0_0_0≫の生成
        'もし≪Val0_0_0≫が動いていたら角度の計算をする

        '敵、敵の要素のループ
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer
        For Kazu0 = 0 To ch_Teki1_1_MAX
            ' The V1_8 table is walked with the fixed bound 79, so it needs at least 80 columns
            ' per Teki index.
            For Kazu1 = 0 To 79
                If ch_Teki1_1_V1_8_cs_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    If m_Back_No = 5 And (Kazu0 = 18 Or Kazu0 = 19) Then
                        ' drt counts the calls made since the slot started moving, and only the
                        ' stage 5 entries 18 and 19 use it.
                        ch_Teki1_1_V1_8_cs_Val0_0_0_drt(Kazu0, Kazu1) += 1
                        ' Groups 0-9, 20-29, 40-49 and 60-69 turn one way, and the other four
                        ' groups turn the opposite way by the same amount.
                        If (Kazu1 >= 0 And Kazu1 <= 9) Or (Kazu1 >= 20 And Kazu1 <= 29) Or (Kazu1 >= 40 And Kazu1 <= 49) Or (Kazu1 >= 60 And Kazu1 <= 69) Then
                            ' While drt is 14 to 50, that is 37 calls, dr changes by 0.0698 each
                            ' call, about 2.583 radians in all. Before count 14 the slot keeps its
                            ' starting angle.
                            If ch_Teki1_1_V1_8_cs_Val0_0_0_drt(Kazu0, Kazu1) >= 14 And ch_Teki1_1_V1_8_cs_Val0_0_0_drt(Kazu0, Kazu1) <= 50 Then
                                ch_Teki1_1_V1_8_cs_Val0_0_0_dr(Kazu0, Kazu1) -= 0.06981317007977318
                            End If
                            If ch_Teki1_1_V1_8_cs_Val0_0_0_drt(Kazu0, Kazu1) >= 51 Then
                                ' Pinning drt at 52 keeps it above 50 for good, so the turn stops
                                ' and the counter stays small. The next call raises it to 53 and
                                ' it is set back to 52.
                                ch_Teki1_1_V1_8_cs_Val0_0_0_drt(Kazu0, Kazu1) = 52
                            End If
                        End If
                        If (Kazu1 >= 10 And Kazu1 <= 19) Or (Kazu1 >= 30 And Kazu1 <= 39) Or (Kazu1 >= 50 And Kazu1 <= 59) Or (Kazu1 >= 70 And Kazu1 <= 79) Then
                            If ch_Teki1_1_V1_8_cs_Val0_0_0_drt(Kazu0, Kazu1) >= 14 And ch_Teki1_1_V1_8_cs_Val0_0_0_drt(Kazu0, Kazu1) <= 50 Then
                                ch_Teki1_1_V1_8_cs_Val0_0_0_dr(Kazu0, Kazu1) += 0.06981317007977318
                            End If
                            If ch_Teki1_1_V1_8_cs_Val0_0_0_drt(Kazu0, Kazu1) >= 51 Then
                                ch_Teki1_1_V1_8_cs_Val0_0_0_drt(Kazu0, Kazu1) = 52
                            End If
                        End If
                    End If
                    ' CInt rounds each step to the nearest whole number, with halves going to
                    ' even, so a component smaller than 0.5 in size adds nothing. For example, dx
                    ' = 16 with cos(dr) = 0.02 gives 0.32, which rounds to 0.
                    ch_Teki1_1_V1_8_cs_Val0_0_0_x(Kazu0, Kazu1) += CInt(ch_Teki1_1_V1_8_cs_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V1_8_cs_Val0_0_0_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_V1_8_cs_Val0_0_0_y(Kazu0, Kazu1) += CInt(ch_Teki1_1_V1_8_cs_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V1_8_cs_Val0_0_0_dr(Kazu0, Kazu1)))
                    ' The margins let a slot go 34 past the left, top and bottom edges but only 4
                    ' past the right edge before it is retired.
                    If ch_Teki1_1_V1_8_cs_Val0_0_0_x(Kazu0, Kazu1) <= -34 Or
                        ch_Teki1_1_V1_8_cs_Val0_0_0_x(Kazu0, Kazu1) >= Screen_Width + 4 Or
                        ch_Teki1_1_V1_8_cs_Val0_0_0_y(Kazu0, Kazu1) <= -34 Or
                        ch_Teki1_1_V1_8_cs_Val0_0_0_y(Kazu0, Kazu1) >= Screen_Height + 34 Then
                        ' Retired slots are parked at Screen_Width + 2550, the same point
                        ' InitTeki1_1_V1_10_cs_Val0_0_0 uses. The active flag is then cleared, so
                        ' later calls skip the slot.
                        ch_Teki1_1_V1_8_cs_Val0_0_0_x(Kazu0, Kazu1) = Screen_Width + 2550
                        ' / is floating division and the result is rounded into the Integer. For
                        ' example, Screen_Height = 480 gives 235.
                        ch_Teki1_1_V1_8_cs_Val0_0_0_y(Kazu0, Kazu1) = (Screen_Height - 10) / 2
                        ch_Teki1_1_V1_8_cs_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If

                    ' Slots with x of 0 or less skip the hit test.
                    If ch_Teki1_1_V1_8_cs_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' Either ch_Jiki1_1_Active being 1 or ch_Jiki1_1_BonBon being 0 is enough
                        ' for the test to run.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The point (x + 5, y + 5) must fall inside ch_Jiki1_1_Px + 20 to + 30
                            ' and ch_Jiki1_1_Py + 30 to + 70, bounds included. With Px = 100 and
                            ' Py = 200, a slot hits for x from 115 to 125 and y from 225 to 265.
                            If ch_Teki1_1_V1_8_cs_Val0_0_0_x(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Px + 20 And
                            ch_Teki1_1_V1_8_cs_Val0_0_0_x(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Px + 30 Then
                                If ch_Teki1_1_V1_8_cs_Val0_0_0_y(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Py + 30 And
                                ch_Teki1_1_V1_8_cs_Val0_0_0_y(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' Only the BonBon flag is set here; the slot stays active and
                                    ' keeps moving on later calls.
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
    ''' Returns every V1_10 slot of every Teki index to the parked state: far right, mid height,
    ''' motion and counters zero and active 0. It also resets each per-Teki counter to 0.
    ''' </summary>
    Public Sub InitTeki1_1_V1_10_cs_Val0_0_0()
        Dim k As Integer
        Dim kk As Integer
        For k = 0 To ch_Teki1_1_MAX
            ' The slot loop includes ch_Teki1_1_V1_10_cs_Val0_0_0_MAX itself, so the arrays need
            ' MAX + 1 columns.
            For kk = 0 To ch_Teki1_1_V1_10_cs_Val0_0_0_MAX
                ' This matches the retire position used in MoveTeki1_1_V1_8_cs_Val0_0_0, so parked
                ' slots of both tables sit at the same point.
                ch_Teki1_1_V1_10_cs_Val0_0_0_x(k, kk) = Screen_Width + 2550
                ch_Teki1_1_V1_10_cs_Val0_0_0_y(k, kk) = (Screen_Height - 10) / 2
                ch_Teki1_1_V1_10_cs_Val0_0_0_dx(k, kk) = 0
                ch_Teki1_1_V1_10_cs_Val0_0_0_dy(k, kk) = 0
                ch_Teki1_1_V1_10_cs_Val0_0_0_dr(k, kk) = 0
                ch_Teki1_1_V1_10_cs_Val0_0_0_drt(k, kk) = 0
                ch_Teki1_1_V1_10_cs_Val0_0_0_acnt(k, kk) = 0
                ch_Teki1_1_V1_10_cs_Val0_0_0_bonbon(k, kk) = 0
                ch_Teki1_1_V1_10_cs_Val0_0_0_bonbon_cnt(k, kk) = 0
                ch_Teki1_1_V1_10_cs_Val0_0_0_active(k, kk) = 0
            Next kk
            ch_Teki1_1_V1_10_cs_Val0_0_0_cnt(k) = 0
        Next k
    End Sub

    ''' <summary>
    ''' Places one V1_10 slot for a Teki index. When the slot is already active, nothing happens, so
    ''' a repeated call for the same slot cannot restart it.
    ''' </summary>
    Public Sub PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)
        '--調整-------------------------------------------------------------------------
        If ch_Teki1_1_V1_10_cs_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' Position, speed and angle are set only on m_Back_No 7 for Teki 18 and 19. In any
            ' other case the slot keeps the x, y, dx, dy and dr it already had, from Init or an
            ' earlier use, and is still activated below.
            If m_Back_No = 7 And (Kazu0 = 18 Or Kazu0 = 19) Then
                ' Even groups of ten start at Px - 20 and odd groups at Px + 40, both at Py + 40,
                ' so slots leave from two points 60 apart. Every group uses speed 16 on each axis.
                If (Kazu1 >= 0 And Kazu1 <= 9) Or (Kazu1 >= 20 And Kazu1 <= 29) Or (Kazu1 >= 40 And Kazu1 <= 49) Or (Kazu1 >= 60 And Kazu1 <= 69) Or (Kazu1 >= 80 And Kazu1 <= 89) Then
                    ch_Teki1_1_V1_10_cs_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10.0 - 30
                    ch_Teki1_1_V1_10_cs_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10.0 + 30
                    ch_Teki1_1_V1_10_cs_Val0_0_0_dx(Kazu0, Kazu1) = 16 '足の速さ
                    ch_Teki1_1_V1_10_cs_Val0_0_0_dy(Kazu0, Kazu1) = 16 '足の速さ
                End If
                ' The last odd group runs up to ch_Teki1_1_V1_10_cs_Val0_0_0_MAX, so every slot
                ' from 90 to MAX takes the right-hand start.
                If (Kazu1 >= 10 And Kazu1 <= 19) Or (Kazu1 >= 30 And Kazu1 <= 39) Or (Kazu1 >= 50 And Kazu1 <= 59) Or (Kazu1 >= 70 And Kazu1 <= 79) Or (Kazu1 >= 90 And Kazu1 <= ch_Teki1_1_V1_10_cs_Val0_0_0_MAX) Then
                    ch_Teki1_1_V1_10_cs_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10.0 + 30
                    ch_Teki1_1_V1_10_cs_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10.0 + 30
                    ch_Teki1_1_V1_10_cs_Val0_0_0_dx(Kazu0, Kazu1) = 16 '足の速さ
                    ch_Teki1_1_V1_10_cs_Val0_0_0_dy(Kazu0, Kazu1) = 16 '足の速さ
                End If
                If Kazu0 = 18 Then
                    ' Within each group of ten, dr steps by 2 * π / 180, about 0.0349, and the
                    ' group's last slot lands on π / 2 plus the group's offset. For slot 0, 2 * (0
                    ' - 9) * π / 180 = -0.3142, so dr = 1.2566, while slot 9 gives exactly 1.5708.
                    If Kazu1 >= 0 And Kazu1 <= 9 Then ch_Teki1_1_V1_10_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 9) * Math.PI / 180 + Math.PI / 2 '移動方向（※調整）
                    If Kazu1 >= 10 And Kazu1 <= 19 Then ch_Teki1_1_V1_10_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 19) * Math.PI / 180 + Math.PI / 2 '移動方向（※調整）
                    ' Groups after the first two come in pairs that add matching offsets of
                    ' 0.2618, 0.5236, 0.7854 and 1.0472, with even groups taking plus and odd
                    ' groups minus. This spreads the fans on both sides of π / 2.
                    If Kazu1 >= 20 And Kazu1 <= 29 Then ch_Teki1_1_V1_10_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 29) * Math.PI / 180 + Math.PI / 2 + 0.2617993877991494 '移動方向（※調整）
                    If Kazu1 >= 30 And Kazu1 <= 39 Then ch_Teki1_1_V1_10_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 39) * Math.PI / 180 + Math.PI / 2 - 0.2617993877991494 '移動方向（※調整）
                    If Kazu1 >= 40 And Kazu1 <= 49 Then ch_Teki1_1_V1_10_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 49) * Math.PI / 180 + Math.PI / 2 + 0.5235987755982988 '移動方向（※調整）
                    If Kazu1 >= 50 And Kazu1 <= 59 Then ch_Teki1_1_V1_10_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 59) * Math.PI / 180 + Math.PI / 2 - 0.5235987755982988 '移動方向（※調整）
                    If Kazu1 >= 60 And Kazu1 <= 69 Then ch_Teki1_1_V1_10_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 69) * Math.PI / 180 + Math.PI / 2 + 0.7853981633974483 '移動方向（※調整）
                    If Kazu1 >= 70 And Kazu1 <= 79 Then ch_Teki1_1_V1_10_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 79) * Math.PI / 180 + Math.PI / 2 - 0.7853981633974483 '移動方向（※調整）
                    If Kazu1 >= 80 And Kazu1 <= 89 Then ch_Teki1_1_V1_10_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - 89) * Math.PI / 180 + Math.PI / 2 + 1.0471975511965976 '移動方向（※調整）
                    ' This group counts from ch_Teki1_1_V1_10_cs_Val0_0_0_MAX, so the slot at MAX
                    ' gets π / 2 - 1.0472 = 0.5236 and earlier slots step down from there.
                    If Kazu1 >= 90 And Kazu1 <= ch_Teki1_1_V1_10_cs_Val0_0_0_MAX Then ch_Teki1_1_V1_10_cs_Val0_0_0_dr(Kazu0, Kazu1) = 2 * (Kazu1 - ch_Teki1_1_V1_10_cs_Val0_0_0_MAX) * Math.PI / 180 + Math.PI / 2 - 1.0471975511965976 '移動方向（※調整）
                End If
                If Kazu0 = 19 Then
                    ' Teki 19 flips the sign of the step, so each group fans the other way from
                    ' the same anchor. Slot 0 gets -2 * (-9) * π / 180 + π / 2 = 1.8850 instead of
                    ' 1.2566.
                    If Kazu1 >= 0 And Kazu1 <= 9 Then ch_Teki1_1_V1_10_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 9) * Math.PI / 180 + Math.PI / 2 '移動方向（※調整）
                    If Kazu1 >= 10 And Kazu1 <= 19 Then ch_Teki1_1_V1_10_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 19) * Math.PI / 180 + Math.PI / 2 '移動方向（※調整）
                    If Kazu1 >= 20 And Kazu1 <= 29 Then ch_Teki1_1_V1_10_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 29) * Math.PI / 180 + Math.PI / 2 + 0.2617993877991494 '移動方向（※調整）
                    If Kazu1 >= 30 And Kazu1 <= 39 Then ch_Teki1_1_V1_10_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 39) * Math.PI / 180 + Math.PI / 2 - 0.2617993877991494 '移動方向（※調整）
                    If Kazu1 >= 40 And Kazu1 <= 49 Then ch_Teki1_1_V1_10_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 49) * Math.PI / 180 + Math.PI / 2 + 0.5235987755982988 '移動方向（※調整）
                    If Kazu1 >= 50 And Kazu1 <= 59 Then ch_Teki1_1_V1_10_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 59) * Math.PI / 180 + Math.PI / 2 - 0.5235987755982988 '移動方向（※調整）
                    If Kazu1 >= 60 And Kazu1 <= 69 Then ch_Teki1_1_V1_10_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 69) * Math.PI / 180 + Math.PI / 2 + 0.7853981633974483 '移動方向（※調整）
                    If Kazu1 >= 70 And Kazu1 <= 79 Then ch_Teki1_1_V1_10_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 79) * Math.PI / 180 + Math.PI / 2 - 0.7853981633974483 '移動方向（※調整）
                    If Kazu1 >= 80 And Kazu1 <= 89 Then ch_Teki1_1_V1_10_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - 89) * Math.PI / 180 + Math.PI / 2 + 1.0471975511965976 '移動方向（※調整）
                    If Kazu1 >= 90 And Kazu1 <= ch_Teki1_1_V1_10_cs_Val0_0_0_MAX Then ch_Teki1_1_V1_10_cs_Val0_0_0_dr(Kazu0, Kazu1) = -2 * (Kazu1 - ch_Teki1_1_V1_10_cs_Val0_0_0_MAX) * Math.PI / 180 + Math.PI / 2 - 1.0471975511965976 '移動方向（※調整）
                End If
            End If
            ' These resets and the activation run for every inactive slot, whatever m_Back_No and
            ' Teki index are.
            ch_Teki1_1_V1_10_cs_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_10_cs_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_10_cs_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_10_cs_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V1_10_cs_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
End Class
