' Advances one step of a player shot pattern kept in parallel arrays of 80 slots, with shared
' counters that carry over between calls. While the fire flag ch_Jbk1_3_Shot1_1_3Wt1_2_Py_Ft is 1,
' a step counter passes groups of slot indices to PutJbk1_3Shot1_1_3Wt1_2 on odd steps: three per
' group for m_Jiki_No 2 or 3, five per group for 30. Each active slot then gets a heading chosen
' by m_Jiki_No and by whether m_Back_No is in 2, 4, 6, 8 or in 1, 3, 5, 7, 9, 10. That heading is
' either a fixed fan around Pi3_2 or, for 2 and 30, a timed cycle that fans out and then steers
' toward (Screen_Width / 2, -1000). The slot moves 32 units, is parked and cleared when it leaves
' a margin around the screen, and is box-tested against every enemy and both enemy missile arrays
' to set their BonBon flags and the per-pair Stb mark.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "メインルーチン -------------------------------------------------------------"


    'Jbk1_3_Shot1_1_3 1_2ルーチン
    Private Sub MoveJbk1_3Shot1_1_3Wt1_2()

        '1,2列画像の位置を決める
        If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_Ft = 1 Then
            ' Py_St is the burst clock and gains one per call while the fire flag is 1. Only odd
            ' values from 1 to 31 fire a group, so there are 16 bursts every 32 calls, with one
            ' idle call between bursts.
            ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St += 1
            ' For m_Jiki_No 2 or 3, step 2k+1 hands over indices 3k to 3k+2. For example, step 7
            ' gives k = 3, which hands over 9, 10 and 11. The 16 bursts cover slots 0 to 47 only.
            If m_Jiki_No = 2 Or m_Jiki_No = 3 Then
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 1 Then
                    ' The triples passed together (0-2, 3-5 and so on) are the same triples the
                    ' movement code below uses to give left, middle and right fan headings.
                    PutJbk1_3Shot1_1_3Wt1_2(0) : PutJbk1_3Shot1_1_3Wt1_2(1) : PutJbk1_3Shot1_1_3Wt1_2(2)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 3 Then
                    PutJbk1_3Shot1_1_3Wt1_2(3) : PutJbk1_3Shot1_1_3Wt1_2(4) : PutJbk1_3Shot1_1_3Wt1_2(5)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 5 Then
                    PutJbk1_3Shot1_1_3Wt1_2(6) : PutJbk1_3Shot1_1_3Wt1_2(7) : PutJbk1_3Shot1_1_3Wt1_2(8)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 7 Then
                    PutJbk1_3Shot1_1_3Wt1_2(9) : PutJbk1_3Shot1_1_3Wt1_2(10) : PutJbk1_3Shot1_1_3Wt1_2(11)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 9 Then
                    PutJbk1_3Shot1_1_3Wt1_2(12) : PutJbk1_3Shot1_1_3Wt1_2(13) : PutJbk1_3Shot1_1_3Wt1_2(14)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 11 Then
                    PutJbk1_3Shot1_1_3Wt1_2(15) : PutJbk1_3Shot1_1_3Wt1_2(16) : PutJbk1_3Shot1_1_3Wt1_2(17)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 13 Then
                    PutJbk1_3Shot1_1_3Wt1_2(18) : PutJbk1_3Shot1_1_3Wt1_2(19) : PutJbk1_3Shot1_1_3Wt1_2(20)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 15 Then
                    PutJbk1_3Shot1_1_3Wt1_2(21) : PutJbk1_3Shot1_1_3Wt1_2(22) : PutJbk1_3Shot1_1_3Wt1_2(23)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 17 Then
                    PutJbk1_3Shot1_1_3Wt1_2(24) : PutJbk1_3Shot1_1_3Wt1_2(25) : PutJbk1_3Shot1_1_3Wt1_2(26)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 19 Then
                    PutJbk1_3Shot1_1_3Wt1_2(27) : PutJbk1_3Shot1_1_3Wt1_2(28) : PutJbk1_3Shot1_1_3Wt1_2(29)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 21 Then
                    PutJbk1_3Shot1_1_3Wt1_2(30) : PutJbk1_3Shot1_1_3Wt1_2(31) : PutJbk1_3Shot1_1_3Wt1_2(32)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 23 Then
                    PutJbk1_3Shot1_1_3Wt1_2(33) : PutJbk1_3Shot1_1_3Wt1_2(34) : PutJbk1_3Shot1_1_3Wt1_2(35)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 25 Then
                    PutJbk1_3Shot1_1_3Wt1_2(36) : PutJbk1_3Shot1_1_3Wt1_2(37) : PutJbk1_3Shot1_1_3Wt1_2(38)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 27 Then
                    PutJbk1_3Shot1_1_3Wt1_2(39) : PutJbk1_3Shot1_1_3Wt1_2(40) : PutJbk1_3Shot1_1_3Wt1_2(41)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 29 Then
                    PutJbk1_3Shot1_1_3Wt1_2(42) : PutJbk1_3Shot1_1_3Wt1_2(43) : PutJbk1_3Shot1_1_3Wt1_2(44)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 31 Then
                    PutJbk1_3Shot1_1_3Wt1_2(45) : PutJbk1_3Shot1_1_3Wt1_2(46) : PutJbk1_3Shot1_1_3Wt1_2(47)
                End If
                ' Py_St reaches 32 on the call after the burst at 31 and is set back to 0. The
                ' next call then makes it 1 and restarts at indices 0, 1, 2, so the cycle is 32
                ' calls long. The reset happens only inside the Jiki 2/3 and Jiki 30 branches.
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St >= 32 Then
                    ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 0
                End If
            End If
            ' For m_Jiki_No 30, step 2k+1 hands over indices 5k to 5k+4. For example, step 9 gives
            ' k = 4, which hands over 20 to 24. The 16 bursts of five fill all 80 slots that the
            ' main loop scans.
            If m_Jiki_No = 30 Then
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 1 Then
                    PutJbk1_3Shot1_1_3Wt1_2(0) : PutJbk1_3Shot1_1_3Wt1_2(1) : PutJbk1_3Shot1_1_3Wt1_2(2) : PutJbk1_3Shot1_1_3Wt1_2(3) : PutJbk1_3Shot1_1_3Wt1_2(4)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 3 Then
                    PutJbk1_3Shot1_1_3Wt1_2(5) : PutJbk1_3Shot1_1_3Wt1_2(6) : PutJbk1_3Shot1_1_3Wt1_2(7) : PutJbk1_3Shot1_1_3Wt1_2(8) : PutJbk1_3Shot1_1_3Wt1_2(9)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 5 Then
                    PutJbk1_3Shot1_1_3Wt1_2(10) : PutJbk1_3Shot1_1_3Wt1_2(11) : PutJbk1_3Shot1_1_3Wt1_2(12) : PutJbk1_3Shot1_1_3Wt1_2(13) : PutJbk1_3Shot1_1_3Wt1_2(14)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 7 Then
                    PutJbk1_3Shot1_1_3Wt1_2(15) : PutJbk1_3Shot1_1_3Wt1_2(16) : PutJbk1_3Shot1_1_3Wt1_2(17) : PutJbk1_3Shot1_1_3Wt1_2(18) : PutJbk1_3Shot1_1_3Wt1_2(19)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 9 Then
                    PutJbk1_3Shot1_1_3Wt1_2(20) : PutJbk1_3Shot1_1_3Wt1_2(21) : PutJbk1_3Shot1_1_3Wt1_2(22) : PutJbk1_3Shot1_1_3Wt1_2(23) : PutJbk1_3Shot1_1_3Wt1_2(24)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 11 Then
                    PutJbk1_3Shot1_1_3Wt1_2(25) : PutJbk1_3Shot1_1_3Wt1_2(26) : PutJbk1_3Shot1_1_3Wt1_2(27) : PutJbk1_3Shot1_1_3Wt1_2(28) : PutJbk1_3Shot1_1_3Wt1_2(29)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 13 Then
                    PutJbk1_3Shot1_1_3Wt1_2(30) : PutJbk1_3Shot1_1_3Wt1_2(31) : PutJbk1_3Shot1_1_3Wt1_2(32) : PutJbk1_3Shot1_1_3Wt1_2(33) : PutJbk1_3Shot1_1_3Wt1_2(34)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 15 Then
                    PutJbk1_3Shot1_1_3Wt1_2(35) : PutJbk1_3Shot1_1_3Wt1_2(36) : PutJbk1_3Shot1_1_3Wt1_2(37) : PutJbk1_3Shot1_1_3Wt1_2(38) : PutJbk1_3Shot1_1_3Wt1_2(39)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 17 Then
                    PutJbk1_3Shot1_1_3Wt1_2(40) : PutJbk1_3Shot1_1_3Wt1_2(41) : PutJbk1_3Shot1_1_3Wt1_2(42) : PutJbk1_3Shot1_1_3Wt1_2(43) : PutJbk1_3Shot1_1_3Wt1_2(44)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 19 Then
                    PutJbk1_3Shot1_1_3Wt1_2(45) : PutJbk1_3Shot1_1_3Wt1_2(46) : PutJbk1_3Shot1_1_3Wt1_2(47) : PutJbk1_3Shot1_1_3Wt1_2(48) : PutJbk1_3Shot1_1_3Wt1_2(49)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 21 Then
                    PutJbk1_3Shot1_1_3Wt1_2(50) : PutJbk1_3Shot1_1_3Wt1_2(51) : PutJbk1_3Shot1_1_3Wt1_2(52) : PutJbk1_3Shot1_1_3Wt1_2(53) : PutJbk1_3Shot1_1_3Wt1_2(54)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 23 Then
                    PutJbk1_3Shot1_1_3Wt1_2(55) : PutJbk1_3Shot1_1_3Wt1_2(56) : PutJbk1_3Shot1_1_3Wt1_2(57) : PutJbk1_3Shot1_1_3Wt1_2(58) : PutJbk1_3Shot1_1_3Wt1_2(59)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 25 Then
                    PutJbk1_3Shot1_1_3Wt1_2(60) : PutJbk1_3Shot1_1_3Wt1_2(61) : PutJbk1_3Shot1_1_3Wt1_2(62) : PutJbk1_3Shot1_1_3Wt1_2(63) : PutJbk1_3Shot1_1_3Wt1_2(64)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 27 Then
                    PutJbk1_3Shot1_1_3Wt1_2(65) : PutJbk1_3Shot1_1_3Wt1_2(66) : PutJbk1_3Shot1_1_3Wt1_2(67) : PutJbk1_3Shot1_1_3Wt1_2(68) : PutJbk1_3Shot1_1_3Wt1_2(69)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 29 Then
                    PutJbk1_3Shot1_1_3Wt1_2(70) : PutJbk1_3Shot1_1_3Wt1_2(71) : PutJbk1_3Shot1_1_3Wt1_2(72) : PutJbk1_3Shot1_1_3Wt1_2(73) : PutJbk1_3Shot1_1_3Wt1_2(74)
                End If
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 31 Then
                    PutJbk1_3Shot1_1_3Wt1_2(75) : PutJbk1_3Shot1_1_3Wt1_2(76) : PutJbk1_3Shot1_1_3Wt1_2(77) : PutJbk1_3Shot1_1_3Wt1_2(78) : PutJbk1_3Shot1_1_3Wt1_2(79)
                End If
                ' Same wrap as the Jiki 2/3 branch: 32 becomes 0, so the next burst starts again
                ' at indices 0 to 4.
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St >= 32 Then
                    ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 0
                End If
            End If
        End If

        ' Every call scans all 80 slots, even in the three-per-group modes, where the bursts above
        ' only reach indices 0 to 47.
        Dim i As Integer = 0
        While i <= 79

            ' Only slots with Active = 1 are moved and tested. Active is cleared further down when
            ' a shot leaves the play area or hits enemy 55 or above.
            If ch_Jbk1_3_Shot1_1_3Wt1_2_Active(i) = 1 Then
                ' Jiki 3 has no steering: the fan heading is rewritten on every call, so each shot
                ' flies straight. Only indices 0 to 47 get a heading here; higher slots keep
                ' whatever Dr already holds.
                If m_Jiki_No = 3 Then
                    '移動
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                        ' The group centre is 3k+1 and the heading is Pi3_2 minus the spread times
                        ' (centre - i). With spread 60: i = 0 gives Pi3_2 - 60, i = 1 gives Pi3_2,
                        ' and i = 2 gives Pi3_2 + 60.
                        If i >= 0 And i <= 2 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (60 * ((1) - i))
                        If i >= 3 And i <= 5 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (60 * ((4) - i))
                        If i >= 6 And i <= 8 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (60 * ((7) - i))
                        If i >= 9 And i <= 11 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (60 * ((10) - i))
                        If i >= 12 And i <= 14 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (60 * ((13) - i))
                        If i >= 15 And i <= 17 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (60 * ((16) - i))
                        If i >= 18 And i <= 20 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (60 * ((19) - i))
                        If i >= 21 And i <= 23 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (60 * ((22) - i))
                        If i >= 24 And i <= 26 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (60 * ((25) - i))
                        If i >= 27 And i <= 29 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (60 * ((28) - i))
                        If i >= 30 And i <= 32 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (60 * ((31) - i))
                        If i >= 33 And i <= 35 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (60 * ((34) - i))
                        If i >= 36 And i <= 38 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (60 * ((37) - i))
                        If i >= 39 And i <= 41 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (60 * ((40) - i))
                        If i >= 42 And i <= 44 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (60 * ((43) - i))
                        If i >= 45 And i <= 47 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (60 * ((46) - i))
                    End If
                    ' In this set of backgrounds the fan uses spread 100, so i = 3 gives Pi3_2 -
                    ' 100 and i = 5 gives Pi3_2 + 100. Drt is incremented here, but this branch
                    ' never reads it.
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then
                        ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) += 1
                        If i >= 0 And i <= 2 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((1) - i))
                        If i >= 3 And i <= 5 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((4) - i))
                        If i >= 6 And i <= 8 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((7) - i))
                        If i >= 9 And i <= 11 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((10) - i))
                        If i >= 12 And i <= 14 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((13) - i))
                        If i >= 15 And i <= 17 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((16) - i))
                        If i >= 18 And i <= 20 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((19) - i))
                        If i >= 21 And i <= 23 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((22) - i))
                        If i >= 24 And i <= 26 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((25) - i))
                        If i >= 27 And i <= 29 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((28) - i))
                        If i >= 30 And i <= 32 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((31) - i))
                        If i >= 33 And i <= 35 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((34) - i))
                        If i >= 36 And i <= 38 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((37) - i))
                        If i >= 39 And i <= 41 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((40) - i))
                        If i >= 42 And i <= 44 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((43) - i))
                        If i >= 45 And i <= 47 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((46) - i))
                    End If
                End If
                ' Jiki 2 combines a size ramp driven by Szt with a heading cycle driven by Drt.
                ' Both counters are per slot and persist between calls.
                If m_Jiki_No = 2 Then
                    'ホーミング
                    ch_Jbk1_3_Shot1_1_3Wt1_2_Szt(i) += 1
                    ' Sz grows by one per call while Szt is 1 to 32. If Szt starts at 0, Sz gains
                    ' exactly 32 in total.
                    If ch_Jbk1_3_Shot1_1_3Wt1_2_Szt(i) >= 1 And ch_Jbk1_3_Shot1_1_3Wt1_2_Szt(i) <= 32 Then
                        ch_Jbk1_3_Shot1_1_3Wt1_2_Sz(i) += 1
                    End If
                    ' Szt is pinned at 34. The next call raises it to 35, and this line sets it
                    ' back to 34, so the 1 to 32 window is never entered again and the size ramp
                    ' stops.
                    If ch_Jbk1_3_Shot1_1_3Wt1_2_Szt(i) >= 33 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Szt(i) = 34
                    '移動
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                        ' Drt runs a 61-call cycle: 1 to 5 gives the fixed fan, 6 to 40 steers
                        ' toward the target point, and 41 to 60 keeps the last steered heading. At
                        ' 61 it resets to 0, so the next call starts the fan again at 1.
                        ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) += 1
                        If ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) >= 1 And ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) <= 5 Then
                            ' These backgrounds use spread 40. For example, i = 5 with centre 4
                            ' gives Pi3_2 - 40 * (4 - 5) = Pi3_2 + 40.
                            If i >= 0 And i <= 2 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((1) - i))
                            If i >= 3 And i <= 5 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((4) - i))
                            If i >= 6 And i <= 8 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((7) - i))
                            If i >= 9 And i <= 11 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((10) - i))
                            If i >= 12 And i <= 14 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((13) - i))
                            If i >= 15 And i <= 17 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((16) - i))
                            If i >= 18 And i <= 20 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((19) - i))
                            If i >= 21 And i <= 23 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((22) - i))
                            If i >= 24 And i <= 26 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((25) - i))
                            If i >= 27 And i <= 29 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((28) - i))
                            If i >= 30 And i <= 32 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((31) - i))
                            If i >= 33 And i <= 35 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((34) - i))
                            If i >= 36 And i <= 38 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((37) - i))
                            If i >= 39 And i <= 41 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((40) - i))
                            If i >= 42 And i <= 44 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((43) - i))
                            If i >= 45 And i <= 47 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((46) - i))
                        End If
                        If ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) >= 6 And ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) <= 40 Then
                            ' Atan2 gives the heading of the vector from the target point (Screen_Width /
                            ' 2, -1000) to the shot centre, and adding pi turns it round to point
                            ' from the shot toward the target. The +15 moves from the corner to
                            ' the centre of the 30 by 30 box. For example, a shot centred at x =
                            ' Screen_Width / 2 gives Atan2(positive, 0) = pi/2; plus pi that is 3pi/2,
                            ' whose sine is -1, so y drops by 32 per frame.
                            ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Math.PI + Math.Atan2((ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) + 15) - (-1000), (ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 15) - (Screen_Width / 2))
                        End If
                        ' Without this reset Drt would keep growing past 40, no branch would
                        ' match, and the shot would keep its last heading for good.
                        If ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) >= 61 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) = 0
                    End If
                    ' This set follows the same 61-call Drt cycle and steering, but opens with the
                    ' wider spread of 100 for its first five calls.
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then
                        ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) += 1
                        If ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) >= 1 And ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) <= 5 Then
                            If i >= 0 And i <= 2 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((1) - i))
                            If i >= 3 And i <= 5 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((4) - i))
                            If i >= 6 And i <= 8 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((7) - i))
                            If i >= 9 And i <= 11 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((10) - i))
                            If i >= 12 And i <= 14 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((13) - i))
                            If i >= 15 And i <= 17 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((16) - i))
                            If i >= 18 And i <= 20 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((19) - i))
                            If i >= 21 And i <= 23 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((22) - i))
                            If i >= 24 And i <= 26 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((25) - i))
                            If i >= 27 And i <= 29 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((28) - i))
                            If i >= 30 And i <= 32 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((31) - i))
                            If i >= 33 And i <= 35 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((34) - i))
                            If i >= 36 And i <= 38 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((37) - i))
                            If i >= 39 And i <= 41 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((40) - i))
                            If i >= 42 And i <= 44 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((43) - i))
                            If i >= 45 And i <= 47 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((46) - i))
                        End If
                        If ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) >= 6 And ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) <= 40 Then
                            ' Same steering as the other background set: the heading is re-aimed
                            ' at (Screen_Width / 2, -1000) from the shot centre on each of calls 6
                            ' to 40.
                            ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Math.PI + Math.Atan2((ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) + 15) - (-1000), (ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 15) - (Screen_Width / 2))
                        End If
                        If ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) >= 61 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) = 0
                    End If
                End If
                ' Jiki 30 repeats the Jiki 2 size ramp and Drt cycle, but its fans are five wide,
                ' matching the five-index bursts, and they cover all 80 slots.
                If m_Jiki_No = 30 Then
                    'ホーミング 誘導ミサイル
                    ch_Jbk1_3_Shot1_1_3Wt1_2_Szt(i) += 1
                    If ch_Jbk1_3_Shot1_1_3Wt1_2_Szt(i) >= 1 And ch_Jbk1_3_Shot1_1_3Wt1_2_Szt(i) <= 32 Then
                        ch_Jbk1_3_Shot1_1_3Wt1_2_Sz(i) += 1
                    End If
                    If ch_Jbk1_3_Shot1_1_3Wt1_2_Szt(i) >= 33 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Szt(i) = 34
                    '移動
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                        ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) += 1
                        If ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) >= 1 And ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) <= 5 Then
                            ' The group centre is 5k+2. With spread 40: i = 0 gives Pi3_2 - 80, i
                            ' = 2 gives Pi3_2, and i = 4 gives Pi3_2 + 80.
                            If i >= 0 And i <= 4 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((2) - i))
                            If i >= 5 And i <= 9 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((7) - i))
                            If i >= 10 And i <= 14 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((12) - i))
                            If i >= 15 And i <= 19 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((17) - i))
                            If i >= 20 And i <= 24 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((22) - i))
                            If i >= 25 And i <= 29 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((27) - i))
                            If i >= 30 And i <= 34 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((32) - i))
                            If i >= 35 And i <= 39 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((37) - i))
                            If i >= 40 And i <= 44 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((42) - i))
                            If i >= 45 And i <= 49 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((47) - i))
                            If i >= 50 And i <= 54 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((52) - i))
                            If i >= 55 And i <= 59 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((57) - i))
                            If i >= 60 And i <= 64 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((62) - i))
                            If i >= 65 And i <= 69 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((67) - i))
                            If i >= 70 And i <= 74 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((72) - i))
                            If i >= 75 And i <= 79 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (40 * ((77) - i))
                        End If
                        If ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) >= 6 And ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) <= 40 Then
                            ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Math.PI + Math.Atan2((ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) + 15) - (-1000), (ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 15) - (Screen_Width / 2))
                        End If
                        ' This reset restarts the 61-call cycle exactly as in the Jiki 2 branch.
                        If ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) >= 61 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) = 0
                    End If
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then
                        ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) += 1
                        If ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) >= 1 And ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) <= 5 Then
                            ' With spread 100 the outer members of a five-shot group sit at Pi3_2
                            ' - 200 and Pi3_2 + 200. For example, i = 79 with centre 77 gives
                            ' Pi3_2 + 200.
                            If i >= 0 And i <= 4 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((2) - i))
                            If i >= 5 And i <= 9 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((7) - i))
                            If i >= 10 And i <= 14 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((12) - i))
                            If i >= 15 And i <= 19 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((17) - i))
                            If i >= 20 And i <= 24 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((22) - i))
                            If i >= 25 And i <= 29 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((27) - i))
                            If i >= 30 And i <= 34 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((32) - i))
                            If i >= 35 And i <= 39 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((37) - i))
                            If i >= 40 And i <= 44 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((42) - i))
                            If i >= 45 And i <= 49 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((47) - i))
                            If i >= 50 And i <= 54 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((52) - i))
                            If i >= 55 And i <= 59 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((57) - i))
                            If i >= 60 And i <= 64 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((62) - i))
                            If i >= 65 And i <= 69 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((67) - i))
                            If i >= 70 And i <= 74 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((72) - i))
                            If i >= 75 And i <= 79 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Pi3_2 - (100 * ((77) - i))
                        End If
                        If ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) >= 6 And ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) <= 40 Then
                            ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = Math.PI + Math.Atan2((ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) + 15) - (-1000), (ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 15) - (Screen_Width / 2))
                        End If
                        ' Same 61-call wrap for this background set.
                        If ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) >= 61 Then ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) = 0
                    End If
                End If

                ' Dx and Dy are overwritten with 32 on every call, so any earlier value is
                ' discarded. Because the cosine and sine below share one angle, each step is
                ' exactly 32 units long.
                ch_Jbk1_3_Shot1_1_3Wt1_2_Dx(i) = 32
                ch_Jbk1_3_Shot1_1_3Wt1_2_Dy(i) = 32
                ' Position is advanced only after the heading is chosen for this call, and the
                ' bounds and hit tests below use the new position. For example, a heading whose
                ' cosine is 0 and sine is -1 leaves Px unchanged and lowers Py by 32.
                ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) += (ch_Jbk1_3_Shot1_1_3Wt1_2_Dx(i) * Math.Cos(ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i)))
                ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) += (ch_Jbk1_3_Shot1_1_3Wt1_2_Dy(i) * Math.Sin(ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i)))

                '行動範囲外--
                If ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) <= -240 Or ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) >= Screen_Width + 240 Or ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) <= -100 Or ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) >= Screen_Height + 100 Then
                    ' The shot is parked at (-5550, -5550). The hit tests below still run for it
                    ' in this call, but Py + 30 = -5520 can never reach an enemy, because enemies
                    ' must have y of at least 190.
                    ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) = -5550
                    ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) = -5550
                    ch_Jbk1_3_Shot1_1_3Wt1_2_Active(i) = 0
                End If
                'X方向の動きとY方向の動きの当たり判定------------------------------------------------------
                'TekiとJiki1_1_3との当り判定
                Dim ti As Integer = 0
                ' The enemy test overlaps a 30 by 30 shot box with a 30-wide, 60-tall enemy box,
                ' edges included. For example, shot Px 100 and enemy Px 125 overlap in x because
                ' 130 >= 125 and 100 <= 155.
                While ti <= ch_Teki1_1_MAX
                    ' Enemies 0 to 54 can only be hit while their y lies between 190 and
                    ' Screen_Height - 160.
                    If ti >= 0 And ti <= 54 Then
                        ' A hit on enemies 0 to 54 leaves Active set, so the shot flies on and can
                        ' strike more enemies in later calls. Stb(i, ti) is marked even when
                        ' BonBon is not set.
                        If ch_Teki1_1_Py(ti) >= 190 And ch_Teki1_1_Py(ti) <= Screen_Height - 160 And ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 30 >= ch_Teki1_1_Px(ti) And ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) <= ch_Teki1_1_Px(ti) + 30 And ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) + 30 >= ch_Teki1_1_Py(ti) And ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) <= ch_Teki1_1_Py(ti) + 60 Then
                            ' With the laser off, any enemy from 0 to 54 is flagged. With it on,
                            ' only enemies 31 to 36 are flagged.
                            If m_Laser_On = 0 Then ch_Teki1_1_BonBon(ti) = 1
                            If m_Laser_On = 1 Then
                                If ti >= 31 And ti <= 36 Then ch_Teki1_1_BonBon(ti) = 1
                            End If
                            ch_Jbk1_3_Shot1_1_3Wt1_2_Stb(i, ti) = 1
                        End If
                    End If
                    ' Enemy 55 has no lower y bound. Every overlap consumes the shot and marks
                    ' Stb, but BonBon is set only when the laser is off, m_Back_No is 1 to 10 and
                    ' m_GameTime is at least 3800. At m_GameTime 3799 the shot is absorbed with no
                    ' flag.
                    If ti = 55 Then
                        If ch_Teki1_1_Py(ti) >= 190 And ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 30 >= ch_Teki1_1_Px(ti) And ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) <= ch_Teki1_1_Px(ti) + 30 And ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) + 30 >= ch_Teki1_1_Py(ti) And ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) <= ch_Teki1_1_Py(ti) + 60 Then
                            If m_Laser_On = 0 Then
                                If m_Back_No >= 1 And m_Back_No <= 10 Then
                                    If m_GameTime >= 3800 Then
                                        ch_Teki1_1_BonBon(ti) = 1
                                    End If
                                End If
                            End If
                            ' Active is cleared without parking the shot. The ti loop keeps going,
                            ' so the same shot can still flag later enemies during this call.
                            ch_Jbk1_3_Shot1_1_3Wt1_2_Active(i) = 0
                            ch_Jbk1_3_Shot1_1_3Wt1_2_Stb(i, ti) = 1
                        End If
                    End If
                    ' Enemies 56 up to ch_Teki1_1_MAX always get BonBon on overlap, and each
                    ' overlap consumes the shot.
                    If ti >= 56 And ti <= ch_Teki1_1_MAX Then
                        If ch_Teki1_1_Py(ti) >= 190 And ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 30 >= ch_Teki1_1_Px(ti) And ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) <= ch_Teki1_1_Px(ti) + 30 And ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) + 30 >= ch_Teki1_1_Py(ti) And ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) <= ch_Teki1_1_Py(ti) + 60 Then
                            ch_Teki1_1_BonBon(ti) = 1
                            ch_Jbk1_3_Shot1_1_3Wt1_2_Active(i) = 0
                            ch_Jbk1_3_Shot1_1_3Wt1_2_Stb(i, ti) = 1
                        End If
                    End If
                    ti += 1
                End While
                'Teki1_1_MとJiki1_1_3Wt1_2との当り判定
                Dim tij As Integer = 0
                ' Each enemy has two missile arrays, _0 and _1, with slots 0 to 16. A missile hit
                ' sets only that missile's bonbon flag and never clears the shot's Active.
                While tij <= ch_Teki1_1_MAX
                    Dim ty As Integer = 0
                    While ty <= 16
                        ' Only missiles with y at least Screen_Height - 500 are tested, and each enemy has
                        ' 17 missile slots, 0 to 16.
                        If ch_Teki1_1_M_Val1_1_0_y(tij, ty) >= Screen_Height - 500 Then
                            ' The missile box spans x - 10 to x + 30 and y to y + 40. For example,
                            ' a missile at x = 200 is hit by a shot with Px from 160 to 230, since
                            ' the shot's right edge must reach 190.
                            If ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 30 >= ch_Teki1_1_M_Val1_1_0_x(tij, ty) - 10 And ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) <= ch_Teki1_1_M_Val1_1_0_x(tij, ty) + 30 And ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) + 30 >= ch_Teki1_1_M_Val1_1_0_y(tij, ty) And ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) <= ch_Teki1_1_M_Val1_1_0_y(tij, ty) + 40 Then
                                ch_Teki1_1_M_Val1_1_0_bonbon(tij, ty) = 1
                            End If
                        End If
                        ty += 1
                    End While
                    tij += 1
                End While

                ' The _1 missile array gets the same test and the same box sizes as the _0 array
                ' above.
                Dim tj As Integer = 0
                While tj <= ch_Teki1_1_MAX
                    Dim ty As Integer = 0
                    While ty <= 16
                        If ch_Teki1_1_M_Val1_1_1_y(tj, ty) >= Screen_Height - 500 Then
                            If ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) + 30 >= ch_Teki1_1_M_Val1_1_1_x(tj, ty) - 10 And ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) <= ch_Teki1_1_M_Val1_1_1_x(tj, ty) + 30 And ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) + 30 >= ch_Teki1_1_M_Val1_1_1_y(tj, ty) And ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) <= ch_Teki1_1_M_Val1_1_1_y(tj, ty) + 40 Then
                                ch_Teki1_1_M_Val1_1_1_bonbon(tj, ty) = 1
                            End If
                        End If
                        ty += 1
                    End While
                    tj += 1
                End While

            End If
            ' The index advances whether or not the slot was active, so each of the 80 slots is
            ' visited exactly once per call.
            i += 1
        End While

    End Sub

#End Region

End Class
