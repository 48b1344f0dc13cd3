' Drives two families of enemy bullets on the game form, each kept as parallel arrays that share
' one slot index, where active is 1 for a slot in flight and 0 for a free one. The 108 BW3 slots
' are fired by a frame counter in Set, which hands three indices at a time to its Put routine.
' Move then steps each active BW3 slot along a turning heading, retires slots that leave a padded
' screen area, and raises ch_Jiki1_1_BonBon on a hit against the player box. The 144 BW4 slots are
' cleared by Init and launched by Put, so Init must run first for slots to read as free.
Option Strict On
Option Explicit On

Partial Public Class Form1

	Inherits System.Windows.Forms.Form


#Region "変数宣言"
	'主人１号：ｃｈ_　Jiki1_　1_
	'敵１号：ｃｈ_　Teki1_　1_


	'敵１号32(1.those)：ｃｈ_　Teki1_　1_　55_　V36_　BW3_　Val0_　0_　1_

	'敵１号32(1.those)：ｃｈ_　Teki1_　1_　55_　V36_　BW4_　Val0_　0_　0_
#End Region

	''' <summary>
	''' Meant to be called once per frame; fires volleys only while m_Back_No is at least 1.
	''' </summary>
	Public Sub SetTeki1_1_55_V36_BW3_Val0_0_1()

		If m_Back_No < 1 Then
			Exit Sub
		End If

		' The counter runs 1 to 72 and fires on even values only, so a volley goes out every
		' second call. At count c it fires slots c/2-1, c/2+35 and c/2+71. For example, c = 10
		' fires 4, 40 and 76. One 72-call cycle touches each of the 108 slots exactly once.
		ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt += 1
		' 0 ～ ２
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 2 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(0)
			PutTeki1_1_55_V36_BW3_Val0_0_1(36)
			PutTeki1_1_55_V36_BW3_Val0_0_1(72)
		End If
		' 3 ～ ４
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 4 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(1)
			PutTeki1_1_55_V36_BW3_Val0_0_1(37)
			PutTeki1_1_55_V36_BW3_Val0_0_1(73)
		End If
		' 5 ～ 6
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 6 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(2)
			PutTeki1_1_55_V36_BW3_Val0_0_1(38)
			PutTeki1_1_55_V36_BW3_Val0_0_1(74)
		End If
		' 7 ～ 8
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 8 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(3)
			PutTeki1_1_55_V36_BW3_Val0_0_1(39)
			PutTeki1_1_55_V36_BW3_Val0_0_1(75)
		End If
		' 9 ～ 10
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 10 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(4)
			PutTeki1_1_55_V36_BW3_Val0_0_1(40)
			PutTeki1_1_55_V36_BW3_Val0_0_1(76)
		End If
		' 11 ～ 12
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 12 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(5)
			PutTeki1_1_55_V36_BW3_Val0_0_1(41)
			PutTeki1_1_55_V36_BW3_Val0_0_1(77)
		End If
		' 13 ～ 14
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 14 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(6)
			PutTeki1_1_55_V36_BW3_Val0_0_1(42)
			PutTeki1_1_55_V36_BW3_Val0_0_1(78)
		End If
		' 15 ～ 16
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 16 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(7)
			PutTeki1_1_55_V36_BW3_Val0_0_1(43)
			PutTeki1_1_55_V36_BW3_Val0_0_1(79)
		End If
		' 17 ～ 18
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 18 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(8)
			PutTeki1_1_55_V36_BW3_Val0_0_1(44)
			PutTeki1_1_55_V36_BW3_Val0_0_1(80)
		End If
		' 19 ～ 20
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 20 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(9)
			PutTeki1_1_55_V36_BW3_Val0_0_1(45)
			PutTeki1_1_55_V36_BW3_Val0_0_1(81)
		End If
		' 21 ～ 22
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 22 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(10)
			PutTeki1_1_55_V36_BW3_Val0_0_1(46)
			PutTeki1_1_55_V36_BW3_Val0_0_1(82)
		End If
		' 23 ～ 24
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 24 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(11)
			PutTeki1_1_55_V36_BW3_Val0_0_1(47)
			PutTeki1_1_55_V36_BW3_Val0_0_1(83)
		End If
		' 25 ～ 26
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 26 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(12)
			PutTeki1_1_55_V36_BW3_Val0_0_1(48)
			PutTeki1_1_55_V36_BW3_Val0_0_1(84)
		End If
		' 27 ～ 28
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 28 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(13)
			PutTeki1_1_55_V36_BW3_Val0_0_1(49)
			PutTeki1_1_55_V36_BW3_Val0_0_1(85)
		End If
		' 29 ～ 30
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 30 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(14)
			PutTeki1_1_55_V36_BW3_Val0_0_1(50)
			PutTeki1_1_55_V36_BW3_Val0_0_1(86)
		End If
		' 31 ～ 32
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 32 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(15)
			PutTeki1_1_55_V36_BW3_Val0_0_1(51)
			PutTeki1_1_55_V36_BW3_Val0_0_1(87)
		End If
		' 33 ～ 34
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 34 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(16)
			PutTeki1_1_55_V36_BW3_Val0_0_1(52)
			PutTeki1_1_55_V36_BW3_Val0_0_1(88)
		End If
		' 35 ～ 36
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 36 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(17)
			PutTeki1_1_55_V36_BW3_Val0_0_1(53)
			PutTeki1_1_55_V36_BW3_Val0_0_1(89)
		End If
		' 37 ～ 38
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 38 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(18)
			PutTeki1_1_55_V36_BW3_Val0_0_1(54)
			PutTeki1_1_55_V36_BW3_Val0_0_1(90)
		End If
		' 39 ～ 40
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 40 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(19)
			PutTeki1_1_55_V36_BW3_Val0_0_1(55)
			PutTeki1_1_55_V36_BW3_Val0_0_1(91)
		End If
		' 41 ～ 42
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 42 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(20)
			PutTeki1_1_55_V36_BW3_Val0_0_1(56)
			PutTeki1_1_55_V36_BW3_Val0_0_1(92)
		End If
		' 43 ～ 44
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 44 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(21)
			PutTeki1_1_55_V36_BW3_Val0_0_1(57)
			PutTeki1_1_55_V36_BW3_Val0_0_1(93)
		End If
		' 45 ～ 46
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 46 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(22)
			PutTeki1_1_55_V36_BW3_Val0_0_1(58)
			PutTeki1_1_55_V36_BW3_Val0_0_1(94)
		End If
		' 47 ～ 48
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 48 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(23)
			PutTeki1_1_55_V36_BW3_Val0_0_1(59)
			PutTeki1_1_55_V36_BW3_Val0_0_1(95)
		End If
		' 49 ～ 50
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 50 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(24)
			PutTeki1_1_55_V36_BW3_Val0_0_1(60)
			PutTeki1_1_55_V36_BW3_Val0_0_1(96)
		End If
		' 51 ～ 52
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 52 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(25)
			PutTeki1_1_55_V36_BW3_Val0_0_1(61)
			PutTeki1_1_55_V36_BW3_Val0_0_1(97)
		End If
		' 53 ～ 54
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 54 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(26)
			PutTeki1_1_55_V36_BW3_Val0_0_1(62)
			PutTeki1_1_55_V36_BW3_Val0_0_1(98)
		End If
		' 55 ～ 56
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 56 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(27)
			PutTeki1_1_55_V36_BW3_Val0_0_1(63)
			PutTeki1_1_55_V36_BW3_Val0_0_1(99)
		End If
		' 57 ～ 58
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 58 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(28)
			PutTeki1_1_55_V36_BW3_Val0_0_1(64)
			PutTeki1_1_55_V36_BW3_Val0_0_1(100)
		End If
		' 59 ～ 60
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 60 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(29)
			PutTeki1_1_55_V36_BW3_Val0_0_1(65)
			PutTeki1_1_55_V36_BW3_Val0_0_1(101)
		End If
		' 61 ～ 62
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 62 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(30)
			PutTeki1_1_55_V36_BW3_Val0_0_1(66)
			PutTeki1_1_55_V36_BW3_Val0_0_1(102)
		End If
		' 63 ～ 64
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 64 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(31)
			PutTeki1_1_55_V36_BW3_Val0_0_1(67)
			PutTeki1_1_55_V36_BW3_Val0_0_1(103)
		End If
		' 65 ～ 66
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 66 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(32)
			PutTeki1_1_55_V36_BW3_Val0_0_1(68)
			PutTeki1_1_55_V36_BW3_Val0_0_1(104)
		End If
		' 67 ～ 68
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 68 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(33)
			PutTeki1_1_55_V36_BW3_Val0_0_1(69)
			PutTeki1_1_55_V36_BW3_Val0_0_1(105)
		End If
		' 69 ～ 70
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 70 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(34)
			PutTeki1_1_55_V36_BW3_Val0_0_1(70)
			PutTeki1_1_55_V36_BW3_Val0_0_1(106)
		End If
		' 71 ～ 72
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 72 Then
			PutTeki1_1_55_V36_BW3_Val0_0_1(35)
			PutTeki1_1_55_V36_BW3_Val0_0_1(71)
			PutTeki1_1_55_V36_BW3_Val0_0_1(107)
		End If

		' Reset after the last volley at 72, so the next call counts 1 and the slot pattern starts
		' again from 0, 36 and 72.
		If ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt >= 72 Then
			ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt = 0
		End If

	End Sub

	''' <summary>
	''' Each call advances every active BW3 slot by one frame. drt counts that slot's frames since
	''' launch and selects how fast its heading dr turns.
	''' </summary>
	Public Sub MoveTeki1_1_55_V36_BW3_Val0_0_1()

		Dim i As Integer


		For i = 0 To 107
			'場所_X0 １
			If ch_Teki1_1_55_V36_BW3_Val0_0_1_active(i) = 1 Then

				' drt is reset only by code outside this routine, so its count carries across
				' calls for the life of the bullet.
				ch_Teki1_1_55_V36_BW3_Val0_0_1_drt(i) += 1

				' Over frames 1 to 10 the heading turns 18 degrees a frame, 180 degrees in all.
				' For example, a start heading of 0 reaches π by frame 10.
				If ch_Teki1_1_55_V36_BW3_Val0_0_1_drt(i) >= 1 And ch_Teki1_1_55_V36_BW3_Val0_0_1_drt(i) <= 10 Then
					ch_Teki1_1_55_V36_BW3_Val0_0_1_dr(i) += (Math.PI / 180 * 18)
				End If

				' Frames 11 to 100 add 2 degrees each, another 180 degrees. Frame 100 therefore
				' ends one full turn past the launch heading.
				If ch_Teki1_1_55_V36_BW3_Val0_0_1_drt(i) >= 11 And ch_Teki1_1_55_V36_BW3_Val0_0_1_drt(i) <= 100 Then
					ch_Teki1_1_55_V36_BW3_Val0_0_1_dr(i) += (Math.PI / 180 * 2)
				End If

				' Clamping to 102 keeps drt above 100 for good, since it climbs to 103 and drops
				' back to 102 each frame. dr stops changing and the bullet flies straight.
				If ch_Teki1_1_55_V36_BW3_Val0_0_1_drt(i) >= 101 Then
					ch_Teki1_1_55_V36_BW3_Val0_0_1_drt(i) = 102
				End If

				' dx and dy are separate speeds for each axis, scaled by cos and sin of the
				' heading. CInt rounds each step to a whole pixel, so small angle components can
				' round to 0. For example, dx = 24 at 280 degrees gives CInt(4.17) = 4.
				ch_Teki1_1_55_V36_BW3_Val0_0_1_x(i) += CInt(ch_Teki1_1_55_V36_BW3_Val0_0_1_dx(i) * Math.Cos(0.0# + ch_Teki1_1_55_V36_BW3_Val0_0_1_dr(i)))
				ch_Teki1_1_55_V36_BW3_Val0_0_1_y(i) += CInt(ch_Teki1_1_55_V36_BW3_Val0_0_1_dy(i) * Math.Sin(0.0# + ch_Teki1_1_55_V36_BW3_Val0_0_1_dr(i)))

				' There is a 1000-pixel margin beyond 0, Screen_Width and Screen_Height before a bullet is retired,
				' so curving bullets may leave view and return.
				If ch_Teki1_1_55_V36_BW3_Val0_0_1_x(i) <= -1000 Or ch_Teki1_1_55_V36_BW3_Val0_0_1_x(i) >= Screen_Width + 1000 Or ch_Teki1_1_55_V36_BW3_Val0_0_1_y(i) <= -1000 Or ch_Teki1_1_55_V36_BW3_Val0_0_1_y(i) >= Screen_Height + 1000 Then
					' Retired slots are parked at Screen_Width + 2550 and at mid-height, with zero
					' speed. Setting active to 0 frees the slot for the next volley.
					ch_Teki1_1_55_V36_BW3_Val0_0_1_x(i) = Screen_Width + 30 * 85
					ch_Teki1_1_55_V36_BW3_Val0_0_1_y(i) = CInt((Screen_Height - 10) / 2)
					ch_Teki1_1_55_V36_BW3_Val0_0_1_dx(i) = 0
					ch_Teki1_1_55_V36_BW3_Val0_0_1_dy(i) = 0
					ch_Teki1_1_55_V36_BW3_Val0_0_1_active(i) = 0
				End If

				' Only bullets right of x = 0 are tested against the player. A slot just retired
				' above sits at its parked x, which is still positive.
				If ch_Teki1_1_55_V36_BW3_Val0_0_1_x(i) > 0 Then
					' The test runs while the player is active, or while BonBon is still 0.
					If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
						' The hit box runs from Px+20 to Px+30 across and Py+30 to Py+60 down,
						' both ends inclusive. A bullet inside it sets BonBon to 1. Nothing here
						' clears the flag.
						If ch_Teki1_1_55_V36_BW3_Val0_0_1_x(i) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_55_V36_BW3_Val0_0_1_x(i) <= ch_Jiki1_1_Px + 30 Then
							If ch_Teki1_1_55_V36_BW3_Val0_0_1_y(i) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_55_V36_BW3_Val0_0_1_y(i) <= ch_Jiki1_1_Py + 60 Then
								ch_Jiki1_1_BonBon = 1
							End If
						End If
					End If
				End If
			End If
		Next i

	End Sub

	''' <summary>
	''' Returns all 144 BW4 slots to the same parked, motionless and free state that retirement
	''' uses. It also zeroes the BW4 counter.
	''' </summary>
	Public Sub InitTeki1_1_55_V36_BW4_Val0_0_0()

		Dim i As Integer

		' Bounds 0 to 143 match the 12-by-12 slot numbering that Put uses to group headings.
		For i = 0 To 12 * 12 - 1
			ch_Teki1_1_55_V36_BW4_Val0_0_0_x(i) = Screen_Width + 30 * 85
			' CInt rounds half to even. For example, Screen_Height = 480 gives 235, and Screen_Height = 481 gives
			' 235.5, which rounds to 236.
			ch_Teki1_1_55_V36_BW4_Val0_0_0_y(i) = CInt((Screen_Height - 10) / 2)
			ch_Teki1_1_55_V36_BW4_Val0_0_0_dx(i) = 0
			ch_Teki1_1_55_V36_BW4_Val0_0_0_dy(i) = 0
			ch_Teki1_1_55_V36_BW4_Val0_0_0_dr(i) = 0
			ch_Teki1_1_55_V36_BW4_Val0_0_0_drt(i) = 0
			ch_Teki1_1_55_V36_BW4_Val0_0_0_acnt(i) = 0
			ch_Teki1_1_55_V36_BW4_Val0_0_0_stf(i) = 0
			ch_Teki1_1_55_V36_BW4_Val0_0_0_bonbon(i) = 0
			ch_Teki1_1_55_V36_BW4_Val0_0_0_bonbon_cnt(i) = 0
			ch_Teki1_1_55_V36_BW4_Val0_0_0_active(i) = 0
		Next i

		ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt = 0

	End Sub

	''' <summary>
	''' Launches BW4 slot Kazu1 only when that slot is free. A slot already in flight is left
	''' untouched.
	''' </summary>
	Public Sub PutTeki1_1_55_V36_BW4_Val0_0_0(ByVal Kazu1 As Integer)

		If ch_Teki1_1_55_V36_BW4_Val0_0_0_active(Kazu1) = 0 Then

			' Outside background 6, x, y and dr are not set here, so the slot keeps whatever
			' values it already held.
			If m_Back_No = 6 Then
				' The constants sum to -145 on both axes, so x = Px(55) - 145 - 3.5*(Rt1_2 +
				' Rt1_3) and y = Py(55) - 145 - 3.5*Rt1_3. For example, with Px(55) = 500 and both
				' Rt values 0, x is 355.
				ch_Teki1_1_55_V36_BW4_Val0_0_0_x(Kazu1) = CInt(ch_Teki1_1_Px(55) - 40 - 40 - 30 - 30 - 30 + 20 - 3.5 * ch_Teki1_1_Rt1_2(55) - 3.5 * ch_Teki1_1_Rt1_3(55) + 2 * 25 - 45)
				ch_Teki1_1_55_V36_BW4_Val0_0_0_y(Kazu1) = CInt(ch_Teki1_1_Py(55) - 25 - 40 - 40 - 40 - 3.5 * ch_Teki1_1_Rt1_3(55))
			End If

			' Every BW4 slot moves 24 pixels a frame on each axis, before the angle scaling is
			' applied.
			If Kazu1 >= 0 And Kazu1 <= 12 * 12 - 1 Then
				ch_Teki1_1_55_V36_BW4_Val0_0_0_dx(Kazu1) = 8 * 3
				ch_Teki1_1_55_V36_BW4_Val0_0_0_dy(Kazu1) = 8 * 3
			End If

			' Headings fall in four bands of 36 slots, 10 degrees apart: 0-35 get 280, 36-71 get
			' 270, 72-107 get 260 and 108-143 get 250 degrees. Under the cos/sin stepping above,
			' 280 degrees makes y fall by about 24 while x rises by about 4.
			If m_Back_No = 6 Then
				If Kazu1 >= 0 And Kazu1 <= 12 * 12 - 1 Then
					If Kazu1 >= 0 And Kazu1 <= 2 * 12 + 11 Then ch_Teki1_1_55_V36_BW4_Val0_0_0_dr(Kazu1) = 280.0 / 360 * 2 * Math.PI
					If Kazu1 >= 3 * 12 + 0 And Kazu1 <= 5 * 12 + 11 Then ch_Teki1_1_55_V36_BW4_Val0_0_0_dr(Kazu1) = 270.0 / 360 * 2 * Math.PI
					If Kazu1 >= 6 * 12 + 0 And Kazu1 <= 8 * 12 + 11 Then ch_Teki1_1_55_V36_BW4_Val0_0_0_dr(Kazu1) = 260.0 / 360 * 2 * Math.PI
					If Kazu1 >= 9 * 12 + 0 And Kazu1 <= 11 * 12 + 11 Then ch_Teki1_1_55_V36_BW4_Val0_0_0_dr(Kazu1) = 250.0 / 360 * 2 * Math.PI
				End If
			End If
			' The per-slot counters and flags are cleared before active is set. This lets the slot
			' start its motion from frame 0.
			ch_Teki1_1_55_V36_BW4_Val0_0_0_drt(Kazu1) = 0
			ch_Teki1_1_55_V36_BW4_Val0_0_0_acnt(Kazu1) = 0
			ch_Teki1_1_55_V36_BW4_Val0_0_0_stf(Kazu1) = 0
			ch_Teki1_1_55_V36_BW4_Val0_0_0_bonbon(Kazu1) = 0
			ch_Teki1_1_55_V36_BW4_Val0_0_0_bonbon_cnt(Kazu1) = 0
			ch_Teki1_1_55_V36_BW4_Val0_0_0_active(Kazu1) = 1
		End If

	End Sub

End Class
