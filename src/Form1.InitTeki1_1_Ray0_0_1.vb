' Resets each Teki1_1 Ray0_0_1 ww0_0_1 array entry for every i up to ch_Teki1_1_MAX and ii up to
' ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX: coordinates go to -2550 and -3550, all other fields to 0.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    Public Sub InitTeki1_1_Ray0_0_1()

        Dim i As Integer
        Dim ii As Object
        Dim iii As Integer
        For i = 0 To ch_Teki1_1_MAX
            ' ii is declared Object, so using it as an array index relies on the late-bound
            ' conversion that Option Strict Off allows.
            For ii = 0 To ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX
                ' The bound 20 is fixed, so every third dimension must allow index 20 (21
                ' entries), or IndexOutOfRangeException is thrown.
                For iii = 0 To 20
                    sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(i, ii, iii) = -2550
                    sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(i, ii, iii) = -3550
                    sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_active(i, ii, iii) = 0
                    bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(i, ii, iii) = 0
                    bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr2(i, ii, iii) = 0
                    bl_Teki1_1_Ray0_0_1_ww0_0_1_D_Mt(i, ii, iii) = 0
                    bl_Teki1_1_Ray0_0_1_ww0_0_1_dx(i, ii, iii) = 0
                    bl_Teki1_1_Ray0_0_1_ww0_0_1_dy(i, ii, iii) = 0
                    sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_rot(i, ii, iii) = 0
                    bl_Teki1_1_Ray0_0_1_ww0_0_1_D_Mv(i, ii, iii) = 0
                    bl_Teki1_1_Ray0_0_1_ww0_0_1_stf(i, ii, iii) = 0
                Next iii
                ' These per-ii fields are cleared once, after all 21 inner entries.
                bl_Teki1_1_Ray0_0_1_ww0_0_1_Set_Active(i, ii) = 0
                bl_Teki1_1_Ray0_0_1_ww0_0_1_St(i, ii) = 0
                bl_Teki1_1_Ray0_0_1_ww0_0_1_On(i, ii) = 0

                ' Same -2550, -3550 pair as the per-entry coordinates.
                ch_Teki1_1_Ray0_0_1_ww0_0_1_x(i, ii) = -2550
                ch_Teki1_1_Ray0_0_1_ww0_0_1_y(i, ii) = -3550
                bl_Teki1_1_Ray0_0_1_ww0_0_1_Suugi100(i, ii) = 0
                bl_Teki1_1_Ray0_0_1_ww0_0_1_Suugi100_2(i, ii) = 0
            Next ii
        Next i

    End Sub
End Class
