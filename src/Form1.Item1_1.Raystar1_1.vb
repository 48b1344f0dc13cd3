' Advances, once per frame, pickups released by enemies, ring-shaped bursts of pickups from enemy
' 55, nine falling stars and a particle spray tied to each star, all kept in Form1 arrays indexed
' by slot. Init routines park every slot far off screen with counters zeroed, Put routines claim a
' free slot, and Move routines spawn, steer, collect and free slots in one pass. Pickups spawn on
' the frame an enemy's BonBon counter equals 18 and home on the ship. Touching the ship starts a
' 20-frame collect phase that adds 24 to m_Score and 1 to m_Itemusuu. SetRaystar1_1 must be called
' on every m_GameTime value it tests.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Media

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	
    ''' <summary>
    ''' Runs over every enemy i and its nine pickup slots j in the order spawn, move, collect, touch
    ''' test, free, so a slot spawned here already moves in the same frame. m_Itemu_On gates only
    ''' spawning; slots already active keep moving and can still be collected when it is 0. The
    ''' m_Back_No blocks decide which slots may spawn: 1 allows slot 0, 2 allows slots 0 to 6, and
    ''' any value of 3 or more allows all nine.
    ''' </summary>
    Public Sub MoveItem1_1()
        Dim i, j As Integer

        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 8
                If m_Itemu_On = 1 Then
                    If m_Back_No = 1 Then
                        If j = 0 Then
                            ' A slot spawns only on the exact frame ch_Teki1_1_BonBon_Cnt(i)
                            ' equals 18 and only if it is free. It is placed at the enemy position
                            ' shifted 1 px left and 7 px down, and every state counter is zeroed
                            ' so nothing from the slot's last use carries over.
                            If ch_Item1_1_Active(i, j) = 0 And ch_Teki1_1_BonBon_Cnt(i) = 18 Then
                                ch_Item1_1_x(i, j) = ch_Teki1_1_Px(i) + (-1)
                                ch_Item1_1_y(i, j) = ch_Teki1_1_Py(i) + 7
                                ch_Item1_1_dx(i, j) = 0
                                ch_Item1_1_dy(i, j) = 0
                                ch_Item1_1_cnt1_1(i, j) = 0
                                ch_Item1_1_cn1_1(i, j) = 0
                                ch_Item1_1_dr1_1(i, j) = 0
                                ch_Item1_1_acnt(i, j) = 0
                                ch_Item1_1_acn(i, j) = 0
                                ch_Item1_1_Active2(i, j) = 0
                                ch_Item1_1_Active(i, j) = 1
                            End If
                        End If
                    End If
                    ' 20 and 30 also pass the m_Back_No >= 3 test below, so at those values that
                    ' block fills the remaining slots in the same pass and all nine spawn; the
                    ' narrower blocks only claim their lower slots first.
                    If m_Back_No = 20 Then
                        If j >= 0 And j <= 2 Then
                            If ch_Item1_1_Active(i, j) = 0 And ch_Teki1_1_BonBon_Cnt(i) = 18 Then
                                ch_Item1_1_x(i, j) = ch_Teki1_1_Px(i) + (-1)
                                ch_Item1_1_y(i, j) = ch_Teki1_1_Py(i) + 7
                                ch_Item1_1_dx(i, j) = 0
                                ch_Item1_1_dy(i, j) = 0
                                ch_Item1_1_cnt1_1(i, j) = 0
                                ch_Item1_1_cn1_1(i, j) = 0
                                ch_Item1_1_dr1_1(i, j) = 0
                                ch_Item1_1_acnt(i, j) = 0
                                ch_Item1_1_acn(i, j) = 0
                                ch_Item1_1_Active2(i, j) = 0
                                ch_Item1_1_Active(i, j) = 1
                            End If
                        End If
                    End If
                    If m_Back_No = 30 Then
                        If j >= 0 And j <= 4 Then
                            If ch_Item1_1_Active(i, j) = 0 And ch_Teki1_1_BonBon_Cnt(i) = 18 Then
                                ch_Item1_1_x(i, j) = ch_Teki1_1_Px(i) + (-1)
                                ch_Item1_1_y(i, j) = ch_Teki1_1_Py(i) + 7
                                ch_Item1_1_dx(i, j) = 0
                                ch_Item1_1_dy(i, j) = 6
                                ch_Item1_1_cnt1_1(i, j) = 0
                                ch_Item1_1_cn1_1(i, j) = 0
                                ch_Item1_1_dr1_1(i, j) = 0
                                ch_Item1_1_acnt(i, j) = 0
                                ch_Item1_1_acn(i, j) = 0
                                ch_Item1_1_Active2(i, j) = 0
                                ch_Item1_1_Active(i, j) = 1
                            End If
                        End If
                    End If
                    If m_Back_No = 2 Then
                        If j >= 0 And j <= 6 Then
                            If ch_Item1_1_Active(i, j) = 0 And ch_Teki1_1_BonBon_Cnt(i) = 18 Then
                                ch_Item1_1_x(i, j) = ch_Teki1_1_Px(i) + (-1)
                                ch_Item1_1_y(i, j) = ch_Teki1_1_Py(i) + 7
                                ch_Item1_1_dx(i, j) = 0
                                ch_Item1_1_dy(i, j) = 0
                                ch_Item1_1_cnt1_1(i, j) = 0
                                ch_Item1_1_cn1_1(i, j) = 0
                                ch_Item1_1_dr1_1(i, j) = 0
                                ch_Item1_1_acnt(i, j) = 0
                                ch_Item1_1_acn(i, j) = 0
                                ch_Item1_1_Active2(i, j) = 0
                                ch_Item1_1_Active(i, j) = 1
                            End If
                        End If
                    End If
                    If m_Back_No >= 3 Then
                        If j >= 0 And j <= 8 Then
                            If ch_Item1_1_Active(i, j) = 0 And ch_Teki1_1_BonBon_Cnt(i) = 18 Then
                                ch_Item1_1_x(i, j) = ch_Teki1_1_Px(i) + (-1)
                                ch_Item1_1_y(i, j) = ch_Teki1_1_Py(i) + 7
                                ch_Item1_1_dx(i, j) = 0
                                ch_Item1_1_dy(i, j) = 0
                                ch_Item1_1_cnt1_1(i, j) = 0
                                ch_Item1_1_cn1_1(i, j) = 0
                                ch_Item1_1_dr1_1(i, j) = 0
                                ch_Item1_1_acnt(i, j) = 0
                                ch_Item1_1_acn(i, j) = 0
                                ch_Item1_1_Active2(i, j) = 0
                                ch_Item1_1_Active(i, j) = 1
                            End If
                        End If
                    End If
                End If
                If ch_Item1_1_Active(i, j) = 1 Then
                    ' Inside the band from Screen_Height - 350 to Screen_Height + 200 the item homes on the ship;
                    ' outside it, it follows the fixed fan velocity of its slot.
                    If ch_Item1_1_y(i, j) <= Screen_Height + 200 And ch_Item1_1_y(i, j) >= Screen_Height - 350 Then
                        ch_Item1_1_dx(i, j) = -8
                        ch_Item1_1_dy(i, j) = -8
                        ' The angle runs from the ship centre (Px + 25, Py + 30) to the item
                        ' centre (x + 16, y + 8), and the step of -8 along it pulls the item 8 px
                        ' toward the ship. Example: an item centre 100 px right of the ship centre
                        ' at the same height gives angle 0, Cos 1 and Sin 0, so x drops by 8 and y
                        ' stays put.
                        ch_Item1_1_dr1_1(i, j) = Math.Atan2(ch_Item1_1_y(i, j) + 8 - (ch_Jiki1_1_Py + 30), ch_Item1_1_x(i, j) + 16 - (ch_Jiki1_1_Px + 25)) 'atan2の計算
                        ch_Item1_1_x(i, j) = ch_Item1_1_x(i, j) + ch_Item1_1_dx(i, j) * Math.Cos(ch_Item1_1_dr1_1(i, j))
                        ch_Item1_1_y(i, j) = ch_Item1_1_y(i, j) + ch_Item1_1_dy(i, j) * Math.Sin(ch_Item1_1_dr1_1(i, j))
                    Else
                        ' Each slot gets its own fixed velocity here. Odd and even slots mirror
                        ' each other in x about slot 0, which moves straight at 10 px per frame,
                        ' and the wider the sideways speed the smaller dy, down to 8 px sideways
                        ' and 3 px in y for slots 7 and 8. Positive dy grows y, carrying the item
                        ' toward the freeing line.
                        If j = 0 Then
                            ch_Item1_1_dx(i, j) = 0
                            ch_Item1_1_dy(i, j) = 10
                        End If
                        If j = 1 Then
                            ch_Item1_1_dx(i, j) = -2
                            ch_Item1_1_dy(i, j) = 9
                        End If
                        If j = 2 Then
                            ch_Item1_1_dx(i, j) = 2
                            ch_Item1_1_dy(i, j) = 9
                        End If
                        If j = 3 Then
                            ch_Item1_1_dx(i, j) = -4
                            ch_Item1_1_dy(i, j) = 8
                        End If
                        If j = 4 Then
                            ch_Item1_1_dx(i, j) = 4
                            ch_Item1_1_dy(i, j) = 8
                        End If
                        If j = 5 Then
                            ch_Item1_1_dx(i, j) = -6
                            ch_Item1_1_dy(i, j) = 6
                        End If
                        If j = 6 Then
                            ch_Item1_1_dx(i, j) = 6
                            ch_Item1_1_dy(i, j) = 6
                        End If
                        If j = 7 Then
                            ch_Item1_1_dx(i, j) = -8
                            ch_Item1_1_dy(i, j) = 3
                        End If
                        If j = 8 Then
                            ch_Item1_1_dx(i, j) = 8
                            ch_Item1_1_dy(i, j) = 3
                        End If
                        ' Fan movement adds the raw velocity, whereas the homing branch scales it
                        ' by Cos and Sin of the angle.
                        ch_Item1_1_x(i, j) = ch_Item1_1_x(i, j) + ch_Item1_1_dx(i, j)
                        ch_Item1_1_y(i, j) = ch_Item1_1_y(i, j) + ch_Item1_1_dy(i, j)
                    End If
                End If
                If ch_Item1_1_Active2(i, j) = 1 Then
                    ch_Item1_1_dx(i, j) = 0
                    ch_Item1_1_dy(i, j) = 0
                    ' Collect timeline: cnt1_1 counts 1 to 20 while cn1_1 climbs by 2 for the
                    ' first 10 frames and then drops by 4, so it reads 2, 4, ..., 20, then 16, 12,
                    ' ..., -20 on frame 20.
                    If ch_Item1_1_cnt1_1(i, j) >= 0 And ch_Item1_1_cnt1_1(i, j) <= 20 Then
                        ch_Item1_1_cnt1_1(i, j) = ch_Item1_1_cnt1_1(i, j) + 1
                    End If
                    If ch_Item1_1_cnt1_1(i, j) >= 1 And ch_Item1_1_cnt1_1(i, j) <= 10 Then
                        ch_Item1_1_cn1_1(i, j) = ch_Item1_1_cn1_1(i, j) + 2
                    End If
                    If ch_Item1_1_cnt1_1(i, j) >= 11 And ch_Item1_1_cnt1_1(i, j) <= 20 Then
                        ch_Item1_1_cn1_1(i, j) = ch_Item1_1_cn1_1(i, j) - 4
                    End If
                    ' Frame 20 ends collection in the same pass: cnt1_1 is pushed to 21, outside
                    ' both counting ranges, the item is parked at (-5550, 5550), and Active2
                    ' becomes 2 so this block stops running for this use; score and m_Itemusuu are
                    ' credited here once.
                    If ch_Item1_1_cnt1_1(i, j) >= 20 Then
                        ch_Item1_1_cnt1_1(i, j) = 21
                        ch_Item1_1_x(i, j) = -5550
                        ch_Item1_1_y(i, j) = 5550
                        ch_Item1_1_Active2(i, j) = 2
                        m_Score = m_Score + 24
                        ' With the speed-up switch off, the ship bonus resets to 0 on each pickup.
                        ' With it on, pickups from enemies 0 to 55 while m_GameTime is 1000 to
                        ' 6000 add 1 each, capped at 6, so from 0 the sixth such pickup reaches 6
                        ' and a seventh leaves it there.
                        If m_SpeedUp_On = 0 Then ch_Item1_1_Jiki1_1_Speed = 0
                        If m_SpeedUp_On = 1 Then
                            If m_GameTime >= 1000 And m_GameTime <= 6000 Then
                                If i >= 0 And i <= 55 Then
                                    ch_Item1_1_Jiki1_1_Speed = ch_Item1_1_Jiki1_1_Speed + 1
                                    If ch_Item1_1_Jiki1_1_Speed >= 6 Then ch_Item1_1_Jiki1_1_Speed = 6
                                End If
                            End If
                        End If
                        m_Itemusuu = m_Itemusuu + 1
                    End If
                End If
                'アイテムのアクティブ2状態を作る
                If (ch_Item1_1_x(i, j) + 16 >= ch_Jiki1_1_Px And ch_Item1_1_x(i, j) + 16 <= ch_Jiki1_1_Px + 50 And ch_Item1_1_y(i, j) + 8 >= ch_Jiki1_1_Py And ch_Item1_1_y(i, j) + 8 <= ch_Jiki1_1_Py + 60) Then
                    ch_Item1_1_Active2(i, j) = 1
                End If
                ' Passing Screen_Height + 100 frees the slot; Active2 is not cleared here, the next spawn
                ' clears it.
                If ch_Item1_1_y(i, j) >= Screen_Height + 100 Then
                    ' When Screen_Height + 100 is at most 5550, an item parked at y = 5550 by
                    ' collection is freed here on the same frame. dr1_1 and acn are left as they
                    ' are; the spawn branch resets them.
                    ch_Item1_1_x(i, j) = -5550
                    ch_Item1_1_y(i, j) = 5550
                    ch_Item1_1_dx(i, j) = 0
                    ch_Item1_1_dy(i, j) = 0
                    ch_Item1_1_cnt1_1(i, j) = 0
                    ch_Item1_1_cn1_1(i, j) = 0
                    ch_Item1_1_acnt(i, j) = 0
                    ch_Item1_1_Active(i, j) = 0
                End If


            Next j
        Next i
    End Sub
    ''' <summary>
    ''' Parks every ring slot at (-5550, 5550) with all counters zero. PutItem1_1_55 does not zero
    ''' drt1_1, so a slot respawned without this reset keeps its old frame count, 121 once capped,
    ''' and skips the 12-frame spread phase.
    ''' </summary>
    Public Sub InitItem1_1_55()
        Dim i As Integer

        For i = 0 To ch_Item1_1_55_MAX
            ch_Item1_1_55_x(i) = -5550
            ch_Item1_1_55_y(i) = 5550
            ch_Item1_1_55_dx(i) = 0
            ch_Item1_1_55_dy(i) = 0
            ch_Item1_1_55_cnt1_1(i) = 0
            ch_Item1_1_55_cn1_1(i) = 0
            ch_Item1_1_55_drt1_1(i) = 0
            ch_Item1_1_55_dr1_1(i) = 0
            ch_Item1_1_55_acnt(i) = 0
            ch_Item1_1_55_acn(i) = 0
            ch_Item1_1_55_Active(i) = 0
            ch_Item1_1_55_Active2(i) = 0

        Next i
    End Sub

    ''' <summary>
    ''' Claims ring slot item1_1_55 only if it is free and enemy 55's BonBon counter is exactly 18.
    ''' The item goes to enemy 55's position shifted by (-1, +7) and then by (SuuX, SuuY);
    ''' MoveItem1_1_55 uses this offset to set whole rings side by side, e.g. SuuX = -120 starts a
    ''' ring 120 px left of the enemy.
    ''' </summary>
    Public Sub PutItem1_1_55(ByVal item1_1_55 As Integer, ByVal SuuX As Integer, ByVal SuuY As Integer)

        If ch_Item1_1_55_Active(item1_1_55) = 0 And ch_Teki1_1_BonBon_Cnt(55) = 18 Then
            ch_Item1_1_55_x(item1_1_55) = ch_Teki1_1_Px(55) + (-1) + SuuX
            ch_Item1_1_55_y(item1_1_55) = ch_Teki1_1_Py(55) + 7 + SuuY
            ch_Item1_1_55_dx(item1_1_55) = 0
            ch_Item1_1_55_dy(item1_1_55) = 0
            ch_Item1_1_55_cnt1_1(item1_1_55) = 0
            ch_Item1_1_55_cn1_1(item1_1_55) = 0
            ch_Item1_1_55_dr1_1(item1_1_55) = 0
            ch_Item1_1_55_acnt(item1_1_55) = 0
            ch_Item1_1_55_acn(item1_1_55) = 0
            ch_Item1_1_55_Active2(item1_1_55) = 0
            ch_Item1_1_55_Active(item1_1_55) = 1

        End If

    End Sub

    ''' <summary>
    ''' Treats the ring slots as groups of 36, each group one ring. For m_Back_No 1 to 10 it spawns
    ''' that many rings, each with its own offset from enemy 55; m_Back_No 2 uses groups 1 and 2
    ''' rather than 0 and 1, and any other value spawns none. Unlike MoveItem1_1, the whole per-slot
    ''' body sits inside the m_Itemu_On check, so with it off ring pickups neither move nor get
    ''' collected.
    ''' </summary>
    Public Sub MoveItem1_1_55()
        Dim i As Integer

        For i = 0 To ch_Item1_1_55_MAX
            If m_Itemu_On = 1 Then

                If m_Back_No = 1 Then
                    If i >= 0 And i <= 35 Then
                        PutItem1_1_55(i, 0, 0)
                    End If
                End If

                If m_Back_No = 2 Then
                    ' Group membership follows i \ 36: slot 40, for example, lies in 36 to 71 and
                    ' joins the ring shifted 120 px left.
                    If i >= 0 + 36 And i <= 35 + 36 Then
                        PutItem1_1_55(i, -120, 0)
                    End If
                    If i >= 0 + 36 * 2 And i <= 35 + 36 * 2 Then
                        PutItem1_1_55(i, 120, 0)
                    End If
                End If

                If m_Back_No = 3 Then
                    If i >= 0 And i <= 35 Then
                        PutItem1_1_55(i, 0, 0)
                    End If
                    If i >= 0 + 36 And i <= 35 + 36 Then
                        PutItem1_1_55(i, -120, -120)
                    End If
                    If i >= 0 + 36 * 2 And i <= 35 + 36 * 2 Then
                        PutItem1_1_55(i, 120, -120)
                    End If
                End If

                If m_Back_No = 4 Then

                    If i >= 0 And i <= 35 Then
                        PutItem1_1_55(i, -90, 0)
                    End If
                    If i >= 0 + 36 And i <= 35 + 36 Then
                        PutItem1_1_55(i, 90, 0)
                    End If
                    If i >= 0 + 36 * 2 And i <= 35 + 36 * 2 Then
                        PutItem1_1_55(i, -120, -120)
                    End If
                    If i >= 0 + 36 * 3 And i <= 35 + 36 * 3 Then
                        PutItem1_1_55(i, 120, -120)
                    End If
                End If

                If m_Back_No = 5 Then

                    If i >= 0 And i <= 35 Then
                        PutItem1_1_55(i, -120, 0)
                    End If
                    If i >= 0 + 36 And i <= 35 + 36 Then
                        PutItem1_1_55(i, 120, 0)
                    End If
                    If i >= 0 + 36 * 2 And i <= 35 + 36 * 2 Then
                        PutItem1_1_55(i, -150, -120)
                    End If
                    If i >= 0 + 36 * 3 And i <= 35 + 36 * 3 Then
                        PutItem1_1_55(i, 150, -120)
                    End If
                    If i >= 0 + 36 * 4 And i <= 35 + 36 * 4 Then
                        PutItem1_1_55(i, 0, (-60))
                    End If

                End If

                If m_Back_No = 6 Then

                    If i >= 0 And i <= 35 Then
                        PutItem1_1_55(i, -120, 0)
                    End If
                    If i >= 0 + 36 And i <= 35 + 36 Then
                        PutItem1_1_55(i, 120, 0)
                    End If
                    If i >= 0 + 36 * 2 And i <= 35 + 36 * 2 Then
                        PutItem1_1_55(i, -150, -120)
                    End If
                    If i >= 0 + 36 * 3 And i <= 35 + 36 * 3 Then
                        PutItem1_1_55(i, 150, -120)
                    End If
                    If i >= 0 + 36 * 4 And i <= 35 + 36 * 4 Then
                        PutItem1_1_55(i, 0, (-60))
                    End If
                    If i >= 0 + 36 * 5 And i <= 35 + 36 * 5 Then
                        PutItem1_1_55(i, 0, 60)
                    End If

                End If

                If m_Back_No = 7 Then

                    If i >= 0 And i <= 35 Then
                        PutItem1_1_55(i, -120, (-120))
                    End If
                    If i >= 0 + 36 And i <= 35 + 36 Then
                        PutItem1_1_55(i, 120, (-120))
                    End If
                    If i >= 0 + 36 * 2 And i <= 35 + 36 * 2 Then
                        PutItem1_1_55(i, -150, (-240))
                    End If
                    If i >= 0 + 36 * 3 And i <= 35 + 36 * 3 Then
                        PutItem1_1_55(i, 150, (-240))
                    End If
                    If i >= 0 + 36 * 4 And i <= 35 + 36 * 4 Then
                        PutItem1_1_55(i, 0, (-300))
                    End If

                    If i >= 0 + 36 * 5 And i <= 35 + 36 * 5 Then
                        PutItem1_1_55(i, -90, (-60))
                    End If
                    If i >= 0 + 36 * 6 And i <= 35 + 36 * 6 Then
                        PutItem1_1_55(i, 90, (-60))
                    End If
                End If


                If m_Back_No = 8 Then

                    If i >= 0 And i <= 35 Then
                        PutItem1_1_55(i, -120, (-180))
                    End If
                    If i >= 0 + 36 And i <= 35 + 36 Then
                        PutItem1_1_55(i, 120, (-180))
                    End If
                    If i >= 0 + 36 * 2 And i <= 35 + 36 * 2 Then
                        PutItem1_1_55(i, -160, (-300))
                    End If
                    If i >= 0 + 36 * 3 And i <= 35 + 36 * 3 Then
                        PutItem1_1_55(i, 160, (-300))
                    End If
                    If i >= 0 + 36 * 4 And i <= 35 + 36 * 4 Then
                        PutItem1_1_55(i, (-110), (-60))
                    End If
                    If i >= 0 + 36 * 5 And i <= 35 + 36 * 5 Then
                        PutItem1_1_55(i, 110, (-60))
                    End If

                    If i >= 0 + 36 * 6 And i <= 35 + 36 * 6 Then
                        PutItem1_1_55(i, -80, (60))
                    End If
                    If i >= 0 + 36 * 7 And i <= 35 + 36 * 7 Then
                        PutItem1_1_55(i, 80, (60))
                    End If
                End If

                If m_Back_No = 9 Then

                    If i >= 0 And i <= 35 Then
                        PutItem1_1_55(i, 0, (-180))
                    End If
                    If i >= 0 + 36 And i <= 35 + 36 Then
                        PutItem1_1_55(i, (-90), (-270))
                    End If
                    If i >= 0 + 36 * 2 And i <= 35 + 36 * 2 Then
                        PutItem1_1_55(i, (-90), (-90))
                    End If
                    If i >= 0 + 36 * 3 And i <= 35 + 36 * 3 Then
                        PutItem1_1_55(i, 90, (-270))
                    End If
                    If i >= 0 + 36 * 4 And i <= 35 + 36 * 4 Then
                        PutItem1_1_55(i, 90, (-90))
                    End If

                    If i >= 0 + 36 * 5 And i <= 35 + 36 * 5 Then
                        PutItem1_1_55(i, -120, (-180))
                    End If
                    If i >= 0 + 36 * 6 And i <= 35 + 36 * 6 Then
                        PutItem1_1_55(i, 120, (-180))
                    End If

                    If i >= 0 + 36 * 7 And i <= 35 + 36 * 7 Then
                        PutItem1_1_55(i, 0, (-300))
                    End If
                    If i >= 0 + 36 * 8 And i <= 35 + 36 * 8 Then
                        PutItem1_1_55(i, 0, (-60))
                    End If
                End If


                If m_Back_No = 10 Then

                    If i >= 0 And i <= 35 Then
                        PutItem1_1_55(i, (-140), (-320))
                    End If
                    If i >= 0 + 36 And i <= 35 + 36 Then
                        PutItem1_1_55(i, 140, (-320))
                    End If
                    If i >= 0 + 36 * 2 And i <= 35 + 36 * 2 Then
                        PutItem1_1_55(i, (-70), (-250))
                    End If
                    If i >= 0 + 36 * 3 And i <= 35 + 36 * 3 Then
                        PutItem1_1_55(i, (-70), (-110))
                    End If
                    If i >= 0 + 36 * 4 And i <= 35 + 36 * 4 Then
                        PutItem1_1_55(i, 70, (-250))
                    End If

                    If i >= 0 + 36 * 5 And i <= 35 + 36 * 5 Then
                        PutItem1_1_55(i, 70, (-110))
                    End If

                    If i >= 0 + 36 * 6 And i <= 35 + 36 * 6 Then
                        PutItem1_1_55(i, -120, (-180))
                    End If

                    If i >= 0 + 36 * 7 And i <= 35 + 36 * 7 Then
                        PutItem1_1_55(i, 120, (-180))
                    End If
                    If i >= 0 + 36 * 8 And i <= 35 + 36 * 8 Then
                        PutItem1_1_55(i, 0, (-300))
                    End If
                    ' The last group runs from 324 up to ch_Item1_1_55_MAX rather than a fixed
                    ' end, so its size follows that bound.
                    If i >= 0 + 36 * 9 And i <= ch_Item1_1_55_MAX Then
                        PutItem1_1_55(i, 0, (-60))
                    End If

                End If

                If ch_Item1_1_55_Active(i) = 1 Then
                    ' Both speeds are 16, so each step is 16 px long whatever the angle.
                    ch_Item1_1_55_dx(i) = 16
                    ch_Item1_1_55_dy(i) = 16
                    
                    ' drt1_1 counts frames since spawn and reads 1 on the first active frame; for
                    ' frames 1 to 12 the direction is fixed by the slot's place in its ring.
                    ch_Item1_1_55_drt1_1(i) = ch_Item1_1_55_drt1_1(i) + 1
                    If ch_Item1_1_55_drt1_1(i) >= 1 And ch_Item1_1_55_drt1_1(i) <= 12 Then


                        If i >= 0 And i <= 35 Then
                            ' The angle is 10 degrees times the position within the 36-slot group,
                            ' so a ring's slots cover 0 to 350 degrees and burst outward as a
                            ' circle. Example: slot 45 is position 9 of group 1, giving 90
                            ' degrees, Cos 0 and Sin 1, so its y grows by 16 each frame.
                            ch_Item1_1_55_dr1_1(i) = (10 * i) * Math.PI / 180.0#
                        End If

                        If i >= 0 + 36 And i <= 35 + 36 Then
                            ch_Item1_1_55_dr1_1(i) = (10 * (i - 36)) * Math.PI / 180.0#
                        End If
                        If i >= 0 + 36 * 2 And i <= 35 + 36 * 2 Then
                            ch_Item1_1_55_dr1_1(i) = (10 * (i - 72)) * Math.PI / 180.0#
                        End If
                        If i >= 0 + 36 * 3 And i <= 35 + 36 * 3 Then
                            ch_Item1_1_55_dr1_1(i) = (10 * (i - 108)) * Math.PI / 180.0#
                        End If
                        If i >= 0 + 36 * 4 And i <= 35 + 36 * 4 Then
                            ch_Item1_1_55_dr1_1(i) = (10 * (i - 144)) * Math.PI / 180.0#
                        End If

                        If i >= 0 + 36 * 5 And i <= 35 + 36 * 5 Then
                            ch_Item1_1_55_dr1_1(i) = (10 * (i - 180)) * Math.PI / 180.0#
                        End If
                        If i >= 0 + 36 * 6 And i <= 35 + 36 * 6 Then
                            ch_Item1_1_55_dr1_1(i) = (10 * (i - 216)) * Math.PI / 180.0#
                        End If
                        If i >= 0 + 36 * 7 And i <= 35 + 36 * 7 Then
                            ch_Item1_1_55_dr1_1(i) = (10 * (i - 252)) * Math.PI / 180.0#
                        End If
                        If i >= 0 + 36 * 8 And i <= 35 + 36 * 8 Then
                            ch_Item1_1_55_dr1_1(i) = (10 * (i - 288)) * Math.PI / 180.0#
                        End If
                        If i >= 0 + 36 * 9 And i <= ch_Item1_1_55_MAX Then
                            ch_Item1_1_55_dr1_1(i) = (10 * (i - 324)) * Math.PI / 180.0#
                        End If

                    End If
                   
                    If ch_Item1_1_55_drt1_1(i) >= 13 Then

                        ' From frame 13 the angle points from the item centre (x + 16, y + 8)
                        ' toward the ship centre (Px + 25, Py + 30), because adding Pi reverses
                        ' the Atan2 direction; with the positive speeds of 16 the item homes on
                        ' the ship.
                        ch_Item1_1_55_dr1_1(i) = (Math.PI) + _
                        System.Math.Atan2(ch_Item1_1_55_y(i) + 8 - (ch_Jiki1_1_Py + 30), ch_Item1_1_55_x(i) + 16 - (ch_Jiki1_1_Px + 25))

                    End If
                    ' The frame count is held at 121 so it stays in the homing range without
                    ' growing further.
                    If ch_Item1_1_55_drt1_1(i) >= 120 Then
                        ch_Item1_1_55_drt1_1(i) = 121
                    End If
                    ch_Item1_1_55_x(i) = ch_Item1_1_55_x(i) + ch_Item1_1_55_dx(i) * System.Math.Cos(ch_Item1_1_55_dr1_1(i))
                    ch_Item1_1_55_y(i) = ch_Item1_1_55_y(i) + ch_Item1_1_55_dy(i) * System.Math.Sin(ch_Item1_1_55_dr1_1(i))

                End If

                ' Same 20-frame collect timeline as in MoveItem1_1, crediting 24 points and one
                ' m_Itemusuu, but without changing ch_Item1_1_Jiki1_1_Speed.
                If ch_Item1_1_55_Active2(i) = 1 Then
                    ch_Item1_1_55_dx(i) = 0
                    ch_Item1_1_55_dy(i) = 0
                    If ch_Item1_1_55_cnt1_1(i) >= 0 And ch_Item1_1_55_cnt1_1(i) <= 20 Then
                        ch_Item1_1_55_cnt1_1(i) = ch_Item1_1_55_cnt1_1(i) + 1
                    End If
                    If ch_Item1_1_55_cnt1_1(i) >= 1 And ch_Item1_1_55_cnt1_1(i) <= 10 Then
                        ch_Item1_1_55_cn1_1(i) = ch_Item1_1_55_cn1_1(i) + 2
                    End If
                    If ch_Item1_1_55_cnt1_1(i) >= 11 And ch_Item1_1_55_cnt1_1(i) <= 20 Then
                        ch_Item1_1_55_cn1_1(i) = ch_Item1_1_55_cn1_1(i) - 4
                    End If
                    If ch_Item1_1_55_cnt1_1(i) >= 20 Then

                        ch_Item1_1_55_cnt1_1(i) = 21
                        ch_Item1_1_55_x(i) = -5550
                        ch_Item1_1_55_y(i) = 5550

                        ch_Item1_1_55_Active2(i) = 2
                        m_Score = m_Score + 24
                        m_Itemusuu = m_Itemusuu + 1
                    End If
                End If

                ' Same centre-in-ship-box touch test as in MoveItem1_1.
                If (ch_Item1_1_55_x(i) + 16 >= ch_Jiki1_1_Px And ch_Item1_1_55_x(i) + 16 <= ch_Jiki1_1_Px + 50 And ch_Item1_1_55_y(i) + 8 >= ch_Jiki1_1_Py And ch_Item1_1_55_y(i) + 8 <= ch_Jiki1_1_Py + 60) Then
                    ch_Item1_1_55_Active2(i) = 1

                End If
                ' Freeing clears Active but leaves Active2 and drt1_1; PutItem1_1_55 clears
                ' Active2 on the next spawn.
                If ch_Item1_1_55_y(i) >= Screen_Height + 100 Then
                    ch_Item1_1_55_x(i) = -5550
                    ch_Item1_1_55_y(i) = 5550
                    ch_Item1_1_55_dx(i) = 0
                    ch_Item1_1_55_dy(i) = 0
                    ch_Item1_1_55_cnt1_1(i) = 0
                    ch_Item1_1_55_cn1_1(i) = 0
                    ch_Item1_1_55_acnt(i) = 0
                    ch_Item1_1_55_Active(i) = 0
                End If

            End If
        Next i
    End Sub

    ''' <summary>
    ''' Parks all nine star slots at (-5550, 5550) with counters and both active flags cleared.
    ''' </summary>
    Public Sub InitRaystar1_1()
        Dim i As Integer

        For i = 0 To 8
            ch_Raystar1_1_x(i) = -5550
            ch_Raystar1_1_y(i) = 5550
            ch_Raystar1_1_dx(i) = 0
            ch_Raystar1_1_dy(i) = 0
            ch_Raystar1_1_cnt1_1(i) = 0
            ch_Raystar1_1_cn1_1(i) = 0
            ch_Raystar1_1_drt1_1(i) = 0
            ch_Raystar1_1_dr1_1(i) = 0
            ch_Raystar1_1_acnt(i) = 0
            ch_Raystar1_1_acn(i) = 0
            ch_Raystar1_1_Active(i) = 0
            ch_Raystar1_1_Active2(i) = 0
        Next i
    End Sub

    ''' <summary>
    ''' Launches star Kazu1 only if that slot is free; an active star is left untouched, so the call
    ''' has no effect.
    ''' </summary>
    Public Sub PutRaystar1_1(ByVal Kazu1 As Integer)
        Dim p As Random

        If ch_Raystar1_1_Active(Kazu1) = 0 Then


            p = New Random

            ' Each star starts at x = Screen_Width / 2, 300 px above y = 0, heading straight down at 6 px
            ' per frame.
            ch_Raystar1_1_x(Kazu1) = Screen_Width / 2
            ch_Raystar1_1_y(Kazu1) = (-300)
            ch_Raystar1_1_dx(Kazu1) = 6
            ch_Raystar1_1_dy(Kazu1) = 6
            ch_Raystar1_1_cnt1_1(Kazu1) = 0
            ch_Raystar1_1_cn1_1(Kazu1) = 0
            ch_Raystar1_1_drt1_1(Kazu1) = 0
            ch_Raystar1_1_dr1_1(Kazu1) = Math.PI / 2.0#
            ch_Raystar1_1_acnt(Kazu1) = 0
            ch_Raystar1_1_acn(Kazu1) = 0
            ch_Raystar1_1_Active(Kazu1) = 1
            ch_Raystar1_1_Active2(Kazu1) = 0

        End If
    End Sub

    ''' <summary>
    ''' Launches star k on the frame m_GameTime equals 250 + 500k, for k from 0 to 8, e.g. 1750
    ''' starts slot 3. Because these are equality tests, a skipped m_GameTime value skips that star,
    ''' and a still-active slot makes PutRaystar1_1 ignore the call.
    ''' </summary>
    Public Sub SetRaystar1_1()

        If m_GameTime = 250 Then
            PutRaystar1_1(0)
        End If

        If m_GameTime = 750 Then
            PutRaystar1_1(1)
        End If

        If m_GameTime = 1250 Then

            PutRaystar1_1(2)
        End If

        If m_GameTime = 1750 Then
            PutRaystar1_1(3)
        End If

        If m_GameTime = 2250 Then
            PutRaystar1_1(4)
        End If

        If m_GameTime = 2750 Then
            PutRaystar1_1(5)
        End If

        If m_GameTime = 3250 Then
            PutRaystar1_1(6)
        End If
        If m_GameTime = 3750 Then
            PutRaystar1_1(7)
        End If
        If m_GameTime = 4250 Then
            PutRaystar1_1(8)
        End If

    End Sub

    Public Sub MoveRaystar1_1()
        Dim i As Integer

        For i = 0 To 8
            If ch_Raystar1_1_Active(i) = 1 Then
                If m_Back_No = 1 Then
                    ' Stars move only while m_Back_No is 1. The angle is the constant Pi / 2,
                    ' whose Cos is a tiny nonzero double; times 6 and rounded by CInt it gives 0,
                    ' so x stays put while y grows by 6, taking a star from y = -300 to 0 in 50
                    ' frames.
                    ch_Raystar1_1_x(i) = ch_Raystar1_1_x(i) + CInt(ch_Raystar1_1_dx(i) * System.Math.Cos(Math.PI / 2.0#))
                    ch_Raystar1_1_y(i) = ch_Raystar1_1_y(i) + CInt(ch_Raystar1_1_dy(i) * System.Math.Sin(Math.PI / 2.0#))
                End If
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Parks all 129 particles of each of the nine stars at (-2550, -3550), inactive, and zeroes
    ''' each star's particle counter.
    ''' </summary>
    Public Sub InitRaystar1_1_Bakuhatuen1_1_0()
        Dim i, j As Integer

        For i = 0 To 8
            For j = 0 To 128
                ch_Raystar1_1_Bakuhatuen1_1_0_x(i, j) = -2550
                ch_Raystar1_1_Bakuhatuen1_1_0_y(i, j) = -3550
                ch_Raystar1_1_Bakuhatuen1_1_0_dx(i, j) = 0
                ch_Raystar1_1_Bakuhatuen1_1_0_dy(i, j) = 0
                ch_Raystar1_1_Bakuhatuen1_1_0_Sxyct(i, j) = 0
                ch_Raystar1_1_Bakuhatuen1_1_0_active(i, j) = 0

            Next j
            ch_Raystar1_1_Bakuhatuen1_1_0_cnt(i) = 0

        Next i
    End Sub

    ''' <summary>
    ''' Each call relaunches every free particle from its star's current position before moving it,
    ''' so all 129 particles per star stay in flight continuously; nothing here checks whether the
    ''' star itself is active.
    ''' </summary>
    Public Sub MoveRaystar1_1_Bakuhatuen1_1_0()
        Dim r As Random
        Dim i, j As Integer

        r = New Random

        For i = 0 To 8
            For j = 0 To 128
                If ch_Raystar1_1_Bakuhatuen1_1_0_active(i, j) = 0 Then
                    ch_Raystar1_1_Bakuhatuen1_1_0_x(i, j) = ch_Raystar1_1_x(i)
                    ch_Raystar1_1_Bakuhatuen1_1_0_y(i, j) = ch_Raystar1_1_y(i)

                    ' Next(n) returns 0 to n - 1, so dx spans -63 to 63 shifted by -8, that is -71
                    ' to 55, and dy spans 0 to 95 minus 0 to 31 minus 8, that is -39 to 87,
                    ' weighting the spray toward larger y.
                    ch_Raystar1_1_Bakuhatuen1_1_0_dx(i, j) = (r.Next(64) - r.Next(64)) - 8
                    ch_Raystar1_1_Bakuhatuen1_1_0_dy(i, j) = (r.Next(56 + 40) - r.Next(16 + 16)) - 8


                    ch_Raystar1_1_Bakuhatuen1_1_0_active(i, j) = 1
                    ch_Raystar1_1_Bakuhatuen1_1_0_Sxyct(i, j) = 0
                End If

                If ch_Raystar1_1_Bakuhatuen1_1_0_active(i, j) = 1 Then
                    ' Sxyct cycles 1 to 20 and then wraps: 20 becomes 21 and is reset to 0, so one
                    ' cycle lasts 21 frames.
                    ch_Raystar1_1_Bakuhatuen1_1_0_Sxyct(i, j) = ch_Raystar1_1_Bakuhatuen1_1_0_Sxyct(i, j) + 1
                    If ch_Raystar1_1_Bakuhatuen1_1_0_Sxyct(i, j) >= 21 Then
                        ch_Raystar1_1_Bakuhatuen1_1_0_Sxyct(i, j) = 0
                    End If
                    ch_Raystar1_1_Bakuhatuen1_1_0_x(i, j) = ch_Raystar1_1_Bakuhatuen1_1_0_x(i, j) + ch_Raystar1_1_Bakuhatuen1_1_0_dx(i, j)
                    ch_Raystar1_1_Bakuhatuen1_1_0_y(i, j) = ch_Raystar1_1_Bakuhatuen1_1_0_y(i, j) + ch_Raystar1_1_Bakuhatuen1_1_0_dy(i, j)

                    If ch_Raystar1_1_Bakuhatuen1_1_0_dx(i, j) = 0 Then
                        ch_Raystar1_1_Bakuhatuen1_1_0_dx(i, j) = 0
                    End If

                    ' A particle launched with dy = 0 is given -20 after its first step, so
                    ' instead of hovering it moves 20 px per frame toward smaller y.
                    If ch_Raystar1_1_Bakuhatuen1_1_0_dy(i, j) = 0 Then
                        ch_Raystar1_1_Bakuhatuen1_1_0_dy(i, j) = -20
                    End If
                    ' Beyond 100 px outside 0..Screen_Width and 0..Screen_Height the particle is parked and freed,
                    ' to be relaunched on the next call.
                    If ch_Raystar1_1_Bakuhatuen1_1_0_x(i, j) <= -100 Or ch_Raystar1_1_Bakuhatuen1_1_0_x(i, j) >= Screen_Width + 100 Or ch_Raystar1_1_Bakuhatuen1_1_0_y(i, j) <= -100 Or ch_Raystar1_1_Bakuhatuen1_1_0_y(i, j) >= Screen_Height + 100 Then
                        ' While a star sits at the parked x = -5550, its particles start there,
                        ' move at most 71 px, and are freed again in the same call.
                        ch_Raystar1_1_Bakuhatuen1_1_0_x(i, j) = -2550
                        ch_Raystar1_1_Bakuhatuen1_1_0_y(i, j) = -3550
                        ch_Raystar1_1_Bakuhatuen1_1_0_active(i, j) = 0

                    End If

                End If

            Next j
        Next i
    End Sub


End Class
