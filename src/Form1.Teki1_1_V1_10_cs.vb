' Schedules, moves and collision-checks turning shots that enemies fire into fixed slot numbers,
' and resets a separate V1_6 set of shot arrays. SetTeki1_1_V1_10_cs_Val0_0_0 advances one enemy's
' counter per call and, at set counts, passes slot numbers to PutTeki1_1_V1_10_cs_Val0_0_0.
' MoveTeki1_1_V1_10_cs_Val0_0_0 then steps every active slot of every enemy: it turns, moves and
' retires each shot and tests it against the player's box. All state is held in form-level arrays
' indexed by enemy number and slot, and a slot counts as live only while its active flag is 1.
' InitTeki1_1_V1_6_Val0_0_0 puts the V1_6 arrays into the same parked, inactive position that the
' move code gives to retired shots.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	'Jiki1_1 Start
	'Jiki1_1 End
	
	'Teki1_1 Start
	'Teki1_1_V1_10_cs_Val サークル parts  Start
	''' <summary>
	''' Inclusive bound, so each enemy has 100 shot slots, 0 to 99, and the firing schedule uses all
	''' of them.
	''' </summary>
	'Teki1_1_V1_6_Val サークル parts  Start

    Public Sub SetTeki1_1_V1_10_cs_Val0_0_0(ByVal Kazu0 As Integer)

        'サークル移動用タイマーカウント
        If (ch_Teki1_1_Active(Kazu0) = 1) And (ch_Teki1_1_BonBon(Kazu0) = 0) Then
            ' The counter advances only while the enemy's active flag is 1 and its BonBon flag is
            ' 0. The volley checks and the counter resets below run on every call whatever those
            ' flags are.
            ch_Teki1_1_V1_10_cs_Val0_0_0_cnt(Kazu0) += 1
        End If

        ' Only enemies 18 and 19 fire this pattern, and only when background 7 is showing.
        If (m_Back_No = 7) And ((Kazu0 = 18) Or (Kazu0 = 19)) Then
            ' Volleys come every 3 counts from 3 to 30. The volley at count c fills slots c/3 - 1,
            ' c/3 + 9, up to c/3 + 89, so count 6 fills 1, 11, ..., 91. After ten volleys each
            ' slot from 0 to 99 has been filled once.
            If ch_Teki1_1_V1_10_cs_Val0_0_0_cnt(Kazu0) = 3 Then
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 0)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 10)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 20)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 30)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 40)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 50)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 60)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 70)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 80)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 90)
            End If
            If ch_Teki1_1_V1_10_cs_Val0_0_0_cnt(Kazu0) = 6 Then
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 1)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 11)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 21)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 31)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 41)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 51)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 61)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 71)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 81)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 91)
            End If
            If ch_Teki1_1_V1_10_cs_Val0_0_0_cnt(Kazu0) = 9 Then
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 2)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 12)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 22)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 32)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 42)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 52)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 62)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 72)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 82)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 92)
            End If
            If ch_Teki1_1_V1_10_cs_Val0_0_0_cnt(Kazu0) = 12 Then
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 3)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 13)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 23)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 33)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 43)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 53)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 63)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 73)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 83)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 93)
            End If
            If ch_Teki1_1_V1_10_cs_Val0_0_0_cnt(Kazu0) = 15 Then
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 4)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 14)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 24)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 34)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 44)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 54)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 64)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 74)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 84)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 94)
            End If
            If ch_Teki1_1_V1_10_cs_Val0_0_0_cnt(Kazu0) = 18 Then
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 5)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 15)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 25)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 35)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 45)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 55)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 65)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 75)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 85)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 95)
            End If
            If ch_Teki1_1_V1_10_cs_Val0_0_0_cnt(Kazu0) = 21 Then
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 6)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 16)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 26)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 36)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 46)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 56)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 66)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 76)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 86)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 96)
            End If
            If ch_Teki1_1_V1_10_cs_Val0_0_0_cnt(Kazu0) = 24 Then
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 7)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 17)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 27)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 37)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 47)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 57)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 67)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 77)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 87)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 97)
            End If
            If ch_Teki1_1_V1_10_cs_Val0_0_0_cnt(Kazu0) = 27 Then
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 8)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 18)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 28)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 38)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 48)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 58)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 68)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 78)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 88)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 98)
            End If
            If ch_Teki1_1_V1_10_cs_Val0_0_0_cnt(Kazu0) = 30 Then
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 9)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 19)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 29)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 39)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 49)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 59)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 69)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 79)
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, 89)
                ' This call keeps the k + 90 pattern, giving 99, only while
                ' ch_Teki1_1_V1_10_cs_Val0_0_0_MAX equals 99.
                PutTeki1_1_V1_10_cs_Val0_0_0(Kazu0, ch_Teki1_1_V1_10_cs_Val0_0_0_MAX)
            End If
        End If
        ' For enemies 54 and 55 the counter wraps. When it reaches 160 it is set back to 0 in the
        ' same call, so it cycles through the values 0 to 159.
        If (Kazu0 = 54) Or (Kazu0 = 55) Then
            If ch_Teki1_1_V1_10_cs_Val0_0_0_cnt(Kazu0) >= 160 Then
                ch_Teki1_1_V1_10_cs_Val0_0_0_cnt(Kazu0) = 0
            End If
        Else
            ' For every other enemy the counter sticks. The next increment after 2090 gives 2091,
            ' which is reset to 2090 again, so the volley checks at 3 to 30 cannot match a second
            ' time unless other code clears the counter.
            If ch_Teki1_1_V1_10_cs_Val0_0_0_cnt(Kazu0) >= 2080 Then
                ch_Teki1_1_V1_10_cs_Val0_0_0_cnt(Kazu0) = 2090
            End If
        End If

    End Sub
    ''' <summary>
    ''' Updates every slot of every enemy, not only enemies 18 and 19. Only the turning step is
    ''' limited to background 7. Movement, leaving the screen and the hit test apply to any active
    ''' slot.
    ''' </summary>
    Public Sub MoveTeki1_1_V1_10_cs_Val0_0_0()

        Dim i As Integer
        Dim k As Integer

        For i = 0 To ch_Teki1_1_MAX

            For k = 0 To ch_Teki1_1_V1_10_cs_Val0_0_0_MAX

                If (ch_Teki1_1_V1_10_cs_Val0_0_0_active(i, k) = 1) Then
                    If (m_Back_No = 7) And ((i = 18) Or (i = 19)) Then
                        'サークル移動用drtカウントアップ
                        ch_Teki1_1_V1_10_cs_Val0_0_0_drt(i, k) += 1
                        '角度変更（右上）
                        If (((k >= 0) And (k <= 9)) Or ((k >= 20) And (k <= 29)) Or ((k >= 40) And (k <= 49)) Or ((k >= 60) And (k <= 69)) Or ((k >= 80) And (k <= 89))) Then
                            ' A shot turns 4 degrees per call while its turn counter runs from 14
                            ' through 50. That is 37 calls, or 148 degrees in all, after a
                            ' straight run of 13 calls. Slots whose tens digit is even turn by
                            ' subtracting from the angle.
                            If ((ch_Teki1_1_V1_10_cs_Val0_0_0_drt(i, k) >= 14) And (ch_Teki1_1_V1_10_cs_Val0_0_0_drt(i, k) <= 50)) Then
                                ch_Teki1_1_V1_10_cs_Val0_0_0_dr(i, k) = ch_Teki1_1_V1_10_cs_Val0_0_0_dr(i, k) - (System.Math.PI / 180) * 4
                            End If
                            ' Holding the counter at 52 once it passes 51 stops it from growing,
                            ' and the 14 to 50 turning window never opens again for this shot.
                            If (ch_Teki1_1_V1_10_cs_Val0_0_0_drt(i, k) >= 51) Then
                                ch_Teki1_1_V1_10_cs_Val0_0_0_drt(i, k) = 51 + 1
                            End If
                        End If
                        '角度変更（左上）
                        If (((k >= 10) And (k <= 19)) Or ((k >= 30) And (k <= 39)) Or ((k >= 50) And (k <= 59)) Or ((k >= 70) And (k <= 79)) Or ((k >= 90) And (k <= ch_Teki1_1_V1_10_cs_Val0_0_0_MAX))) Then
                            ' Slots whose tens digit is odd turn the opposite way by the same 148
                            ' degrees. Each volley fills slots k, k+10, ..., k+90, so it sends
                            ' five shots each way.
                            If ((ch_Teki1_1_V1_10_cs_Val0_0_0_drt(i, k) >= 14) And (ch_Teki1_1_V1_10_cs_Val0_0_0_drt(i, k) <= 50)) Then
                                ch_Teki1_1_V1_10_cs_Val0_0_0_dr(i, k) = ch_Teki1_1_V1_10_cs_Val0_0_0_dr(i, k) + (System.Math.PI / 180) * 4
                            End If
                            If (ch_Teki1_1_V1_10_cs_Val0_0_0_drt(i, k) >= 51) Then
                                ch_Teki1_1_V1_10_cs_Val0_0_0_drt(i, k) = 51 + 1
                            End If
                        End If
                    End If
                    ' dx and dy scale the two axes separately. CInt rounds each step to the
                    ' nearest integer, with ties going to even. For example, dx = dy = 4 at 60
                    ' degrees moves 2 in x and 3 in y, since 3.46 rounds down. A component below
                    ' 0.5 in size does not move the shot at all on that step.
                    ch_Teki1_1_V1_10_cs_Val0_0_0_x(i, k) += CInt(ch_Teki1_1_V1_10_cs_Val0_0_0_dx(i, k) * System.Math.Cos(ch_Teki1_1_V1_10_cs_Val0_0_0_dr(i, k)))
                    ch_Teki1_1_V1_10_cs_Val0_0_0_y(i, k) += CInt(ch_Teki1_1_V1_10_cs_Val0_0_0_dy(i, k) * System.Math.Sin(ch_Teki1_1_V1_10_cs_Val0_0_0_dr(i, k)))

                    ' The left and top margins are 34 pixels, the bottom margin is 34 past Screen_Height,
                    ' and the right edge is only 4 past Screen_Width.
                    If (ch_Teki1_1_V1_10_cs_Val0_0_0_x(i, k) <= -34) Or (ch_Teki1_1_V1_10_cs_Val0_0_0_x(i, k) >= Screen_Width + 4) Or (ch_Teki1_1_V1_10_cs_Val0_0_0_y(i, k) <= -34) Or (ch_Teki1_1_V1_10_cs_Val0_0_0_y(i, k) >= Screen_Height + 34) Then
                        '画面外に出たら
                        ch_Teki1_1_V1_10_cs_Val0_0_0_x(i, k) = Screen_Width + 2550
                        ' The / operator gives a Double, so CInt rounds the result. For example,
                        ' Screen_Height 480 gives 235.
                        ch_Teki1_1_V1_10_cs_Val0_0_0_y(i, k) = CInt((Screen_Height - 10) / 2)
                        ' Clearing the flag ends updates for this slot from the next call on. The
                        ' hit test below still runs this time, using the parked position.
                        ch_Teki1_1_V1_10_cs_Val0_0_0_active(i, k) = 0
                    End If

                    ' Shots at x of 0 or less, just entering from the left, are not tested against
                    ' the player.
                    If ch_Teki1_1_V1_10_cs_Val0_0_0_x(i, k) > 0 Then
                        ' The test runs when either condition holds. A player whose active flag is
                        ' 1 is tested even when BonBon is already 1.
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            ' The shot's point (x + 5, y + 5) must fall inside a box 10 pixels
                            ' wide and 40 tall, offset from the player's origin. For example, with
                            ' ch_Jiki1_1_Px = 100, a shot at x = 118 gives 123, which lies inside
                            ' 120 to 130 and passes this check.
                            If (ch_Teki1_1_V1_10_cs_Val0_0_0_x(i, k) + 5 >= ch_Jiki1_1_Px + 20) And (ch_Teki1_1_V1_10_cs_Val0_0_0_x(i, k) + 5 <= ch_Jiki1_1_Px + 30) Then
                                ' Only the flag is set here. No shot is deactivated, so a shot
                                ' that stays inside the box sets BonBon again on later calls.
                                If (ch_Teki1_1_V1_10_cs_Val0_0_0_y(i, k) + 5 >= ch_Jiki1_1_Py + 30) And (ch_Teki1_1_V1_10_cs_Val0_0_0_y(i, k) + 5 <= ch_Jiki1_1_Py + 70) Then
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
	''' Resets the V1_6 shot arrays rather than the V1_10 arrays that the two methods above use. It
	''' loops over ch_Teki1_1_V1_6_Val0_0_0_MAX slots per enemy.
	''' </summary>
	Public Sub InitTeki1_1_V1_6_Val0_0_0()

		Dim i As Integer
		Dim k As Integer
		
		For i = 0 To ch_Teki1_1_MAX

			For k = 0 To ch_Teki1_1_V1_6_Val0_0_0_MAX

				' These are the same x and y values that MoveTeki1_1_V1_10_cs_Val0_0_0 gives to
				' shots that leave the screen, so a cleared slot and a retired slot sit in the
				' same place. For example, Screen_Height 480 gives y = 235.
				ch_Teki1_1_V1_6_Val0_0_0_x(i, k) = Screen_Width + 2550  'x 座標
				ch_Teki1_1_V1_6_Val0_0_0_y(i, k) = CInt((Screen_Height - 10)/2)  'y  座標
				ch_Teki1_1_V1_6_Val0_0_0_dx(i, k) = 0  'dx 増分
				ch_Teki1_1_V1_6_Val0_0_0_dy(i, k) = 0  'dy 増分
				ch_Teki1_1_V1_6_Val0_0_0_dr(i, k) = 0  'dr 角度
				ch_Teki1_1_V1_6_Val0_0_0_drt(i, k) = 0  'drt 角度カウンター
				ch_Teki1_1_V1_6_Val0_0_0_acnt(i, k) = 0  'acnt acnt
				ch_Teki1_1_V1_6_Val0_0_0_bonbon(i, k) = 0  'bonbon bonbon
				ch_Teki1_1_V1_6_Val0_0_0_bonbon_cnt(i, k) = 0  'bonbon_cnt bonbon カウンター
				ch_Teki1_1_V1_6_Val0_0_0_active(i, k) = 0

            Next  'NEXT K

			' The per-enemy counter is cleared after all of that enemy's slots, so the enemy's
			' schedule starts again from 0.
			ch_Teki1_1_V1_6_Val0_0_0_cnt(i) = 0

		Next  'NEXT I
		
    End Sub


End Class
