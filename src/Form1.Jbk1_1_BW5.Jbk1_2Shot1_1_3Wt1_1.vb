' Runs two projectile groups held in Form1 fields. The first is a 180-slot bullet group:
' SetJbk1_1_BW5_Val0_0_1 counts its own calls and, on every second call early in its cycle,
' launches five slots spaced 36 apart. MoveJbk1_1_BW5_Val0_0_1 then steps every active slot along
' a heading that turns quickly, then slowly, then stops turning. It parks bullets that stray far
' off the field and raises ch_Jiki1_1_BonBon when one enters the player's hit box. The second
' group is a four-slot shot that InitJbk1_2Shot1_1_3Wt1_1 clears and PutJbk1_2Shot1_1_3Wt1_1 arms
' at a point derived from ch_Jbk1_1_Px and Py.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "Sub"
    ''' <summary>
    ''' Advances a shared call counter and fires one volley of five slots on each even count from 2
    ''' to 72. Volley k (k = count / 2 - 1, so 0 to 35) uses slots k, 36+k, 72+k, 108+k and 144+k,
    ''' so each of the five 36-slot blocks receives one bullet per volley.
    ''' </summary>
    Public Sub SetJbk1_1_BW5_Val0_0_1()
        '  複数一括(0-1-? Tr)
        If m_Back_No < 1 Then Exit Sub
        ch_Jbk1_1_BW5_Val0_0_1_cnt += 1
        ' Example: on the 2nd call slots 0, 36, 72, 108 and 144 fire. On the 4th call slots 1, 37,
        ' 73, 109 and 145 fire. Odd counts fire nothing.
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 2 Then
            PutJbk1_1_BW5_Val0_0_1(0)
            PutJbk1_1_BW5_Val0_0_1(1 * 36)
            PutJbk1_1_BW5_Val0_0_1(2 * 36)
            PutJbk1_1_BW5_Val0_0_1(3 * 36)
            PutJbk1_1_BW5_Val0_0_1(4 * 36)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 4 Then
            PutJbk1_1_BW5_Val0_0_1(1)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 1)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 1)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 1)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 1)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 6 Then
            PutJbk1_1_BW5_Val0_0_1(2)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 2)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 2)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 2)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 2)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 8 Then
            PutJbk1_1_BW5_Val0_0_1(3)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 3)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 3)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 3)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 3)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 10 Then
            PutJbk1_1_BW5_Val0_0_1(4)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 4)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 4)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 4)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 4)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 12 Then
            PutJbk1_1_BW5_Val0_0_1(5)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 5)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 5)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 5)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 5)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 14 Then
            PutJbk1_1_BW5_Val0_0_1(6)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 6)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 6)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 6)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 6)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 16 Then
            PutJbk1_1_BW5_Val0_0_1(7)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 7)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 7)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 7)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 7)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 18 Then
            PutJbk1_1_BW5_Val0_0_1(8)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 8)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 8)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 8)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 8)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 20 Then
            PutJbk1_1_BW5_Val0_0_1(9)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 9)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 9)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 9)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 9)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 22 Then
            PutJbk1_1_BW5_Val0_0_1(10)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 10)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 10)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 10)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 10)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 24 Then
            PutJbk1_1_BW5_Val0_0_1(11)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 11)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 11)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 11)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 11)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 26 Then
            PutJbk1_1_BW5_Val0_0_1(12)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 12)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 12)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 12)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 12)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 28 Then
            PutJbk1_1_BW5_Val0_0_1(13)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 13)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 13)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 13)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 13)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 30 Then
            PutJbk1_1_BW5_Val0_0_1(14)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 14)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 14)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 14)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 14)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 32 Then
            PutJbk1_1_BW5_Val0_0_1(15)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 15)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 15)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 15)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 15)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 34 Then
            PutJbk1_1_BW5_Val0_0_1(16)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 16)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 16)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 16)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 16)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 36 Then
            PutJbk1_1_BW5_Val0_0_1(17)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 17)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 17)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 17)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 17)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 38 Then
            PutJbk1_1_BW5_Val0_0_1(18)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 18)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 18)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 18)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 18)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 40 Then
            PutJbk1_1_BW5_Val0_0_1(19)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 19)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 19)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 19)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 19)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 42 Then
            PutJbk1_1_BW5_Val0_0_1(20)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 20)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 20)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 20)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 20)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 44 Then
            PutJbk1_1_BW5_Val0_0_1(21)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 21)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 21)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 21)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 21)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 46 Then
            PutJbk1_1_BW5_Val0_0_1(22)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 22)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 22)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 22)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 22)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 48 Then
            PutJbk1_1_BW5_Val0_0_1(23)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 23)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 23)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 23)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 23)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 50 Then
            PutJbk1_1_BW5_Val0_0_1(24)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 24)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 24)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 24)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 24)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 52 Then
            PutJbk1_1_BW5_Val0_0_1(25)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 25)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 25)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 25)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 25)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 54 Then
            PutJbk1_1_BW5_Val0_0_1(26)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 26)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 26)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 26)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 26)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 56 Then
            PutJbk1_1_BW5_Val0_0_1(27)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 27)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 27)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 27)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 27)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 58 Then
            PutJbk1_1_BW5_Val0_0_1(28)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 28)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 28)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 28)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 28)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 60 Then
            PutJbk1_1_BW5_Val0_0_1(29)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 29)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 29)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 29)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 29)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 62 Then
            PutJbk1_1_BW5_Val0_0_1(30)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 30)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 30)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 30)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 30)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 64 Then
            PutJbk1_1_BW5_Val0_0_1(31)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 31)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 31)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 31)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 31)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 66 Then
            PutJbk1_1_BW5_Val0_0_1(32)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 32)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 32)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 32)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 32)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 68 Then
            PutJbk1_1_BW5_Val0_0_1(33)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 33)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 33)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 33)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 33)
        End If
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 70 Then
            PutJbk1_1_BW5_Val0_0_1(34)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 34)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 34)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 34)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 34)
        End If
        ' This is the last volley, at count 72, and it reaches slot 4*36+35 = 179, the highest
        ' index that MoveJbk1_1_BW5_Val0_0_1 visits.
        If ch_Jbk1_1_BW5_Val0_0_1_cnt = 72 Then
            PutJbk1_1_BW5_Val0_0_1(35)
            PutJbk1_1_BW5_Val0_0_1(1 * 36 + 35)
            PutJbk1_1_BW5_Val0_0_1(2 * 36 + 35)
            PutJbk1_1_BW5_Val0_0_1(3 * 36 + 35)
            PutJbk1_1_BW5_Val0_0_1(4 * 36 + 35)
        End If
        ' The counter resets at 182, so one cycle is 182 calls: 72 calls of volleys followed by
        ' 110 quiet calls. The next call then sees count 1.
        If ch_Jbk1_1_BW5_Val0_0_1_cnt >= (36 * 5 + 2) Then ch_Jbk1_1_BW5_Val0_0_1_cnt = 0
    End Sub
    ''' <summary>
    ''' Moves each active bullet slot one step and tests it against the player. Only slots whose
    ''' active flag is exactly 1 are touched.
    ''' </summary>
    Public Sub MoveJbk1_1_BW5_Val0_0_1()
        Dim i As Integer
        ' The range 0 to 179 covers all 180 slots that SetJbk1_1_BW5_Val0_0_1 can fire.
        For i = 0 To 178 + 1
            If ch_Jbk1_1_BW5_Val0_0_1_active(i) = 1 Then
                ' drt counts this bullet's steps and selects its turning phase below.
                ch_Jbk1_1_BW5_Val0_0_1_drt(i) += 1
                ' Steps 1 to 10 each subtract 0.1π from the heading, so the heading swings by π
                ' (half a turn) over these ten steps.
                If ch_Jbk1_1_BW5_Val0_0_1_drt(i) >= 1 And ch_Jbk1_1_BW5_Val0_0_1_drt(i) <= 10 Then ch_Jbk1_1_BW5_Val0_0_1_dr(i) -= Math.PI * 0.10
                ' Steps 11 to 100 each subtract one degree, so the heading changes by a further 90
                ' × π/180 = π/2. After step 100 the total change is 1.5π.
                If ch_Jbk1_1_BW5_Val0_0_1_drt(i) >= 11 And ch_Jbk1_1_BW5_Val0_0_1_drt(i) <= 100 Then ch_Jbk1_1_BW5_Val0_0_1_dr(i) -= (Math.PI / 180)
                ' Once past 100, drt is pinned at 102, so it stays outside both turning ranges and
                ' the bullet keeps a fixed heading from then on.
                If ch_Jbk1_1_BW5_Val0_0_1_drt(i) > 100 Then ch_Jbk1_1_BW5_Val0_0_1_drt(i) = 100 + 2
                ' dx scales only the cosine part and dy only the sine part, so unequal values
                ' stretch the path. CInt rounds each step to an integer with banker's rounding, so
                ' a step of 0.5 becomes 0.
                ch_Jbk1_1_BW5_Val0_0_1_x(i) += CInt(ch_Jbk1_1_BW5_Val0_0_1_dx(i) * Math.Cos(0 + ch_Jbk1_1_BW5_Val0_0_1_dr(i)))
                ch_Jbk1_1_BW5_Val0_0_1_y(i) += CInt(ch_Jbk1_1_BW5_Val0_0_1_dy(i) * Math.Sin(0 + ch_Jbk1_1_BW5_Val0_0_1_dr(i)))
                ' The bullet is dropped only when it is 1000 units beyond any edge of the 0..Screen_Width
                ' by 0..Screen_Height field. Bullets can therefore arc well off-screen and still come back.
                If ch_Jbk1_1_BW5_Val0_0_1_x(i) <= (0 - 1000) Or ch_Jbk1_1_BW5_Val0_0_1_x(i) >= (Screen_Width + 1000) Or ch_Jbk1_1_BW5_Val0_0_1_y(i) <= (0 - 1000) Or ch_Jbk1_1_BW5_Val0_0_1_y(i) >= (Screen_Height + 1000) Then
                    ' A dropped bullet is parked to the right of the field with zero speed and the
                    ' active flag cleared. It is then skipped until it is fired again.
                    ch_Jbk1_1_BW5_Val0_0_1_x(i) = Screen_Width + 2550
                    ch_Jbk1_1_BW5_Val0_0_1_y(i) = CInt((Screen_Height - 10) / 2)
                    ch_Jbk1_1_BW5_Val0_0_1_dx(i) = 0
                    ch_Jbk1_1_BW5_Val0_0_1_dy(i) = 0
                    ch_Jbk1_1_BW5_Val0_0_1_active(i) = 0
                End If
                ' The hit test only applies while the bullet's x is positive.
                If ch_Jbk1_1_BW5_Val0_0_1_x(i) > 0 Then
                    ' After the first hit sets BonBon to 1, later hits are only recorded while
                    ' ch_Jiki1_1_Active is 1.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The hit box spans Px+20 to Px+30 across and Py+30 to Py+60 down,
                        ' measured from the player's stored position, with inclusive bounds.
                        If ch_Jbk1_1_BW5_Val0_0_1_x(i) >= ch_Jiki1_1_Px + 20 And ch_Jbk1_1_BW5_Val0_0_1_x(i) <= ch_Jiki1_1_Px + 30 Then
                            If ch_Jbk1_1_BW5_Val0_0_1_y(i) >= ch_Jiki1_1_Py + 30 And ch_Jbk1_1_BW5_Val0_0_1_y(i) <= ch_Jiki1_1_Py + 60 Then
                                ' This only sets the flag. The bullet itself stays active and
                                ' keeps moving.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Clears shot slots 0 to 3 to an idle, off-field state. It also clears each slot's row of the
    ''' Stb table and both Py_Ft and Py_St.
    ''' </summary>
    Public Sub InitJbk1_2Shot1_1_3Wt1_1()
        Dim i, j As Integer
        For i = 0 To 3
            ' Idle slots sit at -5550, -5550, far outside the field, with zero speed and a cleared
            ' active flag.
            ch_Jbk1_2_Shot1_1_3Wt1_1_Px(i) = -5550
            ch_Jbk1_2_Shot1_1_3Wt1_1_Py(i) = -5550
            ch_Jbk1_2_Shot1_1_3Wt1_1_Dx(i) = 0
            ch_Jbk1_2_Shot1_1_3Wt1_1_Dy(i) = 0
            ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(i) = 0
            ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(i) = 0
            ch_Jbk1_2_Shot1_1_3Wt1_1_Szt(i) = 0
            ch_Jbk1_2_Shot1_1_3Wt1_1_Sz(i) = 0
            ch_Jbk1_2_Shot1_1_3Wt1_1_Active(i) = 0
            ch_Jbk1_2_Shot1_1_3Wt1_1_Acnt(i) = 0
            ch_Jbk1_2_Shot1_1_3Wt1_1_Stf(i) = 0
            ' Each slot has one Stb entry for every index from 0 to ch_Teki1_1_MAX, and all of
            ' them are zeroed here.
            For j = 0 To ch_Teki1_1_MAX
                ch_Jbk1_2_Shot1_1_3Wt1_1_Stb(i, j) = 0
            Next j
        Next i
        ch_Jbk1_2_Shot1_1_3Wt1_1_Py_Ft = 0
        ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St = 0
    End Sub
    ''' <summary>
    ''' Kazu1 chooses the shot slot. Init resets only slots 0 to 3.
    ''' </summary>
    Private Sub PutJbk1_2Shot1_1_3Wt1_1(ByVal Kazu1 As Integer)
        ' The offsets reduce to Px - 60 - 2.8 × Rt1_2, rounded by CInt. Example: with Px = 400 and
        ' Rt1_2 = 1 this gives 337.2, stored as 337.
        ch_Jbk1_2_Shot1_1_3Wt1_1_Px(Kazu1) = CInt(ch_Jbk1_1_Px - 45 - 60 - 2.8 * ch_Jbk1_1_Rt1_2 + 45.0)
        ' The constants sum to a fixed lift of 215. Example: with Py = 500 the shot starts at y =
        ' 285.
        ch_Jbk1_2_Shot1_1_3Wt1_1_Py(Kazu1) = ch_Jbk1_1_Py - 20 - 35 - 30 - 60 - 90 + 20
        ' Both speeds start at zero, so this routine gives the shot no motion of its own.
        ch_Jbk1_2_Shot1_1_3Wt1_1_Dx(Kazu1) = 0
        ch_Jbk1_2_Shot1_1_3Wt1_1_Dy(Kazu1) = 0
        ' The turn counter restarts at zero, and the heading is set to 1.5π radians.
        ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(Kazu1) = 0 : ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(Kazu1) = (Math.PI * 1.5)
        ' Stf and Active are both set to 1 and the size values are cleared, so the slot is armed
        ' from a fresh state. This happens even if the slot was already in use.
        ch_Jbk1_2_Shot1_1_3Wt1_1_Stf(Kazu1) = 1
        ch_Jbk1_2_Shot1_1_3Wt1_1_Acnt(Kazu1) = 0
        ch_Jbk1_2_Shot1_1_3Wt1_1_Szt(Kazu1) = 0 : ch_Jbk1_2_Shot1_1_3Wt1_1_Sz(Kazu1) = 0 : ch_Jbk1_2_Shot1_1_3Wt1_1_Active(Kazu1) = 1
    End Sub
#End Region
End Class
