Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This value is also used below as a slot index. It equals (36 * 4) + 16, so the call at cnt =
    ''' 34 hits stream 4, slot 16. Changing it moves that launch.
    ''' </summary>
    ''' <summary>
    ''' Resets all 216 slots (6 streams of 36) to inactive. Every array must already hold at least
    ''' 216 elements, or this loop throws.
    ''' </summary>
    Sub InitTeki1_1_55_V36_BW6_Val0_0_0()
        Dim i As Integer
        ' The bound 215 is written out here, while Put and Set spell the same limit as (36 * 6) -
        ' 1. This loop, the stream ranges in Put and the Set schedule must change together if the
        ' size of 36 per stream or the count of six streams changes.
        For i = 0 To 215
            ' Move parks a retired bullet at this same x and y, so a slot looks the same after
            ' Init as after it leaves the field. Move does nothing with a slot whose active flag
            ' is 0, so a parked slot is not moved or hit-tested until Put launches it again.
            ch_Teki1_1_55_V36_BW6_Val0_0_0_x(i) = Screen_Width + 2550 'X座標
            ' This is floating division, and with Option Strict Off the result is rounded to
            ' Integer on assignment. For example, Screen_Height = 480 gives 235, and Screen_Height = 481 gives
            ' 235.5, which rounds to even: 236.
            ch_Teki1_1_55_V36_BW6_Val0_0_0_y(i) = ((Screen_Height - 10) / 2) 'Y座標
            ' Put writes 24 over both steps on every launch, on any stage. These zeros therefore
            ' never reach Move's stepping, which runs only for active slots.
            ch_Teki1_1_55_V36_BW6_Val0_0_0_dx(i) = 0 'X増分
            ch_Teki1_1_55_V36_BW6_Val0_0_0_dy(i) = 0 'Y増分
            ' Unlike dx and dy, dr is rewritten by Put only on stage 10. A slot launched on
            ' another stage right after Init keeps this 0. Move turns it by 18 degrees before its
            ' first step, so that step adds CInt(24 * Cos(-18°)) = CInt(22.8) = 23 to x and
            ' CInt(24 * Sin(-18°)) = CInt(-7.4) = -7 to y.
            ch_Teki1_1_55_V36_BW6_Val0_0_0_dr(i) = 0 '回転角度
            ' drt is Move's turn counter. Move adds 1 before testing it, so a slot that starts at
            ' 0 counts its first frame as 1 and gets the first 18-degree turn on that frame. Put
            ' clears it again on every launch.
            ch_Teki1_1_55_V36_BW6_Val0_0_0_drt(i) = 0
            ' acnt, stf, bonbon and bonbon_cnt are zeroed both here and in Put. Their starting
            ' value is therefore the same whether Init or a launch set the slot up. Move neither
            ' reads nor writes them.
            ch_Teki1_1_55_V36_BW6_Val0_0_0_acnt(i) = 0 'カウンタ
            ch_Teki1_1_55_V36_BW6_Val0_0_0_stf(i) = 0 'ステータス
            ch_Teki1_1_55_V36_BW6_Val0_0_0_bonbon(i) = 0
            ch_Teki1_1_55_V36_BW6_Val0_0_0_bonbon_cnt(i) = 0 'カウンタ
            ' active is the flag both other routines test. Move advances only slots at 1 and Put
            ' launches only slots at 0, so clearing it here makes every slot launchable again.
            ch_Teki1_1_55_V36_BW6_Val0_0_0_active(i) = 0 'アクティブなら1
        Next
        ' Starts the launch cycle from the beginning, so the next Set call gives cnt = 1.
        ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 0
    End Sub

    ''' <summary>
    ''' Launches slot Kazu1, where stream = Kazu1 \ 36 and position in the stream = Kazu1 Mod 36.
    ''' Kazu1 must be 0 to 215, or the first array access throws.
    ''' </summary>
    Sub PutTeki1_1_55_V36_BW6_Val0_0_0(ByVal Kazu1 As Integer)
        ' An active slot is left untouched. Each slot launches only once until something sets its
        ' active flag back to 0.
        If ch_Teki1_1_55_V36_BW6_Val0_0_0_active(Kazu1) = 0 Then
            ' The start point is taken from object 55 only on stage 10. On other stages, x and y
            ' keep the values already in the arrays.
            If m_Back_No = 10 Then
                ' The six range checks are separate Ifs, not ElseIf. Their ranges, 0-35, 36-71,
                ' 72-107, 108-143, 144-179 and 180-215, do not overlap, so at most one of them
                ' writes x and y. Streams 0 to 2 share one start point and streams 3 to 5 share
                ' another. Within each group only dr tells the streams apart.
                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ' Streams 0 to 2 use x = Px - 50 - 0.5 * Rt1_2 and y = Py - 105 - 8.5 * Rt1_3.
                    ' For example, Px = 500, Py = 300 and Rt1_2 = Rt1_3 = 0 give (450, 195).
                    ch_Teki1_1_55_V36_BW6_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 15 - 60 - 0.5 * ch_Teki1_1_Rt1_2(55) + 25
                    ' y depends only on Py and Rt1_3, and all six streams use the same expression,
                    ' so every stream leaves from the same height. For example, Py = 300 and Rt1_3
                    ' = 2 give 300 - 105 - 17 = 178.
                    ch_Teki1_1_55_V36_BW6_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 45 - 60 - 8.5 * ch_Teki1_1_Rt1_3(55)
                End If
                ' (36 * 2) - 1 is 71, the last slot of stream 1. The start expression is copied
                ' verbatim from stream 0. A change to one copy must be repeated in streams 1 and
                ' 2, or their bullets stop leaving from one spot.
                If Kazu1 >= 36 And Kazu1 <= (36 * 2) - 1 Then
                    ch_Teki1_1_55_V36_BW6_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 15 - 60 - 0.5 * ch_Teki1_1_Rt1_2(55) + 25
                    ch_Teki1_1_55_V36_BW6_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 45 - 60 - 8.5 * ch_Teki1_1_Rt1_3(55)
                End If
                If Kazu1 >= (36 * 2) And Kazu1 <= (36 * 3) - 1 Then
                    ch_Teki1_1_55_V36_BW6_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 15 - 60 - 0.5 * ch_Teki1_1_Rt1_2(55) + 25
                    ch_Teki1_1_55_V36_BW6_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 45 - 60 - 8.5 * ch_Teki1_1_Rt1_3(55)
                End If
                If Kazu1 >= (36 * 3) And Kazu1 <= (36 * 4) - 1 Then
                    ' Streams 3 to 5 start 10 further left, then shift by a further 7.5 * Rt1_3.
                    ' For example, Px = 500 and Rt1_2 = 0 give x = 440 - 7.5 * Rt1_3. The Double
                    ' result is rounded to even when stored as Integer, so Rt1_3 = 1 gives 432.5,
                    ' stored as 432.
                    ch_Teki1_1_55_V36_BW6_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 65 - 60 + 60 - 0.5 * ch_Teki1_1_Rt1_2(55) - 7.5 * ch_Teki1_1_Rt1_3(55) + 75 - 70
                    ch_Teki1_1_55_V36_BW6_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 45 - 60 - 8.5 * ch_Teki1_1_Rt1_3(55)
                End If
                ' Stream 4 (slots 144 to 179) repeats stream 3's start point. With Rt1_3 = 2 that
                ' point sits 10 + 7.5 * 2 = 25 pixels left of the point that streams 0 to 2 use.
                If Kazu1 >= (36 * 4) And Kazu1 <= (36 * 5) - 1 Then
                    ch_Teki1_1_55_V36_BW6_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 65 - 60 + 60 - 0.5 * ch_Teki1_1_Rt1_2(55) - 7.5 * ch_Teki1_1_Rt1_3(55) + 75 - 70
                    ch_Teki1_1_55_V36_BW6_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 45 - 60 - 8.5 * ch_Teki1_1_Rt1_3(55)
                End If
                ' Stream 5 covers slots 180 to 215. Slot 215 is the highest index that Init and
                ' the Set schedule ever touch.
                If Kazu1 >= (36 * 5) And Kazu1 <= (36 * 6) - 1 Then
                    ch_Teki1_1_55_V36_BW6_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(55) - 65 - 60 + 60 - 0.5 * ch_Teki1_1_Rt1_2(55) - 7.5 * ch_Teki1_1_Rt1_3(55) + 75 - 70
                    ch_Teki1_1_55_V36_BW6_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(55) - 45 - 60 - 8.5 * ch_Teki1_1_Rt1_3(55)
                End If
            End If

            ' Every slot gets the same step of 24 on both axes. The direction comes from dr, not
            ' from these two values.
            If Kazu1 >= 0 And Kazu1 <= (36 * 6) - 1 Then
                ' Move multiplies these by the cosine and sine of dr, so equal values give a step
                ' of about 24 pixels in any direction. While Move turns 2 degrees per frame, that
                ' step traces an arc of radius about 24 / 0.0349 = 688 pixels. During the
                ' 18-degree frames the radius is about 24 / 0.314 = 76 pixels, before per-axis
                ' CInt rounding.
                ch_Teki1_1_55_V36_BW6_Val0_0_0_dx(Kazu1) = 8 * 3 'X増分
                ch_Teki1_1_55_V36_BW6_Val0_0_0_dy(Kazu1) = 8 * 3 'Y増分
            End If
            ' dr is set only on stage 10. On other stages the angle already stored is kept.
            If m_Back_No = 10 Then
                ' For slots 0 to 215, exactly one of the six branches below sets dr. Any higher
                ' index that the arrays allow would keep its old angle.
                If Kazu1 >= 0 And Kazu1 <= (36 * 6) - 1 Then
                    ' Neighbouring literal angles differ by about 0.1745 radians. The values for
                    ' streams 1 and 3 differ by twice that, which leaves the middle slot in the
                    ' fan to stream 2's Pi3_2.
                    If Kazu1 >= 0 And Kazu1 <= 35 Then
                        ' These angles are in radians, 10 degrees apart: 290, 280, 270, 260, 250
                        ' and 240 degrees for streams 0 to 5. That makes a six-way fan centred
                        ' between 260 and 270 degrees.
                        ch_Teki1_1_55_V36_BW6_Val0_0_0_dr(Kazu1) = 5.061454830783555
                    End If
                    If Kazu1 >= 36 And Kazu1 <= (36 * 2) - 1 Then
                        ch_Teki1_1_55_V36_BW6_Val0_0_0_dr(Kazu1) = 4.886921905584122
                    End If
                    If Kazu1 >= (36 * 2) And Kazu1 <= (36 * 3) - 1 Then
                        ' Stream 2 takes its angle from the shared Pi3_2 rather than a literal.
                        ' Changing that value elsewhere also turns this stream and shifts it
                        ' within the fan.
                        ch_Teki1_1_55_V36_BW6_Val0_0_0_dr(Kazu1) = Pi3_2
                    End If
                    If Kazu1 >= (36 * 3) And Kazu1 <= (36 * 4) - 1 Then
                        ch_Teki1_1_55_V36_BW6_Val0_0_0_dr(Kazu1) = 4.537856055185257
                    End If
                    If Kazu1 >= (36 * 4) And Kazu1 <= (36 * 5) - 1 Then
                        ch_Teki1_1_55_V36_BW6_Val0_0_0_dr(Kazu1) = 4.363323129985823
                    End If
                    ' Move only ever subtracts the same per-frame amounts from dr for every slot.
                    ' The six streams therefore turn alike from their own start angles, and the
                    ' angular gaps between them stay fixed as they curve.
                    If Kazu1 >= (36 * 5) And Kazu1 <= (36 * 6) - 1 Then
                        ch_Teki1_1_55_V36_BW6_Val0_0_0_dr(Kazu1) = 4.1887902047863905
                    End If
                End If
            End If

            ' Clears the per-shot counters so a reused slot does not carry state from its last
            ' flight.
            ch_Teki1_1_55_V36_BW6_Val0_0_0_drt(Kazu1) = 0 '回転量
            ch_Teki1_1_55_V36_BW6_Val0_0_0_acnt(Kazu1) = 0 'カウンタ
            ch_Teki1_1_55_V36_BW6_Val0_0_0_stf(Kazu1) = 0 'ステータス
            ch_Teki1_1_55_V36_BW6_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_55_V36_BW6_Val0_0_0_bonbon_cnt(Kazu1) = 0 'カウンタ
            ' Set last, after all fields are written, so the slot only counts as live once it is
            ' fully initialised.
            ch_Teki1_1_55_V36_BW6_Val0_0_0_active(Kazu1) = 1 'アクティブなら1
        End If
    End Sub

    ''' <summary>
    ''' Called once per tick. On even cnt values 2 to 72 it launches slot (cnt / 2) - 1 in each of
    ''' the six streams. That is 36 launches per stream over 72 calls, one volley every other call.
    ''' </summary>
    Sub SetTeki1_1_55_V36_BW6_Val0_0_0()
        ' cnt does not advance while m_Back_No is below 1, so the cycle pauses instead of
        ' restarting.
        If m_Back_No >= 1 Then
            ' Each call adds 1. Only even values from 2 to 72 match a branch below, so calls that
            ' land on odd values just advance the count. Init zeroes cnt, which restarts this
            ' schedule at its first volley.
            ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt + 1
            ' After Init, cnt is 0. The first call makes it 1 and fires nothing, so the first
            ' volley, slot 0 of each stream, comes on the second call.
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 2 Then
                ' Each volley passes the same position k to all six streams: k, 36 + k, and so on
                ' up to (36 * 5) + k. Put skips any of these slots that is still active, so a
                ' stream whose bullet from the last cycle is still flying sends nothing in this
                ' volley.
                PutTeki1_1_55_V36_BW6_Val0_0_0(0)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 * 2)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 * 3)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 * 4)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 * 5)
            End If
            ' For example, cnt = 4 gives position 4 / 2 - 1 = 1, so this block launches slots 1,
            ' 37, 73, 109, 145 and 181.
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 4 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(1)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 1)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 1)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 1)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 1)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 1)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 6 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(2)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 2)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 2)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 2)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 2)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 2)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 8 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(3)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 3)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 3)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 3)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 3)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 3)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 10 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(4)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 4)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 4)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 4)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 4)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 4)
            End If
            ' cnt = 12 fires position 5. If every slot was idle, six volleys of six bullets, 36 in
            ' all, have gone out by the end of this block.
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 12 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(5)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 5)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 5)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 5)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 5)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 5)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 14 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(6)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 6)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 6)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 6)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 6)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 6)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 16 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(7)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 7)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 7)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 7)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 7)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 7)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 18 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(8)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 8)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 8)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 8)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 8)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 8)
            End If
            ' Every block tests equality against its own cnt value, so their order in the code
            ' does not matter. Only the value in each test decides when its position fires.
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 20 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(9)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 9)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 9)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 9)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 9)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 9)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 22 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(10)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 10)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 10)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 10)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 10)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 10)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 24 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(11)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 11)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 11)
                ' 119 equals (36 * 3) + 11, so this keeps the pattern.
                PutTeki1_1_55_V36_BW6_Val0_0_0(119)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 11)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 11)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 26 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(12)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 12)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 12)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 12)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 12)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 12)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 28 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(13)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 13)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 13)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 13)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 13)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 13)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 30 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(14)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 14)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 14)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 14)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 14)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 14)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 32 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(15)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 15)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 15)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 15)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 15)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 15)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 34 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(16)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 16)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 16)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 16)
                ' 160 equals (36 * 4) + 16.
                PutTeki1_1_55_V36_BW6_Val0_0_0(160)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 16)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 36 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(17)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 17)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 17)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 17)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 17)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 17)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 38 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(18)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 18)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 18)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 18)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 18)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 18)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 40 Then
                ' 19 is slot 19 of stream 0.
                PutTeki1_1_55_V36_BW6_Val0_0_0(19)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 19)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 19)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 19)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 19)
                ' 199 equals (36 * 5) + 19.
                PutTeki1_1_55_V36_BW6_Val0_0_0(199)
            End If
            ' cnt = 42 is the twenty-first volley, position 20. With one volley every second call,
            ' these bullets leave 40 calls after position 0's.
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 42 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(20)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 20)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 20)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 20)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 20)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 20)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 44 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(21)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 21)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 21)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 21)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 21)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 21)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 46 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(22)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 22)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 22)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 22)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 22)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 22)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 48 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(23)
                ' 59 equals 36 + 23.
                PutTeki1_1_55_V36_BW6_Val0_0_0(59)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 23)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 23)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 23)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 23)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 50 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(24)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 24)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 24)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 24)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 24)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 24)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 52 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(25)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 25)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 25)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 25)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 25)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 25)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 54 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(26)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 26)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 26)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 26)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 26)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 26)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 56 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(27)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 27)
                ' 99 equals (36 * 2) + 27.
                PutTeki1_1_55_V36_BW6_Val0_0_0(99)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 27)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 27)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 27)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 58 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(28)
                ' 64 equals 36 + 28.
                PutTeki1_1_55_V36_BW6_Val0_0_0(64)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 28)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 28)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 28)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 28)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 60 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(29)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 29)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 29)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 29)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 29)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 29)
            End If
            ' Position 30 fires at cnt = 62. From here only five volleys remain in the cycle, at
            ' cnt 64, 66, 68, 70 and 72.
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 62 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(30)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 30)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 30)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 30)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 30)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 30)
            End If
            ' 64 is the step between cnt = 62 and cnt = 66.
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 64 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(31)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 31)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 31)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 31)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 31)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 31)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 66 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(32)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 32)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 32)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 32)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 32)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 32)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 68 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(33)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 33)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 33)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 33)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 33)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 33)
            End If
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 70 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(34)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 34)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 34)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 34)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 34)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 34)
            End If
            ' cnt = 72 fires position 35, the final slot of each stream. The last index launched
            ' here is (36 * 5) + 35 = 215.
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 72 Then
                PutTeki1_1_55_V36_BW6_Val0_0_0(35)
                PutTeki1_1_55_V36_BW6_Val0_0_0(36 + 35)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 2) + 35)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 3) + 35)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 4) + 35)
                PutTeki1_1_55_V36_BW6_Val0_0_0((36 * 5) + 35)
            End If

            ' The reset comes after the cnt = 72 volley in the same call, so slot 35 still fires.
            ' On the next cycle, slots that are still active are skipped by the check in Put.
            If ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt >= 72 Then
                ' After this reset, the next call makes cnt 1, which fires nothing, and the call
                ' after that reaches 2 and repeats the first volley. The gap between position 35
                ' and a new position 0 is therefore two calls, the same as between any two
                ' volleys. Testing with >= also pulls back any cnt that already held a value above
                ' 72.
                ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt = 0
            End If
        End If
    End Sub
End Class
