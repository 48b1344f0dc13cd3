' Schedules, spawns and moves radial bullet bursts fired by Teki1_1 enemies, keeping every bullet
' in per-enemy, per-slot arrays on the form. SetTeki1_1_V36_Val0_0_0 advances a counter for one
' enemy and, at fixed counts, arms the same slot number in two bullet sets through
' PutTeki1_1_V36_Val0_0_0 and PutTeki1_1_V36_Val0_0_1. A Put routine places a slot near its enemy
' and aims it relative to the player. The matching Move routine steps every active slot, parks
' slots that leave the play area, and sets the player's BonBon flag when a bullet centre falls
' inside the player's box. The Init routines return every slot to the parked, inactive state and
' zero the per-enemy counter.
Imports System.Runtime.InteropServices ' DllImport を使用するために必要
Imports System.IO.Ports 'シリアル通信するのに必要
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "ch_Teki1_1の変数宣言"

#End Region

#Region "敵を出現させる関数群"

    ''' <summary>
    ''' Drives the firing cycle of one enemy. Each call advances its counter by one while the enemy
    ''' is active and not exploding, so the caller sets the pace. Two schedules exist, chosen by
    ''' background number and enemy index, and both share ch_Teki1_1_V36_Val0_0_0_cnt.
    ''' </summary>
    Sub SetTeki1_1_V36_Val0_0_0(ByVal Kazu0 As Integer)
        ' And binds tighter than Or, so this reads (odd background 1–9 And Kazu0 = 55) Or
        ' (background 1 And Kazu0 15–19). Example: m_Back_No 3 with Kazu0 16 is false, while
        ' m_Back_No 1 with Kazu0 16 is true.
        If ((m_Back_No = 1) Or (m_Back_No = 3) Or (m_Back_No = 5) Or (m_Back_No = 7) Or (m_Back_No = 9)) And (Kazu0 = 55) Or _
            m_Back_No = 1 And ((Kazu0 >= 15) And (Kazu0 <= 19)) Then
            ' When the enemy is inactive or exploding, the counter holds its value. If it holds on
            ' a firing count, the same slot is requested again on each call, and
            ' PutTeki1_1_V36_Val0_0_1 ignores that request while the slot is still in flight.
            If ch_Teki1_1_Active(Kazu0) = 1 And ch_Teki1_1_BonBon(Kazu0) = 0 Then
                ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) += 1
            End If
            ' Each even count c from 2 to 72 arms slot c / 2 - 1 in both sets, which gives one
            ' slot per two counts and 36 per cycle. Because the slot number rises by one each
            ' time, successive set _1 shots turn by the 10° per-slot step used in
            ' PutTeki1_1_V36_Val0_0_1.
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 2 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 0)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 0)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 4 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 1)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 1)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 6 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 2)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 2)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 8 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 3)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 3)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 10 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 4)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 4)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 12 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 5)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 5)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 14 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 6)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 6)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 16 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 7)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 7)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 18 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 8)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 8)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 20 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 9)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 9)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 22 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 10)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 10)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 24 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 11)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 11)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 26 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 12)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 12)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 28 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 13)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 13)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 30 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 14)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 14)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 32 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 15)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 15)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 34 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 16)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 16)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 36 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 17)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 17)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 38 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 18)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 18)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 40 Then
                ' 19 is exactly cnt / 2 - 1 for count 40.
                PutTeki1_1_V36_Val0_0_0(Kazu0, 19)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 19)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 42 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 20)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 20)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 44 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 21)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 21)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 46 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 22)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 22)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 48 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 23)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 23)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 50 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 24)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 24)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 52 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 25)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 25)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 54 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 26)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 26)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 56 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 27)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 27)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 58 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 28)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 28)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 60 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 29)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 29)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 62 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 30)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 30)
            End If
            ' Count 64 fires slot 31.
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 64 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 31)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 31)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 66 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 32)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 32)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 68 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 33)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 33)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 70 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 34)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 34)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 72 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 35)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 35)
            End If
            ' Count 72 arms slot 35 above and is then reset to 0 in the same call. The next
            ' increment therefore gives 1, so each cycle is exactly 72 increments long.
            If ((Kazu0 >= 15) And (Kazu0 <= 19)) Or (Kazu0 = 54) Or (Kazu0 = 55) Then
                If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) >= 72 Then
                    ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) >= 2080 Then
                    ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 2090
                End If
            End If
        End If
        ' The second schedule runs only on odd backgrounds 1–9, for four blocks of five enemy
        ' indices. It shares the counter array with the first schedule but uses its own firing
        ' counts.
        If ((m_Back_No = 1) Or (m_Back_No = 3) Or (m_Back_No = 5) Or (m_Back_No = 7) Or (m_Back_No = 9)) And _
            (((Kazu0 >= 126) And (Kazu0 <= 130)) Or ((Kazu0 >= 146) And (Kazu0 <= 150)) Or ((Kazu0 >= 136) And (Kazu0 <= 140)) Or ((Kazu0 >= 156) And (Kazu0 <= 160))) Then
            If ch_Teki1_1_Active(Kazu0) = 1 And ch_Teki1_1_BonBon(Kazu0) = 0 Then
                ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) += 1
            End If
            ' Slots are armed only on every fourth count (2, 6, …, 70), giving the even slots
            ' 0–34. That makes 18 shots per set per cycle, each 20° apart in set _1, for example
            ' slot 2 at 335° and slot 4 at 355° plus the aim term.
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 2 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 0)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 0)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 6 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 2)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 2)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 10 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 4)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 4)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 14 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 6)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 6)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 18 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 8)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 8)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 22 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 10)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 10)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 26 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 12)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 12)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 30 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 14)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 14)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 34 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 16)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 16)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 38 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 18)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 18)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 42 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 20)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 20)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 46 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 22)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 22)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 50 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 24)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 24)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 54 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 26)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 26)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 58 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 28)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 28)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 62 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 30)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 30)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 66 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 32)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 32)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 70 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 34)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 34)
            End If
            ' Count 72 arms nothing in this schedule. It only resets the counter, so this cycle is
            ' also 72 increments long.
            If ((Kazu0 >= 126) And (Kazu0 <= 130)) Or ((Kazu0 >= 146) And (Kazu0 <= 150)) Or ((Kazu0 >= 136) And (Kazu0 <= 140)) Or ((Kazu0 >= 156) And (Kazu0 <= 160)) Then
                If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) >= 72 Then
                    ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) >= 2080 Then
                    ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 2090
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Steps every active slot of set _0 for all enemies by its stored speed along its stored
    ''' angle. Slots that leave the margin around the screen are parked, and the rest are tested
    ''' against the player's box, in the same order as MoveTeki1_1_V36_Val0_0_1.
    ''' </summary>
    Sub MoveTeki1_1_V36_Val0_0_0()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer

        ' Enemy indices run from 0 to ch_Teki1_1_MAX inclusive and slots from 0 to 35. The slot
        ' arrays therefore need at least those bounds.
        For Kazu0 = 0 To ch_Teki1_1_MAX

            For Kazu1 = 0 To 35
                If ch_Teki1_1_V36_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    ' CInt rounds to the nearest integer, with halves going to even, so diagonal
                    ' speeds shrink. Example: dx 10 at 315° gives CInt(7.07) = 7 on x and
                    ' CInt(-7.07) = -7 on y, about 9.9 px per step instead of 10.
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) += CInt(ch_Teki1_1_V36_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) += CInt(ch_Teki1_1_V36_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1)))
                    ' The margin is asymmetric: a bullet may travel 130 px past the left edge but
                    ' only 30 px past the right, and 60 px past the top or bottom. Example: with
                    ' Screen_Width 270, x = 300 is retired while x = 299 keeps flying.
                    If ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) <= -130 Or ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) >= Screen_Width + 30 Or _
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) >= Screen_Height + 60 Then
                        ' Parking far to the right keeps the slot outside every hit box; with Screen_Width
                        ' 270 and Screen_Height 480 the bullet rests at (2820, 235).
                        ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = Screen_Width + 2550
                        ' The / is floating division converted back to Integer, so an odd Screen_Height
                        ' gives a .5 result that is rounded.
                        ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = (Screen_Height - 10) / 2
                        ' Clearing the flag stops all further movement and hit tests for this slot
                        ' until it is armed again.
                        ch_Teki1_1_V36_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If
#Region "自機を当たり判定してアクティブにする"
                    ' Hits are tested only while x is positive, so a bullet at x 0 or less never
                    ' registers, even inside the player's box.
                    If ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The bullet centre (x + 5, y + 5) must fall in a box 10 px wide and
                            ' 40 px tall, offset 20–30 across and 30–70 down from Px, Py. Example:
                            ' with Px 100 and Py 300, a hit needs x from 115 to 125 and y from 325
                            ' to 365.
                            If ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Px + 30 Then
                                If ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' Only the player's flag changes. The bullet stays active and
                                    ' keeps moving, so the test repeats on later steps.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
#End Region
                End If
            Next
        Next
    End Sub

#End Region

#Region "敵の弾を出現させる関数群"

    ''' <summary>
    ''' Parks and zeroes all 36 slots of set _1 for every enemy and resets each enemy's set _1
    ''' counter. The parked spot is the same one that MoveTeki1_1_V36_Val0_0_1 uses when a bullet
    ''' leaves the screen.
    ''' </summary>
    Sub InitTeki1_1_V36_Val0_0_1()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer

        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 35
                ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = Screen_Width + 2550
                ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = (Screen_Height - 10) / 2
                ch_Teki1_1_V36_Val0_0_1_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_Val0_0_1_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 0.0
                ch_Teki1_1_V36_Val0_0_1_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_Val0_0_1_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_Val0_0_1_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_Val0_0_1_active(Kazu0, Kazu1) = 0
            Next
            ch_Teki1_1_V36_Val0_0_1_cnt(Kazu0) = 0
        Next
    End Sub

    ''' <summary>
    ''' Arms one slot of set _1 only when it is idle. It sets a start point relative to the enemy's
    ''' Px, Py, a speed, and an angle aimed relative to the player, clears the slot's other state,
    ''' and then marks it active. Calls for a slot already in flight change nothing.
    ''' </summary>
    Sub PutTeki1_1_V36_Val0_0_1(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V36_Val0_0_1_active(Kazu0, Kazu1) = 0 Then
            ' Only the listed index ranges get a start point. Any other Kazu0 keeps whatever
            ' coordinates are already stored in the slot.
            If ((Kazu0 >= 1) And (Kazu0 <= 6)) Or ((Kazu0 >= 15) And (Kazu0 <= 19)) Or ((Kazu0 >= 28) And (Kazu0 <= 30)) Then
                ' These enemies launch 50 px right of and 10 px below their Px, Py.
                ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10.0 + 40.0
                ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10.0
            End If
            ' Enemy 55 launches 80 px right of and 10 px below its Px, Py.
            If Kazu0 = 55 Then
                ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10.0 + 70.0
                ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10.0
            End If
            ' These enemies launch 10 px right of and 10 px below their Px, Py.
            If ((Kazu0 >= 146) And (Kazu0 <= 150)) Or ((Kazu0 >= 156) And (Kazu0 <= 160)) Then
                ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10.0
                ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10.0
            End If
            ' Every slot that the Move routine visits gets a speed of 10 on each axis. Movement
            ' scales these values by the cosine and sine of the angle.
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ch_Teki1_1_V36_Val0_0_1_dx(Kazu0, Kazu1) = 10
                ch_Teki1_1_V36_Val0_0_1_dy(Kazu0, Kazu1) = 10
            End If
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ' Atan2 gives the direction from the player point (Px + 25, Py + 30) to the bullet
                ' centre, which points away from the player. The code then adds 315° plus 10° per
                ' slot. Example: with the bullet directly right of that point, Atan2 is 0. Slot 0
                ' then leaves at 315°, and slot 22 at 535°, which is 175°, nearly straight back
                ' toward the player.
                ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 10 * Kazu1 * Math.PI / 180 + (315 * Math.PI / 180) + Math.Atan2((ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
            End If
            ' Clears the state left over from the slot's previous flight before it goes live.
            ch_Teki1_1_V36_Val0_0_1_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_1_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_1_stf(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting the flag last means MoveTeki1_1_V36_Val0_0_1 picks up the slot only after
            ' its position, speed and angle are all set.
            ch_Teki1_1_V36_Val0_0_1_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Steps, retires and hit-tests the set _1 slots that PutTeki1_1_V36_Val0_0_1 fills, using the
    ''' same rules as MoveTeki1_1_V36_Val0_0_0. Example: at speed 10 and 175°, one step moves x by
    ''' CInt(-9.96) = -10 and y by CInt(0.87) = 1.
    ''' </summary>
    Sub MoveTeki1_1_V36_Val0_0_1()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer

        For Kazu0 = 0 To ch_Teki1_1_MAX

            For Kazu1 = 0 To 35
                If ch_Teki1_1_V36_Val0_0_1_active(Kazu0, Kazu1) = 1 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) += CInt(ch_Teki1_1_V36_Val0_0_1_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) += CInt(ch_Teki1_1_V36_Val0_0_1_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1)))
                    ' Uses the same margins as set _0: 130 px past the left edge, 30 px past the
                    ' right, and 60 px past the top or bottom.
                    If ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) <= -130 Or ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) >= Screen_Width + 30 Or _
                        ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) >= Screen_Height + 60 Then
                        ' Retired slots return to the same parked coordinates that
                        ' InitTeki1_1_V36_Val0_0_1 writes, so a finished slot looks the same as
                        ' one that never flew.
                        ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = Screen_Width + 2550
                        ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = (Screen_Height - 10) / 2
                        ch_Teki1_1_V36_Val0_0_1_active(Kazu0, Kazu1) = 0
                    End If
#Region "自機を当たり判定してアクティブにする"
                    ' Hits count only while x is positive, as in set _0.
                    If ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box matches set _0: the bullet centre must lie 20–30 px
                            ' across and 30–70 px down from the player's Px, Py.
                            If ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Px + 30 Then
                                If ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' The bullet is not deactivated here, so it can hit again on
                                    ' later steps while it remains inside the box.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
#End Region
                End If
            Next
        Next
    End Sub

#End Region

#Region "敵を出現させる関数群その３"

    ''' <summary>
    ''' Parks and zeroes a separate third bullet set that has 108 slots per enemy instead of 36,
    ''' then clears that set's per-enemy counter.
    ''' </summary>
    Sub InitTeki1_1_V36_3_Val0_0_0()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer
        For Kazu0 = 0 To ch_Teki1_1_MAX
            ' Slots 0 through 107 are cleared, so this set's arrays need a second dimension of at
            ' least 108.
            For Kazu1 = 0 To 107
                ch_Teki1_1_V36_3_Val0_0_0_x(Kazu0, Kazu1) = Screen_Width + 2550
                ch_Teki1_1_V36_3_Val0_0_0_y(Kazu0, Kazu1) = (Screen_Height - 10) / 2
                ch_Teki1_1_V36_3_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_3_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_3_Val0_0_0_dr(Kazu0, Kazu1) = 0.0
                ch_Teki1_1_V36_3_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_3_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_3_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next
            ch_Teki1_1_V36_3_Val0_0_0_cnt(Kazu0) = 0
        Next
    End Sub

#End Region

End Class
