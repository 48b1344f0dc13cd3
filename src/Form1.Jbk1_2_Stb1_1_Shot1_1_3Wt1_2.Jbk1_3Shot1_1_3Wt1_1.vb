' Runs two groups of moving objects kept in parallel arrays indexed by slot. The first group is
' indexed by enemy, by trigger and by one of four pieces: when an enemy's trigger flag is 1, each
' idle piece starts at that enemy's position with a random velocity, moves every call, and is
' reset once it leaves the screen area. The second group has four slots that are placed relative
' to the ch_Jbk1_1 position and armed by index. Each group's Init parks every slot at far
' off-screen coordinates and clears its flags, so it must run before the Move or Put routines use
' the arrays.
Partial Public Class Form1
    Inherits Form

    Public ch_Jbk1_1_Px%
    Public ch_Jbk1_1_Rt1_2%
    Public ch_Jbk1_3_Shot1_1_3Wt1_1_Py_Ft%
    Sub InitJbk1_2_Stb1_1_Shot1_1_3Wt1_2()
        For i% = 0 To ch_Teki1_1_MAX
            For ii% = 0 To 79
                For iii% = 0 To 3
                    ' The off-screen coordinates keep an idle piece far outside the drawn area;
                    ' the same values are written again when a piece is retired.
                    ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Px(i, ii, iii) = -2550
                    ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Py(i, ii, iii) = -3550
                    ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Dx(i, ii, iii) = 0
                    ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Dy(i, ii, iii) = 0
                    ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Active(i, ii, iii) = 0
                    ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Sxyct(i, ii, iii) = 0
                Next iii
            Next ii
        Next i
    End Sub
    Sub MoveJbk1_2_Stb1_1_Shot1_1_3Wt1_2()
        Dim rand As New Random
        For i% = 0 To ch_Teki1_1_MAX
            For ii% = 0 To 79
                For iii% = 0 To 3
                    ' A piece starts only if it is idle and the trigger for this enemy and trigger
                    ' index is set, so all four pieces of a trigger usually start in the same
                    ' pass.
                    If ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Active(i, ii, iii) = 0 And ch_Jbk1_2_Shot1_1_3Wt1_2_Stb(ii, i) = 1 Then
                        ' Adding 15 to the enemy's coordinates starts the piece offset from that
                        ' enemy's top-left corner.
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Px(i, ii, iii) = ch_Teki1_1_Px(i) + 15
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Py(i, ii, iii) = ch_Teki1_1_Py(i) + 15
                        ' rand.Next(20) returns 0 to 19, so the difference lies between -19 and
                        ' 19, and after the -4 the speed lies between -23 and 15. This favours
                        ' left and upward motion.
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Dx(i, ii, iii) = rand.Next(20) - rand.Next(20) - 4
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Dy(i, ii, iii) = rand.Next(20) - rand.Next(20) - 4
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Active(i, ii, iii) = 1
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Sxyct(i, ii, iii) = 0
                    End If
                    If ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Active(i, ii, iii) = 1 Then
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Px(i, ii, iii) += ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Dx(i, ii, iii)
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Py(i, ii, iii) += ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Dy(i, ii, iii)
                        If ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Dx(i, ii, iii) = 0 Then ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Dx(i, ii, iii) = 0
                        ' A piece whose vertical speed is zero gets -20, so it moves upward and
                        ' still leaves the area.
                        If ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Dy(i, ii, iii) = 0 Then ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Dy(i, ii, iii) = -20
                        ' Pieces are retired 100 pixels beyond the WG1366 by HG768 area, so they
                        ' are off screen before they vanish.
                        If ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Px(i, ii, iii) <= -100 _
                        Or ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Px(i, ii, iii) >= WG1366 + 100 _
                        Or ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Py(i, ii, iii) <= -100 _
                        Or ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Py(i, ii, iii) >= HG768 + 100 Then
                            ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Px(i, ii, iii) = -2550
                            ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Py(i, ii, iii) = -3550
                            ' Clearing the shared trigger stops the other idle pieces of this
                            ' enemy and trigger from starting again.
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Stb(ii, i) = 0
                            ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Active(i, ii, iii) = 0
                        End If
                    End If
                Next iii
            Next ii
        Next i
    End Sub
    Sub InitJbk1_3Shot1_1_3Wt1_1()
        For i% = 0 To 3
            ch_Jbk1_3_Shot1_1_3Wt1_1_Px(i) = -5550
            ch_Jbk1_3_Shot1_1_3Wt1_1_Py(i) = -5550
            ch_Jbk1_3_Shot1_1_3Wt1_1_Dx(i) = 0
            ch_Jbk1_3_Shot1_1_3Wt1_1_Dy(i) = 0
            ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(i) = 0
            ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(i) = 0
            ch_Jbk1_3_Shot1_1_3Wt1_1_Szt(i) = 0
            ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(i) = 0
            ch_Jbk1_3_Shot1_1_3Wt1_1_Active(i) = 0
            ch_Jbk1_3_Shot1_1_3Wt1_1_Acnt(i) = 0
            ch_Jbk1_3_Shot1_1_3Wt1_1_Stf(i) = 0
            ' The trigger flags for every enemy index are cleared for each of the four slots.
            For j% = 0 To ch_Teki1_1_MAX
                ch_Jbk1_3_Shot1_1_3Wt1_1_Stb(i, j) = 0
            Next j
        Next i
        ch_Jbk1_3_Shot1_1_3Wt1_1_Py_Ft = 0
        ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 0
    End Sub
    Private Sub PutJbk1_3Shot1_1_3Wt1_1(ByVal Kazu1 As Integer)
        ' The constants add up to -55. For example, with Px 500 and Rt1_2 10, X = 500 - 55 - 9 =
        ' 436. CInt rounds any fraction left by the 0.9 factor.
        ch_Jbk1_3_Shot1_1_3Wt1_1_Px(Kazu1) = CInt(ch_Jbk1_1_Px - 40 - 55 - 0.9 * ch_Jbk1_1_Rt1_2 + 40)
        ' The constants add up to -120, so the slot is placed 120 pixels above ch_Jbk1_1_Py.
        ch_Jbk1_3_Shot1_1_3Wt1_1_Py(Kazu1) = ch_Jbk1_1_Py - 25 + 30 - 60 - 85 + 20
        ch_Jbk1_3_Shot1_1_3Wt1_1_Dx(Kazu1) = 0
        ch_Jbk1_3_Shot1_1_3Wt1_1_Dy(Kazu1) = 0
        ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(Kazu1) = 0
        ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(Kazu1) = Pi3_2
        ch_Jbk1_3_Shot1_1_3Wt1_1_Stf(Kazu1) = 1
        ch_Jbk1_3_Shot1_1_3Wt1_1_Acnt(Kazu1) = 0
        ch_Jbk1_3_Shot1_1_3Wt1_1_Szt(Kazu1) = 0
        ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(Kazu1) = 0
        ' Active is set last, after every other field of the slot has been initialised.
        ch_Jbk1_3_Shot1_1_3Wt1_1_Active(Kazu1) = 1
    End Sub
End Class
