' Launches player shots in timed fans, then steers and moves every active shot slot and flags the
' enemies and shield parts that each shot overlaps. A step counter, gated by
' ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft, passes batches of slot indices to PutJiki1_1Shot1_1_3Wt1_1:
' three per batch when m_Jiki_No is 1 or 2, five when it is 3. Each active slot then gets a
' heading from its position in its batch and from whether m_Back_No is odd or even. Types 2 and 3
' also grow in size and spend part of a repeating timer homing on a fixed point above the screen.
' Each shot then moves 32 pixels along its heading, is parked once far off screen, and sets
' BonBon, Stb and shield bonbon flags in the shared arrays.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each call runs two phases in a fixed order. A launch phase runs first, so a slot handed to
    ''' PutJiki1_1Shot1_1_3Wt1_1 in this call is already stepped, moved and tested in the same call.
    ''' The pattern comes from m_Jiki_No, which must be 1, 2 or 3. The spread comes from m_Back_No,
    ''' which must be 1 to 10. Screen_Width and Screen_Height bound both the steering target and the
    ''' removal test.
    ''' </summary>
    Private Sub MoveJiki1_1Shot1_1_3Wt1_1()

        ' Only launching is gated by this flag. The loop over the slots below runs on every call,
        ' so shots already in flight keep moving and hitting after the flag is cleared. The step
        ' counter simply stops where it is and resumes from that value.
        If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft = 1 Then
            ' The step counter drives the launch timing. Odd steps 1, 3, ..., 31 launch a batch
            ' and even steps launch nothing. Reaching 32 sets the counter back to 0, so the next
            ' call is step 1 again. One full cycle is 32 calls with 16 launches.
            ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St + 1
            ' Types 1 and 2 use three slots per odd step s, starting at slot 3 * (s - 1) / 2. For
            ' example, step 5 uses slots 6, 7 and 8, and step 31 uses 45, 46 and 47. Only slots 0
            ' to 47 are ever launched for these types.
            If m_Jiki_No = 1 Or m_Jiki_No = 2 Then
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 1 Then
                    PutJiki1_1Shot1_1_3Wt1_1(0)
                    PutJiki1_1Shot1_1_3Wt1_1(1)
                    PutJiki1_1Shot1_1_3Wt1_1(2)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 3 Then
                    PutJiki1_1Shot1_1_3Wt1_1(3)
                    PutJiki1_1Shot1_1_3Wt1_1(4)
                    PutJiki1_1Shot1_1_3Wt1_1(5)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 5 Then
                    PutJiki1_1Shot1_1_3Wt1_1(6)
                    PutJiki1_1Shot1_1_3Wt1_1(7)
                    PutJiki1_1Shot1_1_3Wt1_1(8)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 7 Then
                    PutJiki1_1Shot1_1_3Wt1_1(9)
                    PutJiki1_1Shot1_1_3Wt1_1(10)
                    PutJiki1_1Shot1_1_3Wt1_1(11)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 9 Then
                    PutJiki1_1Shot1_1_3Wt1_1(12)
                    PutJiki1_1Shot1_1_3Wt1_1(13)
                    PutJiki1_1Shot1_1_3Wt1_1(14)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 11 Then
                    PutJiki1_1Shot1_1_3Wt1_1(15)
                    PutJiki1_1Shot1_1_3Wt1_1(16)
                    PutJiki1_1Shot1_1_3Wt1_1(17)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 13 Then
                    PutJiki1_1Shot1_1_3Wt1_1(18)
                    PutJiki1_1Shot1_1_3Wt1_1(19)
                    PutJiki1_1Shot1_1_3Wt1_1(20)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 15 Then
                    PutJiki1_1Shot1_1_3Wt1_1(21)
                    PutJiki1_1Shot1_1_3Wt1_1(22)
                    PutJiki1_1Shot1_1_3Wt1_1(23)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 17 Then
                    PutJiki1_1Shot1_1_3Wt1_1(24)
                    PutJiki1_1Shot1_1_3Wt1_1(25)
                    PutJiki1_1Shot1_1_3Wt1_1(26)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 19 Then
                    PutJiki1_1Shot1_1_3Wt1_1(27)
                    PutJiki1_1Shot1_1_3Wt1_1(28)
                    PutJiki1_1Shot1_1_3Wt1_1(29)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 21 Then
                    PutJiki1_1Shot1_1_3Wt1_1(30)
                    PutJiki1_1Shot1_1_3Wt1_1(31)
                    PutJiki1_1Shot1_1_3Wt1_1(32)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 23 Then
                    PutJiki1_1Shot1_1_3Wt1_1(33)
                    PutJiki1_1Shot1_1_3Wt1_1(34)
                    PutJiki1_1Shot1_1_3Wt1_1(35)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 25 Then
                    PutJiki1_1Shot1_1_3Wt1_1(36)
                    PutJiki1_1Shot1_1_3Wt1_1(37)
                    PutJiki1_1Shot1_1_3Wt1_1(38)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 27 Then
                    PutJiki1_1Shot1_1_3Wt1_1(39)
                    PutJiki1_1Shot1_1_3Wt1_1(40)
                    PutJiki1_1Shot1_1_3Wt1_1(41)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 29 Then
                    PutJiki1_1Shot1_1_3Wt1_1(42)
                    PutJiki1_1Shot1_1_3Wt1_1(43)
                    PutJiki1_1Shot1_1_3Wt1_1(44)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 31 Then
                    PutJiki1_1Shot1_1_3Wt1_1(45)
                    PutJiki1_1Shot1_1_3Wt1_1(46)
                    PutJiki1_1Shot1_1_3Wt1_1(47)
                End If
                ' Using >= rather than = also pulls any value above 32 back to 0. The type 3
                ' branch below carries its own copy of this reset.
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 32 Then
                    ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 0
                End If
            End If
            ' Type 3 uses five slots per odd step, starting at slot 5 * (s - 1) / 2. Step 1 uses
            ' slots 0 to 4, and step 31 uses slots 75 to 79, so a full cycle uses all 80 slots.
            If m_Jiki_No = 3 Then
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 1 Then
                    PutJiki1_1Shot1_1_3Wt1_1(0)
                    PutJiki1_1Shot1_1_3Wt1_1(1)
                    PutJiki1_1Shot1_1_3Wt1_1(2)
                    PutJiki1_1Shot1_1_3Wt1_1(3)
                    PutJiki1_1Shot1_1_3Wt1_1(4)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 3 Then
                    PutJiki1_1Shot1_1_3Wt1_1(5)
                    PutJiki1_1Shot1_1_3Wt1_1(6)
                    PutJiki1_1Shot1_1_3Wt1_1(7)
                    PutJiki1_1Shot1_1_3Wt1_1(8)
                    PutJiki1_1Shot1_1_3Wt1_1(9)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 5 Then
                    PutJiki1_1Shot1_1_3Wt1_1(10)
                    PutJiki1_1Shot1_1_3Wt1_1(11)
                    PutJiki1_1Shot1_1_3Wt1_1(12)
                    PutJiki1_1Shot1_1_3Wt1_1(13)
                    PutJiki1_1Shot1_1_3Wt1_1(14)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 7 Then
                    PutJiki1_1Shot1_1_3Wt1_1(15)
                    PutJiki1_1Shot1_1_3Wt1_1(16)
                    PutJiki1_1Shot1_1_3Wt1_1(17)
                    PutJiki1_1Shot1_1_3Wt1_1(18)
                    PutJiki1_1Shot1_1_3Wt1_1(19)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 9 Then
                    PutJiki1_1Shot1_1_3Wt1_1(20)
                    PutJiki1_1Shot1_1_3Wt1_1(21)
                    PutJiki1_1Shot1_1_3Wt1_1(22)
                    PutJiki1_1Shot1_1_3Wt1_1(23)
                    PutJiki1_1Shot1_1_3Wt1_1(24)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 11 Then
                    PutJiki1_1Shot1_1_3Wt1_1(25)
                    PutJiki1_1Shot1_1_3Wt1_1(26)
                    PutJiki1_1Shot1_1_3Wt1_1(27)
                    PutJiki1_1Shot1_1_3Wt1_1(28)
                    PutJiki1_1Shot1_1_3Wt1_1(29)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 13 Then
                    PutJiki1_1Shot1_1_3Wt1_1(30)
                    PutJiki1_1Shot1_1_3Wt1_1(31)
                    PutJiki1_1Shot1_1_3Wt1_1(32)
                    PutJiki1_1Shot1_1_3Wt1_1(33)
                    PutJiki1_1Shot1_1_3Wt1_1(34)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 15 Then
                    PutJiki1_1Shot1_1_3Wt1_1(35)
                    PutJiki1_1Shot1_1_3Wt1_1(36)
                    PutJiki1_1Shot1_1_3Wt1_1(37)
                    PutJiki1_1Shot1_1_3Wt1_1(38)
                    PutJiki1_1Shot1_1_3Wt1_1(39)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 17 Then
                    PutJiki1_1Shot1_1_3Wt1_1(40)
                    PutJiki1_1Shot1_1_3Wt1_1(41)
                    PutJiki1_1Shot1_1_3Wt1_1(42)
                    PutJiki1_1Shot1_1_3Wt1_1(43)
                    PutJiki1_1Shot1_1_3Wt1_1(44)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 19 Then
                    PutJiki1_1Shot1_1_3Wt1_1(45)
                    PutJiki1_1Shot1_1_3Wt1_1(46)
                    PutJiki1_1Shot1_1_3Wt1_1(47)
                    PutJiki1_1Shot1_1_3Wt1_1(48)
                    PutJiki1_1Shot1_1_3Wt1_1(49)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 21 Then
                    PutJiki1_1Shot1_1_3Wt1_1(50)
                    PutJiki1_1Shot1_1_3Wt1_1(51)
                    PutJiki1_1Shot1_1_3Wt1_1(52)
                    PutJiki1_1Shot1_1_3Wt1_1(53)
                    PutJiki1_1Shot1_1_3Wt1_1(54)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 23 Then
                    PutJiki1_1Shot1_1_3Wt1_1(55)
                    PutJiki1_1Shot1_1_3Wt1_1(56)
                    PutJiki1_1Shot1_1_3Wt1_1(57)
                    PutJiki1_1Shot1_1_3Wt1_1(58)
                    PutJiki1_1Shot1_1_3Wt1_1(59)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 25 Then
                    PutJiki1_1Shot1_1_3Wt1_1(60)
                    PutJiki1_1Shot1_1_3Wt1_1(61)
                    PutJiki1_1Shot1_1_3Wt1_1(62)
                    PutJiki1_1Shot1_1_3Wt1_1(63)
                    PutJiki1_1Shot1_1_3Wt1_1(64)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 27 Then
                    PutJiki1_1Shot1_1_3Wt1_1(65)
                    PutJiki1_1Shot1_1_3Wt1_1(66)
                    PutJiki1_1Shot1_1_3Wt1_1(67)
                    PutJiki1_1Shot1_1_3Wt1_1(68)
                    PutJiki1_1Shot1_1_3Wt1_1(69)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 29 Then
                    PutJiki1_1Shot1_1_3Wt1_1(70)
                    PutJiki1_1Shot1_1_3Wt1_1(71)
                    PutJiki1_1Shot1_1_3Wt1_1(72)
                    PutJiki1_1Shot1_1_3Wt1_1(73)
                    PutJiki1_1Shot1_1_3Wt1_1(74)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 31 Then
                    PutJiki1_1Shot1_1_3Wt1_1(75)
                    PutJiki1_1Shot1_1_3Wt1_1(76)
                    PutJiki1_1Shot1_1_3Wt1_1(77)
                    PutJiki1_1Shot1_1_3Wt1_1(78)
                    PutJiki1_1Shot1_1_3Wt1_1(79)
                End If
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St >= 32 Then
                    ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 0
                End If
            End If
        End If

        ' The loop always covers 80 slots, whatever the type, so the slot arrays must hold at
        ' least indices 0 to 79. Stb also needs that many rows.
        For i As Integer = 0 To 79
            ' Only slots flagged 1 are updated. Inactive slots keep their parked position and
            ' their counters until they are launched again.
            If ch_Jiki1_1_Shot1_1_3Wt1_1_Active(i) = 1 Then

                ' Type 1 sets its heading from the slot number alone, on every call. If m_Back_No
                ' is outside 1 to 10, neither branch runs and Dr keeps whatever value it already
                ' held.
                If m_Jiki_No = 1 Then

                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                        ' Pi3_2 is 3π/2, where Cos is 0 and Sin is -1, so a shot at
                        ' this angle moves 32 pixels up per call. In each group of three the
                        ' middle slot (where 1 - i is 0) gets exactly 3π/2, and the outer two are
                        ' offset by -60 and +60 radians. Example: i = 0 gives 3π/2 - 60 and i = 2
                        ' gives 3π/2 + 60. The angle is rewritten on every call, so type 1 shots
                        ' never steer.
                        If i >= 0 And i <= 2 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((60) * (1 - i))
                        If i >= 3 And i <= 5 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((60) * (4 - i))
                        If i >= 6 And i <= 8 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((60) * (7 - i))
                        If i >= 9 And i <= 11 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((60) * (10 - i))
                        If i >= 12 And i <= 14 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((60) * (13 - i))
                        If i >= 15 And i <= 17 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((60) * (16 - i))
                        If i >= 18 And i <= 20 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((60) * (19 - i))
                        If i >= 21 And i <= 23 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((60) * (22 - i))
                        If i >= 24 And i <= 26 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((60) * (25 - i))
                        If i >= 27 And i <= 29 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((60) * (28 - i))
                        If i >= 30 And i <= 32 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((60) * (31 - i))
                        If i >= 33 And i <= 35 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((60) * (34 - i))
                        If i >= 36 And i <= 38 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((60) * (37 - i))
                        If i >= 39 And i <= 41 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((60) * (40 - i))
                        If i >= 42 And i <= 44 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((60) * (43 - i))
                        If i >= 45 And i <= 47 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((60) * (46 - i))
                    End If
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                        ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) += 1
                        ' With an even m_Back_No, the fan offset is 100 instead of 60 and the
                        ' middle slot of each group still points straight up. For example, slot 3
                        ' gets Pi3_2 - 100 and slot 5 gets Pi3_2 + 100.
                        If i >= 0 And i <= 2 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (1 - i))
                        If i >= 3 And i <= 5 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (4 - i))
                        If i >= 6 And i <= 8 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (7 - i))
                        If i >= 9 And i <= 11 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (10 - i))
                        If i >= 12 And i <= 14 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (13 - i))
                        If i >= 15 And i <= 17 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (16 - i))
                        If i >= 18 And i <= 20 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (19 - i))
                        If i >= 21 And i <= 23 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (22 - i))
                        If i >= 24 And i <= 26 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (25 - i))
                        If i >= 27 And i <= 29 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (28 - i))
                        If i >= 30 And i <= 32 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (31 - i))
                        If i >= 33 And i <= 35 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (34 - i))
                        If i >= 36 And i <= 38 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (37 - i))
                        If i >= 39 And i <= 41 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (40 - i))
                        If i >= 42 And i <= 44 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (43 - i))
                        If i >= 45 And i <= 47 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (46 - i))
                    End If

                End If

                ' Szt counts this shot's calls for size growth. Sz gains 1 on each of Szt's values
                ' 1 to 32. When Szt reaches 33 it is pinned at 34, and each later call takes it to
                ' 35 and back to 34, so Sz stops growing. For example, an Sz that starts at 0 ends
                ' at 32. Nothing in this method lowers Szt below 33 again.
                If m_Jiki_No = 2 Then
                    ch_Jiki1_1_Shot1_1_3Wt1_1_Szt(i) += 1
                    If ch_Jiki1_1_Shot1_1_3Wt1_1_Szt(i) >= 1 And ch_Jiki1_1_Shot1_1_3Wt1_1_Szt(i) <= 32 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Sz(i) += 1
                    If ch_Jiki1_1_Shot1_1_3Wt1_1_Szt(i) >= 33 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Szt(i) = 34
                    ' Drt runs a 61-call cycle. At 1 to 5 it holds the fixed fan heading, and at 6
                    ' to 40 it homes on the target above the screen. At 41 to 60 neither range
                    ' matches, so Dr keeps the last homed angle and the shot flies straight. For
                    ' example, at Drt = 41 the shot keeps the heading computed at Drt = 40.
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                        ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) += 1
                        If ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) <= 5 Then
                            ' Type 2 fans at 40 per slot away from the middle slot of each group
                            ' of three. All five fan calls write the same value, so the shot holds
                            ' that heading for five moves.
                            If i >= 0 And i <= 2 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (1 - i))
                            If i >= 3 And i <= 5 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (4 - i))
                            If i >= 6 And i <= 8 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (7 - i))
                            If i >= 9 And i <= 11 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (10 - i))
                            If i >= 12 And i <= 14 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (13 - i))
                            If i >= 15 And i <= 17 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (16 - i))
                            If i >= 18 And i <= 20 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (19 - i))
                            If i >= 21 And i <= 23 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (22 - i))
                            If i >= 24 And i <= 26 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (25 - i))
                            If i >= 27 And i <= 29 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (28 - i))
                            If i >= 30 And i <= 32 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (31 - i))
                            If i >= 33 And i <= 35 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (34 - i))
                            If i >= 36 And i <= 38 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (37 - i))
                            If i >= 39 And i <= 41 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (40 - i))
                            If i >= 42 And i <= 44 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (43 - i))
                            If i >= 45 And i <= 47 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (46 - i))
                        End If
                        ' Call counts 6 to 40 of each Drt cycle steer the shot toward a point 1000
                        ' pixels above the top edge at x = Screen_Width / 2. Adding 15 to Px and Py takes
                        ' the centre of the shot's 30-pixel hit box. Adding Math.PI to Atan2 of
                        ' (shot minus target) turns that into the direction from the shot to the
                        ' target. Example: a shot centred at x = Screen_Width / 2 gives dx = 0 and dy > 0,
                        ' so Atan2 = π/2 and Dr = 3π/2, straight up.
                        If ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) >= 6 And ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) <= 40 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Math.PI + Math.Atan2(ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) + 15 - (-1000), ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 15 - (Screen_Width / 2))
                        ' The reset runs after the range checks, so the call that reaches 61
                        ' leaves Dr as it was. The next call sees Drt = 1 and restores the fan
                        ' heading, sending the shot back onto its launch direction before homing
                        ' again.
                        If ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) >= 61 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) = 0
                    End If
                    ' Even backgrounds run the same 61-call cycle and use the same homing target.
                    ' Only the fan offset is wider, at 100.
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                        ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) += 1
                        If ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) <= 5 Then
                            If i >= 0 And i <= 2 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (1 - i))
                            If i >= 3 And i <= 5 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (4 - i))
                            If i >= 6 And i <= 8 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (7 - i))
                            If i >= 9 And i <= 11 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (10 - i))
                            If i >= 12 And i <= 14 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (13 - i))
                            If i >= 15 And i <= 17 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (16 - i))
                            If i >= 18 And i <= 20 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (19 - i))
                            If i >= 21 And i <= 23 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (22 - i))
                            If i >= 24 And i <= 26 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (25 - i))
                            If i >= 27 And i <= 29 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (28 - i))
                            If i >= 30 And i <= 32 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (31 - i))
                            If i >= 33 And i <= 35 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (34 - i))
                            If i >= 36 And i <= 38 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (37 - i))
                            If i >= 39 And i <= 41 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (40 - i))
                            If i >= 42 And i <= 44 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (43 - i))
                            If i >= 45 And i <= 47 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (46 - i))
                        End If
                        ' For any shot whose Py is above -1015, the first Atan2 argument is
                        ' positive, so Atan2 lies between 0 and π and Dr lies between π and 2π.
                        ' Sin of Dr is then negative, so a homing shot always moves upward while
                        ' it bends toward the centre line.
                        If ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) >= 6 And ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) <= 40 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Math.PI + Math.Atan2(ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) + 15 - (-1000), ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 15 - (Screen_Width / 2))
                        If ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) >= 61 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) = 0
                    End If

                End If

                ' Type 3 repeats type 2's size growth and Drt cycle, but its fans hold five slots
                ' centred on the third slot of each group. For example, in group 5 to 9, slot 7
                ' gets Pi3_2, slot 5 gets Pi3_2 - 80 and slot 9 gets Pi3_2 + 80.
                If m_Jiki_No = 3 Then
                    ch_Jiki1_1_Shot1_1_3Wt1_1_Szt(i) += 1
                    If ch_Jiki1_1_Shot1_1_3Wt1_1_Szt(i) >= 1 And ch_Jiki1_1_Shot1_1_3Wt1_1_Szt(i) <= 32 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Sz(i) += 1
                    If ch_Jiki1_1_Shot1_1_3Wt1_1_Szt(i) >= 33 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Szt(i) = 34
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                        ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) += 1
                        If ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) <= 5 Then
                            If i >= 0 And i <= 4 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (2 - i))
                            If i >= 5 And i <= 9 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (7 - i))
                            If i >= 10 And i <= 14 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (12 - i))
                            If i >= 15 And i <= 19 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (17 - i))
                            If i >= 20 And i <= 24 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (22 - i))
                            If i >= 25 And i <= 29 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (27 - i))
                            If i >= 30 And i <= 34 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (32 - i))
                            If i >= 35 And i <= 39 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (37 - i))
                            If i >= 40 And i <= 44 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (42 - i))
                            If i >= 45 And i <= 49 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (47 - i))
                            If i >= 50 And i <= 54 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (52 - i))
                            If i >= 55 And i <= 59 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (57 - i))
                            If i >= 60 And i <= 64 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (62 - i))
                            If i >= 65 And i <= 69 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (67 - i))
                            If i >= 70 And i <= 74 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (72 - i))
                            If i >= 75 And i <= 79 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((40) * (77 - i))
                        End If
                        If ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) >= 6 And ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) <= 40 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Math.PI + Math.Atan2(ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) + 15 - (-1000), ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 15 - (Screen_Width / 2))
                        If ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) >= 61 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) = 0
                    End If
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                        ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) += 1
                        If ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) <= 5 Then
                            ' With the wider offset the outer pair moves by 200. For example, slot
                            ' 0 gets Pi3_2 - 200 and slot 4 gets Pi3_2 + 200.
                            If i >= 0 And i <= 4 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (2 - i))
                            If i >= 5 And i <= 9 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (7 - i))
                            If i >= 10 And i <= 14 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (12 - i))
                            If i >= 15 And i <= 19 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (17 - i))
                            If i >= 20 And i <= 24 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (22 - i))
                            If i >= 25 And i <= 29 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (27 - i))
                            If i >= 30 And i <= 34 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (32 - i))
                            If i >= 35 And i <= 39 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (37 - i))
                            If i >= 40 And i <= 44 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (42 - i))
                            If i >= 45 And i <= 49 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (47 - i))
                            If i >= 50 And i <= 54 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (52 - i))
                            If i >= 55 And i <= 59 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (57 - i))
                            If i >= 60 And i <= 64 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (62 - i))
                            If i >= 65 And i <= 69 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (67 - i))
                            If i >= 70 And i <= 74 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (72 - i))
                            If i >= 75 And i <= 79 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Pi3_2 - ((100) * (77 - i))
                        End If
                        If ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) >= 6 And ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) <= 40 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = Math.PI + Math.Atan2(ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) + 15 - (-1000), ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 15 - (Screen_Width / 2))
                        If ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) >= 61 Then ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) = 0
                    End If
                End If

                ' Both step lengths are rewritten on every call, so any value stored elsewhere in
                ' Dx or Dy has no effect on this move. The shot always travels 32 pixels per call.
                ch_Jiki1_1_Shot1_1_3Wt1_1_Dx(i) = 32
                ch_Jiki1_1_Shot1_1_3Wt1_1_Dy(i) = 32

                ' Cos and Sin split the 32-pixel step across x and y, and a negative Sin decreases
                ' Py, which moves the shot up. For example, a homing shot whose centre is 500
                ' pixels left of Screen_Width / 2 and at y = 0 gives Atan2(1000, -500) of about
                ' 2.034, so Dr is about 5.176. Px then grows by about 14.3 and Py falls by about
                ' 28.6.
                ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) += ch_Jiki1_1_Shot1_1_3Wt1_1_Dx(i) * Math.Cos(ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i))
                ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) += ch_Jiki1_1_Shot1_1_3Wt1_1_Dy(i) * Math.Sin(ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i))

                ' A shot is removed only well outside the playfield: 240 pixels beyond either side
                ' of the 0 to Screen_Width range, or 100 beyond the top or Screen_Height.
                If ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) <= -240 Or ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) >= Screen_Width + 240 Or ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) <= -100 Or ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) >= Screen_Height + 100 Then
                    ' The shot is parked far outside every range tested below and its flag is
                    ' cleared. The rest of this iteration still runs at the parked position,
                    ' because the collision loops do not check Active.
                    ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) = -5550
                    ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) = -5550
                    ch_Jiki1_1_Shot1_1_3Wt1_1_Active(i) = 0
                End If

                '-----------------------------------------------------------------------------
                'BONBONとの当たり判定
                For i1 As Integer = 0 To ch_Teki1_1_MAX
                    ' The overlap tests use inclusive bounds, so boxes that only touch still count
                    ' as a hit. For example, a shot at Px = 100 against an enemy at Px = 130
                    ' passes both x tests, since 130 >= 130 and 100 <= 160.
                    If i1 >= 0 And i1 <= 54 Then
                        ' Enemies 0 to 54 are hit only while their y lies between 190 and Screen_Height
                        ' minus 160. The shot's 30 × 30 box is tested against a 30-wide, 60-tall enemy
                        ' box. The shot stays active, so it passes through and can hit more enemies.
                        If ch_Teki1_1_Py(i1) >= 190 And ch_Teki1_1_Py(i1) <= Screen_Height - 160 And (ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 30 >= ch_Teki1_1_Px(i1) And ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) <= ch_Teki1_1_Px(i1) + 30 And ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) + 30 >= ch_Teki1_1_Py(i1) And ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) <= ch_Teki1_1_Py(i1) + 60) Then
                            ' With m_Laser_On at 0, any enemy from 0 to 54 is flagged. With
                            ' m_Laser_On at 1, only enemies 31 to 36 are flagged, and any other
                            ' value flags none. Stb(i, i1) is set to 1 for every overlapping pair
                            ' either way.
                            If m_Laser_On = 0 Then ch_Teki1_1_BonBon(i1) = 1
                            If m_Laser_On = 1 Then If i1 >= 31 And i1 <= 36 Then ch_Teki1_1_BonBon(i1) = 1
                            ch_Jiki1_1_Shot1_1_3Wt1_1_Stb(i, i1) = 1
                        End If
                    End If

                    'ROCK ROCK
                    If i1 = 55 Then
                        ' Enemy 55 has no lower limit on its y beyond 190. Any overlap uses up the
                        ' shot, but BonBon is set only with the laser off, m_Back_No in 1 to 10
                        ' and m_GameTime at least 3800. For example, at m_GameTime 3799 the shot
                        ' is spent while the enemy stays unflagged.
                        If ch_Teki1_1_Py(i1) >= 190 And ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 30 >= ch_Teki1_1_Px(i1) And ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) <= ch_Teki1_1_Px(i1) + 30 And ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) + 30 >= ch_Teki1_1_Py(i1) And ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) <= ch_Teki1_1_Py(i1) + 60 Then
                            If m_Laser_On = 0 Then If m_Back_No >= 1 And m_Back_No <= 10 Then If m_GameTime >= 3800 Then ch_Teki1_1_BonBon(i1) = 1
                            ' Clearing Active does not end the i1 loop. Later enemies and both
                            ' shield sets are still tested at this position in the same call, so
                            ' one shot can flag several targets before it disappears.
                            ch_Jiki1_1_Shot1_1_3Wt1_1_Active(i) = 0
                            ch_Jiki1_1_Shot1_1_3Wt1_1_Stb(i, i1) = 1
                        End If
                    End If

                    ' Enemies from 56 up to ch_Teki1_1_MAX are flagged on any overlap in their y
                    ' range and use up the shot. If ch_Teki1_1_MAX is below 56, this block never
                    ' runs.
                    If i1 >= 56 And i1 <= ch_Teki1_1_MAX Then
                        If ch_Teki1_1_Py(i1) >= 190 And ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 30 >= ch_Teki1_1_Px(i1) And ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) <= ch_Teki1_1_Px(i1) + 30 And ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) + 30 >= ch_Teki1_1_Py(i1) And ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) <= ch_Teki1_1_Py(i1) + 60 Then
                            ch_Teki1_1_BonBon(i1) = 1
                            ch_Jiki1_1_Shot1_1_3Wt1_1_Active(i) = 0
                            ch_Jiki1_1_Shot1_1_3Wt1_1_Stb(i, i1) = 1
                        End If
                    End If
                Next i1

                '-----------------------------------------------------------------------------
                '-----------------------------------------------------------------------------
                'KYUBAN KANGO TEKI No.1 シールド
                For i1 As Integer = 0 To ch_Teki1_1_MAX
                    For i2 As Integer = 0 To 16
                        ' Each enemy has 17 shield parts in this set. A part is tested only when
                        ' its y is at least Screen_Height - 500, and its box reaches 10 pixels left of its
                        ' x and 40 pixels down. Shield hits mark the part but never consume the
                        ' shot.
                        If ch_Teki1_1_M_Val1_1_0_y(i1, i2) >= Screen_Height - 500 And ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 30 >= ch_Teki1_1_M_Val1_1_0_x(i1, i2) - 10 And ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) <= ch_Teki1_1_M_Val1_1_0_x(i1, i2) + 30 And ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) + 30 >= ch_Teki1_1_M_Val1_1_0_y(i1, i2) And ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) <= ch_Teki1_1_M_Val1_1_0_y(i1, i2) + 40 Then
                            ch_Teki1_1_M_Val1_1_0_bonbon(i1, i2) = 1
                        End If
                    Next i2
                Next i1
                '-----------------------------------------------------------------------------
                '-----------------------------------------------------------------------------
                'KYUBAN KANGO TEKI No.2 シールド
                For i1 As Integer = 0 To ch_Teki1_1_MAX
                    For i2 As Integer = 0 To 16
                        ' The second shield set uses the same bounds as the first. Both sets are
                        ' scanned for every active shot, so one shot can mark parts in both sets
                        ' in one call.
                        If ch_Teki1_1_M_Val1_1_1_y(i1, i2) >= Screen_Height - 500 And ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) + 30 >= ch_Teki1_1_M_Val1_1_1_x(i1, i2) - 10 And ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) <= ch_Teki1_1_M_Val1_1_1_x(i1, i2) + 30 And ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) + 30 >= ch_Teki1_1_M_Val1_1_1_y(i1, i2) And ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) <= ch_Teki1_1_M_Val1_1_1_y(i1, i2) + 40 Then
                            ch_Teki1_1_M_Val1_1_1_bonbon(i1, i2) = 1
                        End If
                    Next i2
                Next i1

            End If
        Next i

    End Sub

End Class
