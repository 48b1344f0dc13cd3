' Holds the program's state for the form as public instance fields and sets its fixed limits as
' constants, with no methods of its own. Almost every field is an Integer, and each starts at zero
' by the language default. The fields are Public and not Shared, so each Form1 instance has its
' own copy, and any code holding that instance can read or change them with no checks. The Const
' members are implicitly Shared and folded in at compile time, so a changed value reaches every
' use only after a rebuild. The DesignerGenerated attribute links the class to the Windows Forms
' designer.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Eight groups of four Integers follow, each under one ch_Back0_0_ prefix with the suffixes
    ''' Px, Py, Dx and Dy. The Sd and En groups sit beside the plain group with the same number, and
    ''' all 32 fields start at zero.
    ''' </summary>
    Public ch_Back0_0_0_Px As Integer
    Public ch_Back0_0_0_Py As Integer
    Public ch_Back0_0_0_Dx As Integer
    Public ch_Back0_0_0_Dy As Integer
    Public ch_Back0_0_1_Sd_Px As Integer
    Public ch_Back0_0_1_Sd_Py As Integer
    Public ch_Back0_0_1_Sd_Dx As Integer
    Public ch_Back0_0_1_Sd_Dy As Integer
    Public ch_Back0_0_1_Px As Integer
    Public ch_Back0_0_1_Py As Integer
    Public ch_Back0_0_1_Dx As Integer
    Public ch_Back0_0_1_Dy As Integer
    Public ch_Back0_0_2_Px As Integer
    Public ch_Back0_0_2_Py As Integer
    Public ch_Back0_0_2_Dx As Integer
    Public ch_Back0_0_2_Dy As Integer
    Public ch_Back0_0_2_En_Px As Integer
    Public ch_Back0_0_2_En_Py As Integer
    Public ch_Back0_0_2_En_Dx As Integer
    Public ch_Back0_0_2_En_Dy As Integer
    Public ch_Back0_0_3_Sd_Px As Integer
    Public ch_Back0_0_3_Sd_Py As Integer
    Public ch_Back0_0_3_Sd_Dx As Integer
    Public ch_Back0_0_3_Sd_Dy As Integer
    Public ch_Back0_0_3_Px As Integer
    Public ch_Back0_0_3_Py As Integer
    Public ch_Back0_0_3_Dx As Integer
    Public ch_Back0_0_3_Dy As Integer
    Public ch_Back0_0_9_Px As Integer
    Public ch_Back0_0_9_Py As Integer
    Public ch_Back0_0_9_Dx As Integer
    Public ch_Back0_0_9_Dy As Integer

    ''' <summary>
    ''' No constant in this class bounds these two Integers, so their range is limited only by
    ''' Integer itself.
    ''' </summary>
    Public AutoPlay_Jiki1_1_Cmt As Integer
    Public AutoPlay_Jiki1_1_Cm As Integer

    ''' <summary>
    ''' Each Drt Integer is paired with a Double of the same number. Dr1 and Dr2 are the only Double
    ''' fields here, so only they can hold fractional values.
    ''' </summary>
    Public AutoPlay_Jiki1_1_Drt1 As Integer
    Public AutoPlay_Jiki1_1_Dr1 As Double

    Public AutoPlay_Jiki1_1_Drt2 As Integer
    Public AutoPlay_Jiki1_1_Dr2 As Double

    Public ch_Jbk1_1_Py As Integer
    Public ch_Jbk1_1_Dx As Integer
    Public ch_Jbk1_1_Dy As Integer
    Public ch_Jbk1_1_Rt1_1 As Integer
    Public ch_Jbk1_1_Rt1_3 As Integer
    Public ch_Jbk1_1_Rt1_4 As Integer
    Public ch_Jbk1_1_BkfCt1_1 As Integer
    Public ch_Jbk1_1_BkfCnt1_1 As Integer
    Public ch_Jbk1_1_Active As Integer
    ''' <summary>
    ''' Each BW limit equals 36×n−1 for its step n, giving 35, 71, 107, 143 and 179. A zero-based
    ''' count that runs up to and including it covers 36, 72, 108, 144 or 180 values. The _0 and _1
    ''' counters of a pair share one limit.
    ''' </summary>
    Public ch_Jbk1_1_BW_Val0_0_0_cnt As Integer
    Public Const ch_Jbk1_1_BW_Val0_0_0_MAX As Integer = 35
    Public ch_Jbk1_1_BW_Val0_0_1_cnt As Integer
    Public Const ch_Jbk1_1_BW_Val0_0_1_MAX As Integer = 35
    Public ch_Jbk1_1_BW2_Val0_0_0_cnt As Integer
    Public Const ch_Jbk1_1_BW2_Val0_0_0_MAX As Integer = 71
    Public ch_Jbk1_1_BW2_Val0_0_1_cnt As Integer
    Public Const ch_Jbk1_1_BW2_Val0_0_1_MAX As Integer = 71
    Public ch_Jbk1_1_BW3_Val0_0_0_cnt As Integer
    Public Const ch_Jbk1_1_BW3_Val0_0_0_MAX As Integer = 107
    Public ch_Jbk1_1_BW3_Val0_0_1_cnt As Integer
    Public Const ch_Jbk1_1_BW3_Val0_0_1_MAX As Integer = 107
    Public ch_Jbk1_1_BW4_Val0_0_0_cnt As Integer
    Public Const ch_Jbk1_1_BW4_Val0_0_0_MAX As Integer = 143
    Public ch_Jbk1_1_BW4_Val0_0_1_cnt As Integer
    Public Const ch_Jbk1_1_BW4_Val0_0_1_MAX As Integer = 143
    Public ch_Jbk1_1_BW5_Val0_0_0_cnt As Integer
    Public Const ch_Jbk1_1_BW5_Val0_0_0_MAX As Integer = 179
    Public ch_Jbk1_1_BW5_Val0_0_1_cnt As Integer
    Public Const ch_Jbk1_1_BW5_Val0_0_1_MAX As Integer = 179
    ''' <summary>
    ''' The Shot and Stb limits repeat unchanged for ch_Jbk1_2, ch_Jbk1_3 and ch_Jiki1_1. Each Shot
    ''' MAX is 79, which is 80 values from zero, and each Stb MAX is 3, which is 4 values from zero.
    ''' </summary>
    Public Const ch_Jbk1_2_Shot1_1_3Wt1_1_MAX As Integer = 79
    Public ch_Jbk1_2_Shot1_1_3Wt1_1_Py_Ft As Integer
    Public ch_Jbk1_2_Shot1_1_3Wt1_1_Py_St As Integer
    Public Const ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_MAX As Integer = 3
    Public Const ch_Jbk1_2_Shot1_1_3Wt1_2_MAX As Integer = 79
    Public ch_Jbk1_2_Shot1_1_3Wt1_2_Py_Ft As Integer
    Public ch_Jbk1_2_Shot1_1_3Wt1_2_Py_St As Integer
    Public Const ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_MAX As Integer = 3
    Public Const ch_Jbk1_3_Shot1_1_3Wt1_1_MAX As Integer = 79
    Public ch_Jbk1_3_Shot1_1_3Wt1_1_Py_St As Integer
    Public Const ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_MAX As Integer = 3
    Public Const ch_Jbk1_3_Shot1_1_3Wt1_2_MAX As Integer = 79
    Public ch_Jbk1_3_Shot1_1_3Wt1_2_Py_Ft As Integer
    Public ch_Jbk1_3_Shot1_1_3Wt1_2_Py_St As Integer
    Public Const ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_MAX As Integer = 3

    ''' <summary>
    ''' ch_Jbkf1_1 keeps its own set of the same kinds of counters as ch_Jbk1_1. Its BW limits stop
    ''' at BW3, while ch_Jbk1_1 goes on to BW5.
    ''' </summary>
    Public ch_Jbkf1_1_Px As Integer
    Public ch_Jbkf1_1_Py As Integer
    Public ch_Jbkf1_1_Dx As Integer
    Public ch_Jbkf1_1_Dy As Integer
    Public ch_Jbkf1_1_Rt1_1 As Integer
    Public ch_Jbkf1_1_Rt1_2 As Integer
    Public ch_Jbkf1_1_Rt1_3 As Integer
    Public ch_Jbkf1_1_Rt1_4 As Integer
    Public ch_Jbkf1_1_BkfCt1_1 As Integer
    Public ch_Jbkf1_1_BkfCnt1_1 As Integer
    Public ch_Jbkf1_1_Active As Integer

    Public ch_Jbkf1_1_BW_Val0_0_0_cnt As Integer
    Public Const ch_Jbkf1_1_BW_Val0_0_0_MAX As Integer = 35
    Public ch_Jbkf1_1_BW_Val0_0_1_cnt As Integer
    Public Const ch_Jbkf1_1_BW_Val0_0_1_MAX As Integer = 35

    Public ch_Jbkf1_1_BW2_Val0_0_0_cnt As Integer
    Public Const ch_Jbkf1_1_BW2_Val0_0_0_MAX As Integer = 71
    Public ch_Jbkf1_1_BW2_Val0_0_1_cnt As Integer
    Public Const ch_Jbkf1_1_BW2_Val0_0_1_MAX As Integer = 71

    Public ch_Jbkf1_1_BW3_Val0_0_0_cnt As Integer
    Public Const ch_Jbkf1_1_BW3_Val0_0_0_MAX As Integer = 107
    Public ch_Jbkf1_1_BW3_Val0_0_1_cnt As Integer
    Public Const ch_Jbkf1_1_BW3_Val0_0_1_MAX As Integer = 107

    Public ch_Jiki1_1_Px As Integer
    Public ch_Jiki1_1_Py As Integer
    Public ch_Jiki1_1_Dx As Integer
    Public ch_Jiki1_1_Dy As Integer

    Public ch_Jiki1_1_Sx1_1 As Integer
    Public ch_Jiki1_1_Sx1_2 As Integer
    Public ch_Jiki1_1_Sy1_1 As Integer
    Public ch_Jiki1_1_Sy1_2 As Integer

    Public ch_Jiki1_1_Acnt As Integer
    Public ch_Jiki1_1_Acn As Integer

    Public ch_Jiki1_1_BkfCt1_1 As Integer
    Public ch_Jiki1_1_BkfCnt1_1 As Integer

    Public ch_Jiki1_1_BonBon As Integer
    Public ch_Jiki1_1_BonBon_Cnt As Integer

    Public ch_Jiki1_1_Active As Integer

    Public ch_Jiki1_1_Bakuhatuen1_1_0_cnt As Integer
    ''' <summary>
    ''' 20 * 8 is folded at compile time to 160.
    ''' </summary>
    Public Const ch_Jiki1_1_Bakuhatuen1_1_0_MAX As Integer = 20 * 8
    Public Const ch_Jiki1_1_Shot1_1_3Wt1_1_MAX As Integer = 79
    Public ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft As Integer
    Public ch_Jiki1_1_Shot1_1_3Wt1_1_Py_St As Integer
    Public Const ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_MAX As Integer = 3

    Public Const ch_Jiki1_1_Stb1_1_RayShot1_1_MAX As Integer = 7
    ''' <summary>
    ''' ch_Teki1_1_MAX (245) and ch_Teki1_1_num (55) are separate constants, and neither is derived
    ''' from the other.
    ''' </summary>
    Public Const ch_Teki1_1_MAX As Integer = 245
    Public Const ch_Teki1_1_num As Integer = 55

    Public Const ch_Teki1_1_Bakuhatuen1_1_0_MAX As Integer = 64
    Public Const ch_Teki1_1_M_Val1_1_0_MAX As Integer = 16
    Public Const ch_Teki1_1_M_Val1_1_1_MAX As Integer = 16


    Public Const ch_Teki1_1_M_Bakuhatuen1_1_0_MAX As Integer = 16


    ''' <summary>
    ''' The V1_5 limits of 4 give 5 values from zero, and the Hou_V1_36 pair of 35 gives 36.
    ''' </summary>
    Public Const ch_Teki1_1_Hou_V1_5_Val0_0_0_MAX As Integer = 4
    Public Const ch_Teki1_1_Hou_V1_36_Val0_0_0_MAX As Integer = 35
    Public Const ch_Teki1_1_Hou_V1_36_Val0_0_1_MAX As Integer = 35
    Public Const ch_Teki1_1_V1_5_Val0_0_0_MAX As Integer = 4

    ''' <summary>
    ''' The V_En pair uses 71, which is 36×2−1 like the BW2 limits.
    ''' </summary>
    Public Const ch_Teki1_1_V_En_Val1_1_0_MAX As Integer = 71

    Public Const ch_Teki1_1_V_En_Val1_1_1_MAX As Integer = 71

    ''' <summary>
    ''' In the V1_k limits below, V1_2 and the ek and cs ones equal 10×k−1, for example 19, 39 and
    ''' 79. The plain V1_6 to V1_20 equal 20×k−1, for example 119 and 399.
    ''' </summary>
    Public Const ch_Teki1_1_V1_2_Val0_0_0_MAX As Integer = 19

    Public Const ch_Teki1_1_V1_4_ek_Val0_0_0_MAX As Integer = 39
    Public Const ch_Teki1_1_V1_8_ek_Val0_0_0_MAX As Integer = 79

    Public Const ch_Teki1_1_V1_4_cs_Val0_0_0_MAX As Integer = 39

    Public Const ch_Teki1_1_V1_6_cs_Val0_0_0_MAX As Integer = 59

    Public Const ch_Teki1_1_V1_8_cs_Val0_0_0_MAX As Integer = 79
    ''' <summary>
    ''' 79 + 20 makes 99, which is 10×10−1, in line with the other cs limits.
    ''' </summary>
    Public Const ch_Teki1_1_V1_10_cs_Val0_0_0_MAX As Integer = 79 + 20

    Public Const ch_Teki1_1_V1_6_Val0_0_0_MAX As Integer = 119

    Public Const ch_Teki1_1_V1_10_Val0_0_0_MAX As Integer = 199

    Public Const ch_Teki1_1_V1_12_Val0_0_0_MAX As Integer = 239

    Public Const ch_Teki1_1_V1_16_Val0_0_0_MAX As Integer = 319

    ''' <summary>
    ''' 2 * 8 * 25 - 1 comes to 399, which is 20×20−1 and so follows the same rule as V1_6 to V1_16.
    ''' </summary>
    Public Const ch_Teki1_1_V1_20_Val0_0_0_MAX As Integer = 2 * 8 * 25 - 1

    Public Const ch_Teki1_1_V36_Val0_0_0_MAX As Integer = 35
    Public Const ch_Teki1_1_V36_Val0_0_1_MAX As Integer = 35

    ''' <summary>
    ''' 35 + 1 + 36 + 35 folds to 107. Each later pair adds 36, so V36_3 to V36_6 come to 107, 143,
    ''' 179 and 215, each 36×n−1 for the n in its name.
    ''' </summary>
    Public Const ch_Teki1_1_V36_3_Val0_0_0_MAX As Integer = 35 + 1 + 36 + 35
    Public Const ch_Teki1_1_V36_3_Val0_0_1_MAX As Integer = 35 + 1 + 36 + 35
    Public Const ch_Teki1_1_V36_4_Val0_0_0_MAX As Integer = 35 + 1 + 36 + 35 + 36
    Public Const ch_Teki1_1_V36_4_Val0_0_1_MAX As Integer = 35 + 1 + 36 + 35 + 36
    Public Const ch_Teki1_1_V36_5_Val0_0_0_MAX As Integer = 35 + 1 + 36 + 35 + 36 + 36
    Public Const ch_Teki1_1_V36_5_Val0_0_1_MAX As Integer = 35 + 1 + 36 + 35 + 36 + 36
    Public Const ch_Teki1_1_V36_6_Val0_0_0_MAX As Integer = 35 + 1 + 36 + 35 + 36 + 36 + 36
    Public Const ch_Teki1_1_V36_6_Val0_0_1_MAX As Integer = 35 + 1 + 36 + 35 + 36 + 36 + 36





    Public ch_Teki1_1_55_Bakuhatuen1_1_0_cnt As Integer
    Public Const ch_Teki1_1_55_Bakuhatuen1_1_0_MAX As Integer = 128
    Public ch_Teki1_1_55_Bakuhatuen1_1_1_cnt As Integer
    ''' <summary>
    ''' 128 * 2 makes 256, twice the Bakuhatuen1_1_0 limit, and each of the two limits has its own
    ''' counter.
    ''' </summary>
    Public Const ch_Teki1_1_55_Bakuhatuen1_1_1_MAX As Integer = 128 * 2

    Public ch_Teki1_1_55_V36_LW_Val0_0_0_cnt As Integer
    Public Const ch_Teki1_1_55_V36_LW_Val0_0_0_MAX As Integer = 35
    Public ch_Teki1_1_55_V36_LW_Val0_0_1_cnt As Integer
    Public Const ch_Teki1_1_55_V36_LW_Val0_0_1_MAX As Integer = 35

    Public ch_Teki1_1_55_V36_LW3_Val0_0_0_cnt As Integer
    ''' <summary>
    ''' 35 + 36 + 36 folds to 107, the same value as the BW3 limits, here written as a sum.
    ''' </summary>
    Public Const ch_Teki1_1_55_V36_LW3_Val0_0_0_MAX As Integer = 35 + 36 + 36

    Public ch_Teki1_1_55_V36_LW3_Val0_0_1_cnt As Integer
    Public Const ch_Teki1_1_55_V36_LW3_Val0_0_1_MAX As Integer = 35 + 36 + 36

    Public ch_Teki1_1_55_V36_BW_Val0_0_0_cnt As Integer
    Public Const ch_Teki1_1_55_V36_BW_Val0_0_0_MAX As Integer = 35

    Public ch_Teki1_1_55_V36_BW_Val0_0_1_cnt As Integer
    Public Const ch_Teki1_1_55_V36_BW_Val0_0_1_MAX As Integer = 35

    Public ch_Teki1_1_55_V36_BW2_Val0_0_0_cnt As Integer
    ''' <summary>
    ''' 35 * 2 + 1 gives 71, the same as the other BW2 limits, although it is written as a different
    ''' expression. BW3 to BW6 then go on at 107, 143, 179 and 215.
    ''' </summary>
    Public Const ch_Teki1_1_55_V36_BW2_Val0_0_0_MAX As Integer = 35 * 2 + 1

    Public ch_Teki1_1_55_V36_BW2_Val0_0_1_cnt As Integer
    Public Const ch_Teki1_1_55_V36_BW2_Val0_0_1_MAX As Integer = 35 * 2 + 1

    Public ch_Teki1_1_55_V36_BW3_Val0_0_0_cnt As Integer
    Public Const ch_Teki1_1_55_V36_BW3_Val0_0_0_MAX As Integer = 107

    Public ch_Teki1_1_55_V36_BW3_Val0_0_1_cnt As Integer
    Public Const ch_Teki1_1_55_V36_BW3_Val0_0_1_MAX As Integer = 107

    Public ch_Teki1_1_55_V36_BW4_Val0_0_0_cnt As Integer
    Public Const ch_Teki1_1_55_V36_BW4_Val0_0_0_MAX As Integer = 143

    Public ch_Teki1_1_55_V36_BW4_Val0_0_1_cnt As Integer
    Public Const ch_Teki1_1_55_V36_BW4_Val0_0_1_MAX As Integer = 143

    Public ch_Teki1_1_55_V36_BW5_Val0_0_0_cnt As Integer
    Public Const ch_Teki1_1_55_V36_BW5_Val0_0_0_MAX As Integer = 179

    Public ch_Teki1_1_55_V36_BW5_Val0_0_1_cnt As Integer
    Public Const ch_Teki1_1_55_V36_BW5_Val0_0_1_MAX As Integer = 179

    Public ch_Teki1_1_55_V36_BW6_Val0_0_0_cnt As Integer
    Public Const ch_Teki1_1_55_V36_BW6_Val0_0_0_MAX As Integer = 215

    Public ch_Teki1_1_55_V36_BW6_Val0_0_1_cnt As Integer
    Public Const ch_Teki1_1_55_V36_BW6_Val0_0_1_MAX As Integer = 215


    Public Const ch_Item1_1_MAX As Integer = 8

    ''' <summary>
    ''' 8 * 45 - 1 is 359, one less than 45 times ch_Item1_1_MAX.
    ''' </summary>
    Public Const ch_Item1_1_55_MAX As Integer = 8 * 45 - 1
    ''' <summary>
    ''' These counters start at zero and have a limit of 35 each, the same span as the first BW
    ''' step.
    ''' </summary>
    Public ch_Lock_Layer_Ob_V6_Val0_0_0_cnt As Integer
    Public Const ch_Lock_Layer_Ob_V6_Val0_0_0_MAX As Integer = 35
    Public ch_Lock_Layer_Ob_V6_Val0_0_1_cnt As Integer
    Public Const ch_Lock_Layer_Ob_V6_Val0_0_1_MAX As Integer = 35

    ''' <summary>
    ''' ch_StaffRoll1_1 has the same Px, Py, Dx and Dy set of four as the ch_Back groups.
    ''' </summary>
    Public ch_StaffRoll1_1_Px As Integer
    Public ch_StaffRoll1_1_Py As Integer
    Public ch_StaffRoll1_1_Dx As Integer
    Public ch_StaffRoll1_1_Dy As Integer
    Public Const ch_Raystar1_1_MAX As Integer = 8
    ''' <summary>
    ''' This 128 equals the ch_Teki1_1_55 Bakuhatuen1_1_0 limit but is declared on its own, so
    ''' changing one leaves the other as it is.
    ''' </summary>
    Public Const ch_Raystar1_1_Bakuhatuen1_1_0_MAX As Integer = 128
    Public Const PI As Double = Math.PI
    ''' <summary>
    ''' PI and PAI both hold Math.PI, so either name yields the same Double.
    ''' </summary>
    Public Const PAI As Double = Math.PI
    ''' <summary>
    ''' 3 * Math.PI / 2 is about 4.712, three quarters of 2π.
    ''' </summary>
    Public Const Pi3_2 As Double = 3 * Math.PI / 2

    'Required by the Microsoft Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
