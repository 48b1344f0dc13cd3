' Holds the private per-instance state of Form1, a WinForms Form, plus its constructor: scalar
' Integer settings and counters with their starting values, and many groups of parallel arrays,
' most of whose members share the same bounds so one index or index pair selects matching x, y,
' dx, dy, dr, active and related entries across a group. Every field is declared with Dim at class
' level, so it is Private to Form1 and created afresh for each instance. Field initializers,
' including every array allocation, run in declaration order before the body of Sub New. The
' arrays are fixed-size: bound 245 gives 246 slots, and indexing past a bound throws
' IndexOutOfRangeException rather than growing the array.
Imports System.Media
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Sub New runs after every field initializer in Form1, so all arrays below are already
    ''' allocated and zero-filled when InitializeComponent is called; a Form subclass that declares
    ''' its own Sub New must make this call itself, or the designer-built controls are never
    ''' created.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' m_Back_No starts at 0 and m_Jiki_No at 1; as plain Integer fields these starting values are
    ''' applied once, when a Form1 is constructed, and nothing restores them automatically
    ''' afterwards.
    ''' </summary>
    Dim m_Back_No As Integer = 0
    Dim m_Jiki_No As Integer = 1

    ''' <summary>
    ''' No initializer, so it starts at 0; m_Jiki_Suu below starts at 50000, far inside Integer's
    ''' limit of 2,147,483,647, and Integer arithmetic that passes that limit raises
    ''' OverflowException unless the project removes integer overflow checks.
    ''' </summary>
    Dim m_Jiki_Totalkougeki_val_0 As Integer
    Dim m_Jiki_Suu As Integer = 50000
    ''' <summary>
    ''' m_Lock_On, m_Laser_On and their _No partners are Integer, not Boolean, and all four start at
    ''' 1; in VB, True converts to -1, so comparing one of these with True would test for -1 and not
    ''' match the starting value 1.
    ''' </summary>
    Dim m_Lock_On As Integer = 1
    Dim m_Lock_On_No As Integer = 1
    Dim m_Laser_On As Integer = 1
    Dim m_Laser_On_No As Integer = 1

    ''' <summary>
    ''' Starts at -400 rather than 0, so the value stays negative until 400 has been added to it;
    ''' m_GameTime_Max_cnt and m_GameTime_mode_cnt below have no initializer and start at 0.
    ''' </summary>
    Dim m_GameTime As Integer = -400
    Dim m_GameTime_Max_cnt As Integer
    Dim m_GameTime_mode_cnt As Integer

    ''' <summary>
    ''' m_Score and the four counters beneath it start at 0 and share the Integer range; m_HiScore
    ''' below also starts at 0, so construction alone carries no earlier value over to a new Form1.
    ''' </summary>
    Dim m_Score As Integer = 0
    Dim m_Gekituisuu As Integer = 0
    Dim m_Itemusuu As Integer = 0
    Dim m_CoinItemusuu As Integer = 0
    Dim m_Totalsuu As Integer = 0

    Dim m_HiScore As Integer = 0


    '====================
    'ディスプレイの設定
    '====================
    Dim Rsx As Integer
    ''' <summary>
    ''' Rsx above and these four Integers have no initializer, so each reads 0 until something
    ''' assigns it; being instance fields, a second Form1 gets its own zeroed copies.
    ''' </summary>
    Dim Rsy As Integer
    Dim G1x As Integer
    Dim G1y As Integer
    Dim G2y As Integer

    '====================
    'ウィンドウの設定
    '====================
    Dim offset_window As Integer
    ''' <summary>
    ''' The window offsets, like the display values above, have no initializer and read 0 until
    ''' assigned.
    ''' </summary>
    Dim offset_window2 As Integer
    Dim offset_window_y As Integer
    Dim offset_window_y2 As Integer
    ''' <summary>
    ''' SetBounds0_x, SetBounds0_width and the y and height pair below all start at 0, so any use of
    ''' them before assignment sees a zero position and zero size.
    ''' </summary>
    Dim SetBounds0_x As Integer
    Dim SetBounds0_width As Integer

    Dim SetBounds0_y As Integer
    Dim SetBounds0_height As Integer

    ''' <summary>
    ''' No initializer, so it is 0 until assigned, like the other layout fields.
    ''' </summary>
    Dim MenuStrip1_height As Integer


    '-----------------
    'フォームの設定
    '-----------------
    Dim WG1366 As Integer = 1366
    ''' <summary>
    ''' WG1366 and HG768 match their values. Screen_Width and Screen_Height are the size of the play
    ''' screen, PicOnScreen1.
    ''' </summary>
    Dim HG768 As Integer = 768
    ''' <summary>
    ''' Screen_Width by Screen_Height is 550 × 720 = 396,000 pixels, against 1366 × 768 = 1,049,088
    ''' for WG1366 by HG768; all four are mutable Integer fields rather than Const, so they can be
    ''' changed after construction.
    ''' </summary>
    Dim Screen_Width As Integer = 550
    Dim Screen_Height As Integer = 720


    '====================
    '障害(あいて)
    '====================
    '-------------------
    '相手爆発:終了動作処理フラグ
    '-------------------
    Dim Screen_Layout_No As Integer = -1
    ''' <summary>
    ''' Screen_Layout_No starts at -1, which lies outside every zero-based index range in this
    ''' class. The other two start at 0 and 1.
    ''' </summary>
    Dim igs_max1_1 As Integer = 0
    ''' <summary>
    ''' Form_Click_Cnt starts at 0 while D2_1D below starts at 1; like every scalar here they are
    ''' Integer fields assigned once at construction.
    ''' </summary>
    Dim Form_Click_Cnt As Integer = 0
    Dim D2_1D As Integer = 1


    '====================
    'ボタンダウン時の反応のフラグ
    '====================
    Dim Click_Jiki_No As Integer = 0
    ''' <summary>
    ''' Click_Jiki_No_max has no initializer, so it starts at 0, the same value Click_Jiki_No begins
    ''' with; a comparison of the two therefore finds them equal until one of them changes.
    ''' </summary>
    Dim Click_Jiki_No_max As Integer

    ''' <summary>
    ''' Click_Shot_No starts at 0, the same starting value as Click_Jiki_No.
    ''' </summary>
    Dim Click_Shot_No As Integer = 0

    ''' <summary>
    ''' Tenmetu starts at 1, m_Muteki_Mode below at 0, and m_SpeedUp_On and m_BackFire_On at 1;
    ''' these are Integers, so a value such as 2 is representable and nothing in the declaration
    ''' limits them to 0 and 1.
    ''' </summary>
    Dim Tenmetu As Integer = 1

    Dim m_Muteki_Mode As Integer = 0

    Dim m_SpeedUp_On As Integer = 1
    Dim m_BackFire_On As Integer = 1

    '------------------
    'タイマー関係
    '------------------
    Dim Er5550 As Integer = -5550
    ''' <summary>
    ''' Er5550 holds -5550 and Er6550 holds -6550, the negatives of the numbers in their names; they
    ''' are Integer fields, not Const, so an assignment could change them after construction.
    ''' </summary>
    Dim Er6550 As Integer = -6550

    '-----------------
    'オーバーラップ関係 1
    '-----------------
    Dim On_Cnt As Integer = 0
    ''' <summary>
    ''' On_Px and On_Py pair with On_Cnt above, and the On2 trio below mirrors the three with
    ''' separate storage; all six start at 0.
    ''' </summary>
    Dim On_Px As Integer = 0
    Dim On_Py As Integer = 0

    '-----------------
    'オーバーラップ関係 2
    '-----------------
    Dim On2_Cnt As Integer = 0
    Dim On2_Px As Integer = 0
    Dim On2_Py As Integer = 0

    ''' <summary>
    ''' m_Di_Blend_On starts at 0, while m_Gage_On and m_Mouse_On below start at 1.
    ''' </summary>
    Dim m_Di_Blend_On As Integer = 0
    Dim m_Gage_On As Integer = 1

    Dim m_Mouse_On As Integer = 1

    ''' <summary>
    ''' m_Game_Level starts at 5; m_AutoPlay_On, m_RePlay_Memo_On and m_RePlay_On start at 0, and
    ''' m_Teki_Bakuen_On starts at 1.
    ''' </summary>
    Dim m_Game_Level As Integer = 5
    Dim m_AutoPlay_On As Integer = 0

    Dim m_RePlay_Memo_On As Integer = 0
    Dim m_RePlay_On As Integer = 0

    Dim m_Teki_Bakuen_On As Integer = 1

    '20241218
    Dim m_Blend_Level As Integer = 2
    ''' <summary>
    ''' m_Back_Speed_Level and m_Jiki_Speed_Level start at 0, m_Back_Object_Level at 4 and
    ''' m_Blend_Level above at 2, while m_ALL_Speed_Level and m_ALL_Shot_Level have no initializer
    ''' and also start at 0.
    ''' </summary>
    Dim m_Back_Speed_Level As Integer = 0
    Dim m_Back_Object_Level As Integer = 4
    Dim m_Jiki_Speed_Level As Integer = 0
    Dim m_ALL_Speed_Level As Integer
    Dim m_ALL_Shot_Level As Integer
    ''' <summary>
    ''' m_Itemu_On and m_Jiki_BladeCircle start at 1; below, m_Filter_On starts at 0 and
    ''' m_Shot_Stf_On and m_Score_On at 1.
    ''' </summary>
    Dim m_Itemu_On As Integer = 1
    Dim m_Jiki_BladeCircle As Integer = 1

    Dim m_Filter_On As Integer = 0
    Dim m_Shot_Stf_On As Integer = 1

    Dim m_Score_On As Integer = 1

    ''' <summary>
    ''' m_Version starts at 0 and is an ordinary Integer field, not a constant.
    ''' </summary>
    Dim m_Version As Integer = 0

    ''' <summary>
    ''' Neither has an initializer, so both start at 0, unlike m_Lock_On and m_Lock_On_No, which
    ''' start at 1.
    ''' </summary>
    Dim m_LockOnSounds_On As Integer
    Dim m_LockOnSounds_On_No As Integer


    '---------------------------------------
    'Jiki1_1_Bakuhatuen1_2_0_サイズ 180 
    '複数爆発変数

    Dim ch_Jbk1_1_BW_Val0_0_0_x(35) As Integer
    ''' <summary>
    ''' With the x array above, this group holds eleven parallel arrays, each with upper bound 35,
    ''' so 36 slots indexed 0 to 35; the same index in x, y, dx, dy, dr, drt, acnt, stf, bonbon,
    ''' bonbon_cnt and active addresses one slot across the group, and all start at 0.
    ''' </summary>
    Dim ch_Jbk1_1_BW_Val0_0_0_y(35) As Integer
    Dim ch_Jbk1_1_BW_Val0_0_0_dx(35) As Integer
    Dim ch_Jbk1_1_BW_Val0_0_0_dy(35) As Integer
    ''' <summary>
    ''' dr is the only Double in the group, so it keeps fractions; converting it to Integer with
    ''' CInt or implicitly rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Dim ch_Jbk1_1_BW_Val0_0_0_dr(35) As Double
    Dim ch_Jbk1_1_BW_Val0_0_0_drt(35) As Integer
    Dim ch_Jbk1_1_BW_Val0_0_0_acnt(35) As Integer
    Dim ch_Jbk1_1_BW_Val0_0_0_stf(35) As Integer

    'ボンバーダメージ
    Dim ch_Jbk1_1_BW_Val0_0_0_bonbon(35) As Integer
    ''' <summary>
    ''' bonbon_cnt shares the 0 to 35 index with bonbon, so slot i of one goes with slot i of the
    ''' other.
    ''' </summary>
    Dim ch_Jbk1_1_BW_Val0_0_0_bonbon_cnt(35) As Integer

    Dim ch_Jbk1_1_BW_Val0_0_0_active(35) As Integer

    '------------------------------------
    'Jiki1_1_Bakuhatuen1_2_0_サイズ 180
    '複数爆発変数

    Dim ch_Jbk1_1_BW_Val0_0_1_x(35) As Integer
    ''' <summary>
    ''' The _1 group repeats the _0 group's eleven arrays with the same bound 35 but separate
    ''' storage, so writing one set leaves the other unchanged.
    ''' </summary>
    Dim ch_Jbk1_1_BW_Val0_0_1_y(35) As Integer
    Dim ch_Jbk1_1_BW_Val0_0_1_dx(35) As Integer
    Dim ch_Jbk1_1_BW_Val0_0_1_dy(35) As Integer
    Dim ch_Jbk1_1_BW_Val0_0_1_dr(35) As Double
    Dim ch_Jbk1_1_BW_Val0_0_1_drt(35) As Integer
    Dim ch_Jbk1_1_BW_Val0_0_1_acnt(35) As Integer
    Dim ch_Jbk1_1_BW_Val0_0_1_stf(35) As Integer

    'ボンバーダメージ
    Dim ch_Jbk1_1_BW_Val0_0_1_bonbon(35) As Integer
    Dim ch_Jbk1_1_BW_Val0_0_1_bonbon_cnt(35) As Integer

    Dim ch_Jbk1_1_BW_Val0_0_1_active(35) As Integer


    '---------------------------------------
    'Jiki1_1_Bakuhatuen1_2_1_サイズ 360 
    '複数爆発変数

    Dim ch_Jbk1_1_BW2_Val0_0_0_x(71) As Integer
    ''' <summary>
    ''' BW2 doubles the slot count: upper bound 71 gives 72 slots per array, twice the 36 of BW,
    ''' with the same eleven parallel arrays.
    ''' </summary>
    Dim ch_Jbk1_1_BW2_Val0_0_0_y(71) As Integer
    Dim ch_Jbk1_1_BW2_Val0_0_0_dx(71) As Integer
    Dim ch_Jbk1_1_BW2_Val0_0_0_dy(71) As Integer
    Dim ch_Jbk1_1_BW2_Val0_0_0_dr(71) As Double
    Dim ch_Jbk1_1_BW2_Val0_0_0_drt(71) As Integer
    Dim ch_Jbk1_1_BW2_Val0_0_0_acnt(71) As Integer
    Dim ch_Jbk1_1_BW2_Val0_0_0_stf(71) As Integer

    'ボンバーダメージ
    Dim ch_Jbk1_1_BW2_Val0_0_0_bonbon(71) As Integer
    Dim ch_Jbk1_1_BW2_Val0_0_0_bonbon_cnt(71) As Integer

    Dim ch_Jbk1_1_BW2_Val0_0_0_active(71) As Integer


    '------------------------------------
    'Jiki1_1_Bakuhatuen1_2_0_サイズ 540
    '複数爆発変数

    Dim ch_Jbk1_1_BW2_Val0_0_1_x(71) As Integer
    ''' <summary>
    ''' Same shape as the BW2 _0 group, 72 slots each, in separate arrays.
    ''' </summary>
    Dim ch_Jbk1_1_BW2_Val0_0_1_y(71) As Integer
    Dim ch_Jbk1_1_BW2_Val0_0_1_dx(71) As Integer
    Dim ch_Jbk1_1_BW2_Val0_0_1_dy(71) As Integer
    Dim ch_Jbk1_1_BW2_Val0_0_1_dr(71) As Double
    Dim ch_Jbk1_1_BW2_Val0_0_1_drt(71) As Integer
    Dim ch_Jbk1_1_BW2_Val0_0_1_acnt(71) As Integer
    Dim ch_Jbk1_1_BW2_Val0_0_1_stf(71) As Integer

    'ボンバーダメージ
    Dim ch_Jbk1_1_BW2_Val0_0_1_bonbon(71) As Integer
    Dim ch_Jbk1_1_BW2_Val0_0_1_bonbon_cnt(71) As Integer

    Dim ch_Jbk1_1_BW2_Val0_0_1_active(71) As Integer


    '---------------------------------------
    'Jiki1_1_Bakuhatuen1_2_2_サイズ 540 
    '複数爆発変数

    Dim ch_Jbk1_1_BW3_Val0_0_0_x(107) As Integer
    ''' <summary>
    ''' BW3 uses bound 107, so 108 slots, three times 36; BW4 below has 144 and BW5 has 180, so the
    ''' five sizes step up by 36 slots each.
    ''' </summary>
    Dim ch_Jbk1_1_BW3_Val0_0_0_y(107) As Integer
    Dim ch_Jbk1_1_BW3_Val0_0_0_dx(107) As Integer
    Dim ch_Jbk1_1_BW3_Val0_0_0_dy(107) As Integer
    Dim ch_Jbk1_1_BW3_Val0_0_0_dr(107) As Double
    Dim ch_Jbk1_1_BW3_Val0_0_0_drt(107) As Integer
    Dim ch_Jbk1_1_BW3_Val0_0_0_acnt(107) As Integer
    Dim ch_Jbk1_1_BW3_Val0_0_0_stf(107) As Integer

    'ボンバーダメージ
    Dim ch_Jbk1_1_BW3_Val0_0_0_bonbon(107) As Integer
    Dim ch_Jbk1_1_BW3_Val0_0_0_bonbon_cnt(107) As Integer

    Dim ch_Jbk1_1_BW3_Val0_0_0_active(107) As Integer


    '------------------------------------
    'Jiki1_1_Bakuhatuen1_2_0_サイズ 180
    '複数爆発変数
    Dim ch_Jbk1_1_BW3_Val0_0_1_x(107) As Integer
    ''' <summary>
    ''' Separate copy of the BW3 _0 shape, 108 slots per array as set by bound 107.
    ''' </summary>
    Dim ch_Jbk1_1_BW3_Val0_0_1_y(107) As Integer
    Dim ch_Jbk1_1_BW3_Val0_0_1_dx(107) As Integer
    Dim ch_Jbk1_1_BW3_Val0_0_1_dy(107) As Integer
    Dim ch_Jbk1_1_BW3_Val0_0_1_dr(107) As Double
    Dim ch_Jbk1_1_BW3_Val0_0_1_drt(107) As Integer
    Dim ch_Jbk1_1_BW3_Val0_0_1_acnt(107) As Integer
    Dim ch_Jbk1_1_BW3_Val0_0_1_stf(107) As Integer

    'ボンバーダメージ
    Dim ch_Jbk1_1_BW3_Val0_0_1_bonbon(107) As Integer
    Dim ch_Jbk1_1_BW3_Val0_0_1_bonbon_cnt(107) As Integer

    Dim ch_Jbk1_1_BW3_Val0_0_1_active(107) As Integer

    '------------------------------------
    'Jiki1_1_Bakuhatuen1_2_0_サイズ 180
    '複数爆発変数

    Dim ch_Jbk1_1_BW4_Val0_0_0_x(143) As Integer
    ''' <summary>
    ''' Bound 143 gives 144 slots per array, four times 36.
    ''' </summary>
    Dim ch_Jbk1_1_BW4_Val0_0_0_y(143) As Integer
    Dim ch_Jbk1_1_BW4_Val0_0_0_dx(143) As Integer
    Dim ch_Jbk1_1_BW4_Val0_0_0_dy(143) As Integer
    Dim ch_Jbk1_1_BW4_Val0_0_0_dr(143) As Double
    Dim ch_Jbk1_1_BW4_Val0_0_0_drt(143) As Integer
    Dim ch_Jbk1_1_BW4_Val0_0_0_acnt(143) As Integer
    Dim ch_Jbk1_1_BW4_Val0_0_0_stf(143) As Integer

    'ボンバーダメージ
    Dim ch_Jbk1_1_BW4_Val0_0_0_bonbon(143) As Integer
    Dim ch_Jbk1_1_BW4_Val0_0_0_bonbon_cnt(143) As Integer
    Dim ch_Jbk1_1_BW4_Val0_0_0_active(143) As Integer


    '------------------------------------
    'Jiki1_1_Bakuhatuen1_2_0_サイズ 180
    '複数爆発変数
    Dim ch_Jbk1_1_BW4_Val0_0_1_x(143) As Integer
    ''' <summary>
    ''' Second BW4 set with the same 144-slot bound.
    ''' </summary>
    Dim ch_Jbk1_1_BW4_Val0_0_1_y(143) As Integer
    Dim ch_Jbk1_1_BW4_Val0_0_1_dx(143) As Integer
    Dim ch_Jbk1_1_BW4_Val0_0_1_dy(143) As Integer
    Dim ch_Jbk1_1_BW4_Val0_0_1_dr(143) As Double
    Dim ch_Jbk1_1_BW4_Val0_0_1_drt(143) As Integer
    Dim ch_Jbk1_1_BW4_Val0_0_1_acnt(143) As Integer
    Dim ch_Jbk1_1_BW4_Val0_0_1_stf(143) As Integer

    'ボンバーダメージ
    Dim ch_Jbk1_1_BW4_Val0_0_1_bonbon(143) As Integer
    Dim ch_Jbk1_1_BW4_Val0_0_1_bonbon_cnt(143) As Integer

    Dim ch_Jbk1_1_BW4_Val0_0_1_active(143) As Integer

    '------------------------------------
    'Jiki1_1_Bakuhatuen1_2_0_サイズ 180
    '複数爆発変数

    Dim ch_Jbk1_1_BW5_Val0_0_0_x(179) As Integer
    ''' <summary>
    ''' Bound 179 gives 180 slots, five times 36; with ten Integer arrays at 4 bytes and the Double
    ''' dr at 8 bytes, one BW5 set takes 180 × 48 = 8,640 bytes.
    ''' </summary>
    Dim ch_Jbk1_1_BW5_Val0_0_0_y(179) As Integer
    Dim ch_Jbk1_1_BW5_Val0_0_0_dx(179) As Integer
    Dim ch_Jbk1_1_BW5_Val0_0_0_dy(179) As Integer
    Dim ch_Jbk1_1_BW5_Val0_0_0_dr(179) As Double
    Dim ch_Jbk1_1_BW5_Val0_0_0_drt(179) As Integer
    Dim ch_Jbk1_1_BW5_Val0_0_0_acnt(179) As Integer
    Dim ch_Jbk1_1_BW5_Val0_0_0_stf(179) As Integer

    'ボンバーダメージ
    Dim ch_Jbk1_1_BW5_Val0_0_0_bonbon(179) As Integer
    Dim ch_Jbk1_1_BW5_Val0_0_0_bonbon_cnt(179) As Integer

    Dim ch_Jbk1_1_BW5_Val0_0_0_active(179) As Integer

    '------------------------------------
    'Jiki1_1_Bakuhatuen1_2_0_サイズ 180
    '複数爆発変数
    Dim ch_Jbk1_1_BW5_Val0_0_1_x(179) As Integer
    ''' <summary>
    ''' Second BW5 set, the same 180-slot shape in its own arrays.
    ''' </summary>
    Dim ch_Jbk1_1_BW5_Val0_0_1_y(179) As Integer
    Dim ch_Jbk1_1_BW5_Val0_0_1_dx(179) As Integer
    Dim ch_Jbk1_1_BW5_Val0_0_1_dy(179) As Integer
    Dim ch_Jbk1_1_BW5_Val0_0_1_dr(179) As Double
    Dim ch_Jbk1_1_BW5_Val0_0_1_drt(179) As Integer
    Dim ch_Jbk1_1_BW5_Val0_0_1_acnt(179) As Integer
    Dim ch_Jbk1_1_BW5_Val0_0_1_stf(179) As Integer

    'ボンバーダメージ
    Dim ch_Jbk1_1_BW5_Val0_0_1_bonbon(179) As Integer
    Dim ch_Jbk1_1_BW5_Val0_0_1_bonbon_cnt(179) As Integer

    Dim ch_Jbk1_1_BW5_Val0_0_1_active(179) As Integer

    '==========================================
    'Teki1_1_3Wt1_3Wt1_1_サイズ 80
    '複数爆発変数
    Dim ch_Jbk1_2_Shot1_1_3Wt1_1_Px(79) As Integer
    ''' <summary>
    ''' Each shot group declares Px, Py, Dx, Dy, Drt, Dr, Szt, Sz, Active, Acnt and Stf with upper
    ''' bound 79, so 80 slots indexed 0 to 79, plus the two-dimensional Stb.
    ''' </summary>
    Dim ch_Jbk1_2_Shot1_1_3Wt1_1_Py(79) As Integer
    Dim ch_Jbk1_2_Shot1_1_3Wt1_1_Dx(79) As Integer
    Dim ch_Jbk1_2_Shot1_1_3Wt1_1_Dy(79) As Integer
    Dim ch_Jbk1_2_Shot1_1_3Wt1_1_Drt(79) As Integer
    ''' <summary>
    ''' Dr is Double while the neighbouring Drt is Integer, so only Dr keeps fractional values.
    ''' </summary>
    Dim ch_Jbk1_2_Shot1_1_3Wt1_1_Dr(79) As Double

    'sxyは画像の大きさをセット
    Dim ch_Jbk1_2_Shot1_1_3Wt1_1_Szt(79) As Integer
    ''' <summary>
    ''' Sz and Szt are Integer, so any size kept here is a whole number.
    ''' </summary>
    Dim ch_Jbk1_2_Shot1_1_3Wt1_1_Sz(79) As Integer


    Dim ch_Jbk1_2_Shot1_1_3Wt1_1_Active(79) As Integer
    Dim ch_Jbk1_2_Shot1_1_3Wt1_1_Acnt(79) As Integer
    Dim ch_Jbk1_2_Shot1_1_3Wt1_1_Stf(79) As Integer
    ''' <summary>
    ''' Stb is 80 × 246 (bounds 79 and 245), 19,680 Integers; its first index is the 0 to 79 slot of
    ''' the arrays above, the reverse of the Stb1_1 arrays below, which put the 0 to 245 index
    ''' first, so code moving between them must swap the order.
    ''' </summary>
    Dim ch_Jbk1_2_Shot1_1_3Wt1_1_Stb(79, 245) As Integer

    ''' <summary>
    ''' Starts at 11, whereas ch_Jiki1_1_Shot1_1_3Wt1_1_No starts at 0; each of the four ch_Jbk1
    ''' shot groups has its own No field starting at 11.
    ''' </summary>
    Dim ch_Jbk1_2_Shot1_1_3Wt1_1_No As Integer = 11
    ''' <summary>
    ''' Each Stb1_1 array is 246 × 80 × 4 = 78,720 Integers, about 315 KB; the six in this group
    ''' take 1,889,280 bytes, all allocated at construction whether or not any slot is ever used.
    ''' </summary>
    Dim ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Px(245, 79, 3) As Integer
    Dim ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Py(245, 79, 3) As Integer
    Dim ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Dx(245, 79, 3) As Integer
    Dim ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Dy(245, 79, 3) As Integer
    Dim ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Active(245, 79, 3) As Integer
    ''' <summary>
    ''' Sxyct has the same 246 × 80 × 4 shape as Px through Active, so one index triple addresses
    ''' all six.
    ''' </summary>
    Dim ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_1_Sxyct(245, 79, 3) As Integer

    '==========================================
    'Teki1_1_3Wt1_3Wt1_1_サイズ 80
    '複数爆発変数
    Dim ch_Jbk1_2_Shot1_1_3Wt1_2_Px(79) As Integer
    ''' <summary>
    ''' Second Jbk1_2 shot group, identical in shape: 80-slot arrays, an 80 × 246 Stb and six 246 ×
    ''' 80 × 4 arrays.
    ''' </summary>
    Dim ch_Jbk1_2_Shot1_1_3Wt1_2_Py(79) As Integer
    Dim ch_Jbk1_2_Shot1_1_3Wt1_2_Dx(79) As Integer
    Dim ch_Jbk1_2_Shot1_1_3Wt1_2_Dy(79) As Integer
    Dim ch_Jbk1_2_Shot1_1_3Wt1_2_Drt(79) As Integer
    Dim ch_Jbk1_2_Shot1_1_3Wt1_2_Dr(79) As Double

    'sxyは画像の大きさをセット
    Dim ch_Jbk1_2_Shot1_1_3Wt1_2_Szt(79) As Integer
    Dim ch_Jbk1_2_Shot1_1_3Wt1_2_Sz(79) As Integer


    Dim ch_Jbk1_2_Shot1_1_3Wt1_2_Active(79) As Integer
    Dim ch_Jbk1_2_Shot1_1_3Wt1_2_Acnt(79) As Integer
    Dim ch_Jbk1_2_Shot1_1_3Wt1_2_Stf(79) As Integer
    Dim ch_Jbk1_2_Shot1_1_3Wt1_2_Stb(79, 245) As Integer

    Dim ch_Jbk1_2_Shot1_1_3Wt1_2_No As Integer = 11
    ''' <summary>
    ''' These Stb1_1 arrays are separate from the first group's, so the two groups never share
    ''' storage.
    ''' </summary>
    Dim ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Px(245, 79, 3) As Integer
    Dim ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Py(245, 79, 3) As Integer
    Dim ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Dx(245, 79, 3) As Integer
    Dim ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Dy(245, 79, 3) As Integer
    Dim ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Active(245, 79, 3) As Integer
    Dim ch_Jbk1_2_Stb1_1_Shot1_1_3Wt1_2_Sxyct(245, 79, 3) As Integer

    '==========================================
    'Teki1_1_3Wt1_3Wt1_1_サイズ 80
    '複数爆発変数
    Dim ch_Jbk1_3_Shot1_1_3Wt1_1_Px(79) As Integer
    ''' <summary>
    ''' First Jbk1_3 shot group, laid out exactly like the Jbk1_2 groups.
    ''' </summary>
    Dim ch_Jbk1_3_Shot1_1_3Wt1_1_Py(79) As Integer
    Dim ch_Jbk1_3_Shot1_1_3Wt1_1_Dx(79) As Integer
    Dim ch_Jbk1_3_Shot1_1_3Wt1_1_Dy(79) As Integer
    Dim ch_Jbk1_3_Shot1_1_3Wt1_1_Drt(79) As Integer
    Dim ch_Jbk1_3_Shot1_1_3Wt1_1_Dr(79) As Double

    'sxyは画像の大きさをセット
    Dim ch_Jbk1_3_Shot1_1_3Wt1_1_Szt(79) As Integer
    Dim ch_Jbk1_3_Shot1_1_3Wt1_1_Sz(79) As Integer


    Dim ch_Jbk1_3_Shot1_1_3Wt1_1_Active(79) As Integer
    Dim ch_Jbk1_3_Shot1_1_3Wt1_1_Acnt(79) As Integer
    Dim ch_Jbk1_3_Shot1_1_3Wt1_1_Stf(79) As Integer
    Dim ch_Jbk1_3_Shot1_1_3Wt1_1_Stb(79, 245) As Integer

    Dim ch_Jbk1_3_Shot1_1_3Wt1_1_No As Integer = 11
    ''' <summary>
    ''' With five shot groups of this shape, counting the ch_Jiki1_1 one, the Stb1_1 arrays total 30
    ''' × 78,720 = 2,361,600 Integers, about 9.4 MB.
    ''' </summary>
    Dim ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Px(245, 79, 3) As Integer
    Dim ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Py(245, 79, 3) As Integer
    Dim ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Dx(245, 79, 3) As Integer
    Dim ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Dy(245, 79, 3) As Integer
    Dim ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Active(245, 79, 3) As Integer
    Dim ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_1_Sxyct(245, 79, 3) As Integer

    '==========================================
    'Teki1_1_3Wt1_3Wt1_1_サイズ 80
    '複数爆発変数
    Dim ch_Jbk1_3_Shot1_1_3Wt1_2_Px(79) As Integer
    ''' <summary>
    ''' Fourth ch_Jbk1 shot group, matching the others slot for slot.
    ''' </summary>
    Dim ch_Jbk1_3_Shot1_1_3Wt1_2_Py(79) As Integer
    Dim ch_Jbk1_3_Shot1_1_3Wt1_2_Dx(79) As Integer
    Dim ch_Jbk1_3_Shot1_1_3Wt1_2_Dy(79) As Integer
    Dim ch_Jbk1_3_Shot1_1_3Wt1_2_Drt(79) As Integer
    Dim ch_Jbk1_3_Shot1_1_3Wt1_2_Dr(79) As Double

    'sxyは画像の大きさをセット
    Dim ch_Jbk1_3_Shot1_1_3Wt1_2_Szt(79) As Integer
    Dim ch_Jbk1_3_Shot1_1_3Wt1_2_Sz(79) As Integer


    Dim ch_Jbk1_3_Shot1_1_3Wt1_2_Active(79) As Integer
    Dim ch_Jbk1_3_Shot1_1_3Wt1_2_Acnt(79) As Integer
    Dim ch_Jbk1_3_Shot1_1_3Wt1_2_Stf(79) As Integer
    Dim ch_Jbk1_3_Shot1_1_3Wt1_2_Stb(79, 245) As Integer

    Dim ch_Jbk1_3_Shot1_1_3Wt1_2_No As Integer = 11
    Dim ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Px(245, 79, 3) As Integer
    Dim ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Py(245, 79, 3) As Integer
    Dim ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Dx(245, 79, 3) As Integer
    Dim ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Dy(245, 79, 3) As Integer
    Dim ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Active(245, 79, 3) As Integer
    Dim ch_Jbk1_3_Stb1_1_Shot1_1_3Wt1_2_Sxyct(245, 79, 3) As Integer

    '==========================================
    '自機

    '------------------------------------
    'Jiki1_1_Bakuhatuen1_2_0_サイズ 180
    '複数爆発変数

    Dim ch_Jbkf1_1_BW_Val0_0_0_x(35) As Integer
    ''' <summary>
    ''' The Jbkf groups repeat the Jbk explosion layout in their own arrays: eleven parallel arrays
    ''' per group, here bound 35 for 36 slots.
    ''' </summary>
    Dim ch_Jbkf1_1_BW_Val0_0_0_y(35) As Integer
    Dim ch_Jbkf1_1_BW_Val0_0_0_dx(35) As Integer
    Dim ch_Jbkf1_1_BW_Val0_0_0_dy(35) As Integer
    Dim ch_Jbkf1_1_BW_Val0_0_0_dr(35) As Double
    Dim ch_Jbkf1_1_BW_Val0_0_0_drt(35) As Integer
    Dim ch_Jbkf1_1_BW_Val0_0_0_acnt(35) As Integer
    Dim ch_Jbkf1_1_BW_Val0_0_0_stf(35) As Integer

    'ボンバーダメージ
    Dim ch_Jbkf1_1_BW_Val0_0_0_bonbon(35) As Integer
    Dim ch_Jbkf1_1_BW_Val0_0_0_bonbon_cnt(35) As Integer
    Dim ch_Jbkf1_1_BW_Val0_0_0_active(35) As Integer


    '------------------------------------
    'Jiki1_1_Bakuhatuen1_2_0_サイズ 180
    '複数爆発変数
    Dim ch_Jbkf1_1_BW_Val0_0_1_x(35) As Integer
    ''' <summary>
    ''' Second 36-slot Jbkf set.
    ''' </summary>
    Dim ch_Jbkf1_1_BW_Val0_0_1_y(35) As Integer
    Dim ch_Jbkf1_1_BW_Val0_0_1_dx(35) As Integer
    Dim ch_Jbkf1_1_BW_Val0_0_1_dy(35) As Integer
    Dim ch_Jbkf1_1_BW_Val0_0_1_dr(35) As Double
    Dim ch_Jbkf1_1_BW_Val0_0_1_drt(35) As Integer
    Dim ch_Jbkf1_1_BW_Val0_0_1_acnt(35) As Integer
    Dim ch_Jbkf1_1_BW_Val0_0_1_stf(35) As Integer

    'ボンバーダメージ
    Dim ch_Jbkf1_1_BW_Val0_0_1_bonbon(35) As Integer
    Dim ch_Jbkf1_1_BW_Val0_0_1_bonbon_cnt(35) As Integer

    Dim ch_Jbkf1_1_BW_Val0_0_1_active(35) As Integer
    '=================================================
    'Jiki1_1_BakuhatuenW2サイズ 72

    Dim ch_Jbkf1_1_BW2_Val0_0_0_x(71) As Integer
    ''' <summary>
    ''' Bound 71 gives 72 slots per array, twice the BW size.
    ''' </summary>
    Dim ch_Jbkf1_1_BW2_Val0_0_0_y(71) As Integer
    Dim ch_Jbkf1_1_BW2_Val0_0_0_dx(71) As Integer
    Dim ch_Jbkf1_1_BW2_Val0_0_0_dy(71) As Integer
    Dim ch_Jbkf1_1_BW2_Val0_0_0_dr(71) As Double
    Dim ch_Jbkf1_1_BW2_Val0_0_0_drt(71) As Integer
    Dim ch_Jbkf1_1_BW2_Val0_0_0_acnt(71) As Integer
    Dim ch_Jbkf1_1_BW2_Val0_0_0_stf(71) As Integer

    'ボンバーダメージ
    Dim ch_Jbkf1_1_BW2_Val0_0_0_bonbon(71) As Integer
    Dim ch_Jbkf1_1_BW2_Val0_0_0_bonbon_cnt(71) As Integer

    Dim ch_Jbkf1_1_BW2_Val0_0_0_active(71) As Integer
    '=================================================
    Dim ch_Jbkf1_1_BW2_Val0_0_1_x(71) As Integer
    ''' <summary>
    ''' Second 72-slot Jbkf set in separate arrays.
    ''' </summary>
    Dim ch_Jbkf1_1_BW2_Val0_0_1_y(71) As Integer
    Dim ch_Jbkf1_1_BW2_Val0_0_1_dx(71) As Integer
    Dim ch_Jbkf1_1_BW2_Val0_0_1_dy(71) As Integer
    Dim ch_Jbkf1_1_BW2_Val0_0_1_dr(71) As Double
    Dim ch_Jbkf1_1_BW2_Val0_0_1_drt(71) As Integer
    Dim ch_Jbkf1_1_BW2_Val0_0_1_acnt(71) As Integer
    Dim ch_Jbkf1_1_BW2_Val0_0_1_stf(71) As Integer

    'ボンバーダメージ
    Dim ch_Jbkf1_1_BW2_Val0_0_1_bonbon(71) As Integer
    Dim ch_Jbkf1_1_BW2_Val0_0_1_bonbon_cnt(71) As Integer

    Dim ch_Jbkf1_1_BW2_Val0_0_1_active(71) As Integer
    '=================================================
    Dim ch_Jbkf1_1_BW3_Val0_0_0_x(107) As Integer
    ''' <summary>
    ''' Bound 107 gives 108 slots; the Jbkf family stops at BW3, while the Jbk family continues to
    ''' BW5.
    ''' </summary>
    Dim ch_Jbkf1_1_BW3_Val0_0_0_y(107) As Integer
    Dim ch_Jbkf1_1_BW3_Val0_0_0_dx(107) As Integer
    Dim ch_Jbkf1_1_BW3_Val0_0_0_dy(107) As Integer
    Dim ch_Jbkf1_1_BW3_Val0_0_0_dr(107) As Double
    Dim ch_Jbkf1_1_BW3_Val0_0_0_drt(107) As Integer
    Dim ch_Jbkf1_1_BW3_Val0_0_0_acnt(107) As Integer
    Dim ch_Jbkf1_1_BW3_Val0_0_0_stf(107) As Integer

    'ボンバーダメージ
    Dim ch_Jbkf1_1_BW3_Val0_0_0_bonbon(107) As Integer
    Dim ch_Jbkf1_1_BW3_Val0_0_0_bonbon_cnt(107) As Integer

    Dim ch_Jbkf1_1_BW3_Val0_0_0_active(107) As Integer
    '=================================================
    Dim ch_Jbkf1_1_BW3_Val0_0_1_x(107) As Integer
    ''' <summary>
    ''' Second 108-slot Jbkf set.
    ''' </summary>
    Dim ch_Jbkf1_1_BW3_Val0_0_1_y(107) As Integer
    Dim ch_Jbkf1_1_BW3_Val0_0_1_dx(107) As Integer
    Dim ch_Jbkf1_1_BW3_Val0_0_1_dy(107) As Integer
    Dim ch_Jbkf1_1_BW3_Val0_0_1_dr(107) As Double
    Dim ch_Jbkf1_1_BW3_Val0_0_1_drt(107) As Integer
    Dim ch_Jbkf1_1_BW3_Val0_0_1_acnt(107) As Integer
    Dim ch_Jbkf1_1_BW3_Val0_0_1_stf(107) As Integer

    'ボンバーダメージ
    Dim ch_Jbkf1_1_BW3_Val0_0_1_bonbon(107) As Integer
    Dim ch_Jbkf1_1_BW3_Val0_0_1_bonbon_cnt(107) As Integer

    Dim ch_Jbkf1_1_BW3_Val0_0_1_active(107) As Integer
    '=================================================
    Dim ch_Jiki1_1_Rsx As Integer = 0

    '=================================================
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_x(160) As Integer
    ''' <summary>
    ''' ch_Jiki1_1_Rsx above starts at 0. Bound 160 gives 161 slots, not a multiple of 36 like the
    ''' BW groups, and this group has no stf array, so it has ten parallel arrays.
    ''' </summary>
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_y(160) As Integer
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_dx(160) As Integer
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_dy(160) As Integer
    ''' <summary>
    ''' Double, unlike the Integer arrays around it, so fractions survive here and are rounded half
    ''' to even on conversion to Integer.
    ''' </summary>
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_dr(160) As Double
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_drt(160) As Integer
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_acnt(160) As Integer

    'ボンバーダメージ
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_bonbon(160) As Integer
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_bonbon_cnt(160) As Integer

    Dim ch_Jiki1_1_Bakuhatuen1_1_0_active(160) As Integer
    '=================================================
    'Jiki1_1_3Wt1_3Wt1_1_サイズ 80
    '複数爆発変数
    Dim ch_Jiki1_1_Shot1_1_3Wt1_1_Px(79) As Integer
    ''' <summary>
    ''' Same layout as the ch_Jbk1 shot groups: eleven arrays with bound 79, 80 slots each, plus
    ''' Stb.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_3Wt1_1_Py(79) As Integer
    Dim ch_Jiki1_1_Shot1_1_3Wt1_1_Dx(79) As Integer
    Dim ch_Jiki1_1_Shot1_1_3Wt1_1_Dy(79) As Integer
    Dim ch_Jiki1_1_Shot1_1_3Wt1_1_Drt(79) As Integer
    Dim ch_Jiki1_1_Shot1_1_3Wt1_1_Dr(79) As Double

    'sxyは画像の大きさをセット
    Dim ch_Jiki1_1_Shot1_1_3Wt1_1_Szt(79) As Integer
    Dim ch_Jiki1_1_Shot1_1_3Wt1_1_Sz(79) As Integer

    Dim ch_Jiki1_1_Shot1_1_3Wt1_1_Active(79) As Integer
    Dim ch_Jiki1_1_Shot1_1_3Wt1_1_Acnt(79) As Integer
    Dim ch_Jiki1_1_Shot1_1_3Wt1_1_Stf(79) As Integer
    Dim ch_Jiki1_1_Shot1_1_3Wt1_1_Stb(79, 245) As Integer

    ''' <summary>
    ''' Starts at 0, whereas each ch_Jbk1 shot group's No starts at 11.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_3Wt1_1_No As Integer = 0

    ''' <summary>
    ''' Same 246 × 80 × 4 shape as the other Stb1_1 arrays, indexed with the 0 to 245 value first,
    ''' while Stb above takes the 0 to 79 value first.
    ''' </summary>
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Px(245, 79, 3) As Integer
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Py(245, 79, 3) As Integer
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Dx(245, 79, 3) As Integer
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Dy(245, 79, 3) As Integer
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Active(245, 79, 3) As Integer
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_3Wt1_1_Sxyct(245, 79, 3) As Integer
    '=============================================================
    '自機ショット Ray2 2wayショット1ウェイブテーブル
    'Teki1_1_RayShot1_1_Bの残りの項目は、RayShotで参照している値をセット

    '自機ショットのショットテーブル　x,y,数and機体ショット中チェックフラグ and color
    Dim sp_bl_1y_Ray2_ww1_x(245, 21) As Double
    ''' <summary>
    ''' Each ray table is 246 rows by 22 columns (bounds 245 and 21), 5,412 entries; x, y and rot
    ''' are Double so they hold fractions, while active and stf are Integer.
    ''' </summary>
    Dim sp_bl_1y_Ray2_ww1_y(245, 21) As Double
    Dim sp_bl_1y_Ray2_ww1_active(245, 21) As Integer

    ''' <summary>
    ''' Dr, Dr2, D_Mt, dx, dy and D_Mv are all Double with the same 246 × 22 shape, so a (row,
    ''' column) pair valid for the x and y tables indexes them directly.
    ''' </summary>
    Dim bl_Ray2_ww1_Dr(245, 21) As Double
    Dim bl_Ray2_ww1_Dr2(245, 21) As Double
    Dim bl_Ray2_ww1_D_Mt(245, 21) As Double
    Dim sp_bl_1y_Ray2_ww1_rot(245, 21) As Double
    Dim bl_Ray2_ww1_dx(245, 21) As Double
    Dim bl_Ray2_ww1_dy(245, 21) As Double
    Dim bl_Ray2_ww1_D_Mv(245, 21) As Double
    Dim bl_Ray2_ww1_stf(245, 21) As Integer

    ''' <summary>
    ''' St and Set_Active hold one Integer per row, with no column index; On, Suugi100 and
    ''' Suugi100_2 below hold one Double per row.
    ''' </summary>
    Dim bl_Ray2_ww1_St(245) As Integer
    Dim bl_Ray2_ww1_Set_Active(245) As Integer

    Dim bl_Ray2_ww1_On(245) As Double
    Dim bl_Ray2_ww1_Suugi100(245) As Double
    Dim bl_Ray2_ww1_Suugi100_2(245) As Double

    '自機ショットのショットx,y座標
    Dim ch_jiki1_Ray2_ww1_x(245) As Double
    ''' <summary>
    ''' VB identifiers ignore case, so the lowercase jiki1 in these two names is not a distinct
    ''' spelling from Jiki1; only the rest of the name tells them apart from other fields.
    ''' </summary>
    Dim ch_jiki1_Ray2_ww1_y(245) As Double
    '=============================================================
    '自機ショットRay2 2wayショット1ウェイブテーブル
    'Teki1_1_RayShot1_1_Bの残りの項目は、RayShotで参照している値をセット


    Dim ch_Jiki1_1_Stb1_1_RayShot1_1_Px(245, 21, 7) As Integer
    ''' <summary>
    ''' RayShot1_1 arrays are 246 × 22 × 8 (bounds 245, 21, 7) = 43,296 Integers each, about 173 KB;
    ''' their first two indices line up with the 246 × 22 ray tables above, and the third gives
    ''' eight entries per cell.
    ''' </summary>
    Dim ch_Jiki1_1_Stb1_1_RayShot1_1_Py(245, 21, 7) As Integer
    Dim ch_Jiki1_1_Stb1_1_RayShot1_1_Dx(245, 21, 7) As Integer
    Dim ch_Jiki1_1_Stb1_1_RayShot1_1_Dy(245, 21, 7) As Integer
    Dim ch_Jiki1_1_Stb1_1_RayShot1_1_Active(245, 21, 7) As Integer
    Dim ch_Jiki1_1_Stb1_1_RayShot1_1_Sxyct(245, 21, 7) As Integer

    '=================================================
    Dim ch_Jiki1_1_Lock1_1_x(245) As Integer
    ''' <summary>
    ''' The five Lock arrays hold one Integer per row 0 to 245; cnt and cn are separate arrays, and
    ''' all start at 0.
    ''' </summary>
    Dim ch_Jiki1_1_Lock1_1_y(245) As Integer
    Dim ch_Jiki1_1_Lock1_1_cnt(245) As Integer
    Dim ch_Jiki1_1_Lock1_1_cn(245) As Integer
    Dim ch_Jiki1_1_Lock1_1_Active(245) As Integer
    '=================================================
    ' Enemy1_1 1wayショット用
    Dim ch_Teki1_1_Px(245) As Integer
    ''' <summary>
    ''' Per-row Integer state with bound 245, 246 rows; row i here shares its first index with every
    ''' ch_Teki1_1 array whose first bound is 245.
    ''' </summary>
    Dim ch_Teki1_1_Py(245) As Integer
    Dim ch_Teki1_1_Dx(245) As Integer
    Dim ch_Teki1_1_Dy(245) As Integer

    'ボンバーダメージ
    Dim ch_Teki1_1_BonBon(245) As Integer
    ''' <summary>
    ''' BonBon_Cnt shares BonBon's 0 to 245 index, so row i of one goes with row i of the other.
    ''' </summary>
    Dim ch_Teki1_1_BonBon_Cnt(245) As Integer

    Dim ch_Teki1_1_Active(245) As Integer

    ''' <summary>
    ''' Mrt, Mr, Drt and Dr are all Integer, unlike the Double dr arrays of the explosion groups; a
    ''' Double converted into Dr1_1 is rounded half to even, so 0.5 becomes 0 and 1.5 becomes 2.
    ''' </summary>
    Dim ch_Teki1_1_Mrt1_1(245) As Integer
    Dim ch_Teki1_1_Mr1_1(245) As Integer
    Dim ch_Teki1_1_Drt1_1(245) As Integer
    Dim ch_Teki1_1_Dr1_1(245) As Integer

    ''' <summary>
    ''' Rt and Rot come in numbered pairs for 1 to 3, while Rt1_4 to Rt1_8 below have no Rot
    ''' partner.
    ''' </summary>
    Dim ch_Teki1_1_Rt1_1(245) As Integer
    Dim ch_Teki1_1_Rot1_1(245) As Integer

    Dim ch_Teki1_1_Rt1_2(245) As Integer
    Dim ch_Teki1_1_Rot1_2(245) As Integer

    Dim ch_Teki1_1_Rt1_3(245) As Integer
    Dim ch_Teki1_1_Rot1_3(245) As Integer

    Dim ch_Teki1_1_Rt1_4(245) As Integer
    Dim ch_Teki1_1_Rt1_5(245) As Integer
    Dim ch_Teki1_1_Rt1_6(245) As Integer
    Dim ch_Teki1_1_Rt1_7(245) As Integer
    Dim ch_Teki1_1_Rt1_8(245) As Integer

    ''' <summary>
    ''' Sxyt1_1 sits with separate Sx and Sy pairs, all Integer, one value per row.
    ''' </summary>
    Dim ch_Teki1_1_Sxyt1_1(245) As Integer
    Dim ch_Teki1_1_Sx1_1(245) As Integer
    Dim ch_Teki1_1_Sx1_2(245) As Integer
    Dim ch_Teki1_1_Sy1_1(245) As Integer
    Dim ch_Teki1_1_Sy1_2(245) As Integer

    ''' <summary>
    ''' BkfCt and BkfCnt, Acnt and Acn are four distinct per-row Integer arrays that begin at 0.
    ''' </summary>
    Dim ch_Teki1_1_BkfCt1_1(245) As Integer
    Dim ch_Teki1_1_BkfCnt1_1(245) As Integer
    Dim ch_Teki1_1_Acnt1_1(245) As Integer
    Dim ch_Teki1_1_Acn1_1(245) As Integer

    ''' <summary>
    ''' Each per-row explosion table is 246 × 65 (bounds 245 and 64) = 15,990 entries; the second
    ''' index picks one of 65 slots belonging to the row chosen by the first.
    ''' </summary>
    Dim ch_Teki1_1_Bakuhatuen1_1_0_x(245, 64) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_y(245, 64) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_dx(245, 64) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_dy(245, 64) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_dr(245, 64) As Double
    Dim ch_Teki1_1_Bakuhatuen1_1_0_drt(245, 64) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_acnt(245, 64) As Integer

    Dim ch_Teki1_1_Bakuhatuen1_1_0_bonbon(245, 64) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_bonbon_cnt(245, 64) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_active(245, 64) As Integer

    ''' <summary>
    ''' One cnt per row, with no slot index; M_Val1_1_0 below is 246 × 17 = 4,182 entries per array.
    ''' </summary>
    Dim ch_Teki1_1_Bakuhatuen1_1_0_cnt(245) As Integer
    Dim ch_Teki1_1_M_Val1_1_0_x(245, 16) As Integer
    Dim ch_Teki1_1_M_Val1_1_0_y(245, 16) As Integer
    Dim ch_Teki1_1_M_Val1_1_0_dx(245, 16) As Integer
    Dim ch_Teki1_1_M_Val1_1_0_dy(245, 16) As Integer
    Dim ch_Teki1_1_M_Val1_1_0_dr(245, 16) As Double
    Dim ch_Teki1_1_M_Val1_1_0_drt(245, 16) As Integer
    Dim ch_Teki1_1_M_Val1_1_0_acnt(245, 16) As Integer

    Dim ch_Teki1_1_M_Val1_1_0_bonbon(245, 16) As Integer
    Dim ch_Teki1_1_M_Val1_1_0_bonbon_cnt(245, 16) As Integer
    Dim ch_Teki1_1_M_Val1_1_0_active(245, 16) As Integer
    Dim ch_Teki1_1_M_Val1_1_0_cnt(245) As Integer

    ''' <summary>
    ''' Second M_Val set, the same 246 × 17 shape in its own storage.
    ''' </summary>
    Dim ch_Teki1_1_M_Val1_1_1_x(245, 16) As Integer
    Dim ch_Teki1_1_M_Val1_1_1_y(245, 16) As Integer
    Dim ch_Teki1_1_M_Val1_1_1_dx(245, 16) As Integer
    Dim ch_Teki1_1_M_Val1_1_1_dy(245, 16) As Integer
    Dim ch_Teki1_1_M_Val1_1_1_dr(245, 16) As Double
    Dim ch_Teki1_1_M_Val1_1_1_drt(245, 16) As Integer
    Dim ch_Teki1_1_M_Val1_1_1_acnt(245, 16) As Integer

    Dim ch_Teki1_1_M_Val1_1_1_bonbon(245, 16) As Integer
    Dim ch_Teki1_1_M_Val1_1_1_bonbon_cnt(245, 16) As Integer
    Dim ch_Teki1_1_M_Val1_1_1_active(245, 16) As Integer
    Dim ch_Teki1_1_M_Val1_1_1_cnt(245) As Integer

    ''' <summary>
    ''' The M_Bakuhatuen arrays add a third index: 246 × 17 × 17 = 71,094 Integers each, about 284
    ''' KB.
    ''' </summary>
    Dim ch_Teki1_1_M_Bakuhatuen1_1_0_x(245, 16, 16) As Integer
    Dim ch_Teki1_1_M_Bakuhatuen1_1_0_y(245, 16, 16) As Integer
    Dim ch_Teki1_1_M_Bakuhatuen1_1_0_dx(245, 16, 16) As Integer
    Dim ch_Teki1_1_M_Bakuhatuen1_1_0_dy(245, 16, 16) As Integer
    ''' <summary>
    ''' dr here is two-dimensional (246 × 17), unlike its three-dimensional neighbours, so it takes
    ''' only a row and second index and holds one Double per such pair.
    ''' </summary>
    Dim ch_Teki1_1_M_Bakuhatuen1_1_0_dr(245, 16) As Double
    Dim ch_Teki1_1_M_Bakuhatuen1_1_0_drt(245, 16, 16) As Integer
    Dim ch_Teki1_1_M_Bakuhatuen1_1_0_acnt(245, 16, 16) As Integer

    Dim ch_Teki1_1_M_Bakuhatuen1_1_0_bonbon(245, 16, 16) As Integer
    Dim ch_Teki1_1_M_Bakuhatuen1_1_0_bonbon_cnt(245, 16, 16) As Integer
    Dim ch_Teki1_1_M_Bakuhatuen1_1_0_active(245, 16, 16) As Integer

    ''' <summary>
    ''' cnt is 246 × 17, one value per (row, second index) pair, the same shape as dr above.
    ''' </summary>
    Dim ch_Teki1_1_M_Bakuhatuen1_1_0_cnt(245, 16) As Integer
    '=================================================
    Dim ch_Teki1_1_Hou_V1_5_Val0_0_0_x(245, 4) As Integer
    ''' <summary>
    ''' Hou_V1_5 gives each row 5 slots (bound 4), 246 × 5 = 1,230 entries per array.
    ''' </summary>
    Dim ch_Teki1_1_Hou_V1_5_Val0_0_0_y(245, 4) As Integer
    Dim ch_Teki1_1_Hou_V1_5_Val0_0_0_dx(245, 4) As Integer
    Dim ch_Teki1_1_Hou_V1_5_Val0_0_0_dy(245, 4) As Integer
    Dim ch_Teki1_1_Hou_V1_5_Val0_0_0_dr(245, 4) As Double
    Dim ch_Teki1_1_Hou_V1_5_Val0_0_0_drt(245, 4) As Integer
    Dim ch_Teki1_1_Hou_V1_5_Val0_0_0_acnt(245, 4) As Integer

    Dim ch_Teki1_1_Hou_V1_5_Val0_0_0_bonbon(245, 4) As Integer
    Dim ch_Teki1_1_Hou_V1_5_Val0_0_0_bonbon_cnt(245, 4) As Integer
    Dim ch_Teki1_1_Hou_V1_5_Val0_0_0_active(245, 4) As Integer

    Dim ch_Teki1_1_Hou_V1_5_Val0_0_0_cnt(245) As Integer
    '=================================================
    Dim ch_Teki1_1_Hou_V1_36_Val0_0_0_x(245, 35) As Integer
    ''' <summary>
    ''' Hou_V1_36 gives each row 36 slots, 8,856 entries per array; the _1 set below repeats the
    ''' shape.
    ''' </summary>
    Dim ch_Teki1_1_Hou_V1_36_Val0_0_0_y(245, 35) As Integer
    Dim ch_Teki1_1_Hou_V1_36_Val0_0_0_dx(245, 35) As Integer
    Dim ch_Teki1_1_Hou_V1_36_Val0_0_0_dy(245, 35) As Integer
    Dim ch_Teki1_1_Hou_V1_36_Val0_0_0_dr(245, 35) As Double
    Dim ch_Teki1_1_Hou_V1_36_Val0_0_0_drt(245, 35) As Integer
    Dim ch_Teki1_1_Hou_V1_36_Val0_0_0_acnt(245, 35) As Integer

    Dim ch_Teki1_1_Hou_V1_36_Val0_0_0_bonbon(245, 35) As Integer
    Dim ch_Teki1_1_Hou_V1_36_Val0_0_0_bonbon_cnt(245, 35) As Integer
    Dim ch_Teki1_1_Hou_V1_36_Val0_0_0_active(245, 35) As Integer

    Dim ch_Teki1_1_Hou_V1_36_Val0_0_0_cnt(245) As Integer

    Dim ch_Teki1_1_Hou_V1_36_Val0_0_1_x(245, 35) As Integer
    ''' <summary>
    ''' Second Hou_V1_36 set, 36 slots per row in separate arrays.
    ''' </summary>
    Dim ch_Teki1_1_Hou_V1_36_Val0_0_1_y(245, 35) As Integer
    Dim ch_Teki1_1_Hou_V1_36_Val0_0_1_dx(245, 35) As Integer
    Dim ch_Teki1_1_Hou_V1_36_Val0_0_1_dy(245, 35) As Integer
    Dim ch_Teki1_1_Hou_V1_36_Val0_0_1_dr(245, 35) As Double
    Dim ch_Teki1_1_Hou_V1_36_Val0_0_1_drt(245, 35) As Integer
    Dim ch_Teki1_1_Hou_V1_36_Val0_0_1_acnt(245, 35) As Integer

    Dim ch_Teki1_1_Hou_V1_36_Val0_0_1_bonbon(245, 35) As Integer
    Dim ch_Teki1_1_Hou_V1_36_Val0_0_1_bonbon_cnt(245, 35) As Integer
    Dim ch_Teki1_1_Hou_V1_36_Val0_0_1_active(245, 35) As Integer

    Dim ch_Teki1_1_Hou_V1_36_Val0_0_1_cnt(245) As Integer


    '=================================================
    Dim ch_Teki1_1_V1_5_Val0_0_0_x(245, 4) As Integer
    ''' <summary>
    ''' V1_5 has the same 5 slots per row as Hou_V1_5 but separate storage.
    ''' </summary>
    Dim ch_Teki1_1_V1_5_Val0_0_0_y(245, 4) As Integer
    Dim ch_Teki1_1_V1_5_Val0_0_0_dx(245, 4) As Integer
    Dim ch_Teki1_1_V1_5_Val0_0_0_dy(245, 4) As Integer
    Dim ch_Teki1_1_V1_5_Val0_0_0_dr(245, 4) As Double
    Dim ch_Teki1_1_V1_5_Val0_0_0_drt(245, 4) As Integer
    Dim ch_Teki1_1_V1_5_Val0_0_0_acnt(245, 4) As Integer

    Dim ch_Teki1_1_V1_5_Val0_0_0_bonbon(245, 4) As Integer
    Dim ch_Teki1_1_V1_5_Val0_0_0_bonbon_cnt(245, 4) As Integer
    Dim ch_Teki1_1_V1_5_Val0_0_0_active(245, 4) As Integer


    Dim ch_Teki1_1_V1_5_Val0_0_0_cnt(245) As Integer

    '=================================================
    Dim ch_Teki1_1_V_En_Val1_1_0_x(245, 71) As Integer
    ''' <summary>
    ''' V_En rows have 72 slots (bound 71), 17,712 entries per array, with a second set beneath.
    ''' </summary>
    Dim ch_Teki1_1_V_En_Val1_1_0_y(245, 71) As Integer
    Dim ch_Teki1_1_V_En_Val1_1_0_dx(245, 71) As Integer
    Dim ch_Teki1_1_V_En_Val1_1_0_dy(245, 71) As Integer
    Dim ch_Teki1_1_V_En_Val1_1_0_dr(245, 71) As Double
    Dim ch_Teki1_1_V_En_Val1_1_0_drt(245, 71) As Integer
    Dim ch_Teki1_1_V_En_Val1_1_0_acnt(245, 71) As Integer

    Dim ch_Teki1_1_V_En_Val1_1_0_bonbon(245, 71) As Integer
    Dim ch_Teki1_1_V_En_Val1_1_0_bonbon_cnt(245, 71) As Integer
    Dim ch_Teki1_1_V_En_Val1_1_0_active(245, 71) As Integer

    Dim ch_Teki1_1_V_En_Val1_1_0_cnt(245) As Integer

    Dim ch_Teki1_1_V_En_Val1_1_1_x(245, 71) As Integer
    ''' <summary>
    ''' Second V_En set, same 246 × 72 shape.
    ''' </summary>
    Dim ch_Teki1_1_V_En_Val1_1_1_y(245, 71) As Integer
    Dim ch_Teki1_1_V_En_Val1_1_1_dx(245, 71) As Integer
    Dim ch_Teki1_1_V_En_Val1_1_1_dy(245, 71) As Integer
    Dim ch_Teki1_1_V_En_Val1_1_1_dr(245, 71) As Double
    Dim ch_Teki1_1_V_En_Val1_1_1_drt(245, 71) As Integer
    Dim ch_Teki1_1_V_En_Val1_1_1_acnt(245, 71) As Integer

    Dim ch_Teki1_1_V_En_Val1_1_1_bonbon(245, 71) As Integer
    Dim ch_Teki1_1_V_En_Val1_1_1_bonbon_cnt(245, 71) As Integer
    Dim ch_Teki1_1_V_En_Val1_1_1_active(245, 71) As Integer

    Dim ch_Teki1_1_V_En_Val1_1_1_cnt(245) As Integer

    '=================================================
    Dim ch_Teki1_1_V1_2_Val0_0_0_x(245, 19) As Integer
    ''' <summary>
    ''' Row length is 20 times the number after V1_ in V1_2, V1_6, V1_10, V1_12, V1_16 and V1_20
    ''' (20, 120, 200, 240, 320 and 400 slots), and 10 times it in the _ek and _cs groups (40, 80,
    ''' 40, 60, 80 and 100); V1_5 has 5.
    ''' </summary>
    Dim ch_Teki1_1_V1_2_Val0_0_0_y(245, 19) As Integer
    Dim ch_Teki1_1_V1_2_Val0_0_0_dx(245, 19) As Integer
    Dim ch_Teki1_1_V1_2_Val0_0_0_dy(245, 19) As Integer
    Dim ch_Teki1_1_V1_2_Val0_0_0_dr(245, 19) As Double
    Dim ch_Teki1_1_V1_2_Val0_0_0_drt(245, 19) As Integer
    Dim ch_Teki1_1_V1_2_Val0_0_0_acnt(245, 19) As Integer

    Dim ch_Teki1_1_V1_2_Val0_0_0_bonbon(245, 19) As Integer
    Dim ch_Teki1_1_V1_2_Val0_0_0_bonbon_cnt(245, 19) As Integer
    Dim ch_Teki1_1_V1_2_Val0_0_0_active(245, 19) As Integer

    Dim ch_Teki1_1_V1_2_Val0_0_0_cnt(245) As Integer
    '=================================================
    Dim ch_Teki1_1_V1_4_ek_Val0_0_0_x(245, 39) As Integer
    ''' <summary>
    ''' V1_4_ek has 40 slots per row, 9,840 entries per array.
    ''' </summary>
    Dim ch_Teki1_1_V1_4_ek_Val0_0_0_y(245, 39) As Integer
    Dim ch_Teki1_1_V1_4_ek_Val0_0_0_dx(245, 39) As Integer
    Dim ch_Teki1_1_V1_4_ek_Val0_0_0_dy(245, 39) As Integer
    Dim ch_Teki1_1_V1_4_ek_Val0_0_0_dr(245, 39) As Double
    Dim ch_Teki1_1_V1_4_ek_Val0_0_0_drt(245, 39) As Integer
    Dim ch_Teki1_1_V1_4_ek_Val0_0_0_acnt(245, 39) As Integer

    Dim ch_Teki1_1_V1_4_ek_Val0_0_0_bonbon(245, 39) As Integer
    Dim ch_Teki1_1_V1_4_ek_Val0_0_0_bonbon_cnt(245, 39) As Integer
    Dim ch_Teki1_1_V1_4_ek_Val0_0_0_active(245, 39) As Integer

    Dim ch_Teki1_1_V1_4_ek_Val0_0_0_cnt(245) As Integer

    '=================================================
    Dim ch_Teki1_1_V1_8_ek_Val0_0_0_x(245, 79) As Integer
    ''' <summary>
    ''' V1_8_ek has 80 slots per row, 19,680 entries per array.
    ''' </summary>
    Dim ch_Teki1_1_V1_8_ek_Val0_0_0_y(245, 79) As Integer
    Dim ch_Teki1_1_V1_8_ek_Val0_0_0_dx(245, 79) As Integer
    Dim ch_Teki1_1_V1_8_ek_Val0_0_0_dy(245, 79) As Integer
    Dim ch_Teki1_1_V1_8_ek_Val0_0_0_dr(245, 79) As Double
    Dim ch_Teki1_1_V1_8_ek_Val0_0_0_drt(245, 79) As Integer
    Dim ch_Teki1_1_V1_8_ek_Val0_0_0_acnt(245, 79) As Integer

    Dim ch_Teki1_1_V1_8_ek_Val0_0_0_bonbon(245, 79) As Integer
    Dim ch_Teki1_1_V1_8_ek_Val0_0_0_bonbon_cnt(245, 79) As Integer
    Dim ch_Teki1_1_V1_8_ek_Val0_0_0_active(245, 79) As Integer

    Dim ch_Teki1_1_V1_8_ek_Val0_0_0_cnt(245) As Integer

    '=================================================
    Dim ch_Teki1_1_V1_4_cs_Val0_0_0_x(245, 39) As Integer
    ''' <summary>
    ''' V1_4_cs has the same 40-slot shape as V1_4_ek but its own arrays.
    ''' </summary>
    Dim ch_Teki1_1_V1_4_cs_Val0_0_0_y(245, 39) As Integer
    Dim ch_Teki1_1_V1_4_cs_Val0_0_0_dx(245, 39) As Integer
    Dim ch_Teki1_1_V1_4_cs_Val0_0_0_dy(245, 39) As Integer
    Dim ch_Teki1_1_V1_4_cs_Val0_0_0_dr(245, 39) As Double
    Dim ch_Teki1_1_V1_4_cs_Val0_0_0_drt(245, 39) As Integer
    Dim ch_Teki1_1_V1_4_cs_Val0_0_0_acnt(245, 39) As Integer

    Dim ch_Teki1_1_V1_4_cs_Val0_0_0_bonbon(245, 39) As Integer
    Dim ch_Teki1_1_V1_4_cs_Val0_0_0_bonbon_cnt(245, 39) As Integer
    Dim ch_Teki1_1_V1_4_cs_Val0_0_0_active(245, 39) As Integer

    Dim ch_Teki1_1_V1_4_cs_Val0_0_0_cnt(245) As Integer

    '=================================================
    Dim ch_Teki1_1_V1_6_cs_Val0_0_0_x(245, 59) As Integer
    ''' <summary>
    ''' 60 slots per row, 14,760 entries per array.
    ''' </summary>
    Dim ch_Teki1_1_V1_6_cs_Val0_0_0_y(245, 59) As Integer
    Dim ch_Teki1_1_V1_6_cs_Val0_0_0_dx(245, 59) As Integer
    Dim ch_Teki1_1_V1_6_cs_Val0_0_0_dy(245, 59) As Integer
    Dim ch_Teki1_1_V1_6_cs_Val0_0_0_dr(245, 59) As Double
    Dim ch_Teki1_1_V1_6_cs_Val0_0_0_drt(245, 59) As Integer
    Dim ch_Teki1_1_V1_6_cs_Val0_0_0_acnt(245, 59) As Integer

    Dim ch_Teki1_1_V1_6_cs_Val0_0_0_bonbon(245, 59) As Integer
    Dim ch_Teki1_1_V1_6_cs_Val0_0_0_bonbon_cnt(245, 59) As Integer
    Dim ch_Teki1_1_V1_6_cs_Val0_0_0_active(245, 59) As Integer

    Dim ch_Teki1_1_V1_6_cs_Val0_0_0_cnt(245) As Integer

    '=================================================
    Dim ch_Teki1_1_V1_8_cs_Val0_0_0_x(245, 79) As Integer
    ''' <summary>
    ''' 80 slots per row, 19,680 entries per array.
    ''' </summary>
    Dim ch_Teki1_1_V1_8_cs_Val0_0_0_y(245, 79) As Integer
    Dim ch_Teki1_1_V1_8_cs_Val0_0_0_dx(245, 79) As Integer
    Dim ch_Teki1_1_V1_8_cs_Val0_0_0_dy(245, 79) As Integer
    Dim ch_Teki1_1_V1_8_cs_Val0_0_0_dr(245, 79) As Double
    Dim ch_Teki1_1_V1_8_cs_Val0_0_0_drt(245, 79) As Integer
    Dim ch_Teki1_1_V1_8_cs_Val0_0_0_acnt(245, 79) As Integer

    Dim ch_Teki1_1_V1_8_cs_Val0_0_0_bonbon(245, 79) As Integer
    Dim ch_Teki1_1_V1_8_cs_Val0_0_0_bonbon_cnt(245, 79) As Integer
    Dim ch_Teki1_1_V1_8_cs_Val0_0_0_active(245, 79) As Integer

    Dim ch_Teki1_1_V1_8_cs_Val0_0_0_cnt(245) As Integer


    '=================================================
    Dim ch_Teki1_1_V1_10_cs_Val0_0_0_x(245, 99) As Integer
    ''' <summary>
    ''' 100 slots per row, 24,600 entries per array.
    ''' </summary>
    Dim ch_Teki1_1_V1_10_cs_Val0_0_0_y(245, 99) As Integer
    Dim ch_Teki1_1_V1_10_cs_Val0_0_0_dx(245, 99) As Integer
    Dim ch_Teki1_1_V1_10_cs_Val0_0_0_dy(245, 99) As Integer
    Dim ch_Teki1_1_V1_10_cs_Val0_0_0_dr(245, 99) As Double
    Dim ch_Teki1_1_V1_10_cs_Val0_0_0_drt(245, 99) As Integer
    Dim ch_Teki1_1_V1_10_cs_Val0_0_0_acnt(245, 99) As Integer

    Dim ch_Teki1_1_V1_10_cs_Val0_0_0_bonbon(245, 99) As Integer
    Dim ch_Teki1_1_V1_10_cs_Val0_0_0_bonbon_cnt(245, 99) As Integer
    Dim ch_Teki1_1_V1_10_cs_Val0_0_0_active(245, 99) As Integer

    Dim ch_Teki1_1_V1_10_cs_Val0_0_0_cnt(245) As Integer
    '=================================================
    Dim ch_Teki1_1_V1_6_Val0_0_0_x(245, 119) As Integer
    ''' <summary>
    ''' V1_6 has 120 slots per row, twice the 60 of V1_6_cs, so 29,520 entries per array.
    ''' </summary>
    Dim ch_Teki1_1_V1_6_Val0_0_0_y(245, 119) As Integer
    Dim ch_Teki1_1_V1_6_Val0_0_0_dx(245, 119) As Integer
    Dim ch_Teki1_1_V1_6_Val0_0_0_dy(245, 119) As Integer
    Dim ch_Teki1_1_V1_6_Val0_0_0_dr(245, 119) As Double
    Dim ch_Teki1_1_V1_6_Val0_0_0_drt(245, 119) As Integer
    Dim ch_Teki1_1_V1_6_Val0_0_0_acnt(245, 119) As Integer

    Dim ch_Teki1_1_V1_6_Val0_0_0_bonbon(245, 119) As Integer
    Dim ch_Teki1_1_V1_6_Val0_0_0_bonbon_cnt(245, 119) As Integer
    Dim ch_Teki1_1_V1_6_Val0_0_0_active(245, 119) As Integer

    Dim ch_Teki1_1_V1_6_Val0_0_0_cnt(245) As Integer
    '=================================================
    Dim ch_Teki1_1_V1_10_Val0_0_0_x(245, 199) As Integer
    ''' <summary>
    ''' 200 slots per row, 49,200 entries per array.
    ''' </summary>
    Dim ch_Teki1_1_V1_10_Val0_0_0_y(245, 199) As Integer
    Dim ch_Teki1_1_V1_10_Val0_0_0_dx(245, 199) As Integer
    Dim ch_Teki1_1_V1_10_Val0_0_0_dy(245, 199) As Integer
    Dim ch_Teki1_1_V1_10_Val0_0_0_dr(245, 199) As Double
    Dim ch_Teki1_1_V1_10_Val0_0_0_drt(245, 199) As Integer
    Dim ch_Teki1_1_V1_10_Val0_0_0_acnt(245, 199) As Integer

    Dim ch_Teki1_1_V1_10_Val0_0_0_bonbon(245, 199) As Integer
    Dim ch_Teki1_1_V1_10_Val0_0_0_bonbon_cnt(245, 199) As Integer
    Dim ch_Teki1_1_V1_10_Val0_0_0_active(245, 199) As Integer

    Dim ch_Teki1_1_V1_10_Val0_0_0_cnt(245) As Integer


    '=================================================
    Dim ch_Teki1_1_V1_12_Val0_0_0_x(245, 239) As Integer
    ''' <summary>
    ''' 240 slots per row, 59,040 entries per array.
    ''' </summary>
    Dim ch_Teki1_1_V1_12_Val0_0_0_y(245, 239) As Integer
    Dim ch_Teki1_1_V1_12_Val0_0_0_dx(245, 239) As Integer
    Dim ch_Teki1_1_V1_12_Val0_0_0_dy(245, 239) As Integer
    Dim ch_Teki1_1_V1_12_Val0_0_0_dr(245, 239) As Double
    Dim ch_Teki1_1_V1_12_Val0_0_0_drt(245, 239) As Integer
    Dim ch_Teki1_1_V1_12_Val0_0_0_acnt(245, 239) As Integer

    Dim ch_Teki1_1_V1_12_Val0_0_0_bonbon(245, 239) As Integer
    Dim ch_Teki1_1_V1_12_Val0_0_0_bonbon_cnt(245, 239) As Integer
    Dim ch_Teki1_1_V1_12_Val0_0_0_active(245, 239) As Integer

    Dim ch_Teki1_1_V1_12_Val0_0_0_cnt(245) As Integer
    '=================================================
    Dim ch_Teki1_1_V1_16_Val0_0_0_x(245, 319) As Integer
    ''' <summary>
    ''' 320 slots per row, 78,720 entries per array, the same count as one Stb1_1 shot array.
    ''' </summary>
    Dim ch_Teki1_1_V1_16_Val0_0_0_y(245, 319) As Integer
    Dim ch_Teki1_1_V1_16_Val0_0_0_dx(245, 319) As Integer
    Dim ch_Teki1_1_V1_16_Val0_0_0_dy(245, 319) As Integer
    Dim ch_Teki1_1_V1_16_Val0_0_0_dr(245, 319) As Double
    Dim ch_Teki1_1_V1_16_Val0_0_0_drt(245, 319) As Integer
    Dim ch_Teki1_1_V1_16_Val0_0_0_acnt(245, 319) As Integer

    Dim ch_Teki1_1_V1_16_Val0_0_0_bonbon(245, 319) As Integer
    Dim ch_Teki1_1_V1_16_Val0_0_0_bonbon_cnt(245, 319) As Integer
    Dim ch_Teki1_1_V1_16_Val0_0_0_active(245, 319) As Integer

    Dim ch_Teki1_1_V1_16_Val0_0_0_cnt(245) As Integer
    '=================================================
    Dim ch_Teki1_1_V1_20_Val0_0_0_x(245, 399) As Integer
    ''' <summary>
    ''' V1_20 is the largest group: 400 slots per row, 98,400 entries per array; nine Integer arrays
    ''' at 4 bytes plus the Double dr at 8 bytes come to 98,400 × 44 = 4,329,600 bytes, all
    ''' allocated at construction.
    ''' </summary>
    Dim ch_Teki1_1_V1_20_Val0_0_0_y(245, 399) As Integer
    Dim ch_Teki1_1_V1_20_Val0_0_0_dx(245, 399) As Integer
    Dim ch_Teki1_1_V1_20_Val0_0_0_dy(245, 399) As Integer
    Dim ch_Teki1_1_V1_20_Val0_0_0_dr(245, 399) As Double
    Dim ch_Teki1_1_V1_20_Val0_0_0_drt(245, 399) As Integer
    Dim ch_Teki1_1_V1_20_Val0_0_0_acnt(245, 399) As Integer

    Dim ch_Teki1_1_V1_20_Val0_0_0_bonbon(245, 399) As Integer
    Dim ch_Teki1_1_V1_20_Val0_0_0_bonbon_cnt(245, 399) As Integer
    Dim ch_Teki1_1_V1_20_Val0_0_0_active(245, 399) As Integer

    Dim ch_Teki1_1_V1_20_Val0_0_0_cnt(245) As Integer
    '=================================================
    Dim ch_Teki1_1_V36_Val0_0_0_x(245, 35) As Integer
    ''' <summary>
    ''' Unlike the V1_ groups, the V36 groups include an stf array, so each has eleven parallel
    ''' arrays; rows here hold 36 slots.
    ''' </summary>
    Dim ch_Teki1_1_V36_Val0_0_0_y(245, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_0_dx(245, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_0_dy(245, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_0_dr(245, 35) As Double
    Dim ch_Teki1_1_V36_Val0_0_0_drt(245, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_0_acnt(245, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_0_stf(245, 35) As Integer

    Dim ch_Teki1_1_V36_Val0_0_0_bonbon(245, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_0_bonbon_cnt(245, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_0_active(245, 35) As Integer

    Dim ch_Teki1_1_V36_Val0_0_0_cnt(245) As Integer
    '=================================================
    Dim ch_Teki1_1_V36_Val0_0_1_x(245, 35) As Integer
    ''' <summary>
    ''' Second V36 set, 36 slots per row.
    ''' </summary>
    Dim ch_Teki1_1_V36_Val0_0_1_y(245, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_1_dx(245, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_1_dy(245, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_1_dr(245, 35) As Double
    Dim ch_Teki1_1_V36_Val0_0_1_drt(245, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_1_acnt(245, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_1_stf(245, 35) As Integer

    Dim ch_Teki1_1_V36_Val0_0_1_bonbon(245, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_1_bonbon_cnt(245, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_1_active(245, 35) As Integer

    Dim ch_Teki1_1_V36_Val0_0_1_cnt(245) As Integer
    '=================================================
    Dim ch_Teki1_1_V36_3_Val0_0_0_x(245, 107) As Integer
    ''' <summary>
    ''' V36_3 rows hold 108 slots, three times 36, giving 26,568 entries per array; V36_4, V36_5 and
    ''' V36_6 follow with 144, 180 and 216.
    ''' </summary>
    Dim ch_Teki1_1_V36_3_Val0_0_0_y(245, 107) As Integer
    Dim ch_Teki1_1_V36_3_Val0_0_0_dx(245, 107) As Integer
    Dim ch_Teki1_1_V36_3_Val0_0_0_dy(245, 107) As Integer
    Dim ch_Teki1_1_V36_3_Val0_0_0_dr(245, 107) As Double
    Dim ch_Teki1_1_V36_3_Val0_0_0_drt(245, 107) As Integer
    Dim ch_Teki1_1_V36_3_Val0_0_0_acnt(245, 107) As Integer
    Dim ch_Teki1_1_V36_3_Val0_0_0_stf(245, 107) As Integer

    Dim ch_Teki1_1_V36_3_Val0_0_0_bonbon(245, 107) As Integer
    Dim ch_Teki1_1_V36_3_Val0_0_0_bonbon_cnt(245, 107) As Integer
    Dim ch_Teki1_1_V36_3_Val0_0_0_active(245, 107) As Integer

    Dim ch_Teki1_1_V36_3_Val0_0_0_cnt(245) As Integer

    '=================================================
    Dim ch_Teki1_1_V36_3_Val0_0_1_x(245, 107) As Integer
    ''' <summary>
    ''' Second V36_3 set, 108 slots per row.
    ''' </summary>
    Dim ch_Teki1_1_V36_3_Val0_0_1_y(245, 107) As Integer
    Dim ch_Teki1_1_V36_3_Val0_0_1_dx(245, 107) As Integer
    Dim ch_Teki1_1_V36_3_Val0_0_1_dy(245, 107) As Integer
    Dim ch_Teki1_1_V36_3_Val0_0_1_dr(245, 107) As Double
    Dim ch_Teki1_1_V36_3_Val0_0_1_drt(245, 107) As Integer
    Dim ch_Teki1_1_V36_3_Val0_0_1_acnt(245, 107) As Integer
    Dim ch_Teki1_1_V36_3_Val0_0_1_stf(245, 107) As Integer

    Dim ch_Teki1_1_V36_3_Val0_0_1_bonbon(245, 107) As Integer
    Dim ch_Teki1_1_V36_3_Val0_0_1_bonbon_cnt(245, 107) As Integer
    Dim ch_Teki1_1_V36_3_Val0_0_1_active(245, 107) As Integer

    Dim ch_Teki1_1_V36_3_Val0_0_1_cnt(245) As Integer

    '=================================================
    Dim ch_Teki1_1_V36_4_Val0_0_0_x(245, 143) As Integer
    ''' <summary>
    ''' 144 slots per row, 35,424 entries per array.
    ''' </summary>
    Dim ch_Teki1_1_V36_4_Val0_0_0_y(245, 143) As Integer
    Dim ch_Teki1_1_V36_4_Val0_0_0_dx(245, 143) As Integer
    Dim ch_Teki1_1_V36_4_Val0_0_0_dy(245, 143) As Integer
    Dim ch_Teki1_1_V36_4_Val0_0_0_dr(245, 143) As Double
    Dim ch_Teki1_1_V36_4_Val0_0_0_drt(245, 143) As Integer
    Dim ch_Teki1_1_V36_4_Val0_0_0_acnt(245, 143) As Integer
    Dim ch_Teki1_1_V36_4_Val0_0_0_stf(245, 143) As Integer

    Dim ch_Teki1_1_V36_4_Val0_0_0_bonbon(245, 143) As Integer
    Dim ch_Teki1_1_V36_4_Val0_0_0_bonbon_cnt(245, 143) As Integer
    Dim ch_Teki1_1_V36_4_Val0_0_0_active(245, 143) As Integer

    Dim ch_Teki1_1_V36_4_Val0_0_0_cnt(245) As Integer

    '=================================================
    Dim ch_Teki1_1_V36_4_Val0_0_1_x(245, 143) As Integer
    ''' <summary>
    ''' Second V36_4 set, 144 slots per row.
    ''' </summary>
    Dim ch_Teki1_1_V36_4_Val0_0_1_y(245, 143) As Integer
    Dim ch_Teki1_1_V36_4_Val0_0_1_dx(245, 143) As Integer
    Dim ch_Teki1_1_V36_4_Val0_0_1_dy(245, 143) As Integer
    Dim ch_Teki1_1_V36_4_Val0_0_1_dr(245, 143) As Double
    Dim ch_Teki1_1_V36_4_Val0_0_1_drt(245, 143) As Integer
    Dim ch_Teki1_1_V36_4_Val0_0_1_acnt(245, 143) As Integer
    Dim ch_Teki1_1_V36_4_Val0_0_1_stf(245, 143) As Integer

    Dim ch_Teki1_1_V36_4_Val0_0_1_bonbon(245, 143) As Integer
    Dim ch_Teki1_1_V36_4_Val0_0_1_bonbon_cnt(245, 143) As Integer
    Dim ch_Teki1_1_V36_4_Val0_0_1_active(245, 143) As Integer

    Dim ch_Teki1_1_V36_4_Val0_0_1_cnt(245) As Integer

    '=================================================
    Dim ch_Teki1_1_V36_5_Val0_0_0_x(245, 179) As Integer
    ''' <summary>
    ''' 180 slots per row, 44,280 entries per array.
    ''' </summary>
    Dim ch_Teki1_1_V36_5_Val0_0_0_y(245, 179) As Integer
    Dim ch_Teki1_1_V36_5_Val0_0_0_dx(245, 179) As Integer
    Dim ch_Teki1_1_V36_5_Val0_0_0_dy(245, 179) As Integer
    Dim ch_Teki1_1_V36_5_Val0_0_0_dr(245, 179) As Double
    Dim ch_Teki1_1_V36_5_Val0_0_0_drt(245, 179) As Integer
    Dim ch_Teki1_1_V36_5_Val0_0_0_acnt(245, 179) As Integer
    Dim ch_Teki1_1_V36_5_Val0_0_0_stf(245, 179) As Integer

    Dim ch_Teki1_1_V36_5_Val0_0_0_bonbon(245, 179) As Integer
    Dim ch_Teki1_1_V36_5_Val0_0_0_bonbon_cnt(245, 179) As Integer
    Dim ch_Teki1_1_V36_5_Val0_0_0_active(245, 179) As Integer

    Dim ch_Teki1_1_V36_5_Val0_0_0_cnt(245) As Integer

    '=================================================
    Dim ch_Teki1_1_V36_5_Val0_0_1_x(245, 179) As Integer
    ''' <summary>
    ''' Second V36_5 set, 180 slots per row.
    ''' </summary>
    Dim ch_Teki1_1_V36_5_Val0_0_1_y(245, 179) As Integer
    Dim ch_Teki1_1_V36_5_Val0_0_1_dx(245, 179) As Integer
    Dim ch_Teki1_1_V36_5_Val0_0_1_dy(245, 179) As Integer
    Dim ch_Teki1_1_V36_5_Val0_0_1_dr(245, 179) As Double
    Dim ch_Teki1_1_V36_5_Val0_0_1_drt(245, 179) As Integer
    Dim ch_Teki1_1_V36_5_Val0_0_1_acnt(245, 179) As Integer
    Dim ch_Teki1_1_V36_5_Val0_0_1_stf(245, 179) As Integer

    Dim ch_Teki1_1_V36_5_Val0_0_1_bonbon(245, 179) As Integer
    Dim ch_Teki1_1_V36_5_Val0_0_1_bonbon_cnt(245, 179) As Integer
    Dim ch_Teki1_1_V36_5_Val0_0_1_active(245, 179) As Integer

    Dim ch_Teki1_1_V36_5_Val0_0_1_cnt(245) As Integer
    '=================================================
    Dim ch_Teki1_1_V36_6_Val0_0_0_x(245, 215) As Integer
    ''' <summary>
    ''' 216 slots per row, six times 36, 53,136 entries per array.
    ''' </summary>
    Dim ch_Teki1_1_V36_6_Val0_0_0_y(245, 215) As Integer
    Dim ch_Teki1_1_V36_6_Val0_0_0_dx(245, 215) As Integer
    Dim ch_Teki1_1_V36_6_Val0_0_0_dy(245, 215) As Integer
    Dim ch_Teki1_1_V36_6_Val0_0_0_dr(245, 215) As Double
    Dim ch_Teki1_1_V36_6_Val0_0_0_drt(245, 215) As Integer
    Dim ch_Teki1_1_V36_6_Val0_0_0_acnt(245, 215) As Integer
    Dim ch_Teki1_1_V36_6_Val0_0_0_stf(245, 215) As Integer

    Dim ch_Teki1_1_V36_6_Val0_0_0_bonbon(245, 215) As Integer
    Dim ch_Teki1_1_V36_6_Val0_0_0_bonbon_cnt(245, 215) As Integer
    Dim ch_Teki1_1_V36_6_Val0_0_0_active(245, 215) As Integer

    Dim ch_Teki1_1_V36_6_Val0_0_0_cnt(245) As Integer
    '=================================================
    Dim ch_Teki1_1_V36_6_Val0_0_1_x(245, 215) As Integer
    ''' <summary>
    ''' Second V36_6 set, 216 slots per row.
    ''' </summary>
    Dim ch_Teki1_1_V36_6_Val0_0_1_y(245, 215) As Integer
    Dim ch_Teki1_1_V36_6_Val0_0_1_dx(245, 215) As Integer
    Dim ch_Teki1_1_V36_6_Val0_0_1_dy(245, 215) As Integer
    Dim ch_Teki1_1_V36_6_Val0_0_1_dr(245, 215) As Double
    Dim ch_Teki1_1_V36_6_Val0_0_1_drt(245, 215) As Integer
    Dim ch_Teki1_1_V36_6_Val0_0_1_acnt(245, 215) As Integer
    Dim ch_Teki1_1_V36_6_Val0_0_1_stf(245, 215) As Integer

    Dim ch_Teki1_1_V36_6_Val0_0_1_bonbon(245, 215) As Integer
    Dim ch_Teki1_1_V36_6_Val0_0_1_bonbon_cnt(245, 215) As Integer
    Dim ch_Teki1_1_V36_6_Val0_0_1_active(245, 215) As Integer

    Dim ch_Teki1_1_V36_6_Val0_0_1_cnt(245) As Integer

    '=================================================

    Dim sp_bl_1y_Teki1_1_Ray0_0_ww0_0_x(245, 21) As Double
    ''' <summary>
    ''' Ray0_0 repeats the 246 × 22 ray layout of the Ray2 tables, with the same per-row St,
    ''' Set_Active, On, Suugi100, Suugi100_2 and x, y arrays.
    ''' </summary>
    Dim sp_bl_1y_Teki1_1_Ray0_0_ww0_0_y(245, 21) As Double
    Dim sp_bl_1y_Teki1_1_Ray0_0_ww0_0_active(245, 21) As Integer

    Dim bl_Teki1_1_Ray0_0_ww0_0_Dr(245, 21) As Double
    Dim bl_Teki1_1_Ray0_0_ww0_0_Dr2(245, 21) As Double
    Dim bl_Teki1_1_Ray0_0_ww0_0_D_Mt(245, 21) As Double
    Dim sp_bl_1y_Teki1_1_Ray0_0_ww0_0_rot(245, 21) As Double
    Dim bl_Teki1_1_Ray0_0_ww0_0_dx(245, 21) As Double
    Dim bl_Teki1_1_Ray0_0_ww0_0_dy(245, 21) As Double
    Dim bl_Teki1_1_Ray0_0_ww0_0_D_Mv(245, 21) As Double
    Dim bl_Teki1_1_Ray0_0_ww0_0_stf(245, 21) As Integer

    Dim bl_Teki1_1_Ray0_0_ww0_0_St(245) As Integer
    Dim bl_Teki1_1_Ray0_0_ww0_0_Set_Active(245) As Integer

    Dim bl_Teki1_1_Ray0_0_ww0_0_On(245) As Double
    Dim bl_Teki1_1_Ray0_0_ww0_0_Suugi100(245) As Double
    Dim bl_Teki1_1_Ray0_0_ww0_0_Suugi100_2(245) As Double

    Dim ch_Teki1_1_Ray0_0_ww0_0_x(245) As Double
    Dim ch_Teki1_1_Ray0_0_ww0_0_y(245) As Double

    '=================================================

    Dim sp_bl_1y_Teki1_1_Ray0_1_ww0_0_x(245, 21) As Double
    ''' <summary>
    ''' Ray0_1 is a further copy of the same 246 × 22 layout in separate arrays.
    ''' </summary>
    Dim sp_bl_1y_Teki1_1_Ray0_1_ww0_0_y(245, 21) As Double
    Dim sp_bl_1y_Teki1_1_Ray0_1_ww0_0_active(245, 21) As Integer

    Dim bl_Teki1_1_Ray0_1_ww0_0_Dr(245, 21) As Double
    Dim bl_Teki1_1_Ray0_1_ww0_0_Dr2(245, 21) As Double
    Dim bl_Teki1_1_Ray0_1_ww0_0_D_Mt(245, 21) As Double
    Dim sp_bl_1y_Teki1_1_Ray0_1_ww0_0_rot(245, 21) As Double
    Dim bl_Teki1_1_Ray0_1_ww0_0_dx(245, 21) As Double
    Dim bl_Teki1_1_Ray0_1_ww0_0_dy(245, 21) As Double
    Dim bl_Teki1_1_Ray0_1_ww0_0_D_Mv(245, 21) As Double
    Dim bl_Teki1_1_Ray0_1_ww0_0_stf(245, 21) As Integer

    Dim bl_Teki1_1_Ray0_1_ww0_0_St(245) As Integer
    Dim bl_Teki1_1_Ray0_1_ww0_0_Set_Active(245) As Integer

    Dim bl_Teki1_1_Ray0_1_ww0_0_On(245) As Double
    Dim bl_Teki1_1_Ray0_1_ww0_0_Suugi100(245) As Double
    Dim bl_Teki1_1_Ray0_1_ww0_0_Suugi100_2(245) As Double

    Dim ch_Teki1_1_Ray0_1_ww0_0_x(245) As Double
    Dim ch_Teki1_1_Ray0_1_ww0_0_y(245) As Double

    '=================================================

    Dim ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX = 5
    ''' <summary>
    ''' The MAX field above sizes the middle dimension of every array in this group, so 5 gives 6
    ''' entries (0 to 5): 246 × 6 × 22 = 32,472 per three-dimensional array. Initializers run in
    ''' declaration order, so MAX must stay above these declarations, and changing it later does not
    ''' resize arrays already allocated.
    ''' </summary>
    Dim sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_x(245, ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX, 21) As Double
    Dim sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_y(245, ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX, 21) As Double
    Dim sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_active(245, ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX, 21) As Integer

    Dim bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr(245, ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX, 21) As Double
    Dim bl_Teki1_1_Ray0_0_0_ww0_0_0_Dr2(245, ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX, 21) As Double
    Dim bl_Teki1_1_Ray0_0_0_ww0_0_0_D_Mt(245, ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX, 21) As Double
    Dim sp_bl_1y_Teki1_1_Ray0_0_0_ww0_0_0_rot(245, ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX, 21) As Double
    Dim bl_Teki1_1_Ray0_0_0_ww0_0_0_dx(245, ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX, 21) As Double
    Dim bl_Teki1_1_Ray0_0_0_ww0_0_0_dy(245, ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX, 21) As Double
    Dim bl_Teki1_1_Ray0_0_0_ww0_0_0_D_Mv(245, ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX, 21) As Double
    Dim bl_Teki1_1_Ray0_0_0_ww0_0_0_stf(245, ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX, 21) As Integer

    ''' <summary>
    ''' St, Set_Active, On and the Suugi arrays drop the 22-column index and are 246 × 6.
    ''' </summary>
    Dim bl_Teki1_1_Ray0_0_0_ww0_0_0_St(245, ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX) As Integer
    Dim bl_Teki1_1_Ray0_0_0_ww0_0_0_Set_Active(245, ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX) As Integer

    Dim bl_Teki1_1_Ray0_0_0_ww0_0_0_On(245, ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX) As Double
    Dim bl_Teki1_1_Ray0_0_0_ww0_0_0_Suugi100(245, ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX) As Double
    Dim bl_Teki1_1_Ray0_0_0_ww0_0_0_Suugi100_2(245, ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX) As Double

    ''' <summary>
    ''' Per-row, per-MAX-slot x and y, 246 × 6 Doubles each.
    ''' </summary>
    Dim ch_Teki1_1_Ray0_0_0_ww0_0_0_x(245, ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX) As Double
    Dim ch_Teki1_1_Ray0_0_0_ww0_0_0_y(245, ch_Teki1_1_Ray0_0_0_ww0_0_0_MAX) As Double

    '==========================================================

    Dim ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX = 7
    ''' <summary>
    ''' MAX 7 gives 8 middle entries: 246 × 8 × 22 = 43,296 per array.
    ''' </summary>
    Dim sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_x(245, ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX, 21) As Double
    Dim sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_y(245, ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX, 21) As Double
    Dim sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_active(245, ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX, 21) As Integer

    Dim bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr(245, ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX, 21) As Double
    Dim bl_Teki1_1_Ray0_0_1_ww0_0_1_Dr2(245, ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX, 21) As Double
    Dim bl_Teki1_1_Ray0_0_1_ww0_0_1_D_Mt(245, ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX, 21) As Double
    Dim sp_bl_1y_Teki1_1_Ray0_0_1_ww0_0_1_rot(245, ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX, 21) As Double
    Dim bl_Teki1_1_Ray0_0_1_ww0_0_1_dx(245, ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX, 21) As Double
    Dim bl_Teki1_1_Ray0_0_1_ww0_0_1_dy(245, ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX, 21) As Double
    Dim bl_Teki1_1_Ray0_0_1_ww0_0_1_D_Mv(245, ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX, 21) As Double
    Dim bl_Teki1_1_Ray0_0_1_ww0_0_1_stf(245, ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX, 21) As Integer

    Dim bl_Teki1_1_Ray0_0_1_ww0_0_1_St(245, ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX) As Integer
    Dim bl_Teki1_1_Ray0_0_1_ww0_0_1_Set_Active(245, ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX) As Integer

    Dim bl_Teki1_1_Ray0_0_1_ww0_0_1_On(245, ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX) As Double
    Dim bl_Teki1_1_Ray0_0_1_ww0_0_1_Suugi100(245, ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX) As Double
    Dim bl_Teki1_1_Ray0_0_1_ww0_0_1_Suugi100_2(245, ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX) As Double

    Dim ch_Teki1_1_Ray0_0_1_ww0_0_1_x(245, ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX) As Double
    Dim ch_Teki1_1_Ray0_0_1_ww0_0_1_y(245, ch_Teki1_1_Ray0_0_1_ww0_0_1_MAX) As Double
    '==========================================================

    Dim ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX = 9
    ''' <summary>
    ''' MAX 9 gives 10 middle entries: 246 × 10 × 22 = 54,120 per array; across the three groups MAX
    ''' steps by 2.
    ''' </summary>
    Dim sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_x(245, ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX, 21) As Double
    Dim sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_y(245, ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX, 21) As Double
    Dim sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_active(245, ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX, 21) As Integer

    Dim bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr(245, ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX, 21) As Double
    Dim bl_Teki1_1_Ray0_0_2_ww0_0_2_Dr2(245, ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX, 21) As Double
    Dim bl_Teki1_1_Ray0_0_2_ww0_0_2_D_Mt(245, ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX, 21) As Double
    Dim sp_bl_1y_Teki1_1_Ray0_0_2_ww0_0_2_rot(245, ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX, 21) As Double
    Dim bl_Teki1_1_Ray0_0_2_ww0_0_2_dx(245, ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX, 21) As Double
    Dim bl_Teki1_1_Ray0_0_2_ww0_0_2_dy(245, ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX, 21) As Double
    Dim bl_Teki1_1_Ray0_0_2_ww0_0_2_D_Mv(245, ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX, 21) As Double
    Dim bl_Teki1_1_Ray0_0_2_ww0_0_2_stf(245, ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX, 21) As Integer

    Dim bl_Teki1_1_Ray0_0_2_ww0_0_2_St(245, ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX) As Integer
    Dim bl_Teki1_1_Ray0_0_2_ww0_0_2_Set_Active(245, ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX) As Integer

    Dim bl_Teki1_1_Ray0_0_2_ww0_0_2_On(245, ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX) As Double
    Dim bl_Teki1_1_Ray0_0_2_ww0_0_2_Suugi100(245, ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX) As Double
    Dim bl_Teki1_1_Ray0_0_2_ww0_0_2_Suugi100_2(245, ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX) As Double

    Dim ch_Teki1_1_Ray0_0_2_ww0_0_2_x(245, ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX) As Double
    Dim ch_Teki1_1_Ray0_0_2_ww0_0_2_y(245, ch_Teki1_1_Ray0_0_2_ww0_0_2_MAX) As Double
    '==========================================================

    Dim ch_Teki1_1_55_Bakuhatuen1_1_0_x(128) As Integer
    ''' <summary>
    ''' Bound 128 gives 129 slots in one dimension, with no row index; the _1_1 set below has bound
    ''' 256, 257 slots.
    ''' </summary>
    Dim ch_Teki1_1_55_Bakuhatuen1_1_0_y(128) As Integer
    Dim ch_Teki1_1_55_Bakuhatuen1_1_0_dx(128) As Integer
    Dim ch_Teki1_1_55_Bakuhatuen1_1_0_dy(128) As Integer
    Dim ch_Teki1_1_55_Bakuhatuen1_1_0_dr(128) As Double
    Dim ch_Teki1_1_55_Bakuhatuen1_1_0_drt(128) As Integer
    Dim ch_Teki1_1_55_Bakuhatuen1_1_0_acnt(128) As Integer

    Dim ch_Teki1_1_55_Bakuhatuen1_1_0_bonbon(128) As Integer
    Dim ch_Teki1_1_55_Bakuhatuen1_1_0_bonbon_cnt(128) As Integer
    Dim ch_Teki1_1_55_Bakuhatuen1_1_0_active(128) As Integer

    '=================================================

    Dim ch_Teki1_1_55_Bakuhatuen1_1_1_x(256) As Integer
    ''' <summary>
    ''' 257 slots, just over twice the 129 of the _1_0 set.
    ''' </summary>
    Dim ch_Teki1_1_55_Bakuhatuen1_1_1_y(256) As Integer
    Dim ch_Teki1_1_55_Bakuhatuen1_1_1_dx(256) As Integer
    Dim ch_Teki1_1_55_Bakuhatuen1_1_1_dy(256) As Integer
    Dim ch_Teki1_1_55_Bakuhatuen1_1_1_dr(256) As Double
    Dim ch_Teki1_1_55_Bakuhatuen1_1_1_drt(256) As Integer
    Dim ch_Teki1_1_55_Bakuhatuen1_1_1_acnt(256) As Integer

    Dim ch_Teki1_1_55_Bakuhatuen1_1_1_bonbon(256) As Integer
    Dim ch_Teki1_1_55_Bakuhatuen1_1_1_bonbon_cnt(256) As Integer
    Dim ch_Teki1_1_55_Bakuhatuen1_1_1_active(256) As Integer
    '=================================================
    Dim ch_Teki1_1_55_V36_LW_Val0_0_0_x(35) As Integer
    ''' <summary>
    ''' The 55_V36 sets are one-dimensional with 36 slots (LW, BW), 72 (BW2), 108 (LW3, BW3), 144,
    ''' 180 and 216, each with _0 and _1 copies and an stf array.
    ''' </summary>
    Dim ch_Teki1_1_55_V36_LW_Val0_0_0_y(35) As Integer
    Dim ch_Teki1_1_55_V36_LW_Val0_0_0_dx(35) As Integer
    Dim ch_Teki1_1_55_V36_LW_Val0_0_0_dy(35) As Integer
    Dim ch_Teki1_1_55_V36_LW_Val0_0_0_dr(35) As Double
    Dim ch_Teki1_1_55_V36_LW_Val0_0_0_drt(35) As Integer
    ''' <summary>
    ''' stf is declared before acnt here and after it in the _1 set; declaration order has no effect
    ''' on the arrays themselves.
    ''' </summary>
    Dim ch_Teki1_1_55_V36_LW_Val0_0_0_stf(35) As Integer
    Dim ch_Teki1_1_55_V36_LW_Val0_0_0_acnt(35) As Integer

    Dim ch_Teki1_1_55_V36_LW_Val0_0_0_bonbon(35) As Integer
    Dim ch_Teki1_1_55_V36_LW_Val0_0_0_bonbon_cnt(35) As Integer
    Dim ch_Teki1_1_55_V36_LW_Val0_0_0_active(35) As Integer

    Dim ch_Teki1_1_55_V36_LW_Val0_0_1_x(35) As Integer
    Dim ch_Teki1_1_55_V36_LW_Val0_0_1_y(35) As Integer
    Dim ch_Teki1_1_55_V36_LW_Val0_0_1_dx(35) As Integer
    Dim ch_Teki1_1_55_V36_LW_Val0_0_1_dy(35) As Integer
    Dim ch_Teki1_1_55_V36_LW_Val0_0_1_dr(35) As Double
    Dim ch_Teki1_1_55_V36_LW_Val0_0_1_drt(35) As Integer
    Dim ch_Teki1_1_55_V36_LW_Val0_0_1_acnt(35) As Integer
    Dim ch_Teki1_1_55_V36_LW_Val0_0_1_stf(35) As Integer

    Dim ch_Teki1_1_55_V36_LW_Val0_0_1_bonbon(35) As Integer
    Dim ch_Teki1_1_55_V36_LW_Val0_0_1_bonbon_cnt(35) As Integer
    Dim ch_Teki1_1_55_V36_LW_Val0_0_1_active(35) As Integer

    '=================================================
    Dim ch_Teki1_1_55_V36_LW3_Val0_0_0_x(107) As Integer
    ''' <summary>
    ''' LW3 has 108 slots (bound 107), three times LW's 36.
    ''' </summary>
    Dim ch_Teki1_1_55_V36_LW3_Val0_0_0_y(107) As Integer
    Dim ch_Teki1_1_55_V36_LW3_Val0_0_0_dx(107) As Integer
    Dim ch_Teki1_1_55_V36_LW3_Val0_0_0_dy(107) As Integer
    Dim ch_Teki1_1_55_V36_LW3_Val0_0_0_dr(107) As Double
    Dim ch_Teki1_1_55_V36_LW3_Val0_0_0_drt(107) As Integer
    Dim ch_Teki1_1_55_V36_LW3_Val0_0_0_stf(107) As Integer
    Dim ch_Teki1_1_55_V36_LW3_Val0_0_0_acnt(107) As Integer

    Dim ch_Teki1_1_55_V36_LW3_Val0_0_0_bonbon(107) As Integer
    Dim ch_Teki1_1_55_V36_LW3_Val0_0_0_bonbon_cnt(107) As Integer
    Dim ch_Teki1_1_55_V36_LW3_Val0_0_0_active(107) As Integer

    Dim ch_Teki1_1_55_V36_LW3_Val0_0_1_x(107) As Integer
    Dim ch_Teki1_1_55_V36_LW3_Val0_0_1_y(107) As Integer
    Dim ch_Teki1_1_55_V36_LW3_Val0_0_1_dx(107) As Integer
    Dim ch_Teki1_1_55_V36_LW3_Val0_0_1_dy(107) As Integer
    Dim ch_Teki1_1_55_V36_LW3_Val0_0_1_dr(107) As Double
    Dim ch_Teki1_1_55_V36_LW3_Val0_0_1_drt(107) As Integer
    Dim ch_Teki1_1_55_V36_LW3_Val0_0_1_acnt(107) As Integer
    Dim ch_Teki1_1_55_V36_LW3_Val0_0_1_stf(107) As Integer

    Dim ch_Teki1_1_55_V36_LW3_Val0_0_1_bonbon(107) As Integer
    Dim ch_Teki1_1_55_V36_LW3_Val0_0_1_bonbon_cnt(107) As Integer
    Dim ch_Teki1_1_55_V36_LW3_Val0_0_1_active(107) As Integer
    '=================================================
    Dim ch_Teki1_1_55_V36_BW_Val0_0_0_x(35) As Integer
    ''' <summary>
    ''' BW has 36 slots, the same as LW, in separate arrays.
    ''' </summary>
    Dim ch_Teki1_1_55_V36_BW_Val0_0_0_y(35) As Integer
    Dim ch_Teki1_1_55_V36_BW_Val0_0_0_dx(35) As Integer
    Dim ch_Teki1_1_55_V36_BW_Val0_0_0_dy(35) As Integer
    Dim ch_Teki1_1_55_V36_BW_Val0_0_0_dr(35) As Double
    Dim ch_Teki1_1_55_V36_BW_Val0_0_0_drt(35) As Integer
    Dim ch_Teki1_1_55_V36_BW_Val0_0_0_acnt(35) As Integer
    Dim ch_Teki1_1_55_V36_BW_Val0_0_0_stf(35) As Integer

    Dim ch_Teki1_1_55_V36_BW_Val0_0_0_bonbon(35) As Integer
    Dim ch_Teki1_1_55_V36_BW_Val0_0_0_bonbon_cnt(35) As Integer
    Dim ch_Teki1_1_55_V36_BW_Val0_0_0_active(35) As Integer

    Dim ch_Teki1_1_55_V36_BW_Val0_0_1_x(35) As Integer
    Dim ch_Teki1_1_55_V36_BW_Val0_0_1_y(35) As Integer
    Dim ch_Teki1_1_55_V36_BW_Val0_0_1_dx(35) As Integer
    Dim ch_Teki1_1_55_V36_BW_Val0_0_1_dy(35) As Integer
    Dim ch_Teki1_1_55_V36_BW_Val0_0_1_dr(35) As Double
    Dim ch_Teki1_1_55_V36_BW_Val0_0_1_drt(35) As Integer
    Dim ch_Teki1_1_55_V36_BW_Val0_0_1_acnt(35) As Integer
    Dim ch_Teki1_1_55_V36_BW_Val0_0_1_stf(35) As Integer

    Dim ch_Teki1_1_55_V36_BW_Val0_0_1_bonbon(35) As Integer
    Dim ch_Teki1_1_55_V36_BW_Val0_0_1_bonbon_cnt(35) As Integer
    Dim ch_Teki1_1_55_V36_BW_Val0_0_1_active(35) As Integer

    '=================================================
    Dim ch_Teki1_1_55_V36_BW2_Val0_0_0_x(71) As Integer
    ''' <summary>
    ''' BW2 has 72 slots (bound 71).
    ''' </summary>
    Dim ch_Teki1_1_55_V36_BW2_Val0_0_0_y(71) As Integer
    Dim ch_Teki1_1_55_V36_BW2_Val0_0_0_dx(71) As Integer
    Dim ch_Teki1_1_55_V36_BW2_Val0_0_0_dy(71) As Integer
    Dim ch_Teki1_1_55_V36_BW2_Val0_0_0_dr(71) As Double
    Dim ch_Teki1_1_55_V36_BW2_Val0_0_0_drt(71) As Integer
    Dim ch_Teki1_1_55_V36_BW2_Val0_0_0_acnt(71) As Integer
    Dim ch_Teki1_1_55_V36_BW2_Val0_0_0_stf(71) As Integer

    Dim ch_Teki1_1_55_V36_BW2_Val0_0_0_bonbon(71) As Integer
    Dim ch_Teki1_1_55_V36_BW2_Val0_0_0_bonbon_cnt(71) As Integer
    Dim ch_Teki1_1_55_V36_BW2_Val0_0_0_active(71) As Integer

    Dim ch_Teki1_1_55_V36_BW2_Val0_0_1_x(71) As Integer
    Dim ch_Teki1_1_55_V36_BW2_Val0_0_1_y(71) As Integer
    Dim ch_Teki1_1_55_V36_BW2_Val0_0_1_dx(71) As Integer
    Dim ch_Teki1_1_55_V36_BW2_Val0_0_1_dy(71) As Integer
    Dim ch_Teki1_1_55_V36_BW2_Val0_0_1_dr(71) As Double
    Dim ch_Teki1_1_55_V36_BW2_Val0_0_1_drt(71) As Integer
    Dim ch_Teki1_1_55_V36_BW2_Val0_0_1_acnt(71) As Integer
    Dim ch_Teki1_1_55_V36_BW2_Val0_0_1_stf(71) As Integer

    Dim ch_Teki1_1_55_V36_BW2_Val0_0_1_bonbon(71) As Integer
    Dim ch_Teki1_1_55_V36_BW2_Val0_0_1_bonbon_cnt(71) As Integer
    Dim ch_Teki1_1_55_V36_BW2_Val0_0_1_active(71) As Integer

    '=================================================
    Dim ch_Teki1_1_55_V36_BW3_Val0_0_0_x(107) As Integer
    ''' <summary>
    ''' BW3 has 108 slots (bound 107).
    ''' </summary>
    Dim ch_Teki1_1_55_V36_BW3_Val0_0_0_y(107) As Integer
    Dim ch_Teki1_1_55_V36_BW3_Val0_0_0_dx(107) As Integer
    Dim ch_Teki1_1_55_V36_BW3_Val0_0_0_dy(107) As Integer
    Dim ch_Teki1_1_55_V36_BW3_Val0_0_0_dr(107) As Double
    Dim ch_Teki1_1_55_V36_BW3_Val0_0_0_drt(107) As Integer
    Dim ch_Teki1_1_55_V36_BW3_Val0_0_0_acnt(107) As Integer
    Dim ch_Teki1_1_55_V36_BW3_Val0_0_0_stf(107) As Integer

    Dim ch_Teki1_1_55_V36_BW3_Val0_0_0_bonbon(107) As Integer
    Dim ch_Teki1_1_55_V36_BW3_Val0_0_0_bonbon_cnt(107) As Integer
    Dim ch_Teki1_1_55_V36_BW3_Val0_0_0_active(107) As Integer

    Dim ch_Teki1_1_55_V36_BW3_Val0_0_1_x(107) As Integer
    Dim ch_Teki1_1_55_V36_BW3_Val0_0_1_y(107) As Integer
    Dim ch_Teki1_1_55_V36_BW3_Val0_0_1_dx(107) As Integer
    Dim ch_Teki1_1_55_V36_BW3_Val0_0_1_dy(107) As Integer
    Dim ch_Teki1_1_55_V36_BW3_Val0_0_1_dr(107) As Double
    Dim ch_Teki1_1_55_V36_BW3_Val0_0_1_drt(107) As Integer
    Dim ch_Teki1_1_55_V36_BW3_Val0_0_1_acnt(107) As Integer
    Dim ch_Teki1_1_55_V36_BW3_Val0_0_1_stf(107) As Integer

    Dim ch_Teki1_1_55_V36_BW3_Val0_0_1_bonbon(107) As Integer
    Dim ch_Teki1_1_55_V36_BW3_Val0_0_1_bonbon_cnt(107) As Integer
    Dim ch_Teki1_1_55_V36_BW3_Val0_0_1_active(107) As Integer
    '=================================================
    Dim ch_Teki1_1_55_V36_BW4_Val0_0_0_x(143) As Integer
    ''' <summary>
    ''' BW4 has 144 slots (bound 143).
    ''' </summary>
    Dim ch_Teki1_1_55_V36_BW4_Val0_0_0_y(143) As Integer
    Dim ch_Teki1_1_55_V36_BW4_Val0_0_0_dx(143) As Integer
    Dim ch_Teki1_1_55_V36_BW4_Val0_0_0_dy(143) As Integer
    Dim ch_Teki1_1_55_V36_BW4_Val0_0_0_dr(143) As Double
    Dim ch_Teki1_1_55_V36_BW4_Val0_0_0_drt(143) As Integer
    Dim ch_Teki1_1_55_V36_BW4_Val0_0_0_acnt(143) As Integer
    Dim ch_Teki1_1_55_V36_BW4_Val0_0_0_stf(143) As Integer

    Dim ch_Teki1_1_55_V36_BW4_Val0_0_0_bonbon(143) As Integer
    Dim ch_Teki1_1_55_V36_BW4_Val0_0_0_bonbon_cnt(143) As Integer
    Dim ch_Teki1_1_55_V36_BW4_Val0_0_0_active(143) As Integer

    Dim ch_Teki1_1_55_V36_BW4_Val0_0_1_x(143) As Integer
    Dim ch_Teki1_1_55_V36_BW4_Val0_0_1_y(143) As Integer
    Dim ch_Teki1_1_55_V36_BW4_Val0_0_1_dx(143) As Integer
    Dim ch_Teki1_1_55_V36_BW4_Val0_0_1_dy(143) As Integer
    Dim ch_Teki1_1_55_V36_BW4_Val0_0_1_dr(143) As Double
    Dim ch_Teki1_1_55_V36_BW4_Val0_0_1_drt(143) As Integer
    Dim ch_Teki1_1_55_V36_BW4_Val0_0_1_acnt(143) As Integer
    Dim ch_Teki1_1_55_V36_BW4_Val0_0_1_stf(143) As Integer

    Dim ch_Teki1_1_55_V36_BW4_Val0_0_1_bonbon(143) As Integer
    Dim ch_Teki1_1_55_V36_BW4_Val0_0_1_bonbon_cnt(143) As Integer
    Dim ch_Teki1_1_55_V36_BW4_Val0_0_1_active(143) As Integer

    '=================================================
    Dim ch_Teki1_1_55_V36_BW5_Val0_0_0_x(179) As Integer
    ''' <summary>
    ''' BW5 has 180 slots (bound 179).
    ''' </summary>
    Dim ch_Teki1_1_55_V36_BW5_Val0_0_0_y(179) As Integer
    Dim ch_Teki1_1_55_V36_BW5_Val0_0_0_dx(179) As Integer
    Dim ch_Teki1_1_55_V36_BW5_Val0_0_0_dy(179) As Integer
    Dim ch_Teki1_1_55_V36_BW5_Val0_0_0_dr(179) As Double
    Dim ch_Teki1_1_55_V36_BW5_Val0_0_0_drt(179) As Integer
    Dim ch_Teki1_1_55_V36_BW5_Val0_0_0_acnt(179) As Integer
    Dim ch_Teki1_1_55_V36_BW5_Val0_0_0_stf(179) As Integer

    Dim ch_Teki1_1_55_V36_BW5_Val0_0_0_bonbon(179) As Integer
    Dim ch_Teki1_1_55_V36_BW5_Val0_0_0_bonbon_cnt(179) As Integer
    Dim ch_Teki1_1_55_V36_BW5_Val0_0_0_active(179) As Integer


    ''' <summary>
    ''' Second BW5 set, 180 slots.
    ''' </summary>
    Dim ch_Teki1_1_55_V36_BW5_Val0_0_1_x(179) As Integer
    Dim ch_Teki1_1_55_V36_BW5_Val0_0_1_y(179) As Integer
    Dim ch_Teki1_1_55_V36_BW5_Val0_0_1_dx(179) As Integer
    Dim ch_Teki1_1_55_V36_BW5_Val0_0_1_dy(179) As Integer
    Dim ch_Teki1_1_55_V36_BW5_Val0_0_1_dr(179) As Double
    Dim ch_Teki1_1_55_V36_BW5_Val0_0_1_drt(179) As Integer
    Dim ch_Teki1_1_55_V36_BW5_Val0_0_1_acnt(179) As Integer
    Dim ch_Teki1_1_55_V36_BW5_Val0_0_1_stf(179) As Integer

    Dim ch_Teki1_1_55_V36_BW5_Val0_0_1_bonbon(179) As Integer
    Dim ch_Teki1_1_55_V36_BW5_Val0_0_1_bonbon_cnt(179) As Integer
    Dim ch_Teki1_1_55_V36_BW5_Val0_0_1_active(179) As Integer

    '=================================================
    Dim ch_Teki1_1_55_V36_BW6_Val0_0_0_x(215) As Integer
    ''' <summary>
    ''' BW6 has 216 slots (bound 215), the largest of the 55_V36 sets.
    ''' </summary>
    Dim ch_Teki1_1_55_V36_BW6_Val0_0_0_y(215) As Integer
    Dim ch_Teki1_1_55_V36_BW6_Val0_0_0_dx(215) As Integer
    Dim ch_Teki1_1_55_V36_BW6_Val0_0_0_dy(215) As Integer
    Dim ch_Teki1_1_55_V36_BW6_Val0_0_0_dr(215) As Double
    Dim ch_Teki1_1_55_V36_BW6_Val0_0_0_drt(215) As Integer
    Dim ch_Teki1_1_55_V36_BW6_Val0_0_0_acnt(215) As Integer
    Dim ch_Teki1_1_55_V36_BW6_Val0_0_0_stf(215) As Integer

    Dim ch_Teki1_1_55_V36_BW6_Val0_0_0_bonbon(215) As Integer
    Dim ch_Teki1_1_55_V36_BW6_Val0_0_0_bonbon_cnt(215) As Integer
    Dim ch_Teki1_1_55_V36_BW6_Val0_0_0_active(215) As Integer

    ''' <summary>
    ''' Second BW6 set, 216 slots.
    ''' </summary>
    Dim ch_Teki1_1_55_V36_BW6_Val0_0_1_x(215) As Integer
    Dim ch_Teki1_1_55_V36_BW6_Val0_0_1_y(215) As Integer
    Dim ch_Teki1_1_55_V36_BW6_Val0_0_1_dx(215) As Integer
    Dim ch_Teki1_1_55_V36_BW6_Val0_0_1_dy(215) As Integer
    Dim ch_Teki1_1_55_V36_BW6_Val0_0_1_dr(215) As Double
    Dim ch_Teki1_1_55_V36_BW6_Val0_0_1_drt(215) As Integer
    Dim ch_Teki1_1_55_V36_BW6_Val0_0_1_acnt(215) As Integer
    Dim ch_Teki1_1_55_V36_BW6_Val0_0_1_stf(215) As Integer

    Dim ch_Teki1_1_55_V36_BW6_Val0_0_1_bonbon(215) As Integer
    Dim ch_Teki1_1_55_V36_BW6_Val0_0_1_bonbon_cnt(215) As Integer
    Dim ch_Teki1_1_55_V36_BW6_Val0_0_1_active(215) As Integer

    ''' <summary>
    ''' ch_Item1_1_Jiki1_1_Speed starts at 0; the Item1_1 arrays below are 246 × 9 (bounds 245 and
    ''' 8), 2,214 entries each.
    ''' </summary>
    Dim ch_Item1_1_Jiki1_1_Speed As Integer = 0
    Dim ch_Item1_1_x(245, 8) As Integer
    Dim ch_Item1_1_y(245, 8) As Integer
    Dim ch_Item1_1_dx(245, 8) As Integer
    Dim ch_Item1_1_dy(245, 8) As Integer
    Dim ch_Item1_1_cnt1_1(245, 8) As Integer
    Dim ch_Item1_1_cn1_1(245, 8) As Integer
    ''' <summary>
    ''' dr1_1 is Integer here but Double in the Item1_1_55 group, which also adds drt1_1.
    ''' </summary>
    Dim ch_Item1_1_dr1_1(245, 8) As Integer

    Dim ch_Item1_1_acnt(245, 8) As Integer
    Dim ch_Item1_1_acn(245, 8) As Integer
    Dim ch_Item1_1_Active(245, 8) As Integer
    ''' <summary>
    ''' Active and Active2 are separate arrays of the same 246 × 9 shape.
    ''' </summary>
    Dim ch_Item1_1_Active2(245, 8) As Integer

    ''' <summary>
    ''' Item1_1_55 arrays are one-dimensional with bound 359, 360 slots indexed 0 to 359.
    ''' </summary>
    Dim ch_Item1_1_55_x(359) As Integer
    Dim ch_Item1_1_55_y(359) As Integer
    Dim ch_Item1_1_55_dx(359) As Integer
    Dim ch_Item1_1_55_dy(359) As Integer
    Dim ch_Item1_1_55_cnt1_1(359) As Integer
    Dim ch_Item1_1_55_cn1_1(359) As Integer
    Dim ch_Item1_1_55_drt1_1(359) As Integer
    ''' <summary>
    ''' Double, while drt1_1 above is Integer.
    ''' </summary>
    Dim ch_Item1_1_55_dr1_1(359) As Double

    Dim ch_Item1_1_55_acnt(359) As Integer
    Dim ch_Item1_1_55_acn(359) As Integer
    Dim ch_Item1_1_55_Active(359) As Integer
    Dim ch_Item1_1_55_Active2(359) As Integer

    ''' <summary>
    ''' Lock_Layer_Ob_V6 sets hold 36 slots each and, like the Bakuhatuen groups, have no stf array.
    ''' </summary>
    Dim ch_Lock_Layer_Ob_V6_Val0_0_0_x(35) As Integer
    Dim ch_Lock_Layer_Ob_V6_Val0_0_0_y(35) As Integer
    Dim ch_Lock_Layer_Ob_V6_Val0_0_0_dx(35) As Integer
    Dim ch_Lock_Layer_Ob_V6_Val0_0_0_dy(35) As Integer
    Dim ch_Lock_Layer_Ob_V6_Val0_0_0_dr(35) As Double
    Dim ch_Lock_Layer_Ob_V6_Val0_0_0_drt(35) As Integer
    Dim ch_Lock_Layer_Ob_V6_Val0_0_0_acnt(35) As Integer

    Dim ch_Lock_Layer_Ob_V6_Val0_0_0_bonbon(35) As Integer
    Dim ch_Lock_Layer_Ob_V6_Val0_0_0_bonbon_cnt(35) As Integer
    Dim ch_Lock_Layer_Ob_V6_Val0_0_0_active(35) As Integer

    ''' <summary>
    ''' Second Lock_Layer_Ob_V6 set, 36 slots, separate storage.
    ''' </summary>
    Dim ch_Lock_Layer_Ob_V6_Val0_0_1_x(35) As Integer
    Dim ch_Lock_Layer_Ob_V6_Val0_0_1_y(35) As Integer
    Dim ch_Lock_Layer_Ob_V6_Val0_0_1_dx(35) As Integer
    Dim ch_Lock_Layer_Ob_V6_Val0_0_1_dy(35) As Integer
    Dim ch_Lock_Layer_Ob_V6_Val0_0_1_dr(35) As Double
    Dim ch_Lock_Layer_Ob_V6_Val0_0_1_drt(35) As Integer
    Dim ch_Lock_Layer_Ob_V6_Val0_0_1_acnt(35) As Integer

    Dim ch_Lock_Layer_Ob_V6_Val0_0_1_bonbon(35) As Integer
    Dim ch_Lock_Layer_Ob_V6_Val0_0_1_bonbon_cnt(35) As Integer
    Dim ch_Lock_Layer_Ob_V6_Val0_0_1_active(35) As Integer

    ''' <summary>
    ''' Raystar1_1 arrays have bound 8, nine slots indexed 0 to 8.
    ''' </summary>
    Dim ch_Raystar1_1_x(8) As Integer
    Dim ch_Raystar1_1_y(8) As Integer
    Dim ch_Raystar1_1_dx(8) As Integer
    Dim ch_Raystar1_1_dy(8) As Integer
    Dim ch_Raystar1_1_cnt1_1(8) As Integer
    Dim ch_Raystar1_1_cn1_1(8) As Integer
    Dim ch_Raystar1_1_drt1_1(8) As Integer
    ''' <summary>
    ''' Double, unlike the Integer arrays beside it.
    ''' </summary>
    Dim ch_Raystar1_1_dr1_1(8) As Double

    Dim ch_Raystar1_1_acnt(8) As Integer
    Dim ch_Raystar1_1_acn(8) As Integer
    Dim ch_Raystar1_1_Active(8) As Integer
    Dim ch_Raystar1_1_Active2(8) As Integer

    ''' <summary>
    ''' Each of the nine Raystar rows gets 129 explosion slots, 9 × 129 = 1,161 entries per array;
    ''' this group also carries an Sxyct array.
    ''' </summary>
    Dim ch_Raystar1_1_Bakuhatuen1_1_0_x(8, 128) As Integer
    Dim ch_Raystar1_1_Bakuhatuen1_1_0_y(8, 128) As Integer
    Dim ch_Raystar1_1_Bakuhatuen1_1_0_dx(8, 128) As Integer
    Dim ch_Raystar1_1_Bakuhatuen1_1_0_dy(8, 128) As Integer
    Dim ch_Raystar1_1_Bakuhatuen1_1_0_dr(8, 128) As Double
    Dim ch_Raystar1_1_Bakuhatuen1_1_0_drt(8, 128) As Integer
    Dim ch_Raystar1_1_Bakuhatuen1_1_0_acnt(8, 128) As Integer

    Dim ch_Raystar1_1_Bakuhatuen1_1_0_bonbon(8, 128) As Integer
    Dim ch_Raystar1_1_Bakuhatuen1_1_0_bonbon_cnt(8, 128) As Integer
    Dim ch_Raystar1_1_Bakuhatuen1_1_0_Sxyct(8, 128) As Integer

    Dim ch_Raystar1_1_Bakuhatuen1_1_0_active(8, 128) As Integer


    ''' <summary>
    ''' One cnt per Raystar row, nine in all.
    ''' </summary>
    Dim ch_Raystar1_1_Bakuhatuen1_1_0_cnt(8) As Integer
    ''' <summary>
    ''' Starts at 0, like the other counters in the class.
    ''' </summary>
    Dim ch_GameOver_cnt As Integer = 0
End Class
