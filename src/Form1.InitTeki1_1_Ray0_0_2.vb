Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Must run before play. Every array here must already be allocated, or the first store throws
	''' a NullReferenceException.
	''' </summary>
	Sub InitTeki1_1_Ray0_0_2()
Dim ik2_Max As Integer
Dim ikt As Object
Dim iky2 As Integer

		For ik2_Max = 0 To ch_Teki1_1_MAX
			' The loop variable and bound are Object, so this loop is late-bound and its bound is
			' converted at run time.
			For ikt = 0 To ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX
				For iky2 = 0 To 20
					' -2550 and -3550 place the bullet off screen. The volley origin below uses
					' the same pair.
					sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(ik2_Max, ikt, iky2) = -2550
					sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(ik2_Max, ikt, iky2) = -3550
					sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_active(ik2_Max, ikt, iky2) = 0
					bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr(ik2_Max, ikt, iky2) = 0
					bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr2(ik2_Max, ikt, iky2) = 0
					bl_Teki1_1_Ray0_0_2_ww0_0_2_D_Mt(ik2_Max, ikt, iky2) = 0

					bl_Teki1_1_Ray0_0_2_ww0_0_2_dx(ik2_Max, ikt, iky2) = 0
					bl_Teki1_1_Ray0_0_2_ww0_0_2_dy(ik2_Max, ikt, iky2) = 0
					sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_rot(ik2_Max, ikt, iky2) = 0
					bl_Teki1_1_Ray0_0_2_ww0_0_2_D_Mv(ik2_Max, ikt, iky2) = 0
					bl_Teki1_1_Ray0_0_2_ww0_0_2_stf(ik2_Max, ikt, iky2) = 0
				Next iky2
				' Volley-level flags, timers and origin hold one entry per enemy slot and volley.
				bl_Teki1_1_Ray0_0_2_ww0_0_2_Set_Active(ik2_Max, ikt) = 0
				bl_Teki1_1_Ray0_0_2_ww0_0_2_St(ik2_Max, ikt) = 0
				bl_Teki1_1_Ray0_0_2_ww0_0_2_On(ik2_Max, ikt) = 0
				ch_Teki1_1_Ray0_0_2_ww0_0_2_x(ik2_Max, ikt) = -2550
				ch_Teki1_1_Ray0_0_2_ww0_0_2_y(ik2_Max, ikt) = -3550
				bl_Teki1_1_Ray0_0_2_ww0_0_2_Suugi100(ik2_Max, ikt) = 0
				bl_Teki1_1_Ray0_0_2_ww0_0_2_Suugi100_2(ik2_Max, ikt) = 0
			Next ikt
		Next ik2_Max
	End Sub

End Class
