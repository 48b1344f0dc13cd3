' Drives one family of moving objects stored in parallel two-dimensional arrays indexed by row i
' and slot j. SetTeki1_1_V_En_Val1_1_1 counts calls for one row and, at counts fixed by m_Back_No,
' releases batches of slots through PutTeki1_1_V_En_Val1_1_1. MoveTeki1_1_V_En_Val1_1_1 advances
' every slot whose active flag is 1, turns some rows toward the ch_Jiki1_1 position once, and
' parks and deactivates slots that leave the screen. Each pass also tests every active slot
' against a box around ch_Jiki1_1_Px/Py and sets ch_Jiki1_1_BonBon on a hit.
' InitTeki1_1_V1_2_Val0_0_0 resets a separate V1_2_Val0_0_0 array family to the same parked state.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Advances the call counter of row Kazu0 and releases slot batches when the counter hits exact
    ''' values. At most one of the four mode blocks runs, because m_Back_No can equal only one of 1,
    ''' 3, 5 and 7. For any other m_Back_No the counter still grows on each call, but nothing is
    ''' released and nothing resets it.
    ''' </summary>
    Public Sub SetTeki1_1_V_En_Val1_1_1(ByVal Kazu0 As Integer)

        ' The increment comes before every test, so the first call after a zero counter sees 1.
        ' Kazu0 must be a valid index of the counter array, or Visual Basic throws
        ' IndexOutOfRangeException.
        ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) += 1

        ' Mode 1 releases four batches of nine slots, at counts 4, 8, 12 and 16, covering slots 0
        ' to 35.
        If m_Back_No = 1 Then

            ' The tests use equality, so each batch fires on exactly one call per cycle. If the
            ' counter jumps past a value, that batch is skipped.
            If ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) = 4 Then
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 0)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 1)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 2)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 3)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 4)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 5)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 6)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 7)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 8)
            End If


            If ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) = 8 Then
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 9)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 10)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 11)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 12)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 13)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 14)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 15)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 16)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 17)
            End If


            If ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) = 12 Then
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 18)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 19)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 20)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 21)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 22)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 23)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 24)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 25)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 26)
            End If


            ' This is the last batch in mode 1. Counts 17 to 135 release nothing.
            If ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) = 16 Then
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 27)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 28)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 29)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 30)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 31)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 32)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 33)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 34)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 35)
            End If


            ' The counter wraps to 0 at 136, so mode 1 repeats every 136 calls. For example, calls
            ' 1 to 136 fire at 4, 8, 12 and 16, and call 136 resets the counter. Call 140 then
            ' fires slots 0 to 8 again.
            If ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) >= 136 Then
                ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) = 0
            End If

        End If
        ' Mode 3 releases five batches of nine slots, one every five counts from 5 to 25. It has
        ' no wraparound.
        If m_Back_No = 3 Then

            ' Each mode-3 batch uses the next nine slot numbers: count 5 gives 0 to 8, 10 gives 9
            ' to 17, 15 gives 18 to 26, and 20 gives 27 to 35.
            If ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) = 5 Then
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 0)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 1)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 2)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 3)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 4)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 5)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 6)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 7)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 8)
            End If


            If ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) = 10 Then
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 9)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 10)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 11)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 12)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 13)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 14)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 15)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 16)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 17)
            End If


            If ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) = 15 Then
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 18)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 19)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 20)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 21)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 22)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 23)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 24)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 25)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 26)
            End If


            If ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) = 20 Then
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 27)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 28)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 29)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 30)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 31)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 32)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 33)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 34)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 35)
            End If


            ' This issues slots 36 to 44, so the slots put at count 20 are left in flight.
            If ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) = 25 Then
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 36)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 37)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 38)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 39)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 40)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 41)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 42)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 43)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 44)
            End If


            ' When the counter reaches 30 it is pinned at 35. Each later call raises it to 36 and
            ' the test sets it back to 35. Since no batch value from 5 to 25 can match again, this
            ' method releases the mode-3 pattern only once.
            If ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) >= 30 Then
                ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) = 35
            End If

        End If
        ' Mode 5 releases four batches of eighteen slots, at counts 6, 12, 18 and 24. Together
        ' they cover slots 0 to 71, the full range that MoveTeki1_1_V_En_Val1_1_1 scans.
        If m_Back_No = 5 Then

            If ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) = 6 Then
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 0)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 1)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 2)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 3)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 4)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 5)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 6)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 7)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 8)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 9)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 10)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 11)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 12)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 13)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 14)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 15)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 16)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 17)
            End If


            ' Count 12 releases slots 18 to 35. This continues the run that count 6 began, so the
            ' 72 slots are split into four blocks of 18 with no gaps.
            If ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) = 12 Then
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 18)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 19)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 20)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 21)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 22)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 23)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 24)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 25)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 26)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 27)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 28)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 29)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 30)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 31)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 32)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 33)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 34)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 35)
            End If


            If ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) = 18 Then
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 36)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 37)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 38)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 39)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 40)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 41)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 42)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 43)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 44)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 45)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 46)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 47)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 48)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 49)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 50)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 51)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 52)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 53)
            End If


            If ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) = 24 Then
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 54)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 55)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 56)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 57)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 58)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 59)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 60)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 61)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 62)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 63)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 64)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 65)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 66)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 67)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 68)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 69)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 70)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 71)
            End If


            ' Works like the pin in mode 3, but holds the counter at 33. Each later call makes it
            ' 34 and this test sets it back to 33, so the four batches are released once.
            If ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) >= 30 Then
                ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) = 33
            End If

        End If
        ' Mode 7 matches mode 5 line for line: the same counts, the same slots and the same pin
        ' value. Editing only one of the two blocks makes the modes behave differently.
        If m_Back_No = 7 Then

            If ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) = 6 Then
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 0)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 1)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 2)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 3)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 4)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 5)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 6)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 7)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 8)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 9)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 10)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 11)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 12)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 13)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 14)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 15)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 16)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 17)
            End If


            If ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) = 12 Then
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 18)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 19)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 20)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 21)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 22)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 23)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 24)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 25)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 26)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 27)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 28)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 29)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 30)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 31)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 32)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 33)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 34)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 35)
            End If


            If ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) = 18 Then
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 36)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 37)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 38)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 39)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 40)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 41)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 42)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 43)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 44)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 45)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 46)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 47)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 48)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 49)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 50)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 51)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 52)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 53)
            End If


            If ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) = 24 Then
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 54)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 55)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 56)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 57)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 58)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 59)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 60)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 61)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 62)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 63)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 64)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 65)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 66)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 67)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 68)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 69)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 70)
                Call PutTeki1_1_V_En_Val1_1_1(Kazu0, 71)
            End If


            If ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) >= 30 Then
                ch_Teki1_1_V_En_Val1_1_1_cnt(Kazu0) = 33
            End If

        End If
    End Sub

    ''' <summary>
    ''' Runs one movement step for every active slot in every row. The step does four things in
    ''' order: an optional single aim toward the ch_Jiki1_1 position, the position update, the
    ''' off-screen park, and the hit test. The rows and slots are visited in order, and each slot is
    ''' handled on its own.
    ''' </summary>
    Public Sub MoveTeki1_1_V_En_Val1_1_1()

        Dim i As Integer
        Dim j As Integer

        For i = 0 To ch_Teki1_1_MAX
            ' The upper bound 71 is fixed here rather than read from a MAX constant. It matches
            ' the highest slot number that SetTeki1_1_V_En_Val1_1_1 releases, in modes 5 and 7.
            For j = 0 To 71

                ' Slots whose active flag is not 1 are skipped entirely. They are not moved, aimed
                ' or hit-tested.
                If ch_Teki1_1_V_En_Val1_1_1_active(i, j) = 1 Then

                    If m_Back_No = 1 Or _
                       m_Back_No = 3 Or _
                       m_Back_No = 5 Or _
                       m_Back_No = 7 Then

                        ' Only rows 0 to 6, 43 to 45 and 55 re-aim, and only in the four modes
                        ' listed above. All other rows keep whatever direction dr already holds.
                        If (i >= 0 And i <= 6) Or _
                           (i >= 43 And i <= 45) Or _
                           i = 55 Then
                            ch_Teki1_1_V_En_Val1_1_1_drt(i, j) += 1
                            ' On the twelfth step counted by drt, dr becomes the angle from the
                            ' slot's centre (x+5, y+5) to the point (Px+25, Py+30). Atan2 gives
                            ' the angle from that point to the slot, and adding PI reverses it.
                            ' Example: slot at (300,100) and Px=100, Py=100 give Atan2(-25, 180)
                            ' of about -0.139, so dr is about 3.003. Then cos is about -0.99 and
                            ' sin about 0.14, which moves the slot left and slightly down toward y
                            ' 130.
                            If ch_Teki1_1_V_En_Val1_1_1_drt(i, j) = 12 Then
                                ch_Teki1_1_V_En_Val1_1_1_dr(i, j) = Math.PI + Math.Atan2(ch_Teki1_1_V_En_Val1_1_1_y(i, j) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_En_Val1_1_1_x(i, j) + 5 - (ch_Jiki1_1_Px + 25))
                            End If

                            ' Caps drt. Once it reaches 360 it is set to 361, and each later step
                            ' raises it to 362 and back to 361. As a result drt never equals 12
                            ' again, so the aim happens once, and the value cannot grow without
                            ' bound.
                            If ch_Teki1_1_V_En_Val1_1_1_drt(i, j) >= 360 Then
                                ch_Teki1_1_V_En_Val1_1_1_drt(i, j) = 361
                            End If
                        End If
                    End If

                    ' dx and dy scale the cosine and sine separately. CInt rounds each step to the
                    ' nearest integer, so small components vanish. For example, dy = 3 with a sine
                    ' of 0.14 gives 0.42, which rounds to 0, so the slot moves only horizontally
                    ' even though it was aimed at an angle.
                    ch_Teki1_1_V_En_Val1_1_1_x(i, j) += CInt(ch_Teki1_1_V_En_Val1_1_1_dx(i, j) * Math.Cos(ch_Teki1_1_V_En_Val1_1_1_dr(i, j)))
                    ch_Teki1_1_V_En_Val1_1_1_y(i, j) += CInt(ch_Teki1_1_V_En_Val1_1_1_dy(i, j) * Math.Sin(ch_Teki1_1_V_En_Val1_1_1_dr(i, j)))


                    ' The bounds are not symmetric. The left edge reaches 130 pixels past zero,
                    ' the right only 30 past Screen_Width, and the top and bottom 60 each.
                    ' Equality counts as out, so reaching a bound exactly also parks the slot.
                    If ch_Teki1_1_V_En_Val1_1_1_x(i, j) <= 0 - 130 Or _
                       ch_Teki1_1_V_En_Val1_1_1_x(i, j) >= Screen_Width + 30 Or _
                       ch_Teki1_1_V_En_Val1_1_1_y(i, j) <= 0 - 60 Or _
                       ch_Teki1_1_V_En_Val1_1_1_y(i, j) >= Screen_Height + 60 Then
                        ' Parking values match the ones in InitTeki1_1_V1_2_Val0_0_0. For example,
                        ' Screen_Height = 480 gives y = 235, because the division is floating and the
                        ' result is converted back to Integer.
                        ch_Teki1_1_V_En_Val1_1_1_x(i, j) = Screen_Width + 30 * 85
                        ch_Teki1_1_V_En_Val1_1_1_y(i, j) = (Screen_Height - 10) / 2
                        ' Zeroing the speeds and clearing the active flag takes the slot out of
                        ' later passes. The hit test below still runs in this same pass, now using
                        ' the parked coordinates.
                        ch_Teki1_1_V_En_Val1_1_1_dx(i, j) = 0
                        ch_Teki1_1_V_En_Val1_1_1_dy(i, j) = 0
                        ch_Teki1_1_V_En_Val1_1_1_active(i, j) = 0
                    End If

                    ' A slot at x of 0 or less is never hit-tested, even if it overlaps the box
                    ' vertically.
                    If ch_Teki1_1_V_En_Val1_1_1_x(i, j) > 0 Then
                        ' The test runs if either condition holds: ch_Jiki1_1_Active is 1, or
                        ' BonBon is still 0. Visual Basic's Or evaluates both operands here, which
                        ' has no side effects because both are plain field reads.
                        If ch_Jiki1_1_Active = 1 Or _
                           ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box tests the slot centre against x from Px+20 to Px+30 and
                            ' y from Py+30 to Py+70, inclusive. For example, Px=100 and Py=200
                            ' register a hit when x is 115 to 125 and y is 225 to 265.
                            If ch_Teki1_1_V_En_Val1_1_1_x(i, j) + 5 >= ch_Jiki1_1_Px + 10 * 2 And _
                               ch_Teki1_1_V_En_Val1_1_1_x(i, j) + 5 <= ch_Jiki1_1_Px + 10 * 3 Then
                                If ch_Teki1_1_V_En_Val1_1_1_y(i, j) + 5 >= ch_Jiki1_1_Py + 10 * 3 And _
                                   ch_Teki1_1_V_En_Val1_1_1_y(i, j) + 5 <= ch_Jiki1_1_Py + 10 * 7 Then
                                    ' A hit only sets the flag and leaves the slot active and
                                    ' moving. Several slots hitting in one pass all write the same
                                    ' 1, and this method never clears the flag.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Puts every slot of every row in the V1_2_Val0_0_0 family into the parked, inactive state,
    ''' and zeroes each row's counter. It writes none of the V_En_Val1_1_1 arrays that the two
    ''' methods above use.
    ''' </summary>
    Public Sub InitTeki1_1_V1_2_Val0_0_0()

        Dim i As Integer
        Dim j As Integer

        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To ch_Teki1_1_V1_2_Val0_0_0_MAX

                ' Parks the slot 2550 pixels (30 * 85) to the right of the screen edge, with y
                ' centred as computed in MoveTeki1_1_V_En_Val1_1_1.
                ch_Teki1_1_V1_2_Val0_0_0_x(i, j) = Screen_Width + 30 * 85
                ch_Teki1_1_V1_2_Val0_0_0_y(i, j) = (Screen_Height - 10) / 2
                ch_Teki1_1_V1_2_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_V1_2_Val0_0_0_dy(i, j) = 0
                ' Clears the direction, the step counter and the other per-slot counters and
                ' flags, so a reused slot starts from zero.
                ch_Teki1_1_V1_2_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_V1_2_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_V1_2_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_V1_2_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V1_2_Val0_0_0_bonbon_cnt(i, j) = 0
                ' Clearing the active flag last still leaves the slot fully reset, because none of
                ' these assignments reads any other slot field.
                ch_Teki1_1_V1_2_Val0_0_0_active(i, j) = 0
            Next j

            ' The per-row counter is reset once per row, after all of that row's slots.
            ch_Teki1_1_V1_2_Val0_0_0_cnt(i) = 0
        Next i
    End Sub

End Class
