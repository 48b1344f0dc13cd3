' Launches and moves a ring of 108 bullets that can hit ch_Jiki1_1, and resets ch_Jiki1_1, the
' enemy slots and the staff roll for a new run. SetJbkf1_1_BW3_Val0_0_1 counts its calls while
' certain backgrounds show and hands three slot indices at a time to PutJbkf1_1_BW3_Val0_0_1.
' MoveJbkf1_1_BW3_Val0_0_1 then steps every active slot along a turning heading and sets
' ch_Jiki1_1_BonBon on overlap. Both share the per-slot arrays, and the set routine shares the
' volley counter. InitJiki1_1 and InitData1_1 call many Init routines before or after zeroing
' shared fields, and InitTeki1_1_3En1_1 reactivates six enemy slots where they stand.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '背景

    '自機１

    '自機
    '自機１

    '敵
    '敵１


    'スタッフロール
    '1

    Public Sub SetJbkf1_1_BW3_Val0_0_1()

        ' The counter moves only while m_Back_No is 2, 4, 6, 8 or 10. On any other value it keeps
        ' its count, so the pattern resumes where it stopped.
        If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
            ch_Jbkf1_1_BW3_Val0_0_1_cnt += 1
            ' At each even count from 2 to 72 one volley fires slots k, k+36 and k+72, where k is
            ' count/2 - 1. For a count of 10, k is 4, giving slots 4, 40 and 76. The 36 volleys
            ' use slots 0 to 107 once each, which is the range MoveJbkf1_1_BW3_Val0_0_1 scans.
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 2 Then PutJbkf1_1_BW3_Val0_0_1(0) : PutJbkf1_1_BW3_Val0_0_1(36) : PutJbkf1_1_BW3_Val0_0_1(72)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 4 Then PutJbkf1_1_BW3_Val0_0_1(1) : PutJbkf1_1_BW3_Val0_0_1(37) : PutJbkf1_1_BW3_Val0_0_1(73)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 6 Then PutJbkf1_1_BW3_Val0_0_1(2) : PutJbkf1_1_BW3_Val0_0_1(38) : PutJbkf1_1_BW3_Val0_0_1(74)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 8 Then PutJbkf1_1_BW3_Val0_0_1(3) : PutJbkf1_1_BW3_Val0_0_1(39) : PutJbkf1_1_BW3_Val0_0_1(75)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 10 Then PutJbkf1_1_BW3_Val0_0_1(4) : PutJbkf1_1_BW3_Val0_0_1(40) : PutJbkf1_1_BW3_Val0_0_1(76)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 12 Then PutJbkf1_1_BW3_Val0_0_1(5) : PutJbkf1_1_BW3_Val0_0_1(41) : PutJbkf1_1_BW3_Val0_0_1(77)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 14 Then PutJbkf1_1_BW3_Val0_0_1(6) : PutJbkf1_1_BW3_Val0_0_1(42) : PutJbkf1_1_BW3_Val0_0_1(78)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 16 Then PutJbkf1_1_BW3_Val0_0_1(7) : PutJbkf1_1_BW3_Val0_0_1(43) : PutJbkf1_1_BW3_Val0_0_1(79)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 18 Then PutJbkf1_1_BW3_Val0_0_1(8) : PutJbkf1_1_BW3_Val0_0_1(44) : PutJbkf1_1_BW3_Val0_0_1(80)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 20 Then PutJbkf1_1_BW3_Val0_0_1(9) : PutJbkf1_1_BW3_Val0_0_1(45) : PutJbkf1_1_BW3_Val0_0_1(81)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 22 Then PutJbkf1_1_BW3_Val0_0_1(10) : PutJbkf1_1_BW3_Val0_0_1(46) : PutJbkf1_1_BW3_Val0_0_1(82)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 24 Then PutJbkf1_1_BW3_Val0_0_1(11) : PutJbkf1_1_BW3_Val0_0_1(47) : PutJbkf1_1_BW3_Val0_0_1(83)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 26 Then PutJbkf1_1_BW3_Val0_0_1(12) : PutJbkf1_1_BW3_Val0_0_1(48) : PutJbkf1_1_BW3_Val0_0_1(84)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 28 Then PutJbkf1_1_BW3_Val0_0_1(13) : PutJbkf1_1_BW3_Val0_0_1(49) : PutJbkf1_1_BW3_Val0_0_1(85)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 30 Then PutJbkf1_1_BW3_Val0_0_1(14) : PutJbkf1_1_BW3_Val0_0_1(50) : PutJbkf1_1_BW3_Val0_0_1(86)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 32 Then PutJbkf1_1_BW3_Val0_0_1(15) : PutJbkf1_1_BW3_Val0_0_1(51) : PutJbkf1_1_BW3_Val0_0_1(87)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 34 Then PutJbkf1_1_BW3_Val0_0_1(16) : PutJbkf1_1_BW3_Val0_0_1(52) : PutJbkf1_1_BW3_Val0_0_1(88)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 36 Then PutJbkf1_1_BW3_Val0_0_1(17) : PutJbkf1_1_BW3_Val0_0_1(53) : PutJbkf1_1_BW3_Val0_0_1(89)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 38 Then PutJbkf1_1_BW3_Val0_0_1(18) : PutJbkf1_1_BW3_Val0_0_1(54) : PutJbkf1_1_BW3_Val0_0_1(90)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 40 Then PutJbkf1_1_BW3_Val0_0_1(19) : PutJbkf1_1_BW3_Val0_0_1(55) : PutJbkf1_1_BW3_Val0_0_1(91)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 42 Then PutJbkf1_1_BW3_Val0_0_1(20) : PutJbkf1_1_BW3_Val0_0_1(56) : PutJbkf1_1_BW3_Val0_0_1(92)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 44 Then PutJbkf1_1_BW3_Val0_0_1(21) : PutJbkf1_1_BW3_Val0_0_1(57) : PutJbkf1_1_BW3_Val0_0_1(93)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 46 Then PutJbkf1_1_BW3_Val0_0_1(22) : PutJbkf1_1_BW3_Val0_0_1(58) : PutJbkf1_1_BW3_Val0_0_1(94)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 48 Then PutJbkf1_1_BW3_Val0_0_1(23) : PutJbkf1_1_BW3_Val0_0_1(59) : PutJbkf1_1_BW3_Val0_0_1(95)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 50 Then PutJbkf1_1_BW3_Val0_0_1(24) : PutJbkf1_1_BW3_Val0_0_1(60) : PutJbkf1_1_BW3_Val0_0_1(96)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 52 Then PutJbkf1_1_BW3_Val0_0_1(25) : PutJbkf1_1_BW3_Val0_0_1(61) : PutJbkf1_1_BW3_Val0_0_1(97)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 54 Then PutJbkf1_1_BW3_Val0_0_1(26) : PutJbkf1_1_BW3_Val0_0_1(62) : PutJbkf1_1_BW3_Val0_0_1(98)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 56 Then PutJbkf1_1_BW3_Val0_0_1(27) : PutJbkf1_1_BW3_Val0_0_1(63) : PutJbkf1_1_BW3_Val0_0_1(99)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 58 Then PutJbkf1_1_BW3_Val0_0_1(28) : PutJbkf1_1_BW3_Val0_0_1(64) : PutJbkf1_1_BW3_Val0_0_1(100)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 60 Then PutJbkf1_1_BW3_Val0_0_1(29) : PutJbkf1_1_BW3_Val0_0_1(65) : PutJbkf1_1_BW3_Val0_0_1(101)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 62 Then PutJbkf1_1_BW3_Val0_0_1(30) : PutJbkf1_1_BW3_Val0_0_1(66) : PutJbkf1_1_BW3_Val0_0_1(102)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 64 Then PutJbkf1_1_BW3_Val0_0_1(31) : PutJbkf1_1_BW3_Val0_0_1(67) : PutJbkf1_1_BW3_Val0_0_1(103)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 66 Then PutJbkf1_1_BW3_Val0_0_1(32) : PutJbkf1_1_BW3_Val0_0_1(68) : PutJbkf1_1_BW3_Val0_0_1(104)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 68 Then PutJbkf1_1_BW3_Val0_0_1(33) : PutJbkf1_1_BW3_Val0_0_1(69) : PutJbkf1_1_BW3_Val0_0_1(105)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 70 Then PutJbkf1_1_BW3_Val0_0_1(34) : PutJbkf1_1_BW3_Val0_0_1(70) : PutJbkf1_1_BW3_Val0_0_1(106)
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt = 72 Then PutJbkf1_1_BW3_Val0_0_1(35) : PutJbkf1_1_BW3_Val0_0_1(71) : PutJbkf1_1_BW3_Val0_0_1(107)
            ' Counts 73 to 199 fire nothing, which leaves a pause after the last volley. Reaching
            ' 200 resets the count to 0 and the next call makes it 1, so the cycle is 200 calls
            ' long.
            If ch_Jbkf1_1_BW3_Val0_0_1_cnt >= 200 Then ch_Jbkf1_1_BW3_Val0_0_1_cnt = 0

        End If

    End Sub

    ''' <summary>
    ''' Each call moves every active slot one step. The heading dr is in radians and is bent
    ''' according to a per-slot step timer drt. dx and dy scale the cosine and sine separately, so
    ''' unequal values stretch the curve along one axis.
    ''' </summary>
    Public Sub MoveJbkf1_1_BW3_Val0_0_1()

        Dim i As Integer

        '** 移動 **
        For i = 0 To 107
            ' Slots whose active flag is not 1 are skipped entirely, including the hit test.
            If ch_Jbkf1_1_BW3_Val0_0_1_active(i) = 1 Then
                ch_Jbkf1_1_BW3_Val0_0_1_drt(i) += 1
                ' Steps 1 to 10 subtract pi/10 each, half a turn in all. Steps 11 to 100 subtract
                ' one degree each, another 90 degrees. Both ranges subtract, so after 100 steps dr
                ' has dropped by 1.5 pi from its starting value.
                If ch_Jbkf1_1_BW3_Val0_0_1_drt(i) >= 1 And ch_Jbkf1_1_BW3_Val0_0_1_drt(i) <= 10 Then ch_Jbkf1_1_BW3_Val0_0_1_dr(i) -= (Math.PI / 10)
                If ch_Jbkf1_1_BW3_Val0_0_1_drt(i) >= 11 And ch_Jbkf1_1_BW3_Val0_0_1_drt(i) <= 100 Then ch_Jbkf1_1_BW3_Val0_0_1_dr(i) -= (1 / 180) * Math.PI
                ' From step 101 the timer is held at 102. The next call raises it to 103 and this
                ' line sets it back, so neither turning range matches again and the heading stays
                ' fixed.
                If ch_Jbkf1_1_BW3_Val0_0_1_drt(i) >= 101 Then ch_Jbkf1_1_BW3_Val0_0_1_drt(i) = 102
                ' CInt rounds each step to a whole number, with halves going to the even
                ' neighbour. A step of 0.5 or less in size therefore adds nothing. With dx = 3 and
                ' dr = pi/3 the step is 1.5, which becomes 2.
                ch_Jbkf1_1_BW3_Val0_0_1_x(i) += CInt(ch_Jbkf1_1_BW3_Val0_0_1_dx(i) * Math.Cos(0 + ch_Jbkf1_1_BW3_Val0_0_1_dr(i)))
                ch_Jbkf1_1_BW3_Val0_0_1_y(i) += CInt(ch_Jbkf1_1_BW3_Val0_0_1_dy(i) * Math.Sin(0 + ch_Jbkf1_1_BW3_Val0_0_1_dr(i)))
                ' A bullet is dropped once it is 1000 or more beyond the 0 to Screen_Width or 0 to Screen_Height
                ' range. It is then parked far to the right with zero speed and made inactive.
                If ch_Jbkf1_1_BW3_Val0_0_1_x(i) <= -1000 Or ch_Jbkf1_1_BW3_Val0_0_1_x(i) >= Screen_Width + 1000 Or ch_Jbkf1_1_BW3_Val0_0_1_y(i) <= -1000 Or ch_Jbkf1_1_BW3_Val0_0_1_y(i) >= Screen_Height + 1000 Then
                    ch_Jbkf1_1_BW3_Val0_0_1_x(i) = Screen_Width + 2550
                    ' The division gives a Double that is rounded into the Integer; with Screen_Height =
                    ' 480 this is 235.
                    ch_Jbkf1_1_BW3_Val0_0_1_y(i) = (Screen_Height - 10) / 2
                    ch_Jbkf1_1_BW3_Val0_0_1_dx(i) = 0
                    ch_Jbkf1_1_BW3_Val0_0_1_dy(i) = 0
                    ' The hit test below still runs in this same pass, using the parked position.
                    ch_Jbkf1_1_BW3_Val0_0_1_active(i) = 0
                End If

                ' Only positions right of x = 0 are tested against ch_Jiki1_1.
                If ch_Jbkf1_1_BW3_Val0_0_1_x(i) > 0 Then
                    ' The test runs when ch_Jiki1_1_Active is 1 or when ch_Jiki1_1_BonBon is still
                    ' 0; either condition alone is enough.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The box is offset from ch_Jiki1_1_Px and ch_Jiki1_1_Py: 11 wide and 31
                        ' tall. With Px = 100 and Py = 200 a bullet hits when x is 120 to 130 and
                        ' y is 230 to 260.
                        If ch_Jbkf1_1_BW3_Val0_0_1_x(i) >= ch_Jiki1_1_Px + 20 And ch_Jbkf1_1_BW3_Val0_0_1_x(i) <= ch_Jiki1_1_Px + 30 Then
                            If ch_Jbkf1_1_BW3_Val0_0_1_y(i) >= ch_Jiki1_1_Py + 30 And ch_Jbkf1_1_BW3_Val0_0_1_y(i) <= ch_Jiki1_1_Py + 60 Then
                                ' Only the flag changes. The bullet stays active and keeps moving,
                                ' so later passes may set the flag to 1 again.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Runs the Init routines of the Jbk and Jbkf bullet groups, including the ring moved above,
    ''' and then resets the background offsets and the ch_Jiki1_1 fields. The ch_Jiki1_1 shot, ray,
    ''' lock, explosion and auto-play Init routines run only after those fields are set.
    ''' </summary>
    Public Sub InitJiki1_1()

        '自機１２弾
        Call InitJbk1_1()
        Call InitJbk1_1_BW_Val0_0_0()
        Call InitJbk1_1_BW_Val0_0_1()
        Call InitJbk1_1_BW2_Val0_0_0()
        Call InitJbk1_1_BW2_Val0_0_1()
        Call InitJbk1_1_BW3_Val0_0_0()
        Call InitJbk1_1_BW3_Val0_0_1()
        Call InitJbk1_1_BW4_Val0_0_0()
        Call InitJbk1_1_BW4_Val0_0_1()
        Call InitJbk1_1_BW5_Val0_0_0()
        Call InitJbk1_1_BW5_Val0_0_1()

        Call InitJbk1_2Shot1_1_3Wt1_1()
        Call InitJbk1_2_Stb1_1_Shot1_1_3Wt1_1()
        Call InitJbk1_2Shot1_1_3Wt1_2()
        Call InitJbk1_2_Stb1_1_Shot1_1_3Wt1_2()
        Call InitJbk1_3Shot1_1_3Wt1_1()
        Call InitJbk1_3_Stb1_1_Shot1_1_3Wt1_1()
        Call InitJbk1_3Shot1_1_3Wt1_2()
        Call InitJbk1_3_Stb1_1_Shot1_1_3Wt1_2()

        Call InitJbkf1_1()
        Call InitJbkf1_1_BW_Val0_0_0()
        Call InitJbkf1_1_BW_Val0_0_1()
        Call InitJbkf1_1_BW2_Val0_0_0()
        Call InitJbkf1_1_BW2_Val0_0_1()
        Call InitJbkf1_1_BW3_Val0_0_0()
        Call InitJbkf1_1_BW3_Val0_0_1()


        'テクスチャー
        ch_Back0_0_0_Py = 0
        ch_Back0_0_1_Sd_Py = 0
        ch_Back0_0_1_Py = 0
        ch_Back0_0_2_En_Py = 0
        ch_Back0_0_2_Py = 0
        ch_Back0_0_3_Sd_Py = 0
        ch_Back0_0_3_Py = 0
        ch_Back0_0_9_Py = 0

        '自機１
        ch_Jiki1_1_Px = -5550
        ' This position sits far above and left of the screen. Its hit box x range, -5530 to
        ' -5520, can never pass the x > 0 test in MoveJbkf1_1_BW3_Val0_0_1, so no bullet can hit
        ' ch_Jiki1_1 there.
        ch_Jiki1_1_Py = -6550
        ch_Jiki1_1_Dx = 0
        ch_Jiki1_1_Dy = 0
        ch_Jiki1_1_Sx1_1 = 0
        ch_Jiki1_1_Sx1_2 = 0
        ch_Jiki1_1_Sy1_1 = 0
        ch_Jiki1_1_Sy1_2 = 0
        ch_Jiki1_1_Acnt = 0
        ch_Jiki1_1_Acn = 0
        ch_Jiki1_1_BkfCt1_1 = 0
        ch_Jiki1_1_BkfCnt1_1 = 0
        ch_Jiki1_1_BonBon = 0
        ch_Jiki1_1_BonBon_Cnt = 0
        ' With Active at 1 and BonBon at 0, the hit test in MoveJbkf1_1_BW3_Val0_0_1 is enabled as
        ' soon as this routine returns.
        ch_Jiki1_1_Active = 1

        '自機６
        Call InitJiki1_1Shot1_1_3Wt1_1()
        Call InitJiki1_1_Stb1_1_Shot1_1_3Wt1_1()
        Call InitJiki1_1_Ray1_1()
        Call InitJiki1_1_Stb1_1_RayShot1_1()

        Call InitJiki1_1_Lock1_1()
        Call InitJiki1_1_Bakuhatuen1_1_0()

        Call InitAutoPlay_Jiki1_1()

    End Sub

    ''' <summary>
    ''' Puts every enemy slot into a waiting state, calls the Init routines of the enemy bullet,
    ''' ray, explosion and lock groups, and places the staff roll.
    ''' </summary>
    Public Sub InitData1_1()

        Dim i As Integer
        ' The bound is inclusive, so ch_Teki1_1_MAX + 1 slots are reset.
        For i = 0 To ch_Teki1_1_MAX

            '敵１
            ch_Teki1_1_Px(i) = (Screen_Width - 30) / 2
            ' The x value centres an object 30 wide; for a screen 640 wide it is 305. A y of -2550
            ' keeps the slot far above the visible area until something moves it.
            ch_Teki1_1_Py(i) = -2550
            ch_Teki1_1_Dx(i) = 0
            ch_Teki1_1_Dy(i) = 0
            ch_Teki1_1_BonBon(i) = 0
            ch_Teki1_1_BonBon_Cnt(i) = 0
            ' Every slot starts inactive. InitTeki1_1_3En1_1 later switches slots 208 to 213 back
            ' on.
            ch_Teki1_1_Active(i) = 0
            ch_Teki1_1_Mrt1_1(i) = 0
            ch_Teki1_1_Mr1_1(i) = 0
            ch_Teki1_1_Drt1_1(i) = 0
            ch_Teki1_1_Dr1_1(i) = 0
            ch_Teki1_1_Drt1_1(i) = 0
            ch_Teki1_1_Dr1_1(i) = 0
            ch_Teki1_1_Rt1_1(i) = 0
            ch_Teki1_1_Rot1_1(i) = 0
            ch_Teki1_1_Rt1_2(i) = 0
            ch_Teki1_1_Rot1_2(i) = 0
            ch_Teki1_1_Rt1_3(i) = 0
            ch_Teki1_1_Rot1_3(i) = 0
            ch_Teki1_1_Rt1_4(i) = 0
            ch_Teki1_1_Rt1_5(i) = 0
            ch_Teki1_1_Rt1_6(i) = 0
            ch_Teki1_1_Rt1_7(i) = 0
            ch_Teki1_1_Rt1_8(i) = 0
            ch_Teki1_1_Sxyt1_1(i) = 0
            ch_Teki1_1_Sx1_1(i) = 0
            ch_Teki1_1_Sx1_2(i) = 0
            ch_Teki1_1_Sy1_1(i) = 0
            ch_Teki1_1_Sy1_2(i) = 0
            ch_Teki1_1_BkfCt1_1(i) = 0
            ch_Teki1_1_BkfCnt1_1(i) = 0

        Next

        '敵１２弾
        Call InitTeki1_1_Bakuhatuen1_1_0()
        Call InitTeki1_1_V36_Val0_0_0()
        Call InitTeki1_1_V36_Val0_0_1()
        Call InitTeki1_1_V36_3_Val0_0_0()
        Call InitTeki1_1_V36_3_Val0_0_1()
        Call InitTeki1_1_V36_4_Val0_0_0()
        Call InitTeki1_1_V36_4_Val0_0_1()
        Call InitTeki1_1_V36_5_Val0_0_0()
        Call InitTeki1_1_V36_5_Val0_0_1()
        Call InitTeki1_1_V36_6_Val0_0_0()
        Call InitTeki1_1_V36_6_Val0_0_1()

        Call InitTeki1_1_Hou_V1_5_Val0_0_0()
        Call InitTeki1_1_Hou_V1_36_Val0_0_0()
        Call InitTeki1_1_Hou_V1_36_Val0_0_1()
        Call InitTeki1_1_V1_5_Val0_0_0()
        Call InitTeki1_1_V1_2_Val0_0_0()
        Call InitTeki1_1_V1_4_ek_Val0_0_0()
        Call InitTeki1_1_V1_8_ek_Val0_0_0()
        Call InitTeki1_1_V1_4_cs_Val0_0_0()
        Call InitTeki1_1_V1_6_cs_Val0_0_0()
        Call InitTeki1_1_V1_8_cs_Val0_0_0()
        Call InitTeki1_1_V1_10_cs_Val0_0_0()
        Call InitTeki1_1_V1_6_Val0_0_0()
        Call InitTeki1_1_V1_10_Val0_0_0()
        Call InitTeki1_1_V1_12_Val0_0_0()
        Call InitTeki1_1_V1_16_Val0_0_0()
        Call InitTeki1_1_V1_20_Val0_0_0()


        Call InitTeki1_1_V_En_Val1_1_0()
        Call InitTeki1_1_V_En_Val1_1_1()

        Call InitTeki1_1_Ray0_0()
        Call InitTeki1_1_Ray0_1()
        Call InitTeki1_1_Ray0_0_0()
        Call InitTeki1_1_Ray0_0_1()
        Call InitTeki1_1_Ray0_0_2()

        Call InitTeki1_1_55_Bakuhatuen1_1_0()
        Call InitTeki1_1_55_Bakuhatuen1_1_1()
        Call InitTeki1_1_55_V36_LW_Val0_0_0()
        Call InitTeki1_1_55_V36_LW_Val0_0_1()
        Call InitTeki1_1_55_V36_LW3_Val0_0_0()
        Call InitTeki1_1_55_V36_LW3_Val0_0_1()

        Call InitTeki1_1_55_V36_BW_Val0_0_0()
        Call InitTeki1_1_55_V36_BW_Val0_0_1()
        Call InitTeki1_1_55_V36_BW2_Val0_0_0()
        Call InitTeki1_1_55_V36_BW2_Val0_0_1()
        Call InitTeki1_1_55_V36_BW3_Val0_0_0()
        Call InitTeki1_1_55_V36_BW3_Val0_0_1()
        Call InitTeki1_1_55_V36_BW4_Val0_0_0()
        Call InitTeki1_1_55_V36_BW4_Val0_0_1()
        Call InitTeki1_1_55_V36_BW5_Val0_0_0()
        Call InitTeki1_1_55_V36_BW5_Val0_0_1()
        Call InitTeki1_1_55_V36_BW6_Val0_0_0()
        Call InitTeki1_1_55_V36_BW6_Val0_0_1()


        Call InitLock_Layer_Ob_V6_Val0_0_0()
        Call InitLock_Layer_Ob_V6_Val0_0_1()


        'スタッフロール
        '1
        ch_StaffRoll1_1_Px = Screen_Width / 2 - 140
        ' The staff roll starts 100 below the bottom edge, with its left edge 140 left of the
        ' centre line. Its speeds are zero until something else sets them.
        ch_StaffRoll1_1_Py = Screen_Height + 100
        ch_StaffRoll1_1_Dx = 0
        ch_StaffRoll1_1_Dy = 0

    End Sub

    ''' <summary>
    ''' Reactivates the six slots 208 to 213 inclusive, so the enemy arrays must reach index 213.
    ''' Only flags, timers and counters are cleared. Px, Py, Dx and Dy keep whatever values they
    ''' held, so the caller must place these slots before or after this call.
    ''' </summary>
    Public Sub InitTeki1_1_3En1_1()

        Dim i As Integer
        For i = 208 To 213

            '敵１
            ch_Teki1_1_BonBon(i) = 0
            ch_Teki1_1_BonBon_Cnt(i) = 0
            ch_Teki1_1_Active(i) = 1
            ch_Teki1_1_Mrt1_1(i) = 0
            ch_Teki1_1_Mr1_1(i) = 0
            ch_Teki1_1_Drt1_1(i) = 0
            ch_Teki1_1_Dr1_1(i) = 0
            ch_Teki1_1_Drt1_1(i) = 0
            ch_Teki1_1_Dr1_1(i) = 0
            ch_Teki1_1_Rt1_1(i) = 0
            ch_Teki1_1_Rot1_1(i) = 0
            ch_Teki1_1_Rt1_2(i) = 0
            ch_Teki1_1_Rot1_2(i) = 0
            ch_Teki1_1_Rt1_3(i) = 0
            ch_Teki1_1_Rot1_3(i) = 0
            ch_Teki1_1_Rt1_4(i) = 0
            ch_Teki1_1_Rt1_5(i) = 0
            ch_Teki1_1_Rt1_6(i) = 0
            ch_Teki1_1_Rt1_7(i) = 0
            ch_Teki1_1_Rt1_8(i) = 0
            ch_Teki1_1_Sxyt1_1(i) = 0
            ch_Teki1_1_Sx1_1(i) = 0
            ch_Teki1_1_Sx1_2(i) = 0
            ch_Teki1_1_Sy1_1(i) = 0
            ch_Teki1_1_Sy1_2(i) = 0
            ch_Teki1_1_BkfCt1_1(i) = 0
            ch_Teki1_1_BkfCnt1_1(i) = 0

        Next

    End Sub

End Class
