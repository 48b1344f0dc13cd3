' Runs two kinds of per-enemy effects for the game form: explosion debris particles, and pools of
' enemy bullets in a 5-slot set and two 36-slot sets. All state lives in parallel arrays indexed
' by enemy number (0 to ch_Teki1_1_MAX) and slot. Each Init method parks every slot off-screen,
' marks it inactive and clears the enemy's counter, so Init has to run before the Set and Move
' methods. Each frame a Set method advances an enemy's counter and, at fixed counts, calls the
' matching Put to fill one inactive slot with a start point, speed and angle. The Move methods
' then step every active slot, free those that pass the screen bounds, and set ch_Jiki1_1_BonBon
' when a bullet enters the player's hit zone.
Imports System
Imports Microsoft.VisualBasic
Imports System.Media
Imports System.Data.SqlClient
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets every debris slot of every enemy to inactive and parked at (-2550, -3550), and clears
    ''' each enemy's debris counter.
    ''' </summary>
    Public Sub InitTeki1_1_Bakuhatuen1_1_0()
        Dim i, j As Integer
        i = 0

        ' Do ... Loop While with <= runs the body at least once and covers indices 0 through
        ' ch_Teki1_1_MAX inclusive. The inner loop likewise covers 0 through
        ' ch_Teki1_1_Bakuhatuen1_1_0_MAX.
        Do
            j = 0

            Do
                ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = -2550
                ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = -3550
                ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j) = 0
                ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j) = 0
                ch_Teki1_1_Bakuhatuen1_1_0_bonbon(i, j) = 0
                ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 0
                j = j + 1
            Loop While (j <= ch_Teki1_1_Bakuhatuen1_1_0_MAX)
            ch_Teki1_1_Bakuhatuen1_1_0_cnt(i) = 0
            i = i + 1
        Loop While (i <= ch_Teki1_1_MAX)
    End Sub

    ''' <summary>
    ''' Spawns and moves debris for each enemy's slots. A slot spawns only while that enemy's
    ''' BonBon_Cnt is between 1 and 22. A slot runs until it passes 100 px beyond any screen edge.
    ''' </summary>
    Public Sub MoveTeki1_1_Bakuhatuen1_1_0()
        Dim i, j As Integer
        ' A fresh Random is created on every call and feeds the spawn velocities below.
        Dim r As New Random


        i = 0
        Do
            j = 0
            ' A slot refills only if it is inactive, the enemy is active and BonBon_Cnt is within
            ' 1 to 22. During that window, a slot freed by the edge test is respawned on the next
            ' call. Spawning comes before the move, so a new particle takes its first step in the
            ' same call.
            Do
                'Old32.5zz
                If (ch_Teki1_1_BonBon_Cnt(i) >= 1) And (ch_Teki1_1_BonBon_Cnt(i) <= 22) Then
                    'OK34.0zz

                    If (ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 0) And (ch_Teki1_1_Active(i) = 1) Then
                        ' Particles start 15 px right of and 15 px below the enemy's Px and Py.
                        ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = ch_Teki1_1_Px(i) + 15
                        ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = ch_Teki1_1_Py(i) + 15
                        ' r.Next(n) returns 0 to n-1, so the difference of two draws spans -(n-1)
                        ' to n-1, and the -16 shifts it left. For example, with a MAX of 20 the
                        ' step ranges from -35 to 3, so most debris drifts left. dy uses the same
                        ' formula, so most debris drifts upward.
                        ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j) = r.Next(ch_Teki1_1_Bakuhatuen1_1_0_MAX) - r.Next(ch_Teki1_1_Bakuhatuen1_1_0_MAX) - 16
                        ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j) = r.Next(ch_Teki1_1_Bakuhatuen1_1_0_MAX) - r.Next(ch_Teki1_1_Bakuhatuen1_1_0_MAX) - 16
                        ch_Teki1_1_Bakuhatuen1_1_0_bonbon(i, j) = 0
                        ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 1
                    End If

                End If

                ' Active particles move by their fixed per-call step; there is no gravity or drag.
                If (ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 1) Then

                    ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) += ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j)
                    ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) += ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j)
                    If (ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j) = 0) Then
                        ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j) = 0
                    End If
                    ' A vertical step of exactly zero is replaced after this call's move, so from
                    ' the next call that particle rises 20 px per call. The dx test above leaves
                    ' dx at zero.
                    If (ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j) = 0) Then
                        ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j) = 0 - 20
                    End If

                    ' The 100 px margin beyond the Screen_Width by Screen_Height area lets debris finish leaving
                    ' the screen before its slot is freed.
                    If (ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) <= 0 - 100) Or (ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) >= Screen_Width + 100) Or (ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) <= 0 - 100) Or (ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) >= Screen_Height + 100) Then
                        ' Parking the particle and clearing active frees the slot for the spawn
                        ' check on a later call.
                        ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = -2550
                        ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = -3550
                        ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 0
                    End If

                End If

                j = j + 1
            Loop While (j <= ch_Teki1_1_Bakuhatuen1_1_0_MAX)
            i = i + 1
        Loop While (i <= ch_Teki1_1_MAX)

    End Sub
    ''' <summary>
    ''' Resets the five bullet slots (0 to 4) of each enemy and clears the enemy's volley counter.
    ''' </summary>
    Public Sub InitTeki1_1_Hou_V1_5_Val0_0_0()
        Dim i, j As Integer
        i = 0

        Do
            j = 0

            Do
                ' The parked x of Screen_Width + 2550 already lies past Move's right bound of
                ' Screen_Width + 30.
                ch_Teki1_1_Hou_V1_5_Val0_0_0_x(i, j) = Screen_Width + 2550
                ch_Teki1_1_Hou_V1_5_Val0_0_0_y(i, j) = (Screen_Height - 10) / 2
                ch_Teki1_1_Hou_V1_5_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_Hou_V1_5_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_Hou_V1_5_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_Hou_V1_5_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_Hou_V1_5_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_Hou_V1_5_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_Hou_V1_5_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_Hou_V1_5_Val0_0_0_active(i, j) = 0

                j = j + 1
            Loop While (j <= 4)
            ch_Teki1_1_Hou_V1_5_Val0_0_0_cnt(i) = 0
            i = i + 1
        Loop While (i <= ch_Teki1_1_MAX)
    End Sub

    ''' <summary>
    ''' Arms bullet slot Kazu1 of enemy Kazu0, but only if that slot is inactive. An active slot is
    ''' left untouched, so a repeated call cannot restart a bullet in flight.
    ''' </summary>
    Public Sub PutTeki1_1_Hou_V1_5_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If (ch_Teki1_1_Hou_V1_5_Val0_0_0_active(Kazu0, Kazu1) = 0) Then
            If (0 = 0) Then
                If (Kazu0 = 190) Or (Kazu0 = 193) Or (Kazu0 = 196) Or (Kazu0 = 199) Or (Kazu0 = 202) Or (Kazu0 = 205) Or (Kazu0 = 208) Or (Kazu0 = 211) Then
                    If (Kazu0 = 190) Or (Kazu0 = 193) Or (Kazu0 = 196) Or (Kazu0 = 199) Or (Kazu0 = 202) Or (Kazu0 = 205) Or (Kazu0 = 208) Or (Kazu0 = 211) Then
                        ' Only enemies 190, 193, 196, 199, 202, 205, 208 and 211 get a start
                        ' point, speed and aim. The start point is 10 px right of the enemy's Px
                        ' and 30 px below its Py.
                        ch_Teki1_1_Hou_V1_5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 ''\/10.0zz\/
                        ch_Teki1_1_Hou_V1_5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 20
                        ' Enemies 208 and 211 fire at 24 px per step and the other listed enemies
                        ' at 14.
                        If (Kazu0 = 208) Or (Kazu0 = 211) Then ''\/21.5zz\/
                            ch_Teki1_1_Hou_V1_5_Val0_0_0_dx(Kazu0, Kazu1) = 24
                            ch_Teki1_1_Hou_V1_5_Val0_0_0_dy(Kazu0, Kazu1) = 24
                        Else
                            ch_Teki1_1_Hou_V1_5_Val0_0_0_dx(Kazu0, Kazu1) = 14
                            ch_Teki1_1_Hou_V1_5_Val0_0_0_dy(Kazu0, Kazu1) = 14
                        End If
                        If (Kazu0 = 190) Or (Kazu0 = 193) Or (Kazu0 = 196) Or (Kazu0 = 199) Or (Kazu0 = 202) Or (Kazu0 = 205) Or (Kazu0 = 208) Or (Kazu0 = 211) Then
                            ' Atan2 of (bullet point minus player point) gives the angle from the
                            ' player to the bullet, and adding PI reverses it to aim at the
                            ' player. For example, if the player is level and to the left,
                            ' Atan2(0, positive) = 0, so dr = PI, cos = -1 and the bullet moves
                            ' left. The bullet point is offset by 5 px and the player point by 25
                            ' px.
                            ch_Teki1_1_Hou_V1_5_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI + Math.Atan2(ch_Teki1_1_Hou_V1_5_Val0_0_0_y(Kazu0, Kazu1) + 10.0 / 2 - (ch_Jiki1_1_Py + 50 / 2), ch_Teki1_1_Hou_V1_5_Val0_0_0_x(Kazu0, Kazu1) + 10.0 / 2 - (ch_Jiki1_1_Px + 50 / 2))
                        End If
                    End If
                End If
            End If
            ' These lines run for any Kazu0 whose slot was free, including unlisted enemies. If
            ' such a slot still holds its Init values (zero speed at x = Screen_Width + 2550), the
            ' next Move pass frees it again.
            ch_Teki1_1_Hou_V1_5_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_V1_5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_V1_5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_V1_5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_V1_5_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Advances enemy Kazu0's volley counter and fires at fixed counts. Enemies 190 to 207 fire
    ''' five shots 10 counts apart. Enemies 208 to 213 fire five shots 2 counts apart. m_Back_No
    ''' must be at least 1.
    ''' </summary>
    Public Sub SetTeki1_1_Hou_V1_5_Val0_0_0(ByVal Kazu0 As Integer)
        '11
        Dim i As Integer
        '12

        If (m_Back_No >= 1) And (Kazu0 >= 190) And (Kazu0 <= 207) Then
            ' The counter only advances while the enemy is active and BonBon is 0. The equality
            ' checks below still run when it does not advance, so a counter stuck at a firing
            ' count calls Put for the same slot on every call, and Put refills that slot whenever
            ' it is free.
            If (ch_Teki1_1_Active(Kazu0) = 1) And (ch_Teki1_1_BonBon(Kazu0) = 0) Then
                ch_Teki1_1_Hou_V1_5_Val0_0_0_cnt(Kazu0) += 1
            End If

            ' Counts 4, 14, 24, 34 and 44 arm slots 0 to 4 in turn.
            If (ch_Teki1_1_Hou_V1_5_Val0_0_0_cnt(Kazu0) = 4) Then PutTeki1_1_Hou_V1_5_Val0_0_0(Kazu0, 0)
            If (ch_Teki1_1_Hou_V1_5_Val0_0_0_cnt(Kazu0) = 14) Then PutTeki1_1_Hou_V1_5_Val0_0_0(Kazu0, 1)
            If (ch_Teki1_1_Hou_V1_5_Val0_0_0_cnt(Kazu0) = 24) Then PutTeki1_1_Hou_V1_5_Val0_0_0(Kazu0, 2)
            If (ch_Teki1_1_Hou_V1_5_Val0_0_0_cnt(Kazu0) = 34) Then PutTeki1_1_Hou_V1_5_Val0_0_0(Kazu0, 3)
            If (ch_Teki1_1_Hou_V1_5_Val0_0_0_cnt(Kazu0) = 44) Then PutTeki1_1_Hou_V1_5_Val0_0_0(Kazu0, 4)
            ' Resetting at 128 gives one volley every 128 advances, from 1 up to 128.
            If (ch_Teki1_1_Hou_V1_5_Val0_0_0_cnt(Kazu0) >= 128) Then
                ch_Teki1_1_Hou_V1_5_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If


        ' The same cycle runs with shots at counts 4, 6, 8, 10 and 12, a faster burst. Only 208
        ' and 211 from this range are armed with aim and speed by Put.
        If (m_Back_No >= 1) And (Kazu0 >= 208) And (Kazu0 <= 213) Then
            If (ch_Teki1_1_Active(Kazu0) = 1) And (ch_Teki1_1_BonBon(Kazu0) = 0) Then
                ch_Teki1_1_Hou_V1_5_Val0_0_0_cnt(Kazu0) += 1
            End If

            If (ch_Teki1_1_Hou_V1_5_Val0_0_0_cnt(Kazu0) = 4) Then PutTeki1_1_Hou_V1_5_Val0_0_0(Kazu0, 0)
            If (ch_Teki1_1_Hou_V1_5_Val0_0_0_cnt(Kazu0) = 6) Then PutTeki1_1_Hou_V1_5_Val0_0_0(Kazu0, 1)
            If (ch_Teki1_1_Hou_V1_5_Val0_0_0_cnt(Kazu0) = 8) Then PutTeki1_1_Hou_V1_5_Val0_0_0(Kazu0, 2)
            If (ch_Teki1_1_Hou_V1_5_Val0_0_0_cnt(Kazu0) = 10) Then PutTeki1_1_Hou_V1_5_Val0_0_0(Kazu0, 3)
            If (ch_Teki1_1_Hou_V1_5_Val0_0_0_cnt(Kazu0) = 12) Then PutTeki1_1_Hou_V1_5_Val0_0_0(Kazu0, 4)
            If (ch_Teki1_1_Hou_V1_5_Val0_0_0_cnt(Kazu0) >= 128) Then
                ch_Teki1_1_Hou_V1_5_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If


    End Sub

    ''' <summary>
    ''' Steps every active five-slot bullet along its angle, frees it past the bounds, then tests it
    ''' against the player.
    ''' </summary>
    Public Sub MoveTeki1_1_Hou_V1_5_Val0_0_0()
        Dim i, j As Integer
        i = 0
        Do
            j = 0
            Do
                If (ch_Teki1_1_Hou_V1_5_Val0_0_0_active(i, j) = 1) Then
                    ' CInt rounds each step to a whole pixel. For example, speed 14 at dr = PI/4
                    ' gives 14 × 0.7071 = 9.9, so x moves 10. At dr = PI it moves -14.
                    ch_Teki1_1_Hou_V1_5_Val0_0_0_x(i, j) += CInt(ch_Teki1_1_Hou_V1_5_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_Hou_V1_5_Val0_0_0_dr(i, j)))
                    ch_Teki1_1_Hou_V1_5_Val0_0_0_y(i, j) += CInt(ch_Teki1_1_Hou_V1_5_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_Hou_V1_5_Val0_0_0_dr(i, j)))

                    ' The bounds are uneven: 130 px past the left edge, 30 px past the right, and
                    ' 60 px above and below.
                    If (ch_Teki1_1_Hou_V1_5_Val0_0_0_x(i, j) <= 0 - 130) Or (ch_Teki1_1_Hou_V1_5_Val0_0_0_x(i, j) >= Screen_Width + 30) Or (ch_Teki1_1_Hou_V1_5_Val0_0_0_y(i, j) <= 0 - 60) Or (ch_Teki1_1_Hou_V1_5_Val0_0_0_y(i, j) >= Screen_Height + 60) Then
                        ch_Teki1_1_Hou_V1_5_Val0_0_0_x(i, j) = Screen_Width + 2550
                        ch_Teki1_1_Hou_V1_5_Val0_0_0_y(i, j) = (Screen_Height - 10) / 2
                        ch_Teki1_1_Hou_V1_5_Val0_0_0_active(i, j) = 0
                    End If

                    ' The hit zone spans bullet x+5 from player Px+20 to Px+30 and bullet y+5 from
                    ' Py+30 to Py+70, a 10 by 40 px box. A freed bullet at x = Screen_Width + 2550
                    ' still passes the x > 0 test but falls outside that box.
                    If (ch_Teki1_1_Hou_V1_5_Val0_0_0_x(i, j) > 0) Then
                        If (ch_Jiki1_1_Active = 1) Or (ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_Hou_V1_5_Val0_0_0_x(i, j) + 10.0 / 2 >= ch_Jiki1_1_Px + 20) And (ch_Teki1_1_Hou_V1_5_Val0_0_0_x(i, j) + 10.0 / 2 <= ch_Jiki1_1_Px + 30) Then
                                If (ch_Teki1_1_Hou_V1_5_Val0_0_0_y(i, j) + 10.0 / 2 >= ch_Jiki1_1_Py + 30) And (ch_Teki1_1_Hou_V1_5_Val0_0_0_y(i, j) + 10.0 / 2 <= ch_Jiki1_1_Py + 70) Then
                                    ' A hit only sets the player flag; the bullet stays active and
                                    ' keeps moving.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If
                j = j + 1
            Loop While (j <= 4)
            i = i + 1
        Loop While (i <= ch_Teki1_1_MAX)
    End Sub
    ''' <summary>
    ''' Resets the 36 bullet slots (0 to 35) of each enemy and clears its counter.
    ''' </summary>
    Public Sub InitTeki1_1_Hou_V1_36_Val0_0_0()
        Dim i, j As Integer
        i = 0

        Do
            j = 0

            Do
                ch_Teki1_1_Hou_V1_36_Val0_0_0_x(i, j) = Screen_Width + 2550
                ch_Teki1_1_Hou_V1_36_Val0_0_0_y(i, j) = (Screen_Height - 10) / 2
                ch_Teki1_1_Hou_V1_36_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_Hou_V1_36_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_Hou_V1_36_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_Hou_V1_36_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_Hou_V1_36_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_Hou_V1_36_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_Hou_V1_36_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_Hou_V1_36_Val0_0_0_active(i, j) = 0

                j = j + 1
            Loop While (j <= 35)
            ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(i) = 0
            i = i + 1
        Loop While (i <= ch_Teki1_1_MAX)
    End Sub

    ''' <summary>
    ''' Arms slot Kazu1 of enemy Kazu0 if it is inactive. Enemies 170 to 174 and 180 to 184 start 10
    ''' px right of and below the enemy's Px and Py, at speed 24. Any other enemy only gets its
    ''' counters reset and the slot marked active.
    ''' </summary>
    Public Sub PutTeki1_1_Hou_V1_36_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If (ch_Teki1_1_Hou_V1_36_Val0_0_0_active(Kazu0, Kazu1) = 0) Then
            If (0 = 0) Then
                'V1_25.ok
                If (Kazu0 >= 170) And (Kazu0 <= 174) Then
                    ch_Teki1_1_Hou_V1_36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
                    ch_Teki1_1_Hou_V1_36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10
                    If (Kazu0 >= 170) And (Kazu0 <= 174) Then
                        ch_Teki1_1_Hou_V1_36_Val0_0_0_dx(Kazu0, Kazu1) = 24
                        ch_Teki1_1_Hou_V1_36_Val0_0_0_dy(Kazu0, Kazu1) = 24
                    End If
                    If (Kazu0 >= 170) And (Kazu0 <= 174) Then
                        ' The degree value in ch_Teki1_1_Rt1_6 becomes radians and is measured
                        ' from PI/2, so Move's x step is 24 × sin and its y step is 24 × cos of
                        ' that angle. For example, 0 degrees moves straight down 24 px. At 30
                        ' degrees dr is 60 degrees, so x moves CInt(12) = 12 and y moves
                        ' CInt(20.78) = 21.
                        ch_Teki1_1_Hou_V1_36_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI / 2 - ch_Teki1_1_Rt1_6(Kazu0) * Math.PI / 180
                    End If
                End If
                '---End

                'V1_25.ok
                If (Kazu0 >= 180) And (Kazu0 <= 184) Then
                    ch_Teki1_1_Hou_V1_36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
                    ch_Teki1_1_Hou_V1_36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10
                    If (Kazu0 >= 180) And (Kazu0 <= 184) Then
                        ch_Teki1_1_Hou_V1_36_Val0_0_0_dx(Kazu0, Kazu1) = 24
                        ch_Teki1_1_Hou_V1_36_Val0_0_0_dy(Kazu0, Kazu1) = 24
                    End If
                    If (Kazu0 >= 180) And (Kazu0 <= 184) Then
                        ch_Teki1_1_Hou_V1_36_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI / 2 - ch_Teki1_1_Rt1_6(Kazu0) * Math.PI / 180
                    End If
                End If
                '---End
            End If
            ch_Teki1_1_Hou_V1_36_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_V1_36_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_V1_36_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_V1_36_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_V1_36_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Fires a 36-shot stream from enemies 170 to 174 and 180 to 184 when m_Back_No is 5, 6 or 7.
    ''' </summary>
    Public Sub SetTeki1_1_Hou_V1_36_Val0_0_0(ByVal Kazu0 As Integer)

        'V1_25.ok
        If ((m_Back_No = 5) Or (m_Back_No = 6) Or (m_Back_No = 7)) And (((Kazu0 >= 170) And (Kazu0 <= 174)) Or ((Kazu0 >= 180) And (Kazu0 <= 184))) Then
            ' Unlike the five-slot volley, the firing checks sit inside this test. A stopped
            ' counter therefore fires nothing. The enemy must be active with BonBon and BonBon_Cnt
            ' both 0.
            If (ch_Teki1_1_Active(Kazu0) = 1) And (ch_Teki1_1_BonBon(Kazu0) = 0) And ch_Teki1_1_BonBon_Cnt(Kazu0) = 0 Then
                ' Every even count from 2 to 72 arms slot count/2 - 1, so one shot goes out every
                ' second advance and slot 35 goes out at 72.
                ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) += 1

                '13
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 2) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 0)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 4) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 1)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 6) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 2)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 8) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 3)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 10) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 4)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 12) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 5)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 14) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 6)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 16) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 7)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 18) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 8)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 20) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 9)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 22) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 10)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 24) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 11)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 26) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 12)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 28) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 13)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 30) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 14)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 32) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 15)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 34) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 16)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 36) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 17)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 38) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 18)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 40) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 19)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 42) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 20)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 44) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 21)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 46) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 22)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 48) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 23)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 50) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 24)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 52) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 25)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 54) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 26)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 56) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 27)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 58) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 28)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 60) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 29)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 62) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 30)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 64) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 31)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 66) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 32)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 68) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 33)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 70) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 34)
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 72) Then PutTeki1_1_Hou_V1_36_Val0_0_0(Kazu0, 35)
                ' After slot 35 fires at 72 the counter returns to 0, so the next cycle's count of
                ' 2 tries slot 0 again; Put skips slots still in flight.
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) >= 72) Then
                    ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 0
                End If
                '--End
            End If
        Else
            ' Outside the stage or enemy range, the counter is held at 72. When firing later
            ' resumes, it advances to 73, resets to 0 at once, and the stream restarts from slot
            ' 0.
            ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(Kazu0) = 72
        End If

    End Sub

    ''' <summary>
    ''' Moves the 36-slot bullets with the same step, bounds and player hit test as the five-slot
    ''' Move.
    ''' </summary>
    Public Sub MoveTeki1_1_Hou_V1_36_Val0_0_0()
        Dim i, j As Integer
        i = 0
        Do
            j = 0
            Do
                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_active(i, j) = 1) Then
                    ' The steps use each bullet's own angle, fixed by Put, so every bullet keeps a
                    ' straight line.
                    ch_Teki1_1_Hou_V1_36_Val0_0_0_x(i, j) += CInt(ch_Teki1_1_Hou_V1_36_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_Hou_V1_36_Val0_0_0_dr(i, j)))
                    ch_Teki1_1_Hou_V1_36_Val0_0_0_y(i, j) += CInt(ch_Teki1_1_Hou_V1_36_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_Hou_V1_36_Val0_0_0_dr(i, j)))

                    If (ch_Teki1_1_Hou_V1_36_Val0_0_0_x(i, j) <= 0 - 130) Or (ch_Teki1_1_Hou_V1_36_Val0_0_0_x(i, j) >= Screen_Width + 30) Or (ch_Teki1_1_Hou_V1_36_Val0_0_0_y(i, j) <= 0 - 60) Or (ch_Teki1_1_Hou_V1_36_Val0_0_0_y(i, j) >= Screen_Height + 60) Then
                        ch_Teki1_1_Hou_V1_36_Val0_0_0_x(i, j) = Screen_Width + 2550
                        ch_Teki1_1_Hou_V1_36_Val0_0_0_y(i, j) = (Screen_Height - 10) / 2
                        ch_Teki1_1_Hou_V1_36_Val0_0_0_active(i, j) = 0
                    End If

                    ' As in the five-slot Move, a hit sets ch_Jiki1_1_BonBon and leaves the bullet
                    ' active.
                    If (ch_Teki1_1_Hou_V1_36_Val0_0_0_x(i, j) > 0) Then
                        If (ch_Jiki1_1_Active = 1) Or (ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_Hou_V1_36_Val0_0_0_x(i, j) + 10.0 / 2 >= ch_Jiki1_1_Px + 20) And (ch_Teki1_1_Hou_V1_36_Val0_0_0_x(i, j) + 10.0 / 2 <= ch_Jiki1_1_Px + 30) Then
                                If (ch_Teki1_1_Hou_V1_36_Val0_0_0_y(i, j) + 10.0 / 2 >= ch_Jiki1_1_Py + 30) And (ch_Teki1_1_Hou_V1_36_Val0_0_0_y(i, j) + 10.0 / 2 <= ch_Jiki1_1_Py + 70) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If
                j = j + 1
            Loop While (j <= 35)
            i = i + 1
        Loop While (i <= ch_Teki1_1_MAX)
    End Sub
    ''' <summary>
    ''' Resets a second set of 36 slots per enemy to parked and inactive, using the same values as
    ''' the first 36-slot set, and clears its counter.
    ''' </summary>
    Public Sub InitTeki1_1_Hou_V1_36_Val0_0_1()
        Dim i, j As Integer
        i = 0

        Do
            j = 0

            Do
                ch_Teki1_1_Hou_V1_36_Val0_0_1_x(i, j) = Screen_Width + 2550
                ch_Teki1_1_Hou_V1_36_Val0_0_1_y(i, j) = (Screen_Height - 10) / 2
                ch_Teki1_1_Hou_V1_36_Val0_0_1_dx(i, j) = 0
                ch_Teki1_1_Hou_V1_36_Val0_0_1_dy(i, j) = 0
                ch_Teki1_1_Hou_V1_36_Val0_0_1_dr(i, j) = 0
                ch_Teki1_1_Hou_V1_36_Val0_0_1_drt(i, j) = 0
                ch_Teki1_1_Hou_V1_36_Val0_0_1_acnt(i, j) = 0
                ch_Teki1_1_Hou_V1_36_Val0_0_1_bonbon(i, j) = 0
                ch_Teki1_1_Hou_V1_36_Val0_0_1_bonbon_cnt(i, j) = 0
                ch_Teki1_1_Hou_V1_36_Val0_0_1_active(i, j) = 0

                j = j + 1
            Loop While (j <= 35)
            ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(i) = 0
            i = i + 1
        Loop While (i <= ch_Teki1_1_MAX)
    End Sub

End Class
