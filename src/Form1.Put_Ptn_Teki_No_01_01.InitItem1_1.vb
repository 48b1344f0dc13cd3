' Schedules enemy placements for one stage from a tick counter, and separately resets a grid of
' item state. Put_Ptn_Teki_No_01_01 compares m_GameTime with fixed tick values and m_Back_No with
' background numbers. For every match it calls PutTeki1_1p with a number, an x, a y and two
' further integers. It has to be called exactly once for each tick value: a tick that m_GameTime
' skips drops that placement, and a repeated tick repeats it. Several conditions can match in one
' call, so one tick can make several placements, and InitData1_1 runs at tick 3029 between two
' placements of number 55. InitItem1_1 is independent of the schedule and writes fixed starting
' values into the ch_Item1_1 arrays.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "インスタンス"

#Region "PutTeki24"
#End Region

#Region "UpTeki2"

#End Region

#Region "キャラクタ変数定義"

    'アイテム

#End Region

#End Region

#Region "Put_Ptn_Teki_No_01_01"
    ''' <summary>
    ''' Reads m_GameTime, m_Back_No, Screen_Width and Screen_Height and returns nothing, so every
    ''' effect comes through PutTeki1_1p and InitData1_1. Each check is a separate If rather than an
    ''' ElseIf, so every check runs on every call. Numbers 0 to 6, 15 to 19, 28 to 30, 52, 126 to
    ''' 130, 136 to 140, 146 to 150 and 156 to 160 are placed on every background. With an m_Back_No
    ''' outside 1 to 10, only those shared placements happen, and neither number 55 nor InitData1_1
    ''' is ever reached.
    ''' </summary>
    Public Sub Put_Ptn_Teki_No_01_01()

        '敵出現
        If m_GameTime = 340 Then
            ' Every horizontal position is built on CInt((Screen_Width - 30) / 2). The / operator is
            ' floating-point division, and CInt rounds a half to the nearest even number. With
            ' Screen_Width = 270 this gives 120. With Screen_Width = 271 it gives 120.5, which rounds to 120, and
            ' with 273 it gives 121.5, which rounds to 122. Every wave repeats this expression, so
            ' editing one copy moves only that placement off the shared centre.
            PutTeki1_1p(1, CInt((Screen_Width - 30) / 2 - 80), -150 - 200, 0, 4)
            ' With Screen_Width = 270 the tick-340 pair sits at x = 40 and x = 200, both at y =
            ' -350 (-150 - 200). CInt applies after the ±80 is added, so with 271 the values 40.5
            ' and 200.5 round to 40 and 200.
            PutTeki1_1p(2, CInt((Screen_Width - 30) / 2 + 80), -150 - 200, 0, 4)
        End If
        If m_GameTime = 370 Then
            ' The opening wave places numbers 0 to 6 on five ticks from 340 to 590. Ticks 340 and
            ' 510 each place two entries.
            PutTeki1_1p(0, CInt((Screen_Width - 30) / 2), -150 - 200, 0, 4)
        End If
        If m_GameTime = 430 Then
            PutTeki1_1p(3, CInt((Screen_Width - 30) / 2), -150 - 200, 0, 4)
        End If
        If m_GameTime = 510 Then
            ' The ±130 pair spans 260 units. With Screen_Width = 270 the left entry lands at x =
            ' -10, just left of zero, and the right entry at x = 250.
            PutTeki1_1p(4, CInt((Screen_Width - 30) / 2 + 130), -150 - 200, 0, 4)
            PutTeki1_1p(5, CInt((Screen_Width - 30) / 2 - 130), -150 - 200, 0, 4)
        End If
        If m_GameTime = 590 Then
            PutTeki1_1p(6, CInt((Screen_Width - 30) / 2), -150 - 200, 0, 4)
        End If

        '敵出現
        If m_Back_No = 1 Then
            If m_GameTime = 790 Then
                ' Background 1 starts the left stream at x = -90 (-150 + 60) and the right stream
                ' at Screen_Width + 60. Both streams are placed on the same four ticks, 790 to 910, 40
                ' apart.
                PutTeki1_1p(7, -150 + 60, 90, 0, 0)
            End If
            If m_GameTime = 830 Then
                PutTeki1_1p(8, -150 + 60, 90, 0, 0)
            End If
            If m_GameTime = 870 Then
                PutTeki1_1p(9, -150 + 60, 90, 0, 0)
            End If
            If m_GameTime = 910 Then
                PutTeki1_1p(10, -150 + 60, 90, 0, 0)
            End If

            ' The right stream uses numbers 11 to 14, so left number n and right number n + 4 are
            ' placed in the same call. For example, tick 790 places both 7 and 11.
            If m_GameTime = 790 Then
                PutTeki1_1p(11, Screen_Width + 60, 90, 0, 0)
            End If
            If m_GameTime = 830 Then
                PutTeki1_1p(12, Screen_Width + 60, 90, 0, 0)
            End If
            If m_GameTime = 870 Then
                PutTeki1_1p(13, Screen_Width + 60, 90, 0, 0)
            End If
            If m_GameTime = 910 Then
                PutTeki1_1p(14, Screen_Width + 60, 90, 0, 0)
            End If
        End If
        ' Every side-stream branch, from background 1 to 10, places numbers 7 to 10 on the left
        ' and 11 to 14 on the right. All of them use y = 90 and the last two arguments 0 and 0, so
        ' only the x values and the ticks differ between backgrounds.
        If m_Back_No = 3 Then
            If m_GameTime = 790 Then
                ' Background 3 spaces its streams 70 ticks apart, from 790 to 1000. The right
                ' stream starts at Screen_Width + 120.
                PutTeki1_1p(7, -150, 90, 0, 0)
            End If
            If m_GameTime = 860 Then
                PutTeki1_1p(8, -150, 90, 0, 0)
            End If
            If m_GameTime = 930 Then
                PutTeki1_1p(9, -150, 90, 0, 0)
            End If
            If m_GameTime = 1000 Then
                PutTeki1_1p(10, -150, 90, 0, 0)
            End If

            If m_GameTime = 790 Then
                PutTeki1_1p(11, Screen_Width + 120, 90, 0, 0)
            End If
            If m_GameTime = 860 Then
                PutTeki1_1p(12, Screen_Width + 120, 90, 0, 0)
            End If
            If m_GameTime = 930 Then
                PutTeki1_1p(13, Screen_Width + 120, 90, 0, 0)
            End If
            If m_GameTime = 1000 Then
                PutTeki1_1p(14, Screen_Width + 120, 90, 0, 0)
            End If
        End If
        If m_Back_No = 2 Then
            If m_GameTime = 790 Then
                ' Background 2 uses x = -140 and Screen_Width + 110. Both are moved 10 inward from the
                ' -150 and Screen_Width + 120 used by backgrounds 3 to 8.
                PutTeki1_1p(7, -150 + 10, 90, 0, 0)
            End If
            If m_GameTime = 840 Then
                PutTeki1_1p(8, -150 + 10, 90, 0, 0)
            End If
            If m_GameTime = 890 Then
                PutTeki1_1p(9, -150 + 10, 90, 0, 0)
            End If
            If m_GameTime = 940 Then
                PutTeki1_1p(10, -150 + 10, 90, 0, 0)
            End If

            If m_GameTime = 790 Then
                PutTeki1_1p(11, Screen_Width + 120 - 10, 90, 0, 0)
            End If
            If m_GameTime = 840 Then
                PutTeki1_1p(12, Screen_Width + 120 - 10, 90, 0, 0)
            End If
            If m_GameTime = 890 Then
                PutTeki1_1p(13, Screen_Width + 120 - 10, 90, 0, 0)
            End If
            If m_GameTime = 940 Then
                PutTeki1_1p(14, Screen_Width + 120 - 10, 90, 0, 0)
            End If
        End If
        ' For backgrounds 4, 6, 8 and 10 each stream steps by 100, and the two streams share no
        ' tick. The right stream runs from 610 to 910 and the left from 690 to 990, so each right
        ' entry comes 80 ticks before its left partner.
        If m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
            If m_GameTime = 690 Then
                PutTeki1_1p(7, -150, 90, 0, 0)
            End If
            If m_GameTime = 790 Then
                PutTeki1_1p(8, -150, 90, 0, 0)
            End If
            If m_GameTime = 890 Then
                PutTeki1_1p(9, -150, 90, 0, 0)
            End If
            If m_GameTime = 990 Then
                PutTeki1_1p(10, -150, 90, 0, 0)
            End If

            If m_GameTime = 610 Then
                PutTeki1_1p(11, Screen_Width + 120, 90, 0, 0)
            End If
            If m_GameTime = 710 Then
                PutTeki1_1p(12, Screen_Width + 120, 90, 0, 0)
            End If
            If m_GameTime = 810 Then
                PutTeki1_1p(13, Screen_Width + 120, 90, 0, 0)
            End If
            If m_GameTime = 910 Then
                PutTeki1_1p(14, Screen_Width + 120, 90, 0, 0)
            End If
        End If
        ' For backgrounds 5 and 7 both streams step by 70. The left runs from 690 to 900 and the
        ' right from 790 to 1000, so each right entry trails its left partner by 100 ticks.
        If m_Back_No = 5 Or m_Back_No = 7 Then
            If m_GameTime = 690 Then
                PutTeki1_1p(7, -150, 90, 0, 0)
            End If
            If m_GameTime = 760 Then
                PutTeki1_1p(8, -150, 90, 0, 0)
            End If
            If m_GameTime = 830 Then
                PutTeki1_1p(9, -150, 90, 0, 0)
            End If
            If m_GameTime = 900 Then
                PutTeki1_1p(10, -150, 90, 0, 0)
            End If

            If m_GameTime = 790 Then
                PutTeki1_1p(11, Screen_Width + 120, 90, 0, 0)
            End If
            If m_GameTime = 860 Then
                PutTeki1_1p(12, Screen_Width + 120, 90, 0, 0)
            End If
            If m_GameTime = 930 Then
                PutTeki1_1p(13, Screen_Width + 120, 90, 0, 0)
            End If
            If m_GameTime = 1000 Then
                PutTeki1_1p(14, Screen_Width + 120, 90, 0, 0)
            End If
        End If
        If m_Back_No = 9 Then
            If m_GameTime = 690 Then
                ' Background 9 moves both side streams 130 further out than background 5 or 7.
                ' That gives -280 on the left and Screen_Width + 250 on the right, on the same ticks.
                PutTeki1_1p(7, -150 - 130, 90, 0, 0)
            End If
            If m_GameTime = 760 Then
                PutTeki1_1p(8, -150 - 130, 90, 0, 0)
            End If
            If m_GameTime = 830 Then
                PutTeki1_1p(9, -150 - 130, 90, 0, 0)
            End If
            If m_GameTime = 900 Then
                PutTeki1_1p(10, -150 - 130, 90, 0, 0)
            End If

            If m_GameTime = 790 Then
                PutTeki1_1p(11, Screen_Width + 120 + 130, 90, 0, 0)
            End If
            If m_GameTime = 860 Then
                PutTeki1_1p(12, Screen_Width + 120 + 130, 90, 0, 0)
            End If
            If m_GameTime = 930 Then
                PutTeki1_1p(13, Screen_Width + 120 + 130, 90, 0, 0)
            End If
            If m_GameTime = 1000 Then
                PutTeki1_1p(14, Screen_Width + 120 + 130, 90, 0, 0)
            End If
        End If

        ' Backgrounds 5, 6 and 7 add numbers 170 to 189 in four runs of five, with steps of 50
        ' ticks inside each run. The first two runs are single columns at centre - 120 and centre
        ' + 120, starting at y = -300 with last argument 5. With Screen_Width = 270 these columns
        ' sit at x = 0 and x = 240.
        If m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7 Then
            If m_GameTime = 700 Then
                PutTeki1_1p(170, CInt((Screen_Width - 30) / 2 - 120), -300, 0, 5)
            End If
            If m_GameTime = 750 Then
                PutTeki1_1p(171, CInt((Screen_Width - 30) / 2 - 120), -300, 0, 5)
            End If
            If m_GameTime = 800 Then
                PutTeki1_1p(172, CInt((Screen_Width - 30) / 2 - 120), -300, 0, 5)
            End If
            If m_GameTime = 850 Then
                PutTeki1_1p(173, CInt((Screen_Width - 30) / 2 - 120), -300, 0, 5)
            End If
            If m_GameTime = 900 Then
                PutTeki1_1p(174, CInt((Screen_Width - 30) / 2 - 120), -300, 0, 5)
            End If

            ' The right column, 175 to 179, starts at 1280, which is 380 ticks after the left
            ' column's last entry at 900.
            If m_GameTime = 1280 Then
                PutTeki1_1p(175, CInt((Screen_Width - 30) / 2 + 120), -300, 0, 5)
            End If
            If m_GameTime = 1330 Then
                PutTeki1_1p(176, CInt((Screen_Width - 30) / 2 + 120), -300, 0, 5)
            End If
            If m_GameTime = 1380 Then
                PutTeki1_1p(177, CInt((Screen_Width - 30) / 2 + 120), -300, 0, 5)
            End If
            If m_GameTime = 1430 Then
                PutTeki1_1p(178, CInt((Screen_Width - 30) / 2 + 120), -300, 0, 5)
            End If
            If m_GameTime = 1480 Then
                PutTeki1_1p(179, CInt((Screen_Width - 30) / 2 + 120), -300, 0, 5)
            End If

            ' The last two runs form paired columns at centre - 300 and centre + 300 on the same
            ' ticks, 2600 to 2800, starting at y = 500 with last argument 0. With Screen_Width =
            ' 270 that gives x = -180 and x = 420, both outside 0 to 270.
            If m_GameTime = 2600 Then
                PutTeki1_1p(180, CInt((Screen_Width - 30) / 2 - 300), 500, 0, 0)
            End If
            If m_GameTime = 2650 Then
                PutTeki1_1p(181, CInt((Screen_Width - 30) / 2 - 300), 500, 0, 0)
            End If
            If m_GameTime = 2700 Then
                PutTeki1_1p(182, CInt((Screen_Width - 30) / 2 - 300), 500, 0, 0)
            End If
            If m_GameTime = 2750 Then
                PutTeki1_1p(183, CInt((Screen_Width - 30) / 2 - 300), 500, 0, 0)
            End If
            If m_GameTime = 2800 Then
                PutTeki1_1p(184, CInt((Screen_Width - 30) / 2 - 300), 500, 0, 0)
            End If

            If m_GameTime = 2600 Then
                PutTeki1_1p(185, CInt((Screen_Width - 30) / 2 + 300), 500, 0, 0)
            End If
            If m_GameTime = 2650 Then
                PutTeki1_1p(186, CInt((Screen_Width - 30) / 2 + 300), 500, 0, 0)
            End If
            If m_GameTime = 2700 Then
                PutTeki1_1p(187, CInt((Screen_Width - 30) / 2 + 300), 500, 0, 0)
            End If
            If m_GameTime = 2750 Then
                PutTeki1_1p(188, CInt((Screen_Width - 30) / 2 + 300), 500, 0, 0)
            End If
            If m_GameTime = 2800 Then
                PutTeki1_1p(189, CInt((Screen_Width - 30) / 2 + 300), 500, 0, 0)
            End If
        End If

        If m_Back_No = 1 Then
            If m_GameTime = 1060 Then
                ' On background 1 this group starts at Screen_Height + 300 with a last argument of -5. The
                ' later groups start at -300 with 5.
                PutTeki1_1p(190, CInt((Screen_Width - 30) / 2), Screen_Height + 300, 0, -5)
            End If
            If m_GameTime = 1080 Then
                PutTeki1_1p(191, CInt((Screen_Width - 30) / 2), Screen_Height + 300, 0, -5)
            End If
            If m_GameTime = 1100 Then
                PutTeki1_1p(192, CInt((Screen_Width - 30) / 2), Screen_Height + 300, 0, -5)
            End If

            ' Background 1 then places two more centre triples, 193 to 195 on 1760 to 1800 and 196
            ' to 198 on 1990 to 2030. Each triple is 20 ticks apart.
            If m_GameTime = 1760 Then
                PutTeki1_1p(193, CInt((Screen_Width - 30) / 2), -300, 0, 5)
            End If
            If m_GameTime = 1780 Then
                PutTeki1_1p(194, CInt((Screen_Width - 30) / 2), -300, 0, 5)
            End If
            If m_GameTime = 1800 Then
                PutTeki1_1p(195, CInt((Screen_Width - 30) / 2), -300, 0, 5)
            End If

            If m_GameTime = 1990 Then
                PutTeki1_1p(196, CInt((Screen_Width - 30) / 2), -300, 0, 5)
            End If
            If m_GameTime = 2010 Then
                PutTeki1_1p(197, CInt((Screen_Width - 30) / 2), -300, 0, 5)
            End If
            If m_GameTime = 2030 Then
                PutTeki1_1p(198, CInt((Screen_Width - 30) / 2), -300, 0, 5)
            End If
        End If
        ' Backgrounds 2 and 9 use the same ticks and x values for 190 to 195 and for 202 to 207.
        ' Each set is a left triple at centre - 80 followed by a right triple at centre + 80, the
        ' first set on 360 to 480 and the second on 2700 to 2840. Writing 360 - 0 gives the plain
        ' value 360.
        If m_Back_No = 2 Then
            If m_GameTime = 360 - 0 Then
                PutTeki1_1p(190, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If
            If m_GameTime = 380 - 0 Then
                PutTeki1_1p(191, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If
            If m_GameTime = 400 - 0 Then
                PutTeki1_1p(192, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If

            If m_GameTime = 440 - 0 Then
                PutTeki1_1p(193, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 460 - 0 Then
                PutTeki1_1p(194, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 480 - 0 Then
                PutTeki1_1p(195, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If

            ' Background 2 places 196 to 201 as six entries in one centre column, 1780 to 1880, 20
            ' ticks apart. Background 9 splits the same numbers into a left triple and a right
            ' triple.
            If m_GameTime = 1780 Then
                PutTeki1_1p(196, CInt((Screen_Width - 30) / 2), -300, 0, 5)
            End If
            If m_GameTime = 1800 Then
                PutTeki1_1p(197, CInt((Screen_Width - 30) / 2), -300, 0, 5)
            End If
            If m_GameTime = 1820 Then
                PutTeki1_1p(198, CInt((Screen_Width - 30) / 2), -300, 0, 5)
            End If
            If m_GameTime = 1840 Then
                PutTeki1_1p(199, CInt((Screen_Width - 30) / 2), -300, 0, 5)
            End If
            If m_GameTime = 1860 Then
                PutTeki1_1p(200, CInt((Screen_Width - 30) / 2), -300, 0, 5)
            End If
            If m_GameTime = 1880 Then
                PutTeki1_1p(201, CInt((Screen_Width - 30) / 2), -300, 0, 5)
            End If

            If m_GameTime = 2700 Then
                PutTeki1_1p(202, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If
            If m_GameTime = 2720 Then
                PutTeki1_1p(203, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If
            If m_GameTime = 2740 Then
                PutTeki1_1p(204, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If

            If m_GameTime = 2800 Then
                PutTeki1_1p(205, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 2820 Then
                PutTeki1_1p(206, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 2840 Then
                PutTeki1_1p(207, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
        End If
        ' Backgrounds 7 and 8 place 190 to 192 at the centre on 1060, 1080 and 1100, the same
        ' ticks background 1 uses. Here they start at y = -300 with 5, not at Screen_Height + 300
        ' with -5.
        If m_Back_No = 7 Then
            If m_GameTime = 1060 Then
                PutTeki1_1p(190, CInt((Screen_Width - 30) / 2), -300, 0, 5)
            End If
            If m_GameTime = 1080 Then
                PutTeki1_1p(191, CInt((Screen_Width - 30) / 2), -300, 0, 5)
            End If
            If m_GameTime = 1100 Then
                PutTeki1_1p(192, CInt((Screen_Width - 30) / 2), -300, 0, 5)
            End If

            If m_GameTime = 1760 Then
                PutTeki1_1p(193, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If
            If m_GameTime = 1780 Then
                PutTeki1_1p(194, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If
            If m_GameTime = 1800 Then
                PutTeki1_1p(195, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If

            ' The right triple starts 30 ticks after the left one, on 1790, 1810 and 1830. These
            ' ticks interleave with the left triple's 1760, 1780 and 1800, so no tick places two
            ' entries here.
            If m_GameTime = 1790 Then
                PutTeki1_1p(196, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 1810 Then
                PutTeki1_1p(197, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 1830 Then
                PutTeki1_1p(198, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
        End If
        If m_Back_No = 8 Then
            If m_GameTime = 1060 Then
                PutTeki1_1p(190, CInt((Screen_Width - 30) / 2), -300, 0, 5)
            End If
            If m_GameTime = 1080 Then
                PutTeki1_1p(191, CInt((Screen_Width - 30) / 2), -300, 0, 5)
            End If
            If m_GameTime = 1100 Then
                PutTeki1_1p(192, CInt((Screen_Width - 30) / 2), -300, 0, 5)
            End If

            If m_GameTime = 1790 Then
                ' On background 8 the left column starts at Screen_Height + 300 with -5, and the right
                ' column starts at -300 with 5. Both are placed on the same three ticks.
                PutTeki1_1p(193, CInt((Screen_Width - 30) / 2 - 80), Screen_Height + 300, 0, -5)
            End If
            If m_GameTime = 1810 Then
                PutTeki1_1p(194, CInt((Screen_Width - 30) / 2 - 80), Screen_Height + 300, 0, -5)
            End If
            If m_GameTime = 1830 Then
                PutTeki1_1p(195, CInt((Screen_Width - 30) / 2 - 80), Screen_Height + 300, 0, -5)
            End If

            ' The right column shares the left column's ticks, so each of 1790, 1810 and 1830
            ' places two entries, one at Screen_Height + 300 and one at -300.
            If m_GameTime = 1790 Then
                PutTeki1_1p(196, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 1810 Then
                PutTeki1_1p(197, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 1830 Then
                PutTeki1_1p(198, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
        End If
        If m_Back_No = 9 Then
            If m_GameTime = 360 - 0 Then
                PutTeki1_1p(190, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If
            If m_GameTime = 380 - 0 Then
                PutTeki1_1p(191, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If
            If m_GameTime = 400 - 0 Then
                PutTeki1_1p(192, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If

            If m_GameTime = 440 - 0 Then
                PutTeki1_1p(193, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 460 - 0 Then
                PutTeki1_1p(194, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 480 - 0 Then
                PutTeki1_1p(195, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If

            ' Background 9 splits 196 to 201 into a left triple on 1760 to 1800 and a right triple
            ' on 1840 to 1880, with a 40-tick gap between them.
            If m_GameTime = 1760 Then
                PutTeki1_1p(196, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If
            If m_GameTime = 1780 Then
                PutTeki1_1p(197, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If
            If m_GameTime = 1800 Then
                PutTeki1_1p(198, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If
            If m_GameTime = 1840 Then
                PutTeki1_1p(199, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 1860 Then
                PutTeki1_1p(200, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 1880 Then
                PutTeki1_1p(201, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If

            If m_GameTime = 2700 Then
                PutTeki1_1p(202, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If
            If m_GameTime = 2720 Then
                PutTeki1_1p(203, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If
            If m_GameTime = 2740 Then
                PutTeki1_1p(204, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If

            If m_GameTime = 2800 Then
                PutTeki1_1p(205, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 2820 Then
                PutTeki1_1p(206, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 2840 Then
                PutTeki1_1p(207, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
        End If
        ' Background 10 keeps 190 to 195 in the centre + 80 column only, as six entries 20 ticks
        ' apart from 380 to 480.
        If m_Back_No = 10 Then
            If m_GameTime = 380 Then
                PutTeki1_1p(190, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 400 Then
                PutTeki1_1p(191, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 420 Then
                PutTeki1_1p(192, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If

            If m_GameTime = 440 Then
                PutTeki1_1p(193, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 460 Then
                PutTeki1_1p(194, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 480 Then
                PutTeki1_1p(195, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If

            If m_GameTime = 2710 Then
                PutTeki1_1p(196, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If
            If m_GameTime = 2730 Then
                PutTeki1_1p(197, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If
            If m_GameTime = 2750 Then
                PutTeki1_1p(198, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If
            If m_GameTime = 2770 Then
                PutTeki1_1p(199, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If
            If m_GameTime = 2790 Then
                PutTeki1_1p(200, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If
            If m_GameTime = 2810 Then
                PutTeki1_1p(201, CInt((Screen_Width - 30) / 2 - 80), -300, 0, 5)
            End If

            ' The right column, 202 to 207, runs from 2740 to 2840, and the left column, 196 to
            ' 201, from 2710 to 2810, both every 20 ticks. From 2730 onward the two columns
            ' therefore alternate every 10 ticks.
            If m_GameTime = 2740 Then
                PutTeki1_1p(202, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 2760 Then
                PutTeki1_1p(203, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 2780 Then
                PutTeki1_1p(204, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 2800 Then
                PutTeki1_1p(205, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 2820 Then
                PutTeki1_1p(206, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
            If m_GameTime = 2840 Then
                PutTeki1_1p(207, CInt((Screen_Width - 30) / 2 + 80), -300, 0, 5)
            End If
        End If
        ' Background 1 adds 208 to 210 at the centre on ticks 400, 405 and 410, only 5 ticks
        ' apart. They start at y = -192 with both trailing arguments 0.
        If m_Back_No = 1 Then
            If m_GameTime = 400 - 0 Then
                PutTeki1_1p(208, CInt((Screen_Width - 30) / 2), -192, 0, 0)
            End If
            If m_GameTime = 405 - 0 Then
                PutTeki1_1p(209, CInt((Screen_Width - 30) / 2), -192, 0, 0)
            End If
            If m_GameTime = 410 - 0 Then
                PutTeki1_1p(210, CInt((Screen_Width - 30) / 2), -192, 0, 0)
            End If
        End If

        ' Numbers 15 to 19, 28 to 30 and 52 are single placements on every background. All of them
        ' are at y = -550 with 5 and 5, and they fall between 1400 and 2550 with at least 100
        ' ticks between any two.
        If m_GameTime = 1400 Then
            PutTeki1_1p(15, CInt((Screen_Width - 30) / 2), -550, 5, 5)
        End If
        If m_GameTime = 1500 Then
            ' (50 + 30) is 80 and (50 + 80) is 130. With Screen_Width = 270 these entries land at
            ' x = 40 and x = 250.
            PutTeki1_1p(16, CInt((Screen_Width - 30) / 2 - (50 + 30)), -550, 5, 5)
        End If
        If m_GameTime = 1600 Then
            PutTeki1_1p(17, CInt((Screen_Width - 30) / 2 + (50 + 80)), -550, 5, 5)
        End If

        If m_GameTime = 1700 Then
            PutTeki1_1p(28, CInt((Screen_Width - 30) / 2), -550, 5, 5)
        End If
        If m_GameTime = 1800 Then
            ' (50 + 70) is 120, so with Screen_Width = 270 number 29 starts at x = 0, and number
            ' 30, at centre + 50, starts at x = 170.
            PutTeki1_1p(29, CInt((Screen_Width - 30) / 2 - (50 + 70)), -550, 5, 5)
        End If
        If m_GameTime = 1950 Then
            PutTeki1_1p(30, CInt((Screen_Width - 30) / 2 + (50)), -550, 5, 5)
        End If

        ' Each pair sits at centre - 108 and centre + 108, written (20 + 88). With Screen_Width =
        ' 270 that is x = 12 and x = 228, starting at y = -330 with 0 and 3. The right-hand number
        ' is always the left one plus 20: 126 to 130 pair with 146 to 150 on 1000 to 1200, and 136
        ' to 140 pair with 156 to 160 on 2000 to 2200, 50 ticks apart.
        If m_GameTime = 1000 Then
            PutTeki1_1p(126, CInt((Screen_Width - 30) / 2 - (20 + 88)), -330, 0, 3)
            PutTeki1_1p(146, CInt((Screen_Width - 30) / 2 + (20 + 88)), -330, 0, 3)
        End If

        If m_GameTime = 1050 Then
            PutTeki1_1p(127, CInt((Screen_Width - 30) / 2 - (20 + 88)), -330, 0, 3)
            PutTeki1_1p(147, CInt((Screen_Width - 30) / 2 + (20 + 88)), -330, 0, 3)
        End If

        If m_GameTime = 1100 Then
            PutTeki1_1p(128, CInt((Screen_Width - 30) / 2 - (20 + 88)), -330, 0, 3)
            PutTeki1_1p(148, CInt((Screen_Width - 30) / 2 + (20 + 88)), -330, 0, 3)
        End If

        If m_GameTime = 1150 Then
            PutTeki1_1p(129, CInt((Screen_Width - 30) / 2 - (20 + 88)), -330, 0, 3)
            PutTeki1_1p(149, CInt((Screen_Width - 30) / 2 + (20 + 88)), -330, 0, 3)
        End If

        If m_GameTime = 1200 Then
            PutTeki1_1p(130, CInt((Screen_Width - 30) / 2 - (20 + 88)), -330, 0, 3)
            PutTeki1_1p(150, CInt((Screen_Width - 30) / 2 + (20 + 88)), -330, 0, 3)
        End If

        If m_GameTime = 2000 Then
            PutTeki1_1p(136, CInt((Screen_Width - 30) / 2 - (20 + 88)), -330, 0, 3)
            PutTeki1_1p(156, CInt((Screen_Width - 30) / 2 + (20 + 88)), -330, 0, 3)
        End If

        If m_GameTime = 2050 Then
            PutTeki1_1p(137, CInt((Screen_Width - 30) / 2 - (20 + 88)), -330, 0, 3)
            PutTeki1_1p(157, CInt((Screen_Width - 30) / 2 + (20 + 88)), -330, 0, 3)
        End If

        If m_GameTime = 2100 Then
            PutTeki1_1p(138, CInt((Screen_Width - 30) / 2 - (20 + 88)), -330, 0, 3)
            PutTeki1_1p(158, CInt((Screen_Width - 30) / 2 + (20 + 88)), -330, 0, 3)
        End If

        If m_GameTime = 2150 Then
            PutTeki1_1p(139, CInt((Screen_Width - 30) / 2 - (20 + 88)), -330, 0, 3)
            PutTeki1_1p(159, CInt((Screen_Width - 30) / 2 + (20 + 88)), -330, 0, 3)
        End If

        If m_GameTime = 2200 Then
            PutTeki1_1p(140, CInt((Screen_Width - 30) / 2 - (20 + 88)), -330, 0, 3)
            PutTeki1_1p(160, CInt((Screen_Width - 30) / 2 + (20 + 88)), -330, 0, 3)
        End If

        ' Numbers 18, 19 and 52 reuse the x offsets of 16, 17 and 15. They are placed after the
        ' second pair wave ends at 2200.
        If m_GameTime = 2300 Then
            PutTeki1_1p(18, CInt((Screen_Width - 30) / 2 - (50 + 30)), -550, 5, 5)
        End If
        If m_GameTime = 2400 Then
            PutTeki1_1p(19, CInt((Screen_Width - 30) / 2 + (50 + 80)), -550, 5, 5)
        End If
        If m_GameTime = 2550 Then
            PutTeki1_1p(52, CInt((Screen_Width - 30) / 2), -550, 5, 5)
        End If


        'ボス
        If m_Back_No = 1 Or m_Back_No = 2 Then
            If m_GameTime = 2899 Then
                ' On backgrounds 1 and 2 the first placement is at Screen_Height + 510. The second is at
                ' -510, calculated as -(54 - 4) - 460.
                PutTeki1_1p(55, CInt((Screen_Width - 30) / 2), Screen_Height + 510, 4, 4)
            End If
            If m_GameTime = 3029 Then
                ' Each background branch calls InitData1_1 at 3029. That is after the first
                ' placement of 55 at 2899 and one tick before the second at 3030, so whatever it
                ' changes is already done when the second placement runs.
                InitData1_1()
            End If
            If m_GameTime = 3030 Then
                PutTeki1_1p(55, CInt((Screen_Width - 30) / 2), -(54 - 4) - 460, 4, 4)
            End If
        End If
        ' Backgrounds 3 to 10 place the first 55 at Screen_Height + 550, which is 40 more than the
        ' Screen_Height + 510 used on backgrounds 1 and 2.
        If m_Back_No = 3 Or m_Back_No = 4 Or m_Back_No = 5 Then
            If m_GameTime = 2899 Then
                PutTeki1_1p(55, CInt((Screen_Width - 30) / 2), Screen_Height + 550, 4, 4)
            End If
            If m_GameTime = 3029 Then
                InitData1_1()
            End If
            If m_GameTime = 3030 Then
                ' -(54 - 4) - 500 evaluates to -550. The first placement passes 4 and 4 on every
                ' background, but at 3030 the last argument is 4 on backgrounds 1 and 2, 5 on
                ' backgrounds 3 to 6, and 6 on backgrounds 7 to 10.
                PutTeki1_1p(55, CInt((Screen_Width - 30) / 2), -(54 - 4) - 500, 4, 5)
            End If
        End If
        If m_Back_No = 6 Then
            If m_GameTime = 2899 Then
                PutTeki1_1p(55, CInt((Screen_Width - 30) / 2), Screen_Height + 550, 4, 4)
            End If
            If m_GameTime = 3029 Then
                InitData1_1()
            End If
            If m_GameTime = 3030 Then
                ' Background 6 uses -(54 - 4) - 490, which is -540. That is 10 less far out than
                ' the -550 used by backgrounds 3 to 5 and 7 to 10.
                PutTeki1_1p(55, CInt((Screen_Width - 30) / 2), -(54 - 4) - 490, 4, 5)
            End If
        End If
        If m_Back_No = 7 Or m_Back_No = 8 Or m_Back_No = 9 Or m_Back_No = 10 Then
            If m_GameTime = 2899 Then
                PutTeki1_1p(55, CInt((Screen_Width - 30) / 2), Screen_Height + 550, 4, 4)
            End If
            If m_GameTime = 3029 Then
                InitData1_1()
            End If
            If m_GameTime = 3030 Then
                PutTeki1_1p(55, CInt((Screen_Width - 30) / 2), -(54 - 4) - 500, 4, 6)
            End If
        End If

    End Sub
#End Region

#Region "InitItem1_1"
    ''' <summary>
    ''' Sets every cell from (0, 0) to (ch_Teki1_1_MAX, 8) of the eleven ch_Item1_1 tables indexed
    ''' by (i, j). x becomes -5550 and y becomes 5550, a point far outside every coordinate the
    ''' placement schedule uses, and every other field becomes 0. Both loop bounds are inclusive, so
    ''' each table needs upper bounds of at least ch_Teki1_1_MAX and 8. Smaller bounds make the loop
    ''' throw IndexOutOfRangeException.
    ''' </summary>
    Public Sub InitItem1_1()
        Dim i As Integer
        Dim j As Integer
        ' ch_Teki1_1_MAX bounds the first index, so the loops cover nine cells (j = 0 to 8) for
        ' each of the ch_Teki1_1_MAX + 1 values of i.
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 8
                ch_Item1_1_x(i, j) = -5550
                ch_Item1_1_y(i, j) = 5550
                ch_Item1_1_dx(i, j) = 0
                ch_Item1_1_dy(i, j) = 0
                ch_Item1_1_cnt1_1(i, j) = 0
                ch_Item1_1_cn1_1(i, j) = 0
                ch_Item1_1_dr1_1(i, j) = 0
                ch_Item1_1_acnt(i, j) = 0
                ch_Item1_1_acn(i, j) = 0
                ch_Item1_1_Active(i, j) = 0
                ch_Item1_1_Active2(i, j) = 0
            Next
        Next
        ' The speed field is a single value rather than a per-cell entry, so it is reset once,
        ' after both loops.
        ch_Item1_1_Jiki1_1_Speed = 0
    End Sub
#End Region

End Class
