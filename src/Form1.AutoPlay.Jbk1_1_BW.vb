' Moves one player craft along scripted autopilot paths. It also runs an attachment that rides
' with that craft, and pools of curving shots fired from the attachment; each call advances one
' frame against the shared game clock m_GameTime. AutoPlay_Jiki1_1 shifts ch_Jiki1_1_Px/Py by a
' looping pattern chosen by m_AutoPlay_On and then clamps them. MoveJbk1_1 places ch_Jbk1_1_Px/Py
' relative to those coordinates, so it sees the craft's new position only when it is called after
' AutoPlay_Jiki1_1 in the same frame. The Put routines read the attachment position and
' ch_Jbk1_1_Rt1_3 to spawn a shot into a 36-slot pool, and SetJbk1_1_BW_Val0_0_0 times those
' spawns from a frame counter. MoveJbk1_1_BW_Val0_0_0 turns, moves and recycles the live shots of
' the first pool, and sets ch_Jiki1_1_BonBon when one of them touches the craft; the Init routines
' park every slot off screen with its active flag at 0 so that Put treats it as free.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '----自機の移動（自動運転、プレイヤー用）----------------------------------------------------------------------------------------
    Public Sub AutoPlay_Jiki1_1()
        ' One frame of autopilot, with all modes sharing the counter AutoPlay_Jiki1_1_Cmt. Mode 1
        ' loops over 121 frames: it moves right 6 px per frame for frames 10–30 (21 frames, +126),
        ' then left, left and right for 20 frames each (−120, −120, +120), so each loop drifts +6
        ' px before clamping.
        If m_AutoPlay_On = 1 Then
            ' Game time 240 restarts the pattern from its first step wherever the counter was, so
            ' the path starts on the same frame every run.
            If m_GameTime = 240 Then
                AutoPlay_Jiki1_1_Cmt = 0
            End If
            AutoPlay_Jiki1_1_Cmt += 1
            If AutoPlay_Jiki1_1_Cmt >= 10 And AutoPlay_Jiki1_1_Cmt <= 30 Then
                ch_Jiki1_1_Px += 6
            End If
            If AutoPlay_Jiki1_1_Cmt >= 41 And AutoPlay_Jiki1_1_Cmt <= 60 Then
                ch_Jiki1_1_Px -= 6
            End If
            If AutoPlay_Jiki1_1_Cmt >= 71 And AutoPlay_Jiki1_1_Cmt <= 90 Then
                ch_Jiki1_1_Px -= 6
            End If
            If AutoPlay_Jiki1_1_Cmt >= 101 And AutoPlay_Jiki1_1_Cmt <= 120 Then
                ch_Jiki1_1_Px += 6
            End If
            ' The counter resets to 0 on the frame it reaches 121, so the next call counts 1 and
            ' frames 1–9 and the gaps between runs act as pauses.
            If AutoPlay_Jiki1_1_Cmt >= 121 Then
                AutoPlay_Jiki1_1_Cmt = 0
            End If
        End If
        ' Mode 2 repeats mode 1's four horizontal runs and adds four 20-frame diagonal runs of 6
        ' px on both axes (up-left, down-right, up-right, down-left, with y decreasing upward).
        ' The diagonals cancel out, and the loop is 241 frames.
        If m_AutoPlay_On = 2 Then
            If m_GameTime = 240 Then
                AutoPlay_Jiki1_1_Cmt = 0
            End If
            AutoPlay_Jiki1_1_Cmt += 1
            If AutoPlay_Jiki1_1_Cmt >= 10 And AutoPlay_Jiki1_1_Cmt <= 30 Then
                ch_Jiki1_1_Px += 6
            End If
            If AutoPlay_Jiki1_1_Cmt >= 41 And AutoPlay_Jiki1_1_Cmt <= 60 Then
                ch_Jiki1_1_Px -= 6
            End If
            If AutoPlay_Jiki1_1_Cmt >= 71 And AutoPlay_Jiki1_1_Cmt <= 90 Then
                ch_Jiki1_1_Px -= 6
            End If
            If AutoPlay_Jiki1_1_Cmt >= 101 And AutoPlay_Jiki1_1_Cmt <= 120 Then
                ch_Jiki1_1_Px += 6
            End If
            If AutoPlay_Jiki1_1_Cmt >= 131 And AutoPlay_Jiki1_1_Cmt <= 150 Then
                ch_Jiki1_1_Px -= 6
                ch_Jiki1_1_Py -= 6
            End If
            If AutoPlay_Jiki1_1_Cmt >= 161 And AutoPlay_Jiki1_1_Cmt <= 180 Then
                ch_Jiki1_1_Px += 6
                ch_Jiki1_1_Py += 6
            End If
            If AutoPlay_Jiki1_1_Cmt >= 191 And AutoPlay_Jiki1_1_Cmt <= 210 Then
                ch_Jiki1_1_Px += 6
                ch_Jiki1_1_Py -= 6
            End If
            If AutoPlay_Jiki1_1_Cmt >= 221 And AutoPlay_Jiki1_1_Cmt <= 240 Then
                ch_Jiki1_1_Px -= 6
                ch_Jiki1_1_Py += 6
            End If
            If AutoPlay_Jiki1_1_Cmt >= 241 Then
                AutoPlay_Jiki1_1_Cmt = 0
            End If
        End If
        ' Mode 3 repeats mode 2's runs, adds three loops after them, and restarts after 388
        ' frames.
        If m_AutoPlay_On = 3 Then
            If m_GameTime = 240 Then
                AutoPlay_Jiki1_1_Cmt = 0
            End If
            AutoPlay_Jiki1_1_Cmt += 1
            If AutoPlay_Jiki1_1_Cmt >= 10 And AutoPlay_Jiki1_1_Cmt <= 30 Then
                ch_Jiki1_1_Px += 6
            End If
            If AutoPlay_Jiki1_1_Cmt >= 41 And AutoPlay_Jiki1_1_Cmt <= 60 Then
                ch_Jiki1_1_Px -= 6
            End If
            If AutoPlay_Jiki1_1_Cmt >= 71 And AutoPlay_Jiki1_1_Cmt <= 90 Then
                ch_Jiki1_1_Px -= 6
            End If
            If AutoPlay_Jiki1_1_Cmt >= 101 And AutoPlay_Jiki1_1_Cmt <= 120 Then
                ch_Jiki1_1_Px += 6
            End If
            If AutoPlay_Jiki1_1_Cmt >= 131 And AutoPlay_Jiki1_1_Cmt <= 150 Then
                ch_Jiki1_1_Px -= 6
                ch_Jiki1_1_Py -= 6
            End If
            If AutoPlay_Jiki1_1_Cmt >= 161 And AutoPlay_Jiki1_1_Cmt <= 180 Then
                ch_Jiki1_1_Px += 6
                ch_Jiki1_1_Py += 6
            End If
            If AutoPlay_Jiki1_1_Cmt >= 191 And AutoPlay_Jiki1_1_Cmt <= 210 Then
                ch_Jiki1_1_Px += 6
                ch_Jiki1_1_Py -= 6
            End If
            If AutoPlay_Jiki1_1_Cmt >= 221 And AutoPlay_Jiki1_1_Cmt <= 240 Then
                ch_Jiki1_1_Px -= 6
                ch_Jiki1_1_Py += 6
            End If
            ' Over frames 251–287 the step angle sweeps from 0° to 360° in 10° steps, 37 steps of
            ' 8 px each, which traces a loop about 288 px around. Both end steps point along +x,
            ' so the craft finishes about 8 px right of where the loop began.
            If AutoPlay_Jiki1_1_Cmt >= 251 And AutoPlay_Jiki1_1_Cmt <= 287 Then
                ch_Jiki1_1_Px += 8 * Math.Cos(10 * (AutoPlay_Jiki1_1_Cmt - 251) * Math.PI / 180)
                ch_Jiki1_1_Py += 8 * Math.Sin(10 * (AutoPlay_Jiki1_1_Cmt - 251) * Math.PI / 180)
            End If
            ' Cosine is even and the sine term here is negated twice, so each step equals the step
            ' at the same offset in the loop above, and the same 8 px loop is traced again.
            If AutoPlay_Jiki1_1_Cmt >= 301 And AutoPlay_Jiki1_1_Cmt <= 337 Then
                ch_Jiki1_1_Px += 8 * Math.Cos(-10 * (AutoPlay_Jiki1_1_Cmt - 301) * Math.PI / 180)
                ch_Jiki1_1_Py += -8 * Math.Sin(-10 * (AutoPlay_Jiki1_1_Cmt - 301) * Math.PI / 180)
            End If
            ' This loop uses 10 px steps starting at 180°, so its first step is −10 in x. It
            ' covers about 360 px of path and ends about 10 px left of its start.
            If AutoPlay_Jiki1_1_Cmt >= 351 And AutoPlay_Jiki1_1_Cmt <= 387 Then
                ch_Jiki1_1_Px += 10 * Math.Cos(Math.PI + 10 * (AutoPlay_Jiki1_1_Cmt - 351) * Math.PI / 180)
                ch_Jiki1_1_Py += 10 * Math.Sin(Math.PI + 10 * (AutoPlay_Jiki1_1_Cmt - 351) * Math.PI / 180)
            End If
            ' After frame 388 the counter returns to 0, so the pattern restarts with the pause
            ' before the first horizontal run.
            If AutoPlay_Jiki1_1_Cmt >= 388 Then
                AutoPlay_Jiki1_1_Cmt = 0
            End If
        End If
        ' The clamps apply to any autopilot mode from 1 to 9 but only from game time 221, so
        ' earlier frames can place the craft anywhere, including off screen.
        If m_AutoPlay_On >= 1 And m_AutoPlay_On <= 9 Then
            If m_GameTime >= 221 Then
                If ch_Jiki1_1_Px < 0 Then
                    ch_Jiki1_1_Px = 0
                End If
                ' The right limit Screen_Width - 50 keeps the whole 50-pixel-wide region of the craft
                ' inside the area.
                If ch_Jiki1_1_Px >= Screen_Width - 50 Then
                    ch_Jiki1_1_Px = Screen_Width - 50
                End If
                ' The top limit of 260 holds only for game times 221–3900; outside that window the
                ' craft may rise above it.
                If m_GameTime >= 221 And m_GameTime <= 3900 Then
                    If ch_Jiki1_1_Py <= 260 Then
                        ch_Jiki1_1_Py = 260
                    End If
                End If
                ' Up to game time 290 the lower limit is Screen_Height + 320, so the craft can still be
                ' below the screen during its entry. After that it is held at Screen_Height - 60.
                If m_GameTime >= 0 And m_GameTime <= 290 Then
                    If ch_Jiki1_1_Py >= Screen_Height + 320 Then
                        ch_Jiki1_1_Py = Screen_Height + 320
                    End If
                End If
                If m_GameTime >= 291 Then
                    If ch_Jiki1_1_Py >= Screen_Height - 60 Then
                        ch_Jiki1_1_Py = Screen_Height - 60
                    End If
                End If
            End If
        End If
    End Sub
    '==================================================================================================================================================
    '==================================================================================================================================================
    '攻撃（ヘッド）バルカン１（両方撃ち）による射撃------------------------------------------------------------------------------
    Public Sub InitJbk1_1()
        ' Parks the attachment far outside any screen at (−2550, −3550) with active 0, so
        ' MoveJbk1_1's follow branches skip it until game time 201. Rt1_1 starts at 70, but
        ' MoveJbk1_1 overwrites it with −40 during game times 0–290 on its listed backgrounds.
        ch_Jbk1_1_Px = -2550
        ch_Jbk1_1_Py = -3550
        ch_Jbk1_1_Dx = 0
        ch_Jbk1_1_Dy = 0
        ch_Jbk1_1_Rt1_1 = 70
        ch_Jbk1_1_Rt1_2 = 0
        ch_Jbk1_1_Rt1_3 = 0
        ch_Jbk1_1_Rt1_4 = 0
        ' These two counters feed the 20-frame oscillation at the end of MoveJbk1_1.
        ch_Jbk1_1_BkfCt1_1 = 0
        ch_Jbk1_1_BkfCnt1_1 = 0
        ch_Jbk1_1_Active = 0
    End Sub
    ''' <summary>
    ''' Per-frame script for the attachment, keyed to m_GameTime; it acts only on backgrounds 1, 3,
    ''' 5, 7, 9 and 10, and on any other background the call changes nothing. While its active flag
    ''' is 1 it is pinned 10 px right of and 15 px below the craft, with timed departures and
    ''' returns.
    ''' </summary>
    Public Sub MoveJbk1_1()
        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then
            ' Rt1_1–Rt1_4 are rewritten on every frame from game time 0 to 290, so values set
            ' earlier, such as Init's 70, do not survive that window.
            If m_GameTime >= 0 And m_GameTime <= 290 Then
                ch_Jbk1_1_Rt1_1 = -40
                ch_Jbk1_1_Rt1_2 = 0
                ch_Jbk1_1_Rt1_3 = 0
                ch_Jbk1_1_Rt1_4 = 0
            End If
            ' At 201 the attachment is switched on and snapped to the craft; the branches after it
            ' move it only while the flag is 1.
            If m_GameTime = 201 Then
                ch_Jbk1_1_Active = 1
                ch_Jbk1_1_Px = ch_Jiki1_1_Px + 10
                ch_Jbk1_1_Py = ch_Jiki1_1_Py + 15
            End If
            ' From 202 to 500 it follows the craft every frame at the fixed (10, 15) offset.
            If m_GameTime >= 202 And m_GameTime <= 500 Then
                If ch_Jbk1_1_Active = 1 Then
                    ch_Jbk1_1_Px = ch_Jiki1_1_Px + 10
                    ch_Jbk1_1_Py = ch_Jiki1_1_Py + 15
                End If
            End If
            ' From 501 to 700 it slides down 4 px per frame relative to the craft: at 600 it is 15
            ' + 4 × 99 = 411 px below, and at 700 it is 811 px below.
            If m_GameTime >= 501 And m_GameTime <= 700 Then
                If ch_Jbk1_1_Active = 1 Then
                    ch_Jbk1_1_Px = ch_Jiki1_1_Px + 10
                    ch_Jbk1_1_Py = ch_Jiki1_1_Py + 15 + 4 * (m_GameTime - 501)
                End If
            End If
            ' At 701 it is parked back at the Init coordinates and flagged 2, a value no follow
            ' branch accepts, so it stays parked until game time 2800.
            If m_GameTime = 701 Then
                ch_Jbk1_1_Px = -2550
                ch_Jbk1_1_Py = -3550
                ch_Jbk1_1_Active = 2
            End If

            ' At 2800 the rotation values are reset and the attachment is re-enabled; the block
            ' below, on the same frame, places it 1015 px below the craft.
            If m_GameTime = 2800 Then
                ch_Jbk1_1_Rt1_1 = -40
                ch_Jbk1_1_Rt1_2 = 0
                ch_Jbk1_1_Rt1_3 = 0
                ch_Jbk1_1_Rt1_4 = 0
                ch_Jbk1_1_Active = 1
            End If
            If m_GameTime = 2800 Then
                ch_Jbk1_1_Active = 1
                If ch_Jbk1_1_Active = 1 Then
                    ch_Jbk1_1_Px = ch_Jiki1_1_Px + 10
                    ch_Jbk1_1_Py = ch_Jiki1_1_Py + 15 + 1000
                End If
            End If
            ' From 2801 to 2900 it rises 10 px per frame, from an offset of 1015 at 2801 to 25 at
            ' 2900; at 2901 the next branch snaps it to the usual 15.
            If m_GameTime >= 2801 And m_GameTime <= 2900 Then
                If ch_Jbk1_1_Active = 1 Then
                    ch_Jbk1_1_Px = ch_Jiki1_1_Px + 10
                    ch_Jbk1_1_Py = ch_Jiki1_1_Py + 15 + 1000 - 10 * (m_GameTime - 2801)
                End If
            End If
            ' The 2901–3900 and 3901–4000 windows keep the same offset; after 4000 nothing
            ' repositions it, so it stays where it was last placed while the craft moves on.
            If m_GameTime >= 2901 And m_GameTime <= 3900 Then
                If ch_Jbk1_1_Active = 1 Then
                    ch_Jbk1_1_Px = ch_Jiki1_1_Px + 10
                    ch_Jbk1_1_Py = ch_Jiki1_1_Py + 15
                End If
            End If
            If m_GameTime >= 3901 And m_GameTime <= 4000 Then
                If ch_Jbk1_1_Active = 1 Then
                    ch_Jbk1_1_Px = ch_Jiki1_1_Px + 10
                    ch_Jbk1_1_Py = ch_Jiki1_1_Py + 15
                End If
            End If

            ' While active, BkfCt1_1 counts 1 to 20 and BkfCnt1_1 rises by 1 for ten frames and
            ' falls by 1 for ten. This makes a triangle wave of height 10 that returns to its
            ' start value every 20 frames; at 20 the decrement runs before the reset to 0.
            If ch_Jbk1_1_Active = 1 Then
                If ch_Jbk1_1_BkfCt1_1 >= 0 And ch_Jbk1_1_BkfCt1_1 <= 20 Then
                    ch_Jbk1_1_BkfCt1_1 += 1
                End If
                If ch_Jbk1_1_BkfCt1_1 >= 1 And ch_Jbk1_1_BkfCt1_1 <= 10 Then
                    ch_Jbk1_1_BkfCnt1_1 += 1
                End If
                If ch_Jbk1_1_BkfCt1_1 >= 11 And ch_Jbk1_1_BkfCt1_1 <= 20 Then
                    ch_Jbk1_1_BkfCnt1_1 -= 1
                End If
                If ch_Jbk1_1_BkfCt1_1 >= 20 Then
                    ch_Jbk1_1_BkfCt1_1 = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets all 36 slots of the first shot pool. Each slot is parked far past the right edge at
    ''' mid-height, with zero speed and active 0 so Put can use it, and the spawn counter restarts
    ''' at 0.
    ''' </summary>
    Public Sub InitJbk1_1_BW_Val0_0_0()
        Dim Kazu1 As Integer
        For Kazu1 = 0 To 35
            ch_Jbk1_1_BW_Val0_0_0_x(Kazu1) = Screen_Width + 2550
            ch_Jbk1_1_BW_Val0_0_0_y(Kazu1) = (Screen_Height - 10) / 2
            ch_Jbk1_1_BW_Val0_0_0_dx(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_0_dy(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_0_dr(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_0_drt(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_0_acnt(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_0_stf(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_0_bonbon(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_0_active(Kazu1) = 0
        Next Kazu1
        ch_Jbk1_1_BW_Val0_0_0_cnt = 0
    End Sub
    ''' <summary>
    ''' Spawns a shot into slot Kazu1 only if that slot is free (active 0); a request for a slot
    ''' still in flight is dropped.
    ''' </summary>
    Public Sub PutJbk1_1_BW_Val0_0_0(ByVal Kazu1 As Integer)
        If ch_Jbk1_1_BW_Val0_0_0_active(Kazu1) = 0 Then
            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then
                ' The spawn point is x = Px − 160 − 2·Rt1_3 and y = Py + 125 + 2·Rt1_3, so an
                ' attachment at (400, 300) with Rt1_3 at 0 spawns at (240, 425). On other
                ' backgrounds x and y are not set and keep their parked or last values.
                ch_Jbk1_1_BW_Val0_0_0_x(Kazu1) = ch_Jbk1_1_Px - 75 - 65 - 40 - 2 * ch_Jbk1_1_Rt1_3 + 20
                ch_Jbk1_1_BW_Val0_0_0_y(Kazu1) = ch_Jbk1_1_Py - 75 + 10 + 40 + 2 * ch_Jbk1_1_Rt1_3 + 170 - 20
            End If
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ' The speed is 24 px per frame on each axis, later scaled by the cosine and sine
                ' of the heading.
                ch_Jbk1_1_BW_Val0_0_0_dx(Kazu1) = 4.8 * 5
                ch_Jbk1_1_BW_Val0_0_0_dy(Kazu1) = 4.8 * 5
            End If
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ' The starting heading is 110°, which is 20° past straight down in screen
                ' coordinates where y grows downward, so the shot first leans left.
                ch_Jbk1_1_BW_Val0_0_0_dr(Kazu1) = 110 * Math.PI / 180
            End If

            ' Clearing drt restarts the turning schedule in MoveJbk1_1_BW_Val0_0_0 for the reused
            ' slot.
            ch_Jbk1_1_BW_Val0_0_0_drt(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_0_acnt(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_0_stf(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_0_bonbon(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_0_active(Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Fires the first pool's slots in order, one every 2 calls, while m_Back_No is 1 or more: at
    ''' count 2k slot k − 1 is spawned, so slots 0–35 go out at counts 2 to 72.
    ''' </summary>
    Public Sub SetJbk1_1_BW_Val0_0_0()
        If m_Back_No >= 1 Then
            ch_Jbk1_1_BW_Val0_0_0_cnt += 1
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 1 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(0)
            End If

            If ch_Jbk1_1_BW_Val0_0_0_cnt = 2 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(1)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 3 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(2)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 4 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(3)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 5 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(4)
            End If

            If ch_Jbk1_1_BW_Val0_0_0_cnt = 6 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(5)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 7 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(6)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 8 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(7)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 9 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(8)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 10 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(9)
            End If

            If ch_Jbk1_1_BW_Val0_0_0_cnt = 11 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(10)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 12 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(11)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 13 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(12)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 14 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(13)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 15 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(14)
            End If

            If ch_Jbk1_1_BW_Val0_0_0_cnt = 16 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(15)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 17 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(16)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 18 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(17)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 19 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(18)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 20 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(19)
            End If

            If ch_Jbk1_1_BW_Val0_0_0_cnt = 21 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(20)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 22 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(21)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 23 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(22)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 24 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(23)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 25 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(24)
            End If

            If ch_Jbk1_1_BW_Val0_0_0_cnt = 26 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(25)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 27 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(26)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 28 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(27)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 29 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(28)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 30 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(29)
            End If

            If ch_Jbk1_1_BW_Val0_0_0_cnt = 31 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(30)
            End If
            ' 64 is 32 × 2, the same spacing as the neighbouring checks, so slot 31 follows slot
            ' 30 two counts later.
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 64 Then
                Call PutJbk1_1_BW_Val0_0_0(31)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 33 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(32)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 34 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(33)
            End If
            If ch_Jbk1_1_BW_Val0_0_0_cnt = 35 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(34)
            End If

            If ch_Jbk1_1_BW_Val0_0_0_cnt = 36 * 2 Then
                Call PutJbk1_1_BW_Val0_0_0(35)
            End If
            ' The count resets once it reaches 72 + 10 + 100 = 182, which gives a 182-call cycle:
            ' firing up to count 72, then a pause of 110 counts. Slots still in flight when the
            ' next volley comes are skipped by Put.
            If ch_Jbk1_1_BW_Val0_0_0_cnt >= 36 * 2 + 5 * 2 + 50 * 2 Then
                ch_Jbk1_1_BW_Val0_0_0_cnt = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Steps every live shot of the first pool: it turns the shot, moves it, frees it once it is
    ''' 1000 px or more outside the screen, then tests it against the craft.
    ''' </summary>
    Public Sub MoveJbk1_1_BW_Val0_0_0()
        Dim Kazu1 As Integer
        For Kazu1 = 0 To 35
            If ch_Jbk1_1_BW_Val0_0_0_active(Kazu1) = 1 Then
                ' Turning follows the shot's age drt. Ages 1–10 add 18° each (180° in all), so a
                ' shot spawned at 110° swings to 290°; ages 11–100 add 1° each and end at 380°,
                ' that is 20°. From age 101 on, drt is held at 102, so the heading stops changing.
                ch_Jbk1_1_BW_Val0_0_0_drt(Kazu1) += 1
                If ch_Jbk1_1_BW_Val0_0_0_drt(Kazu1) >= 1 And ch_Jbk1_1_BW_Val0_0_0_drt(Kazu1) <= 10 Then
                    ch_Jbk1_1_BW_Val0_0_0_dr(Kazu1) += 18 * Math.PI / 180
                End If
                If ch_Jbk1_1_BW_Val0_0_0_drt(Kazu1) >= 11 And ch_Jbk1_1_BW_Val0_0_0_drt(Kazu1) <= 100 Then
                    ch_Jbk1_1_BW_Val0_0_0_dr(Kazu1) += 1 * Math.PI / 180
                End If
                If ch_Jbk1_1_BW_Val0_0_0_drt(Kazu1) >= 101 Then
                    ch_Jbk1_1_BW_Val0_0_0_drt(Kazu1) = 101 + 1
                End If

                ' CInt rounds each step to a whole pixel, with ties going to even. At age 1 the
                ' heading is 128°, which gives steps of CInt(24 × −0.616) = −15 in x and CInt(24 ×
                ' 0.788) = 19 in y.
                ch_Jbk1_1_BW_Val0_0_0_x(Kazu1) += CInt(ch_Jbk1_1_BW_Val0_0_0_dx(Kazu1) * Math.Cos(0 + ch_Jbk1_1_BW_Val0_0_0_dr(Kazu1)))
                ch_Jbk1_1_BW_Val0_0_0_y(Kazu1) += CInt(ch_Jbk1_1_BW_Val0_0_0_dy(Kazu1) * Math.Sin(0 + ch_Jbk1_1_BW_Val0_0_0_dr(Kazu1)))

                ' Leaving the screen by 1000 px or more on any side frees the slot and puts it
                ' back at the parked position with zero speed, so Put can use it again.
                If ch_Jbk1_1_BW_Val0_0_0_x(Kazu1) <= -1000 Or ch_Jbk1_1_BW_Val0_0_0_x(Kazu1) >= Screen_Width + 1000 Or ch_Jbk1_1_BW_Val0_0_0_y(Kazu1) <= -1000 Or ch_Jbk1_1_BW_Val0_0_0_y(Kazu1) >= Screen_Height + 1000 Then
                    ch_Jbk1_1_BW_Val0_0_0_x(Kazu1) = Screen_Width + 2550
                    ch_Jbk1_1_BW_Val0_0_0_y(Kazu1) = (Screen_Height - 10) / 2
                    ch_Jbk1_1_BW_Val0_0_0_dx(Kazu1) = 0
                    ch_Jbk1_1_BW_Val0_0_0_dy(Kazu1) = 0
                    ch_Jbk1_1_BW_Val0_0_0_active(Kazu1) = 0
                End If
                If ch_Jbk1_1_BW_Val0_0_0_x(Kazu1) > 0 Then
                    ' The test runs when the craft's active flag is 1 or its BonBon flag is still
                    ' 0.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' A hit needs the shot's point inside a 10 × 30 box from (Px + 20, Py +
                        ' 30) to (Px + 30, Py + 60) of the craft, and it sets ch_Jiki1_1_BonBon to
                        ' 1.
                        If ch_Jbk1_1_BW_Val0_0_0_x(Kazu1) >= ch_Jiki1_1_Px + 20 And ch_Jbk1_1_BW_Val0_0_0_x(Kazu1) <= ch_Jiki1_1_Px + 30 Then
                            If ch_Jbk1_1_BW_Val0_0_0_y(Kazu1) >= ch_Jiki1_1_Py + 30 And ch_Jbk1_1_BW_Val0_0_0_y(Kazu1) <= ch_Jiki1_1_Py + 60 Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next Kazu1
    End Sub
    ''' <summary>
    ''' Resets the second pool the same way as the first: all 36 slots are parked off the right edge
    ''' at mid-height and inactive, and this pool's own spawn counter is set to 0.
    ''' </summary>
    Public Sub InitJbk1_1_BW_Val0_0_1()
        Dim Kazu1 As Integer
        For Kazu1 = 0 To 35
            ch_Jbk1_1_BW_Val0_0_1_x(Kazu1) = Screen_Width + 2550
            ch_Jbk1_1_BW_Val0_0_1_y(Kazu1) = (Screen_Height - 10) / 2
            ch_Jbk1_1_BW_Val0_0_1_dx(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_1_dy(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_1_dr(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_1_drt(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_1_acnt(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_1_stf(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_1_bonbon(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_1_bonbon_cnt(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_1_active(Kazu1) = 0
        Next Kazu1
        ch_Jbk1_1_BW_Val0_0_1_cnt = 0
    End Sub
    ''' <summary>
    ''' Spawns into a free slot of the second pool, mirroring the first pool: the same speed and y,
    ''' but a heading of 70° instead of 110°.
    ''' </summary>
    Public Sub PutJbk1_1_BW_Val0_0_1(ByVal Kazu1 As Integer)
        If ch_Jbk1_1_BW_Val0_0_1_active(Kazu1) = 0 Then
            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Or m_Back_No = 10 Then
                ' The spawn point is x = Px + 180 + 2·Rt1_3 and y = Py + 125 + 2·Rt1_3, so an
                ' attachment at (400, 300) with Rt1_3 at 0 gives (580, 425). That is 340 px right
                ' of the first pool's spawn point, and Rt1_3 shifts both points the same way.
                ch_Jbk1_1_BW_Val0_0_1_x(Kazu1) = ch_Jbk1_1_Px - 75 + 65 + 40 + 2 * ch_Jbk1_1_Rt1_3 + 170 - 20
                ch_Jbk1_1_BW_Val0_0_1_y(Kazu1) = ch_Jbk1_1_Py - 75 + 10 + 40 + 2 * ch_Jbk1_1_Rt1_3 + 170 - 20
            End If
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ch_Jbk1_1_BW_Val0_0_1_dx(Kazu1) = 4.8 * 5
                ch_Jbk1_1_BW_Val0_0_1_dy(Kazu1) = 4.8 * 5
            End If
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ' 70° is 20° on the other side of straight down, so a shot from this pool first
                ' leans right.
                ch_Jbk1_1_BW_Val0_0_1_dr(Kazu1) = 70 * Math.PI / 180
            End If

            ch_Jbk1_1_BW_Val0_0_1_drt(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_1_acnt(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_1_stf(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_1_bonbon(Kazu1) = 0
            ch_Jbk1_1_BW_Val0_0_1_bonbon_cnt(Kazu1) = 0
            ' Setting active to 1 last marks the slot as taken, so later Put calls skip it until
            ' its flag returns to 0.
            ch_Jbk1_1_BW_Val0_0_1_active(Kazu1) = 1
        End If
    End Sub

End Class
