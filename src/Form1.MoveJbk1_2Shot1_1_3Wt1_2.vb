' Moves a pool of up to 80 shots held in parallel arrays indexed by slot k. While
' ch_Jbk1_2_Shot1_1_3Wt1_2_Py_Ft is 1, it also launches new shots and hit-tests every active one
' against the ch_Teki1_1 enemies and two missile tables. Each call first advances the launch
' counter Py_St and hands slot indices to PutJbk1_2Shot1_1_3Wt1_2. Then, for each active slot, it
' sets the heading Dr, steps the shot along it, retires it past the screen margins, and runs the
' enemy and missile tests at the new position. m_Jiki_No decides the group size (three or five
' slots) and whether headings later turn toward a fixed point, while the m_Back_No set (1, 3, 5,
' 7, 9, 10 or 2, 4, 6, 8) picks the fan spread. Hits only raise flags (BonBon, bonbon, Stb), and
' all state lives in Form1 fields, each counter moving by at most one per call.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Slots already in flight get their heading, movement and hit tests whether or not Py_Ft is 1,
    ''' so clearing that flag only stops new launches. Py_St, Drt and Szt step once per call and the
    ''' speed is a fixed 32 per call, so every timing below is counted in calls.
    ''' </summary>
    Private Sub MoveJbk1_2Shot1_1_3Wt1_2()
        '動き
        '発射
        If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_Ft = 1 Then
            ' Py_St counts calls while firing is on. Launches happen only on the odd counts 1, 3,
            ' ..., 31, so a group leaves every second call and sixteen groups make one volley. The
            ' even counts launch nothing.
            ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St + 1
            ' For m_Jiki_No 1 and 2, each odd count launches three consecutive slots. Group g (0
            ' to 15) fires at count 2g + 1 with slots 3g to 3g + 2; for example, count 7 is g = 3,
            ' giving slots 9, 10 and 11. Only slots 0 to 47 are ever launched for these values.
            If m_Jiki_No = 1 Or m_Jiki_No = 2 Then
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 1 Then
                    PutJbk1_2Shot1_1_3Wt1_2(0)
                    PutJbk1_2Shot1_1_3Wt1_2(1)
                    PutJbk1_2Shot1_1_3Wt1_2(2)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 3 Then
                    PutJbk1_2Shot1_1_3Wt1_2(3)
                    PutJbk1_2Shot1_1_3Wt1_2(4)
                    PutJbk1_2Shot1_1_3Wt1_2(5)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 5 Then
                    PutJbk1_2Shot1_1_3Wt1_2(6)
                    PutJbk1_2Shot1_1_3Wt1_2(7)
                    PutJbk1_2Shot1_1_3Wt1_2(8)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 7 Then
                    PutJbk1_2Shot1_1_3Wt1_2(9)
                    PutJbk1_2Shot1_1_3Wt1_2(10)
                    PutJbk1_2Shot1_1_3Wt1_2(11)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 9 Then
                    PutJbk1_2Shot1_1_3Wt1_2(12)
                    PutJbk1_2Shot1_1_3Wt1_2(13)
                    PutJbk1_2Shot1_1_3Wt1_2(14)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 11 Then
                    PutJbk1_2Shot1_1_3Wt1_2(15)
                    PutJbk1_2Shot1_1_3Wt1_2(16)
                    PutJbk1_2Shot1_1_3Wt1_2(17)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 13 Then
                    PutJbk1_2Shot1_1_3Wt1_2(18)
                    PutJbk1_2Shot1_1_3Wt1_2(19)
                    PutJbk1_2Shot1_1_3Wt1_2(20)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 15 Then
                    PutJbk1_2Shot1_1_3Wt1_2(21)
                    PutJbk1_2Shot1_1_3Wt1_2(22)
                    PutJbk1_2Shot1_1_3Wt1_2(23)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 17 Then
                    PutJbk1_2Shot1_1_3Wt1_2(24)
                    PutJbk1_2Shot1_1_3Wt1_2(25)
                    PutJbk1_2Shot1_1_3Wt1_2(26)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 19 Then
                    PutJbk1_2Shot1_1_3Wt1_2(27)
                    PutJbk1_2Shot1_1_3Wt1_2(28)
                    PutJbk1_2Shot1_1_3Wt1_2(29)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 21 Then
                    PutJbk1_2Shot1_1_3Wt1_2(30)
                    PutJbk1_2Shot1_1_3Wt1_2(31)
                    PutJbk1_2Shot1_1_3Wt1_2(32)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 23 Then
                    PutJbk1_2Shot1_1_3Wt1_2(33)
                    PutJbk1_2Shot1_1_3Wt1_2(34)
                    PutJbk1_2Shot1_1_3Wt1_2(35)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 25 Then
                    PutJbk1_2Shot1_1_3Wt1_2(36)
                    PutJbk1_2Shot1_1_3Wt1_2(37)
                    PutJbk1_2Shot1_1_3Wt1_2(38)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 27 Then
                    PutJbk1_2Shot1_1_3Wt1_2(39)
                    PutJbk1_2Shot1_1_3Wt1_2(40)
                    PutJbk1_2Shot1_1_3Wt1_2(41)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 29 Then
                    PutJbk1_2Shot1_1_3Wt1_2(42)
                    PutJbk1_2Shot1_1_3Wt1_2(43)
                    PutJbk1_2Shot1_1_3Wt1_2(44)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 31 Then
                    PutJbk1_2Shot1_1_3Wt1_2(45)
                    PutJbk1_2Shot1_1_3Wt1_2(46)
                    PutJbk1_2Shot1_1_3Wt1_2(47)
                End If
                ' The count climbs from 1 to 32 and is set back to 0 on 32, so the next call
                ' counts 1 again and relaunches slots 0 to 2. The volley therefore repeats every
                ' 32 calls. This reset sits inside the 1-or-2 block and the 3 block, so for any
                ' other m_Jiki_No the count is not reset here.
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St >= 32 Then
                    ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 0
                End If
            End If
            ' For m_Jiki_No 3, each odd count launches five slots: group g fires at count 2g + 1
            ' with slots 5g to 5g + 4. The sixteen groups use all 80 slots; for example, count 9
            ' is g = 4, giving slots 20 to 24.
            If m_Jiki_No = 3 Then
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 1 Then
                    PutJbk1_2Shot1_1_3Wt1_2(0)
                    PutJbk1_2Shot1_1_3Wt1_2(1)
                    PutJbk1_2Shot1_1_3Wt1_2(2)
                    PutJbk1_2Shot1_1_3Wt1_2(3)
                    PutJbk1_2Shot1_1_3Wt1_2(4)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 3 Then
                    PutJbk1_2Shot1_1_3Wt1_2(5)
                    PutJbk1_2Shot1_1_3Wt1_2(6)
                    PutJbk1_2Shot1_1_3Wt1_2(7)
                    PutJbk1_2Shot1_1_3Wt1_2(8)
                    PutJbk1_2Shot1_1_3Wt1_2(9)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 5 Then
                    PutJbk1_2Shot1_1_3Wt1_2(10)
                    PutJbk1_2Shot1_1_3Wt1_2(11)
                    PutJbk1_2Shot1_1_3Wt1_2(12)
                    PutJbk1_2Shot1_1_3Wt1_2(13)
                    PutJbk1_2Shot1_1_3Wt1_2(14)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 7 Then
                    PutJbk1_2Shot1_1_3Wt1_2(15)
                    PutJbk1_2Shot1_1_3Wt1_2(16)
                    PutJbk1_2Shot1_1_3Wt1_2(17)
                    PutJbk1_2Shot1_1_3Wt1_2(18)
                    PutJbk1_2Shot1_1_3Wt1_2(19)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 9 Then
                    PutJbk1_2Shot1_1_3Wt1_2(20)
                    PutJbk1_2Shot1_1_3Wt1_2(21)
                    PutJbk1_2Shot1_1_3Wt1_2(22)
                    PutJbk1_2Shot1_1_3Wt1_2(23)
                    PutJbk1_2Shot1_1_3Wt1_2(24)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 11 Then
                    PutJbk1_2Shot1_1_3Wt1_2(25)
                    PutJbk1_2Shot1_1_3Wt1_2(26)
                    PutJbk1_2Shot1_1_3Wt1_2(27)
                    PutJbk1_2Shot1_1_3Wt1_2(28)
                    PutJbk1_2Shot1_1_3Wt1_2(29)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 13 Then
                    PutJbk1_2Shot1_1_3Wt1_2(30)
                    PutJbk1_2Shot1_1_3Wt1_2(31)
                    PutJbk1_2Shot1_1_3Wt1_2(32)
                    PutJbk1_2Shot1_1_3Wt1_2(33)
                    PutJbk1_2Shot1_1_3Wt1_2(34)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 15 Then
                    PutJbk1_2Shot1_1_3Wt1_2(35)
                    PutJbk1_2Shot1_1_3Wt1_2(36)
                    PutJbk1_2Shot1_1_3Wt1_2(37)
                    PutJbk1_2Shot1_1_3Wt1_2(38)
                    PutJbk1_2Shot1_1_3Wt1_2(39)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 17 Then
                    PutJbk1_2Shot1_1_3Wt1_2(40)
                    PutJbk1_2Shot1_1_3Wt1_2(41)
                    PutJbk1_2Shot1_1_3Wt1_2(42)
                    PutJbk1_2Shot1_1_3Wt1_2(43)
                    PutJbk1_2Shot1_1_3Wt1_2(44)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 19 Then
                    PutJbk1_2Shot1_1_3Wt1_2(45)
                    PutJbk1_2Shot1_1_3Wt1_2(46)
                    PutJbk1_2Shot1_1_3Wt1_2(47)
                    PutJbk1_2Shot1_1_3Wt1_2(48)
                    PutJbk1_2Shot1_1_3Wt1_2(49)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 21 Then
                    PutJbk1_2Shot1_1_3Wt1_2(50)
                    PutJbk1_2Shot1_1_3Wt1_2(51)
                    PutJbk1_2Shot1_1_3Wt1_2(52)
                    PutJbk1_2Shot1_1_3Wt1_2(53)
                    PutJbk1_2Shot1_1_3Wt1_2(54)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 23 Then
                    PutJbk1_2Shot1_1_3Wt1_2(55)
                    PutJbk1_2Shot1_1_3Wt1_2(56)
                    PutJbk1_2Shot1_1_3Wt1_2(57)
                    PutJbk1_2Shot1_1_3Wt1_2(58)
                    PutJbk1_2Shot1_1_3Wt1_2(59)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 25 Then
                    PutJbk1_2Shot1_1_3Wt1_2(60)
                    PutJbk1_2Shot1_1_3Wt1_2(61)
                    PutJbk1_2Shot1_1_3Wt1_2(62)
                    PutJbk1_2Shot1_1_3Wt1_2(63)
                    PutJbk1_2Shot1_1_3Wt1_2(64)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 27 Then
                    PutJbk1_2Shot1_1_3Wt1_2(65)
                    PutJbk1_2Shot1_1_3Wt1_2(66)
                    PutJbk1_2Shot1_1_3Wt1_2(67)
                    PutJbk1_2Shot1_1_3Wt1_2(68)
                    PutJbk1_2Shot1_1_3Wt1_2(69)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 29 Then
                    PutJbk1_2Shot1_1_3Wt1_2(70)
                    PutJbk1_2Shot1_1_3Wt1_2(71)
                    PutJbk1_2Shot1_1_3Wt1_2(72)
                    PutJbk1_2Shot1_1_3Wt1_2(73)
                    PutJbk1_2Shot1_1_3Wt1_2(74)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 31 Then
                    PutJbk1_2Shot1_1_3Wt1_2(75)
                    PutJbk1_2Shot1_1_3Wt1_2(76)
                    PutJbk1_2Shot1_1_3Wt1_2(77)
                    PutJbk1_2Shot1_1_3Wt1_2(78)
                    PutJbk1_2Shot1_1_3Wt1_2(79)
                End If
                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St >= 32 Then
                    ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 0
                End If
            End If
        End If
        ' Slots whose Active value is anything other than 1 are skipped completely, so their
        ' position, heading and counters stay frozen until something sets Active back to 1.
        Dim k As Integer
        For k = 0 To 79
            If ch_Jbk1_2_Shot1_1_3Wt1_2_Active(k) = 1 Then
                ' i, j and jj are declared inside the slot loop, but each For below assigns them
                ' before use, so nothing carries over between slots.
                Dim i As Integer
                Dim j As Integer
                Dim jj As Integer
                ' With m_Jiki_No 1 the heading is only a fixed fan; there is no timed steering and
                ' no Szt or Sz change. The middle slot of each triple gets 3pi/2, which is
                ' straight up because screen y grows downward. The outer slots get 3pi/2 minus or
                ' plus 60. Cos and Sin repeat every 2pi, so 3pi/2 - 60 acts as about 1.261 rad.
                ' The first slot then moves about +9.8 x and +30.5 y per call, and the third about
                ' -9.8 x and +30.5 y.
                If m_Jiki_No = 1 Then
                    ' m_Back_No values 1, 3, 5, 7, 9 and 10 use one spread, and 2, 4, 6 and 8 use
                    ' the other. For a value outside 1 to 10, neither block runs and Dr(k) keeps
                    ' its previous value.
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then
                        ' The sixteen blocks differ only in the triple's centre index 3g + 1. For
                        ' k between 3g and 3g + 2, the term (3g + 1 - k) is 1, 0 or -1; for
                        ' example, k = 10 gives 10 - 10 = 0 and the straight-up 3pi/2. Slots 48 to
                        ' 79 match no block and keep their heading.
                        If k >= 0 And k <= 2 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (60 * (1 - k))
                        End If
                        If k >= 3 And k <= 5 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (60 * (4 - k))
                        End If
                        If k >= 6 And k <= 8 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (60 * (7 - k))
                        End If
                        If k >= 9 And k <= 11 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (60 * (10 - k))
                        End If
                        If k >= 12 And k <= 14 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (60 * (13 - k))
                        End If
                        If k >= 15 And k <= 17 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (60 * (16 - k))
                        End If
                        If k >= 18 And k <= 20 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (60 * (19 - k))
                        End If
                        If k >= 21 And k <= 23 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (60 * (22 - k))
                        End If
                        If k >= 24 And k <= 26 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (60 * (25 - k))
                        End If
                        If k >= 27 And k <= 29 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (60 * (28 - k))
                        End If
                        If k >= 30 And k <= 32 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (60 * (31 - k))
                        End If
                        If k >= 33 And k <= 35 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (60 * (34 - k))
                        End If
                        If k >= 36 And k <= 38 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (60 * (37 - k))
                        End If
                        If k >= 39 And k <= 41 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (60 * (40 - k))
                        End If
                        If k >= 42 And k <= 44 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (60 * (43 - k))
                        End If
                        If k >= 45 And k <= 47 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (60 * (46 - k))
                        End If
                    End If
                    ' This set uses a spread of 100. Reduced modulo 2pi, 3pi/2 - 100 is about
                    ' 5.243 rad and 3pi/2 + 100 about 4.181 rad. The first slot of a triple
                    ' therefore moves about +16.2 x and -27.6 y per call and the third about -16.2
                    ' x and -27.6 y, so both climb at a slant.
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                        ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) = ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) + 1
                        If k >= 0 And k <= 2 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (1 - k))
                        End If
                        If k >= 3 And k <= 5 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (4 - k))
                        End If
                        If k >= 6 And k <= 8 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (7 - k))
                        End If
                        If k >= 9 And k <= 11 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (10 - k))
                        End If
                        If k >= 12 And k <= 14 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (13 - k))
                        End If
                        If k >= 15 And k <= 17 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (16 - k))
                        End If
                        If k >= 18 And k <= 20 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (19 - k))
                        End If
                        If k >= 21 And k <= 23 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (22 - k))
                        End If
                        If k >= 24 And k <= 26 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (25 - k))
                        End If
                        If k >= 27 And k <= 29 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (28 - k))
                        End If
                        If k >= 30 And k <= 32 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (31 - k))
                        End If
                        If k >= 33 And k <= 35 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (34 - k))
                        End If
                        If k >= 36 And k <= 38 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (37 - k))
                        End If
                        If k >= 39 And k <= 41 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (40 - k))
                        End If
                        If k >= 42 And k <= 44 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (43 - k))
                        End If
                        If k >= 45 And k <= 47 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (46 - k))
                        End If
                    End If
                End If
                ' With m_Jiki_No 2, Szt(k) rises each call, and Sz(k) gains one on each Szt value
                ' from 1 to 32. A slot whose Szt starts at 0 thus ends with Sz exactly 32 higher.
                ' From 33 on, Szt is pinned at 34; the next call makes it 35, which fails the
                ' 1-to-32 test, so Sz stops growing.
                If m_Jiki_No = 2 Then
                    ch_Jbk1_2_Shot1_1_3Wt1_2_Szt(k) = ch_Jbk1_2_Shot1_1_3Wt1_2_Szt(k) + 1
                    If ch_Jbk1_2_Shot1_1_3Wt1_2_Szt(k) >= 1 And ch_Jbk1_2_Shot1_1_3Wt1_2_Szt(k) <= 32 Then
                        ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(k) = ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(k) + 1
                    End If
                    If ch_Jbk1_2_Shot1_1_3Wt1_2_Szt(k) >= 33 Then
                        ch_Jbk1_2_Shot1_1_3Wt1_2_Szt(k) = 34
                    End If
                    ' Drt(k) runs a 61-call steering cycle. On calls 1 to 5 it sets the fan angle,
                    ' on 6 to 40 it re-aims every call, and on 41 to 60 it keeps the angle set on
                    ' call 40. On 61 it returns to 0, so the following call sets the fan angle
                    ' again. Because Drt is per slot, slots launched on different counts sit at
                    ' different points of the cycle. This set uses a spread of 40.
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                        ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) = ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) + 1
                        If ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) >= 1 And ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) <= 5 Then
                            ' With spread 40, reduced modulo 2pi, the first slot of a triple heads
                            ' about 2.412 rad, moving about -23.8 x and +21.3 y per call. The
                            ' third heads about 0.730 rad, moving about +23.8 x and +21.3 y, while
                            ' the middle one goes straight up.
                            If k >= 0 And k <= 2 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (1 - k))
                            End If
                            If k >= 3 And k <= 5 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (4 - k))
                            End If
                            If k >= 6 And k <= 8 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (7 - k))
                            End If
                            If k >= 9 And k <= 11 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (10 - k))
                            End If
                            If k >= 12 And k <= 14 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (13 - k))
                            End If
                            If k >= 15 And k <= 17 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (16 - k))
                            End If
                            If k >= 18 And k <= 20 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (19 - k))
                            End If
                            If k >= 21 And k <= 23 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (22 - k))
                            End If
                            If k >= 24 And k <= 26 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (25 - k))
                            End If
                            If k >= 27 And k <= 29 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (28 - k))
                            End If
                            If k >= 30 And k <= 32 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (31 - k))
                            End If
                            If k >= 33 And k <= 35 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (34 - k))
                            End If
                            If k >= 36 And k <= 38 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (37 - k))
                            End If
                            If k >= 39 And k <= 41 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (40 - k))
                            End If
                            If k >= 42 And k <= 44 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (43 - k))
                            End If
                            If k >= 45 And k <= 47 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (46 - k))
                            End If
                        End If
                        If ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) >= 6 And ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) <= 40 Then
                            ' For steering frames 6 to 40, the bullet turns toward a point at x =
                            ' Screen_Width / 2 and y = -1000, far above the top edge. Atan2 of the
                            ' bullet-centre offset (Px + 15, Py + 15) from that point, plus pi,
                            ' gives the angle pointing toward it. For example, a bullet centred at
                            ' x = Screen_Width / 2 with Py = 485 gives Atan2(1500, 0) = pi / 2, plus pi =
                            ' 3pi / 2, which is straight up. Bullets right of centre get an angle
                            ' between pi and 3pi / 2, so they drift left as they rise.
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (180 * Math.PI / 180) + Math.Atan2((ch_Jbk1_2_Shot1_1_3Wt1_2_Py(k) + 15 - (-1000)), ch_Jbk1_2_Shot1_1_3Wt1_2_Px(k) + 15 - ((Screen_Width) / 2))
                        End If
                        ' The reset comes after the angle checks, so on the call that reaches 61
                        ' the shot still moves along the heading kept since call 40.
                        If ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) >= 61 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) = 0
                        End If
                    End If
                    ' For the other m_Back_No set, m_Jiki_No 2 uses spread 100 on calls 1 to 5.
                    ' That is the same steep climbing fan traced for m_Jiki_No 1, followed by the
                    ' same re-aiming window and the same reset at 61.
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then
                        ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) = ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) + 1
                        If ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) >= 1 And ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) <= 5 Then
                            If k >= 0 And k <= 2 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (1 - k))
                            End If
                            If k >= 3 And k <= 5 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (4 - k))
                            End If
                            If k >= 6 And k <= 8 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (7 - k))
                            End If
                            If k >= 9 And k <= 11 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (10 - k))
                            End If
                            If k >= 12 And k <= 14 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (13 - k))
                            End If
                            If k >= 15 And k <= 17 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (16 - k))
                            End If
                            If k >= 18 And k <= 20 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (19 - k))
                            End If
                            If k >= 21 And k <= 23 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (22 - k))
                            End If
                            If k >= 24 And k <= 26 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (25 - k))
                            End If
                            If k >= 27 And k <= 29 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (28 - k))
                            End If
                            If k >= 30 And k <= 32 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (31 - k))
                            End If
                            If k >= 33 And k <= 35 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (34 - k))
                            End If
                            If k >= 36 And k <= 38 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (37 - k))
                            End If
                            If k >= 39 And k <= 41 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (40 - k))
                            End If
                            If k >= 42 And k <= 44 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (43 - k))
                            End If
                            If k >= 45 And k <= 47 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (46 - k))
                            End If
                        End If
                        ' This is the same homing rule as the even-stage branch: it turns toward
                        ' (Screen_Width / 2, -1000) from the bullet centre.
                        If ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) >= 6 And ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) <= 40 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (180 * Math.PI / 180) + Math.Atan2((ch_Jbk1_2_Shot1_1_3Wt1_2_Py(k) + 15 - (-1000)), ch_Jbk1_2_Shot1_1_3Wt1_2_Px(k) + 15 - ((Screen_Width) / 2))
                        End If
                        If ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) >= 61 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) = 0
                        End If
                    End If
                End If
                ' m_Jiki_No 3 repeats the Szt and Sz growth and the 61-call steering cycle of
                ' m_Jiki_No 2, but with groups of five. Its spreads are swapped: 40 for the 1, 3,
                ' 5, 7, 9, 10 set and 100 for 2, 4, 6, 8, where m_Jiki_No 2 uses 100 and 40
                ' respectively.
                If m_Jiki_No = 3 Then
                    ch_Jbk1_2_Shot1_1_3Wt1_2_Szt(k) = ch_Jbk1_2_Shot1_1_3Wt1_2_Szt(k) + 1
                    If ch_Jbk1_2_Shot1_1_3Wt1_2_Szt(k) >= 1 And ch_Jbk1_2_Shot1_1_3Wt1_2_Szt(k) <= 32 Then
                        ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(k) = ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(k) + 1
                    End If
                    If ch_Jbk1_2_Shot1_1_3Wt1_2_Szt(k) >= 33 Then
                        ch_Jbk1_2_Shot1_1_3Wt1_2_Szt(k) = 34
                    End If
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then
                        ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) = ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) + 1
                        If ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) >= 1 And ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) <= 5 Then
                            ' For groups of five the centre is 5g + 2, so the offset (5g + 2 - k)
                            ' runs 2, 1, 0, -1, -2; for example, k = 23 gives 22 - 23 = -1. With
                            ' spread 40, an offset of 2 gives 3pi/2 - 80, about 0.111 rad modulo
                            ' 2pi. Slot 5g then moves about +31.8 x and +3.5 y per call, nearly
                            ' level.
                            If k >= 0 And k <= 4 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (2 - k))
                            End If
                            If k >= 5 And k <= 9 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (7 - k))
                            End If
                            If k >= 10 And k <= 14 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (12 - k))
                            End If
                            If k >= 15 And k <= 19 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (17 - k))
                            End If
                            If k >= 20 And k <= 24 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (22 - k))
                            End If
                            If k >= 25 And k <= 29 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (27 - k))
                            End If
                            If k >= 30 And k <= 34 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (32 - k))
                            End If
                            If k >= 35 And k <= 39 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (37 - k))
                            End If
                            If k >= 40 And k <= 44 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (42 - k))
                            End If
                            If k >= 45 And k <= 49 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (47 - k))
                            End If
                            If k >= 50 And k <= 54 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (52 - k))
                            End If
                            If k >= 55 And k <= 59 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (57 - k))
                            End If
                            If k >= 60 And k <= 64 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (62 - k))
                            End If
                            If k >= 65 And k <= 69 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (67 - k))
                            End If
                            If k >= 70 And k <= 74 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (72 - k))
                            End If
                            If k >= 75 And k <= 79 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (40 * (77 - k))
                            End If
                        End If
                        ' Calls 6 to 40 re-aim every pass using the rule described for the
                        ' even-stage branch, so all five lanes turn toward the same point x =
                        ' Screen_Width / 2, y = -1000.
                        If ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) >= 6 And ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) <= 40 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (180 * Math.PI / 180) + Math.Atan2((ch_Jbk1_2_Shot1_1_3Wt1_2_Py(k) + 15 - (-1000)), ch_Jbk1_2_Shot1_1_3Wt1_2_Px(k) + 15 - ((Screen_Width) / 2))
                        End If
                        If ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) >= 61 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) = 0
                        End If
                    End If
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                        ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) = ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) + 1
                        If ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) >= 1 And ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) <= 5 Then
                            ' With spread 100, an offset of 2 gives 3pi/2 - 200, about 5.774 rad
                            ' modulo 2pi, and -2 gives about 3.651 rad. The outer slots of a group
                            ' therefore climb at a shallow angle, about +27.9 x or -27.9 x with
                            ' -15.6 y per call.
                            If k >= 0 And k <= 4 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (2 - k))
                            End If
                            If k >= 5 And k <= 9 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (7 - k))
                            End If
                            If k >= 10 And k <= 14 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (12 - k))
                            End If
                            If k >= 15 And k <= 19 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (17 - k))
                            End If
                            If k >= 20 And k <= 24 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (22 - k))
                            End If
                            If k >= 25 And k <= 29 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (27 - k))
                            End If
                            If k >= 30 And k <= 34 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (32 - k))
                            End If
                            If k >= 35 And k <= 39 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (37 - k))
                            End If
                            If k >= 40 And k <= 44 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (42 - k))
                            End If
                            If k >= 45 And k <= 49 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (47 - k))
                            End If
                            If k >= 50 And k <= 54 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (52 - k))
                            End If
                            If k >= 55 And k <= 59 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (57 - k))
                            End If
                            If k >= 60 And k <= 64 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (62 - k))
                            End If
                            If k >= 65 And k <= 69 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (67 - k))
                            End If
                            If k >= 70 And k <= 74 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (72 - k))
                            End If
                            If k >= 75 And k <= 79 Then
                                ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (270 * Math.PI / 180) - (100 * (77 - k))
                            End If
                        End If
                        If ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) >= 6 And ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) <= 40 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k) = (180 * Math.PI / 180) + Math.Atan2((ch_Jbk1_2_Shot1_1_3Wt1_2_Py(k) + 15 - (-1000)), ch_Jbk1_2_Shot1_1_3Wt1_2_Px(k) + 15 - ((Screen_Width) / 2))
                        End If
                        If ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) >= 61 Then
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(k) = 0
                        End If
                    End If
                End If
                ' Dx and Dy are rewritten to 32 on every pass before use, so each active shot
                ' advances exactly 32 pixels along Dr(k). For example, Dr = 3pi/2 gives Cos 0 and
                ' Sin -1, which moves the shot 32 pixels up.
                ch_Jbk1_2_Shot1_1_3Wt1_2_Dx(k) = 32
                ch_Jbk1_2_Shot1_1_3Wt1_2_Dy(k) = 32
                ch_Jbk1_2_Shot1_1_3Wt1_2_Px(k) = ch_Jbk1_2_Shot1_1_3Wt1_2_Px(k) + ch_Jbk1_2_Shot1_1_3Wt1_2_Dx(k) * Math.Cos(ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k))
                ch_Jbk1_2_Shot1_1_3Wt1_2_Py(k) = ch_Jbk1_2_Shot1_1_3Wt1_2_Py(k) + ch_Jbk1_2_Shot1_1_3Wt1_2_Dy(k) * Math.Sin(ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(k))
                '画面隅での消去
                If (ch_Jbk1_2_Shot1_1_3Wt1_2_Px(k) <= (0 - (240)) Or ch_Jbk1_2_Shot1_1_3Wt1_2_Px(k) >= Screen_Width + 240 Or ch_Jbk1_2_Shot1_1_3Wt1_2_Py(k) <= (0 - (100)) Or ch_Jbk1_2_Shot1_1_3Wt1_2_Py(k) >= Screen_Height + 100) Then
                    ' A shot is retired once it passes 240 pixels beyond the left or right edge,
                    ' or 100 beyond the top or bottom. It is parked at (-5550, -5550) and its
                    ' Active value is cleared. The hit tests below still run for it in this pass,
                    ' but each enemy test needs Py(k) + 30 >= an enemy Py of at least 190, which
                    ' -5520 fails.
                    ch_Jbk1_2_Shot1_1_3Wt1_2_Px(k) = 0 - (5550)
                    ch_Jbk1_2_Shot1_1_3Wt1_2_Py(k) = 0 - (5550)
                    ch_Jbk1_2_Shot1_1_3Wt1_2_Active(k) = 0
                End If
                'enemy1_1
                For i = 0 To (ch_Teki1_1_MAX)
                    ' Enemies 0 to 54 do not consume the bullet, so it passes through and can hit
                    ' more. They are only checked between y = 190 and Screen_Height minus 160.
                    If i >= 0 And i <= 54 Then
                        ' The shot box spans Px to Px + 30 and Py to Py + 30, the enemy box Px to
                        ' Px + 30 and Py to Py + 60, and touching edges count as a hit. For
                        ' example, a shot at (100, 300) against an enemy at (125, 280) hits, since
                        ' 130 >= 125, 100 <= 155, 330 >= 280 and 300 <= 340.
                        If ch_Teki1_1_Py(i) >= 190 And ch_Teki1_1_Py(i) <= (Screen_Height - 160) And (ch_Jbk1_2_Shot1_1_3Wt1_2_Px(k) + 30 >= ch_Teki1_1_Px(i) And ch_Jbk1_2_Shot1_1_3Wt1_2_Px(k) <= ch_Teki1_1_Px(i) + 30 And ch_Jbk1_2_Shot1_1_3Wt1_2_Py(k) + 30 >= ch_Teki1_1_Py(i) And ch_Jbk1_2_Shot1_1_3Wt1_2_Py(k) <= ch_Teki1_1_Py(i) + 60) Then
                            ' With m_Laser_On 0, any overlapping enemy from 0 to 54 is flagged.
                            ' With 1, only indices 31 to 36 are flagged, and with any other value
                            ' none are. In every case the shot keeps flying.
                            If m_Laser_On = 0 Then
                                ch_Teki1_1_BonBon(i) = 1
                            End If
                            If m_Laser_On = 1 Then
                                If i >= 31 And i <= 36 Then
                                    ch_Teki1_1_BonBon(i) = 1
                                End If
                            End If
                            ' Stb(k, i) is set on every overlap, even where BonBon was left alone.
                            ' It is indexed by slot and enemy, so its second dimension must reach
                            ' ch_Teki1_1_MAX.
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Stb(k, i) = 1
                        End If
                    End If
                    ' Enemy 55 has only the lower limit Py >= 190 and no upper screen limit. It is
                    ' flagged only when m_Laser_On is 0, m_Back_No is 1 to 10 and m_GameTime is at
                    ' least 3800. Any overlap stops the shot, so before that time enemy 55 absorbs
                    ' shots without being flagged.
                    If i = 55 Then
                        If ch_Teki1_1_Py(i) >= 190 And ch_Jbk1_2_Shot1_1_3Wt1_2_Px(k) + 30 >= ch_Teki1_1_Px(i) And ch_Jbk1_2_Shot1_1_3Wt1_2_Px(k) <= ch_Teki1_1_Px(i) + 30 And ch_Jbk1_2_Shot1_1_3Wt1_2_Py(k) + 30 >= ch_Teki1_1_Py(i) And ch_Jbk1_2_Shot1_1_3Wt1_2_Py(k) <= ch_Teki1_1_Py(i) + 60 Then
                            If m_Laser_On = 0 Then
                                If m_Back_No >= 1 And m_Back_No <= 10 Then
                                    If Not (m_GameTime < 3800) Then
                                        ch_Teki1_1_BonBon(i) = 1
                                    End If
                                End If
                            End If
                            ' Clearing Active here neither parks the shot nor leaves the loop. The
                            ' remaining enemies and both missile tables are still tested at this
                            ' position, so one shot can flag several targets in the pass where it
                            ' is stopped; from the next call the slot is skipped.
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Active(k) = 0
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Stb(k, i) = 1
                        End If
                    End If
                    ' Enemies from 56 to ch_Teki1_1_MAX are flagged on any overlap, whatever
                    ' m_Laser_On is, and they stop the shot. If ch_Teki1_1_MAX is below 56 this
                    ' range is empty, and if it is below 55 enemy 55 is never tested.
                    If i >= 56 And i <= ch_Teki1_1_MAX Then
                        If ch_Teki1_1_Py(i) >= 190 And ch_Jbk1_2_Shot1_1_3Wt1_2_Px(k) + 30 >= ch_Teki1_1_Px(i) And ch_Jbk1_2_Shot1_1_3Wt1_2_Px(k) <= ch_Teki1_1_Px(i) + 30 And ch_Jbk1_2_Shot1_1_3Wt1_2_Py(k) + 30 >= ch_Teki1_1_Py(i) And ch_Jbk1_2_Shot1_1_3Wt1_2_Py(k) <= ch_Teki1_1_Py(i) + 60 Then
                            ch_Teki1_1_BonBon(i) = 1
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Active(k) = 0
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Stb(k, i) = 1
                        End If
                    End If
                Next
                ' The first missile table is scanned for every j up to ch_Teki1_1_MAX and for 17
                ' entries jj from 0 to 16. A missile hit sets only that missile's bonbon flag; the
                ' shot stays active and Stb is untouched, so a shot can flag many missiles along
                ' its path.
                For j = 0 To (ch_Teki1_1_MAX)
                    For jj = 0 To 16
                        ' Only missiles at y >= Screen_Height - 500 are tested. Those higher up are
                        ' ignored.
                        If ch_Teki1_1_M_Val1_1_0_y(j, jj) >= Screen_Height - (500) Then
                            ' The missile box is widened 10 pixels to the left, running x - 10 to
                            ' x + 30 across and y to y + 40 down. For example, with Screen_Height
                            ' 1000, a missile at (200, 700) is tested. A shot at (165, 690)
                            ' overlaps it, since 195 >= 190, 165 <= 230, 720 >= 700 and 690 <=
                            ' 740.
                            If ch_Jbk1_2_Shot1_1_3Wt1_2_Px(k) + 30 >= ch_Teki1_1_M_Val1_1_0_x(j, jj) - 10 And ch_Jbk1_2_Shot1_1_3Wt1_2_Px(k) <= ch_Teki1_1_M_Val1_1_0_x(j, jj) + 30 Then
                                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py(k) + 30 >= ch_Teki1_1_M_Val1_1_0_y(j, jj) And ch_Jbk1_2_Shot1_1_3Wt1_2_Py(k) <= ch_Teki1_1_M_Val1_1_0_y(j, jj) + 40 Then
                                    ch_Teki1_1_M_Val1_1_0_bonbon(j, jj) = 1
                                End If
                            End If
                        End If
                    Next
                Next
                ' The second table, ch_Teki1_1_M_Val1_1_1, gets the same height cut and the same
                ' box, so one shot can flag an entry in each table during the same pass.
                For j = 0 To (ch_Teki1_1_MAX)
                    For jj = 0 To 16
                        If ch_Teki1_1_M_Val1_1_1_y(j, jj) >= Screen_Height - (500) Then
                            If ch_Jbk1_2_Shot1_1_3Wt1_2_Px(k) + 30 >= ch_Teki1_1_M_Val1_1_1_x(j, jj) - 10 And ch_Jbk1_2_Shot1_1_3Wt1_2_Px(k) <= ch_Teki1_1_M_Val1_1_1_x(j, jj) + 30 Then
                                If ch_Jbk1_2_Shot1_1_3Wt1_2_Py(k) + 30 >= ch_Teki1_1_M_Val1_1_1_y(j, jj) And ch_Jbk1_2_Shot1_1_3Wt1_2_Py(k) <= ch_Teki1_1_M_Val1_1_1_y(j, jj) + 40 Then
                                    ch_Teki1_1_M_Val1_1_1_bonbon(j, jj) = 1
                                End If
                            End If
                        End If
                    Next
                Next
            End If
        Next
    End Sub
End Class
