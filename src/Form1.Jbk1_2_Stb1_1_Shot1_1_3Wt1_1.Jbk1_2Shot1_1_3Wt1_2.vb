' Runs two groups of shot effects on the form. The first group keeps, for each enemy, 80 shot
' indices with four slots each. The move routine spawns slots at an enemy when the matching flag
' in ch_Jbk1_2_Shot1_1_3Wt1_1_Stb is 1, gives them random velocities, moves them each call, and
' parks them once they leave the playfield, clearing that flag. The second group keeps four shots,
' and Put places one of them relative to ch_Jbk1_1_Px and ch_Jbk1_1_Py. The init routines return
' every slot to an inactive, parked state.
Imports System.Math
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parks every slot at (-2550, -3550) with zero velocity and marks it inactive. That point is
    ''' far outside the bounds the move routine checks.
    ''' </summary>
    Sub InitJbk1_2_Stb1_1_Shot1_1_3Wt1_1()
        For i As Integer = 0 To ch_Teki1_1_MAX
            For ii As Integer = 0 To 79
                For iii As Integer = 0 To 3
                    ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Px(i, ii, iii) = -255 * 10
                    ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Py(i, ii, iii) = -355 * 10
                    ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Dx(i, ii, iii) = 0
                    ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Dy(i, ii, iii) = 0
                    ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Active(i, ii, iii) = 0
                    ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Sxyct(i, ii, iii) = 0
                Next
            Next
        Next
    End Sub

    Sub MoveJbk1_2_Stb1_1_Shot1_1_3Wt1_1()
        Dim rand As New System.Random()

        For i As Integer = 0 To ch_Teki1_1_MAX
            For ii As Integer = 0 To 79
                For iii As Integer = 0 To 3
                    ' Both tests always run (And, not AndAlso). Stb is indexed (shot, enemy), the
                    ' reverse of the slot arrays, and one flag serves all four iii slots.
                    If ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Active(i, ii, iii) = 0 And _
                       ch_Jbk1_2_Shot1_1_3Wt1_1_Stb(ii, i) = 1 Then

                        ' A new slot starts 15 units right of and below the enemy position on each
                        ' axis.
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Px(i, ii, iii) _
                         = ch_Teki1_1_Px(i) + 15
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Py(i, ii, iii) _
                         = ch_Teki1_1_Py(i) + 15
                        ' Each component is the difference of two values from 0 to 19, minus 4, so
                        ' it lies between -23 and 15 and leans negative. For example, 12 - 5 - 4
                        ' gives 3.
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Dx(i, ii, iii) _
                         = rand.Next(20) - rand.Next(20) - 4
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Dy(i, ii, iii) _
                        = rand.Next(20) - rand.Next(20) - 4

                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Active(i, ii, iii) = 1
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Sxyct(i, ii, iii) = 0
                    End If
                    ' A slot spawned above is also moved in the same pass, because this test comes
                    ' after the spawn.
                    If ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Active(i, ii, iii) = 1 Then
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Px(i, ii, iii) _
                            += ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Dx(i, ii, iii)
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Py(i, ii, iii) _
                            += ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Dy(i, ii, iii)

                        If ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Dx(i, ii, iii) = 0 Then ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Dx(i, ii, iii) = 0
                        ' This runs after the move. A slot spawned with Dy = 0 (for example 9 - 5
                        ' - 4) stays still vertically for one call, then moves by -20 on each
                        ' later call.
                        If ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Dy(i, ii, iii) = 0 Then ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Dy(i, ii, iii) = -20

                        ' The bounds are WG1366 and HG768, widened by 100 on every side.
                        If ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Px(i, ii, iii) <= -100 Or _
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Px(i, ii, iii) >= WG1366 + 100 Or _
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Py(i, ii, iii) <= -100 Or _
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Py(i, ii, iii) >= HG768 + 100 Then

                            ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Px(i, ii, iii) = -255 * 10
                            ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Py(i, ii, iii) = -355 * 10
                            ' Clearing the shared flag stops this shot's four slots from
                            ' respawning until the flag is set to 1 again. Slots that are still
                            ' active keep moving.
                            ch_Jbk1_2_Shot1_1_3Wt1_1_Stb(ii, i) = 0

                            ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Active(i, ii, iii) = 0
                        End If
                    End If
                Next
            Next
        Next
    End Sub

    '3Wt1_2_激発ショット

    '速度

    'ｼｮｯﾄ角度

    '大きさ

    'ショット有無

    '前フレームの向き

    '前ステップの向き

    'ｼｮｯﾄｶｳﾝﾀｰ

    'ｼｮｯﾄﾌｧｲﾔｰ

    'ｼｮｯﾄバッファー

    Sub InitJbk1_2Shot1_1_3Wt1_2()
        'ch_Jbk1_2_Shot1_1_3Wt1_2_Stb(i,j)=0:未使用,=1:使用中

        For i As Integer = 0 To 3
            ' Parks all four shots at (-5550, -5550) and zeroes their motion, angle, size and
            ' counters.
            ch_Jbk1_2_Shot1_1_3Wt1_2_Px(i) = -555 * 10
            ch_Jbk1_2_Shot1_1_3Wt1_2_Py(i) = -555 * 10
            ch_Jbk1_2_Shot1_1_3Wt1_2_Dx(i) = 0
            ch_Jbk1_2_Shot1_1_3Wt1_2_Dy(i) = 0
            ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(i) = 0
            ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(i) = 0
            ch_Jbk1_2_Shot1_1_3Wt1_2_Szt(i) = 0
            ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(i) = 0
            ch_Jbk1_2_Shot1_1_3Wt1_2_Active(i) = 0
            ch_Jbk1_2_Shot1_1_3Wt1_2_Acnt(i) = 0
            ch_Jbk1_2_Shot1_1_3Wt1_2_Stf(i) = 0
            ' Clears this shot's flag for every enemy index.
            For j As Integer = 0 To ch_Teki1_1_MAX
                ch_Jbk1_2_Shot1_1_3Wt1_2_Stb(i, j) = 0
            Next
        Next

        ch_Jbk1_2_Shot1_1_3Wt1_2_Py_Ft = 0
        ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St = 0
    End Sub

    ''' <summary>
    ''' Kazu1 must be 0 to 3.
    ''' </summary>
    Private Sub PutJbk1_2Shot1_1_3Wt1_2(ByVal Kazu1 As Integer)
        ' The -45 and +45 cancel, so Px is ch_Jbk1_1_Px + 60 + 2.8 * ch_Jbk1_1_Rt1_2, rounded by
        ' CInt. With Rt1_2 = 10 that is 88 to the right.
        ch_Jbk1_2_Shot1_1_3Wt1_2_Px(Kazu1) = CInt(ch_Jbk1_1_Px - 45 + 60 + 2.8 * ch_Jbk1_1_Rt1_2 + 45)
        ' The constants sum to -215.
        ch_Jbk1_2_Shot1_1_3Wt1_2_Py(Kazu1) = ch_Jbk1_1_Py - 20 - 35 - 30 - 60 - 90 + 20
        ch_Jbk1_2_Shot1_1_3Wt1_2_Dx(Kazu1) = 0
        ch_Jbk1_2_Shot1_1_3Wt1_2_Dy(Kazu1) = 0


        ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(Kazu1) = 0
        ' The angle is 3π/2 radians.
        ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(Kazu1) = PI / 2 * 3
        ch_Jbk1_2_Shot1_1_3Wt1_2_Stf(Kazu1) = 1
        ch_Jbk1_2_Shot1_1_3Wt1_2_Acnt(Kazu1) = 0
        ch_Jbk1_2_Shot1_1_3Wt1_2_Szt(Kazu1) = 0
        ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(Kazu1) = 0

        ' Active is set only after every other field of the slot is filled. The slot's Stb flags
        ' are left as they were.
        ch_Jbk1_2_Shot1_1_3Wt1_2_Active(Kazu1) = 1
    End Sub

    'ch_Teki1_1_Px(i) As Integer:敵座標X
    'ch_Teki1_1_Py(i) As Integer:敵座標Y

End Class
