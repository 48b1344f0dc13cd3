' Advances one frame of a bullet pattern whose state sits in parallel arrays indexed by slot (0 to
' 79). A fire counter passes slot indices to PutJbk1_3Shot1_1_3Wt1_1 in volleys. Each active slot
' then gets a heading, moves 32 pixels along it, is dropped once off-screen, and is box-tested
' against enemies and two sets of enemy missiles. m_Jiki_No picks the volley size and steering,
' and m_Back_No picks the spread width; for m_Jiki_No 2 and 30 a per-slot counter switches each
' bullet between a fixed spread and a homing phase. Results are left only as flags written into
' the enemy, missile and Stb arrays, and every timing below is counted in calls, because the
' counters are form fields that persist between calls.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is returned; each call advances Py_St once and the per-slot Szt and Drt counters at
    ''' most once, so a counter value of n means the nth call since it was last reset.
    ''' </summary>
    Private Sub MoveJbk1_3Shot1_1_3Wt1_1()

        Dim i As Integer

        ' Volleys are issued only while the fire flag equals 1. With any other value Py_St stops
        ' counting, but slots already active still move and collide in the loop below.
        If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_Ft = 1 Then

            ' Py_St is incremented before it is compared, so the first call with the flag set sees
            ' 1 and fires at once.
            ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St += 1

            ' For m_Jiki_No 2 and 3 each odd step 1, 3, ..., 31 passes three consecutive slot
            ' indices, so 16 volleys cover slots 0 to 47 and slots 48 to 79 are never passed here.
            ' Step k passes slot 3 * (k - 1) / 2 and the next two; for example step 7 passes 9, 10
            ' and 11.
            If m_Jiki_No = 2 Or m_Jiki_No = 3 Then

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 1 Then

                    ' The slots are passed in index order. The loop below moves only slots whose
                    ' Active entry is 1.
                    PutJbk1_3Shot1_1_3Wt1_1(0)
                    PutJbk1_3Shot1_1_3Wt1_1(1)
                    PutJbk1_3Shot1_1_3Wt1_1(2)

                End If

                ' Only odd steps fire, so step 2 and every other even step pass no slots and just
                ' advance the counter.
                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 3 Then

                    PutJbk1_3Shot1_1_3Wt1_1(3)
                    PutJbk1_3Shot1_1_3Wt1_1(4)
                    PutJbk1_3Shot1_1_3Wt1_1(5)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 5 Then

                    PutJbk1_3Shot1_1_3Wt1_1(6)
                    PutJbk1_3Shot1_1_3Wt1_1(7)
                    PutJbk1_3Shot1_1_3Wt1_1(8)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 7 Then

                    PutJbk1_3Shot1_1_3Wt1_1(9)
                    PutJbk1_3Shot1_1_3Wt1_1(10)
                    PutJbk1_3Shot1_1_3Wt1_1(11)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 9 Then

                    PutJbk1_3Shot1_1_3Wt1_1(12)
                    PutJbk1_3Shot1_1_3Wt1_1(13)
                    PutJbk1_3Shot1_1_3Wt1_1(14)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 11 Then

                    PutJbk1_3Shot1_1_3Wt1_1(15)
                    PutJbk1_3Shot1_1_3Wt1_1(16)
                    PutJbk1_3Shot1_1_3Wt1_1(17)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 13 Then

                    PutJbk1_3Shot1_1_3Wt1_1(18)
                    PutJbk1_3Shot1_1_3Wt1_1(19)
                    PutJbk1_3Shot1_1_3Wt1_1(20)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 15 Then

                    PutJbk1_3Shot1_1_3Wt1_1(21)
                    PutJbk1_3Shot1_1_3Wt1_1(22)
                    PutJbk1_3Shot1_1_3Wt1_1(23)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 17 Then

                    PutJbk1_3Shot1_1_3Wt1_1(24)
                    PutJbk1_3Shot1_1_3Wt1_1(25)
                    PutJbk1_3Shot1_1_3Wt1_1(26)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 19 Then

                    PutJbk1_3Shot1_1_3Wt1_1(27)
                    PutJbk1_3Shot1_1_3Wt1_1(28)
                    PutJbk1_3Shot1_1_3Wt1_1(29)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 21 Then

                    PutJbk1_3Shot1_1_3Wt1_1(30)
                    PutJbk1_3Shot1_1_3Wt1_1(31)
                    PutJbk1_3Shot1_1_3Wt1_1(32)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 23 Then

                    PutJbk1_3Shot1_1_3Wt1_1(33)
                    PutJbk1_3Shot1_1_3Wt1_1(34)
                    PutJbk1_3Shot1_1_3Wt1_1(35)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 25 Then

                    PutJbk1_3Shot1_1_3Wt1_1(36)
                    PutJbk1_3Shot1_1_3Wt1_1(37)
                    PutJbk1_3Shot1_1_3Wt1_1(38)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 27 Then

                    PutJbk1_3Shot1_1_3Wt1_1(39)
                    PutJbk1_3Shot1_1_3Wt1_1(40)
                    PutJbk1_3Shot1_1_3Wt1_1(41)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 29 Then

                    PutJbk1_3Shot1_1_3Wt1_1(42)
                    PutJbk1_3Shot1_1_3Wt1_1(43)
                    PutJbk1_3Shot1_1_3Wt1_1(44)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 31 Then

                    PutJbk1_3Shot1_1_3Wt1_1(45)
                    PutJbk1_3Shot1_1_3Wt1_1(46)
                    PutJbk1_3Shot1_1_3Wt1_1(47)

                End If

                ' The reset comes after all the step checks, so step 32 itself fires nothing; the
                ' next call makes the step 1 again. The pattern therefore repeats every 32 calls,
                ' with a volley on every second call.
                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St >= 32 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 0

            End If

            ' For m_Jiki_No 30 volleys have five slots each, so the same 16 odd steps cover all 80
            ' slots. Step k passes slot 5 * (k - 1) / 2 and the next four; for example step 3
            ' passes 5 to 9.
            If m_Jiki_No = 30 Then

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 1 Then

                    ' Step 1 passes slots 0 to 4, which later share one spread group centred on
                    ' slot 2.
                    PutJbk1_3Shot1_1_3Wt1_1(0)
                    PutJbk1_3Shot1_1_3Wt1_1(1)
                    PutJbk1_3Shot1_1_3Wt1_1(2)
                    PutJbk1_3Shot1_1_3Wt1_1(3)
                    PutJbk1_3Shot1_1_3Wt1_1(4)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 3 Then

                    PutJbk1_3Shot1_1_3Wt1_1(5)
                    PutJbk1_3Shot1_1_3Wt1_1(6)
                    PutJbk1_3Shot1_1_3Wt1_1(7)
                    PutJbk1_3Shot1_1_3Wt1_1(8)
                    PutJbk1_3Shot1_1_3Wt1_1(9)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 5 Then

                    PutJbk1_3Shot1_1_3Wt1_1(10)
                    PutJbk1_3Shot1_1_3Wt1_1(11)
                    PutJbk1_3Shot1_1_3Wt1_1(12)
                    PutJbk1_3Shot1_1_3Wt1_1(13)
                    PutJbk1_3Shot1_1_3Wt1_1(14)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 7 Then

                    PutJbk1_3Shot1_1_3Wt1_1(15)
                    PutJbk1_3Shot1_1_3Wt1_1(16)
                    PutJbk1_3Shot1_1_3Wt1_1(17)
                    PutJbk1_3Shot1_1_3Wt1_1(18)
                    PutJbk1_3Shot1_1_3Wt1_1(19)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 9 Then

                    PutJbk1_3Shot1_1_3Wt1_1(20)
                    PutJbk1_3Shot1_1_3Wt1_1(21)
                    PutJbk1_3Shot1_1_3Wt1_1(22)
                    PutJbk1_3Shot1_1_3Wt1_1(23)
                    PutJbk1_3Shot1_1_3Wt1_1(24)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 11 Then

                    PutJbk1_3Shot1_1_3Wt1_1(25)
                    PutJbk1_3Shot1_1_3Wt1_1(26)
                    PutJbk1_3Shot1_1_3Wt1_1(27)
                    PutJbk1_3Shot1_1_3Wt1_1(28)
                    PutJbk1_3Shot1_1_3Wt1_1(29)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 13 Then

                    PutJbk1_3Shot1_1_3Wt1_1(30)
                    PutJbk1_3Shot1_1_3Wt1_1(31)
                    PutJbk1_3Shot1_1_3Wt1_1(32)
                    PutJbk1_3Shot1_1_3Wt1_1(33)
                    PutJbk1_3Shot1_1_3Wt1_1(34)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 15 Then

                    PutJbk1_3Shot1_1_3Wt1_1(35)
                    PutJbk1_3Shot1_1_3Wt1_1(36)
                    PutJbk1_3Shot1_1_3Wt1_1(37)
                    PutJbk1_3Shot1_1_3Wt1_1(38)
                    PutJbk1_3Shot1_1_3Wt1_1(39)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 17 Then

                    PutJbk1_3Shot1_1_3Wt1_1(40)
                    PutJbk1_3Shot1_1_3Wt1_1(41)
                    PutJbk1_3Shot1_1_3Wt1_1(42)
                    PutJbk1_3Shot1_1_3Wt1_1(43)
                    PutJbk1_3Shot1_1_3Wt1_1(44)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 19 Then

                    PutJbk1_3Shot1_1_3Wt1_1(45)
                    PutJbk1_3Shot1_1_3Wt1_1(46)
                    PutJbk1_3Shot1_1_3Wt1_1(47)
                    PutJbk1_3Shot1_1_3Wt1_1(48)
                    PutJbk1_3Shot1_1_3Wt1_1(49)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 21 Then

                    PutJbk1_3Shot1_1_3Wt1_1(50)
                    PutJbk1_3Shot1_1_3Wt1_1(51)
                    PutJbk1_3Shot1_1_3Wt1_1(52)
                    PutJbk1_3Shot1_1_3Wt1_1(53)
                    PutJbk1_3Shot1_1_3Wt1_1(54)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 23 Then

                    PutJbk1_3Shot1_1_3Wt1_1(55)
                    PutJbk1_3Shot1_1_3Wt1_1(56)
                    PutJbk1_3Shot1_1_3Wt1_1(57)
                    PutJbk1_3Shot1_1_3Wt1_1(58)
                    PutJbk1_3Shot1_1_3Wt1_1(59)
                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 25 Then

                    PutJbk1_3Shot1_1_3Wt1_1(60)
                    PutJbk1_3Shot1_1_3Wt1_1(61)
                    PutJbk1_3Shot1_1_3Wt1_1(62)
                    PutJbk1_3Shot1_1_3Wt1_1(63)
                    PutJbk1_3Shot1_1_3Wt1_1(64)
                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 27 Then

                    PutJbk1_3Shot1_1_3Wt1_1(65)
                    PutJbk1_3Shot1_1_3Wt1_1(66)
                    PutJbk1_3Shot1_1_3Wt1_1(67)
                    PutJbk1_3Shot1_1_3Wt1_1(68)
                    PutJbk1_3Shot1_1_3Wt1_1(69)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 29 Then

                    PutJbk1_3Shot1_1_3Wt1_1(70)
                    PutJbk1_3Shot1_1_3Wt1_1(71)
                    PutJbk1_3Shot1_1_3Wt1_1(72)
                    PutJbk1_3Shot1_1_3Wt1_1(73)
                    PutJbk1_3Shot1_1_3Wt1_1(74)

                End If

                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 31 Then

                    PutJbk1_3Shot1_1_3Wt1_1(75)
                    PutJbk1_3Shot1_1_3Wt1_1(76)
                    PutJbk1_3Shot1_1_3Wt1_1(77)
                    PutJbk1_3Shot1_1_3Wt1_1(78)
                    PutJbk1_3Shot1_1_3Wt1_1(79)

                End If

                ' Same 32-call cycle as above. The two branches test different m_Jiki_No values,
                ' so at most one of them runs per call.
                If ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St >= 32 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 0

            End If

        End If

        ' All 80 slots are scanned for every m_Jiki_No. A slot still active from one mode keeps
        ' moving even if that slot lies outside the range the current mode passes out.
        For i = 0 To 79

            ' Inactive slots are skipped entirely: they are neither moved nor tested for hits.
            If ch_Jbk1_3_Shot1_1_3Wt1_1_Active(i) = 1 Then

                ' m_Jiki_No 3 has no homing phase. Its heading is rewritten on every call from the
                ' slot's place in its triple, so each bullet flies straight. Only slots 0 to 47
                ' get a heading here; other slots keep whatever Dr already holds.
                If m_Jiki_No = 3 Then

                    ' Even m_Back_No values 2 to 8 take the narrower spread of 60 per step, and
                    ' odd values and 10 take 100 below. Any other m_Back_No leaves the heading
                    ' untouched for this mode.
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 _
                        Or m_Back_No = 8 Then

                        ' Pi3_2 is 3π/2. With screen y growing downward, Sin(3π/2) =
                        ' -1, so this angle points straight up. In each triple the middle slot
                        ' gets offset 0. The outer two get -60 and +60 radians, which are equal
                        ' and opposite. For example, i = 0 gives 3π/2 - 60 and i = 2 gives 3π/2 +
                        ' 60. Cos and Sin are periodic, so the angle is not reduced to 0..2π.
                        If i >= 0 And i <= 2 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 60 * (1 - i)

                        ' Each triple repeats the formula around its own middle slot. For i = 3 to
                        ' 5 the centre is 4, so slot 3 gets Pi3_2 - 60, slot 4 Pi3_2 and slot 5
                        ' Pi3_2 + 60.
                        If i >= 3 And i <= 5 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 60 * (4 - i)

                        If i >= 6 And i <= 8 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 60 * (7 - i)

                        If i >= 9 And i <= 11 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 60 * (10 - i)

                        If i >= 12 And i <= 14 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 60 * (13 - i)

                        If i >= 15 And i <= 17 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 60 * (16 - i)

                        If i >= 18 And i <= 20 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 60 * (19 - i)

                        If i >= 21 And i <= 23 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 60 * (22 - i)

                        If i >= 24 And i <= 26 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 60 * (25 - i)

                        If i >= 27 And i <= 29 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 60 * (28 - i)

                        If i >= 30 And i <= 32 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 60 * (31 - i)

                        If i >= 33 And i <= 35 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 60 * (34 - i)

                        If i >= 36 And i <= 38 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 60 * (37 - i)

                        If i >= 39 And i <= 41 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 60 * (40 - i)

                        If i >= 42 And i <= 44 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 60 * (43 - i)

                        If i >= 45 And i <= 47 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 60 * (46 - i)

                    End If

                    ' Odd m_Back_No values 1 to 9, and 10, take the 100-per-step spread. For
                    ' example, slot 0 gets Pi3_2 - 100 and slot 2 gets Pi3_2 + 100.
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 _
                        Or m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then


                        ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) += 1

                        If i >= 0 And i <= 2 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 100 * (1 - i)

                        If i >= 3 And i <= 5 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 100 * (4 - i)

                        If i >= 6 And i <= 8 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 100 * (7 - i)

                        If i >= 9 And i <= 11 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 100 * (10 - i)

                        If i >= 12 And i <= 14 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 100 * (13 - i)

                        If i >= 15 And i <= 17 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 100 * (16 - i)

                        If i >= 18 And i <= 20 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 100 * (19 - i)

                        If i >= 21 And i <= 23 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 100 * (22 - i)

                        If i >= 24 And i <= 26 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 100 * (25 - i)

                        If i >= 27 And i <= 29 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 100 * (28 - i)

                        If i >= 30 And i <= 32 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 100 * (31 - i)

                        If i >= 33 And i <= 35 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 100 * (34 - i)

                        If i >= 36 And i <= 38 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 100 * (37 - i)

                        If i >= 39 And i <= 41 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 100 * (40 - i)

                        If i >= 42 And i <= 44 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 100 * (43 - i)

                        If i >= 45 And i <= 47 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                            Pi3_2 - 100 * (46 - i)

                    End If

                End If

                ' m_Jiki_No 2 adds a per-slot size counter (Szt, Sz) and a two-phase heading
                ' driven by Drt.
                If m_Jiki_No = 2 Then

                    ' Szt counts calls for this slot since it was last zeroed outside this method.
                    ch_Jbk1_3_Shot1_1_3Wt1_1_Szt(i) += 1

                    ' Sz grows by 1 on each call while Szt is 1 to 32. Starting from Szt = 0, Sz
                    ' ends 32 larger after 32 calls.
                    If ch_Jbk1_3_Shot1_1_3Wt1_1_Szt(i) >= 1 And _
                        ch_Jbk1_3_Shot1_1_3Wt1_1_Szt(i) <= 32 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(i) += 1

                    ' Once Szt reaches 33 it is pinned at 34, outside the 1 to 32 range, so it
                    ' never falls back into the growth window and Sz stops growing for good.
                    If ch_Jbk1_3_Shot1_1_3Wt1_1_Szt(i) >= 33 Then _
                        ch_Jbk1_3_Shot1_1_3Wt1_1_Szt(i) = 34


                    ' Drt runs a cycle for each slot. Calls 1 to 5 set a fixed spread and calls 6
                    ' to 40 steer toward the aim point. Calls 41 to 60 write no Dr, so the bullet
                    ' keeps its last homing heading.
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 _
                        Or m_Back_No = 8 Then

                        ' Drt is advanced before it is tested, so a slot whose Drt starts at 0
                        ' sees 1 on its first call here and takes the spread heading.
                        ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) += 1

                        ' The spread here is 40 per step, narrower than the 100 used for odd
                        ' m_Back_No; the middle slot of each triple still points straight up. Only
                        ' slots 0 to 47 are covered.
                        If ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) >= 1 And _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) <= 5 Then

                            If i >= 0 And i <= 2 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (1 - i)

                            If i >= 3 And i <= 5 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (4 - i)

                            If i >= 6 And i <= 8 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (7 - i)

                            If i >= 9 And i <= 11 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (10 - i)

                            If i >= 12 And i <= 14 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (13 - i)

                            If i >= 15 And i <= 17 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (16 - i)

                            If i >= 18 And i <= 20 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (19 - i)

                            If i >= 21 And i <= 23 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (22 - i)

                            If i >= 24 And i <= 26 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (25 - i)

                            If i >= 27 And i <= 29 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (28 - i)

                            If i >= 30 And i <= 32 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (31 - i)

                            If i >= 33 And i <= 35 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (34 - i)

                            If i >= 36 And i <= 38 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (37 - i)

                            If i >= 39 And i <= 41 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (40 - i)

                            If i >= 42 And i <= 44 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (43 - i)

                            If i >= 45 And i <= 47 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (46 - i)

                        End If


                        ' Homing phase. The aim point is (Screen_Width / 2, -1000), horizontally centred
                        ' and 1000 pixels above the top. The +15 measures from the centre of the
                        ' bullet's 30-pixel box. Atan2 gives the angle from the target to the
                        ' bullet, and adding π turns it around. For example, a bullet whose centre
                        ' is at x = Screen_Width / 2 gives Atan2(positive, 0) = π/2, and π/2 + π = 3π/2,
                        ' which is straight up.
                        If ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) >= 6 And _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) <= 40 Then _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = Math.PI + _
                            Math.Atan2(ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) + 15 - (-1000), _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 15 - Screen_Width / 2)

                        ' Resetting to 0 rather than 1 lets the increment at the top of this
                        ' branch bring Drt to 1 on the next call, where the spread is set again.
                        ' One full cycle is therefore 61 calls.
                        If ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) >= 61 Then _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) = 0

                    End If

                    ' This is the same three-phase Drt cycle with the 100-per-step spread, for odd
                    ' m_Back_No and 10. A given m_Back_No matches only one of the two sets, so Drt
                    ' advances once per call.
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 _
                        Or m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then

                        ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) += 1

                        ' Slot 0 gets Pi3_2 - 100 here and slot 2 gets Pi3_2 + 100, against -40
                        ' and +40 in the even-m_Back_No branch.
                        If ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) >= 1 And _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) <= 5 Then

                            If i >= 0 And i <= 2 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (1 - i)

                            If i >= 3 And i <= 5 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (4 - i)

                            If i >= 6 And i <= 8 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (7 - i)

                            If i >= 9 And i <= 11 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (10 - i)

                            If i >= 12 And i <= 14 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (13 - i)

                            If i >= 15 And i <= 17 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (16 - i)

                            If i >= 18 And i <= 20 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (19 - i)

                            If i >= 21 And i <= 23 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (22 - i)

                            If i >= 24 And i <= 26 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (25 - i)

                            If i >= 27 And i <= 29 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (28 - i)

                            If i >= 30 And i <= 32 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (31 - i)

                            If i >= 33 And i <= 35 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (34 - i)

                            If i >= 36 And i <= 38 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (37 - i)

                            If i >= 39 And i <= 41 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (40 - i)

                            If i >= 42 And i <= 44 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (43 - i)

                            If i >= 45 And i <= 47 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (46 - i)

                        End If


                        ' The homing heading does not depend on the slot number. During calls 6 to
                        ' 40 every bullet is aimed at the same point, so headings that started
                        ' spread apart turn toward one another.
                        If ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) >= 6 And _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) <= 40 Then _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = Math.PI + _
                            Math.Atan2(ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) + 15 - (-1000), _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 15 - Screen_Width / 2)


                        If ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) >= 61 Then _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) = 0

                    End If

                End If

                ' m_Jiki_No 30 repeats the Szt growth and Drt cycle of m_Jiki_No 2, but spreads in
                ' groups of five across all 80 slots.
                If m_Jiki_No = 30 Then

                    ch_Jbk1_3_Shot1_1_3Wt1_1_Szt(i) += 1

                    If ch_Jbk1_3_Shot1_1_3Wt1_1_Szt(i) >= 1 And _
                        ch_Jbk1_3_Shot1_1_3Wt1_1_Szt(i) <= 32 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(i) += 1

                    If ch_Jbk1_3_Shot1_1_3Wt1_1_Szt(i) >= 33 Then _
                        ch_Jbk1_3_Shot1_1_3Wt1_1_Szt(i) = 34


                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 _
                        Or m_Back_No = 8 Then

                        ' Drt keeps the 61-call cycle used by the m_Jiki_No 2 branches: spread,
                        ' homing, hold, then reset.
                        ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) += 1

                        ' Within each group of five the third slot is the centre. For i = 0 to 4
                        ' the factor 2 - i runs 2, 1, 0, -1, -2, giving Pi3_2 - 80, Pi3_2 - 40,
                        ' Pi3_2, Pi3_2 + 40 and Pi3_2 + 80.
                        If ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) >= 1 And ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) <= 5 Then

                            If i >= 0 And i <= 4 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (2 - i)

                            ' The centre moves by five per group, 2, 7, 12 and so on up to 77 for
                            ' slots 75 to 79.
                            If i >= 5 And i <= 9 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (7 - i)

                            If i >= 10 And i <= 14 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (12 - i)

                            If i >= 15 And i <= 19 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (17 - i)

                            If i >= 20 And i <= 24 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (22 - i)

                            If i >= 25 And i <= 29 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (27 - i)

                            If i >= 30 And i <= 34 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (32 - i)

                            If i >= 35 And i <= 39 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (37 - i)

                            If i >= 40 And i <= 44 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (42 - i)

                            If i >= 45 And i <= 49 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (47 - i)

                            If i >= 50 And i <= 54 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (52 - i)

                            If i >= 55 And i <= 59 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (57 - i)

                            If i >= 60 And i <= 64 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (62 - i)

                            If i >= 65 And i <= 69 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (67 - i)

                            If i >= 70 And i <= 74 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (72 - i)

                            If i >= 75 And i <= 79 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 40 * (77 - i)

                        End If


                        ' The aim point and formula match the m_Jiki_No 2 homing step, so modes 2
                        ' and 30 steer toward the same point.
                        If ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) >= 6 And _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) <= 40 Then _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = Math.PI + _
                            Math.Atan2(ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) + 15 - (-1000), ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 15 - Screen_Width / 2)

                        If ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) >= 61 Then _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) = 0

                    End If

                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 _
                        Or m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then

                        ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) += 1

                        If ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) >= 1 And ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) <= 5 Then

                            ' With 100 per step the outer slots of a group get offsets of 200. For
                            ' example, slot 5 in the second group has centre 7 and gets Pi3_2 -
                            ' 100 * 2.
                            If i >= 0 And i <= 4 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (2 - i)

                            If i >= 5 And i <= 9 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (7 - i)

                            If i >= 10 And i <= 14 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (12 - i)

                            If i >= 15 And i <= 19 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (17 - i)

                            If i >= 20 And i <= 24 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (22 - i)

                            If i >= 25 And i <= 29 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (27 - i)

                            If i >= 30 And i <= 34 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (32 - i)

                            If i >= 35 And i <= 39 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (37 - i)

                            If i >= 40 And i <= 44 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (42 - i)

                            If i >= 45 And i <= 49 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (47 - i)

                            If i >= 50 And i <= 54 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (52 - i)

                            If i >= 55 And i <= 59 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (57 - i)

                            If i >= 60 And i <= 64 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (62 - i)

                            If i >= 65 And i <= 69 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (67 - i)

                            If i >= 70 And i <= 74 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (72 - i)

                            If i >= 75 And i <= 79 Then ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = _
                                Pi3_2 - 100 * (77 - i)

                        End If


                        If ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) >= 6 And _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) <= 40 Then _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = Math.PI + _
                            Math.Atan2(ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) + 15 - (-1000), ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 15 - Screen_Width / 2)

                        If ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) >= 61 Then _
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) = 0

                    End If

                End If

                ' Dx and Dy are rewritten to 32 on every call, so the speed is fixed at 32 pixels
                ' per call in every mode, and any other value stored in them before this point is
                ' overwritten.
                ch_Jbk1_3_Shot1_1_3Wt1_1_Dx(i) = 32
                ch_Jbk1_3_Shot1_1_3Wt1_1_Dy(i) = 32
                ' Position moves by the heading's cosine and sine scaled by 32. For Dr = Pi3_2,
                ' Cos is 0 and Sin is -1, so Px stays put and Py drops by 32, moving the bullet up
                ' the screen.
                ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) += _
                    ch_Jbk1_3_Shot1_1_3Wt1_1_Dx(i) * Math.Cos( _
                    ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i))
                ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) += _
                    ch_Jbk1_3_Shot1_1_3Wt1_1_Dy(i) * Math.Sin( _
                    ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i))

                ' A bullet is dropped once it is 240 pixels past either side of Screen_Width, or 100
                ' pixels past the top or past Screen_Height. The margins are wider sideways, where the
                ' spread angles send bullets.
                If ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) <= -240 Or ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) >= Screen_Width + 240 Or ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) <= -100 Or ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) >= Screen_Height + 100 Then

                    ' An off-screen bullet is parked at -5550 on both axes and cleared. The enemy
                    ' and missile tests below still run this call, using the parked coordinates.
                    ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) = -5550
                    ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) = -5550
                    ch_Jbk1_3_Shot1_1_3Wt1_1_Active(i) = 0

                End If


                ' ii walks every enemy index, and the index range decides how a hit is treated.
                Dim ii As Integer
                For ii = 0 To ch_Teki1_1_MAX

                    ' Enemies 0 to 54 do not stop the bullet. A hit records Stb and may set
                    ' BonBon, but Active stays 1, so one bullet can strike several of them in a
                    ' call and the same one again on later calls.
                    If ii >= 0 And ii <= 54 Then

                        ' Enemies count only inside a vertical band that starts at y = 190 and
                        ' ends 160 above Screen_Height.
                        If ch_Teki1_1_Py(ii) >= 190 And ch_Teki1_1_Py(ii) <= Screen_Height - 160 Then

                            ' This is an overlap test with inclusive edges between the bullet's 30
                            ' by 30 box at (Px, Py) and a box 30 wide and 60 tall at the enemy's
                            ' (Px, Py). For example, a bullet at x = 100 overlaps horizontally
                            ' with an enemy whose Px is from 70 to 130.
                            If ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 30 >= ch_Teki1_1_Px(ii) And ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) <= ch_Teki1_1_Px(ii) + 30 And ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) + 30 >= ch_Teki1_1_Py(ii) And ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) <= ch_Teki1_1_Py(ii) + 60 Then

                                ' With m_Laser_On 0 any enemy in this range gets BonBon set; with
                                ' m_Laser_On 1 only enemies 31 to 36 do. Any other m_Laser_On sets
                                ' no BonBon, though Stb is still recorded.
                                If m_Laser_On = 0 Then ch_Teki1_1_BonBon(ii) = 1

                                If m_Laser_On = 1 Then
                                    If ii >= 31 And ii <= 36 Then
                                        ch_Teki1_1_BonBon(ii) = 1
                                    End If
                                End If

                                ' Stb(i, ii) is set on every overlap, whether or not BonBon was
                                ' set, and nothing in this method clears it.
                                ch_Jbk1_3_Shot1_1_3Wt1_1_Stb(i, ii) = 1

                            End If

                        End If

                    End If


                    ' Enemy 55 ends the bullet on any overlap and records Stb. BonBon is set only
                    ' when m_Laser_On is 0, m_Back_No is 1 to 10 and m_GameTime has reached 3800;
                    ' before that, hits are recorded without the flag.
                    If ii = 55 Then
                        ' Unlike enemies 0 to 54, enemy 55 has no upper bound at Screen_Height -
                        ' 160, so it is still tested near the bottom of the screen.
                        If ch_Teki1_1_Py(ii) >= 190 Then
                            If ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 30 >= ch_Teki1_1_Px(ii) And ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) <= ch_Teki1_1_Px(ii) + 30 And ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) + 30 >= ch_Teki1_1_Py(ii) And ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) <= ch_Teki1_1_Py(ii) + 60 Then
                                If m_Laser_On = 0 Then
                                    If m_Back_No >= 1 And m_Back_No <= 10 Then
                                        If m_GameTime >= 3800 Then
                                            ch_Teki1_1_BonBon(ii) = 1
                                        End If
                                    End If
                                End If
                                ' Clearing Active does not leave the ii loop, so later enemies and
                                ' both missile sets are still tested with this bullet's position
                                ' during this call.
                                ch_Jbk1_3_Shot1_1_3Wt1_1_Active(i) = 0
                                ch_Jbk1_3_Shot1_1_3Wt1_1_Stb(i, ii) = 1
                            End If
                        End If
                    End If

                    ' Enemies 56 up to ch_Teki1_1_MAX get BonBon on every overlap and end the
                    ' bullet, with only the y >= 190 bound. If ch_Teki1_1_MAX is below 56 this
                    ' block never runs.
                    If ii >= 56 And ii <= ch_Teki1_1_MAX Then
                        If ch_Teki1_1_Py(ii) >= 190 Then
                            If ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 30 >= ch_Teki1_1_Px(ii) And ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) <= ch_Teki1_1_Px(ii) + 30 And ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) + 30 >= ch_Teki1_1_Py(ii) And ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) <= ch_Teki1_1_Py(ii) + 60 Then
                                ch_Teki1_1_BonBon(ii) = 1
                                ch_Jbk1_3_Shot1_1_3Wt1_1_Active(i) = 0
                                ch_Jbk1_3_Shot1_1_3Wt1_1_Stb(i, ii) = 1
                            End If
                        End If
                    End If

                Next ii

                ' Missile overlap uses a box 40 wide, from 10 left of the missile's x to 30 right
                ' of it, and 40 tall from its y, tested against the bullet's 30 by 30 box. A hit
                ' sets only the missile's flag; the bullet stays active and can clear several
                ' missiles in one call.
                Dim iii As Integer
                Dim jjj As Integer
                ' Each enemy has 17 missiles, 0 to 16, in this set. Only missiles at or below y =
                ' Screen_Height - 500 are tested.
                For iii = 0 To ch_Teki1_1_MAX

                    For jjj = 0 To 16

                        If ch_Teki1_1_M_Val1_1_0_y(iii, jjj) >= Screen_Height - 500 Then

                            ' For a bullet at x = 100, missiles whose x is from 70 to 140 pass the
                            ' horizontal part: 130 >= x - 10 and 100 <= x + 30.
                            If ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 30 >= ch_Teki1_1_M_Val1_1_0_x(iii, jjj) - 10 And ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) <= ch_Teki1_1_M_Val1_1_0_x(iii, jjj) + 30 And ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) + 30 >= ch_Teki1_1_M_Val1_1_0_y(iii, jjj) And ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) <= ch_Teki1_1_M_Val1_1_0_y(iii, jjj) + 40 Then

                                ' Only the flag is set; the missile's coordinates are not moved or
                                ' cleared here.
                                ch_Teki1_1_M_Val1_1_0_bonbon(iii, jjj) = 1

                            End If

                        End If

                    Next jjj

                Next iii

                ' The second missile set, the _1 arrays, gets the same y filter and box test as
                ' the _0 set, with its own 17 missiles per enemy. A missile can be flagged in both
                ' sets by the same bullet.
                Dim iii1 As Integer
                Dim jjj1 As Integer
                For iii1 = 0 To ch_Teki1_1_MAX

                    For jjj1 = 0 To 16

                        If ch_Teki1_1_M_Val1_1_1_y(iii1, jjj1) >= Screen_Height - 500 Then

                            If ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) + 30 >= ch_Teki1_1_M_Val1_1_1_x(iii1, jjj1) - 10 And ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) <= ch_Teki1_1_M_Val1_1_1_x(iii1, jjj1) + 30 And ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) + 30 >= ch_Teki1_1_M_Val1_1_1_y(iii1, jjj1) And ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) <= ch_Teki1_1_M_Val1_1_1_y(iii1, jjj1) + 40 Then

                                ch_Teki1_1_M_Val1_1_1_bonbon(iii1, jjj1) = 1

                            End If

                        End If

                    Next jjj1

                Next iii1


            End If

        Next i


    End Sub

End Class
