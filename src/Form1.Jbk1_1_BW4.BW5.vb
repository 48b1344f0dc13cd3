' Runs two groups of projectile slots on the form, each kept as parallel per-slot arrays indexed
' by slot number. For the 144-slot BW4 group, SetJbk1_1_BW4_Val0_0_1 counts calls and releases
' slots in volleys of four by calling PutJbk1_1_BW4_Val0_0_1. MoveJbk1_1_BW4_Val0_0_1 then steers
' each active slot along a turning path, parks it once it leaves the screen margin, and sets
' ch_Jiki1_1_BonBon when it enters a box around ch_Jiki1_1_Px/Py. For the 180-slot BW5 group,
' InitJbk1_1_BW5_Val0_0_0 must run before PutJbk1_1_BW5_Val0_0_0, because Put only fills slots
' whose active flag is 0. m_Back_No gates spawning in both groups.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	
	'Ä¿½ºÅÒ
	
	'ÃÑµ¿¾È_Àû1
	
	'ÀÌÆåÆ®_ÆøÅº ¸ÕÁö
	
	'***º¤ÅÍ³»ÀÇÀü¿ªº¯¼ö**************************************************************************************
	'Ä³¸¯ÅÍ ¹ßÇÁ ¼³Á¤
	
	'Ä³¸¯ÅÍ ÆøÅº ¸ÕÁö ¼³Á¤
	
	'Ä³¸¯ÅÍ ÃÑ±àÇö ňzá¨ ¼³Á¤
	
	'Ä³¸¯ÅÍ ¿¬¼ÓÀ¸·Î ÀÌµ¿ÇÏ´Â ¸ÕÁö ňzá¨ ¼³Á¤
	
	'Ä³¸¯ÅÍ Áö±×Àé±×Àº ³»·Á¿À´Â ÆøÅº ňzá¨ ¼³Á¤
	
	'Ä³¸¯ÅÍ À§³«ÇÏ´Â ÆøÅº ňzá¨ ¼³Á¤
	
	
	'ÀÌÆåÆ®_¸ðÀÎ_ÃÑ ¸ÕÁö Ã¼Å©
	Public Sub SetJbk1_1_BW4_Val0_0_1()
		
		
		' While m_Back_No is below 1 the counter does not advance, so the release schedule pauses
		' rather than restarts.
		If m_Back_No >= 1 Then
			
			ch_Jbk1_1_BW4_Val0_0_1_cnt = ch_Jbk1_1_BW4_Val0_0_1_cnt + 1
			' On each even count 2n from 2 to 72, the four released slots are n-1, n+35, n+71 and
			' n+107. For example, a count of 10 releases 4, 40, 76 and 112. Over the 36 volleys
			' each slot from 0 to 143 is released exactly once per cycle.
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 2 Then
				Call PutJbk1_1_BW4_Val0_0_1(0)
				Call PutJbk1_1_BW4_Val0_0_1(36)
				Call PutJbk1_1_BW4_Val0_0_1(72)
				Call PutJbk1_1_BW4_Val0_0_1(108)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 4 Then
				Call PutJbk1_1_BW4_Val0_0_1(1)
				Call PutJbk1_1_BW4_Val0_0_1(37)
				Call PutJbk1_1_BW4_Val0_0_1(73)
				Call PutJbk1_1_BW4_Val0_0_1(109)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 6 Then
				Call PutJbk1_1_BW4_Val0_0_1(2)
				Call PutJbk1_1_BW4_Val0_0_1(38)
				Call PutJbk1_1_BW4_Val0_0_1(74)
				Call PutJbk1_1_BW4_Val0_0_1(110)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 8 Then
				Call PutJbk1_1_BW4_Val0_0_1(3)
				Call PutJbk1_1_BW4_Val0_0_1(39)
				Call PutJbk1_1_BW4_Val0_0_1(75)
				Call PutJbk1_1_BW4_Val0_0_1(111)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 10 Then
				Call PutJbk1_1_BW4_Val0_0_1(4)
				Call PutJbk1_1_BW4_Val0_0_1(40)
				Call PutJbk1_1_BW4_Val0_0_1(76)
				Call PutJbk1_1_BW4_Val0_0_1(112)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 12 Then
				Call PutJbk1_1_BW4_Val0_0_1(5)
				Call PutJbk1_1_BW4_Val0_0_1(41)
				Call PutJbk1_1_BW4_Val0_0_1(77)
				Call PutJbk1_1_BW4_Val0_0_1(113)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 14 Then
				Call PutJbk1_1_BW4_Val0_0_1(6)
				Call PutJbk1_1_BW4_Val0_0_1(42)
				Call PutJbk1_1_BW4_Val0_0_1(78)
				Call PutJbk1_1_BW4_Val0_0_1(114)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 16 Then
				Call PutJbk1_1_BW4_Val0_0_1(7)
				Call PutJbk1_1_BW4_Val0_0_1(43)
				Call PutJbk1_1_BW4_Val0_0_1(79)
				Call PutJbk1_1_BW4_Val0_0_1(115)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 18 Then
				Call PutJbk1_1_BW4_Val0_0_1(8)
				Call PutJbk1_1_BW4_Val0_0_1(44)
				Call PutJbk1_1_BW4_Val0_0_1(80)
				Call PutJbk1_1_BW4_Val0_0_1(116)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 20 Then
				Call PutJbk1_1_BW4_Val0_0_1(9)
				Call PutJbk1_1_BW4_Val0_0_1(45)
				Call PutJbk1_1_BW4_Val0_0_1(81)
				Call PutJbk1_1_BW4_Val0_0_1(117)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 22 Then
				Call PutJbk1_1_BW4_Val0_0_1(10)
				Call PutJbk1_1_BW4_Val0_0_1(46)
				Call PutJbk1_1_BW4_Val0_0_1(82)
				Call PutJbk1_1_BW4_Val0_0_1(118)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 24 Then
				Call PutJbk1_1_BW4_Val0_0_1(11)
				Call PutJbk1_1_BW4_Val0_0_1(47)
				Call PutJbk1_1_BW4_Val0_0_1(83)
				Call PutJbk1_1_BW4_Val0_0_1(119)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 26 Then
				Call PutJbk1_1_BW4_Val0_0_1(12)
				Call PutJbk1_1_BW4_Val0_0_1(48)
				Call PutJbk1_1_BW4_Val0_0_1(84)
				Call PutJbk1_1_BW4_Val0_0_1(120)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 28 Then
				Call PutJbk1_1_BW4_Val0_0_1(13)
				Call PutJbk1_1_BW4_Val0_0_1(49)
				Call PutJbk1_1_BW4_Val0_0_1(85)
				Call PutJbk1_1_BW4_Val0_0_1(121)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 30 Then
				Call PutJbk1_1_BW4_Val0_0_1(14)
				Call PutJbk1_1_BW4_Val0_0_1(50)
				Call PutJbk1_1_BW4_Val0_0_1(86)
				Call PutJbk1_1_BW4_Val0_0_1(122)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 32 Then
				Call PutJbk1_1_BW4_Val0_0_1(15)
				Call PutJbk1_1_BW4_Val0_0_1(51)
				Call PutJbk1_1_BW4_Val0_0_1(87)
				Call PutJbk1_1_BW4_Val0_0_1(123)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 34 Then
				Call PutJbk1_1_BW4_Val0_0_1(16)
				Call PutJbk1_1_BW4_Val0_0_1(52)
				Call PutJbk1_1_BW4_Val0_0_1(88)
				Call PutJbk1_1_BW4_Val0_0_1(124)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 36 Then
				Call PutJbk1_1_BW4_Val0_0_1(17)
				Call PutJbk1_1_BW4_Val0_0_1(53)
				Call PutJbk1_1_BW4_Val0_0_1(89)
				Call PutJbk1_1_BW4_Val0_0_1(125)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 38 Then
				Call PutJbk1_1_BW4_Val0_0_1(18)
				Call PutJbk1_1_BW4_Val0_0_1(54)
				Call PutJbk1_1_BW4_Val0_0_1(90)
				Call PutJbk1_1_BW4_Val0_0_1(126)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 40 Then
				Call PutJbk1_1_BW4_Val0_0_1(19)
				Call PutJbk1_1_BW4_Val0_0_1(55)
				Call PutJbk1_1_BW4_Val0_0_1(91)
				Call PutJbk1_1_BW4_Val0_0_1(127)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 42 Then
				Call PutJbk1_1_BW4_Val0_0_1(20)
				Call PutJbk1_1_BW4_Val0_0_1(56)
				Call PutJbk1_1_BW4_Val0_0_1(92)
				Call PutJbk1_1_BW4_Val0_0_1(128)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 44 Then
				Call PutJbk1_1_BW4_Val0_0_1(21)
				Call PutJbk1_1_BW4_Val0_0_1(57)
				Call PutJbk1_1_BW4_Val0_0_1(93)
				Call PutJbk1_1_BW4_Val0_0_1(129)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 46 Then
				Call PutJbk1_1_BW4_Val0_0_1(22)
				Call PutJbk1_1_BW4_Val0_0_1(58)
				Call PutJbk1_1_BW4_Val0_0_1(94)
				Call PutJbk1_1_BW4_Val0_0_1(130)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 48 Then
				Call PutJbk1_1_BW4_Val0_0_1(23)
				Call PutJbk1_1_BW4_Val0_0_1(59)
				Call PutJbk1_1_BW4_Val0_0_1(95)
				Call PutJbk1_1_BW4_Val0_0_1(131)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 50 Then
				Call PutJbk1_1_BW4_Val0_0_1(24)
				Call PutJbk1_1_BW4_Val0_0_1(60)
				Call PutJbk1_1_BW4_Val0_0_1(96)
				Call PutJbk1_1_BW4_Val0_0_1(132)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 52 Then
				Call PutJbk1_1_BW4_Val0_0_1(25)
				Call PutJbk1_1_BW4_Val0_0_1(61)
				Call PutJbk1_1_BW4_Val0_0_1(97)
				Call PutJbk1_1_BW4_Val0_0_1(133)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 54 Then
				Call PutJbk1_1_BW4_Val0_0_1(26)
				Call PutJbk1_1_BW4_Val0_0_1(62)
				Call PutJbk1_1_BW4_Val0_0_1(98)
				Call PutJbk1_1_BW4_Val0_0_1(134)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 56 Then
				Call PutJbk1_1_BW4_Val0_0_1(27)
				Call PutJbk1_1_BW4_Val0_0_1(63)
				Call PutJbk1_1_BW4_Val0_0_1(99)
				Call PutJbk1_1_BW4_Val0_0_1(135)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 58 Then
				Call PutJbk1_1_BW4_Val0_0_1(28)
				Call PutJbk1_1_BW4_Val0_0_1(64)
				Call PutJbk1_1_BW4_Val0_0_1(100)
				Call PutJbk1_1_BW4_Val0_0_1(136)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 60 Then
				Call PutJbk1_1_BW4_Val0_0_1(29)
				Call PutJbk1_1_BW4_Val0_0_1(65)
				Call PutJbk1_1_BW4_Val0_0_1(101)
				Call PutJbk1_1_BW4_Val0_0_1(137)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 62 Then
				Call PutJbk1_1_BW4_Val0_0_1(30)
				Call PutJbk1_1_BW4_Val0_0_1(66)
				Call PutJbk1_1_BW4_Val0_0_1(102)
				Call PutJbk1_1_BW4_Val0_0_1(138)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 64 Then
				Call PutJbk1_1_BW4_Val0_0_1(31)
				Call PutJbk1_1_BW4_Val0_0_1(67)
				Call PutJbk1_1_BW4_Val0_0_1(103)
				Call PutJbk1_1_BW4_Val0_0_1(139)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 66 Then
				Call PutJbk1_1_BW4_Val0_0_1(32)
				Call PutJbk1_1_BW4_Val0_0_1(68)
				Call PutJbk1_1_BW4_Val0_0_1(104)
				Call PutJbk1_1_BW4_Val0_0_1(140)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 68 Then
				Call PutJbk1_1_BW4_Val0_0_1(33)
				Call PutJbk1_1_BW4_Val0_0_1(69)
				Call PutJbk1_1_BW4_Val0_0_1(105)
				Call PutJbk1_1_BW4_Val0_0_1(141)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 70 Then
				Call PutJbk1_1_BW4_Val0_0_1(34)
				Call PutJbk1_1_BW4_Val0_0_1(70)
				Call PutJbk1_1_BW4_Val0_0_1(106)
				Call PutJbk1_1_BW4_Val0_0_1(142)
			End If
			If ch_Jbk1_1_BW4_Val0_0_1_cnt = 72 Then
				Call PutJbk1_1_BW4_Val0_0_1(35)
				Call PutJbk1_1_BW4_Val0_0_1(71)
				Call PutJbk1_1_BW4_Val0_0_1(107)
				Call PutJbk1_1_BW4_Val0_0_1(143)
			End If
			' Counts 73 to 181 release nothing. After the reset, the next call brings the count to
			' 1 and the one after it to 2. This leaves 112 calls between the last volley of one
			' cycle (count 72) and the first volley of the next.
			If ch_Jbk1_1_BW4_Val0_0_1_cnt >= 182 Then
				
				ch_Jbk1_1_BW4_Val0_0_1_cnt = 0
			End If
			
		End If
		
		
	End Sub
	
	'ÀÌÆåÆ®_¸ðÀÎ_ÃÑ ¸ÕÁö ÀÌµ¿
	Public Sub MoveJbk1_1_BW4_Val0_0_1()
		
		
		Dim j As Integer
		
		' Visits all 144 slots, but only slots whose active flag is 1 change.
		For j = 0 To 143
			
			
			If ch_Jbk1_1_BW4_Val0_0_1_active(j) = 1 Then
				
				
				' drt counts the moves made by this slot and selects the turning rate applied
				' below.
				ch_Jbk1_1_BW4_Val0_0_1_drt(j) = ch_Jbk1_1_BW4_Val0_0_1_drt(j) + 1
				
				' Ten steps of 18 degrees turn the heading by 180 degrees over the first ten
				' moves.
				If ch_Jbk1_1_BW4_Val0_0_1_drt(j) >= 1 And ch_Jbk1_1_BW4_Val0_0_1_drt(j) <= 10 Then
					
					
					ch_Jbk1_1_BW4_Val0_0_1_dr(j) = ch_Jbk1_1_BW4_Val0_0_1_dr(j) - 18 * Math.PI / 180
					
				End If
				
				' For moves 11 to 100, a further 1 degree per move adds another 90 degrees. This
				' gives 270 degrees of total turn, with the angle always decreasing.
				If ch_Jbk1_1_BW4_Val0_0_1_drt(j) >= 11 And ch_Jbk1_1_BW4_Val0_0_1_drt(j) <= 100 Then
					
					
					ch_Jbk1_1_BW4_Val0_0_1_dr(j) = ch_Jbk1_1_BW4_Val0_0_1_dr(j) - 1 * Math.PI / 180
					
				End If
				
				' Holding drt at 102 keeps it above 100, so the heading stops changing and the
				' counter cannot keep growing.
				If ch_Jbk1_1_BW4_Val0_0_1_drt(j) >= 101 Then
					
					
					ch_Jbk1_1_BW4_Val0_0_1_drt(j) = 102
					
				End If
				
				' dx scales the cosine and dy scales the sine separately, so unequal values
				' stretch the path along one axis. The dr value in radians is the only input that
				' turns the slot.
				ch_Jbk1_1_BW4_Val0_0_1_x(j) = ch_Jbk1_1_BW4_Val0_0_1_x(j) + ch_Jbk1_1_BW4_Val0_0_1_dx(j) * Math.Cos(0 + ch_Jbk1_1_BW4_Val0_0_1_dr(j))
				ch_Jbk1_1_BW4_Val0_0_1_y(j) = ch_Jbk1_1_BW4_Val0_0_1_y(j) + ch_Jbk1_1_BW4_Val0_0_1_dy(j) * Math.Sin(0 + ch_Jbk1_1_BW4_Val0_0_1_dr(j))
				
				'¹üÀ§¹Û¿ä¸é ÃÊ±âÈ­
				If ch_Jbk1_1_BW4_Val0_0_1_x(j) <= 0 - 1000 Or ch_Jbk1_1_BW4_Val0_0_1_x(j) >= (Screen_Width) + 1000 Or ch_Jbk1_1_BW4_Val0_0_1_y(j) <= 0 - 1000 Or ch_Jbk1_1_BW4_Val0_0_1_y(j) >= (Screen_Height) + 1000 Then
					
					' Parked beyond the right margin of Screen_Width plus 1000; the slot is inactive, so
					' it is no longer moved.
					ch_Jbk1_1_BW4_Val0_0_1_x(j) = Screen_Width + 2550
					' The division yields a Double that is rounded into the Integer; with Screen_Height =
					' 480 this is 235.
					ch_Jbk1_1_BW4_Val0_0_1_y(j) = (Screen_Height - 10) / 2
					ch_Jbk1_1_BW4_Val0_0_1_dx(j) = 0
					ch_Jbk1_1_BW4_Val0_0_1_dy(j) = 0
					' Clearing the flag removes the slot from this loop and lets
					' PutJbk1_1_BW4_Val0_0_1 reuse it. The zeroed speeds leave nothing moving if
					' it is read before then.
					ch_Jbk1_1_BW4_Val0_0_1_active(j) = 0
				End If
				
				
				
				'Ä³¸¯ÅÍ¿ÍÀÇ ºÒ¼âÀÌ Å¬¸®¾î°¡ µÉ°æ¿ì
				If ch_Jbk1_1_BW4_Val0_0_1_x(j) > 0 Then
					' The test passes whenever ch_Jiki1_1_Active is 1, even if ch_Jiki1_1_BonBon
					' is already 1. Otherwise it passes only while BonBon is still 0.
					If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
						
						' The box runs 11 units wide (Px+20 to Px+30) and 31 units tall (Py+30 to
						' Py+60), both ends inclusive. With Px = 100 and Py = 50, a slot at x 125
						' and y 90 sets the flag, but one at x 131 does not.
						If ch_Jbk1_1_BW4_Val0_0_1_x(j) >= ch_Jiki1_1_Px + 20 And ch_Jbk1_1_BW4_Val0_0_1_x(j) <= ch_Jiki1_1_Px + 30 Then
							If ch_Jbk1_1_BW4_Val0_0_1_y(j) >= ch_Jiki1_1_Py + 30 And ch_Jbk1_1_BW4_Val0_0_1_y(j) <= ch_Jiki1_1_Py + 60 Then
								ch_Jiki1_1_BonBon = 1 'Ä³¸¯ÅÍ ³ú»ç»óÅÂ
							End If
						End If
					End If
				End If
				
				
			End If
			
		Next 
		
		
	End Sub
	
	'ÀÌÆåÆ®_ÆøÅº ¸ÕÁö ÃÊ±âÈ­
	Public Sub InitJbk1_1_BW5_Val0_0_0()
		
		
		Dim j As Integer
		
		' Every one of the 180 slots gets the same parked position and zeroed motion, counters and
		' state. The shared counter is reset after the loop so a new schedule starts from zero.
		For j = 0 To 179
			
			
			ch_Jbk1_1_BW5_Val0_0_0_x(j) = Screen_Width + 2550
			ch_Jbk1_1_BW5_Val0_0_0_y(j) = (Screen_Height - 10) / 2
			ch_Jbk1_1_BW5_Val0_0_0_dx(j) = 0
			ch_Jbk1_1_BW5_Val0_0_0_dy(j) = 0
			ch_Jbk1_1_BW5_Val0_0_0_dr(j) = 0
			ch_Jbk1_1_BW5_Val0_0_0_drt(j) = 0
			ch_Jbk1_1_BW5_Val0_0_0_acnt(j) = 0
			ch_Jbk1_1_BW5_Val0_0_0_stf(j) = 0
			ch_Jbk1_1_BW5_Val0_0_0_bonbon(j) = 0
			ch_Jbk1_1_BW5_Val0_0_0_bonbon_cnt(j) = 0
			
			ch_Jbk1_1_BW5_Val0_0_0_active(j) = 0
			
		Next 
		
		ch_Jbk1_1_BW5_Val0_0_0_cnt = 0
		
	End Sub
	
	'ÀÌÆåÆ®_ÆøÅº ¸ÕÁö ¸Ç ¾ÕÀÇÀû ¼³Á¤°¡³É
	Public Sub PutJbk1_1_BW5_Val0_0_0(ByVal Kazu1 As Integer)
		
		
		' Filling an occupied slot is ignored, so a call for a slot that is still moving leaves it
		' untouched.
		If ch_Jbk1_1_BW5_Val0_0_0_active(Kazu1) = 0 Then
			If m_Back_No = 9 Then
				' The offsets reduce to x = Px - 160 - 2 * Rt1_3 and y = Py + 125 + 2 * Rt1_3. For
				' example, Px = 300, Py = 100 and Rt1_3 = 5 give x 130 and y 235. When m_Back_No
				' is not 9, the slot keeps the position it last held, which after initialisation
				' is the parked one.
				ch_Jbk1_1_BW5_Val0_0_0_x(Kazu1) = ch_Jbk1_1_Px - 75 - 65 - 40 - 2 * ch_Jbk1_1_Rt1_3 + 20
				ch_Jbk1_1_BW5_Val0_0_0_y(Kazu1) = ch_Jbk1_1_Py - 75 + 10 + 40 + 2 * ch_Jbk1_1_Rt1_3 + 170 - 20
			End If
			If Kazu1 >= 0 And Kazu1 <= 179 Then
				' Equal speeds of 24 on both axes make the step length 24 in every direction.
				ch_Jbk1_1_BW5_Val0_0_0_dx(Kazu1) = 3 * 8
				ch_Jbk1_1_BW5_Val0_0_0_dy(Kazu1) = 3 * 8
			End If
			' Slots fall into five bands of 36, whose headings rise by 10 degrees from 90 to 130.
			' For example, slot 80 is in the third band and gets 110 degrees, which is about 1.92
			' radians. Outside stage 9 the heading is left at its previous value, which is 0 after
			' initialisation.
			If m_Back_No = 9 Then
				If Kazu1 >= 0 And Kazu1 <= 179 Then
					If Kazu1 >= 0 And Kazu1 <= 35 Then
						ch_Jbk1_1_BW5_Val0_0_0_dr(Kazu1) = 90 * Math.PI / 180
					End If
					If Kazu1 >= 36 And Kazu1 <= 71 Then
						ch_Jbk1_1_BW5_Val0_0_0_dr(Kazu1) = 100 * Math.PI / 180
					End If
					If Kazu1 >= 72 And Kazu1 <= 107 Then
						ch_Jbk1_1_BW5_Val0_0_0_dr(Kazu1) = 110 * Math.PI / 180
					End If
					If Kazu1 >= 108 And Kazu1 <= 143 Then
						ch_Jbk1_1_BW5_Val0_0_0_dr(Kazu1) = 120 * Math.PI / 180
					End If
					If Kazu1 >= 144 And Kazu1 <= 179 Then
						ch_Jbk1_1_BW5_Val0_0_0_dr(Kazu1) = 130 * Math.PI / 180
					End If
				End If
			End If
			' The per-slot counters and state are cleared before the slot is marked active, so a
			' reused slot does not carry values over from its last flight.
			ch_Jbk1_1_BW5_Val0_0_0_drt(Kazu1) = 0
			ch_Jbk1_1_BW5_Val0_0_0_acnt(Kazu1) = 0
			ch_Jbk1_1_BW5_Val0_0_0_stf(Kazu1) = 0
			ch_Jbk1_1_BW5_Val0_0_0_bonbon(Kazu1) = 0
			ch_Jbk1_1_BW5_Val0_0_0_bonbon_cnt(Kazu1) = 0
			
			' Setting the flag last marks the slot as in use, so later calls for this slot do
			' nothing until the flag is cleared.
			ch_Jbk1_1_BW5_Val0_0_0_active(Kazu1) = 1
		End If
		
		
	End Sub
End Class
