' Schedules, moves and hit-tests a per-enemy pool of projectile slots, and resets a second pool of
' the same shape. SetTeki1_1_V1_6_Val0_0_0 takes one enemy index and advances that enemy's tick
' counter. At ticks 4, 14, 24 and so on it hands batches of slot indices to
' PutTeki1_1_V1_6_Val0_0_0, and m_Back_No chooses the batch size and slot range.
' MoveTeki1_1_V1_6_Val0_0_0 then walks every enemy and slot: it steers some slots once toward a
' point on the player, steps active slots along dr, parks those that leave the screen and sets
' ch_Jiki1_1_BonBon on a hit. The state shared through Form1 is the arrays indexed by enemy and
' slot, plus m_Back_No, the player fields and the screen size; Move only touches slots whose
' active flag is 1.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	
	
	''' <summary>
	''' Counts calls for enemy Kazu0 and, when the counter lands on a trigger value of the form 4 +
	''' 10k, passes slot indices to PutTeki1_1_V1_6_Val0_0_0. The counter advances only while the
	''' enemy's Active is 1 and its BonBon is 0; otherwise it keeps its value. The m_Back_No groups
	''' below use disjoint values, so at most one group fires per call.
	''' </summary>
	Public Sub SetTeki1_1_V1_6_Val0_0_0(ByVal Kazu0 As Integer)
		Dim Kazu1 As Integer
		
		If ch_Teki1_1_Active(Kazu0) = 1 And ch_Teki1_1_BonBon(Kazu0) = 0 Then
			ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) + 1
		End If
		
		' VB gives And higher precedence than Or, so this reads as (m_Back_No is 2 or 4 and Kazu0
		' is 15 to 17, 28 to 30 or 52) or (m_Back_No is 1 and Kazu0 is 55).
		' MoveTeki1_1_V1_6_Val0_0_0 repeats the same test, so change both together. Each of the
		' ten triggers releases a low run of slots 6k to 6k+5 and a high run of 60+6k to 65+6k.
		' For example, count 34 (k = 3) gives 18 to 23 and 78 to 83.
		If (m_Back_No = 2 Or m_Back_No = 4) And ((Kazu0 >= 15 And Kazu0 <= 17) Or (Kazu0 >= 28 And Kazu0 <= 30) Or Kazu0 = 52) Or (m_Back_No = 1 And Kazu0 = 55) Then
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 4 Then
				For Kazu1 = 0 To 5
					PutTeki1_1_V1_6_Val0_0_0((Kazu0), (Kazu1))
				Next 
				For Kazu1 = 60 To 65
					PutTeki1_1_V1_6_Val0_0_0((Kazu0), (Kazu1))
				Next 
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 14 Then
				For Kazu1 = 6 To 11
					PutTeki1_1_V1_6_Val0_0_0((Kazu0), (Kazu1))
				Next 
				For Kazu1 = 66 To 71
					PutTeki1_1_V1_6_Val0_0_0((Kazu0), (Kazu1))
				Next 
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 24 Then
				For Kazu1 = 12 To 17
					PutTeki1_1_V1_6_Val0_0_0((Kazu0), (Kazu1))
				Next 
				For Kazu1 = 72 To 77
					PutTeki1_1_V1_6_Val0_0_0((Kazu0), (Kazu1))
				Next 
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 34 Then
				For Kazu1 = 18 To 23
					PutTeki1_1_V1_6_Val0_0_0((Kazu0), (Kazu1))
				Next 
				For Kazu1 = 78 To 83
					PutTeki1_1_V1_6_Val0_0_0((Kazu0), (Kazu1))
				Next 
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 44 Then
				For Kazu1 = 24 To 29
					PutTeki1_1_V1_6_Val0_0_0((Kazu0), (Kazu1))
				Next 
				For Kazu1 = 84 To 89
					PutTeki1_1_V1_6_Val0_0_0((Kazu0), (Kazu1))
				Next 
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 54 Then
				For Kazu1 = 30 To 35
					PutTeki1_1_V1_6_Val0_0_0((Kazu0), (Kazu1))
				Next 
				For Kazu1 = 90 To 95
					PutTeki1_1_V1_6_Val0_0_0((Kazu0), (Kazu1))
				Next 
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 64 Then
				For Kazu1 = 36 To 41
					PutTeki1_1_V1_6_Val0_0_0((Kazu0), (Kazu1))
				Next 
				For Kazu1 = 96 To 101
					PutTeki1_1_V1_6_Val0_0_0((Kazu0), (Kazu1))
				Next 
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 74 Then
				For Kazu1 = 42 To 47
					PutTeki1_1_V1_6_Val0_0_0((Kazu0), (Kazu1))
				Next 
				For Kazu1 = 102 To 107
					PutTeki1_1_V1_6_Val0_0_0((Kazu0), (Kazu1))
				Next 
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 84 Then
				For Kazu1 = 48 To 53
					PutTeki1_1_V1_6_Val0_0_0((Kazu0), (Kazu1))
				Next 
				For Kazu1 = 108 To 113
					PutTeki1_1_V1_6_Val0_0_0((Kazu0), (Kazu1))
				Next 
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 94 Then
				For Kazu1 = 54 To 59
					PutTeki1_1_V1_6_Val0_0_0((Kazu0), (Kazu1))
				Next 
				' The last high run starts at 114 but ends at ch_Teki1_1_V1_6_Val0_0_0_MAX rather
				' than 119, so it takes every slot above 113; if that bound is below 114 the loop
				' body does not run.
				For Kazu1 = 114 To ch_Teki1_1_V1_6_Val0_0_0_MAX
					PutTeki1_1_V1_6_Val0_0_0((Kazu0), (Kazu1))
				Next 
			End If
		End If
		
		' For m_Back_No = 10 there are only six triggers, counts 4 to 54, and each releases slots
		' 2k and 2k+1, so slots 0 to 11 are covered.
		If m_Back_No = 10 Then
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 4 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 0)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 1)
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 14 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 2)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 3)
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 24 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 4)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 5)
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 34 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 6)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 7)
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 44 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 8)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 9)
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 54 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 10)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 11)
			End If
		End If
		
		' Four slots per trigger, 4k to 4k+3; count 44 (k = 4) gives 16 to 19, and the six
		' triggers cover 0 to 23.
		If m_Back_No = 20 Or m_Back_No = 30 Then
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 4 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 0)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 1)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 2)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 3)
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 14 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 4)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 5)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 6)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 7)
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 24 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 8)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 9)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 10)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 11)
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 34 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 12)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 13)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 14)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 15)
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 44 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 16)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 17)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 18)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 19) '19
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 54 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 20)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 21)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 22)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 23)
			End If
		End If
		
		' Six slots per trigger, 6k to 6k+5, so counts 4 to 54 cover slots 0 to 35.
		If m_Back_No = 40 Or m_Back_No = 50 Then
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 4 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 0)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 1)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 2)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 3)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 4)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 5)
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 14 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 6)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 7)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 8)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 9)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 10)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 11)
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 24 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 12)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 13)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 14)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 15)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 16)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 17)
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 34 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 18)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 19) '19
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 20)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 21)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 22)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 23)
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 44 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 24)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 25)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 26)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 27)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 28)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 29)
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 54 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 30)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 31)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 32)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 33)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 34)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 35)
			End If
		End If
		
		' Ten slots per trigger, 10k to 10k+9; count 54 (k = 5) gives 50 to 59.
		If m_Back_No = 60 Or m_Back_No = 70 Then
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 4 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 0)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 1)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 2)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 3)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 4)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 5)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 6)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 7)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 8)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 9)
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 14 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 10)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 11)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 12)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 13)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 14)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 15)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 16)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 17)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 18)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 19) '19
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 24 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 20)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 21)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 22)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 23)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 24)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 25)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 26)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 27)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 28)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 29)
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 34 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 30)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 31)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 32)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 33)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 34)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 35)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 36)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 37)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 38)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 39)
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 44 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 40)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 41)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 42)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 43)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 44)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 45)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 46)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 47)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 48)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 49)
			End If
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 54 Then
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 50)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 51)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 52)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 53)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 54)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 55)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 56)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 57)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 58)
				PutTeki1_1_V1_6_Val0_0_0((Kazu0), 59) '59
			End If
		End If
		
		' Enemies 54 and 55 wrap at 160, so their pattern repeats. Others are pinned at
		' 2090 once they reach 2080. That keeps the counter past every trigger tick, and
		' it cannot overflow.
		If Kazu0 = 54 Or Kazu0 = 55 Then
			' Example: at 159 the increment makes 160, no trigger matches and the counter returns
			' to 0. The next call counts 1, and tick 4 fires again on the fourth call after the
			' reset, a cycle of 160 counted calls.
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) >= 160 Then
				ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 0
			End If
		Else
			If ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) >= 2080 Then
				ch_Teki1_1_V1_6_Val0_0_0_cnt(Kazu0) = 2090
			End If
		End If
		
	End Sub
	''' <summary>
	''' Steps every active slot of every enemy once per call, whether or not that enemy is itself
	''' active. Both loop bounds are inclusive, so the slot arrays need at least ch_Teki1_1_MAX + 1
	''' rows and ch_Teki1_1_V1_6_Val0_0_0_MAX + 1 columns.
	''' </summary>
	Public Sub MoveTeki1_1_V1_6_Val0_0_0()
		Dim Kazu0 As Integer
		Dim Kazu1 As Integer
		
		For Kazu0 = 0 To ch_Teki1_1_MAX
			For Kazu1 = 0 To ch_Teki1_1_V1_6_Val0_0_0_MAX
				If ch_Teki1_1_V1_6_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
					
					' Aiming happens only inside the same enemy and m_Back_No test that
					' SetTeki1_1_V1_6_Val0_0_0 uses. With m_Back_No = 2 neither inner branch
					' matches, so those slots keep the dr they already had.
					If (m_Back_No = 2 Or m_Back_No = 4) And ((Kazu0 >= 15 And Kazu0 <= 17) Or (Kazu0 >= 28 And Kazu0 <= 30) Or Kazu0 = 52) Or (m_Back_No = 1 And Kazu0 = 55) Then
						
						If m_Back_No = 4 Then
							If (Kazu0 >= 15 And Kazu0 <= 17) Or (Kazu0 >= 28 And Kazu0 <= 30) Or Kazu0 = 52 Then
								
								' drt counts steps per slot, and the aim is taken only on the step
								' where it equals 16. Later steps pass 16 without re-aiming, and
								' this method changes dr on no other step, so after that the slot
								' keeps one heading.
								ch_Teki1_1_V1_6_Val0_0_0_drt(Kazu0, Kazu1) = ch_Teki1_1_V1_6_Val0_0_0_drt(Kazu0, Kazu1) + 1
								If ch_Teki1_1_V1_6_Val0_0_0_drt(Kazu0, Kazu1) = 16 Then
									' Atan2 of the bullet centre minus the target gives the angle
									' pointing away from the target, and adding PI reverses it.
									' The target is (Px+25, Py+30) and the centre is (x+5, y+5).
									' Example: bullet at (100, 50) with the player at (0, 0) gives
									' dy = 25 and dx = 80, Atan2 ≈ 0.303 and dr ≈ 3.445. Then cos
									' ≈ -0.95 and sin ≈ -0.30, which move the bullet left and up
									' toward (25, 30).
									ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI + Math.Atan2((ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
								End If
							End If
						End If
						
						If m_Back_No = 1 Then
							If Kazu0 = 55 Then
								
								ch_Teki1_1_V1_6_Val0_0_0_drt(Kazu0, Kazu1) = ch_Teki1_1_V1_6_Val0_0_0_drt(Kazu0, Kazu1) + 1
								If ch_Teki1_1_V1_6_Val0_0_0_drt(Kazu0, Kazu1) = 16 Then
									' Same aim calculation as the m_Back_No = 4 branch, applied
									' only to enemy 55 when m_Back_No is 1.
									ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI + Math.Atan2((ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
								End If
							End If
						End If
					End If
					
					' dx and dy are separate per-axis speeds, scaled by the cosine and sine of dr.
					' CInt rounds to the nearest integer, with halves going to even, so small
					' components can vanish. For example, dx = 3 at dr = PI/4 gives 2.12, which
					' becomes 2, and dx = 1 with a cosine of 0.4 gives 0, so x does not change.
					ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + CInt(ch_Teki1_1_V1_6_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1)))
					ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + CInt(ch_Teki1_1_V1_6_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V1_6_Val0_0_0_dr(Kazu0, Kazu1)))
					
					' Margins are asymmetric: 130 to the left and 30 past Screen_Width on x, 60 beyond
					' each edge on y.
					If ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) <= -130 Or ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) >= Screen_Width + 30 Or ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) >= Screen_Height + 60 Then
						' Parks the slot at the same point that InitTeki1_1_V1_10_Val0_0_0 uses,
						' then clears active so that later passes skip the slot.
						ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) = Screen_Width + 2550
						' "/" is floating division before CInt. For example, Screen_Height = 481 gives
						' 235.5, which rounds to 236.
						ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) = CInt((Screen_Height - 10) / 2)
						ch_Teki1_1_V1_6_Val0_0_0_active(Kazu0, Kazu1) = 0
					End If
					
					' The hit test compares the bullet centre (x+5, y+5) with the box from Px+20
					' to Px+30 and Py+30 to Py+70, bounds included, and only for x above 0.
					' Example: Px = 100 and Py = 200 accept centres with x from 120 to 130 and y
					' from 230 to 270. A hit only sets ch_Jiki1_1_BonBon to 1; the slot stays
					' active and keeps moving.
					If ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
							If ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V1_6_Val0_0_0_x(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Px + 30 Then
								If ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V1_6_Val0_0_0_y(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Py + 70 Then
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
	''' Parks and clears every second-type bullet slot and zeroes each enemy's counter. The arrays
	''' must already be sized to at least (245, 199), and Screen_Width and Screen_Height must be set first, since the
	''' park position uses them.
	''' </summary>
	Public Sub InitTeki1_1_V1_10_Val0_0_0()
		Dim Kazu0 As Integer
		Dim Kazu1 As Integer
		
		For Kazu0 = 0 To ch_Teki1_1_MAX
			For Kazu1 = 0 To ch_Teki1_1_V1_10_Val0_0_0_MAX
				' Same park point that MoveTeki1_1_V1_6_Val0_0_0 gives a slot leaving the screen.
				' With Screen_Width = 640 that is x = 3190.
				ch_Teki1_1_V1_10_Val0_0_0_x(Kazu0, Kazu1) = Screen_Width + 2550
				ch_Teki1_1_V1_10_Val0_0_0_y(Kazu0, Kazu1) = CInt((Screen_Height - 10) / 2)
				ch_Teki1_1_V1_10_Val0_0_0_dx(Kazu0, Kazu1) = 0
				ch_Teki1_1_V1_10_Val0_0_0_dy(Kazu0, Kazu1) = 0
				ch_Teki1_1_V1_10_Val0_0_0_dr(Kazu0, Kazu1) = 0
				ch_Teki1_1_V1_10_Val0_0_0_drt(Kazu0, Kazu1) = 0
				
				' acnt, bonbon and bonbon_cnt are cleared along with position and motion, so a
				' reused slot carries none of its earlier values.
				ch_Teki1_1_V1_10_Val0_0_0_acnt(Kazu0, Kazu1) = 0
				ch_Teki1_1_V1_10_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
				ch_Teki1_1_V1_10_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
				ch_Teki1_1_V1_10_Val0_0_0_active(Kazu0, Kazu1) = 0
				
			Next 
			' The per-enemy counter is zeroed once per enemy, after its slots; it is
			' one-dimensional and indexed like the first dimension of the slot arrays.
			ch_Teki1_1_V1_10_Val0_0_0_cnt(Kazu0) = 0
		Next 
	End Sub
End Class
