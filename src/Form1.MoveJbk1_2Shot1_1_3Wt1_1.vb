' Advances a pool of 80 player shots by one step per call: it may first launch a volley through
' PutJbk1_2Shot1_1_3Wt1_1, then it steers, moves, culls and hit-tests every slot whose Active flag
' is 1. The craft number m_Jiki_No selects three-shot volleys in slots 0 to 47 for craft 1 and 2,
' or five-shot volleys in slots 0 to 79 for craft 3. All volleys are timed by the shared counter
' Py_St on a 32-call cycle that runs while Py_Ft is 1. The stage number m_Back_No sets the spread
' width; craft 1 shots fly straight, while craft 2 and 3 shots each repeat a 61-call cycle of
' fixed spread, then homing toward a point above the middle of the screen, then a straight
' stretch. Each shot's state lives in parallel arrays indexed by slot, and hits only raise flags
' (BonBon on enemies, bonbon on enemy parts, Stb on shot-enemy pairs), with some enemy hits also
' deactivating the shot.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All timings here count calls, not time: Py_St, Drt and Szt each grow by one per call in the
    ''' branches that use them, and every shot moves 32 units per call. Besides the shot arrays, the
    ''' method reads m_Jiki_No, m_Back_No, m_Laser_On, m_GameTime, Screen_Width and Screen_Height,
    ''' and it writes flags into ch_Teki1_1_BonBon and the two part bonbon arrays.
    ''' </summary>
    Private Sub MoveJbk1_2Shot1_1_3Wt1_1()
        ' ジキ自機からのショット
        '３WAY

        'ショットを出す時間間隔
        If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_Ft = 1 Then
            '↓遅い速い
            'ショットを出す間隔
            ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St += 1
            ' Craft 1 and 2 share one firing table of sixteen volleys of three, one on each odd
            ' count from 1 to 31. Each volley goes into its own consecutive slot triple, so slots
            ' 0 to 47 are used in turn and a given triple is refilled only once per 32-call cycle.
            If m_Jiki_No = 1 Or m_Jiki_No = 2 Then
                ' The first volley, at count 1, fills slots 0, 1 and 2. Even counts fire nothing,
                ' so while Py_Ft is 1 a volley comes on every second call.
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 1 Then
                    PutJbk1_2Shot1_1_3Wt1_1(0)
                    PutJbk1_2Shot1_1_3Wt1_1(1)
                    PutJbk1_2Shot1_1_3Wt1_1(2)
                End If
                ' Each later volley moves three slots on, with the first slot at 3 × (count − 1) /
                ' 2. Count 3 gives slot 3, and count 31 gives slot 45.
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 3 Then
                    PutJbk1_2Shot1_1_3Wt1_1(3)
                    PutJbk1_2Shot1_1_3Wt1_1(4)
                    PutJbk1_2Shot1_1_3Wt1_1(5)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 5 Then
                    PutJbk1_2Shot1_1_3Wt1_1(6)
                    PutJbk1_2Shot1_1_3Wt1_1(7)
                    PutJbk1_2Shot1_1_3Wt1_1(8)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 7 Then
                    PutJbk1_2Shot1_1_3Wt1_1(9)
                    PutJbk1_2Shot1_1_3Wt1_1(10)
                    PutJbk1_2Shot1_1_3Wt1_1(11)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 9 Then
                    PutJbk1_2Shot1_1_3Wt1_1(12)
                    PutJbk1_2Shot1_1_3Wt1_1(13)
                    PutJbk1_2Shot1_1_3Wt1_1(14)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 11 Then
                    PutJbk1_2Shot1_1_3Wt1_1(15)
                    PutJbk1_2Shot1_1_3Wt1_1(16)
                    PutJbk1_2Shot1_1_3Wt1_1(17)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 13 Then
                    PutJbk1_2Shot1_1_3Wt1_1(18)
                    PutJbk1_2Shot1_1_3Wt1_1(19)
                    PutJbk1_2Shot1_1_3Wt1_1(20)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 15 Then
                    PutJbk1_2Shot1_1_3Wt1_1(21)
                    PutJbk1_2Shot1_1_3Wt1_1(22)
                    PutJbk1_2Shot1_1_3Wt1_1(23)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 17 Then
                    PutJbk1_2Shot1_1_3Wt1_1(24)
                    PutJbk1_2Shot1_1_3Wt1_1(25)
                    PutJbk1_2Shot1_1_3Wt1_1(26)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 19 Then
                    PutJbk1_2Shot1_1_3Wt1_1(27)
                    PutJbk1_2Shot1_1_3Wt1_1(28)
                    PutJbk1_2Shot1_1_3Wt1_1(29)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 21 Then
                    PutJbk1_2Shot1_1_3Wt1_1(30)
                    PutJbk1_2Shot1_1_3Wt1_1(31)
                    PutJbk1_2Shot1_1_3Wt1_1(32)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 23 Then
                    PutJbk1_2Shot1_1_3Wt1_1(33)
                    PutJbk1_2Shot1_1_3Wt1_1(34)
                    PutJbk1_2Shot1_1_3Wt1_1(35)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 25 Then
                    PutJbk1_2Shot1_1_3Wt1_1(36)
                    PutJbk1_2Shot1_1_3Wt1_1(37)
                    PutJbk1_2Shot1_1_3Wt1_1(38)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 27 Then
                    PutJbk1_2Shot1_1_3Wt1_1(39)
                    PutJbk1_2Shot1_1_3Wt1_1(40)
                    PutJbk1_2Shot1_1_3Wt1_1(41)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 29 Then
                    PutJbk1_2Shot1_1_3Wt1_1(42)
                    PutJbk1_2Shot1_1_3Wt1_1(43)
                    PutJbk1_2Shot1_1_3Wt1_1(44)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 31 Then
                    PutJbk1_2Shot1_1_3Wt1_1(45)
                    PutJbk1_2Shot1_1_3Wt1_1(46)
                    PutJbk1_2Shot1_1_3Wt1_1(47)
                End If

                ' Count 32 fires nothing and resets the count to 0, so the next call counts 1
                ' again and refills slots 0 to 2. While Py_Ft is not 1 the count is frozen rather
                ' than reset, and it resumes from where it stopped.
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St >= 32 Then
                    ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 0
                End If
            End If

            ' Craft 3 keeps the same odd-count timing but fires five shots per volley, so its
            ' sixteen volleys fill all 80 slots.
            If m_Jiki_No = 3 Then
                ' The first slot of each volley is 5 × (count − 1) / 2. Count 1 gives slots 0 to
                ' 4, count 3 gives slots 5 to 9, and count 31 gives slots 75 to 79.
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 1 Then
                    PutJbk1_2Shot1_1_3Wt1_1(0)
                    PutJbk1_2Shot1_1_3Wt1_1(1)
                    PutJbk1_2Shot1_1_3Wt1_1(2)
                    PutJbk1_2Shot1_1_3Wt1_1(3)
                    PutJbk1_2Shot1_1_3Wt1_1(4)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 3 Then
                    PutJbk1_2Shot1_1_3Wt1_1(5)
                    PutJbk1_2Shot1_1_3Wt1_1(6)
                    PutJbk1_2Shot1_1_3Wt1_1(7)
                    PutJbk1_2Shot1_1_3Wt1_1(8)
                    PutJbk1_2Shot1_1_3Wt1_1(9)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 5 Then
                    PutJbk1_2Shot1_1_3Wt1_1(10)
                    PutJbk1_2Shot1_1_3Wt1_1(11)
                    PutJbk1_2Shot1_1_3Wt1_1(12)
                    PutJbk1_2Shot1_1_3Wt1_1(13)
                    PutJbk1_2Shot1_1_3Wt1_1(14)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 7 Then
                    PutJbk1_2Shot1_1_3Wt1_1(15)
                    PutJbk1_2Shot1_1_3Wt1_1(16)
                    PutJbk1_2Shot1_1_3Wt1_1(17)
                    PutJbk1_2Shot1_1_3Wt1_1(18)
                    PutJbk1_2Shot1_1_3Wt1_1(19)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 9 Then
                    PutJbk1_2Shot1_1_3Wt1_1(20)
                    PutJbk1_2Shot1_1_3Wt1_1(21)
                    PutJbk1_2Shot1_1_3Wt1_1(22)
                    PutJbk1_2Shot1_1_3Wt1_1(23)
                    PutJbk1_2Shot1_1_3Wt1_1(24)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 11 Then
                    PutJbk1_2Shot1_1_3Wt1_1(25)
                    PutJbk1_2Shot1_1_3Wt1_1(26)
                    PutJbk1_2Shot1_1_3Wt1_1(27)
                    PutJbk1_2Shot1_1_3Wt1_1(28)
                    PutJbk1_2Shot1_1_3Wt1_1(29)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 13 Then
                    PutJbk1_2Shot1_1_3Wt1_1(30)
                    PutJbk1_2Shot1_1_3Wt1_1(31)
                    PutJbk1_2Shot1_1_3Wt1_1(32)
                    PutJbk1_2Shot1_1_3Wt1_1(33)
                    PutJbk1_2Shot1_1_3Wt1_1(34)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 15 Then
                    PutJbk1_2Shot1_1_3Wt1_1(35)
                    PutJbk1_2Shot1_1_3Wt1_1(36)
                    PutJbk1_2Shot1_1_3Wt1_1(37)
                    PutJbk1_2Shot1_1_3Wt1_1(38)
                    PutJbk1_2Shot1_1_3Wt1_1(39)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 17 Then
                    PutJbk1_2Shot1_1_3Wt1_1(40)
                    PutJbk1_2Shot1_1_3Wt1_1(41)
                    PutJbk1_2Shot1_1_3Wt1_1(42)
                    PutJbk1_2Shot1_1_3Wt1_1(43)
                    PutJbk1_2Shot1_1_3Wt1_1(44)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 19 Then
                    PutJbk1_2Shot1_1_3Wt1_1(45)
                    PutJbk1_2Shot1_1_3Wt1_1(46)
                    PutJbk1_2Shot1_1_3Wt1_1(47)
                    PutJbk1_2Shot1_1_3Wt1_1(48)
                    PutJbk1_2Shot1_1_3Wt1_1(49)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 21 Then
                    PutJbk1_2Shot1_1_3Wt1_1(50)
                    PutJbk1_2Shot1_1_3Wt1_1(51)
                    PutJbk1_2Shot1_1_3Wt1_1(52)
                    PutJbk1_2Shot1_1_3Wt1_1(53)
                    PutJbk1_2Shot1_1_3Wt1_1(54)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 23 Then
                    PutJbk1_2Shot1_1_3Wt1_1(55)
                    PutJbk1_2Shot1_1_3Wt1_1(56)
                    PutJbk1_2Shot1_1_3Wt1_1(57)
                    PutJbk1_2Shot1_1_3Wt1_1(58)
                    PutJbk1_2Shot1_1_3Wt1_1(59)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 25 Then
                    PutJbk1_2Shot1_1_3Wt1_1(60)
                    PutJbk1_2Shot1_1_3Wt1_1(61)
                    PutJbk1_2Shot1_1_3Wt1_1(62)
                    PutJbk1_2Shot1_1_3Wt1_1(63)
                    PutJbk1_2Shot1_1_3Wt1_1(64)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 27 Then
                    PutJbk1_2Shot1_1_3Wt1_1(65)
                    PutJbk1_2Shot1_1_3Wt1_1(66)
                    PutJbk1_2Shot1_1_3Wt1_1(67)
                    PutJbk1_2Shot1_1_3Wt1_1(68)
                    PutJbk1_2Shot1_1_3Wt1_1(69)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 29 Then
                    PutJbk1_2Shot1_1_3Wt1_1(70)
                    PutJbk1_2Shot1_1_3Wt1_1(71)
                    PutJbk1_2Shot1_1_3Wt1_1(72)
                    PutJbk1_2Shot1_1_3Wt1_1(73)
                    PutJbk1_2Shot1_1_3Wt1_1(74)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 31 Then
                    PutJbk1_2Shot1_1_3Wt1_1(75)
                    PutJbk1_2Shot1_1_3Wt1_1(76)
                    PutJbk1_2Shot1_1_3Wt1_1(77)
                    PutJbk1_2Shot1_1_3Wt1_1(78)
                    PutJbk1_2Shot1_1_3Wt1_1(79)
                End If

                ' Both tables share Py_St, so if m_Jiki_No changes in mid-cycle the count carries
                ' over, and the new table fires at its next matching odd count.
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St >= 32 Then
                    ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 0
                End If
            End If

        End If

        ' Every slot in the 80-slot pool is visited on each call, whatever the craft, but only
        ' slots whose Active flag is 1 are processed. Ct stays the shot index for the whole body,
        ' and the enemy and part loops inside use Ct2 and Ct3.
        For ch_Jbk1_2_Shot1_1_3Wt1_1_Ct = 0 To 79
            If ch_Jbk1_2_Shot1_1_3Wt1_1_Active(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = 1 Then
                ''ショットがある場合

                ''ショットの移動
                If m_Jiki_No = 1 Then
                    ' Craft 1 on stages 1, 3, 5, 7, 9 and 10 sets the heading again on every call,
                    ' so its shots fly in fixed straight lines. Pi3_2 is 3π/2, whose
                    ' cosine is 0 and sine is -1. That heading moves a shot straight up the
                    ' screen, with y decreasing.
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then
                        ' Each triple turns about its middle slot, with an offset of 60 × (middle
                        ' − Ct). In triple 0 to 2, slot 0 gets Pi3_2 − 60, slot 1 gets exactly
                        ' Pi3_2 and slot 2 gets Pi3_2 + 60. Dr feeds Math.Cos and Math.Sin
                        ' directly, so the offset is in radians.
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 0 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 2 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 60 * (1 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        ' Triple 3 to 5 turns about slot 4: slot 3 gets Pi3_2 − 60, slot 4 gets
                        ' Pi3_2 and slot 5 gets Pi3_2 + 60. Each later line repeats this with the
                        ' middle three slots higher, matching the spawn triples.
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 3 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 5 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 60 * (4 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 6 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 8 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 60 * (7 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 9 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 11 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 60 * (10 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 12 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 14 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 60 * (13 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 15 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 17 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 60 * (16 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 18 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 20 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 60 * (19 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 21 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 23 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 60 * (22 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 24 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 26 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 60 * (25 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 27 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 29 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 60 * (28 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 30 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 32 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 60 * (31 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 33 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 35 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 60 * (34 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 36 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 38 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 60 * (37 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 39 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 41 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 60 * (40 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 42 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 44 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 60 * (43 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        ' The last range ends at 47, where the craft 1 and 2 spawn table stops.
                        ' Slots 48 to 79 match no range here and keep whatever Dr they already
                        ' have.
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 45 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 47 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 60 * (46 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                    End If
                    ' On stages 2, 4, 6 and 8, craft 1 uses the same middle-slot rule with the
                    ' wider offset 100, again rewritten on every call so the paths stay straight.
                    ' An m_Back_No outside 1 to 10 matches neither stage list, and Dr is then left
                    ' as it was.
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) += 1
                        ' For example, slot 2 gets Pi3_2 − 100 × (1 − 2) = Pi3_2 + 100, and slot 0
                        ' gets Pi3_2 − 100.
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 0 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 2 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (1 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 3 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 5 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (4 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 6 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 8 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (7 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 9 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 11 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (10 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 12 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 14 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (13 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 15 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 17 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (16 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 18 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 20 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (19 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 21 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 23 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (22 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 24 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 26 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (25 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 27 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 29 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (28 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 30 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 32 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (31 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 33 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 35 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (34 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 36 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 38 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (37 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 39 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 41 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (40 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 42 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 44 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (43 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 45 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 47 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (46 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                    End If
                End If
                ' Craft 2 combines a size ramp with a repeating steering cycle counted in Drt. It
                ' uses the same three-shot, middle-slot layout as craft 1.
                If m_Jiki_No = 2 Then
                    '大きさ
                    ch_Jbk1_2_Shot1_1_3Wt1_1_Szt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) += 1
                    ' Sz grows by one on each call while Szt is between 1 and 32. If Szt starts at
                    ' 0, that means the first 32 calls of a shot's life, leaving Sz 32 above its
                    ' starting value.
                    If ch_Jbk1_2_Shot1_1_3Wt1_1_Szt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) >= 1 And ch_Jbk1_2_Shot1_1_3Wt1_1_Szt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) <= 32 Then
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Sz(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) += 1
                    End If
                    ' Once Szt reaches 33 it is set to 34. The next call makes it 35, which is
                    ' again at least 33 and goes back to 34, so Szt never re-enters 1 to 32 and
                    ' the size stops changing.
                    If ch_Jbk1_2_Shot1_1_3Wt1_1_Szt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) >= 33 Then
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Szt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = 34
                    End If
                    ' On even stages the steering runs a 61-call cycle kept in Drt. Calls 1 to 5
                    ' hold a fixed spread, calls 6 to 40 home on the point above the screen, and
                    ' calls 41 to 60 set no Dr, so the shot keeps its last homing heading and
                    ' flies straight.
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) += 1
                        ' Spread phase: on these stages craft 2 uses the narrow offset 40.
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) >= 1 And ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) <= 5 Then
                            ' For example, slot 0 gets Pi3_2 − 40 × (1 − 0) = Pi3_2 − 40, slot 1
                            ' gets Pi3_2, and slot 2 gets Pi3_2 + 40.
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 0 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 2 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (1 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 3 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 5 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (4 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 6 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 8 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (7 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 9 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 11 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (10 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 12 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 14 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (13 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 15 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 17 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (16 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 18 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 20 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (19 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 21 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 23 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (22 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 24 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 26 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (25 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 27 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 29 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (28 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 30 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 32 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (31 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 33 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 35 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (34 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 36 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 38 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (37 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 39 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 41 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (40 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 42 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 44 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (43 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 45 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 47 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (46 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        End If
                        ' Homing aims from the shot's centre (Px + 15, Py + 15) at the point x =
                        ' Screen_Width / 2, y = -1000. Atan2 gives the angle from that point to the shot,
                        ' and adding π turns it round to face the point. For example, a centre 100
                        ' right of Screen_Width / 2 at y = 500 gives Atan2(1500, 100) ≈ 1.504, so Dr ≈
                        ' 4.646. The shot then moves about 2.1 left and 31.9 up per call. The
                        ' angle is recomputed every call from the current position, so the path
                        ' curves gradually toward the middle.
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) >= 6 And ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) <= 40 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = System.Math.PI + System.Math.Atan2(ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) + 15 - -1000, ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) + 15 - Screen_Width / 2)
                        ' Drt returns to 0 at 61, and the next call raises it to 1, so the spread
                        ' phase comes back every 61 calls for as long as the shot stays active.
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) >= 61 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = 0
                        End If
                    End If
                    ' On odd stages and stages 9 and 10, craft 2 runs the same 61-call cycle but
                    ' uses the wider offset 100 in its spread phase.
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) += 1
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) >= 1 And ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) <= 5 Then
                            ' For example, slot 5, the last of triple 3 to 5, gets Pi3_2 − 100 ×
                            ' (4 − 5) = Pi3_2 + 100.
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 0 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 2 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (1 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 3 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 5 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (4 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 6 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 8 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (7 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 9 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 11 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (10 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 12 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 14 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (13 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 15 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 17 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (16 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 18 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 20 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (19 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 21 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 23 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (22 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 24 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 26 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (25 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 27 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 29 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (28 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 30 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 32 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (31 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 33 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 35 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (34 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 36 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 38 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (37 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 39 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 41 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (40 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 42 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 44 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (43 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 45 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 47 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (46 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        End If
                        ' From Drt 6 to 40, the spread angle set during calls 1 to 5 is replaced
                        ' by the angle toward the point above the screen's middle, recomputed each
                        ' call from the shot's current position.
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) >= 6 And ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) <= 40 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = System.Math.PI + System.Math.Atan2(ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) + 15 - -1000, ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) + 15 - Screen_Width / 2)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) >= 61 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = 0
                        End If
                    End If
                End If
                ' Craft 3 uses the same size ramp and 61-call steering cycle as craft 2, but with
                ' five-shot groups across all 80 slots. The stage widths are swapped: 40 on odd
                ' stages and stages 9 and 10, and 100 on even stages.
                If m_Jiki_No = 3 Then
                    '大きさ
                    ch_Jbk1_2_Shot1_1_3Wt1_1_Szt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) += 1
                    If ch_Jbk1_2_Shot1_1_3Wt1_1_Szt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) >= 1 And ch_Jbk1_2_Shot1_1_3Wt1_1_Szt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) <= 32 Then
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Sz(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) += 1
                    End If
                    If ch_Jbk1_2_Shot1_1_3Wt1_1_Szt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) >= 33 Then
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Szt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = 34
                    End If
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) += 1
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) >= 1 And ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) <= 5 Then
                            ' Each group of five turns about its middle slot. For slots 0 to 4, 40
                            ' × (2 − Ct) is 80, 40, 0, −40 and −80, so their headings are Pi3_2 −
                            ' 80, − 40, + 0, + 40 and + 80.
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 0 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 4 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (2 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 5 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 9 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (7 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 10 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 14 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (12 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 15 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 19 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (17 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 20 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 24 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (22 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 25 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 29 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (27 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 30 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 34 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (32 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 35 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 39 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (37 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 40 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 44 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (42 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 45 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 49 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (47 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 50 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 54 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (52 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 55 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 59 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (57 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 60 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 64 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (62 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 65 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 69 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (67 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 70 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 74 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (72 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            ' The last group, 75 to 79, turns about slot 77, matching the last
                            ' craft 3 volley.
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 75 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 79 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 40 * (77 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        End If
                        ' Homing ignores a slot's group, so all five shots of a volley bend toward
                        ' the same point once Drt reaches 6.
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) >= 6 And ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) <= 40 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = System.Math.PI + System.Math.Atan2(ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) + 15 - -1000, ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) + 15 - Screen_Width / 2)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) >= 61 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = 0
                        End If
                    End If
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) += 1
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) >= 1 And ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) <= 5 Then
                            ' With offset 100 the outer shots start at Pi3_2 − 200 for slot 0 and
                            ' Pi3_2 + 200 for slot 4.
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 0 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 4 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (2 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 5 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 9 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (7 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 10 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 14 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (12 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 15 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 19 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (17 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 20 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 24 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (22 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 25 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 29 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (27 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 30 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 34 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (32 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 35 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 39 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (37 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 40 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 44 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (42 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 45 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 49 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (47 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 50 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 54 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (52 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 55 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 59 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (57 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 60 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 64 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (62 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 65 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 69 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (67 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 70 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 74 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (72 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                            If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct >= 75 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct <= 79 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = Pi3_2 - 100 * (77 - ch_Jbk1_2_Shot1_1_3Wt1_1_Ct)
                        End If
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) >= 6 And ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) <= 40 Then ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = System.Math.PI + System.Math.Atan2(ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) + 15 - -1000, ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) + 15 - Screen_Width / 2)
                        If ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) >= 61 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = 0
                        End If
                    End If
                End If

                ' Speed is fixed at 32 units per call on both axes. It is assigned here on every
                ' call, so any earlier value in Dx or Dy is overwritten before use.
                ch_Jbk1_2_Shot1_1_3Wt1_1_Dx(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = 32
                ch_Jbk1_2_Shot1_1_3Wt1_1_Dy(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = 32
                ' The shot moves along its heading Dr. A shot at Pi3_2 moves about 0 in x and 32
                ' up, with Py falling by 32; a heading of π would move it 32 to the left.
                ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) += ch_Jbk1_2_Shot1_1_3Wt1_1_Dx(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) * System.Math.Cos(ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct))
                ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) += ch_Jbk1_2_Shot1_1_3Wt1_1_Dy(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) * System.Math.Sin(ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct))

                'ショットが場外・範囲外に出たとき
                If ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) <= -240 Or
                ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) >= Screen_Width + 240 Or
                ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) <= -100 Or
                ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) >= Screen_Height + 100 Then

                    ' A shot that goes more than 240 beyond either side, or more than 100 beyond
                    ' the top or bottom, is parked far off screen and its slot is freed. Parking
                    ' matters because the hit tests below still run for this slot in the same
                    ' call: with Py at −5550, Py + 30 can never reach an enemy y of 190 or more.
                    ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = -5550
                    ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = -5550
                    ' From the next call on, this slot fails the Active test and is skipped until
                    ' something sets it to 1 again.
                    ch_Jbk1_2_Shot1_1_3Wt1_1_Active(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = 0
                End If

                'ショットが敵に当たったとき
                For ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2 = 0 To ch_Teki1_1_MAX

                    ' Enemies 0 to 54 are only hit while their y is between 190 and Screen_Height -
                    ' 160. A hit here does not clear Active, so the shot flies on. It can mark several
                    ' enemies, and the same enemy again on each call while they overlap.
                    If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2 >= 0 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2 <= 54 Then
                        ' The overlap test treats the shot as a 30 by 30 box from (Px, Py) and the
                        ' enemy as a box 30 wide and 60 tall from its own Px and Py. For example,
                        ' an enemy at (100, 300) is hit by any shot with Px from 70 to 130 and Py
                        ' from 270 to 360.
                        If ch_Teki1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) >= 190 And
                        ch_Teki1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) <= Screen_Height - 160 And
                        (ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) + 30 >= ch_Teki1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) And
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) <= ch_Teki1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) + 30 And
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) + 30 >= ch_Teki1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) And
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) <= ch_Teki1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) + 60) Then

                            ' With the laser off, any of enemies 0 to 54 that overlaps is flagged
                            ' in BonBon.
                            If m_Laser_On = 0 Then
                                ch_Teki1_1_BonBon(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) = 1
                            End If

                            If m_Laser_On = 1 Then
                                ' With the laser on, only enemies 31 to 36 in this range are
                                ' flagged, though the others still get their Stb mark. An
                                ' m_Laser_On value other than 0 or 1 flags none of them.
                                If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2 >= 31 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2 <= 36 Then
                                    ch_Teki1_1_BonBon(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) = 1
                                End If
                            End If

                            ' Stb records the shot-enemy pair on every overlap, whether or not
                            ' BonBon was set. This method only sets it to 1 and never clears it.
                            ch_Jbk1_2_Shot1_1_3Wt1_1_Stb(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct, ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) = 1
                        End If
                    End If
                    ' Enemy 55 has its own rule: its y must be at least 190, with no upper limit,
                    ' and any overlap stops the shot.
                    If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2 = 55 Then
                        If ch_Teki1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) >= 190 And
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) + 30 >= ch_Teki1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) And
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) <= ch_Teki1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) + 30 And
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) + 30 >= ch_Teki1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) And
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) <= ch_Teki1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) + 60 Then

                            If m_Laser_On = 0 Then
                                If m_Back_No >= 1 And m_Back_No <= 10 Then
                                    ' Enemy 55 is flagged only when the laser is off, m_Back_No is
                                    ' between 1 and 10, and m_GameTime has reached 3800. Before
                                    ' that the empty branch lets the shot vanish on contact
                                    ' without flagging it.
                                    If (m_GameTime < 3800) Then
                                    Else
                                        ch_Teki1_1_BonBon(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) = 1
                                    End If
                                End If
                            End If

                            ' The shot is deactivated on any overlap with enemy 55, even when no
                            ' flag was set. It is not parked, though, so the rest of this Ct2 loop
                            ' and the part loops below still test it at its current position.
                            ch_Jbk1_2_Shot1_1_3Wt1_1_Active(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = 0

                            ch_Jbk1_2_Shot1_1_3Wt1_1_Stb(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct, ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) = 1
                        End If
                    End If

                    ' Enemies 56 to ch_Teki1_1_MAX are always flagged on overlap, with no laser or
                    ' time condition, and they also stop the shot. If ch_Teki1_1_MAX is below 56
                    ' this block never runs.
                    If ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2 >= 56 And ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2 <= ch_Teki1_1_MAX Then
                        ' Only a lower limit of 190 applies to y here, unlike the band used for
                        ' enemies 0 to 54.
                        If ch_Teki1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) >= 190 And
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) + 30 >= ch_Teki1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) And
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) <= ch_Teki1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) + 30 And
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) + 30 >= ch_Teki1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) And
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) <= ch_Teki1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) + 60 Then

                            ch_Teki1_1_BonBon(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) = 1

                            ' As with enemy 55, clearing Active does not end the loop, so one shot
                            ' can still flag further enemies and parts in this same call before it
                            ' disappears.
                            ch_Jbk1_2_Shot1_1_3Wt1_1_Active(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) = 0

                            ch_Jbk1_2_Shot1_1_3Wt1_1_Stb(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct, ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2) = 1
                        End If
                    End If
                Next

                'ショットが敵(ボス、中ボス)に当たったとき
                For ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2 = 0 To ch_Teki1_1_MAX
                    ' Each enemy index has 17 parts, 0 to 16, in two-dimensional arrays. Every
                    ' pair is tested, so each active shot makes (ch_Teki1_1_MAX + 1) × 17 tests
                    ' here and as many again in the second pair of loops.
                    For ch_Jbk1_2_Shot1_1_3Wt1_1_Ct3 = 0 To 16
                        ' A part counts only when its y is at least Screen_Height - 500. The x window
                        ' reaches 10 units further left than the enemy test. For example, a part
                        ' at x = 100 is reached by Px from 60 to 130. Vertically the part box is
                        ' 40 tall.
                        If ch_Teki1_1_M_Val1_1_0_y(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2, ch_Jbk1_2_Shot1_1_3Wt1_1_Ct3) >= Screen_Height - 500 And
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) + 30 >= ch_Teki1_1_M_Val1_1_0_x(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2, ch_Jbk1_2_Shot1_1_3Wt1_1_Ct3) - 10 And
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) <= ch_Teki1_1_M_Val1_1_0_x(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2, ch_Jbk1_2_Shot1_1_3Wt1_1_Ct3) + 30 And
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) + 30 >= ch_Teki1_1_M_Val1_1_0_y(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2, ch_Jbk1_2_Shot1_1_3Wt1_1_Ct3) And
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) <= ch_Teki1_1_M_Val1_1_0_y(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2, ch_Jbk1_2_Shot1_1_3Wt1_1_Ct3) + 40 Then

                            ' A part hit only sets that part's flag and leaves the shot active, so
                            ' a shot can flag many parts in one call and keep flagging them for as
                            ' long as it overlaps.
                            ch_Teki1_1_M_Val1_1_0_bonbon(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2, ch_Jbk1_2_Shot1_1_3Wt1_1_Ct3) = 1
                        End If
                    Next
                Next
                ' The second part set, M_Val1_1_1, is tested with the same box and height limit as
                ' the first, so a shot overlapping parts in both sets flags both.
                For ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2 = 0 To ch_Teki1_1_MAX
                    For ch_Jbk1_2_Shot1_1_3Wt1_1_Ct3 = 0 To 16
                        ' For example, a part at (100, 400) is hit by a shot with Px from 60 to
                        ' 130 and Py from 370 to 440, provided 400 is at least Screen_Height −
                        ' 500.
                        If ch_Teki1_1_M_Val1_1_1_y(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2, ch_Jbk1_2_Shot1_1_3Wt1_1_Ct3) >= Screen_Height - 500 And
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) + 30 >= ch_Teki1_1_M_Val1_1_1_x(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2, ch_Jbk1_2_Shot1_1_3Wt1_1_Ct3) - 10 And
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Px(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) <= ch_Teki1_1_M_Val1_1_1_x(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2, ch_Jbk1_2_Shot1_1_3Wt1_1_Ct3) + 30 And
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) + 30 >= ch_Teki1_1_M_Val1_1_1_y(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2, ch_Jbk1_2_Shot1_1_3Wt1_1_Ct3) And
                        ch_Jbk1_2_Shot1_1_3Wt1_1_Py(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct) <= ch_Teki1_1_M_Val1_1_1_y(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2, ch_Jbk1_2_Shot1_1_3Wt1_1_Ct3) + 40 Then

                            ' Nothing in this method resets a bonbon flag to 0, so once raised
                            ' here it stays set until some other code clears it.
                            ch_Teki1_1_M_Val1_1_1_bonbon(ch_Jbk1_2_Shot1_1_3Wt1_1_Ct2, ch_Jbk1_2_Shot1_1_3Wt1_1_Ct3) = 1
                        End If
                    Next
                Next

            End If
        Next

    End Sub

End Class
