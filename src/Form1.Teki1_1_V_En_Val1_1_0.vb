' Runs the timed bullet volleys for one group of enemy bullets held in parallel two-dimensional
' arrays: the first index is an enemy number and the second is one of 72 bullet slots, 0 to 71.
' SetTeki1_1_V_En_Val1_1_0 is called with an enemy number, advances that enemy's own counter, and
' at fixed counter values calls PutTeki1_1_V_En_Val1_1_0 for blocks of slots, with the schedule
' chosen by m_Back_No. MoveTeki1_1_V_En_Val1_1_0 walks every active slot, aims some of them at the
' player once, moves them, clears those that leave the screen and raises ch_Jiki1_1_BonBon on
' contact. InitTeki1_1_V_En_Val1_1_1 resets the matching arrays of the _1_1_1 group to the same
' parked, inactive state that clearing uses here.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Advances the volley counter for enemy Kazu0 and fires the blocks of slots that are due at
    ''' the new value. Each call is one step, so volley spacing is counted in calls. Only m_Back_No
    ''' values 1, 3, 5 and 7 have a schedule; for any other value the counter still goes up but
    ''' nothing fires and it is never reset here.
    ''' </summary>
    Public Sub SetTeki1_1_V_En_Val1_1_0(Kazu0 As Integer)

        ' Incrementing before any test means the first call sees 1, so a volley set for value 4
        ' fires on the fourth call after the counter was last 0.
        ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) += 1

        ' Four volleys of nine slots each, at counts 4, 8, 12 and 16, covering slots 0 to 35 once.
        If m_Back_No = 1 Then

            '’e‚Ì”­ŽËˆÊ’u
            If ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) = 4 Then

                ' The nine calls in each block are written in rows of three; they are separate Put
                ' calls with consecutive slot numbers.
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 0)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 1)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 2)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 3)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 4)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 5)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 6)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 7)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 8)

            End If

            If ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) = 8 Then

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 9)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 10)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 11)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 12)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 13)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 14)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 15)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 16)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 17)

            End If

            If ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) = 12 Then

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 18)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 19)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 20)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 21)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 22)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 23)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 24)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 25)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 26)

            End If

            If ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) = 16 Then

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 27)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 28)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 29)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 30)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 31)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 32)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 33)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 34)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 35)

            End If


            ' Wrapping to 0 at 136 makes this schedule repeat: after the last volley at 16 the
            ' enemy waits until 136, and the next call gives 1, so the volley at 4 comes again 140
            ' calls after the previous one at 4.
            If ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) >= 136 Then

                ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) = 0

            End If

        End If

        ' Volleys every five steps at 5, 10, 15 and 20 for slots 0 to 35, then a fifth at 25.
        If m_Back_No = 3 Then

            '’e‚Ì”­ŽËˆÊ’u
            If ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) = 5 Then

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 0)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 1)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 2)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 3)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 4)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 5)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 6)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 7)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 8)

            End If

            If ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) = 10 Then

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 9)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 10)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 11)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 12)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 13)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 14)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 15)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 16)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 17)

            End If

            If ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) = 15 Then

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 18)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 19)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 20)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 21)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 22)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 23)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 24)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 25)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 26)

            End If

            If ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) = 20 Then

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 27)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 28)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 29)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 30)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 31)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 32)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 33)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 34)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 35)

            End If

            ' This block puts slots 27 to 35 again, the same slots used at count 20, so those nine
            ' slots are placed a second time five steps later.
            If ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) = 25 Then

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 27)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 28)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 29)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 30)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 31)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 32)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 33)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 34)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 35)

            End If

            ' Once the count reaches 30 it is set to 35, and every later call raises it to 36 and
            ' sets it back to 35. No test above matches 35 or 36, so this schedule fires only once
            ' until the counter is reset outside this method.
            If ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) >= 30 Then

                ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) = 35

            End If

        End If


        ' Four volleys of eighteen slots at counts 6, 12, 18 and 24, together covering all 72
        ' slots, 0 to 71.
        If m_Back_No = 5 Then

            '’e‚Ì”­ŽËˆÊ’u
            If ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) = 6 Then

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 0)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 1)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 2)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 3)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 4)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 5)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 6)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 7)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 8)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 9)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 10)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 11)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 12)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 13)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 14)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 15)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 16)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 17)

            End If

            If ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) = 12 Then

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 18)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 19)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 20)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 21)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 22)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 23)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 24)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 25)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 26)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 27)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 28)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 29)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 30)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 31)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 32)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 33)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 34)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 35)

            End If

            ' The third block uses slots 36 to 53, the upper half of the slot range that only the
            ' m_Back_No 5 and 7 schedules reach.
            If ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) = 18 Then

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 36)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 37)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 38)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 39)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 40)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 41)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 42)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 43)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 44)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 45)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 46)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 47)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 48)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 49)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 50)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 51)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 52)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 53)

            End If

            If ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) = 24 Then
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 54)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 55)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 56)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 57)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 58)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 59)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 60)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 61)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 62)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 63)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 64)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 65)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 66)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 67)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 68)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 69)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 70)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 71)

            End If

            ' Holding works as for m_Back_No 3: from 30 the count is pinned at 33, going to 34 on
            ' the next call and back to 33, so the four volleys are not repeated.
            If ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) >= 30 Then

                ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) = 33

            End If

        End If


        ' Same counts, slots and hold value as the m_Back_No 5 schedule.
        If m_Back_No = 7 Then

            '’e‚Ì”­ŽËˆÊ’u
            If ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) = 6 Then

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 0)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 1)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 2)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 3)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 4)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 5)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 6)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 7)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 8)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 9)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 10)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 11)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 12)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 13)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 14)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 15)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 16)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 17)

            End If

            If ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) = 12 Then

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 18)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 19)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 20)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 21)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 22)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 23)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 24)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 25)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 26)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 27)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 28)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 29)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 30)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 31)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 32)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 33)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 34)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 35)

            End If

            If ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) = 18 Then

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 36)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 37)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 38)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 39)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 40)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 41)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 42)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 43)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 44)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 45)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 46)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 47)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 48)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 49)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 50)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 51)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 52)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 53)

            End If

            If ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) = 24 Then
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 54)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 55)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 56)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 57)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 58)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 59)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 60)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 61)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 62)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 63)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 64)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 65)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 66)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 67)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 68)

                PutTeki1_1_V_En_Val1_1_0(Kazu0, 69)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 70)
                PutTeki1_1_V_En_Val1_1_0(Kazu0, 71)

            End If

            If ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) >= 30 Then

                ch_Teki1_1_V_En_Val1_1_0_cnt(Kazu0) = 33

            End If

        End If

    End Sub

    ''' <summary>
    ''' Advances every active bullet by one step, aims some of them at the player once, clears any
    ''' that leave the screen and tests each against the player's hit box. Slots whose active flag
    ''' is not 1 are skipped entirely, so cleared or never-placed slots cost only the test.
    ''' </summary>
    Public Sub MoveTeki1_1_V_En_Val1_1_0()
        Dim ti As Integer
        Dim tj As Integer

        ' Both bounds are inclusive, so the arrays need ch_Teki1_1_MAX + 1 rows and 72 columns.
        For ti = 0 To ch_Teki1_1_MAX
            For tj = 0 To 71

                If ch_Teki1_1_V_En_Val1_1_0_active(ti, tj) = 1 Then

                    ' Aiming is done only for the four m_Back_No values that have schedules, and
                    ' only for the enemy numbers 0 to 6, 43 to 45 and 55. Bullets of other enemies
                    ' keep whatever direction dr already holds.
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then

                        If (ti >= 0 And ti <= 6) Or (ti >= 43 And ti <= 45) Or ti = 55 Then

                            '”­ŽË•ûŒü
                            ch_Teki1_1_V_En_Val1_1_0_drt(ti, tj) += 1
                            If ch_Teki1_1_V_En_Val1_1_0_drt(ti, tj) = 12 Then

                                ' Atan2 gives the angle from the aim point (Px + 25, Py + 30) to
                                ' the bullet centre (x + 5, y + 5); adding pi reverses it so the
                                ' bullet heads toward that point. Example: bullet centre (200,
                                ' 100) and aim point (100, 100) give Atan2(0, 100) = 0, so dr = pi
                                ' and cos = -1, moving the bullet left.
                                ch_Teki1_1_V_En_Val1_1_0_dr(ti, tj) = Math.PI + Math.Atan2(ch_Teki1_1_V_En_Val1_1_0_y(ti, tj) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_En_Val1_1_0_x(ti, tj) + 5 - (ch_Jiki1_1_Px + 25))

                            End If

                            ' The per-bullet step counter is pinned near 360 so it stops growing:
                            ' it rises to 362 and drops back to 361 on each pass. The aim at
                            ' exactly 12 is therefore taken only once per placement.
                            If ch_Teki1_1_V_En_Val1_1_0_drt(ti, tj) >= 360 Then

                                ch_Teki1_1_V_En_Val1_1_0_drt(ti, tj) = 361

                            End If

                        End If

                    End If

                    '“®‚­•ûŒü
                    ch_Teki1_1_V_En_Val1_1_0_x(ti, tj) += CInt(ch_Teki1_1_V_En_Val1_1_0_dx(ti, tj) * Math.Cos(ch_Teki1_1_V_En_Val1_1_0_dr(ti, tj)))
                    ' dx and dy are separate speeds for each axis, scaled by the cosine and sine
                    ' of dr. CInt rounds to the nearest integer, with halves going to the even
                    ' one, so small components can vanish. For example, dx = 1 and dr = pi / 3
                    ' give 0.5, which rounds to 0 and leaves x unchanged, while dx = 3 gives 1.5,
                    ' which rounds to 2.
                    ch_Teki1_1_V_En_Val1_1_0_y(ti, tj) += CInt(ch_Teki1_1_V_En_Val1_1_0_dy(ti, tj) * Math.Sin(ch_Teki1_1_V_En_Val1_1_0_dr(ti, tj)))

                    '‰æ–ÊŠO‚Å‚ ‚é‚©
                    If ch_Teki1_1_V_En_Val1_1_0_x(ti, tj) <= -130 Or ch_Teki1_1_V_En_Val1_1_0_x(ti, tj) >= Screen_Width + 30 Or ch_Teki1_1_V_En_Val1_1_0_y(ti, tj) <= -60 Or ch_Teki1_1_V_En_Val1_1_0_y(ti, tj) >= Screen_Height + 60 Then

                        ' Bounds are 130 past the left edge, 60 above the top, Screen_Width + 30 on the
                        ' right and Screen_Height + 60 at the bottom. A cleared bullet is parked 2550 to
                        ' the right of Screen_Width with zero speed and marked inactive.
                        ch_Teki1_1_V_En_Val1_1_0_x(ti, tj) = Screen_Width + (255 * 10)
                        ' The vertical park position is the middle of the screen less half of 10.
                        ' For example, a Screen_Height of 480 gives 235.
                        ch_Teki1_1_V_En_Val1_1_0_y(ti, tj) = CInt((Screen_Height - 10) / 2)
                        ch_Teki1_1_V_En_Val1_1_0_dx(ti, tj) = 0
                        ch_Teki1_1_V_En_Val1_1_0_dy(ti, tj) = 0
                        ' Clearing the active flag is what frees the slot; the next passes skip
                        ' it. The hit test below still runs on this pass with the parked
                        ' coordinates.
                        ch_Teki1_1_V_En_Val1_1_0_active(ti, tj) = 0

                    End If

                    '“–‚½‚è”»’è
                    If ch_Teki1_1_V_En_Val1_1_0_x(ti, tj) > 0 Then
                        ' VB's Or evaluates both sides; the test passes when the player flag
                        ' equals 1, or when ch_Jiki1_1_BonBon is still 0.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then

                            ' The hit box is 10 wide and 40 tall, with inclusive edges, and is
                            ' tested against the bullet centre. For example, with Px = 100 and Py
                            ' = 200, a hit needs x + 5 from 120 to 130 and y + 5 from 230 to 270,
                            ' so x from 115 to 125 and y from 225 to 265.
                            If ch_Teki1_1_V_En_Val1_1_0_x(ti, tj) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V_En_Val1_1_0_x(ti, tj) + 5 <= ch_Jiki1_1_Px + 30 Then
                                If ch_Teki1_1_V_En_Val1_1_0_y(ti, tj) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V_En_Val1_1_0_y(ti, tj) + 5 <= ch_Jiki1_1_Py + 70 Then

                                    ' Only the flag is set: the bullet stays active and keeps
                                    ' moving, and later passes can set the flag again.
                                    ch_Jiki1_1_BonBon = 1

                                End If
                            End If

                        End If

                    End If

                End If

            Next

        Next

    End Sub


    ''' <summary>
    ''' Resets every slot of every enemy in the _1_1_1 arrays: each slot is parked, has zero speed,
    ''' direction, step counter and flags, and is marked inactive. Each enemy's volley counter is
    ''' also set back to 0.
    ''' </summary>
    Public Sub InitTeki1_1_V_En_Val1_1_1()
        Dim ti As Integer
        Dim tj As Integer

        For ti = 0 To ch_Teki1_1_MAX
            For tj = 0 To 71

                ' This is the same parked position the movement routine above uses for cleared
                ' bullets, 2550 to the right of Screen_Width, so a reset slot looks like one that
                ' has just left the screen.
                ch_Teki1_1_V_En_Val1_1_1_x(ti, tj) = Screen_Width + (255 * 10)
                ch_Teki1_1_V_En_Val1_1_1_y(ti, tj) = CInt((Screen_Height - 10) / 2)
                ch_Teki1_1_V_En_Val1_1_1_dx(ti, tj) = 0
                ch_Teki1_1_V_En_Val1_1_1_dy(ti, tj) = 0
                ch_Teki1_1_V_En_Val1_1_1_dr(ti, tj) = 0
                ch_Teki1_1_V_En_Val1_1_1_drt(ti, tj) = 0
                ch_Teki1_1_V_En_Val1_1_1_acnt(ti, tj) = 0
                ch_Teki1_1_V_En_Val1_1_1_bonbon(ti, tj) = 0
                ch_Teki1_1_V_En_Val1_1_1_bonbon_cnt(ti, tj) = 0
                ch_Teki1_1_V_En_Val1_1_1_active(ti, tj) = 0

            Next
            ' The counter is reset once per enemy, after its 72 slots, because it is indexed by
            ' enemy only, not by slot.
            ch_Teki1_1_V_En_Val1_1_1_cnt(ti) = 0
        Next

    End Sub

End Class
