Partial Public Class Form1
    Inherits Form

    Public ch_Jbk1_1_Px%
    Public ch_Jbk1_1_Rt1_2%
    Public ch_Jbk1_3_Shot1_1_3Wt1_1_Py_Ft%
    ''' <summary>
    ''' The arrays need at least (245, 79, 3) bounds before this runs. The launch-flag array is not
    ''' reset here.
    ''' </summary>
    Sub InitJbk1_2_Stb1_1_Shot1_1_3Wt1_2()
        For m_Suu% = 0 To ch_Teki1_1_MAX
            For m_j% = 0 To 79
                For m_i% = 0 To 3
                    ' This off-screen parking spot is only used while the bullet is inactive, so
                    ' the bounds test never sees it.
                    ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Px(m_Suu, m_j, m_i) = -2550
                    ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Py(m_Suu, m_j, m_i) = -3550
                    ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Dx(m_Suu, m_j, m_i) = 0
                    ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Dy(m_Suu, m_j, m_i) = 0
                    ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Active(m_Suu, m_j, m_i) = 0
                    ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Sxyct(m_Suu, m_j, m_i) = 0
                Next m_i
            Next m_j
        Next m_Suu
    End Sub
    Sub MoveJbk1_2_Stb1_1_Shot1_1_3Wt1_2()
        Dim m_rnd As New Random
        For m_Suu% = 0 To ch_Teki1_1_MAX
            For m_j% = 0 To 79
                For m_i% = 0 To 3
                    ' The launch flag is indexed (burst, enemy), the reverse of the bullet arrays.
                    ' One set flag relaunches every inactive bullet of that burst, up to four at
                    ' once.
                    If ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Active(m_Suu, m_j, m_i) = 0 And ch_Jbk1_2_Shot1_1_3Wt1_2_Stb(m_j, m_Suu) = 1 Then
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Px(m_Suu, m_j, m_i) = ch_Teki1_1_Px(m_Suu) + 15
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Py(m_Suu, m_j, m_i) = ch_Teki1_1_Py(m_Suu) + 15
                        ' Each Next(20) gives 0 to 19, so a step runs from -23 to 15. The -4 pulls
                        ' bullets left on average, and up for Dy.
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Dx(m_Suu, m_j, m_i) = m_rnd.Next(20) - m_rnd.Next(20) - 4
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Dy(m_Suu, m_j, m_i) = m_rnd.Next(20) - m_rnd.Next(20) - 4
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Active(m_Suu, m_j, m_i) = 1
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Sxyct(m_Suu, m_j, m_i) = 0
                    End If
                    If ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Active(m_Suu, m_j, m_i) = 1 Then
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Px(m_Suu, m_j, m_i) += ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Dx(m_Suu, m_j, m_i)
                        ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Py(m_Suu, m_j, m_i) += ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Dy(m_Suu, m_j, m_i)
                        If ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Dx(m_Suu, m_j, m_i) = 0 Then ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Dx(m_Suu, m_j, m_i) = 0
                        ' A burst with no vertical step gets -20 after this frame's move, so it
                        ' flies off the top.
                        If ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Dy(m_Suu, m_j, m_i) = 0 Then ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Dy(m_Suu, m_j, m_i) = -20
                        ' Bullets may go 100 pixels past any screen edge before they are retired.
                        If ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Px(m_Suu, m_j, m_i) <= -100 _
                        Or ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Px(m_Suu, m_j, m_i) >= WG1366 + 100 _
                        Or ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Py(m_Suu, m_j, m_i) <= -100 _
                        Or ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Py(m_Suu, m_j, m_i) >= HG768 + 100 Then
                            ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Px(m_Suu, m_j, m_i) = -2550
                            ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Py(m_Suu, m_j, m_i) = -3550
                            ' When one of a burst's four bullets leaves, its flag clears, and that
                            ' burst's inactive bullets stop relaunching.
                            ch_Jbk1_2_Shot1_1_3Wt1_2_Stb(m_j, m_Suu) = 0
                            ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Active(m_Suu, m_j, m_i) = 0
                        End If
                    End If
                Next m_i
            Next m_j
        Next m_Suu
    End Sub
    Sub InitJbk1_3Shot1_1_3Wt1_1()
        For m_Suu% = 0 To 3
            ch_Jbk1_3_Shot1_1_3Wt1_1_Px(m_Suu) = -5550
            ch_Jbk1_3_Shot1_1_3Wt1_1_Py(m_Suu) = -5550
            ch_Jbk1_3_Shot1_1_3Wt1_1_Dx(m_Suu) = 0
            ch_Jbk1_3_Shot1_1_3Wt1_1_Dy(m_Suu) = 0
            ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(m_Suu) = 0
            ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(m_Suu) = 0
            ch_Jbk1_3_Shot1_1_3Wt1_1_Szt(m_Suu) = 0
            ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(m_Suu) = 0
            ch_Jbk1_3_Shot1_1_3Wt1_1_Active(m_Suu) = 0
            ch_Jbk1_3_Shot1_1_3Wt1_1_Acnt(m_Suu) = 0
            ch_Jbk1_3_Shot1_1_3Wt1_1_Stf(m_Suu) = 0
            For m_j% = 0 To ch_Teki1_1_MAX
                ch_Jbk1_3_Shot1_1_3Wt1_1_Stb(m_Suu, m_j) = 0
            Next m_j
        Next m_Suu
        ch_Jbk1_3_Shot1_1_3Wt1_1_Py_Ft = 0
        ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St = 0
    End Sub
    Private Sub PutJbk1_3Shot1_1_3Wt1_1(ByVal m_Suu As Integer)
        ' The two 40s cancel. With Px 600 and Rt 100, this gives 600 - 55 - 90 = 455.
        ch_Jbk1_3_Shot1_1_3Wt1_1_Px(m_Suu) = CInt(ch_Jbk1_1_Px - 40 - 55 - 0.9 * ch_Jbk1_1_Rt1_2 + 40)
        ' This is a net offset of -140 from the player.
        ch_Jbk1_3_Shot1_1_3Wt1_1_Py(m_Suu) = ch_Jbk1_1_Py - 25 + 30 - 60 - 85 + 20
        ch_Jbk1_3_Shot1_1_3Wt1_1_Dx(m_Suu) = 0
        ch_Jbk1_3_Shot1_1_3Wt1_1_Dy(m_Suu) = 0
        ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(m_Suu) = 0
        ' This is 3π/2 radians.
        ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(m_Suu) = Pi3_2
        ch_Jbk1_3_Shot1_1_3Wt1_1_Stf(m_Suu) = 1
        ch_Jbk1_3_Shot1_1_3Wt1_1_Acnt(m_Suu) = 0
        ch_Jbk1_3_Shot1_1_3Wt1_1_Szt(m_Suu) = 0
        ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(m_Suu) = 0
        ch_Jbk1_3_Shot1_1_3Wt1_1_Active(m_Suu) = 1
    End Sub
End Class
