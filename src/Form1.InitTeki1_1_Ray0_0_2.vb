' Resets every slot of the Teki1_1_Ray0_0_2 ww0_0_2 arrays by nesting loops over the first index,
' the group index and each entry, setting x and y to -2550 and -3550 and every other field to
' zero.
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	Sub InitTeki1_1_Ray0_0_2()
Dim i As Integer
Dim ii As Object
Dim iii As Integer

		For i = 0 To ch_Teki1_1_MAX
			For ii = 0 To ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX
				' Entry indices run 0 to 20, clearing 21 entries per group, so the third dimension
				' must reach at least 20.
				For iii = 0 To 20
					sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(i, ii, iii) = -2550
					sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(i, ii, iii) = -3550
					sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_active(i, ii, iii) = 0
					bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr(i, ii, iii) = 0
					bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr2(i, ii, iii) = 0
					bl_Teki1_1_Ray0_0_2_ww0_0_2_D_Mt(i, ii, iii) = 0

					bl_Teki1_1_Ray0_0_2_ww0_0_2_dx(i, ii, iii) = 0
					bl_Teki1_1_Ray0_0_2_ww0_0_2_dy(i, ii, iii) = 0
					sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_rot(i, ii, iii) = 0
					bl_Teki1_1_Ray0_0_2_ww0_0_2_D_Mv(i, ii, iii) = 0
					bl_Teki1_1_Ray0_0_2_ww0_0_2_stf(i, ii, iii) = 0
				Next iii
				' Per-group fields are cleared once each group's entries are done, and the group
				' position gets the same coordinates as its entries.
				bl_Teki1_1_Ray0_0_2_ww0_0_2_Set_Active(i, ii) = 0
				bl_Teki1_1_Ray0_0_2_ww0_0_2_St(i, ii) = 0
				bl_Teki1_1_Ray0_0_2_ww0_0_2_On(i, ii) = 0
				ch_Teki1_1_Ray0_0_2_ww0_0_2_x(i, ii) = -2550
				ch_Teki1_1_Ray0_0_2_ww0_0_2_y(i, ii) = -3550
				bl_Teki1_1_Ray0_0_2_ww0_0_2_Suugi100(i, ii) = 0
				bl_Teki1_1_Ray0_0_2_ww0_0_2_Suugi100_2(i, ii) = 0
			Next ii
		Next i
	End Sub

End Class
