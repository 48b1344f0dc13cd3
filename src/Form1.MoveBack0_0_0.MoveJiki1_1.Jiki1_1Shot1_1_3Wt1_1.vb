' Advances the scrolling backgrounds and the player ship by one game tick, and sets up and moves
' the ship's explosion particles and a four-slot shot. MoveBack0_0_0 scrolls each enabled
' background layer down and wraps it. MoveJiki1_1 runs the ship's scripted entry and exit and
' applies its per-tick clamps. Both key on the shared m_GameTime and m_Back_No. The particles and
' shots spawn from the ship's ch_Jiki1_1_Px/Py, and each Init method parks its slots off screen
' before the matching Move or Put method fills them.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing moves before tick 201. Layer speeds are a base (2 to 8 going down the method) plus
    ''' m_Back_Speed_Level. On ticks 2501–4100 a ramp of 0.02 px per tick is added and CInt rounds
    ''' the sum. With speed level 0, the base-2 layer moves 2 + 0.02 × 500 = 12 px at tick 3001 and
    ''' 33.98, rounded to 34, at tick 4100. On tick 4101 it drops straight back to 2.
    ''' </summary>
    Sub MoveBack0_0_0()
        If m_GameTime >= 201 Then
            If m_GameTime >= 2501 And m_GameTime <= 4100 Then
                ch_Back0_0_0_Dx = 0
                ch_Back0_0_0_Dy = CInt(2 + m_Back_Speed_Level + 0.02 * (m_GameTime - 2501))
                ' Every value the next line tests also satisfies m_Back_No >= 1, so Px is zeroed
                ' for any m_Back_No of 1 or more and keeps its old value for 0 or below.
                If m_Back_No >= 1 Or m_Back_No = 40 Then ch_Back0_0_0_Px = 0
                If m_Back_No = 20 Or m_Back_No = 30 Or m_Back_No = 50 Or m_Back_No = 60 Or m_Back_No = 70 Then ch_Back0_0_0_Px = 0
                ch_Back0_0_0_Py = ch_Back0_0_0_Py + ch_Back0_0_0_Dy
                ' Resets to 0 rather than subtracting Screen_Height, so any overshoot is dropped. The
                ' faster the layer, the larger the jump at the wrap.
                If ch_Back0_0_0_Py >= Screen_Height Then ch_Back0_0_0_Py = 0
            Else
                ch_Back0_0_0_Dx = 0
                ch_Back0_0_0_Dy = 2 + m_Back_Speed_Level
                If m_Back_No >= 1 Or m_Back_No = 40 Then ch_Back0_0_0_Px = 0
                If m_Back_No = 20 Or m_Back_No = 30 Or m_Back_No = 50 Or m_Back_No = 60 Or m_Back_No = 70 Then ch_Back0_0_0_Px = 0
                ch_Back0_0_0_Py = ch_Back0_0_0_Py + ch_Back0_0_0_Dy
                If ch_Back0_0_0_Py >= Screen_Height Then ch_Back0_0_0_Py = 0
            End If
            ' Which layers move depends on m_Back_No: _1_Sd for 8–10, _2_En only for 1, _2 for 2
            ' and 7–10, _3_Sd for 9–10, and _3 for 2, 4 and 6–10. Layers _0 and _1 move for any
            ' value. A skipped layer keeps its Py and Dy from the last tick it moved.
            If m_Back_No = 8 Or m_Back_No = 9 Or m_Back_No = 10 Then
                If m_GameTime >= 2501 And m_GameTime <= 4100 Then
                    ch_Back0_0_1_Sd_Dx = 0
                    ch_Back0_0_1_Sd_Dy = CInt(3 + m_Back_Speed_Level + 0.02 * (m_GameTime - 2501))
                    ' Both branches set Px to 0, so the range test does not change the result.
                    If m_Back_No >= 50 And m_Back_No <= 70 Then
                        ch_Back0_0_1_Sd_Px = 0
                    Else
                        ch_Back0_0_1_Sd_Px = 0
                    End If
                    ch_Back0_0_1_Sd_Py = ch_Back0_0_1_Sd_Py + ch_Back0_0_1_Sd_Dy
                    If ch_Back0_0_1_Sd_Py >= Screen_Height Then ch_Back0_0_1_Sd_Py = 0
                Else
                    ch_Back0_0_1_Sd_Dx = 0
                    ch_Back0_0_1_Sd_Dy = 3 + m_Back_Speed_Level
                    If m_Back_No >= 50 And m_Back_No <= 70 Then
                        ch_Back0_0_1_Sd_Px = 0
                    Else
                        ch_Back0_0_1_Sd_Px = 0
                    End If
                    ch_Back0_0_1_Sd_Py = ch_Back0_0_1_Sd_Py + ch_Back0_0_1_Sd_Dy
                    If ch_Back0_0_1_Sd_Py >= Screen_Height Then ch_Back0_0_1_Sd_Py = 0
                End If
            End If
            If m_GameTime >= 2501 And m_GameTime <= 4100 Then
                ch_Back0_0_1_Dx = 0
                ch_Back0_0_1_Dy = CInt(4 + m_Back_Speed_Level + 0.02 * (m_GameTime - 2501))
                If m_Back_No >= 50 And m_Back_No <= 70 Then
                    ch_Back0_0_1_Px = 0
                Else
                    ch_Back0_0_1_Px = 0
                End If
                ch_Back0_0_1_Py = ch_Back0_0_1_Py + ch_Back0_0_1_Dy
                If ch_Back0_0_1_Py >= Screen_Height Then ch_Back0_0_1_Py = 0
            Else
                ch_Back0_0_1_Dx = 0
                ch_Back0_0_1_Dy = 4 + m_Back_Speed_Level
                If m_Back_No >= 50 And m_Back_No <= 70 Then
                    ch_Back0_0_1_Px = 0
                Else
                    ch_Back0_0_1_Px = 0
                End If
                ch_Back0_0_1_Py = ch_Back0_0_1_Py + ch_Back0_0_1_Dy
                If ch_Back0_0_1_Py >= Screen_Height Then ch_Back0_0_1_Py = 0
            End If
            If m_Back_No = 1 Then
                If m_GameTime >= 2501 And m_GameTime <= 4100 Then
                    ch_Back0_0_2_En_Dx = 0
                    ch_Back0_0_2_En_Dy = CInt(5 + m_Back_Speed_Level + 0.02 * (m_GameTime - 2501))
                    If m_Back_No >= 50 And m_Back_No <= 70 Then
                        ch_Back0_0_2_En_Px = 0
                    Else
                        ch_Back0_0_2_En_Px = 0
                    End If
                    ch_Back0_0_2_En_Py = ch_Back0_0_2_En_Py + ch_Back0_0_2_En_Dy
                    ' Fires on every tick from Screen_Height * 4 until the wrap at Screen_Height * 8, not once per
                    ' cycle, so InitTeki1_1_3En1_1 must tolerate repeated calls. The Screen_Height * 8 wrap
                    ' makes this layer's cycle eight times longer than the others.
                    If ch_Back0_0_2_En_Py >= Screen_Height * 4 Then InitTeki1_1_3En1_1()
                    ' Traced with Dy 5, Screen_Height 600 and Py starting at 0: Py reaches 2400
                    ' after 480 ticks. The call then repeats for Py 2400 through 4800, which is
                    ' 481 calls, the last on the same tick as this reset.
                    If ch_Back0_0_2_En_Py >= Screen_Height * 8 Then ch_Back0_0_2_En_Py = 0
                Else
                    ch_Back0_0_2_En_Dx = 0
                    ch_Back0_0_2_En_Dy = 5 + m_Back_Speed_Level
                    If m_Back_No >= 50 And m_Back_No <= 70 Then
                        ch_Back0_0_2_En_Px = 0
                    Else
                        ch_Back0_0_2_En_Px = 0
                    End If
                    ch_Back0_0_2_En_Py = ch_Back0_0_2_En_Py + ch_Back0_0_2_En_Dy
                    If ch_Back0_0_2_En_Py >= Screen_Height * 4 Then InitTeki1_1_3En1_1()
                    If ch_Back0_0_2_En_Py >= Screen_Height * 8 Then ch_Back0_0_2_En_Py = 0
                End If
            End If
            If m_Back_No = 2 Or m_Back_No = 7 Or m_Back_No = 8 Or m_Back_No = 9 Or m_Back_No = 10 Then
                If m_GameTime >= 2501 And m_GameTime <= 4100 Then
                    ch_Back0_0_2_Dx = 0
                    ch_Back0_0_2_Dy = CInt(6 + m_Back_Speed_Level + 0.02 * (m_GameTime - 2501))
                    If m_Back_No >= 50 And m_Back_No <= 70 Then
                        ch_Back0_0_2_Px = 0
                    Else
                        ch_Back0_0_2_Px = 0
                    End If
                    ch_Back0_0_2_Py = ch_Back0_0_2_Py + ch_Back0_0_2_Dy
                    If ch_Back0_0_2_Py >= Screen_Height Then ch_Back0_0_2_Py = 0
                Else
                    ch_Back0_0_2_Dx = 0
                    ch_Back0_0_2_Dy = 6 + m_Back_Speed_Level
                    If m_Back_No >= 50 And m_Back_No <= 70 Then
                        ch_Back0_0_2_Px = 0
                    Else
                        ch_Back0_0_2_Px = 0
                    End If
                    ch_Back0_0_2_Py = ch_Back0_0_2_Py + ch_Back0_0_2_Dy
                    If ch_Back0_0_2_Py >= Screen_Height Then ch_Back0_0_2_Py = 0
                End If
            End If
            If m_Back_No = 9 Or m_Back_No = 10 Then
                If m_GameTime >= 2501 And m_GameTime <= 4100 Then
                    ch_Back0_0_3_Sd_Dx = 0
                    ch_Back0_0_3_Sd_Dy = CInt(7 + m_Back_Speed_Level + 0.02 * (m_GameTime - 2501))
                    If m_Back_No >= 50 And m_Back_No <= 70 Then
                        ch_Back0_0_3_Sd_Px = 0
                    Else
                        ch_Back0_0_3_Sd_Px = 0
                    End If
                    ch_Back0_0_3_Sd_Py = ch_Back0_0_3_Sd_Py + ch_Back0_0_3_Sd_Dy
                    If ch_Back0_0_3_Sd_Py >= Screen_Height Then ch_Back0_0_3_Sd_Py = 0
                Else
                    ch_Back0_0_3_Sd_Dx = 0
                    ch_Back0_0_3_Sd_Dy = 7 + m_Back_Speed_Level
                    If m_Back_No >= 50 And m_Back_No <= 70 Then
                        ch_Back0_0_3_Sd_Px = 0
                    Else
                        ch_Back0_0_3_Sd_Px = 0
                    End If
                    ch_Back0_0_3_Sd_Py = ch_Back0_0_3_Sd_Py + ch_Back0_0_3_Sd_Dy
                    If ch_Back0_0_3_Sd_Py >= Screen_Height Then ch_Back0_0_3_Sd_Py = 0
                End If
            End If
            If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 7 Or m_Back_No = 8 Or m_Back_No = 9 Or m_Back_No = 10 Then
                If m_GameTime >= 2501 And m_GameTime <= 4100 Then
                    ch_Back0_0_3_Dx = 0
                    ch_Back0_0_3_Dy = CInt(8 + m_Back_Speed_Level + 0.02 * (m_GameTime - 2501))
                    If m_Back_No >= 50 And m_Back_No <= 70 Then
                        ch_Back0_0_3_Px = 0
                    Else
                        ch_Back0_0_3_Px = 0
                    End If
                    ch_Back0_0_3_Py = ch_Back0_0_3_Py + ch_Back0_0_3_Dy
                    If ch_Back0_0_3_Py >= Screen_Height Then ch_Back0_0_3_Py = 0
                Else
                    ch_Back0_0_3_Dx = 0
                    ch_Back0_0_3_Dy = 8 + m_Back_Speed_Level
                    If m_Back_No >= 50 And m_Back_No <= 70 Then
                        ch_Back0_0_3_Px = 0
                    Else
                        ch_Back0_0_3_Px = 0
                    End If
                    ch_Back0_0_3_Py = ch_Back0_0_3_Py + ch_Back0_0_3_Dy
                    If ch_Back0_0_3_Py >= Screen_Height Then ch_Back0_0_3_Py = 0
                End If
            End If
            ' The filter layer moves only when m_Filter_On is exactly 1. It uses a fixed 20 px per
            ' tick plus the same ramp and ignores m_Back_Speed_Level.
            If m_Filter_On = 1 Then
                If m_GameTime >= 2501 And m_GameTime <= 4100 Then
                    ch_Back0_0_9_Dx = 0
                    ch_Back0_0_9_Dy = CInt(20 + 0.02 * (m_GameTime - 2501))
                    If m_Back_No >= 1 Or m_Back_No = 40 Then ch_Back0_0_9_Px = 0
                    If m_Back_No = 20 Or m_Back_No = 30 Or m_Back_No = 50 Or m_Back_No = 60 Or m_Back_No = 70 Then ch_Back0_0_9_Px = 0
                    ch_Back0_0_9_Py = ch_Back0_0_9_Py + ch_Back0_0_9_Dy
                    If ch_Back0_0_9_Py >= Screen_Height Then ch_Back0_0_9_Py = 0
                Else
                    ch_Back0_0_9_Dx = 0
                    ch_Back0_0_9_Dy = 20
                    If m_Back_No >= 1 Or m_Back_No = 40 Then ch_Back0_0_9_Px = 0
                    If m_Back_No = 20 Or m_Back_No = 30 Or m_Back_No = 50 Or m_Back_No = 60 Or m_Back_No = 70 Then ch_Back0_0_9_Px = 0
                    ch_Back0_0_9_Py = ch_Back0_0_9_Py + ch_Back0_0_9_Dy
                    If ch_Back0_0_9_Py >= Screen_Height Then ch_Back0_0_9_Py = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' When Active is 1, tick 201 places the ship below the screen and ticks 202–290 lift it 9 px
    ''' per tick. From tick 291 it moves by whatever Dx and Dy hold. For m_Back_No outside 1–10,
    ''' tick 201 does not reposition it.
    ''' </summary>
    Sub MoveJiki1_1()
        If ch_Jiki1_1_Active = 1 Then
            If m_GameTime = 201 Then
                If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                    ' Centers a 50-px-wide ship. The right clamp below uses the same Screen_Width - 50.
                    ' For example, if Screen_Width were 270, Px would be 110.
                    ch_Jiki1_1_Px = CInt((Screen_Width - 50) / 2)
                    ' Starting 800 px below the bottom keeps the ship out of view until the entry
                    ' clamp further down takes over on tick 221.
                    ch_Jiki1_1_Py = Screen_Height + 800
                End If
                If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                    ch_Jiki1_1_Px = CInt((Screen_Width - 50) / 2)
                    ch_Jiki1_1_Py = Screen_Height + 800
                End If
            End If
            ' Traced with Screen_Height 800: Py falls from H+800 to H+629 by tick 220. Tick 221
            ' moves it to H+620, where it is clamped to H+320. The next 69 steps of 9 end at H−301
            ' = 499 on tick 290, which is below the 360 limit. If Screen_Height is under 661, the
            ' ship stops at 360 instead.
            If m_GameTime >= 202 And m_GameTime <= 290 Then
                ch_Jiki1_1_Dx = 0
                If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                    ch_Jiki1_1_Dy = -9
                End If
                If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                    ch_Jiki1_1_Dy = -9
                End If
                ch_Jiki1_1_Px = ch_Jiki1_1_Px + ch_Jiki1_1_Dx
                ch_Jiki1_1_Py = ch_Jiki1_1_Py + ch_Jiki1_1_Dy
            End If
            ' Dy is zeroed after this tick's move, so movement from tick 291 starts from rest
            ' unless something else sets Dx or Dy.
            If m_GameTime = 290 Then
                ch_Jiki1_1_Dy = 0
            End If
        End If
        ' This sits outside the Active check, so Dy is forced to −15 on ticks 3901–4000 whatever
        ' the ship's state. The 360 limit ends at tick 3900, so within this method the ship climbs
        ' up to 1500 px over those 100 ticks.
        If m_GameTime >= 3901 And m_GameTime <= 4000 Then
            ch_Jiki1_1_Dy = -15
        End If
        ' Steady movement needs m_Back_No of 1 or more; otherwise the ship moves only on ticks
        ' 202–290, and only while Active is 1.
        If m_Back_No >= 1 Then
            If m_GameTime >= 291 Then
                ch_Jiki1_1_Px = ch_Jiki1_1_Px + ch_Jiki1_1_Dx
                ch_Jiki1_1_Py = ch_Jiki1_1_Py + ch_Jiki1_1_Dy
            End If
        End If
        ' Four countdown timers each lose one per tick and stop at 0, so a timer set to n reaches
        ' 0 after n ticks.
        ch_Jiki1_1_Sx1_1 = ch_Jiki1_1_Sx1_1 - 1
        If ch_Jiki1_1_Sx1_1 <= 0 Then ch_Jiki1_1_Sx1_1 = 0
        ch_Jiki1_1_Sy1_1 = ch_Jiki1_1_Sy1_1 - 1
        If ch_Jiki1_1_Sy1_1 <= 0 Then ch_Jiki1_1_Sy1_1 = 0
        ch_Jiki1_1_Sx1_2 = ch_Jiki1_1_Sx1_2 - 1
        If ch_Jiki1_1_Sx1_2 <= 0 Then ch_Jiki1_1_Sx1_2 = 0
        ch_Jiki1_1_Sy1_2 = ch_Jiki1_1_Sy1_2 - 1
        If ch_Jiki1_1_Sy1_2 <= 0 Then ch_Jiki1_1_Sy1_2 = 0
        ' Clamps start on tick 221. Px stays within 0 to Screen_Width − 50, keeping the 50-px ship
        ' on screen. Py cannot go above 360 on ticks 221–3900 and, from tick 291, cannot go below
        ' Screen_Height − 60.
        If m_GameTime >= 221 Then
            If ch_Jiki1_1_Px <= 0 Then ch_Jiki1_1_Px = 0
            If ch_Jiki1_1_Px >= Screen_Width - 50 Then ch_Jiki1_1_Px = Screen_Width - 50
            If m_GameTime >= 221 And m_GameTime <= 3900 Then
                If ch_Jiki1_1_Py <= 360 Then ch_Jiki1_1_Py = 360
            End If
            If m_GameTime >= 0 And m_GameTime <= 290 Then
                ' During the entry, this clamp pulls the ship up from Screen_Height + 800 to at most Screen_Height +
                ' 320 on tick 221. That is the first tick the clamps run, so the visible climb
                ' starts from there.
                If ch_Jiki1_1_Py >= Screen_Height + 320 Then ch_Jiki1_1_Py = Screen_Height + 320
            End If
            If m_GameTime >= 291 Then
                If ch_Jiki1_1_Py >= Screen_Height - 60 Then ch_Jiki1_1_Py = Screen_Height - 60
            End If
        End If
        ' BkfCt1_1 cycles 1 to 20 and drives BkfCnt1_1 as a triangle wave: +1 on counts 1–10 and
        ' −1 on 11–20. BkfCnt1_1 therefore rises by 10 and returns to its start every 20 ticks. A
        ' negative count is never raised here, so the cycle stays halted. A count above 20 is set
        ' to 0 by the last line.
        If ch_Jiki1_1_BkfCt1_1 >= 0 And ch_Jiki1_1_BkfCt1_1 <= 20 Then
            ch_Jiki1_1_BkfCt1_1 = ch_Jiki1_1_BkfCt1_1 + 1
        End If
        If ch_Jiki1_1_BkfCt1_1 >= 1 And ch_Jiki1_1_BkfCt1_1 <= 10 Then
            ch_Jiki1_1_BkfCnt1_1 = ch_Jiki1_1_BkfCnt1_1 + 1
        End If
        If ch_Jiki1_1_BkfCt1_1 >= 11 And ch_Jiki1_1_BkfCt1_1 <= 20 Then
            ch_Jiki1_1_BkfCnt1_1 = ch_Jiki1_1_BkfCnt1_1 - 1
        End If
        If ch_Jiki1_1_BkfCt1_1 >= 20 Then ch_Jiki1_1_BkfCt1_1 = 0
    End Sub

    ''' <summary>
    ''' Each slot from 0 to MAX inclusive is parked off screen at (−2550, −3550) and marked
    ''' inactive, so the arrays need MAX + 1 elements.
    ''' </summary>
    Public Sub InitJiki1_1_Bakuhatuen1_1_0()
        Dim i As Integer
        For i = 0 To ch_Jiki1_1_Bakuhatuen1_1_0_MAX
            ch_Jiki1_1_Bakuhatuen1_1_0_x(i) = -2550
            ch_Jiki1_1_Bakuhatuen1_1_0_y(i) = -3550
            ch_Jiki1_1_Bakuhatuen1_1_0_dx(i) = 0
            ch_Jiki1_1_Bakuhatuen1_1_0_dy(i) = 0
            ch_Jiki1_1_Bakuhatuen1_1_0_active(i) = 0
        Next i
        ch_Jiki1_1_Bakuhatuen1_1_0_cnt = 0
    End Sub

    Sub MoveJiki1_1_Bakuhatuen1_1_0()
        Dim j As Integer
        ' A new Random is created on each call, and the same r supplies both the spawn velocities
        ' and the per-tick jitter.
        Dim r As New Random()
        For j = 0 To ch_Jiki1_1_Bakuhatuen1_1_0_MAX
            ' While BonBon_Cnt is 1–40 and Active is 2 or more, every free slot respawns each
            ' tick, so the burst keeps refilling for as long as both hold.
            If ch_Jiki1_1_BonBon_Cnt >= 1 And ch_Jiki1_1_BonBon_Cnt <= 40 Then
                If ch_Jiki1_1_Bakuhatuen1_1_0_active(j) = 0 And ch_Jiki1_1_Active >= 2 Then
                    ' The spawn point is 25 px right of and 30 px below the ship's top-left; 25 is
                    ' half the 50-px width the clamps use.
                    ch_Jiki1_1_Bakuhatuen1_1_0_x(j) = ch_Jiki1_1_Px + 25
                    ch_Jiki1_1_Bakuhatuen1_1_0_y(j) = ch_Jiki1_1_Py + 30
                    ' Each Next(0, 84) returns 0–83, so the difference spans −83 to 83. The −8
                    ' shifts it to −91 to 75, averaging −8, so particles lean up and left.
                    ch_Jiki1_1_Bakuhatuen1_1_0_dx(j) = r.Next(0, 84) - r.Next(0, 84) - 8
                    ch_Jiki1_1_Bakuhatuen1_1_0_dy(j) = r.Next(0, 84) - r.Next(0, 84) - 8
                    ch_Jiki1_1_Bakuhatuen1_1_0_active(j) = 1
                End If
            End If
            If ch_Jiki1_1_Bakuhatuen1_1_0_active(j) = 1 Then
                ' Each axis gets jitter of −19 to 19 every tick on top of the stored velocity. A
                ' particle spawned this tick also moves this tick.
                ch_Jiki1_1_Bakuhatuen1_1_0_x(j) = ch_Jiki1_1_Bakuhatuen1_1_0_x(j) + (ch_Jiki1_1_Bakuhatuen1_1_0_dx(j) + r.Next(0, 20) - r.Next(0, 20))
                ch_Jiki1_1_Bakuhatuen1_1_0_y(j) = ch_Jiki1_1_Bakuhatuen1_1_0_y(j) + (ch_Jiki1_1_Bakuhatuen1_1_0_dy(j) + r.Next(0, 20) - r.Next(0, 20))
                '初めだけ
                If ch_Jiki1_1_Bakuhatuen1_1_0_dx(j) = 0 Then ch_Jiki1_1_Bakuhatuen1_1_0_dx(j) = 20
                ' The stored velocity is changed after spawn only here, on a zero axis, and only
                ' after that axis has already moved once with zero.
                If ch_Jiki1_1_Bakuhatuen1_1_0_dy(j) = 0 Then ch_Jiki1_1_Bakuhatuen1_1_0_dy(j) = -20
                ' A particle retires once any coordinate is 100 px or more past a screen edge. The
                ' spawn test for this slot already ran earlier in the loop, so it can respawn on
                ' the next call but not this one.
                If ch_Jiki1_1_Bakuhatuen1_1_0_x(j) <= -100 Or ch_Jiki1_1_Bakuhatuen1_1_0_x(j) >= Screen_Width + 100 Or ch_Jiki1_1_Bakuhatuen1_1_0_y(j) <= -100 Or ch_Jiki1_1_Bakuhatuen1_1_0_y(j) >= Screen_Height + 100 Then
                    ch_Jiki1_1_Bakuhatuen1_1_0_x(j) = -2550
                    ch_Jiki1_1_Bakuhatuen1_1_0_y(j) = -3550
                    ch_Jiki1_1_Bakuhatuen1_1_0_active(j) = 0
                End If
            End If
        Next j
    End Sub

    ''' <summary>
    ''' Clears slots 0–3 and, for each slot, its Stb row over enemies 0 to ch_Teki1_1_MAX inclusive.
    ''' Stb therefore needs bounds of at least (3, ch_Teki1_1_MAX).
    ''' </summary>
    Public Sub InitJiki1_1Shot1_1_3Wt1_1()
        Dim i As Integer
        For i = 0 To 3
            ch_Jiki1_1_Shot1_1_3Wt1_1_Px(i) = -5550
            ch_Jiki1_1_Shot1_1_3Wt1_1_Py(i) = -5550
            ch_Jiki1_1_Shot1_1_3Wt1_1_Dx(i) = 0
            ch_Jiki1_1_Shot1_1_3Wt1_1_Dy(i) = 0
            ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(i) = 0
            ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(i) = 0
            ch_Jiki1_1_Shot1_1_3Wt1_1_Szt(i) = 0
            ch_Jiki1_1_Shot1_1_3Wt1_1_Sz(i) = 0
            ch_Jiki1_1_Shot1_1_3Wt1_1_Active(i) = 0
            ch_Jiki1_1_Shot1_1_3Wt1_1_Acnt(i) = 0
            ch_Jiki1_1_Shot1_1_3Wt1_1_Stf(i) = 0
            Dim j As Integer
            For j = 0 To ch_Teki1_1_MAX
                ch_Jiki1_1_Shot1_1_3Wt1_1_Stb(i, j) = 0
            Next j
        Next i
        ' Py_Ft and Py_St are shared by all slots rather than held per slot, and are reset only
        ' here.
        ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft = 0
        ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St = 0
    End Sub
    ''' <summary>
    ''' Kazu1 must be 0 to 3, matching the slots that the Init method resets. Any other value throws
    ''' IndexOutOfRangeException. The slot is overwritten even if its shot is still active.
    ''' </summary>
    Private Sub PutJiki1_1Shot1_1_3Wt1_1(ByVal Kazu1 As Integer)
        ' The shot starts 10 px right of and 10 px below the ship's top-left corner.
        ch_Jiki1_1_Shot1_1_3Wt1_1_Px(Kazu1) = ch_Jiki1_1_Px + 10
        ch_Jiki1_1_Shot1_1_3Wt1_1_Py(Kazu1) = ch_Jiki1_1_Py + 10
        ch_Jiki1_1_Shot1_1_3Wt1_1_Dx(Kazu1) = 0
        ch_Jiki1_1_Shot1_1_3Wt1_1_Dy(Kazu1) = 0
        ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(Kazu1) = 0
        ' This is three quarters of a full turn: 3π/2, about 4.712 radians. VB's / operator makes
        ' this a Double expression.
        ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(Kazu1) = 3 / 4 * (2 * Math.PI)
        ' Stb is not cleared here, only in the Init method, so per-enemy entries from the slot's
        ' previous shot remain until Init runs.
        ch_Jiki1_1_Shot1_1_3Wt1_1_Stf(Kazu1) = 1
        ch_Jiki1_1_Shot1_1_3Wt1_1_Acnt(Kazu1) = 0
        ch_Jiki1_1_Shot1_1_3Wt1_1_Szt(Kazu1) = 0
        ch_Jiki1_1_Shot1_1_3Wt1_1_Sz(Kazu1) = 0
        ch_Jiki1_1_Shot1_1_3Wt1_1_Active(Kazu1) = 1
    End Sub

End Class
