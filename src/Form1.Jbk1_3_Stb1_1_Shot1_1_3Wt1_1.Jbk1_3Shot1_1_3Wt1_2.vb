' Manages two groups of shot slots. The first group has one slot per enemy, per ii from 0 to 79
' and per four sub-slots. Each move pass launches a free slot from its enemy's position with a
' random velocity when its Stb flag is set, and moves it until it passes the screen margin. The
' second group has four slots that are reset together and placed one at a time near the Jbk1_1
' position. Each init routine leaves every slot parked far off-screen and inactive, ready to be
' launched or placed.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Public Class Form1
	Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Parks every slot at (-2550, -3550) with zero velocity and Active 0, which
    ''' MoveJbk1_3_Stb1_1_Shot1_1_3Wt1_1 reads as free to launch.
    ''' </summary>
    Public Sub InitJbk1_3_Stb1_1_Shot1_1_3Wt1_1()

        Dim i As Int32

        For i = 0 To ch_Teki1_1_MAX
            Dim ii As Int32

            For ii = 0 To 79
                Dim iii As Int32

                For iii = 0 To 3
                    ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Px(i, ii, iii) = -2550
                    ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Py(i, ii, iii) = -3550
                    ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Dx(i, ii, iii) = 0
                    ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Dy(i, ii, iii) = 0
                    ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Active(i, ii, iii) = 0
                    ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Sxyct(i, ii, iii) = 0
                Next iii
            Next ii
        Next i

    End Sub

    Public Sub MoveJbk1_3_Stb1_1_Shot1_1_3Wt1_1()
        Dim myRandom As Random

        ' A new Random is created on each call.
        myRandom = New Random()
        Dim i As Int32

        For i = 0 To ch_Teki1_1_MAX
            Dim ii As Int32

            For ii = 0 To 79
                Dim iii As Int32

                For iii = 0 To 3

                    ' A slot launches only when it is inactive and the flag Stb(ii, i) is 1. The
                    ' flag is indexed (ii, i), the reverse of the slot arrays.
                    If ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Active(i, ii, iii) = 0 And (ch_Jbk1_3_Shot1_1_3Wt1_1_Stb(ii, i) = 1) Then
                        ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Px(i, ii, iii) = ch_Teki1_1_Px(i) + 15
                        ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Py(i, ii, iii) = ch_Teki1_1_Py(i) + 15
                        ' Next(20) returns 0 to 19, so Dx spans -23 to 15 and leans negative. For
                        ' example, 5 - 12 - 4 gives -11.
                        ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Dx(i, ii, iii) = myRandom.Next(20) - myRandom.Next(20) - 4
                        ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Dy(i, ii, iii) = myRandom.Next(20) - myRandom.Next(20) - 4
                        ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Active(i, ii, iii) = 1
                        ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Sxyct(i, ii, iii) = 0

                    End If

                    ' A slot launched just above is also moved in this same pass.
                    If ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Active(i, ii, iii) = 1 Then
                        ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Px(i, ii, iii) += ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Dx(i, ii, iii)
                        ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Py(i, ii, iii) += ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Dy(i, ii, iii)

                        If ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Dx(i, ii, iii) = 0 Then
                            ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Dx(i, ii, iii) = 0
                        End If

                        ' This runs after the move, so a zero vertical speed becomes -20 only from
                        ' the next pass on.
                        If ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Dy(i, ii, iii) = 0 Then
                            ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Dy(i, ii, iii) = -20
                        End If

                        ' The slot is retired once it is 100 pixels or more beyond any edge of the
                        ' WG1366 by HG768 area. Clearing Stb(ii, i) keeps every free sub-slot of
                        ' this ii and enemy from launching until the flag is set again.
                        If ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Px(i, ii, iii) <= -100 Or ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Px(i, ii, iii) >= WG1366 + 100 Or ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Py(i, ii, iii) <= -100 Or ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Py(i, ii, iii) >= HG768 + 100 Then
                            ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Px(i, ii, iii) = -2550
                            ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Py(i, ii, iii) = -3550
                            ch_Jbk1_3_Shot1_1_3Wt1_1_Stb(ii, i) = 0
                            ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Active(i, ii, iii) = 0
                        End If

                    End If

                Next iii
            Next ii
        Next i

    End Sub

    ''' <summary>
    ''' Parks all four slots at (-5550, -5550), inactive. It also clears their Stb flags for every
    ''' enemy and zeroes Py_Ft and Py_St.
    ''' </summary>
    Public Sub InitJbk1_3Shot1_1_3Wt1_2()
        Dim i As Int32

        For i = 0 To 3
            ch_Jbk1_3_Shot1_1_3Wt1_2_Px(i) = -5550
            ch_Jbk1_3_Shot1_1_3Wt1_2_Py(i) = -5550
            ch_Jbk1_3_Shot1_1_3Wt1_2_Dx(i) = 0
            ch_Jbk1_3_Shot1_1_3Wt1_2_Dy(i) = 0
            ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(i) = 0
            ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(i) = 0.0
            ch_Jbk1_3_Shot1_1_3Wt1_2_Szt(i) = 0
            ch_Jbk1_3_Shot1_1_3Wt1_2_Sz(i) = 0
            ch_Jbk1_3_Shot1_1_3Wt1_2_Active(i) = 0

            ch_Jbk1_3_Shot1_1_3Wt1_2_Acnt(i) = 0

            ch_Jbk1_3_Shot1_1_3Wt1_2_Stf(i) = 0

            Dim ii As Int32
            For ii = 0 To ch_Teki1_1_MAX
                ch_Jbk1_3_Shot1_1_3Wt1_2_Stb(i, ii) = 0
            Next
        Next
        ch_Jbk1_3_Shot1_1_3Wt1_2_Py_Ft = 0
        ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St = 0

    End Sub

    ''' <summary>
    ''' Kazu1 must be 0 to 3, the slots that InitJbk1_3Shot1_1_3Wt1_2 resets. It is not
    ''' range-checked.
    ''' </summary>
    Private Sub PutJbk1_3Shot1_1_3Wt1_2(ByVal Kazu1 As Int32)

        ' The constants net to +55, plus 0.9 times ch_Jbk1_1_Rt1_2, rounded by CInt. With Px 100
        ' and Rt1_2 10, x starts at 164.
        ch_Jbk1_3_Shot1_1_3Wt1_2_Px(Kazu1) = CInt(ch_Jbk1_1_Px - 40 + 55 + 0.9 * ch_Jbk1_1_Rt1_2 + 40)
        ' The constants net to 120 above ch_Jbk1_1_Py.
        ch_Jbk1_3_Shot1_1_3Wt1_2_Py(Kazu1) = ch_Jbk1_1_Py - 25 + 30 - 60 - 85 + 20

        ch_Jbk1_3_Shot1_1_3Wt1_2_Dx(Kazu1) = 0
        ch_Jbk1_3_Shot1_1_3Wt1_2_Dy(Kazu1) = 0
        ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(Kazu1) = 0
        ' The slot starts at rest, with its direction set to 3π/2 radians.
        ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(Kazu1) = PI * 3 / 2

        ch_Jbk1_3_Shot1_1_3Wt1_2_Stf(Kazu1) = 1

        ' Acnt, Szt and Sz are zeroed so that a reused slot does not carry over old values.
        ch_Jbk1_3_Shot1_1_3Wt1_2_Acnt(Kazu1) = 0

        ch_Jbk1_3_Shot1_1_3Wt1_2_Szt(Kazu1) = 0
        ch_Jbk1_3_Shot1_1_3Wt1_2_Sz(Kazu1) = 0
        ch_Jbk1_3_Shot1_1_3Wt1_2_Active(Kazu1) = 1

    End Sub
End Class
