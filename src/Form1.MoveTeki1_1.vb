' Advances one slot of the ch_Teki1_1_ arrays by a single frame and then tests it against the
' player. Every per-slot value lives in arrays indexed by that slot: position Px/Py, velocity,
' speed or radius Dx/Dy, a heading in degrees Mr1_1, and a phase counter Mrt1_1 that picks how the
' heading changes this frame. Because that state persists between calls, the method must run once
' per frame per slot to keep each pattern on schedule. The movement rule is chosen by the slot's
' number range together with the shared m_Back_No and, for a few slots, m_GameTime. After moving,
' a slot past the bounds is parked and marked inactive. Its reference point is then checked
' against a box around the player, setting the hit flags on both sides.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ti1_1 is used directly as an index into every ch_Teki1_1_ array with no range check, and the
    ''' highest slot range tested below ends at 213. Px, Py, Dx, Dy, Mr1_1 and the counters must
    ''' already hold starting values, since most branches only add to them.
    ''' </summary>
    Sub MoveTeki1_1(ByVal ti1_1 As Integer)

        ' Only the two cycling counters below check Active. The movement, bounds and hit blocks
        ' further down run for the slot whatever its Active value.
        If ch_Teki1_1_Active(ti1_1) = 1 Then

            ' BkfCt1_1 is a 21-frame phase counter that advances from 0 upward. A negative value
            ' never advances here, and a value of 21 or more is reset to 0 a few lines down.
            If ch_Teki1_1_BkfCt1_1(ti1_1) >= 0 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 21 Then
                ch_Teki1_1_BkfCt1_1(ti1_1) += 1
            End If
            ' BkfCnt1_1 rises by one on phases 1-10 and falls by one on phases 11-20, so it ends
            ' each cycle where it began. Example: starting at 0, it reads 10 after ten frames and
            ' 0 again after twenty.
            If ch_Teki1_1_BkfCt1_1(ti1_1) >= 1 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 10 Then
                ch_Teki1_1_BkfCnt1_1(ti1_1) += 1
            End If
            If ch_Teki1_1_BkfCt1_1(ti1_1) >= 11 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 20 Then
                ch_Teki1_1_BkfCnt1_1(ti1_1) -= 1
            End If
            ' Phase 21 is reached by the increment from 20 and is turned back into 0 on the same
            ' frame. That frame leaves BkfCnt1_1 unchanged, so the cycle is 21 frames long.
            If ch_Teki1_1_BkfCt1_1(ti1_1) >= 21 Then
                ch_Teki1_1_BkfCt1_1(ti1_1) = 0
            End If

            ' The second pulse runs only while the shared D2_1D flag is 1. At any other value,
            ' Sxyt1_1 and the four S values hold still and keep their place in the cycle.
            If D2_1D = 1 Then
                ' Sxyt1_1 is a 40-frame phase counter shaped like BkfCt1_1, but with four bands of
                ' ten frames each.
                If ch_Teki1_1_Sxyt1_1(ti1_1) >= 0 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 40 Then
                    ch_Teki1_1_Sxyt1_1(ti1_1) += 1
                End If
                ' Each step moves Sx1_1/Sy1_1 and Sx1_2/Sy1_2 by the same 2 in opposite
                ' directions, so their sums stay fixed. Over a cycle, Sx1_1 goes from base to
                ' base+20 on phases 1-10, back to base on 11-20, down to base-20 on 21-30, and
                ' back to base on 31-40.
                If ch_Teki1_1_Sxyt1_1(ti1_1) >= 1 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 10 Then
                    ch_Teki1_1_Sx1_1(ti1_1) += 2
                    ch_Teki1_1_Sy1_1(ti1_1) += 2
                    ch_Teki1_1_Sx1_2(ti1_1) -= 2
                    ch_Teki1_1_Sy1_2(ti1_1) -= 2
                End If
                If ch_Teki1_1_Sxyt1_1(ti1_1) >= 11 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 20 Then
                    ch_Teki1_1_Sx1_1(ti1_1) -= 2
                    ch_Teki1_1_Sy1_1(ti1_1) -= 2
                    ch_Teki1_1_Sx1_2(ti1_1) += 2
                    ch_Teki1_1_Sy1_2(ti1_1) += 2
                End If
                If ch_Teki1_1_Sxyt1_1(ti1_1) >= 21 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 30 Then
                    ch_Teki1_1_Sx1_1(ti1_1) -= 2
                    ch_Teki1_1_Sy1_1(ti1_1) -= 2
                    ch_Teki1_1_Sx1_2(ti1_1) += 2
                    ch_Teki1_1_Sy1_2(ti1_1) += 2
                End If
                If ch_Teki1_1_Sxyt1_1(ti1_1) >= 31 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 40 Then
                    ch_Teki1_1_Sx1_1(ti1_1) += 2
                    ch_Teki1_1_Sy1_1(ti1_1) += 2
                    ch_Teki1_1_Sx1_2(ti1_1) -= 2
                    ch_Teki1_1_Sy1_2(ti1_1) -= 2
                End If
                ' Phase 40 is applied by the band above before this line resets it, so no frame is
                ' idle. The cycle is 40 frames, and each S value ends where it started.
                If ch_Teki1_1_Sxyt1_1(ti1_1) >= 40 Then
                    ch_Teki1_1_Sxyt1_1(ti1_1) = 0
                End If
            End If
        End If


        ' Slots 126-165 form two groups of twenty, 126-145 and 146-165. For m_Back_No 100-700 they
        ' all track the player sideways. For other m_Back_No values only some of them move, in
        ' sets of five.
        If ti1_1 >= 126 And ti1_1 <= 165 Then
            If m_Back_No >= 100 And m_Back_No <= 700 Then

                ' X is set outright each frame and moves opposite to the player. Example with Screen_Width
                ' = 270 and player X = 100: 120 - 150 - 100 + 250 = 120. Slots 146-165 use +150
                ' instead, so the two groups stay 300 apart.
                If ti1_1 >= 126 And ti1_1 <= 145 Then
                    ch_Teki1_1_Px(ti1_1) = ((Screen_Width - 30) / 2) - 150 - ch_Jiki1_1_Px + 250
                End If
                If ti1_1 >= 146 And ti1_1 <= 165 Then
                    ch_Teki1_1_Px(ti1_1) = ((Screen_Width - 30) / 2) + 150 - ch_Jiki1_1_Px + 250
                End If
                ' X is recomputed outright each frame and does not accumulate, while Y simply adds
                ' Dy every frame with no turning.
                ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)


            Else

                ' These straight-line slots are the first five of each group. They add their
                ' stored Dx and Dy unchanged, so their path is fixed by the velocity they were
                ' given.
                If (ti1_1 >= 126 And ti1_1 <= 130) Or (ti1_1 >= 146 And ti1_1 <= 150) Then
                    ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                    ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                End If
                ' Weaving slots 136-140. Mr1_1 turns +3 degrees for 30 frames, -3 for 60, then +3
                ' for 30, swinging to +90 and -90 around its start and returning there. The frame
                ' whose increment reaches 121 resets the counter without turning, so one cycle is
                ' 121 frames.
                If ti1_1 >= 136 And ti1_1 <= 140 Then
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
                    ' Dy is the speed on both axes here, and Dx is not read. The pi/2 base makes
                    ' heading 0 point toward +Y. Example with Dy = 4: heading 0 gives X += 2 *
                    ' cos(90 deg) = 0 and Y += 4 * 1.54 = 6.16. Heading 90 gives X += 2 * cos(180
                    ' deg) = -2 and Y += 0.
                    ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos((Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                    ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin((Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                End If
                ' This is the same weave with the turn reversed. The upper slot bound is 160.
                If ti1_1 >= 156 And ti1_1 <= 160 Then
                    ' Since cos(pi/2 - h) = -cos(pi/2 + h) and sin(pi/2 - h) = sin(pi/2 + h), a
                    ' slot here with the same start heading and Dy as its partner 20 below has its
                    ' X motion reflected and its Y motion unchanged.
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
                    ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos((Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                    ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin((Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                End If

            End If
        End If

        ' Slots 170-174 have two patterns. m_Back_No 5, 6 or 7 runs the 121-frame weave, and
        ' m_Back_No 60 runs a slower one-degree swing. Any other value leaves them still.
        If ti1_1 >= 170 And ti1_1 <= 174 Then
            If m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7 Then
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
                ' Unlike slots 136-140, both axes here use the full Dy. The weave is therefore
                ' neither halved on X nor stretched on Y.
                ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Cos((Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin((Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
            End If

            If m_Back_No = 60 Then
                ' For m_Back_No 60 the heading changes one degree a frame. It rises by 90 over
                ' phases 1-90, then falls back by 90 over phases 91-180.
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 181 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) += 1
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 Then ch_Teki1_1_Mr1_1(ti1_1) -= 1
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 181 And ch_Teki1_1_Mrt1_1(ti1_1) <= 270 Then ch_Teki1_1_Mr1_1(ti1_1) -= 1
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 271 And ch_Teki1_1_Mrt1_1(ti1_1) <= 360 Then ch_Teki1_1_Mr1_1(ti1_1) += 1
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 361 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
                ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Cos((Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin((Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
            End If

        End If
        ' Slots 175-179 mirror 170-174: every turn step has the opposite sign. With an equal start
        ' heading and Dy, the X motion is reflected and the Y motion is the same.
        If ti1_1 >= 175 And ti1_1 <= 179 Then
            If m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7 Then
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
                ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Cos((Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin((Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
            End If

            If m_Back_No = 60 Then
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 181 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) -= 1
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 Then ch_Teki1_1_Mr1_1(ti1_1) += 1
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 181 And ch_Teki1_1_Mrt1_1(ti1_1) <= 270 Then ch_Teki1_1_Mr1_1(ti1_1) += 1
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 271 And ch_Teki1_1_Mrt1_1(ti1_1) <= 360 Then ch_Teki1_1_Mr1_1(ti1_1) -= 1
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 361 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
                ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Cos((Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin((Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
            End If

        End If

        ' Slots 180-184, for m_Back_No 5-7 only, follow a single long curve. Over phases 1-120 the
        ' heading drops by 2 a frame for 40 frames and then by 1 a frame for 80 frames, 160
        ' degrees in all.
        If ti1_1 >= 180 And ti1_1 <= 184 Then
            If m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7 Then
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) -= 2
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) -= 1
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) -= 1 : ch_Teki1_1_Dy(ti1_1) -= 1
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) -= 1 : ch_Teki1_1_Dy(ti1_1) -= 1
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                ' Dx and Dy are overwritten here from the heading at a fixed speed of 5, with base
                ' angle 0. Heading 0 gives Dx = 5, Dy = 0. Heading -90 gives Dx = 0 (up to
                ' rounding) and Dy = -5.
                ch_Teki1_1_Dx(ti1_1) = 5 * Math.Cos(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                ch_Teki1_1_Dy(ti1_1) = 5 * Math.Sin(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
            End If
        End If

        ' Slots 185-189 turn the opposite way to 180-184, with positive steps and base angle pi.
        ' Heading 0 therefore starts at Dx = -5, and the 160-degree curve bends the other way.
        If ti1_1 >= 185 And ti1_1 <= 189 Then
            If m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7 Then
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) += 2
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) += 1
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) += 1 : ch_Teki1_1_Dy(ti1_1) -= 1
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) += 1 : ch_Teki1_1_Dy(ti1_1) -= 1
                If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                ch_Teki1_1_Dx(ti1_1) = 5 * Math.Cos(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                ch_Teki1_1_Dy(ti1_1) = 5 * Math.Sin(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
            End If
        End If

        ' Slots 190-207 only move by Dy on Y each frame, and only for m_Back_No 1, 2, 7, 8, 9 or
        ' 10. For any other value they stay put.
        If ti1_1 >= 190 And ti1_1 <= 207 Then
            If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 7 Or m_Back_No = 8 Or m_Back_No = 9 Or m_Back_No = 10 Then
                ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
            End If
        End If

        ' Slots 208-213 circle a point derived from ch_Back0_0_2_En_Px/Py, and only when m_Back_No
        ' is 1. Their position is set outright, so earlier Px/Py values have no effect while a
        ' time window is open.
        If ti1_1 >= 208 And ti1_1 <= 213 Then
            If m_Back_No = 1 Then
                If ti1_1 >= 208 And ti1_1 <= 210 Then
                    ' Mr1_1 gains 4 degrees on phases 1-90, a full 360. The frame whose increment
                    ' reaches 91 resets the counter without turning, so one orbit takes 91 frames.
                    ' The heading keeps advancing even when neither time window below is open.
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 91 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) += 4
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
                    ' Dx and Dy are reused as a radius of 240 rather than a velocity. From
                    ' m_GameTime 201 to 1000 the offset -2*(ti1_1-209) puts slot 208 at +2
                    ' degrees, 209 at 0 and 210 at -2, relative to each slot's heading. Outside
                    ' both windows their position is not touched.
                    If m_GameTime >= 201 And m_GameTime <= 1000 Then
                        ch_Teki1_1_Dx(ti1_1) = 240
                        ch_Teki1_1_Dy(ti1_1) = 240
                        ' The orbit centre is (En_Px + 260, En_Py - 2 * Screen_Height + 260).
                        ch_Teki1_1_Px(ti1_1) = ch_Back0_0_2_En_Px + 260 + ch_Teki1_1_Dx(ti1_1) * Math.Cos(((-2 * (ti1_1 - 208 - 1)) * Math.PI / 180) + 0 + (ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180))
                        ch_Teki1_1_Py(ti1_1) = ch_Back0_0_2_En_Py - (Screen_Height * 2) + 260 + ch_Teki1_1_Dy(ti1_1) * Math.Sin(((-2 * (ti1_1 - 208 - 1)) * Math.PI / 180) + 0 + (ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180))
                    End If
                    ' From m_GameTime 1001 to 4400 the spacing widens to 24 degrees: slot 208 sits
                    ' at +24, slot 209 at 0 and slot 210 at -24.
                    If m_GameTime >= 1001 And m_GameTime <= 4400 Then
                        ch_Teki1_1_Dx(ti1_1) = 240
                        ch_Teki1_1_Dy(ti1_1) = 240
                        ch_Teki1_1_Px(ti1_1) = ch_Back0_0_2_En_Px + 260 + ch_Teki1_1_Dx(ti1_1) * Math.Cos(((-24 * (ti1_1 - 208 - 1)) * Math.PI / 180) + 0 + (ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180))
                        ch_Teki1_1_Py(ti1_1) = ch_Back0_0_2_En_Py - (Screen_Height * 2) + 260 + ch_Teki1_1_Dy(ti1_1) * Math.Sin(((-24 * (ti1_1 - 208 - 1)) * Math.PI / 180) + 0 + (ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180))
                    End If
                End If
                ' Slots 211-213 join at m_GameTime 2001, with the same 24-degree spacing around
                ' slot 212 plus pi. Relative to each slot's heading, slot 211 sits at 204 degrees,
                ' 212 at 180 and 213 at 156. When headings match, this puts them opposite slots
                ' 208-210.
                If ti1_1 >= 211 And ti1_1 <= 213 Then
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 91 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) += 4
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
                    If m_GameTime >= 2001 And m_GameTime <= 4400 Then
                        ch_Teki1_1_Dx(ti1_1) = 240
                        ch_Teki1_1_Dy(ti1_1) = 240
                        ch_Teki1_1_Px(ti1_1) = ch_Back0_0_2_En_Px + 260 + ch_Teki1_1_Dx(ti1_1) * Math.Cos(((-24 * (ti1_1 - 211 - 1)) * Math.PI / 180) + 0 + (Math.PI) + (ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180))
                        ch_Teki1_1_Py(ti1_1) = ch_Back0_0_2_En_Py - (Screen_Height * 2) + 260 + ch_Teki1_1_Dy(ti1_1) * Math.Sin(((-24 * (ti1_1 - 211 - 1)) * Math.PI / 180) + 0 + (Math.PI) + (ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180))
                    End If
                End If

            End If

        End If


        ' Slots 0-125 move only while m_Back_No is above 0. The sub-ranges below are separate Ifs,
        ' not an Else chain. None of them overlap, and slots 56-75 match none of them, so they are
        ' not moved here.
        If ti1_1 >= 0 And ti1_1 <= 125 Then
            If m_Back_No > 0 Then
                ' And binds tighter than Or, so this condition is four ranges joined by Or.
                If ti1_1 >= 0 And ti1_1 <= 6 Or ti1_1 >= 15 And ti1_1 <= 19 Or ti1_1 >= 43 And ti1_1 <= 45 Or ti1_1 >= 52 And ti1_1 <= 55 Then


                    ' Slot 55 follows its own timed script. The other slots of these four ranges
                    ' take the Else branch and weave from the first frame.
                    If ti1_1 = 55 Then
                        ' During m_GameTime 2900-3000, odd m_Back_No values send slot 55 toward -Y
                        ' at 16 a frame: cos(3pi/2) is zero up to rounding and sin(3pi/2) is -1.
                        ' Even values also move it 16 toward -Y, but pin X to a point that moves
                        ' half as fast as the player and the opposite way.
                        If m_GameTime >= 2900 And m_GameTime <= 3000 Then
                            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                                ch_Teki1_1_Dx(ti1_1) = 16
                                ch_Teki1_1_Dy(ti1_1) = 16
                                ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1) * Math.Cos((3 * Math.PI / 2))
                                ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin((3 * Math.PI / 2))
                            End If
                            If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                                ' Dx holds a position here, not a velocity. With player X = 100,
                                ' Dx = -50 + 125 + 275 - 15 = 335. With player X = 200, it is 285.
                                ch_Teki1_1_Dx(ti1_1) = (((0 - ch_Jiki1_1_Px) / 2) + 125 + 275 - 15)
                                ch_Teki1_1_Dy(ti1_1) = -16
                                ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Dx(ti1_1)
                                ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                            End If
                        End If
                        ' From m_GameTime 3030 on, slot 55 weaves. During 3001-3029 none of its
                        ' branches runs, so it holds its place. The speed is whatever Dy holds: 16
                        ' for odd or -16 for even values if the earlier window ran.
                        If m_GameTime >= 3030 Then
                            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                                ' On phases 1-60 the heading gains 3 a frame, and on phases 61-120
                                ' it loses 3 a frame. This swings it out by 180 degrees and back.
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 240 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
                                ' With base angle 0, heading 0 moves along +X. X uses half of Dy
                                ' and Y uses 1.54 times Dy, so the weave is stretched along Y.
                                ' Example with Dy = 16 and heading 90: X += 8 * cos(90 deg) = 0
                                ' and Y += 24.64.
                                ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos((0) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                                ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin((0) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            End If
                            ' Even m_Back_No values mirror the odd case, with opposite turn signs
                            ' and base angle pi. The Y factor here is 1.66, where every other
                            ' weave in this method uses 1.54.
                            If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 240 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                                If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
                                ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos((Math.PI) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                                ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * 1.66 * Math.Sin((Math.PI) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            End If
                        End If

                    Else
                        ' The remaining slots run the same odd/even weave as slot 55's later
                        ' phase, but with no time gate and with 1.54 on Y for both parities.
                        ' m_Back_No values above 10 match neither list and leave them still.
                        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 240 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
                            ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos((0) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin((0) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        End If
                        If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 240 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                            If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
                            ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos((Math.PI) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                            ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin((Math.PI) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        End If

                    End If

                End If
                ' Slots 28-30 loop. In the odd case every phase adds 3 degrees, so 120 frames make
                ' exactly 360, and the counter resets on the frame it reaches 120, after that
                ' frame's turn. Even values turn -3 through the same full circle in the other
                ' direction.
                If ti1_1 >= 28 And ti1_1 <= 30 Then
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        ' The stored Dx and Dy act as the loop's speed on each axis. The extra +
                        ' Dy on Y adds a steady drift, so the path is a chain of loops moving
                        ' along Y. Example with Dx = Dy = 4 and heading 270: X += 0 and Y += -4 +
                        ' 4 = 0, where the loop and drift cancel.
                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1) * Math.Cos((0) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin((0) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180) + ch_Teki1_1_Dy(ti1_1)
                    End If
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1) * Math.Cos((0) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin((0) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180) + ch_Teki1_1_Dy(ti1_1)
                    End If
                End If

                ' Slots 96-100 turn -2 a frame for 60 frames, -4 for 30 and -1 for 30 over phases
                ' 1-120, 270 degrees in all.
                If ti1_1 >= 96 And ti1_1 <= 100 Then
                    If m_Back_No > 0 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) -= 4 : ch_Teki1_1_Dy(ti1_1) -= 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) -= 1 : ch_Teki1_1_Dy(ti1_1) -= 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                        ' Velocity is rebuilt every frame from the heading, with 9 on X and 4 on
                        ' Y, so the slot crosses sideways faster than it moves vertically. Heading
                        ' 0 gives Dx = 9, Dy = 0. Heading -90 gives Dx = 0 (up to rounding) and Dy
                        ' = -4.
                        ch_Teki1_1_Dx(ti1_1) = 9 * Math.Cos(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                    End If
                End If
                ' Slots 101-105 mirror 96-100, with positive turns and base angle pi. Heading 0
                ' starts toward -X at 9 a frame.
                If ti1_1 >= 101 And ti1_1 <= 105 Then
                    If m_Back_No > 0 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) += 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) += 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) += 4 : ch_Teki1_1_Dy(ti1_1) -= 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) += 1 : ch_Teki1_1_Dy(ti1_1) -= 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                        ch_Teki1_1_Dx(ti1_1) = 9 * Math.Cos(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                    End If
                End If

                ' And binds before Or, so this is four groups: 7-10, 50, 116-120 and 106-110. They
                ' share a 160-degree curve: +2 a frame for 40 frames, then +1 a frame for 80
                ' frames.
                If ti1_1 >= 7 And ti1_1 <= 10 Or ti1_1 = 50 Or ti1_1 >= 116 And ti1_1 <= 120 Or ti1_1 >= 106 And ti1_1 <= 110 Then
                    ' This test groups the same way: m_Back_No 1-8 or 10 takes this branch and 9
                    ' takes the next. Values above 10 leave these slots still.
                    If m_Back_No >= 1 And m_Back_No <= 8 Or m_Back_No = 10 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) += 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) += 1 : ch_Teki1_1_Dy(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) += 1 : ch_Teki1_1_Dy(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                        ' Heading 0 moves toward +X at 10, and the Y speed never exceeds 4.
                        ' Example: heading 90 gives Dx = 0 (up to rounding) and Dy = 4.
                        ch_Teki1_1_Dx(ti1_1) = 10 * Math.Cos(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                    End If
                    ' For m_Back_No 9 the turns are identical, but the X speed doubles to 20. The
                    ' curve is twice as wide at the same vertical rate.
                    If m_Back_No = 9 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) += 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) += 1 : ch_Teki1_1_Dy(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) += 1 : ch_Teki1_1_Dy(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                        ch_Teki1_1_Dx(ti1_1) = 20 * Math.Cos(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                    End If
                End If
                ' Mirror set of the groups above: 11-14, 51, 121-125 and 111-115. Turns are
                ' negative and the base angle is pi, so heading 0 starts toward -X.
                If ti1_1 >= 11 And ti1_1 <= 14 Or ti1_1 = 51 Or ti1_1 >= 121 And ti1_1 <= 125 Or ti1_1 >= 111 And ti1_1 <= 115 Then
                    If m_Back_No >= 1 And m_Back_No <= 8 Or m_Back_No = 10 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) -= 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) -= 1 : ch_Teki1_1_Dy(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) -= 1 : ch_Teki1_1_Dy(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                        ch_Teki1_1_Dx(ti1_1) = 10 * Math.Cos(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                    End If
                    ' m_Back_No 9 again doubles the X speed of these slots to 20.
                    If m_Back_No = 9 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) -= 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) -= 1 : ch_Teki1_1_Dy(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) -= 1 : ch_Teki1_1_Dy(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                        ch_Teki1_1_Dx(ti1_1) = 20 * Math.Cos(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                    End If
                End If
                ' Slots 20-23 use the 160-degree curve with negative turns and base angle 0,
                ' starting toward +X at 10. Unlike slots 7-10, they have no faster variant for
                ' m_Back_No 9.
                If ti1_1 >= 20 And ti1_1 <= 23 Then
                    If m_Back_No > 0 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) -= 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) -= 1 : ch_Teki1_1_Dy(ti1_1) -= 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) -= 1 : ch_Teki1_1_Dy(ti1_1) -= 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                        ch_Teki1_1_Dx(ti1_1) = 10 * Math.Cos(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                    End If
                End If
                ' Slots 24-27 mirror 20-23, with positive turns and base angle pi, so heading 0
                ' starts toward -X at 10.
                If ti1_1 >= 24 And ti1_1 <= 27 Then
                    If m_Back_No > 0 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) += 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) += 1 : ch_Teki1_1_Dy(ti1_1) -= 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) += 1 : ch_Teki1_1_Dy(ti1_1) -= 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                        ch_Teki1_1_Dx(ti1_1) = 10 * Math.Cos(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                    End If
                End If

                ' Slots 31-33 run a 321-frame cycle: the counter advances up to 321 and resets
                ' there without turning. The heading moves -80 over phases 1-40, -30 over 41-70,
                ' +40 over 71-90 and +460 over 91-320. The net is +390, so each cycle ends 30
                ' degrees past its start.
                If ti1_1 >= 31 And ti1_1 <= 33 Then
                    If m_Back_No > 0 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 321 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 70 Then ch_Teki1_1_Mr1_1(ti1_1) -= 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 71 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) += 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 320 Then ch_Teki1_1_Mr1_1(ti1_1) += 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 321 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                        ' The speeds are swapped relative to the sideways curves: 4 on X and 10 on
                        ' Y. The pi/2 base makes heading 0 move toward +Y at 10.
                        ch_Teki1_1_Dx(ti1_1) = 4 * Math.Cos((Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Dy(ti1_1) = 10 * Math.Sin((Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                    End If
                End If

                ' Slots 34-36 mirror 31-33 with every turn sign reversed, for a net -390 degrees
                ' per cycle.
                If ti1_1 >= 34 And ti1_1 <= 36 Then
                    If m_Back_No > 0 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 321 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) += 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 70 Then ch_Teki1_1_Mr1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 71 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 320 Then ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 321 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                        ch_Teki1_1_Dx(ti1_1) = 4 * Math.Cos((Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Dy(ti1_1) = 10 * Math.Sin((Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                    End If
                End If

                ' Slots 37-39 turn +40, +30, -40 and -460 over the same bands, a net -430 per
                ' cycle. The 3pi/2 base makes heading 0 move toward -Y at 10.
                If ti1_1 >= 37 And ti1_1 <= 39 Then
                    If m_Back_No > 0 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 321 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 70 Then ch_Teki1_1_Mr1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 71 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 320 Then ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 321 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                        ch_Teki1_1_Dx(ti1_1) = 4 * Math.Cos((3 * Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Dy(ti1_1) = 10 * Math.Sin((3 * Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                    End If
                End If
                ' Slots 40-42 mirror 37-39, netting +430 per cycle, with the same -Y starting
                ' direction.
                If ti1_1 >= 40 And ti1_1 <= 42 Then
                    If m_Back_No > 0 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 321 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) -= 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 70 Then ch_Teki1_1_Mr1_1(ti1_1) -= 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 71 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) += 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 320 Then ch_Teki1_1_Mr1_1(ti1_1) += 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 321 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                        ch_Teki1_1_Dx(ti1_1) = 4 * Math.Cos((3 * Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Dy(ti1_1) = 10 * Math.Sin((3 * Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)
                    End If
                End If
                If ti1_1 = 400 Or ti1_1 = 420 Then
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos((Math.PI) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin((Math.PI) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                    End If
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos((0) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin((0) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                    End If
                End If
                If ti1_1 = 410 Or ti1_1 = 430 Then
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos((0) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin((0) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                    End If
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos((Math.PI) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin((Math.PI) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                    End If
                End If
                ' Slots 46-49 weave over a 120-frame cycle. Odd m_Back_No turns -3 a frame for 60
                ' frames, then +3 for 60, ending at the start heading. Even values do the
                ' opposite, with the base angle switched from pi to 0. m_Back_No 10 matches
                ' neither list here.
                If ti1_1 >= 46 And ti1_1 <= 49 Then
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos((Math.PI) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin((Math.PI) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                    End If
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) += 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos((0) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin((0) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                    End If
                End If

                ' Slots 76-80 run a 271-frame cycle. Phases 91-120 fall in both overlapping bands,
                ' whose steps cancel. The heading therefore moves +60, -60, -60, 0, then -300 over
                ' phases 121-270, one full -360 turn per cycle.
                If ti1_1 >= 76 And ti1_1 <= 80 Then
                    If m_Back_No > 0 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 271 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) += 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) += 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 270 Then ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 271 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                        ' Dy is the speed on both axes, and the pi/2 base makes heading 0 move
                        ' toward +Y.
                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Cos((Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin((Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                    End If
                End If

                ' Slots 81-85 differ from 76-80 only in the last band's sign. Phases 91-120 add 4
                ' a frame and 121-270 add 2, so the cycle totals +360.
                If ti1_1 >= 81 And ti1_1 <= 85 Then
                    If m_Back_No > 0 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 271 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) += 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) += 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 270 Then ch_Teki1_1_Mr1_1(ti1_1) += 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 271 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Cos((Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin((Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                    End If
                End If
                ' Slots 86-90 turn like 81-85, +360 per cycle. They read Dx for X and use the
                ' 3pi/2 base, so heading 0 moves toward -Y.
                If ti1_1 >= 86 And ti1_1 <= 90 Then
                    If m_Back_No > 0 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 271 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) += 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) += 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 270 Then ch_Teki1_1_Mr1_1(ti1_1) += 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 271 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1) * Math.Cos((3 * Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin((3 * Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                    End If
                End If
                ' Slots 91-95 turn like 76-80, -360 per cycle, with the same Dx-for-X and 3pi/2
                ' base as 86-90.
                If ti1_1 >= 91 And ti1_1 <= 95 Then
                    If m_Back_No > 0 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 271 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) += 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) += 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 270 Then ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 271 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1) * Math.Cos((3 * Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin((3 * Math.PI / 2) + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                    End If
                End If

            End If
        End If
        ' A slot beyond these limits is parked at X = (Screen_Width - 30) / 2, Y = Er6550 and marked
        ' inactive. The top limit of -2600 is far wider than the 600 margins on the sides.
        If ch_Teki1_1_Px(ti1_1) <= 0 - 600 Or ch_Teki1_1_Px(ti1_1) >= Screen_Width + 600 Or ch_Teki1_1_Py(ti1_1) <= 0 - 2600 Or ch_Teki1_1_Px(ti1_1) >= Screen_Height + 470 Then
            ' The parked X uses the same (Screen_Width - 30) / 2 centre as the tracking slots
            ' 126-165.
            ch_Teki1_1_Px(ti1_1) = (Screen_Width - 30) / 2
            ch_Teki1_1_Py(ti1_1) = Er6550
            ' Clearing Active stops only the two pulse counters at the top. The movement, bounds
            ' and hit blocks of this method do not read it.
            ch_Teki1_1_Active(ti1_1) = 0
        End If

        ' The point 15 in from Px/Py on both axes must lie in a box spanning 0 to +50 on X and +20
        ' to +80 on Y from the player's position, edges included. Example: player at (100, 400)
        ' and slot at (110, 420) give the point (125, 435), which is inside because 100 <= 125 <=
        ' 150 and 420 <= 435 <= 480.
        If ch_Teki1_1_Px(ti1_1) + 15 <= ch_Jiki1_1_Px + 50 And ch_Teki1_1_Px(ti1_1) + 15 >= ch_Jiki1_1_Px And ch_Teki1_1_Py(ti1_1) + 15 <= ch_Jiki1_1_Py + 80 And ch_Teki1_1_Py(ti1_1) + 15 >= ch_Jiki1_1_Py + 20 Then
            ' On contact, slot 55 gets BonBon 0 and every other slot gets 1. The player's flag is
            ' set to 1 in both cases, and this method never sets it back to 0.
            If ti1_1 = 55 Then
                ch_Teki1_1_BonBon(ti1_1) = 0
            Else
                ch_Teki1_1_BonBon(ti1_1) = 1
            End If
            ch_Jiki1_1_BonBon = 1
        End If

    End Sub

End Class
