' Places enemies for one stage by matching the current game tick against a fixed timetable and
' calling PutTeki1_1p for each entry with an identifier, an x and y position and two further
' arguments. Two Form1 fields choose the entries: m_Back_No selects the variant, with 1 to 6
' running the main timetable, 7 a short one and any other value placing nothing, while m_GameTime
' is the tick. The method reads both fields but never changes them. Every test is an exact
' equality, so the caller must invoke it on each tick it should react to. Entries that share a
' tick are placed in source order.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Nothing records that an entry has fired, so calling this twice while m_GameTime holds the
    ''' same value places that tick's enemies twice.
    ''' </summary>
    Public Sub Put_Ptn_Teki_No_01()
        ' Backs 1 to 6 share the timetable down to the matching End If, and nested tests narrow it
        ' further by back. Back 7 fails this test and uses the separate block at the end, so the
        ' two blocks never both run in one call.
        If m_Back_No >= 1 And m_Back_No <= 6 Then
            ' Backs 3, 4 and 5 get an extra stream of three centre spawns at 50-tick spacing.
            ' Later in the timetable the same pattern recurs for these backs with ids 169 to 171
            ' and 172 to 174.
            If m_Back_No = 3 Or m_Back_No = 4 Or m_Back_No = 5 Then

                If m_GameTime = 230 Then
                     ' The x value is the playfield centre line. With Screen_Width = 480 it is (480 - 30)
                     ' / 2 = 225. Because / is floating division, an odd Screen_Width gives a half value,
                     ' for example 481 gives 225.5.
                     PutTeki1_1p(166, ((Screen_Width - 30) / 2), -380, 0, 6)
                 End If
                 If m_GameTime = 280 Then
                     PutTeki1_1p(167, ((Screen_Width - 30) / 2), -380, 0, 6)
                 End If
                 If m_GameTime = 330 Then
                     PutTeki1_1p(168, ((Screen_Width - 30) / 2), -380, 0, 6)
                 End If
            End If

            ' Every back from 1 to 6 opens the same way: one centre spawn, then pairs that spread
            ' wider each time, ending at ±100 (125 and 325 at width 480) and ±130 (95 and 355).
            If m_GameTime = 340 Then
                PutTeki1_1p(2, ((Screen_Width - 30) / 2), -350, 0, 4)
            End If
            If m_GameTime = 370 Then
                ' Pairs sit at equal offsets either side of the centre line. With Screen_Width = 480 this
                ' gives 225 - 80 = 145 and 225 + 80 = 305.
                PutTeki1_1p(0, ((Screen_Width - 30) / 2 - 80), -350, 0, 4)
                PutTeki1_1p(1, ((Screen_Width - 30) / 2 + 80), -350, 0, 4)
            End If
            If m_GameTime = 430 Then
                PutTeki1_1p(3, ((Screen_Width - 30) / 2 - 100), -350, 0, 4)
                PutTeki1_1p(4, ((Screen_Width - 30) / 2 + 100), -350, 0, 4)
            End If
            If m_GameTime = 590 Then
                PutTeki1_1p(5, ((Screen_Width - 30) / 2 - 130), -350, 0, 4)
                PutTeki1_1p(6, ((Screen_Width - 30) / 2 + 130), -350, 0, 4)
            End If

            If m_GameTime = 790 Then
                ' Side entries start at x = -90 on the left, and the mirror entries start at Screen_Width
                ' + 60 on the right (540 when Screen_Width = 480).
                PutTeki1_1p(7, (-90), 60, 0, 0)
            End If
            If m_GameTime = 820 Then
                PutTeki1_1p(8, (-90), 60, 0, 0)
            End If
            If m_GameTime = 850 Then
                PutTeki1_1p(9, (-90), 60, 0, 0)
            End If
            If m_GameTime = 880 Then
                PutTeki1_1p(10, (-90), 60, 0, 0)
            End If
            ' The right-side stream mirrors the left one 200 ticks later. Left entries run from
            ' 790 to 880 at 30-tick spacing, and right entries run from 990 to 1080.
            If m_GameTime = 990 Then
                PutTeki1_1p(11, (Screen_Width + 60), 60, 0, 0)
            End If
            If m_GameTime = 1020 Then
                PutTeki1_1p(12, (Screen_Width + 60), 60, 0, 0)
            End If
            If m_GameTime = 1050 Then
                PutTeki1_1p(13, (Screen_Width + 60), 60, 0, 0)
            End If
            If m_GameTime = 1080 Then
                PutTeki1_1p(14, (Screen_Width + 60), 60, 0, 0)
            End If

            ' These paired waves overlap the right-side stream. At 1050 both the test above and
            ' this block's 1050 test pass, so id 13 is placed before ids 127 and 147. The pairs
            ' sit at centre ±68, which is 157 and 293 at width 480.
            If m_GameTime = 1000 Then
                PutTeki1_1p(126, ((Screen_Width - 30) / 2 - 68), -330, 0, 3)
                PutTeki1_1p(146, ((Screen_Width - 30) / 2 + 68), -330, 0, 3)
            End If
            If m_GameTime = 1050 Then
                PutTeki1_1p(127, ((Screen_Width - 30) / 2 - 68), -330, 0, 3)
                PutTeki1_1p(147, ((Screen_Width - 30) / 2 + 68), -330, 0, 3)
            End If
            If m_GameTime = 1100 Then
                PutTeki1_1p(128, ((Screen_Width - 30) / 2 - 68), -330, 0, 3)
                PutTeki1_1p(148, ((Screen_Width - 30) / 2 + 68), -330, 0, 3)
            End If
            If m_GameTime = 1150 Then
                PutTeki1_1p(129, ((Screen_Width - 30) / 2 - 68), -330, 0, 3)
                PutTeki1_1p(149, ((Screen_Width - 30) / 2 + 68), -330, 0, 3)
            End If
            If m_GameTime = 1200 Then
                PutTeki1_1p(130, ((Screen_Width - 30) / 2 - 68), -330, 0, 3)
                PutTeki1_1p(150, ((Screen_Width - 30) / 2 + 68), -330, 0, 3)
            End If

            ' Three single spawns 200 ticks apart use 5 for both trailing arguments, while the
            ' entries around them use 0 and 4 or 0 and 3. The x position moves from the centre to
            ' 65 and then to 385 at width 480.
            If m_GameTime = 1350 Then
                PutTeki1_1p(15, ((Screen_Width - 30) / 2), -550, 5, 5)
            End If
            If m_GameTime = 1550 Then
                PutTeki1_1p(16, ((Screen_Width - 30) / 2 - 160), -550, 5, 5)
            End If
            If m_GameTime = 1750 Then
                PutTeki1_1p(17, ((Screen_Width - 30) / 2 + 160), -550, 5, 5)
            End If

            ' At 1900 this entry and the 1900 entry of the odd or even block below both fire.
            ' Backs 3 to 5 therefore get three enemies on that tick: id 169 plus either 24 and 25
            ' or 22 and 23.
            If m_Back_No = 3 Or m_Back_No = 4 Or m_Back_No = 5 Then
                If m_GameTime = 1900 Then
                    PutTeki1_1p(169, ((Screen_Width - 30) / 2), -380, 0, 6)
                End If
                If m_GameTime = 1940 Then
                    PutTeki1_1p(170, ((Screen_Width - 30) / 2), -380, 0, 6)
                End If
                If m_GameTime = 1980 Then
                    PutTeki1_1p(171, ((Screen_Width - 30) / 2), -380, 0, 6)
                End If
            End If

            ' Odd backs run the 1800 to 1950 wave from narrow to wide: a single spawn at 245, then
            ' pairs at ±60, ±80 and ±100. The next block plays the same ids in reverse order for
            ' even backs and ends with id 21 at the exact centre instead of +20.
            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
                If m_GameTime = 1800 Then
                    PutTeki1_1p(21, ((Screen_Width - 30) / 2 + 20), -330, 0, 4)
                End If
                If m_GameTime = 1850 Then
                    PutTeki1_1p(22, ((Screen_Width - 30) / 2 - 60), -360, 0, 4)
                    PutTeki1_1p(23, ((Screen_Width - 30) / 2 + 60), -360, 0, 4)
                End If
                If m_GameTime = 1900 Then
                    PutTeki1_1p(24, ((Screen_Width - 30) / 2 - 80), -370, 0, 4)
                    PutTeki1_1p(25, ((Screen_Width - 30) / 2 + 80), -370, 0, 4)
                End If
                If m_GameTime = 1950 Then
                    PutTeki1_1p(26, ((Screen_Width - 30) / 2 - 100), -380, 0, 4)
                    PutTeki1_1p(27, ((Screen_Width - 30) / 2 + 100), -380, 0, 4)
                End If

            End If
            If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                If m_GameTime = 1800 Then
                    PutTeki1_1p(26, ((Screen_Width - 30) / 2 - 100), -380, 0, 4)
                    PutTeki1_1p(27, ((Screen_Width - 30) / 2 + 100), -380, 0, 4)
                End If
                If m_GameTime = 1850 Then
                    PutTeki1_1p(24, ((Screen_Width - 30) / 2 - 80), -370, 0, 4)
                    PutTeki1_1p(25, ((Screen_Width - 30) / 2 + 80), -370, 0, 4)
                End If
                If m_GameTime = 1900 Then
                    PutTeki1_1p(22, ((Screen_Width - 30) / 2 - 60), -360, 0, 4)
                    PutTeki1_1p(23, ((Screen_Width - 30) / 2 + 60), -360, 0, 4)
                End If
                If m_GameTime = 1950 Then
                    PutTeki1_1p(21, ((Screen_Width - 30) / 2), -330, 0, 4)
                End If

            End If

            ' From here the times are not in ascending order in the source. Each test is
            ' independent, so source order only matters between entries that share a tick.
            If m_GameTime = 2310 Then
                PutTeki1_1p(33, ((Screen_Width - 30) / 2), -210, 4, 4)
            End If
            If m_GameTime = 2390 Then
            End If
            If m_GameTime = 2392 Then
            End If

            ' The side streams with ids 7 to 14 reappear at 20-tick spacing instead of 30. The
            ' right side now follows straight after the left, from 2480 to 2540.
            If m_GameTime = 2400 Then
                PutTeki1_1p(7, (-90), 60, 0, 0)
            End If
            If m_GameTime = 2420 Then
                PutTeki1_1p(8, (-90), 60, 0, 0)
            End If
            If m_GameTime = 2440 Then
                PutTeki1_1p(9, (-90), 60, 0, 0)
            End If
            If m_GameTime = 2460 Then
                PutTeki1_1p(10, (-90), 60, 0, 0)
            End If
            If m_GameTime = 2480 Then
                PutTeki1_1p(11, (Screen_Width + 60), 60, 0, 0)
            End If
            If m_GameTime = 2500 Then
                PutTeki1_1p(12, (Screen_Width + 60), 60, 0, 0)
            End If
            If m_GameTime = 2520 Then
                PutTeki1_1p(13, (Screen_Width + 60), 60, 0, 0)
            End If
            If m_GameTime = 2540 Then
                PutTeki1_1p(14, (Screen_Width + 60), 60, 0, 0)
            End If

            If m_GameTime = 2000 Then
                PutTeki1_1p(136, ((Screen_Width - 30) / 2 - 68), -330, 0, 3)
                PutTeki1_1p(156, ((Screen_Width - 30) / 2 + 68), -330, 0, 3)
            End If
            If m_GameTime = 2050 Then
                PutTeki1_1p(137, ((Screen_Width - 30) / 2 - 68), -330, 0, 3)
                PutTeki1_1p(157, ((Screen_Width - 30) / 2 + 68), -330, 0, 3)
            End If
            If m_GameTime = 2100 Then
                PutTeki1_1p(138, ((Screen_Width - 30) / 2 - 68), -330, 0, 3)
                PutTeki1_1p(158, ((Screen_Width - 30) / 2 + 68), -330, 0, 3)
            End If
            If m_GameTime = 2150 Then
                PutTeki1_1p(139, ((Screen_Width - 30) / 2 - 68), -330, 0, 3)
                PutTeki1_1p(159, ((Screen_Width - 30) / 2 + 68), -330, 0, 3)
            End If
            If m_GameTime = 2200 Then
                PutTeki1_1p(140, ((Screen_Width - 30) / 2 - 68), -330, 0, 3)
                PutTeki1_1p(160, ((Screen_Width - 30) / 2 + 68), -330, 0, 3)
            End If

            ' This shares its tick with the empty 2390 test above. Ids 116 to 120 and 121 to 125
            ' are placed as five left-and-right pairs at 40-tick spacing.
            If m_GameTime = 2390 Then
                PutTeki1_1p(116, (-191), 40, 0, 0)
                ' The outer side spawns start 101 further out than the plain side ones: -191 on
                ' the left, and Screen_Width + 161 on the right (641 when Screen_Width = 480).
                PutTeki1_1p(121, (Screen_Width + 60 + 101), 40, 0, 0)
            End If
            If m_GameTime = 2430 Then
                PutTeki1_1p(117, (-191), 40, 0, 0)
                PutTeki1_1p(122, (Screen_Width + 60 + 101), 40, 0, 0)
            End If
            If m_GameTime = 2470 Then
                PutTeki1_1p(118, (-191), 40, 0, 0)
                PutTeki1_1p(123, (Screen_Width + 60 + 101), 40, 0, 0)
            End If
            If m_GameTime = 2510 Then
                PutTeki1_1p(119, (-191), 40, 0, 0)
                PutTeki1_1p(124, (Screen_Width + 60 + 101), 40, 0, 0)
            End If
            If m_GameTime = 2550 Then
                PutTeki1_1p(120, (-191), 40, 0, 0)
                PutTeki1_1p(125, (Screen_Width + 60 + 101), 40, 0, 0)
            End If

            ' Two separate tests on 2650 both pass, so id 52 at the centre is placed before the
            ' outer pair, ids 50 and 51.
            If m_GameTime = 2650 Then
                PutTeki1_1p(52, ((Screen_Width - 30) / 2), -380, 4, 4)
            End If
            If m_GameTime = 2650 Then
                PutTeki1_1p(50, (-191), 40, 0, 0)
                PutTeki1_1p(51, (Screen_Width + 60 + 101), 40, 0, 0)
            End If

            ' For backs 4 and 5, the 2790 entry here and the 2790 entry in their own block below
            ' land on the same tick, so id 172 comes before ids 40 and 41.
            If m_Back_No = 3 Or m_Back_No = 4 Or m_Back_No = 5 Then
                If m_GameTime = 2790 Then
                    PutTeki1_1p(172, ((Screen_Width - 30) / 2), -380, 0, 6)
                End If
                If m_GameTime = 2820 Then
                    PutTeki1_1p(173, ((Screen_Width - 30) / 2), -380, 0, 6)
                End If
                If m_GameTime = 2850 Then
                    PutTeki1_1p(174, ((Screen_Width - 30) / 2), -380, 0, 6)
                End If
            End If

            ' Each back from 1 to 6 then gets its own variant of the wave built from ids 40 to 43.
            ' The variants differ in timing (2750/2790 or 2760/2810), spread (±130 to ±170),
            ' starting y (-350, -450 or -550) and last argument (4 or 5).
            If m_Back_No = 1 Then
                If m_GameTime = 2760 Then
                    PutTeki1_1p(42, ((Screen_Width - 30) / 2), -350, 0, 4)
                End If
                If m_GameTime = 2810 Then
                    PutTeki1_1p(40, ((Screen_Width - 30) / 2 - 130), -350, 0, 4)
                    PutTeki1_1p(41, ((Screen_Width - 30) / 2 + 130), -350, 0, 4)
                End If
            End If

            If m_Back_No = 2 Then
                If m_GameTime = 2760 Then
                    PutTeki1_1p(40, ((Screen_Width - 30) / 2 - 130), -350, 0, 4)
                    PutTeki1_1p(41, ((Screen_Width - 30) / 2 + 130), -350, 0, 4)
                End If
                If m_GameTime = 2810 Then
                    PutTeki1_1p(42, ((Screen_Width - 30) / 2 - 170), -350, 0, 4)
                    PutTeki1_1p(43, ((Screen_Width - 30) / 2 + 170), -350, 0, 4)
                End If
            End If
            If m_Back_No = 3 Then
                If m_GameTime = 2760 Then
                    PutTeki1_1p(42, ((Screen_Width - 30) / 2), -350, 0, 5)
                End If
                If m_GameTime = 2810 Then
                    PutTeki1_1p(40, ((Screen_Width - 30) / 2 - 140), -450, 0, 5)
                    PutTeki1_1p(41, ((Screen_Width - 30) / 2 + 140), -450, 0, 5)
                End If
            End If
            ' Backs 4 and 5 run identical entries here.
            If m_Back_No = 4 Then
                If m_GameTime = 2750 Then
                    PutTeki1_1p(42, ((Screen_Width - 30) / 2), -550, 0, 5)
                End If
                If m_GameTime = 2790 Then
                    PutTeki1_1p(40, ((Screen_Width - 30) / 2 - 170), -550, 0, 5)
                    PutTeki1_1p(41, ((Screen_Width - 30) / 2 + 170), -550, 0, 5)
                End If
            End If
            If m_Back_No = 5 Then
                If m_GameTime = 2750 Then
                    PutTeki1_1p(42, ((Screen_Width - 30) / 2), -550, 0, 5)
                End If
                If m_GameTime = 2790 Then
                    PutTeki1_1p(40, ((Screen_Width - 30) / 2 - 170), -550, 0, 5)
                    PutTeki1_1p(41, ((Screen_Width - 30) / 2 + 170), -550, 0, 5)
                End If
            End If

            If m_Back_No = 6 Then
                If m_GameTime = 2760 Then
                    PutTeki1_1p(40, ((Screen_Width - 30) / 2 - 130), -450, 0, 5)
                    PutTeki1_1p(41, ((Screen_Width - 30) / 2 + 130), -450, 0, 5)
                End If
                If m_GameTime = 2810 Then
                    PutTeki1_1p(42, ((Screen_Width - 30) / 2 - 170), -450, 0, 5)
                    PutTeki1_1p(43, ((Screen_Width - 30) / 2 + 170), -450, 0, 5)
                End If

            End If
            ' This is placed at 2850 for every back from 1 to 6. For backs 3 to 5 it shares the
            ' tick with id 174 above, which is placed first.
            If m_GameTime = 2850 Then
                PutTeki1_1p(54, ((Screen_Width - 30) / 2), -510, 4, 4)
            End If

            ' This is the last entry of the main timetable, so nothing further is placed for backs
            ' 1 to 6 after tick 3130.
            If m_GameTime = 3130 Then
                PutTeki1_1p(55, ((Screen_Width - 30) / 2), -510, 4, 4)
            End If

        End If

        ' Back 7 runs only this short sequence. It reuses ids 40 to 43 and 54 from the later part
        ' of the main timetable but schedules them earlier, from 1350 to 1450.
        If m_Back_No = 7 Then


            If m_GameTime = 1350 Then
                PutTeki1_1p(40, ((Screen_Width - 30) / 2 - 130), -350, 0, 4)
                PutTeki1_1p(41, ((Screen_Width - 30) / 2 + 130), -350, 0, 4)
            End If
            If m_GameTime = 1400 Then
                PutTeki1_1p(42, ((Screen_Width - 30) / 2 - 170), -350, 0, 4)
                PutTeki1_1p(43, ((Screen_Width - 30) / 2 + 170), -350, 0, 4)
            End If

            ' This uses the same id, x, y and trailing arguments as the 2850 entry for backs 1 to
            ' 6.
            If m_GameTime = 1450 Then
                PutTeki1_1p(54, ((Screen_Width - 30) / 2), -510, 4, 4)
            End If
        End If

    End Sub
End Class
