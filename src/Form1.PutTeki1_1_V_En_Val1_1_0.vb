' Sets up one enemy bullet slot, indexed by enemy Kazu0 and bullet Kazu1, only when that slot's
' active flag is 0. The start position comes from the enemy's position. The speed comes from the
' stage number m_Back_No. The direction is the angle toward the player plus a fan offset picked by
' Kazu1. The slot's counters are then cleared and the active flag is set, so later calls for the
' same pair do nothing until that flag is back at 0.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	
	
    '/ 敵 & Value セット
    Public Sub PutTeki1_1_V_En_Val1_1_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        '//はじめの１回のみ
        If ch_Teki1_1_V_En_Val1_1_0_active(Kazu0, Kazu1) = 0 Then
            '      '/ 空いている
            '//１面のボス
            If m_Back_No = 1 And Kazu0 = 55 Then
                ' On stage 1, enemy 55 starts its bullets 70 left of and 40 above its own position
                ' (+10-80, +10-50). Enemy 55 is outside the 0..54 range of the next block, so this
                ' offset is not overwritten.
                ch_Teki1_1_V_En_Val1_1_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 - 80
                ch_Teki1_1_V_En_Val1_1_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 - 50
            End If
            '//ボス以外
            If m_Back_No >= 1 And (Kazu0 >= 0 And Kazu0 <= 95 - 41) Then
                ' Enemies 0..54 (95 - 41 = 54) on any stage from 1 up start 10 right of and 10
                ' below their position. Any other Kazu0 keeps whatever x and y the slot already
                ' holds.
                ch_Teki1_1_V_En_Val1_1_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
                ch_Teki1_1_V_En_Val1_1_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10
            End If
            ' Speed depends on the stage: 16 on stage 1, 12 on stage 3, 11 on stage 5 and 10 on
            ' stage 7, for Kazu1 0..71 only. Other stages and indexes leave dx and dy as they
            ' were.
            If m_Back_No = 1 Then
                If Kazu1 >= 0 And Kazu1 <= 71 Then
                    ' Both axes get the same value, so dx and dy hold one speed for the slot.
                    ch_Teki1_1_V_En_Val1_1_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V_En_Val1_1_0_dy(Kazu0, Kazu1) = 16
                End If
            End If
            If m_Back_No = 3 Then
                If Kazu1 >= 0 And Kazu1 <= 71 Then
                    ch_Teki1_1_V_En_Val1_1_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_V_En_Val1_1_0_dy(Kazu0, Kazu1) = 12
                End If
            End If
            If m_Back_No = 5 Then
                If Kazu1 >= 0 And Kazu1 <= 71 Then
                    ch_Teki1_1_V_En_Val1_1_0_dx(Kazu0, Kazu1) = 11
                    ch_Teki1_1_V_En_Val1_1_0_dy(Kazu0, Kazu1) = 11
                End If
            End If
            If m_Back_No = 7 Then
                If Kazu1 >= 0 And Kazu1 <= 71 Then
                    ch_Teki1_1_V_En_Val1_1_0_dx(Kazu0, Kazu1) = 10
                    ch_Teki1_1_V_En_Val1_1_0_dy(Kazu0, Kazu1) = 10
                End If
            End If
            ' Direction is Atan2 of the bullet centre (x+5, y+5) minus the player centre (Px+25,
            ' Py+30), plus PI, which turns it to point from the bullet toward the player. For
            ' example, bullet centre (100,200) and player centre (100,100) give Atan2(100,0) =
            ' PI/2, and PI/2 + PI = 3PI/2. On stage 1 the bullets form four groups of nine, each
            ' adding a 40-degree step. The offsets run 0..320, then 320..0, then 0..-320, then
            ' 320..0 degrees. Kazu1 36 and above get no direction here.
            If m_Back_No = 1 Then
                '//１面
                If Kazu1 >= 0 And Kazu1 <= 8 Then ch_Teki1_1_V_En_Val1_1_0_dr(Kazu0, Kazu1) = 40 * Kazu1 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V_En_Val1_1_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_En_Val1_1_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                '       (dirction +40, Kazu1) /360
                If Kazu1 >= 9 And Kazu1 <= 17 Then ch_Teki1_1_V_En_Val1_1_0_dr(Kazu0, Kazu1) = 40 * (17 - Kazu1) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V_En_Val1_1_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_En_Val1_1_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                '       (dirction +40, Kazu1) /360
                If Kazu1 >= 18 And Kazu1 <= 26 Then ch_Teki1_1_V_En_Val1_1_0_dr(Kazu0, Kazu1) = 40 * (18 - Kazu1) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V_En_Val1_1_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_En_Val1_1_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                '            (dirction +40, Kazu1) /360
                If Kazu1 >= 27 And Kazu1 <= 35 Then ch_Teki1_1_V_En_Val1_1_0_dr(Kazu0, Kazu1) = 40 * (35 - Kazu1) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V_En_Val1_1_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_En_Val1_1_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                '               (dirction +40, Kazu1) /360
            End If
            If m_Back_No = 3 Then
                ' Stage 3 uses the same four 40-degree groups as stage 1 and adds a fifth group,
                ' Kazu1 36..44, which sweeps 320 back to 0 degrees.
                If Kazu1 >= 0 And Kazu1 <= 8 Then ch_Teki1_1_V_En_Val1_1_0_dr(Kazu0, Kazu1) = 40 * Kazu1 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V_En_Val1_1_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_En_Val1_1_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                '       (dirction +40, Kazu1) /360
                If Kazu1 >= 9 And Kazu1 <= 17 Then ch_Teki1_1_V_En_Val1_1_0_dr(Kazu0, Kazu1) = 40 * (17 - Kazu1) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V_En_Val1_1_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_En_Val1_1_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                '       (dirction +40, Kazu1) /360
                If Kazu1 >= 18 And Kazu1 <= 26 Then ch_Teki1_1_V_En_Val1_1_0_dr(Kazu0, Kazu1) = 40 * (18 - Kazu1) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V_En_Val1_1_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_En_Val1_1_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                '            (dirction +40, Kazu1) /360
                If Kazu1 >= 27 And Kazu1 <= 35 Then ch_Teki1_1_V_En_Val1_1_0_dr(Kazu0, Kazu1) = 40 * (35 - Kazu1) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V_En_Val1_1_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_En_Val1_1_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                '               (dirction +40, Kazu1) /360
                If Kazu1 >= 36 And Kazu1 <= 44 Then ch_Teki1_1_V_En_Val1_1_0_dr(Kazu0, Kazu1) = 40 * (44 - Kazu1) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V_En_Val1_1_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_En_Val1_1_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                '                  (dirction +40, Kazu1) /360
            End If
        
            If m_Back_No = 5 Then
                ' Stage 5 uses 20-degree steps in four groups of 18, covering Kazu1 0..71. The
                ' first group rises from 0 to 340 degrees, and the other three fall from 340 to 0.
                ' For example, Kazu1 = 20 gives 20 * (35 - 20) = 300 degrees added to the aimed
                ' angle.
                If Kazu1 >= 0 And Kazu1 <= 17 Then ch_Teki1_1_V_En_Val1_1_0_dr(Kazu0, Kazu1) = 20 * Kazu1 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V_En_Val1_1_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_En_Val1_1_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                '       (dirction +20, Kazu1) /360
                If Kazu1 >= 18 And Kazu1 <= 35 Then ch_Teki1_1_V_En_Val1_1_0_dr(Kazu0, Kazu1) = 20 * (35 - Kazu1) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V_En_Val1_1_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_En_Val1_1_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                '       (dirction +20, Kazu1) /360
                If Kazu1 >= 36 And Kazu1 <= 53 Then ch_Teki1_1_V_En_Val1_1_0_dr(Kazu0, Kazu1) = 20 * (53 - Kazu1) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V_En_Val1_1_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_En_Val1_1_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                '       (dirction +20, Kazu1) /360
                If Kazu1 >= 54 And Kazu1 <= 71 Then ch_Teki1_1_V_En_Val1_1_0_dr(Kazu0, Kazu1) = 20 * (71 - Kazu1) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V_En_Val1_1_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_En_Val1_1_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))

                '       (dirction +20, Kazu1) /360
            End If
            If m_Back_No = 7 Then
                ' Stage 7 repeats the stage 5 fan exactly. Only the speed set above, 10, differs
                ' between the two stages.
                If Kazu1 >= 0 And Kazu1 <= 17 Then ch_Teki1_1_V_En_Val1_1_0_dr(Kazu0, Kazu1) = 20 * Kazu1 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V_En_Val1_1_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_En_Val1_1_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                '       (dirction +20, Kazu1) /360
                If Kazu1 >= 18 And Kazu1 <= 35 Then ch_Teki1_1_V_En_Val1_1_0_dr(Kazu0, Kazu1) = 20 * (35 - Kazu1) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V_En_Val1_1_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_En_Val1_1_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                '       (dirction +20, Kazu1) /360
                If Kazu1 >= 36 And Kazu1 <= 53 Then ch_Teki1_1_V_En_Val1_1_0_dr(Kazu0, Kazu1) = 20 * (53 - Kazu1) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V_En_Val1_1_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_En_Val1_1_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
                '       (dirction +20, Kazu1) /360
                If Kazu1 >= 54 And Kazu1 <= 71 Then ch_Teki1_1_V_En_Val1_1_0_dr(Kazu0, Kazu1) = 20 * (71 - Kazu1) * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V_En_Val1_1_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V_En_Val1_1_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            End If
            
            ' The per-slot counters start at zero each time the slot is filled, so no values carry
            ' over from the bullet that used the slot before.
            ch_Teki1_1_V_En_Val1_1_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V_En_Val1_1_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V_En_Val1_1_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V_En_Val1_1_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' The flag is set last, after every field is written. Until it returns to 0, the check
            ' at the top skips this slot, which keeps a live bullet from being reset mid-flight.
            ch_Teki1_1_V_En_Val1_1_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
End Class
